' Copies data about neighbouring parcels onto attributes of blocks in the drawing.
' GretimybiuSavininkai turns the GRDATA list view into a string table with one row per owner
' entry. GRCB1_Click reads stored neighbour rows and selects every reference of the two marker
' block names set in the settings. For each marker it finds the matching row and writes that row's
' fields into the marker's attributes, adding any attribute the block lacks. A marker matches a
' row when its NR attribute equals the text before the first dash in the row's second column. All
' edits share one transaction, which is committed only after the whole selection is processed.
Imports Autodesk.AutoCAD.Windows
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a two-dimensional table with five columns from GRDATA and gives one row to each piece
    ''' of subitem 4, split on "; ". Every row repeats its item's subitems 2, 3, 5 and 6 around the
    ''' piece. Items with an empty subitem 4 add no rows.
    ''' </summary>
    Function GretimybiuSavininkai() As Array
        Dim str(0, 0) As String
        ' Starts at -1 so that adding up the piece counts gives the last row index and not the row
        ' count. For example, items with "A; B" and "C" give -1 + 2 + 1 = 2, which is three rows.
        Dim cnt1 As Integer = -1
        For Each lvi As ListViewItem In GRDATA.Items
            If (lvi.SubItems(4).Text.Length > 0) Then
                Dim strs As Array = funkcijos.txt_arr(lvi.SubItems(4).Text, "; ")
                cnt1 = cnt1 + strs.Length
            End If
        Next
        ' When no item has text in subitem 4, the ReDim is skipped and the single 1x1 array from
        ' the declaration is returned, holding one Nothing cell.
        If cnt1 >= 0 Then
            ReDim str(cnt1, 4)
            ' Offset of the current item's first row. It grows by each item's piece count, so in
            ' the example above the rows of "A; B" land at 0 and 1 and "C" lands at 2.
            Dim cnt As Integer = 0
            For Each lvi As ListViewItem In GRDATA.Items
                If (lvi.SubItems(4).Text.Length > 0) Then
                    Dim strs As Array = funkcijos.txt_arr(lvi.SubItems(4).Text, "; ")
                    For f = 0 To UBound(strs)
                        str(f + cnt, 0) = lvi.SubItems(2).Text
                        str(f + cnt, 1) = lvi.SubItems(3).Text
                        str(f + cnt, 2) = strs(f)
                        str(f + cnt, 3) = lvi.SubItems(5).Text
                        str(f + cnt, 4) = lvi.SubItems(6).Text
                    Next
                    cnt = cnt + strs.Length
                End If
            Next
        End If
        Return str
    End Function

    Private Sub GRCB1_Click(sender As Object, e As EventArgs) Handles GRCB1.Click
        ' Neighbour rows stored under the "gretimybe" key for MyCommands.ribosID. Column 1 holds
        ' the marker reference, and columns 2 to 5, plus 6 when present, hold the values to write.
        Dim dreadrows As Array = XrecordValdymas.ReadDataRows(MyCommands.ribosID, "gretimybe")

        ' An empty first cell is taken to mean no stored data, and then the handler does nothing
        ' and shows no message.
        If IsNothing(dreadrows(0, 0)) = False Then
            Dim dereply As MsgBoxResult = MsgBox("Ar tikrai nori perkelti gretimybių duomenis?", MsgBoxStyle.YesNo, "Perspėjimas!")
            If dereply = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            Dim count As Integer = 0
            ' Moves input from this form to the editor for the selection and edits. acur.End in
            ' Finally gives control back even when an exception is thrown.
            Using acur As EditorUserInteraction = ed.StartUserInteraction(Me.Handle)
                Try
                    Dim rbs As String = MyCommands.ZKadaDB.nustatymai.FindByID(8).Block_name
                    Dim pts As String = MyCommands.ZKadaDB.nustatymai.FindByID(9).Block_name

                    ' The "<Or" and "Or>" operators wrap both block names, so one selection picks
                    ' up references of either marker block.
                    Dim Filter(3) As TypedValue
                    Filter.SetValue(New TypedValue(DxfCode.Operator, "<Or"), 0)
                    Filter.SetValue(New TypedValue(DxfCode.BlockName, rbs), 1)
                    Filter.SetValue(New TypedValue(DxfCode.BlockName, pts), 2)
                    Filter.SetValue(New TypedValue(DxfCode.Operator, "Or>"), 3)

                    Dim SelFil As New SelectionFilter(Filter)
                    ' SelectAll scans the whole drawing without asking the user to pick. Any
                    ' status other than OK, such as no matching blocks, skips the update silently.
                    Dim SelRez As PromptSelectionResult = ed.SelectAll(SelFil)

                    If SelRez.Status = PromptStatus.OK Then
                        Dim acCurDB As Database = Application.DocumentManager.MdiActiveDocument.Database
                        Using acTrans As Transaction = acCurDB.TransactionManager.StartTransaction
                            For Each ent As SelectedObject In SelRez.Value
                                If IsDBNull(ent) Then
                                    Continue For
                                End If
                                Dim Praejo As Boolean = False
                                ' The reference is opened for write because new attributes may be
                                ' appended to it below.
                                Dim bref As BlockReference = CType(acTrans.GetObject(ent.ObjectId, OpenMode.ForWrite), BlockReference) 'réf. į aktyv. objektą
                                Dim xKodas As String = CType(acTrans.GetObject(AcadObjektuValdymas.blkrefattr(bref.ObjectId, "KODAS"), OpenMode.ForRead), DBText).TextString

                                Dim xPaz As String = "" 'naudojamas paieškoje
                                Dim indx, g As Integer
                                ' Only blocks whose KODAS text is exactly "R" are updated.
                                ' Selected blocks with any other code are passed over and do not
                                ' count.
                                If xKodas = "R" Then 'riboženklis
                                    AcadObjektuValdymas.Braizymo_Nust_pagalDB(17)
                                    xPaz = CType(acTrans.GetObject(AcadObjektuValdymas.blkrefattr(bref.ObjectId, "NR"), OpenMode.ForRead), DBText).TextString
                                    ' Finds the first row whose column 1, cut before its first
                                    ' dash, equals NR. For example, "12-13" matches marker NR
                                    ' "12". A value with no dash gives indx 0 and never matches,
                                    ' and the comparison is case-sensitive.
                                    For g = 0 To dreadrows.GetUpperBound(0)
                                        Dim str1 As String = CType(dreadrows(g, 1), String)
                                        indx = InStr(str1, "-", CompareMethod.Text)
                                        If indx > 0 AndAlso Strings.Left(str1, indx - 1) = xPaz Then
                                            Praejo = True
                                            count = count + 1
                                            Exit For
                                        End If
                                    Next
                                    ' After Exit For, g still holds the matching row index. If no
                                    ' row matched, g has run past the last row, but Praejo stays
                                    ' False and that value is never used.
                                    If Praejo = True Then
                                        Dim xKadN As String = CType(dreadrows(g, 2), String)
                                        Dim xPast As String = CType(dreadrows(g, 3), String)
                                        Dim xSav As String = CType(dreadrows(g, 4), String)
                                        Dim xAdr As String = CType(dreadrows(g, 5), String)
                                        Dim xProjN As String = ""
                                        ' Column 6 is read only when the table has more than six
                                        ' columns. Otherwise the project number is written as an
                                        ' empty string.
                                        If dreadrows.GetUpperBound(1) > 5 Then
                                            xProjN = CType(dreadrows(g, 6), String)
                                        End If

                                        Dim actx As TextStyleTable = acTrans.GetObject(acCurDB.TextStyleTableId, OpenMode.ForRead) 'tekstu stiliai
                                        ' The same pattern repeats for each of the five tags. If
                                        ' blkrefattr gives a valid id, the existing attribute text
                                        ' is overwritten in place. If not, a new attribute is
                                        ' built at a fixed offset from the block insertion point
                                        ' and appended to the reference.
                                        Dim brefid As ObjectId = AcadObjektuValdymas.blkrefattr(bref.ObjectId, "KADASTRO_NR")
                                        If brefid.IsValid = True Then
                                            CType(acTrans.GetObject(brefid, OpenMode.ForWrite), DBText).TextString = xKadN
                                        Else
                                            Dim AttDef As AttributeReference = New AttributeReference
                                            AttDef.SetDatabaseDefaults()
                                            AttDef.TextString = xKadN
                                            AttDef.Invisible = False
                                            ' Offsets and height scale with MyCommands.mast. The
                                            ' new attributes stack at x = 2·mast with y steps of
                                            ' 2.5·mast: PROJEKTINIS_NR at 7.5, KADASTRO_NR at 5,
                                            ' PASTABA at 2.5, SAVININKAI at 0 and ADRESAS at -2.5.
                                            ' With a height of 2·mast this leaves a gap of
                                            ' 0.5·mast between lines.
                                            AttDef.Position = bref.Position.Add(New Vector3d(MyCommands.mast * 2, MyCommands.mast * 5, 0))
                                            AttDef.Height = MyCommands.mast * 2
                                            AttDef.WidthFactor = 0.8
                                            AttDef.Tag = "KADASTRO_NR"
                                            AttDef.TextStyleId = actx.Item("Standard")
                                            bref.AttributeCollection.AppendAttribute(AttDef)
                                            ' The new attribute must be registered with the
                                            ' transaction after it is appended, so that it is
                                            ' written to the database on commit.
                                            acTrans.AddNewlyCreatedDBObject(AttDef, True)
                                        End If

                                        brefid = AcadObjektuValdymas.blkrefattr(bref.ObjectId, "PASTABA")
                                        If brefid.IsValid = True Then
                                            CType(acTrans.GetObject(brefid, OpenMode.ForWrite), DBText).TextString = xPast
                                        Else
                                            Dim AttDef As AttributeReference = New AttributeReference
                                            AttDef.SetDatabaseDefaults()
                                            AttDef.TextString = xPast
                                            ' Only the cadastre and project numbers are created
                                            ' visible. The note, owners and address attributes are
                                            ' created invisible.
                                            AttDef.Invisible = True
                                            AttDef.Position = bref.Position.Add(New Vector3d(MyCommands.mast * 2, MyCommands.mast * 2.5, 0))
                                            AttDef.Height = MyCommands.mast * 2
                                            AttDef.WidthFactor = 0.8
                                            AttDef.Tag = "PASTABA"
                                            AttDef.TextStyleId = actx.Item("Standard")
                                            bref.AttributeCollection.AppendAttribute(AttDef)
                                            acTrans.AddNewlyCreatedDBObject(AttDef, True)
                                        End If

                                        brefid = AcadObjektuValdymas.blkrefattr(bref.ObjectId, "SAVININKAI")
                                        If brefid.IsValid = True Then
                                            CType(acTrans.GetObject(brefid, OpenMode.ForWrite), DBText).TextString = xSav
                                        Else
                                            Dim AttDef As AttributeReference = New AttributeReference
                                            AttDef.SetDatabaseDefaults()
                                            AttDef.TextString = xSav
                                            AttDef.Invisible = True
                                            AttDef.Position = bref.Position.Add(New Vector3d(MyCommands.mast * 2, 0, 0))
                                            AttDef.Height = MyCommands.mast * 2
                                            AttDef.WidthFactor = 0.8
                                            AttDef.Tag = "SAVININKAI"
                                            AttDef.TextStyleId = actx.Item("Standard")
                                            bref.AttributeCollection.AppendAttribute(AttDef)
                                            acTrans.AddNewlyCreatedDBObject(AttDef, True)
                                        End If

                                        brefid = AcadObjektuValdymas.blkrefattr(bref.ObjectId, "ADRESAS")
                                        If brefid.IsValid = True Then
                                            CType(acTrans.GetObject(brefid, OpenMode.ForWrite), DBText).TextString = xAdr
                                        Else
                                            Dim AttDef As AttributeReference = New AttributeReference
                                            AttDef.SetDatabaseDefaults()
                                            AttDef.TextString = xAdr
                                            AttDef.Invisible = True
                                            AttDef.Position = bref.Position.Add(New Vector3d(MyCommands.mast * 2, MyCommands.mast * -2.5, 0))
                                            AttDef.Height = MyCommands.mast * 2
                                            AttDef.WidthFactor = 0.8
                                            AttDef.Tag = "ADRESAS"
                                            AttDef.TextStyleId = actx.Item("Standard")
                                            bref.AttributeCollection.AppendAttribute(AttDef)
                                            acTrans.AddNewlyCreatedDBObject(AttDef, True)
                                        End If

                                        brefid = AcadObjektuValdymas.blkrefattr(bref.ObjectId, "PROJEKTINIS_NR")
                                        If brefid.IsValid = True Then
                                            CType(acTrans.GetObject(brefid, OpenMode.ForWrite), DBText).TextString = xProjN
                                        Else
                                            Dim AttDef As AttributeReference = New AttributeReference
                                            AttDef.SetDatabaseDefaults()
                                            AttDef.TextString = xProjN
                                            AttDef.Invisible = False
                                            AttDef.Position = bref.Position.Add(New Vector3d(MyCommands.mast * 2, MyCommands.mast * 7.5, 0))
                                            AttDef.Height = MyCommands.mast * 2
                                            AttDef.WidthFactor = 0.8
                                            AttDef.Tag = "PROJEKTINIS_NR"
                                            AttDef.TextStyleId = actx.Item("Standard")
                                            bref.AttributeCollection.AppendAttribute(AttDef)
                                            acTrans.AddNewlyCreatedDBObject(AttDef, True)
                                        End If
                                    End If
                                End If
                            Next
                            ' One commit covers every marker. If an exception is thrown earlier,
                            ' Commit is never reached, and disposing the transaction discards all
                            ' edits made in this run.
                            acTrans.Commit()
                        End Using
                    End If
                Catch Ex As Exception
                    ' Resets the count so that the success message in Finally is suppressed,
                    ' because the uncommitted changes have been discarded.
                    count = 0
                    MsgBox("Klaida: " & Ex.Message, MsgBoxStyle.OkOnly, "Klaida!")
                Finally
                    acur.End()
                    ' The count is the number of "R" markers that matched a row. When it is zero
                    ' without an error, no message is shown at all.
                    If count > 0 Then
                        MsgBox("Gretimybių duomenys (" & count.ToString & " vnt.) sėkmingai perkelti į riboženklių ir posūkio taškų blokų atributus.", MsgBoxStyle.OkOnly, "Pranešimas")
                    End If
                End Try
            End Using
        End If
    End Sub
End Class
