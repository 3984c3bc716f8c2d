' Fills the active AutoCAD drawing with a parcel's cadastral data taken from the form's controls,
' or clears that data when DGM_3 is checked. A base point comes from the "a/b" text in R3, or from
' a point the user picks. Address, use, land-area and general cadastral values are then inserted
' as attributed blocks through insert_blkref, each lower than the last. Structure, neighbour and
' servitude tables follow, each further to the right. Inside one transaction it builds a
' coordinate listing from selected mark blocks, but writes it only when the boundary polylines
' match those marks, then warns if the drawing file name differs from the name derived from R8 and
' R74.
Imports System.IO
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

#Region "Geomatininko duomenys"
    ''' <summary>
    ''' Runs as one pass over the form. The flag byt is True only when DGM_2 makes the user pick the
    ''' point; it goes to every insertion helper and sets Visible on the coordinate texts, so with
    ''' the default point those texts are created invisible.
    ''' </summary>
    Public Sub GeoMatininko_duomenys2()
        Try
            ' Clear mode removes the inserted data through GeoMatBlokuTekstuIsvalymas and returns
            ' before anything is read or inserted.
            If Me.DGM_3.Checked Then
                GeoMatBlokuTekstuIsvalymas()
                MsgBox("Duomenys 'GeoMatininkui' sėkmingai pašalinti", MsgBoxStyle.Information, "Pranešimas")
                Exit Sub 'jei paspaustas Trinti duomenis - tolesnis kodas nebevykdomas
            End If

            ' R3 must hold two integers split by "/", or CInt throws and the error is reported by
            ' the Catch at the end. Example: "500/600" gives myEast 650 and myNorth 750, so midpt
            ' is (750, 650, 0), with the first number on the Y axis.
            Dim stx As String() = Me.R3.Text.Split(CChar("/"))
            Dim myEast As Integer = CInt(stx(0)) + 150
            Dim myNorth As Integer = CInt(stx(1)) + 150
            Dim midpt As New Point3d(myNorth, myEast, 0) '23.08.01 keičiam $X į $Y ir $Y į $X, nes traktoriuje buvo taip pataisyta, tai turim suderinti ir su programa
            Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim db As Database = doc.Database
            Dim ed As Editor = doc.Editor
            Dim byt As Boolean = False
            If Me.DGM_2.Checked = True Then
                byt = True
                ' The user interaction hides the modal form while the point is picked and restores
                ' it when the Using block ends.
                Using ent As EditorUserInteraction = ed.StartUserInteraction(Me.Handle)
                    Dim peo As New PromptPointOptions("Rodyk duomenų 'GeoMatininkui' vietą:")
                    peo.AllowNone = False
                    Dim ppr As PromptPointResult = ed.GetPoint(peo)
                    ' A cancelled pick leaves the method silently, before anything is inserted.
                    If ppr.Status <> PromptStatus.OK Then Exit Sub
                    midpt = ppr.Value
                End Using
            End If
            ' A non-empty R10 selects the longer address with a fifth field and is also passed to
            ' GeoMatDuomPradNust.
            Dim frm1 As Boolean = True
            If Me.R10.Text.Length = 0 Then frm1 = False


            GeoMatDuomPradNust(frm1) 'darom pagal nustatymus
            Dim inctxt As String = Me.I17.Text
            Dim ltn As String = "0000"
            ' The coordinate texts go on the layer named in settings row 1; "0000" is kept when
            ' that row or its Layer value is missing.
            Dim mynust As ZKada_DbDataSet.nustatymaiRow = MyCommands.ZKadaDB.nustatymai.FindByID(1)
            If Not IsNothing(mynust) Then
                If Not mynust.IsLayerNull Then ltn = mynust.Layer
            End If
            'sklypo adresas
            Dim tstr As String
            If Not frm1 Then
                ' Values are joined with backslashes in the same order as the tag list passed with
                ' them, so a new field must be added at the same position in both strings.
                tstr = funkcijos.savivtext(Me.R15.Text) + "\" + Me.R14.Text + "\" + GyvViet(Me.R13.Text, Me.R12.Text, Me.R11.Text, Me.ChkBox_YraViensedis.Checked)
                insert_blkref("SKLYPO_ADRESAS", "SAVIVALDYBE\SENIUNIJA\GYVENAMOJI_VIETOVE", tstr, midpt, 1, db.CurrentSpaceId,
                              byt)
            Else
                tstr = funkcijos.savivtext(Me.R15.Text) + "\" + Me.R14.Text + "\" +
                       GyvViet(Me.R13.Text, Me.R12.Text, Me.R11.Text, Me.ChkBox_YraViensedis.Checked) + "\" + Me.R10.Text
                insert_blkref("SKLYPO_ADRESAS", "SAVIVALDYBE\SENIUNIJA\GYVENAMOJI_VIETOVE\GATVE_NAMO_NR", tstr, midpt, 1,
                              db.CurrentSpaceId, byt)
            End If
            'naudojimo budas
            Dim tstr6 As String = "-"
            Dim tstr7 As String = "-"
            ' Only the first three characters of each use code are kept; an empty field shows "-".
            If Me.R36.Text.Length > 0 Then tstr6 = Microsoft.VisualBasic.Left(Me.R36.Text, 3)
            ' When BudasNepildomas is checked, the use field stays "-". Otherwise the main code
            ' gets its area from PagrBudoPlotas. Example: R37 "110…", R17 "120…", R18 "0.5" give
            ' "110[area];120[0.5]". R19/R20 are appended even when the R17/R18 pair is empty.
            If Me.R37.Text.Length > 0 And Not Me.BudasNepildomas.Checked Then
                tstr7 = Microsoft.VisualBasic.Left(Me.R37.Text, 3)
                If Me.R17.Text.Length > 0 And Me.R18.Text.Length > 0 Then
                    tstr7 &= "[" & PagrBudoPlotas().ToString & "];" &
                             Microsoft.VisualBasic.Left(Me.R17.Text, 3) & "[" & Me.R18.Text & "]"
                End If
                If Me.R19.Text.Length > 0 And Me.R20.Text.Length > 0 Then _
                    tstr7 &= ";" & Microsoft.VisualBasic.Left(Me.R19.Text, 3) & "[" & Me.R20.Text & "]"
            End If

            tstr = tstr6 & "\" & tstr7
            ' The blocks stack downward from the base point: address at it, use 2 units lower,
            ' land-area table 4 lower and general data 8 lower.
            insert_blkref("ZemesSklypoKadastroDuomenys41", "NAUD_PASKIRTIS\NAUDOJIMO_BUDAS", tstr,
                          midpt.Subtract(New Vector3d(0, 2, 0)), 1, db.CurrentSpaceId, byt)
            'ZK plotai
            Dim tstr7_1 As String = "-"
            Dim tstr8 As String = "-"
            Dim tstr9 As String = "-"
            Dim tstr10 As String = "-"
            Dim tstr11 As String = "-"
            Dim tstr12 As String = "-"
            Dim tstr13 As String = "-"
            Dim tstr14 As String = "-"
            Dim tstr15 As String = "-"
            Dim tstr16 As String = "-"
            Dim tstr17 As String = "-"
            Dim tstr18 As String = "-"
            Dim tstr19 As String = "-"
            Dim tstr19_2 As String = "-"

            ' Val yields 0 for empty or non-numeric text, so the total is the sum of R42 to R44.
            ' Example: 0.5 + 0.25 + empty gives "0.7500". A zero total leaves "-".
            Dim tn As Single = CSng(Val(Me.R42.Text) + Val(Me.R43.Text) + Val(Me.R44.Text))
            If tn > 0 Then tstr7_1 = Format(tn, "0.0000")
            If Me.R42.Text.Length > 0 Then tstr8 = Me.R42.Text
            If Me.R43.Text.Length > 0 Then tstr9 = Me.R43.Text
            If Me.R44.Text.Length > 0 Then tstr10 = Me.R44.Text
            If Me.R45.Text.Length > 0 Then tstr11 = Me.R45.Text
            If Me.R46.Text.Length > 0 Then tstr12 = Me.R46.Text
            If Me.R47.Text.Length > 0 Then tstr13 = Me.R47.Text
            If Me.R48.Text.Length > 0 Then tstr14 = Me.R48.Text
            If Me.R49.Text.Length > 0 Then tstr15 = Me.R49.Text
            If Me.R50.Text.Length > 0 Then tstr16 = Me.R50.Text
            If Me.R51.Text.Length > 0 Then tstr17 = Me.R51.Text
            If Me.R52.Text.Length > 0 Then tstr18 = Me.R52.Text
            If Me.R53.Text.Length > 0 Then tstr19 = Me.R53.Text
            ' R0 is treated as square metres and shown in hectares with four decimals and no digit
            ' grouping: 12345 gives "1.2345". Non-integer text makes CInt throw.
            If Me.R0.Text.Length > 0 Then tstr19_2 = FormatNumber(CInt(Me.R0.Text) / 10000, 4, TriState.True, TriState.False,
                                                                  TriState.False)
            ' Fourteen values here, matching the fourteen tags in the call below.
            tstr = tstr7_1 & "\" & tstr8 & "\" & tstr9 & "\" & tstr10 & "\" & tstr11 & "\" & tstr12 & "\" & tstr13 & "\" &
                   tstr14 & "\" & tstr15 & "\" & tstr16 & "\" & tstr17 & "\" & tstr18 & "\" & tstr19 & "\" & tstr19_2
            insert_blkref("Zemes_naudmenu_eksplikacija_pildymas", "VISO\ARIAMA\SODAI\PIEVOS\MISKAI\KELIAI\UZSTATYTA\VANDENYS\ZELDINIAI\PELKES\PAZEISTA\NENAUDOJAMA\NUSAUSINTA\SKLYPO_PLOTAS",
                          tstr, midpt.Subtract(New Vector3d(0, 4, 0)), 1, db.CurrentSpaceId, byt)
            'likę duomenys antroje kadastro duomenų dalyje.
            Dim tstr20 As String = Me.I12.Text
            Dim regNR As String = ""
            ' The registration number is written only when I1 is checked; otherwise that field is
            ' empty.
            If Me.I1.Checked Then regNR = Me.I4.Text
            Dim nrCt As Integer = 12
            ' When NumUpDown_SklypaSkiria is above zero, only the first 8 characters of R8 go to
            ' kadnr. A 10-character result is padded with "0000" to 14 characters.
            If Me.NumUpDown_SklypaSkiria.Value > 0 Then nrCt = 8
            Dim tstr21 As String = kadnr(Microsoft.VisualBasic.Left(Me.R8.Text, nrCt))
            If tstr21.Length = 10 Then tstr21 = tstr21 & "0000"
            Dim tstr22 As String = "-"
            ' Only a 12-character R9 is split into groups of four: "123456789012" becomes
            ' "1234-5678-9012". Any other length gives "-".
            If Me.R9.Text.Length = 12 Then _
                tstr22 = Microsoft.VisualBasic.Left(Me.R9.Text, 4) & "-" & Mid(Me.R9.Text, 5, 4) & "-" & Microsoft.VisualBasic.Right(Me.R9.Text, 4)
            Dim tstr23 As String = ""
            ' SK4 is used only when SK3 has text, and SK5 only when SK4 also has text. Each value
            ' has ", " replaced by a space so the ";" separators stay unambiguous.
            If Me.SK3.Text.Length > 0 Then
                tstr23 = Me.SK3.Text.Replace(", ", " ")
                If Me.SK4.Text.Length > 0 Then
                    tstr23 = Me.SK3.Text.Replace(", ", " ") & ";" & Me.SK4.Text.Replace(", ", " ")
                    If Me.SK5.Text.Length > 0 Then _
                        tstr23 = Me.SK3.Text.Replace(", ", " ") & ";" & Me.SK4.Text.Replace(", ", " ") & ";" &
                                 Me.SK5.Text.Replace(", ", " ")
                End If
            End If
            ' R0 is written raw here, unlike the hectare form in the land-area table. The eleven
            ' values match the eleven tags.
            tstr = tstr21 & "\" & tstr22 & "\" & Me.R0.Text & "\" & Me.R3.Text & "\" & Me.R1.Text & "\" & Me.R74.Text &
                   "\" & Me.R29.Text & "\" & Me.R59.Text & "\" & regNR & "\" & tstr20 & "\" & tstr23
            insert_blkref("DUOMENYS", "KADASTRO_NR\UNIKALUS_NR\SKLYPO_PLOTAS\CENTRO_KOORD\MASTELIS\DUOMENU_NUST_DATA\PLANO_DATA\NASUMO_BALAS\IMONES_KODAS\PAZYMEJIMO_NR\LITPOS", tstr,
                          midpt.Subtract(New Vector3d(0, 8, 0)), 1, db.CurrentSpaceId, byt)
            'statiniai
            UzpildytiStatiniuLentele(midpt.Subtract(New Vector3d(-30, 0, 0)), Me.STDATA, db.CurrentSpaceId, byt)
            ' The table helpers are placed to the right of the base point. Subtracting a negative
            ' X adds it, giving offsets of 30, 45, 60 and 75 units.
            UzpildytiNeprStatiniuLentele(midpt.Subtract(New Vector3d(-45, 0, 0)), Me.STDATA, db.CurrentSpaceId, byt)
            'gretimybes
            UzpildytiGretimybiuLentele(midpt.Subtract(New Vector3d(-60, 0, 0)), Me.GRDATA, db.CurrentSpaceId, byt)
            'servitutai
            UzpildytiServitutuLentele(midpt.Subtract(New Vector3d(-75, 0, 0)), Me.SRDATA, db.CurrentSpaceId, byt)
            'kadastro duomenų žiniaraštis
            Using trx As Transaction = db.TransactionManager.StartTransaction
                ' The current space is opened for read and upgraded only when the coordinate texts
                ' are actually written.
                Dim btr As BlockTableRecord = DirectCast(trx.GetObject(db.CurrentSpaceId, OpenMode.ForRead), BlockTableRecord)
                ' The two mark block names come from settings rows 8 and 9; a missing row makes
                ' the property access throw.
                Dim ssn1 As String = MyCommands.ZKadaDB.nustatymai.FindByID(8).Block_name
                Dim ssn2 As String = MyCommands.ZKadaDB.nustatymai.FindByID(9).Block_name
                ' The "<Or" and "Or>" operators wrap the two BlockName conditions, so blocks with
                ' either name are selected.
                Dim filterList(3) As TypedValue
                filterList.SetValue(New TypedValue(DxfCode.Operator, "<Or"), 0)
                filterList.SetValue(New TypedValue(DxfCode.BlockName, ssn1), 1)
                filterList.SetValue(New TypedValue(DxfCode.BlockName, ssn2), 2)
                filterList.SetValue(New TypedValue(DxfCode.Operator, "Or>"), 3)
                Dim filter As New SelectionFilter(filterList)
                Dim obj As PromptSelectionResult = doc.Editor.SelectAll(filter)
                If obj.Status = PromptStatus.OK Then
                    Dim KZxyTbl As New ZKada_DbDataSet.KZxyDataTable
                    Dim objects As SelectionSet = obj.Value
                    For Each objID As SelectedObject In objects
                        Dim genr As ZKada_DbDataSet.KZxyRow = KZxyTbl.NewKZxyRow
                        Dim br As BlockReference = DirectCast(trx.GetObject(objID.ObjectId, OpenMode.ForRead), BlockReference)
                        ' The row's X holds the drawing Y and its Y holds the drawing X, the same
                        ' swap as the base point. The vertex checks below compare them crosswise.
                        genr.X = br.Position.Y
                        genr.Y = br.Position.X
                        ' A missing attribute is guarded by IsNothing. NR is filled only when it
                        ' is numeric, and CShort throws for values above 32767.
                        Dim tt As AttributeReference = DirectCast(trx.GetObject(blkrefattr(br.ObjectId, "KODAS"), OpenMode.ForRead),
                                                                  AttributeReference)
                        If Not IsNothing(tt) Then genr.KODAS = tt.TextString
                        tt = DirectCast(trx.GetObject(blkrefattr(br.ObjectId, "NR"), OpenMode.ForRead), AttributeReference)
                        If Not IsNothing(tt) Then
                            Dim tst As String = tt.TextString
                            If IsNumeric(tst) Then genr.NR = CShort(CInt(tst))
                        End If
                        KZxyTbl.AddKZxyRow(genr)
                    Next
                    ' Only rows numbered below 10000 are listed, sorted by NR ascending; that
                    ' order must match the boundary polyline's vertex order.
                    Dim sqltext As String = "NR < 10000"
                    Dim sorttext As String = "NR"
                    Dim rowsrb() As DataRow = KZxyTbl.Select(sqltext, sorttext, DataViewRowState.CurrentRows)
                    If rowsrb.Length > 0 Then
                        ' The row count limits both the vertex comparison and the number of
                        ' listing lines.
                        Dim indx As Integer = rowsrb.Length
                        Dim ribpol As Polyline = DirectCast(trx.GetObject(MyCommands.ribosID, OpenMode.ForRead), Polyline)
                        'patikrinam ar sutampa ribos linijos taškai su riboženklių taškais
                        Dim rbskutsut As Boolean = True
                        ' Vertex kk must equal row kk exactly, with no tolerance. Item(3) is
                        ' compared with the vertex Y and Item(4) with its X. A polyline with more
                        ' vertices than rows fails.
                        For kk As Integer = 0 To ribpol.NumberOfVertices - 1
                            Dim aPt As Point2d = ribpol.GetPoint2dAt(kk)
                            If kk >= indx OrElse rowsrb(kk).Item(3) <> aPt.Y OrElse
                               rowsrb(kk).Item(4) <> aPt.X Then
                                rbskutsut = False 'jei netinka bent vienas taškas, tolesni tikrinimai nebevykdomi
                                Exit For
                            End If
                        Next
                        'patikrinam ar ribos posūkio taškai sutampa su riboženkliais
                        Dim pknt As Boolean = True
                        ' Every vertex of each polyline in MyCommands.RibuIsiterpusiuID must exist
                        ' as a row. Exit For leaves only the inner loop, but pknt stays False, so
                        ' the result is the same.
                        For Each pl As ObjectId In MyCommands.RibuIsiterpusiuID
                            Dim rbpol As Polyline = DirectCast(trx.GetObject(pl, OpenMode.ForRead), Polyline)
                            For dn As Integer = 0 To rbpol.NumberOfVertices - 1
                                Dim apt2 As Point2d = rbpol.GetPoint2dAt(dn)
                                ' Round-trip "R" formatting in the invariant culture keeps full
                                ' precision and a dot decimal, so the Select expression parses and
                                ' equality can match exactly.
                                sqltext = "X = " & apt2.Y.ToString("R", System.Globalization.CultureInfo.InvariantCulture) &
                                          " AND Y = " & apt2.X.ToString("R", System.Globalization.CultureInfo.InvariantCulture)
                                Dim rowsrb2() As DataRow = KZxyTbl.Select(sqltext, Nothing, DataViewRowState.CurrentRows)
                                If rowsrb2.Length = 0 Then
                                    pknt = False
                                    Exit For
                                End If
                            Next
                        Next
                        ' Texts are written only when both checks pass; otherwise an error box
                        ' explains that nothing was filled.
                        If rbskutsut And pknt Then
                            btr.UpgradeOpen()
                            Dim tstr25 As String = ""
                            Dim tst_txt1 As DBText
                            Dim tst_txt2 As DBText
                            Dim tst_txt3 As DBText
                            Dim tst_txt4 As DBText
                            Dim txst As TextStyleTable = DirectCast(trx.GetObject(db.TextStyleTableId, OpenMode.ForRead), TextStyleTable)
                            ' Each row yields four texts placed 90, 93, 96 and 105 units right of
                            ' the base point, each row 2 units lower. Columns 1 and 2 come first,
                            ' then both coordinates rounded to two decimals.
                            For x As Integer = 0 To indx - 1
                                tst_txt1 = New DBText()
                                tst_txt2 = New DBText()
                                tst_txt3 = New DBText()
                                tst_txt4 = New DBText()
                                tst_txt1.TextStyleId = txst.Item("STANDARD")
                                tst_txt1.WidthFactor = 0.8 : tst_txt1.Height = 1 : tst_txt1.Justify = AttachmentPoint.BaseLeft
                                tst_txt1.Visible = byt
                                tst_txt2.TextStyleId = txst.Item("STANDARD")
                                tst_txt2.WidthFactor = 0.8 : tst_txt2.Height = 1 : tst_txt2.Justify = AttachmentPoint.BaseLeft
                                tst_txt2.Visible = byt
                                tst_txt3.TextStyleId = txst.Item("STANDARD")
                                tst_txt3.WidthFactor = 0.8 : tst_txt3.Height = 1 : tst_txt3.Justify = AttachmentPoint.BaseLeft
                                tst_txt3.Visible = byt
                                tst_txt4.TextStyleId = txst.Item("STANDARD")
                                tst_txt4.WidthFactor = 0.8 : tst_txt4.Height = 1 : tst_txt4.Justify = AttachmentPoint.BaseLeft
                                tst_txt4.Visible = byt
                                tst_txt1.TextString = rowsrb(x).Item(1).ToString
                                tst_txt1.Position = midpt.Subtract(New Vector3d(-90, x * 2, 0))
                                tst_txt2.TextString = rowsrb(x).Item(2).ToString
                                tst_txt2.Position = midpt.Subtract(New Vector3d(-93, x * 2, 0))
                                tst_txt3.TextString = FormatNumber(rowsrb(x).Item(3), 2, , , TriState.False)
                                tst_txt3.Position = midpt.Subtract(New Vector3d(-96, x * 2, 0))
                                tst_txt4.TextString = FormatNumber(rowsrb(x).Item(4), 2, , , TriState.False)
                                tst_txt4.Position = midpt.Subtract(New Vector3d(-105, x * 2, 0))
                                btr.AppendEntity(tst_txt1)
                                trx.AddNewlyCreatedDBObject(tst_txt1, True)
                                ' Each text is appended to the current space and registered with
                                ' the transaction before its layer is set.
                                tst_txt1.Layer = ltn
                                btr.AppendEntity(tst_txt2)
                                trx.AddNewlyCreatedDBObject(tst_txt2, True)
                                tst_txt2.Layer = ltn
                                btr.AppendEntity(tst_txt3)
                                trx.AddNewlyCreatedDBObject(tst_txt3, True)
                                tst_txt3.Layer = ltn
                                btr.AppendEntity(tst_txt4)
                                trx.AddNewlyCreatedDBObject(tst_txt4, True)
                                tst_txt4.Layer = ltn
                                ' Because the rows are sorted by NR, equal numbers are neighbours.
                                ' Example: numbers 5, 5, 6 collect "5", which is reported after
                                ' the loop.
                                If x < indx - 1 AndAlso rowsrb(x).Item(1) = rowsrb(x + 1).Item(1) Then
                                    If tstr25.Length = 0 Then
                                        tstr25 = rowsrb(x + 1).Item(1).ToString
                                    Else
                                        tstr25 &= ", " & rowsrb(x + 1).Item(1).ToString
                                    End If
                                End If
                            Next
                            If tstr25.Length > 0 Then _
                                MsgBox(
                                    "Dėmesio! Koordinačių žiniaraštyje yra riboženklių arba ribos posūkio taškų su vienodais numeriais: " &
                                    tstr25 & "!", MsgBoxStyle.OkOnly, "Perspėjimas!")
                        Else
                            MsgBox(
                                "Koordinačių žiniaraštis neužpildytas, nes ribos linijos viršūnių koordinatės nesutampa su riboženklių arba ribos posūkio taškų koordinatėmis!",
                                MsgBoxStyle.OkOnly, "Klaida!")
                        End If
                    End If
                End If
                'patikrinam ar rinkmenos pavadinimas atitinka sistemos reikalavimus
                Dim ext As String = ""
                Dim drwN As String = System.IO.Path.GetFileNameWithoutExtension(doc.Name)
                Dim ext1 As String = ""
                ' The expected file name uses R74 with its hyphens removed. Example: R8 "12345678"
                ' and R74 "a-b" give "123456780000-ab". An R8 shorter than 8 or longer than 12
                ' characters leaves it empty, so the warning always appears.
                Dim strarr() As String = Me.R74.Text.Split(CChar("-"))
                For Each itm As String In strarr
                    ext1 &= itm
                Next
                If (Me.R8.Text.Length >= 8) And (Me.R8.Text.Length < 12) Then
                    ext = Microsoft.VisualBasic.Left(Me.R8.Text, 8) & "0000-" & ext1
                ElseIf Me.R8.Text.Length = 12 Then
                    If Me.NumUpDown_SklypaSkiria.Value > 0 Then
                        ext = Microsoft.VisualBasic.Left(Me.R8.Text, 8) & "0000-" & ext1
                    Else
                        ext = Me.R8.Text & "-" & ext1
                    End If
                End If
                If drwN <> ext Then MsgBox(
                    "'GeoMatininko' duomenys užpildyti, tačiau rinkmenos pavadinimas neatitinka sistemos reikalavimų!" &
                    Chr(10) & "Dabartinis rinkmenos pavadinimas " & drwN & "." & Chr(10) & "Pagal sklypo duomenis turėtų būti " &
                    ext & ".", MsgBoxStyle.OkOnly, "Perspėjimas!")
                ' The commit covers the coordinate texts written above; the blocks and tables were
                ' inserted by the helper calls before this transaction.
                trx.Commit()
            End Using
            ' The regeneration redraws the display so the new content shows before the success
            ' message.
            doc.Editor.Regen()
            MsgBox("Duomenys 'GeoMatininkui' sėkmingai užpildyti", MsgBoxStyle.Information, "Pranešimas")
        Catch ex As Exception
            ' Any failure shows the full exception text. The Using block then disposes the open
            ' transaction without committing, discarding its texts.
            MsgBox("Klaida užpildant 'GeoMatininko' duomenis:" & Chr(10) & ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try
    End Sub
#End Region

End Class
