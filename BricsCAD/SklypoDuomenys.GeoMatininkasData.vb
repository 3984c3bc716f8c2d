' Writes plot data into the drawing from this form's fields, or, when the removal option is
' chosen, clears that content and stops. The insertion point comes either from the coordinate pair
' in R3, swapped and offset by 150, or from a point the user picks, and every later block, table
' and text is placed at a fixed offset from it. The address, land-use, area and cadastral blocks
' go through AcadObjektuValdymas.insert_blkref, each with values and tag names joined by
' backslashes in matching order; four tables are then filled from the list views. Inside one
' transaction, boundary point blocks are read into a table and checked against the boundary
' polylines held in MyCommands, and a coordinate list is written only when every check passes.
' Last, the drawing name is compared with a name built from the cadastral number, and any
' exception is reported in a message box.
Imports System
Imports System.IO
Imports Bricscad.ApplicationServices
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Bricscad.EditorInput
Imports Teigha.Runtime
Imports System.Runtime.InteropServices

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its rows feed the servitude table placed 75 units right of the insertion point.
    ''' </summary>
    Friend WithEvents SRDATA As System.Windows.Forms.ListView
    ''' <summary>
    ''' Its rows feed the neighbouring plots table placed 60 units right of the insertion point.
    ''' </summary>
    Friend WithEvents GRDATA As System.Windows.Forms.ListView
    ''' <summary>
    ''' Only a text of exactly 12 characters is written as the unique number, in three groups of
    ''' four; any other length gives "-".
    ''' </summary>
    Friend WithEvents R9 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Holds the "X/Y" pair that is split at the slash to find the default insertion point; its
    ''' full text, slash included, also goes into the data block.
    ''' </summary>
    Friend WithEvents R3 As System.Windows.Forms.TextBox
    Friend WithEvents R1 As System.Windows.Forms.TextBox
    Friend WithEvents R29 As System.Windows.Forms.ComboBox
    Friend WithEvents I12 As System.Windows.Forms.TextBox
    Friend WithEvents I4 As System.Windows.Forms.TextBox
    Friend WithEvents SK3 As System.Windows.Forms.ComboBox
    Friend WithEvents SK5 As System.Windows.Forms.ComboBox
    Friend WithEvents SK4 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' When checked, the user picks where the content goes, and the coordinate texts are created
    ''' visible.
    ''' </summary>
    Friend WithEvents DGM_2 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' When checked, existing content is removed and nothing new is written.
    ''' </summary>
    Friend WithEvents DGM_3 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Both ins_point and the visibility flag rasyti_objektus must be settled before the first
    ''' insert, because every block, table and text below uses them. Any error, including a failed
    ''' conversion of form text, ends in the single Catch at the bottom.
    ''' </summary>
    Sub GeoMatininko_duomenys2()
        Try
            If DGM_3.Checked Then
                AcadObjektuValdymas.GeoMatBlokuTekstuIsvalymas()
                MsgBox("Duomenys 'GeoMatininkui' sėkmingai pašalinti", MsgBoxStyle.Information, "Pranešimas")
                Exit Sub
            End If
            ' R3 must hold two whole numbers separated by "/"; without a slash tmp(1) does not
            ' exist and the exception goes to the Catch. Example: "6100000/500000" gives gretX
            ' 6100150 and gretY 500150, so the point is (500150, 6100150, 0) with the pair swapped
            ' into X and Y.
            Dim tmp() As String = R3.Text.Split("/")
            Dim gretX As Integer = CInt(tmp(0)) + 150
            Dim gretY As Integer = CInt(tmp(1)) + 150
            Dim ins_point As New Point3d(gretY, gretX, 0)
            Dim curdoc As Document = Application.DocumentManager.MdiActiveDocument
            Dim dB As Database = curdoc.Database
            Dim ed As Editor = curdoc.Editor
            ' Stays False unless DGM_2 is checked; it is passed to every insert and table call and
            ' becomes the Visible value of the coordinate texts.
            Dim rasyti_objektus As Boolean = False
            If DGM_2.Checked Then
                rasyti_objektus = True
                ' The form is handed to StartUserInteraction so the editor can take the point
                ' pick; a cancelled pick leaves the method before anything is written.
                Using usint As Bricscad.EditorInput.EditorUserInteraction = ed.StartUserInteraction(Me)
                    Dim pPtOpts2 As New PromptPointOptions("Rodyk duomenų 'GeoMatininkui' vietą:")
                    pPtOpts2.AllowNone = False
                    Dim pPtRes2 As PromptPointResult = ed.GetPoint(pPtOpts2)
                    If pPtRes2.Status <> PromptStatus.OK Then Exit Sub
                    ins_point = pPtRes2.Value
                End Using
            End If

            ' An empty R10 selects the three-part address below and any text selects the four-part
            ' one; GeoMatDuomPradNust receives the same flag first.
            Dim ribos_nr_yra = True
            If R10.Text.Length = 0 Then
                ribos_nr_yra = False
            End If
            AcadObjektuValdymas.GeoMatDuomPradNust(ribos_nr_yra)
            Dim bendr_plotas As String = I17.Text
            ' Layer for the coordinate texts: settings row 1's Layer when that row exists and its
            ' Layer is not null, otherwise "0000".
            Dim layer_txt = "0000"
            Dim nst As ZKada_DbDataSet.nustatymaiRow = MyCommands.ZKadaDB.nustatymai.FindByID(1)
            If Not IsNothing(nst) Then
                If Not nst.IsLayerNull Then
                    layer_txt = nst.Layer
                End If
            End If

            ' The values and the tag names are joined with backslashes in the same order, so the
            ' number of parts in _text1 must match the tag list passed with it.
            Dim _text1 As String
            If Not ribos_nr_yra Then
                _text1 = funkcijos.savivtext(Me.R15.Text) + "\" + Me.R14.Text + "\" + funkcijos.GyvViet(Me.R13.Text, Me.R12.Text, Me.R11.Text, ChkBox_YraViensedis.Checked)
                AcadObjektuValdymas.insert_blkref("SKLYPO_ADRESAS", "SAVIVALDYBE\SENIUNIJA\GYVENAMOJI_VIETOVE", _text1, ins_point, 1, dB.CurrentSpaceId, rasyti_objektus)
            Else
                _text1 = funkcijos.savivtext(Me.R15.Text) + "\" + Me.R14.Text + "\" + funkcijos.GyvViet(Me.R13.Text, Me.R12.Text, Me.R11.Text, ChkBox_YraViensedis.Checked) + "\" + Me.R10.Text
                AcadObjektuValdymas.insert_blkref("SKLYPO_ADRESAS", "SAVIVALDYBE\SENIUNIJA\GYVENAMOJI_VIETOVE\GATVE_NAMO_NR", _text1, ins_point, 1, dB.CurrentSpaceId, rasyti_objektus)
            End If
            
            'END SKLYPO_ADRESAS
            Dim MIN_PLOTAS As String = "-"
            Dim MIN_ES As String = "-"
            Dim naud_esm As String
            If Me.R36.Text.Length > 0 Then
                MIN_PLOTAS = Microsoft.VisualBasic.Left(Me.R36.Text, 3)
            End If
            ' Only the first three characters of each code are kept. Example: R37 starting "abc",
            ' PagrBudoPlotas() giving 1.5, R17 starting "def" with R18 "0.2", and R19 empty
            ' produce "abc[1.5];def[0.2]". Each extra part needs both its code and its area
            ' filled; with BudasNepildomas checked, MIN_ES stays "-".
            If Me.R37.Text.Length > 0 And Not BudasNepildomas.Checked Then
                MIN_ES = Microsoft.VisualBasic.Left(Me.R37.Text, 3)
                If Me.R17.Text.Length > 0 And R18.Text.Length > 0 Then
                    MIN_ES = MIN_ES + "[" + PagrBudoPlotas().ToString + "];" + Microsoft.VisualBasic.Left(Me.R17.Text, 3) + "[" + Me.R18.Text + "]"
                End If
                If Me.R19.Text.Length > 0 And R20.Text.Length > 0 Then
                    MIN_ES = MIN_ES + ";" + Microsoft.VisualBasic.Left(Me.R19.Text, 3) + "[" + Me.R20.Text + "]"
                End If
            End If
            naud_esm = MIN_PLOTAS + "\" + MIN_ES
            ' The land-use block sits 2 units below the address block; the areas block goes 4
            ' below and the data block 8 below.
            AcadObjektuValdymas.insert_blkref("ZemesSklypoKadastroDuomenys41", "NAUD_PASKIRTIS\NAUDOJIMO_BUDAS", naud_esm, ins_point - New Vector3d(0, 2, 0), 1, dB.CurrentSpaceId, rasyti_objektus)
            'PLOTAI
            Dim naud_bendras_plotas As String = "-"
            Dim naud_zeme As String = "-"
            Dim naud_sodai As String = "-"
            Dim naud_pievos As String = "-"
            Dim naud_miskai As String = "-"
            Dim naud_keliai As String = "-"
            Dim naud_uzstatyta As String = "-"
            Dim naud_vandenys As String = "-"
            Dim naud_zeldiniai As String = "-"
            Dim naud_pelkes As String = "-"
            Dim naud_pazeista As String = "-"
            Dim naud_nenaudojama As String = "-"
            Dim naud_nusausinta As String = "-"
            Dim sklypo_plotas As String = "-"
            ' Empty or non-numeric text reads as 0. The total covers R42 to
            ' R44 only, and "-" is kept when it is zero.
            Dim suma As Single = ha_reiksme(R42.Text) + ha_reiksme(R43.Text) + ha_reiksme(R44.Text)
            If suma > 0.0 Then
                naud_bendras_plotas = Format(suma, "0.0000")
            End If
            ' Each area field is copied as typed, so an empty one shows "-"; only R42 to R44 count
            ' toward the total above.
            If R42.Text.Length > 0 Then
                naud_zeme = R42.Text
            End If
            If R43.Text.Length > 0 Then
                naud_sodai = R43.Text
            End If
            If R44.Text.Length > 0 Then
                naud_pievos = R44.Text
            End If
            If R45.Text.Length > 0 Then
                naud_miskai = R45.Text
            End If
            If R46.Text.Length > 0 Then
                naud_keliai = R46.Text
            End If
            If R47.Text.Length > 0 Then
                naud_uzstatyta = R47.Text
            End If
            If R48.Text.Length > 0 Then
                naud_vandenys = R48.Text
            End If
            If R49.Text.Length > 0 Then
                naud_zeldiniai = R49.Text
            End If
            If R50.Text.Length > 0 Then
                naud_pelkes = R50.Text
            End If
            If R51.Text.Length > 0 Then
                naud_pazeista = R51.Text
            End If
            If R52.Text.Length > 0 Then
                naud_nenaudojama = R52.Text
            End If
            If R53.Text.Length > 0 Then
                naud_nusausinta = R53.Text
            End If
            ' R0 is divided by 10000 and shown with four decimals and no grouping, e.g. "12345"
            ' becomes 1.2345; non-numeric text makes CInt throw into the Catch.
            If R0.Text.Length > 0 Then
                sklypo_plotas = FormatNumber((CInt(R0.Text) / 10000.0), 4, TriState.True, TriState.False, TriState.False)
            End If

            ' The fourteen values here pair by position with the fourteen tag names in the next
            ' call, so a new field must be added at the same position in both.
            _text1 = naud_bendras_plotas + "\" + naud_zeme + "\" + naud_sodai + "\" + naud_pievos + "\" + naud_miskai + "\" + naud_keliai + "\" + naud_uzstatyta + "\" + naud_vandenys + "\" + _
            naud_zeldiniai + "\" + naud_pelkes + "\" + naud_pazeista + "\" + naud_nenaudojama + "\" + naud_nusausinta + "\" + sklypo_plotas
            AcadObjektuValdymas.insert_blkref("Zemes_naudmenu_eksplikacija_pildymas", "VISO\ARIAMA\SODAI\PIEVOS\MISKAI\KELIAI\UZSTATYTA\VANDENYS\ZELDINIAI\PELKES\PAZEISTA\NENAUDOJAMA\NUSAUSINTA\SKLYPO_PLOTAS", _text1, ins_point - New Vector3d(0, 4, 0), 1, dB.CurrentSpaceId, rasyti_objektus)
            'END PLOTAI
            Dim paskirtis_betarp As String = I12.Text
            Dim paskirtis_papild As String = ""
            ' I4 is used only when I1 is checked; otherwise that value is empty.
            If I1.Checked Then
                paskirtis_papild = I4.Text
            End If

            ' With NumUpDown_SklypaSkiria above zero, only the first 8 characters of R8 go to
            ' kadnr, otherwise up to 12; a result of 10 characters is padded with "0000" to 14.
            Dim ribu_skaicius As Integer = 12
            If NumUpDown_SklypaSkiria.Value > 0 Then ribu_skaicius = 8
            Dim kad_Nr As String = funkcijos.kadnr(Microsoft.VisualBasic.Left(Me.R8.Text, ribu_skaicius))
            If kad_Nr.Length = 10 Then
                kad_Nr = kad_Nr + "0000"
            End If
            Dim unik_Nr As String = "-"
            ' Example: "123456789012" becomes "1234-5678-9012".
            If Me.R9.Text.Length = 12 Then
                unik_Nr = Microsoft.VisualBasic.Left(Me.R9.Text, 4) + "-" + Microsoft.VisualBasic.Mid(Me.R9.Text, 5, 4) + "-" + Microsoft.VisualBasic.Right(Me.R9.Text, 4)
            End If
            ' A name is added only while every earlier one is present, so SK4 is ignored when SK3
            ' is empty. Inside each name ", " becomes a space, and names are separated by ";".
            ' Example: SK3 "a, b" and SK4 "c" give "a b;c".
            Dim vietoves_pavadinimai As String = ""
            If SK3.Text.Length > 0 Then
                vietoves_pavadinimai = SK3.Text.Replace(", ", " ")
                If SK4.Text.Length > 0 Then
                    vietoves_pavadinimai = SK3.Text.Replace(", ", " ") + ";" + SK4.Text.Replace(", ", " ")
                    If SK5.Text.Length > 0 Then
                        vietoves_pavadinimai = SK3.Text.Replace(", ", " ") + ";" + SK4.Text.Replace(", ", " ") + ";" + SK5.Text.Replace(", ", " ")
                    End If
                End If
            End If

            ' Eleven values, in the order of the eleven tag names in the next call.
            _text1 = kad_Nr + "\" + unik_Nr + "\" + Me.R0.Text + "\" + Me.R3.Text + "\" + Me.R1.Text + "\" + R74.Text + "\" + R29.Text + "\" + Me.R59.Text & "\" + paskirtis_papild + "\" + paskirtis_betarp + "\" + vietoves_pavadinimai

            AcadObjektuValdymas.insert_blkref("DUOMENYS", "KADASTRO_NR\UNIKALUS_NR\SKLYPO_PLOTAS\CENTRO_KOORD\MASTELIS\DUOMENU_NUST_DATA\PLANO_DATA\NASUMO_BALAS\IMONES_KODAS\PAZYMEJIMO_NR\LITPOS", _text1, ins_point - New Vector3d(0, 8, 0), 1, dB.CurrentSpaceId, rasyti_objektus)
            ' Subtracting a vector with a negative X moves right, so the four tables go 30, 45, 60
            ' and 75 units right of ins_point; both building tables are fed from STDATA.
            AcadObjektuValdymas.UzpildytiStatiniuLentele(ins_point - New Vector3d(-30, 0, 0), STDATA, dB.CurrentSpaceId, rasyti_objektus)
            AcadObjektuValdymas.UzpildytiNeprStatiniuLentele(ins_point - New Vector3d(-45, 0, 0), STDATA, dB.CurrentSpaceId, rasyti_objektus)
            AcadObjektuValdymas.UzpildytiGretimybiuLentele(ins_point - New Vector3d(-60, 0, 0), GRDATA, dB.CurrentSpaceId, rasyti_objektus)
            AcadObjektuValdymas.UzpildytiServitutuLentele(ins_point - New Vector3d(-75, 0, 0), SRDATA, dB.CurrentSpaceId, rasyti_objektus)

            ' If an exception leaves this Using block before Commit, the transaction is disposed
            ' uncommitted and the coordinate texts added here are not kept.
            Using tr As Transaction = dB.TransactionManager.StartTransaction()
                Dim val As BlockTableRecord
                val = DirectCast(tr.GetObject(dB.CurrentSpaceId, OpenMode.ForRead), BlockTableRecord)

                ' Settings rows 8 and 9 name the two blocks searched for; a missing row makes
                ' FindByID return Nothing, and reading Block_name then throws into the Catch.
                Dim ct As String = MyCommands.ZKadaDB.nustatymai.FindByID(8).Block_name
                Dim rt As String = MyCommands.ZKadaDB.nustatymai.FindByID(9).Block_name
                '_______________________________________________________________________________________
                Dim values As TypedValue() = New TypedValue(3) {}
                ' The <Or and Or> operator pair makes the filter match block references named
                ' either ct or rt.
                values.SetValue(New TypedValue(DxfCode.Operator, "<Or"), 0)
                values.SetValue(New TypedValue(DxfCode.BlockName, ct), 1)
                values.SetValue(New TypedValue(DxfCode.BlockName, rt), 2)
                values.SetValue(New TypedValue(DxfCode.Operator, "Or>"), 3)
                Dim filter As New SelectionFilter(values)
                Dim acSSPrompt As PromptSelectionResult

                acSSPrompt = curdoc.Editor.SelectAll(filter)

                ' Only a SelectAll status of 5100 builds the coordinate list; any other status
                ' skips straight to the file name check.
                If acSSPrompt.Status = 5100 Then
                    Dim KZxyTable1 As New ZKada_DbDataSet.KZxyDataTable
                    Dim objIDs As SelectionSet = acSSPrompt.Value
                    For Each objID As SelectedObject In objIDs
                        Dim NewKZ As ZKada_DbDataSet.KZxyRow = KZxyTable1.NewKZxyRow()
                        Dim br As BlockReference = tr.GetObject(objID.ObjectId, OpenMode.ForRead)
                        ' Block X and Y are stored swapped, matching the swap used for ins_point.
                        ' KODAS is set only when the attribute lookup yields an object, and NR
                        ' only when that attribute's text is numeric.
                        NewKZ.X = br.Position.Y
                        NewKZ.Y = br.Position.X
                        Dim attRef As AttributeReference = tr.GetObject(AcadObjektuValdymas.blkrefattr(br.ObjectId, "KODAS"), OpenMode.ForRead)
                        If Not IsNothing(attRef) Then
                            NewKZ.KODAS = attRef.TextString
                        End If
                        attRef = tr.GetObject(AcadObjektuValdymas.blkrefattr(br.ObjectId, "NR"), OpenMode.ForRead)
                        If Not IsNothing(attRef) Then
                            Dim nr As String = attRef.TextString
                            If IsNumeric(nr) Then
                                NewKZ.NR = CInt(nr)
                            End If
                        End If
                        KZxyTable1.AddKZxyRow(NewKZ)
                    Next
                    ' Rows with NR of 10000 or more, or with no NR, fail this filter; the rest
                    ' come back sorted by NR, which is the order compared with the vertices and
                    ' written out.
                    Dim expressionNR As String = "NR < 10000"
                    Dim sortOrderNR As String = "NR"
                    Dim foundRowsNR() As DataRow = KZxyTable1.Select(expressionNR, sortOrderNR, DataViewRowState.CurrentRows)
                    If foundRowsNR.Length > 0 Then
                        Dim mxNR As Integer = foundRowsNR.Length
                        ' The boundary polyline at MyCommands.ribosID is compared vertex by
                        ' vertex: column 3 with the vertex Y and column 4 with the vertex X, the
                        ' same swap used when the rows were filled. Rows beyond the vertex count
                        ' are not compared and do not fail the check.
                        Dim ribos_linija As Polyline = tr.GetObject(MyCommands.ribosID, OpenMode.ForRead)
                        Dim tikrinti As Boolean = True
                        ' Each vertex must equal, exactly, the row in the same position by number
                        ' order, starting at vertex 0. Fewer rows than vertices fails the check.
                        For pr22 = 0 To ribos_linija.NumberOfVertices - 1
                            Dim p2d As Point2d = ribos_linija.GetPoint2dAt(pr22)
                            If pr22 >= mxNR OrElse (foundRowsNR(pr22)(3) <> p2d.Y Or foundRowsNR(pr22)(4) <> p2d.X) Then
                                tikrinti = False
                                Exit For
                            End If
                        Next

                        ' Every vertex of every polyline in MyCommands.RibuIsiterpusiuID must
                        ' match some row by exact X and Y, searched over all rows, including those
                        ' left out by the NR filter. The "R" round-trip format with the invariant
                        ' culture writes each double so that the filter literal equals the stored
                        ' value and uses a dot as the decimal separator. Exit For leaves only the
                        ' vertex loop, so later polylines are still read, but the flag cannot turn
                        ' back to True.
                        Dim berods_tikrinti As Boolean = True
                        For Each rb As ObjectId In MyCommands.RibuIsiterpusiuID
                            Dim ribos_polinija As Polyline = tr.GetObject(rb, OpenMode.ForRead)
                            For pr22 = 0 To ribos_polinija.NumberOfVertices - 1
                                Dim p2d As Point2d = ribos_polinija.GetPoint2dAt(pr22)
                                Dim expr2 As String = "X = " + p2d.Y.ToString("R", System.Globalization.CultureInfo.InvariantCulture) + " AND Y = " + p2d.X.ToString("R", System.Globalization.CultureInfo.InvariantCulture)
                                Dim found As DataRow() = KZxyTable1.Select(expr2, Nothing, DataViewRowState.CurrentRows)
                                If found.Length = 0 Then
                                    berods_tikrinti = False
                                    Exit For
                                End If
                            Next
                        Next
                        If tikrinti = True And berods_tikrinti = True Then
                            ' The current space was opened for read above and must be upgraded
                            ' before texts can be appended to it.
                            val.UpgradeOpen()
                            Dim patikrinti_nr As String = ""
                            Dim myTextStyleTable As TextStyleTable = tr.GetObject(curdoc.Database.TextStyleTableId, OpenMode.ForRead)
                            For pr22 = 0 To mxNR - 1
                                Dim myText1 As New DBText()
                                Dim myText2 As New DBText()
                                Dim myText3 As New DBText()
                                Dim myText4 As New DBText()
                                myText1.TextStyleId = myTextStyleTable("STANDARD")
                                myText1.WidthFactor = 0.8
                                myText1.Height = 1
                                myText1.Justify = AttachmentPoint.BaseLeft
                                myText1.Visible = rasyti_objektus
                                myText2.TextStyleId = myTextStyleTable("STANDARD")
                                myText2.WidthFactor = 0.8
                                myText2.Height = 1
                                myText2.Justify = AttachmentPoint.BaseLeft
                                myText2.Visible = rasyti_objektus
                                myText3.TextStyleId = myTextStyleTable("STANDARD")
                                myText3.WidthFactor = 0.8
                                myText3.Height = 1
                                myText3.Justify = AttachmentPoint.BaseLeft
                                myText3.Visible = rasyti_objektus
                                myText4.TextStyleId = myTextStyleTable("STANDARD")
                                myText4.WidthFactor = 0.8
                                myText4.Height = 1
                                myText4.Justify = AttachmentPoint.BaseLeft
                                myText4.Visible = rasyti_objektus
                                myText1.TextString = foundRowsNR(pr22)(1).ToString
                                myText1.Position = ins_point - New Vector3d(-90, pr22 * 2, 0)
                                myText2.TextString = foundRowsNR(pr22)(2).ToString
                                myText2.Position = ins_point - New Vector3d(-93, pr22 * 2, 0)
                                myText3.TextString = FormatNumber(foundRowsNR(pr22)(3), 2, , , TriState.False)
                                myText3.Position = ins_point - New Vector3d(-96, pr22 * 2, 0)
                                myText4.TextString = FormatNumber(foundRowsNR(pr22)(4), 2, , , TriState.False)
                                myText4.Position = ins_point - New Vector3d(-105, pr22 * 2, 0)
                                val.AppendEntity(myText1)
                                tr.AddNewlyCreatedDBObject(myText1, True)
                                ' The layer is set after the text has been added to the space and
                                ' the transaction.
                                myText1.Layer = layer_txt
                                val.AppendEntity(myText2)
                                tr.AddNewlyCreatedDBObject(myText2, True)
                                myText2.Layer = layer_txt
                                val.AppendEntity(myText3)
                                tr.AddNewlyCreatedDBObject(myText3, True)
                                myText3.Layer = layer_txt
                                val.AppendEntity(myText4)
                                tr.AddNewlyCreatedDBObject(myText4, True)
                                myText4.Layer = layer_txt
                                ' Each row is compared with the next one on column 1, and each
                                ' match appends the next row's value, so three equal rows add that
                                ' value twice. The list is reported once after the loop, and the
                                ' texts are written either way.
                                If pr22 < mxNR - 1 AndAlso foundRowsNR(pr22)(1) = foundRowsNR(pr22 + 1)(1) Then
                                    If patikrinti_nr.Length = 0 Then
                                        patikrinti_nr = foundRowsNR(pr22 + 1)(1).ToString
                                    Else
                                        patikrinti_nr = patikrinti_nr + ", " + foundRowsNR(pr22 + 1)(1).ToString
                                    End If
                                End If
                            Next
                            If patikrinti_nr.Length > 0 Then
                                MsgBox("Dėmesio! Koordinačių žiniaraštyje yra riboženklių arba ribos posūkio taškų su vienodais numeriais: " + patikrinti_nr + "!", MsgBoxStyle.OkOnly, "Perspėjimas!")
                            End If
                        Else
                            MsgBox("Koordinačių žiniaraštis neužpildytas, nes ribos linijos viršūnių koordinatės nesutampa su riboženklių arba ribos posūkio taškų koordinatėmis!", MsgBoxStyle.OkOnly, "Klaida!")
                        End If
                    End If
                End If
                Dim failo_pav As String = ""
                ' The expected name is built from R8 and from R74 with its dashes removed, e.g.
                ' R74 "1-23" gives "123". An R8 of 8 to 11 characters, or of 12 with
                ' NumUpDown_SklypaSkiria above zero, gives its first 8 characters, then "0000-",
                ' then that number. Twelve characters otherwise keep R8 whole, and any other
                ' length leaves the name empty, which will not match.
                Dim currentDrawingName As String = Path.GetFileNameWithoutExtension(curdoc.Name)
                Dim sklypo_nr As String = ""
                For Each st As String In R74.Text.Split("-")
                    sklypo_nr += st
                Next
                If Me.R8.Text.Length >= 8 And Me.R8.Text.Length < 12 Then
                    failo_pav = Microsoft.VisualBasic.Left(Me.R8.Text, 8) + "0000-" + sklypo_nr
                ElseIf Me.R8.Text.Length = 12 Then
                    If NumUpDown_SklypaSkiria.Value > 0 Then
                        failo_pav = Microsoft.VisualBasic.Left(Me.R8.Text, 8) + "0000-" + sklypo_nr
                    Else
                        failo_pav = Me.R8.Text + "-" + sklypo_nr
                    End If
                End If
                ' A mismatch is only a warning; the transaction is still committed.
                If Not currentDrawingName = failo_pav Then
                    MsgBox("'GeoMatininko' duomenys užpildyti, tačiau rinkmenos pavadinimas neatitinka sistemos reikalavimų!" + vbLf +
                           "Dabartinis rinkmenos pavadinimas " + currentDrawingName + "." + vbLf +
                           "Pagal sklypo duomenis turėtų būti " + failo_pav + ".", MsgBoxStyle.OkOnly, "Perspėjimas!")
                End If
                tr.Commit()
            End Using
            ' Regen redraws the drawing so the new content shows before the success message.
            curdoc.Editor.Regen()
            MsgBox("Duomenys 'GeoMatininkui' sėkmingai užpildyti", MsgBoxStyle.Information, "Pranešimas")
        Catch ex As System.Exception
            ' ex.ToString includes the exception type and stack trace, and nothing is retried.
            MsgBox("Klaida užpildant 'GeoMatininko' duomenis:" + vbLf +
                   ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try


    End Sub
End Class
