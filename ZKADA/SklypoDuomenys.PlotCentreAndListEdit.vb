' Finds a land plot's centre in the active AutoCAD drawing and edits lookup records held in the
' form's typed DataSet. sklypo_centras takes the midpoint of a polyline's bounding box and marks
' it with a temporary circle. The user can then accept that point or pick another, and the centre
' comes back as a rounded "Y/X" string. The menu handler checks which control has focus, prompts
' for a new value and writes it into the matching DataSet row, which it finds by the ID that
' control selects. All edits change only in-memory rows.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every edit in the menu handler looks its row up in this DataSet's tables with FindByID, so
    ''' it must be filled before any edit runs.
    ''' </summary>
    Friend WithEvents Zkada_dbDataSet As ZKada_DbDataSet

    ''' <summary>
    ''' Returns "" if an exception occurs before the centre is computed. Otherwise it returns the
    ''' computed centre, or the point the user picked.
    ''' </summary>
    Public Function sklypo_centras() As String
        Dim result As String = ""
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase

        Try
            Dim circleID As ObjectId
            ' The user-interaction scope hides this form so the drawing can take input, and
            ' disposing it restores the form after the point prompt and the marker erase.
            Using acUserInt As EditorUserInteraction = ed.StartUserInteraction(Me.Handle)
                Dim ribos As Extents3d
                Dim VD As Vector3d
                Dim centras, centras1 As Point3d
                Dim acCirc As Circle
                Using tr As Transaction = db.TransactionManager.StartTransaction()
                    ' DirectCast throws if ribosID names an entity that is not a Polyline, and
                    ' Bounds.Value throws if the entity has no extents. The Catch below handles
                    ' both.
                    ribos = DirectCast(tr.GetObject(MyCommands.ribosID, OpenMode.ForRead), Polyline).Bounds.Value
                    centras1 = ribos.MaxPoint
                    ' Halving the vector from Max to Min and adding it to Max gives the box
                    ' midpoint. For example, Min (100,200) and Max (140,260) give (-40,-60), then
                    ' (-20,-30), so the centre is (120,230).
                    VD = centras1.GetVectorTo(ribos.MinPoint)
                    VD = VD.DivideBy(2)
                    centras = ribos.MaxPoint.Add(VD)
                    ' Y comes before X, so the example above yields "230/120". Math.Round uses
                    ' banker's rounding by default, so 230.5 becomes 230.
                    result = Math.Round(centras.Y, 0) & "/" & Math.Round(centras.X, 0)
                    Dim acBlkTblRec As BlockTableRecord
                    ' The current space is opened for write so the marker appears in whichever
                    ' space the user is working in.
                    acBlkTblRec = tr.GetObject(db.CurrentSpaceId, _
                                                OpenMode.ForWrite)
                    acCirc = New Circle
                    acCirc.SetDatabaseDefaults()
                    acCirc.Center = centras
                    acCirc.Radius = 2

                    ' ACI colour 3 is green, and the lineweight is 0.30 mm. Together they make the
                    ' marker stand out against the plot outline.
                    acCirc.ColorIndex = 3
                    acCirc.LineWeight = LineWeight.LineWeight030

                    ' Add the new object to the block table record and the transaction
                    acBlkTblRec.AppendEntity(acCirc)
                    tr.AddNewlyCreatedDBObject(acCirc, True)
                    ' Called with the bounding box corners, so the view is framed around the plot
                    ' before the confirmation dialog opens.
                    AcadObjektuValdymas.Zoom(ribos.MinPoint, ribos.MaxPoint, New Point3d, 1)
                    ' The ID is kept so the second transaction can reopen the committed circle and
                    ' erase it after the dialog closes.
                    circleID = acCirc.ObjectId
                    tr.Commit()
                End Using

                Dim SklypCentr As New SklypoCentras
                SklypCentr.SetDesktopLocation(200, 200)
                ' Only a No answer leads to a manual pick. Any other result keeps the computed
                ' centre.
                If SklypCentr.ShowDialog() = DialogResult.No Then
                    Dim Def_centras As PromptPointResult = ed.GetPoint("Rodyk sklypo centrą:")
                    ' If the pick is cancelled or fails, the computed centre from the bounding box
                    ' stays in result.
                    If Def_centras.Status = PromptStatus.OK Then
                        Dim centras2 As Point3d = Def_centras.Value
                        result = Math.Round(centras2.Y, 0) & "/" & Math.Round(centras2.X, 0)
                    End If
                End If
                ' A separate transaction erases the marker, because the first one had to commit
                ' before the modal dialog could show the circle.
                Using tr As Transaction = db.TransactionManager.StartTransaction()
                    Dim acDictNOD As Circle = tr.GetObject(circleID, OpenMode.ForWrite)
                    acDictNOD.Erase()
                    tr.Commit()
                End Using
            End Using

        Catch ex As Exception
            ' On any failure the user is told to rerun the command, and the form closes. The
            ' function still returns whatever result held at that point.
            MsgBox("Nepavyko nustatyti sklypo centro! Klaidos kodas " & ex.Message & "." & vbNewLine & "Pakartok komandą 'Duomenys'.", Title:="Klaida!")
            Me.Close()
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Each block is a separate If and runs in order. A block acts only when its control has focus
    ''' and its selection is positive. InputBox returns "" on Cancel, so cancelling and entering a
    ''' blank both leave the row unchanged.
    ''' </summary>
    Private Sub RedaguotiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RedaguotiToolStripMenuItem.Click
        If SK2.Focused = True And SK2.SelectedValue > 0 Then
            Dim Naujas_sav_pavadinimas As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", SK2.Text)
            If Naujas_sav_pavadinimas <> "" Then
                Zkada_dbDataSet.referencinis_tinklas.FindByID(SK2.SelectedValue).Pavadinimas = Naujas_sav_pavadinimas
            End If
        End If
        If S3.Focused = True And S3.SelectedValue > 0 Then
            Dim Naujos_pareigos As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", S3.Text)
            If Naujos_pareigos <> "" Then
                Zkada_dbDataSet.pareigos.FindByID(S3.SelectedValue).Vadovo_pareigos = Naujos_pareigos
            End If
        End If
        If R40.Focused = True And R40.SelectedValue > 0 Then
            Dim Naujas_dok_tipas As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R40.Text)
            If Naujas_dok_tipas <> "" Then
                Zkada_dbDataSet.JDtipai.FindByID(R40.SelectedValue).Juridiniu_dokumentu_tipai = Naujas_dok_tipas
            End If
        End If
        If R41.Focused = True And R41.SelectedValue > 0 Then
            Dim Naujas_Juld_numeris As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R41.Text)
            If Naujas_Juld_numeris <> "" Then
                Zkada_dbDataSet.juridinis_dokumentas.FindByID(R41.SelectedValue).Numeris = Naujas_Juld_numeris
            End If
        End If
        ' The date belongs to the document that R41 selects, so R41's ID picks the row while R39
        ' supplies the text.
        If R39.Focused = True And R41.SelectedValue > 0 Then
            Dim Naujos_Juld_Data As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R39.Text)
            If Naujos_Juld_Data <> "" Then
                Zkada_dbDataSet.juridinis_dokumentas.FindByID(R41.SelectedValue).Data = Naujos_Juld_Data
            End If
        End If
        ' This block needs R40's SelectedValue to be -1, which fails the > 0 test above. So it
        ' never runs together with the JDtipai edit, and it writes the type straight into the
        ' document row that R41 selects.
        If R40.Focused = True And R41.SelectedValue > 0 And R40.SelectedValue = -1 Then
            Dim Naujas_dok_tipas As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R40.Text)
            If Naujas_dok_tipas <> "" Then
                Zkada_dbDataSet.juridinis_dokumentas.FindByID(R41.SelectedValue).Tipas = Naujas_dok_tipas
            End If
        End If
        ' As with R40, a SelectedValue of -1 separates this block from the patv_asm_pareigos edit
        ' below, so only one of the two runs.
        If R68.Focused = True And R41.SelectedValue > 0 And R68.SelectedValue = -1 Then
            Dim Naujos_pareigos2 As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R68.Text)
            If Naujos_pareigos2 <> "" Then
                Zkada_dbDataSet.juridinis_dokumentas.FindByID(R41.SelectedValue).Pareigos = Naujos_pareigos2
            End If
        End If
        If R68.Focused = True And R68.SelectedValue > 0 Then
            Dim Naujos_pareigos As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R68.Text)
            If Naujos_pareigos <> "" Then
                Zkada_dbDataSet.patv_asm_pareigos.FindByID(R68.SelectedValue).Pareigos = Naujos_pareigos
            End If
        End If
        If R62.Focused = True And R62.SelectedValue > 0 Then
            Dim Naujas_JD_pavadinimas As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R62.Text)
            If Naujas_JD_pavadinimas <> "" Then
                Zkada_dbDataSet.vadovaudamasis.FindByID(R62.SelectedValue).Vadovaudamasis = Naujas_JD_pavadinimas
            End If
        End If
        If R14.Focused = True And R14.SelectedValue > 0 Then
            Dim Naujas_seniunijos_pavadinimas As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R14.Text)
            If Naujas_seniunijos_pavadinimas <> "" Then
                Zkada_dbDataSet.seniunija.FindByID(R14.SelectedValue).Seniunija = Naujas_seniunijos_pavadinimas
            End If
        End If
        If R13.Focused = True And R13.SelectedValue > 0 Then
            Dim Naujas_miesto_pavadinimas As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R13.Text)
            If Naujas_miesto_pavadinimas <> "" Then
                Zkada_dbDataSet.miestas.FindByID(R13.SelectedValue).Miestas = Naujas_miesto_pavadinimas
            End If
        End If
        If R12.Focused = True And R12.SelectedValue > 0 Then
            Dim Naujas_miestelio_pavadinimas As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R12.Text)
            If Naujas_miestelio_pavadinimas <> "" Then
                Zkada_dbDataSet.miestelis.FindByID(R12.SelectedValue).Miestelis = Naujas_miestelio_pavadinimas
            End If
        End If
        If R11.Focused = True And R11.SelectedValue > 0 Then
            Dim Naujas_Kaimo_pavadinimas As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R11.Text)
            If Naujas_Kaimo_pavadinimas <> "" Then
                Zkada_dbDataSet.kaimas.FindByID(R11.SelectedValue).Kaimas = Naujas_Kaimo_pavadinimas
            End If
        End If
        If R7.Focused = True And R7.SelectedValue > 0 Then
            Dim naujas_kadastro_vietoves_pav As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R7.Text)
            If naujas_kadastro_vietoves_pav <> "" Then
                ' R8's text is saved before the kadastro_vietove row changes and written back
                ' afterwards, so R8 shows the same text after the rename.
                Dim esamas_seniunijos_kodas As String = R8.Text
                Zkada_dbDataSet.kadastro_vietove.FindByID(R7.SelectedValue).Kadastro_vietove = naujas_kadastro_vietoves_pav
                R8.Text = esamas_seniunijos_kodas
            End If
        End If
        ' The first four characters of R8 hold the editable code, and the remainder is kept as it
        ' is. The reply must be exactly four digits, because # in Like matches one digit.
        If R8.Focused = True And Len(R8.Text) >= 4 And R7.SelectedValue > 0 Then
            Dim naujas_seniunijos_kodas As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", Strings.Left(R8.Text, 4))
            If naujas_seniunijos_kodas <> "" And Len(naujas_seniunijos_kodas) = 4 And naujas_seniunijos_kodas Like "####" Then
                Dim senas_kvkodas As String = Strings.Right(R8.Text, Len(R8.Text) - 4)
                ' For example, R8 "12345678" with reply "0042" stores Vietoves_Nr 42, since CInt
                ' drops the leading zeros. R8 then becomes "00425678".
                Zkada_dbDataSet.kadastro_vietove.FindByID(R7.SelectedValue).Vietoves_Nr = CInt(naujas_seniunijos_kodas)
                R8.Text = naujas_seniunijos_kodas & senas_kvkodas
            End If
        End If
        If R63.Focused = True And R63.SelectedValue > 0 Then
            ' The dialog's type list is filled from JDtipai before the row values are copied in,
            ' so a stored JD_tipas appears among the list entries.
            Dim sodininku_bendrijos_duom As New SB_duomenys
            For Each dokuj_tipas As ZKada_DbDataSet.JDtipaiRow In Zkada_dbDataSet.JDtipai
                sodininku_bendrijos_duom.SBduom3.Items.Add(dokuj_tipas.Juridiniu_dokumentu_tipai)
            Next

            Dim sodininkuBendrijaDuom As ZKada_DbDataSet.sodininku_bendrijaRow
            sodininkuBendrijaDuom = Zkada_dbDataSet.sodininku_bendrija.FindByID(R63.SelectedValue)
            sodininku_bendrijos_duom.SBduom1.Text = sodininkuBendrijaDuom.Sodininku_bendrija
            ' Typed DataSet columns throw when a null value is read, so each optional field is
            ' copied only when it is not null.
            If Not sodininkuBendrijaDuom.IsJD_dataNull Then sodininku_bendrijos_duom.SBduom2.Text = sodininkuBendrijaDuom.JD_data
            If Not sodininkuBendrijaDuom.IsJD_tipasNull Then sodininku_bendrijos_duom.SBduom3.Text = sodininkuBendrijaDuom.JD_tipas
            If Not sodininkuBendrijaDuom.IsJD_numerisNull Then sodininku_bendrijos_duom.SBduom4.Text = sodininkuBendrijaDuom.JD_numeris
            ' All four fields are written back only on OK, including ones that were null and left
            ' blank in the dialog.
            If Application.ShowModalDialog(sodininku_bendrijos_duom) = DialogResult.OK Then
                sodininkuBendrijaDuom.Sodininku_bendrija = sodininku_bendrijos_duom.SBduom1.Text
                sodininkuBendrijaDuom.JD_data = sodininku_bendrijos_duom.SBduom2.Text
                sodininkuBendrijaDuom.JD_tipas = sodininku_bendrijos_duom.SBduom3.Text
                sodininkuBendrijaDuom.JD_numeris = sodininku_bendrijos_duom.SBduom4.Text
            End If
        End If
        If ST1.Focused = True And ST1.SelectedValue > 0 Then
            Dim Naujas_statinio_pavadinimas As String = InputBox("Redaguokite ęsamus duomenis", "Duomenų redagavimas", ST1.Text)
            If Naujas_statinio_pavadinimas <> "" Then
                Zkada_dbDataSet.statiniai.FindByID(ST1.SelectedValue).Statinio_pavadinimas = Naujas_statinio_pavadinimas
            End If
        End If
        If ST2.Focused = True And ST2.SelectedValue > 0 Then
            Dim Naujas_zymejimas_plane As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", ST2.Text)
            If Naujas_zymejimas_plane <> "" Then
                Zkada_dbDataSet.statiniu_zym.FindByID(ST2.SelectedValue).Paz__plane = Naujas_zymejimas_plane
            End If
        End If
        If G3.Focused = True And G3.SelectedValue > 0 Then
            Dim nauja_gretimybe As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", G3.Text)
            If nauja_gretimybe <> "" Then
                Zkada_dbDataSet.gretimybe.FindByID(G3.SelectedValue).Gretimybe = nauja_gretimybe
            End If
        End If
        If R2.Focused = True And R2.SelectedValue > 0 Then
            Dim Nauja_sutarties_rusis As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R2.Text)
            If Nauja_sutarties_rusis <> "" Then
                Zkada_dbDataSet.sutartis.FindByID(R2.SelectedValue).Numeris = Nauja_sutarties_rusis
            End If
        End If
        ' The contract date is edited in R71, but the row is the sutartis record that R2 selects.
        If R71.Focused = True And R2.SelectedValue > 0 Then
            Dim Naujos_sutarties_data As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R71.Text)
            If Naujos_sutarties_data <> "" Then
                Zkada_dbDataSet.sutartis.FindByID(R2.SelectedValue).Data = Naujos_sutarties_data
            End If
        End If
        If T2.Focused = True And T2.SelectedValue > 0 Then
            Dim nauja_servitutas2 As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", T2.Text)
            If nauja_servitutas2 <> "" Then
                Zkada_dbDataSet.servitutas.FindByID(T2.SelectedValue).Servituto_pavadinimas = nauja_servitutas2
            End If
        End If
        ' T1 edits the code of the servitutas row that T2 selects.
        If T1.Focused = True And T2.SelectedValue > 0 Then
            Dim nauja_servitutas_kodas As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", T1.Text)
            If nauja_servitutas_kodas <> "" Then
                Zkada_dbDataSet.servitutas.FindByID(T2.SelectedValue).Kodas = nauja_servitutas_kodas
            End If
        End If
        If I0.Focused = True And I0.SelectedValue > 0 Then
            ' The array has indices 0 to 18. Index 0 is never used, so slot n matches the control
            ' named "I" followed by n.
            Dim Imones_Duom(18) As String
            Dim GB1_control As Control.ControlCollection = GB_Mat1.Controls
            Dim GB2_control As Control.ControlCollection = GB_Mat2.Controls
            Dim GB3_control As Control.ControlCollection = GB_Mat3.Controls
            For I As Integer = 1 To 18
                If I = 1 Then
                    ' Slot 1 stores I1's check state as the text "True" or "False", and the write
                    ' loop turns it back into a Boolean.
                    If I1.Checked = True Then
                        Imones_Duom(I) = "True"
                    Else
                        Imones_Duom(I) = "False"
                    End If
                Else
                    ' The string indexer of ControlCollection returns Nothing for a missing name,
                    ' so each group box is tried in turn. If a name occurs in more than one box,
                    ' the later box's text wins.
                    If IsNothing(GB1_control("I" & I.ToString)) = False Then Imones_Duom(I) = GB1_control("I" & I.ToString).Text
                    If IsNothing(GB2_control("I" & I.ToString)) = False Then Imones_Duom(I) = GB2_control("I" & I.ToString).Text
                    If IsNothing(GB3_control("I" & I.ToString)) = False Then Imones_Duom(I) = GB3_control("I" & I.ToString).Text
                End If
            Next
            ' The field values are captured before this prompt. Once a new name is given, the row
            ' is overwritten from that snapshot.
            Dim Naujas_vardas As String = InputBox("Redaguok įkėlimo iš DB pavadinimą (kitų duomenų langelių reikšmės bus atnaujintos):", "Duomenų redagavimas", I0.Text)
            If Naujas_vardas <> "" Then
                Dim Im_veikla As ZKada_DbDataSet.imones_veiklosRow = Zkada_dbDataSet.imones_veiklos.FindByID(I0.SelectedValue)
                Im_veikla.Pasirinkimo_pavadinimas = Naujas_vardas
                For I As Integer = 1 To 18
                    If I = 1 Then
                        If Imones_Duom(I) = "True" Then
                            Im_veikla.Veikiama_kaip_imone = True
                        Else
                            Im_veikla.Veikiama_kaip_imone = False
                        End If
                    Else
                        ' Slot n is written to column n + 1. For example, I5's text goes to column
                        ' 6. A slot is written only when a control named "I" followed by n exists
                        ' in one of the three group boxes; otherwise that column keeps its value.
                        If IsNothing(GB1_control("I" & I.ToString)) = False Then Im_veikla.Item(I + 1) = Imones_Duom(I)
                        If IsNothing(GB2_control("I" & I.ToString)) = False Then Im_veikla.Item(I + 1) = Imones_Duom(I)
                        If IsNothing(GB3_control("I" & I.ToString)) = False Then Im_veikla.Item(I + 1) = Imones_Duom(I)
                    End If
                Next
            End If
        End If
    End Sub
End Class
