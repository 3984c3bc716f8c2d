' Provides four drafting commands for land-plot drawings, each doing nothing unless zkada_galioja
' is true. The first reads neighbouring-plot certificates from PDF text and pairs each cadastral
' number with its owner line. It then updates attributes of existing plot-data blocks, or inserts
' new blocks at matching MText labels on layer REG_SKL_NO. The second turns the extended data of
' selected hatches, polylines, blocks and points into MText placed on or inside each object. The
' last two repeatedly insert a one-attribute identifier block at picked points, taking block names
' from ZKadaDB.nustatymai records and sizes from mast.
Imports Teigha.Runtime
Imports Bricscad.ApplicationServices
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Bricscad.Windows
Imports Bricscad.EditorInput
Imports System.Windows.Forms
Imports System.Text
Imports System.Data.OleDb
Imports System.IO
Imports BricscadApp = Bricscad.ApplicationServices.Application
Imports TeighaGeometry = Teigha.Geometry
Imports TeighaColors = Teigha.Colors
Imports Teigha.GraphicsInterface
Imports Teigha.GraphicsSystem
Imports Teigha.BoundaryRepresentation

Partial Public Class MyCommands
    Implements Teigha.Runtime.IExtensionApplication

    ''' <summary>
    ''' Imports owner data from one or more PDFs. Parsing fills gretimybes first. Drawing changes
    ''' happen only if at least one record was parsed (turekazymos); otherwise a message box reports
    ''' that nothing was found.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_sklypu_duomenu_taskai_pdf", CommandFlags.Modal)>
    Public Sub Sklypu_duomenu_taskai_pdf()
        ' The whole command is skipped when zkada_galioja is false, and the other commands below
        ' guard themselves the same way.
        If zkada_galioja Then

            Dim turekazymos As Boolean = False

            Dim atvup As New OpenFileDialog()
            atvup.CheckFileExists = True


            atvup.Filter = "PDF file (*.pdf)|*.pdf"

            atvup.Title = "Pasirink PDF rinkmeną (-as) su duomenimis apie žemės sklypų savininkus"

            atvup.Multiselect = True

            If atvup.ShowDialog() = DialogResult.OK Then

                Dim path As String() = atvup.FileNames

                Dim gretimybes As New List(Of Gretimybe)

                For Each it As String In path

                    ' Each PDF becomes an array of text lines, and only that array is used
                    ' afterwards.
                    Dim pdfas As String() = PDF_valdymas.ExtractPDFTexts(PdfSharp.Pdf.IO.PdfReader.Open(it, PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly))

                    If pdfas.Length > 0 Then
                        ' Only files whose first line carries the certificate heading are parsed;
                        ' other files are passed over without a message.
                        If pdfas(0).Contains("PAŽYMA APIE GRETIMŲ") Then


                            Dim sk_vl As Integer = 1

                            ' Switches on at a line starting with "Savininkas" and stays on until
                            ' an end marker is seen, so records are read only inside the owners
                            ' table.
                            Dim visi_savininkai As Boolean = False

                            ' Inside the table each record is read relative to sk_vl: line sk_vl+1
                            ' holds the cadastral number and sk_vl+3 the owner text. Afterwards
                            ' sk_vl lands on that owner line, so the next number is again at
                            ' sk_vl+1. Example: a header at 10 gives the number at 11 and the
                            ' owner at 13; sk_vl becomes 13 and the next number is read at 14.
                            Do While sk_vl <= pdfas.Length - 1
                                If pdfas(sk_vl).StartsWith("Savininkas") Then
                                    visi_savininkai = True
                                End If

                                If visi_savininkai Then
                                    ' A record is read only when index sk_vl+3 exists; near the
                                    ' end of the array the loop just advances one line at a time.
                                    If pdfas.Length > sk_vl + 3 Then

                                        Dim Gretimo_KN As String
                                        ' A leading "* " marker is removed before kadnr normalises
                                        ' the number, so marked and unmarked entries compare equal
                                        ' later.
                                        If pdfas(sk_vl + 1).StartsWith("* ") Then
                                            Gretimo_KN = pdfas(sk_vl + 1).Substring(2, pdfas(sk_vl + 1).Length - 2)
                                        Else
                                            Gretimo_KN = pdfas(sk_vl + 1)
                                        End If
                                        Gretimo_KN = kadnr(Gretimo_KN)

                                        Dim patik_duom As String = ""

                                        Dim priklnuostanat As String = pdfas(sk_vl + 3)

                                        Dim vardassuprat As String = ""

                                        ' Here the expected owner line looks like a cadastral
                                        ' number (four digits, slash, four digits, colon, digits,
                                        ' optionally starred), meaning the record has no owner
                                        ' line. Stepping back one makes the net advance two, so
                                        ' that line is read as the next record's number. Example:
                                        ' sk_vl 10 becomes 9 and then 12, and the next number is
                                        ' taken from 13. The current record is still added with an
                                        ' empty owner.
                                        If Text.RegularExpressions.Regex.Match(priklnuostanat, "^(\* )?\d{4}\/\d{4}:\d+$", Text.RegularExpressions.RegexOptions.Singleline).Success Then

                                            sk_vl = sk_vl - 1

                                        Else



                                            'ieskom patikejtinio duomenu kokioje eiluteje
                                            Dim indexPat As Integer = InStr(pdfas(sk_vl + 3), "Patikėtinis", CompareMethod.Text)
                                            ' InStr is 1-based and text-compared here. Everything
                                            ' from "Patikėtinis" on becomes the remark, and the
                                            ' owner text keeps only the characters before the
                                            ' space preceding it. Math.Max keeps the length at
                                            ' zero when the word opens the line.
                                            If indexPat > 0 Then
                                                patik_duom = priklnuostanat.Substring(indexPat - 1, priklnuostanat.Length - indexPat + 1)
                                                priklnuostanat = priklnuostanat.Substring(0, Math.Max(indexPat - 2, 0))
                                            End If

                                            ' Owner text is split on single spaces and rebuilt.
                                            ' Tokens that are numbers or dates get a trailing
                                            ' semicolon, which separates consecutive owners.
                                            ' Example: "A B 12345 C D" becomes "A B 12345; C D".
                                            Dim savininkas As String() = priklnuostanat.Split(" "c)

                                            For i As Integer = 0 To savininkas.Length - 1
                                                If i < savininkas.Length - 1 Then
                                                    If IsNumeric(savininkas(i)) Or IsDate(savininkas(i)) Then
                                                        vardassuprat = vardassuprat & " " & savininkas(i) & ";"
                                                    ElseIf i = 0 Then
                                                        vardassuprat = savininkas(i)
                                                    Else
                                                        vardassuprat = vardassuprat & " " & savininkas(i)
                                                    End If
                                                Else
                                                    ' The last token is always appended plainly, so the
                                                    ' result never ends with a semicolon even when it is
                                                    ' a number.
                                                    vardassuprat = vardassuprat & " " & savininkas(i)
                                                End If
                                            Next
                                        End If

                                        ' Duplicates are kept; Find below returns the first record
                                        ' with a given number, so the earliest file and line win.
                                        gretimybes.Add(New Gretimybe With {.Savininkas = vardassuprat, .KadastroNr = Gretimo_KN, .Pastaba = patik_duom})

                                        turekazymos = True

                                        ' Looks at the line after the owner for the table's
                                        ' closing text. Once it is seen, lines are skipped until
                                        ' another "Savininkas" line turns reading back on.
                                        If pdfas.Length > sk_vl + 4 AndAlso (pdfas(sk_vl + 4).Contains("Duomenų gavėjas") Or pdfas(sk_vl + 4).Contains("Atkreipiame dėmesį")) Then
                                            visi_savininkai = False
                                        End If

                                        ' Together with the increment below this moves sk_vl three
                                        ' lines, onto the owner line just read.
                                        sk_vl = sk_vl + 2

                                    End If
                                End If
                                ' Runs on every pass, so lines outside the table are scanned one
                                ' at a time.
                                sk_vl = sk_vl + 1
                            Loop

                        End If
                    End If

                Next

                Dim regenerated_sklypu_duom_skaicius As Integer = 0

                If turekazymos Then

                    ' These setting routines run before the settings lookup and block insertion
                    ' below.
                    Bloku_Nust_pagalDB()

                    Braizymo_Nust_pagalDB(17)

                    Dim doc As Document = BricscadApp.DocumentManager.MdiActiveDocument
                    Dim ed As Editor = doc.Editor
                    Dim db As Database = doc.Database

                    ' These four stay empty and are passed as the last four attribute values of
                    ' every newly inserted block.
                    Dim skaicius As String = ""
                    Dim pavadinimas As String = ""
                    Dim adresas As String = ""
                    Dim proj_nr As String = ""

                    ' Settings record 16 names the plot-data block that both selection passes work
                    ' with.
                    Dim usf_blkname As String = ZKadaDB.nustatymai.FindByID(16).Block_name

                    ' Selects MText on layer REG_SKL_NO, the labels whose text is a plot's
                    ' cadastral number.
                    Dim tvpsarray As TypedValue() = New TypedValue(3) {}
                    tvpsarray.SetValue(New TypedValue(CInt(DxfCode.Operator), "<AND"), 0)
                    tvpsarray.SetValue(New TypedValue(CInt(DxfCode.Start), "mtext"), 1)
                    tvpsarray.SetValue(New TypedValue(CInt(DxfCode.LayerName), "REG_SKL_NO"), 2)
                    tvpsarray.SetValue(New TypedValue(CInt(DxfCode.Operator), "AND>"), 3)

                    Dim filteris As New SelectionFilter(tvpsarray)

                    ' Selects references of the plot-data block by name.
                    Dim tvpsarray_blkref As TypedValue() = New TypedValue(3) {}
                    tvpsarray_blkref.SetValue(New TypedValue(CInt(DxfCode.Operator), "<AND"), 0)
                    tvpsarray_blkref.SetValue(New TypedValue(CInt(DxfCode.Start), "insert"), 1)
                    tvpsarray_blkref.SetValue(New TypedValue(CInt(DxfCode.BlockName), usf_blkname), 2)
                    tvpsarray_blkref.SetValue(New TypedValue(CInt(DxfCode.Operator), "AND>"), 3)

                    Dim filteris_blkref As New SelectionFilter(tvpsarray_blkref)

                    Dim rez_blk As PromptSelectionResult = ed.SelectAll(filteris_blkref)

                    Using blkreftr As Transaction = db.TransactionManager.StartTransaction

                        ' Collects the numbers of existing blocks that received PDF data, so the
                        ' label pass does not insert a second block for them.
                        Dim projects_left As String() = New String() {}

                        If rez_blk.Status = PromptStatus.OK Then
                            Dim ss As SelectionSet = rez_blk.Value
                            For Each entingo As SelectedObject In ss
                                If Not IsDBNull(entingo) Then
                                    Dim blrid As ObjectId = blkrefattr(entingo.ObjectId, "KADASTRO_NR")
                                    If Not IsNothing(blrid) Then

                                        Dim kadastro_nr As String

                                        ' The stored number is rewritten in kadnr form when it
                                        ' differs, so the Find below compares like with like.
                                        Dim attlbl As AttributeReference = blkreftr.GetObject(blrid, OpenMode.ForRead)
                                        kadastro_nr = kadnr(attlbl.TextString)
                                        If kadastro_nr <> attlbl.TextString Then
                                            attlbl.UpgradeOpen()
                                            attlbl.TextString = kadastro_nr
                                        End If

                                        ' A match is used only when both its KadastroNr and
                                        ' Savininkas are set.
                                        Dim sipisas As Gretimybe = gretimybes.Find(Function(gret) gret.KadastroNr = kadastro_nr)


                                        If Not IsNothing(sipisas.KadastroNr) And Not IsNothing(sipisas.Savininkas) Then

                                            ' UBound of the initial empty array is -1, so the
                                            ' first number lands at index 0 and each later one
                                            ' grows the array by one.
                                            ReDim Preserve projects_left(UBound(projects_left) + 1)
                                            projects_left(UBound(projects_left)) = kadastro_nr

                                            Dim atrid As ObjectId = blkrefattr(entingo.ObjectId, "SAVININKAI")
                                            If Not IsNothing(atrid) Then
                                                ' SAVININKAI is always overwritten with the PDF
                                                ' owners, while PASTABA below is filled only when
                                                ' empty, keeping any remark already entered.
                                                Dim attname As AttributeReference = blkreftr.GetObject(atrid, OpenMode.ForWrite)
                                                attname.TextString = sipisas.Savininkas
                                            End If

                                            Dim atrid_remark As ObjectId = blkrefattr(entingo.ObjectId, "PASTABA")
                                            If Not IsNothing(atrid_remark) Then
                                                Dim attremark As AttributeReference = blkreftr.GetObject(atrid_remark, OpenMode.ForWrite)
                                                If attremark.TextString.Length = 0 Then
                                                    attremark.TextString = sipisas.Pastaba
                                                End If
                                            End If

                                            ' Counts updated blocks; inserted blocks are added to
                                            ' the same counter below.
                                            regenerated_sklypu_duom_skaicius += 1

                                        End If

                                    End If
                                End If
                            Next
                        End If

                        ' The label pass runs after the block pass so that projects_left is
                        ' complete when it is consulted.
                        Dim regLabels As PromptSelectionResult = ed.SelectAll(filteris)

                        If regLabels.Status = PromptStatus.OK Then
                            Dim regLabelsObj As SelectionSet = regLabels.Value
                            For Each objectOnlayer As SelectedObject In regLabelsObj
                                If Not IsDBNull(objectOnlayer) Then

                                    Dim etiketes_kadastro_nr As String
                                    Dim mtxt As MText = blkreftr.GetObject(objectOnlayer.ObjectId, OpenMode.ForRead)

                                    Dim txtbasepoint As Point3d = mtxt.Location

                                    etiketes_kadastro_nr = kadnr(mtxt.Text)

                                    Dim bl_was_true As Boolean = False

                                    ' Linear search for a block that was already updated with this
                                    ' label's number.
                                    For Each str As String In projects_left
                                        If str = etiketes_kadastro_nr Then
                                            bl_was_true = True
                                            Exit For
                                        End If
                                    Next
                                    If bl_was_true = False Then
                                        ' Numbers inserted here are not added to projects_left, so
                                        ' two labels with the same number each receive a block.
                                        Dim found_item As Gretimybe = gretimybes.Find(Function(gret) gret.KadastroNr = etiketes_kadastro_nr)
                                        If Not IsNothing(found_item.KadastroNr) And Not IsNothing(found_item.Savininkas) Then
                                            ' Tags and values are backslash-separated lists paired
                                            ' by position: number, remark, owners, then the four
                                            ' empty strings. The block goes at the label's
                                            ' Location.
                                            insert_blkref(usf_blkname, "KADASTRO_NR\PASTABA\SAVININKAI\ADRESAS\PROJEKTINIS_NR\REG_NR\PLOTAS", found_item.KadastroNr & "\" & found_item.Pastaba & "\" & found_item.Savininkas & "\" & skaicius & "\" & pavadinimas & "\" & adresas & "\" & proj_nr, txtbasepoint, mast, Nothing, True)
                                            regenerated_sklypu_duom_skaicius += 1
                                        End If
                                    End If

                                End If
                            Next
                        End If

                        ' One commit covers every attribute edit made through this transaction.
                        blkreftr.Commit()

                    End Using

                    ' The reported count is updated blocks plus inserted blocks.
                    ed.WriteMessage(vbLf & "Sukurta arba atnaujinta žemės sklypų duomenų taškų: " & regenerated_sklypu_duom_skaicius.ToString & " vnt.")

                Else

                    MsgBox("PDF rinkmenoje (-ose) nerasti žemės sklypų savininkų duomenys", MsgBoxStyle.Information, "Pranešimas")

                End If
            End If

        End If
    End Sub


    ''' <summary>
    ''' UsePickSet lets objects selected before the command starts serve as the selection. Each
    ''' selected object with extended data gets an MText listing that data.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_xdata_mtext", CommandFlags.UsePickSet)>
    Public Sub Xdata_mtext()
        If zkada_galioja Then
            Dim doc As Document = BricscadApp.DocumentManager.MdiActiveDocument
            Dim ed As Editor = doc.Editor
            Dim db As Database = doc.Database


            ' Accepts lightweight polylines, block references, points and hatches; anything else
            ' in the pick set is dropped.
            Dim tvpsarray As TypedValue() = New TypedValue(5) {}
            tvpsarray.SetValue(New TypedValue(CInt(DxfCode.Operator), "<OR"), 0)
            tvpsarray.SetValue(New TypedValue(CInt(DxfCode.Start), "LWpolyline"), 1)
            tvpsarray.SetValue(New TypedValue(CInt(DxfCode.Start), "Insert"), 2)
            tvpsarray.SetValue(New TypedValue(CInt(DxfCode.Start), "Point"), 3)
            tvpsarray.SetValue(New TypedValue(CInt(DxfCode.Start), "Hatch"), 4)
            tvpsarray.SetValue(New TypedValue(CInt(DxfCode.Operator), "OR>"), 5)

            Dim filter As New SelectionFilter(tvpsarray)

            Dim pso As PromptSelectionOptions = New PromptSelectionOptions()
            pso.MessageForAdding = vbLf & "Pasirink brūkšniuotes, laužtes, blokus ir taškus:"
            Dim sp_before_filter As PromptSelectionResult = ed.GetSelection(pso, filter)


            If sp_before_filter.Status = PromptStatus.OK Then
                Using tr As Transaction = db.TransactionManager.StartTransaction
                    Dim bt As Teigha.DatabaseServices.BlockTable
                    bt = tr.GetObject(db.BlockTableId, OpenMode.ForRead)

                    Dim ms As BlockTableRecord
                    ' Opened for write because every new MText is appended to model space.
                    ms = tr.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                    Dim so As SelectionSet = sp_before_filter.Value
                    For Each entingo As SelectedObject In so
                        Dim pt As Entity
                        If Not IsDBNull(entingo) Then
                            pt = tr.GetObject(entingo.ObjectId, OpenMode.ForRead)
                            ' Objects without extended data return no buffer and are skipped.
                            Dim rbuff As ResultBuffer = pt.XData
                            If Not IsNothing(rbuff) Then
                                ' Index 0 collects strings seen before any application name. Each
                                ' 1001 application name opens a new element, and each 1000 string
                                ' is appended to the current one after "=". Example: application
                                ' "A" with strings "x" and "y" yields ["", "A=x=y"]. Other group
                                ' codes are ignored.
                                Dim linijostring_array As String() = New String(0) {}
                                For Each rbit As TypedValue In rbuff
                                    Select Case rbit.TypeCode
                                        Case 1000
                                            linijostring_array(UBound(linijostring_array)) = linijostring_array(UBound(linijostring_array)) & "=" & rbit.Value.ToString
                                        Case 1001
                                            ReDim Preserve linijostring_array(UBound(linijostring_array) + 1)
                                            linijostring_array(UBound(linijostring_array)) = rbit.Value.ToString
                                    End Select
                                Next
                                Dim kiekeiteksto As Integer = linijostring_array.Length
                                ' At least one application name is required; element 0 is never
                                ' shown.
                                If kiekeiteksto >= 2 Then

                                    ' The MText copies the source object's layer, colour, linetype
                                    ' and lineweight, and its height is mast.
                                    Dim mtxt As New MText
                                    mtxt.Layer = pt.Layer
                                    mtxt.Color = pt.Color
                                    mtxt.Linetype = pt.Linetype
                                    mtxt.LineWeight = pt.LineWeight

                                    mtxt.TextHeight = mast

                                    ' Elements from index 1 are joined with the \P paragraph
                                    ' break. Example: ["", "A=x", "B=y"] gives two paragraphs,
                                    ' "A=x" and "B=y".
                                    For i As Integer = 1 To UBound(linijostring_array)
                                        If i = 1 Then
                                            mtxt.Contents = linijostring_array(i)
                                        Else
                                            mtxt.Contents = mtxt.Contents & "\P" & linijostring_array(i)
                                        End If
                                    Next

                                    ' The object's runtime class name chooses where the text is
                                    ' placed.
                                    Select Case pt.GetRXClass.Name
                                        Case "AcDbHatch"

                                            Dim bre As Hatch = pt
                                            Dim brext3d As Teigha.DatabaseServices.Extents3d
                                            Dim point1 As Point3d
                                            Dim vectrmv, vectrmv_devided As Vector3d

                                            ' Centre of the bounding box: MaxPoint plus half the
                                            ' vector to MinPoint. Example: min (0,0,0) and max
                                            ' (10,4,0) give (5,2,0).
                                            brext3d = bre.Bounds.Value
                                            vectrmv = brext3d.MaxPoint.GetVectorTo(brext3d.MinPoint)
                                            vectrmv_devided = vectrmv.DivideBy(2)
                                            point1 = brext3d.MaxPoint.Add(vectrmv_devided)
                                            mtxt.Location = point1

                                            bre.Dispose()

                                        Case "AcDbPolyline"
                                            Dim bre As Polyline = pt
                                            Dim point1 As Point3d
                                            If bre.Closed Then
                                                Dim brext3d As Teigha.DatabaseServices.Extents3d
                                                Dim vectrmv, vectrmv_devided As Vector3d
                                                brext3d = bre.Bounds.Value
                                                vectrmv = brext3d.MaxPoint.GetVectorTo(brext3d.MinPoint)
                                                vectrmv_devided = vectrmv.DivideBy(2)
                                                point1 = brext3d.MaxPoint.Add(vectrmv_devided)
                                                'patikrinam pirmiausiai ar pointas yra uzdaros polilinijos curverio viduje ir tik jei ne tai tuomet ji nuorodam i closest point
                                                If IsPointInClosedPolyline(bre, point1) = False Then
                                                    ' When the centre is not inside, the text goes one
                                                    ' drawing unit past the nearest curve point,
                                                    ' continuing in the direction from the centre to
                                                    ' that point. Dividing by the length makes the step
                                                    ' a unit vector.
                                                    Dim closestpoint As Point3d = bre.GetClosestPointTo(point1, False)
                                                    Dim vectrmv2 As Vector3d = point1.GetVectorTo(closestpoint)
                                                    point1 = closestpoint.Add(vectrmv2.DivideBy(vectrmv2.Length))
                                                End If
                                            Else
                                                ' An open polyline gets its text at the point
                                                ' halfway along its length.
                                                Dim curveLength = bre.Length / 2
                                                point1 = bre.GetPointAtDist(curveLength)
                                            End If
                                            mtxt.Location = point1

                                            bre.Dispose()

                                        Case "AcDbBlockReference"

                                            Dim bre As BlockReference = pt
                                            ' Block references and points place the text at their
                                            ' own position.
                                            mtxt.Location = bre.Position

                                            bre.Dispose()

                                        Case "AcDbPoint"
                                            Dim bre As DBPoint = pt
                                            mtxt.Location = bre.Position

                                            bre.Dispose()

                                    End Select

                                    ' The new MText must be appended and registered with the
                                    ' transaction to be kept on commit.
                                    ms.AppendEntity(mtxt)
                                    tr.AddNewlyCreatedDBObject(mtxt, True)

                                End If
                            End If
                        End If
                    Next
                    ' Every MText created in the loop is saved by this single commit.
                    tr.Commit()
                End Using
            End If
        End If
    End Sub


    ''' <summary>
    ''' Asks once for an identifier text (no spaces, default "1"). It then inserts the block from
    ''' settings record 10, with IND set to that text, at each picked point. The loop ends when the
    ''' point prompt returns anything but OK; AllowNone makes Enter do so.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_padalinimo_identifikatorius", CommandFlags.Modal)>
    Public Sub Padalinimo_identifikatorius()
        If zkada_galioja Then

            Bloku_Nust_pagalDB()

            ' This command passes 5 here and the servitude command passes 3; apart from that
            ' argument, the prompts and the default they share the same block and loop.
            Braizymo_Nust_pagalDB(5)

            Dim doc As Document = BricscadApp.DocumentManager.MdiActiveDocument
            Dim ed As Editor = doc.Editor

            Dim pso1 As New PromptStringOptions(vbLf & "Įvesk padalinimo identifikatoriaus reikšmę (B, 1, 2, ...):")
            pso1.AllowSpaces = False
            pso1.DefaultValue = "1"
            Dim teksst As PromptResult = doc.Editor.GetString(pso1)

            If teksst.Status = PromptStatus.OK Then
                Dim usf_blkname As String = ZKadaDB.nustatymai.FindByID(10).Block_name

                Dim pprs1 As New PromptPointOptions(vbLf & "Rodyk padalinimo identifikatoriaus vietą:")
                pprs1.AllowNone = True

                Do While True

                    Dim prompt_point1 As PromptPointResult = ed.GetPoint(pprs1)
                    If prompt_point1.Status = PromptStatus.OK Then
                        insert_blkref(usf_blkname, "IND", teksst.StringResult, prompt_point1.Value, mast, Nothing, True)
                    Else
                        Exit Do
                    End If

                Loop

            End If

        End If
    End Sub

    ''' <summary>
    ''' Follows the division identifier flow with default "S1", the same settings record 10 block
    ''' and IND attribute, and 3 passed to Braizymo_Nust_pagalDB.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_servituto_identifikatorius", CommandFlags.Modal)>
    Public Sub Servituto_identifikatorius()
        If zkada_galioja Then

            Bloku_Nust_pagalDB()

            Braizymo_Nust_pagalDB(3)

            Dim doc As Document = BricscadApp.DocumentManager.MdiActiveDocument
            Dim ed As Editor = doc.Editor

            Dim pso1 As New PromptStringOptions(vbLf & "Įvesk servituto identifikatoriaus reikšmę (S1, S2, ...):")
            pso1.AllowSpaces = False
            pso1.DefaultValue = "S1"
            Dim teksst As PromptResult = doc.Editor.GetString(pso1)

            If teksst.Status = PromptStatus.OK Then
                Dim usf_blkname As String = ZKadaDB.nustatymai.FindByID(10).Block_name

                Dim pprs1 As New PromptPointOptions(vbLf & "Rodyk servituto identifikatoriaus vietą:")
                ' Enter on an empty point prompt returns None, which ends the insertion loop
                ' below.
                pprs1.AllowNone = True

                Do While True

                    Dim prompt_point1 As PromptPointResult = ed.GetPoint(pprs1)
                    If prompt_point1.Status = PromptStatus.OK Then
                        insert_blkref(usf_blkname, "IND", teksst.StringResult, prompt_point1.Value, mast, Nothing, True)
                    Else
                        Exit Do
                    End If

                Loop

            End If

        End If
    End Sub
End Class
