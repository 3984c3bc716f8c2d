' Finds a land plot's centre in the drawing and fills in data on this form: it marks the
' bounding-box centre of the boundary polyline, lets the user accept it or pick another point, and
' returns the coordinates as text. A menu handler writes the user's edits back to the row of the
' typed dataset `Zkada_dbDataSet` behind whichever list control has focus. `CDlabel` builds
' company, contact and address strings from the form's controls and writes them into a styled
' table on a layout. `sklypo_centras` needs `MyCommands.ribosID` to point to a polyline before it
' is called.
Imports Teigha.Runtime
Imports Bricscad.ApplicationServices
Imports Teigha.DatabaseServices
Imports Teigha.Geometry

Imports Bricscad.Windows
Imports Bricscad.EditorInput

Imports Teigha.GraphicsInterface

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

#Region "Sklypo centras"
    ''' <summary>
    ''' Returns "Y/X" rounded to whole units, Y first. If an exception occurs, it returns whatever
    ''' `centras` held at that moment, so "" if the centre was not yet computed.
    ''' </summary>
    Public Function sklypo_centras() As String
        Dim centras As String = ""
        Dim oDc As Bricscad.EditorInput.Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
        Try

            Dim idcir As ObjectId
            ' The drawing work and the point prompt run inside a user-interaction scope tied to
            ' this form, because the form is open while the editor takes input.
            Using iu As EditorUserInteraction = oDc.StartUserInteraction(Me)
                Using ta As Transaction = db.TransactionManager.StartTransaction
                    ' If `ribosID` refers to an entity that is not a polyline, the cast fails and
                    ' the Catch below handles it.
                    Dim prl As Teigha.DatabaseServices.Polyline = ta.GetObject(MyCommands.ribosID, OpenMode.ForRead)
                    Dim ex As Extents3d = CType(prl, Drawable).Bounds
                    ' The midpoint is max plus half the max-to-min vector. Example: min (100,200)
                    ' and max (300,600) give the vector (-200,-400), half of it (-100,-200), and
                    ' so the centre (200,400), which is returned as "400/200".
                    Dim padetis As Vector3d = ex.MaxPoint.GetVectorTo(ex.MinPoint)
                    padetis = padetis.DivideBy(2)
                    Dim cen As Point3d = ex.MaxPoint.Add(padetis)
                    ' `Math.Round` uses banker's rounding by default, so a coordinate of 2.5
                    ' becomes 2 and 3.5 becomes 4.
                    centras = Math.Round(cen.Y, 0) & "/" & Math.Round(cen.X, 0)
                    Dim btr As BlockTableRecord = ta.GetObject(db.CurrentSpaceId, OpenMode.ForWrite)
                    ' A small temporary marker circle is drawn at the computed centre so the user
                    ' can judge it in the dialog that follows.
                    Dim cir As Circle = New Circle
                    cir.SetDatabaseDefaults()
                    cir.Center = cen
                    cir.Radius = 2
                    cir.ColorIndex = 3
                    cir.LineWeight = LineWeight.LineWeight030
                    btr.AppendEntity(cir)
                    ta.AddNewlyCreatedDBObject(cir, True)
                    AcadObjektuValdymas.Zoom(ex.MinPoint, ex.MaxPoint, New Point3d, 1)
                    ' The id is kept because the circle object belongs to this transaction; the
                    ' second transaction reopens the circle through this id to erase it.
                    idcir = cir.ObjectId
                    ' The commit must happen before the dialog opens; otherwise the marker would
                    ' be rolled back and never shown.
                    ta.Commit()
                End Using

                Dim sc As SklypoCentras = New SklypoCentras
                sc.SetDesktopLocation(200, 200)
                ' Only a `No` answer replaces the computed centre. Any other result keeps the
                ' bounding-box value.
                Dim r As DialogResult = sc.ShowDialog()
                If r = DialogResult.No Then
                    Dim pr As PromptPointResult = oDc.GetPoint("Rodyk sklypo centrą:")
                    ' If the pick is cancelled, `centras` keeps the computed value.
                    If pr.Status = PromptStatus.OK Then
                        centras = Math.Round(pr.Value.Y, 0) & "/" & Math.Round(pr.Value.X, 0)
                    End If
                End If
                ' The marker is erased in its own transaction whichever answer was given.
                Using tr As Transaction = db.TransactionManager.StartTransaction
                    Dim cir As Circle = tr.GetObject(idcir, OpenMode.ForWrite)
                    cir.Erase()
                    tr.Commit()
                End Using
            End Using
        Catch ex As Exception
            ' Closes the form after reporting the error; the function still returns the current
            ' `centras`.
            MsgBox("Nepavyko nustatyti sklypo centro! Klaidos kodas " & ex.Message & "." & vbCrLf & "Pakartok komandą 'Duomenys'.", vbOKOnly, "Klaida!")
            Me.Close()
        End Try
        Return centras
    End Function
#End Region

#Region "Redagavimas"
    ''' <summary>
    ''' Each block edits only when its control has focus and `SelectedValue` &gt; 0, meaning an
    ''' existing row is selected. An empty InputBox result, which Cancel also returns, leaves the
    ''' row unchanged. Changes go only into the in-memory dataset. `And` does not short-circuit, so
    ''' both operands are always evaluated.
    ''' </summary>
    Private Sub RedaguotiToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If SK2.Focused And SK2.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", SK2.Text)
            If n <> "" Then
                Zkada_dbDataSet.referencinis_tinklas.FindByID(SK2.SelectedValue).Pavadinimas = n
            End If
        End If
        If S3.Focused And S3.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", S3.Text)
            If n <> "" Then
                Zkada_dbDataSet.pareigos.FindByID(S3.SelectedValue).Vadovo_pareigos = n
            End If
        End If
        If R40.Focused And R40.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R40.Text)
            If n <> "" Then
                Zkada_dbDataSet.JDtipai.FindByID(R40.SelectedValue).Juridiniu_dokumentu_tipai = n
            End If
        End If
        If R41.Focused And R41.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R41.Text)
            If n <> "" Then
                Zkada_dbDataSet.juridinis_dokumentas.FindByID(R41.SelectedValue).Numeris = n
            End If
        End If

        ' The focused control is R39, but the row is found by R41's selection: R39 shows the date
        ' of the document chosen in R41.
        If R39.Focused And R41.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R39.Text)
            If n <> "" Then
                Zkada_dbDataSet.juridinis_dokumentas.FindByID(R41.SelectedValue).Data = n
            End If
        End If

        ' The `SelectedValue` = -1 test excludes the earlier R40 block, which needs a value > 0.
        ' In this case the text goes to the `Tipas` field of the document selected in R41.
        If R40.Focused And R41.SelectedValue > 0 And R40.SelectedValue = (-1) Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R40.Text)
            If n <> "" Then
                Zkada_dbDataSet.juridinis_dokumentas.FindByID(R41.SelectedValue).Tipas = n
            End If
        End If

        ' Same pattern for R68: with -1 selected, the text becomes the `Pareigos` of the R41
        ' document; with a value > 0, the block below edits the `patv_asm_pareigos` list instead.
        If R68.Focused And R41.SelectedValue > 0 And R68.SelectedValue = (-1) Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R68.Text)
            If n <> "" Then
                Zkada_dbDataSet.juridinis_dokumentas.FindByID(R41.SelectedValue).Pareigos = n
            End If
        End If

        If R68.Focused And R68.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R68.Text)
            If n <> "" Then
                Zkada_dbDataSet.patv_asm_pareigos.FindByID(R68.SelectedValue).Pareigos = n
            End If
        End If

        If R62.Focused And R62.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R62.Text)
            If n <> "" Then
                Zkada_dbDataSet.vadovaudamasis.FindByID(R62.SelectedValue).Vadovaudamasis = n
            End If
        End If

        If R14.Focused And R14.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R14.Text)
            If n <> "" Then
                Zkada_dbDataSet.seniunija.FindByID(R14.SelectedValue).Seniunija = n
            End If
        End If

        If R13.Focused And R13.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R13.Text)
            If n <> "" Then
                Zkada_dbDataSet.miestas.FindByID(R13.SelectedValue).Miestas = n
            End If
        End If

        If R12.Focused And R12.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R12.Text)
            If n <> "" Then
                Zkada_dbDataSet.miestelis.FindByID(R12.SelectedValue).Miestelis = n
            End If
        End If

        If R11.Focused And R11.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R11.Text)
            If n <> "" Then
                Zkada_dbDataSet.kaimas.FindByID(R11.SelectedValue).Kaimas = n
            End If
        End If

        If R7.Focused And R7.SelectedValue > 0 Then
            Dim n As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R7.Text)
            If n <> "" Then
                ' R8's text is saved before the row changes and written back afterwards, so R8
                ' still shows the value it had before the rename.
                Dim k As String = R8.Text
                Zkada_dbDataSet.kadastro_vietove.FindByID(R7.SelectedValue).Kadastro_vietove = n
                R8.Text = k
            End If
        End If
        ' The first four characters of R8 are the locality number, and only they are edited. The
        ' entry is accepted only if it is exactly four digits. Example: R8 "123456789012" with
        ' input "4321" keeps the tail "56789012", stores 4321 and shows "432156789012".
        If R8.Focused And Len(R8.Text) >= 4 And R7.SelectedValue > 0 Then
            Dim nr As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", Strings.Left(R8.Text, 4))
            If nr <> "" And Len(nr) = 4 And nr Like "####" Then
                Dim ku As String = Strings.Right(R8.Text, Len(R8.Text) - 4)

                ' `CInt` drops leading zeros in the stored number ("0012" is stored as 12), while
                ' R8 keeps the typed "0012".
                Zkada_dbDataSet.kadastro_vietove.FindByID(R7.SelectedValue).Vietoves_Nr = CInt(nr)
                R8.Text = nr & ku
            End If
        End If

        ' R63 is edited through a four-field dialog. Its type list is filled with every `JDtipai`
        ' name, and null columns leave their fields blank.
        If R63.Focused And R63.SelectedValue > 0 Then
            Dim dkv As New SB_duomenys
            For Each tipas As ZKada_DBdataSet.JDtipaiRow In Zkada_dbDataSet.JDtipai
                dkv.SBduom3.Items.Add(tipas.Juridiniu_dokumentu_tipai)
            Next
            Dim sodininku_bend As ZKada_DBdataSet.sodininku_bendrijaRow = Zkada_dbDataSet.sodininku_bendrija.FindByID(R63.SelectedValue)

            dkv.SBduom1.Text = sodininku_bend.Sodininku_bendrija
            If Not sodininku_bend.IsJD_dataNull Then dkv.SBduom2.Text = sodininku_bend.JD_data
            If Not sodininku_bend.IsJD_tipasNull Then dkv.SBduom3.Text = sodininku_bend.JD_tipas
            If Not sodininku_bend.IsJD_numerisNull Then dkv.SBduom4.Text = sodininku_bend.JD_numeris

            ' On OK, all four fields are written back, including empty strings.
            If Application.ShowModalDialog(dkv) = DialogResult.OK Then
                sodininku_bend.Sodininku_bendrija = dkv.SBduom1.Text
                sodininku_bend.JD_data = dkv.SBduom2.Text
                sodininku_bend.JD_tipas = dkv.SBduom3.Text
                sodininku_bend.JD_numeris = dkv.SBduom4.Text
            End If
        End If

        If ST1.Focused And ST1.SelectedValue > 0 Then
            Dim s As String = InputBox("Redaguokite ęsamus duomenis", "Duomenų redagavimas", ST1.Text)
            If s <> "" Then
                Zkada_dbDataSet.statiniai.FindByID(ST1.SelectedValue).Statinio_pavadinimas = s
            End If
        End If

        If ST2.Focused And ST2.SelectedValue > 0 Then
            Dim s As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", ST2.Text)
            If s <> "" Then
                Zkada_dbDataSet.statiniu_zym.FindByID(ST2.SelectedValue).Paz__plane = s
            End If
        End If

        If G3.Focused And G3.SelectedValue > 0 Then
            Dim s As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", G3.Text)
            If s <> "" Then
                Zkada_dbDataSet.gretimybe.FindByID(G3.SelectedValue).Gretimybe = s
            End If
        End If
        If R2.Focused And R2.SelectedValue > 0 Then
            Dim s As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R2.Text)
            If s <> "" Then
                Zkada_dbDataSet.sutartis.FindByID(R2.SelectedValue).Numeris = s
            End If
        End If

        If R71.Focused And R2.SelectedValue > 0 Then
            Dim s As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", R71.Text)
            If s <> "" Then
                Zkada_dbDataSet.sutartis.FindByID(R2.SelectedValue).Data = s
            End If
        End If

        If T2.Focused And T2.SelectedValue > 0 Then
            Dim s As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", T2.Text)
            If s <> "" Then
                Zkada_dbDataSet.servitutas.FindByID(T2.SelectedValue).Servituto_pavadinimas = s
            End If
        End If

        If T1.Focused And T2.SelectedValue > 0 Then
            Dim s As String = InputBox("Redaguok esamus duomenis:", "Duomenų redagavimas", T1.Text)
            If s <> "" Then
                Zkada_dbDataSet.servitutas.FindByID(T2.SelectedValue).Kodas = s
            End If
        End If

        ' The values of controls I1–I18 are captured before the row is touched, so the stored
        ' values are the ones on screen when the menu item was clicked. `vert(0)` is unused.
        If I0.Focused And I0.SelectedValue > 0 Then
            Dim vert(18) As String
            Dim g As Control.ControlCollection = GB_Mat1.Controls
            Dim g1 As Control.ControlCollection = GB_Mat2.Controls
            Dim g2 As Control.ControlCollection = GB_Mat3.Controls
            For i = 1 To 18

                If i = 1 Then
                    If I1.Checked Then vert(i) = "True" Else vert(i) = "False"
                Else
                    ' Each name is looked up in all three group boxes; the string indexer gives
                    ' `Nothing` when a box lacks that name. If a name exists in more than one box,
                    ' the later box wins.
                    If Not IsNothing(g("I" & i.ToString)) Then vert(i) = g("I" & i.ToString).Text
                    If Not IsNothing(g1("I" & i.ToString)) Then vert(i) = g1("I" & i.ToString).Text
                    If Not IsNothing(g2("I" & i.ToString)) Then vert(i) = g2("I" & i.ToString).Text
                End If
            Next
            Dim s As String = InputBox("Redaguok įkėlimo iš DB pavadinimą (kitų duomenų langelių reikšmės bus atnaujintos):", "Duomenų redagavimas", I0.Text)
            If s <> "" Then
                Dim veikla As ZKada_DBdataSet.imones_veiklosRow = Zkada_dbDataSet.imones_veiklos.FindByID(I0.SelectedValue)
                veikla.Pasirinkimo_pavadinimas = s


                For i = 1 To 18
                    If i = 1 Then
                        ' I1 is a checkbox stored as "True" or "False" text and turned back into
                        ' the Boolean `Veikiama_kaip_imone`.
                        If vert(i) = "True" Then veikla.Veikiama_kaip_imone = True Else veikla.Veikiama_kaip_imone = False
                    Else
                        ' This relies on the column order: control Ii maps to column index i+1, so
                        ' I2 goes to column 3 and I5 to column 6. A control missing from all three
                        ' boxes leaves its column unchanged.
                        If Not IsNothing(g("I" & i.ToString)) Then veikla.Item(i + 1) = vert(i)
                        If Not IsNothing(g1("I" & i.ToString)) Then veikla.Item(i + 1) = vert(i)
                        If Not IsNothing(g2("I" & i.ToString)) Then veikla.Item(i + 1) = vert(i)
                    End If

                Next
            End If
        End If
    End Sub
#End Region

#Region "Kitos funkcijos"
    ''' <summary>
    ''' Fills every table whose style is "CDlabel" on the layout named by `L_CD`. If that layout or
    ''' such a table is missing, nothing is written.
    ''' </summary>
    Public Sub CDlabel()
        Dim idb As Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim cs As String = ""
        Dim imone As String = ""
        Dim adresas As String = funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)

        ' The cadastral number is appended only when R8 holds exactly 12 characters.
        If R8.Text.Length = 12 Then adresas = adresas & ", kad. Nr. " & funkcijos.kadnr(R8.Text)
        If R63.Text.Length > 0 Then adresas = adresas & ", " & R63.Text
        ' I1 chooses between company data (I2, I4–I7) and individual-practitioner data (I10,
        ' I12–I16).
        If I1.Checked Then
            imone = I2.Text & ", im. k. " & I4.Text
            cs = I5.Text & ", el. p. " & I6.Text & ", tel. " & I7.Text
        Else
            imone = I10.Text & ", kvalifikacijos pažymėjimo Nr. " & I12.Text & ", individualios veiklos vykdymo pažyma Nr. " & I13.Text
            cs = I14.Text & ", el. p. " & I15.Text & ", tel. " & I16.Text
        End If

        Try
            Using tr As Transaction = idb.TransactionManager.StartTransaction
                ' An id that is not valid means no layout with that name exists, and the fill is
                ' skipped.
                Dim idlay As ObjectId = LayoutManager.Current.GetLayoutId(L_CD)
                If idlay.IsValid = True Then
                    Dim lay As Layout = tr.GetObject(idlay, OpenMode.ForRead)
                    Dim btr As BlockTableRecord = tr.GetObject(lay.BlockTableRecordId, OpenMode.ForRead)
                    For Each id As ObjectId In btr
                        ' The class name is checked first so that only tables are opened.
                        If id.ObjectClass.Name = "AcDbTable" Then
                            Dim table As Table = tr.GetObject(id, OpenMode.ForRead)
                            Dim ts As TableStyle = tr.GetObject(table.TableStyle, OpenMode.ForRead)
                            If ts.Name = "CDlabel" Then
                                ' Only tables with the matching style are upgraded to write.
                                table.UpgradeOpen()
                                ' The fixed cell addresses need at least 7 rows and 2 columns; a
                                ' smaller table throws, and the error lands in the Catch below.
                                table.Cells(0, 0).TextString = imone
                                table.Cells(1, 0).TextString = cs
                                table.Cells(4, 1).TextString = adresas
                                table.Cells(5, 1).TextString = "Kadastriniai matavimai"
                                table.Cells(6, 1).TextString = R74.Text
                            End If
                        End If
                    Next
                End If
                ' The commit runs whether or not a table matched.
                tr.Commit()
            End Using
        Catch ex As Exception
            ' `ex.ToString` shows the full exception, including the stack trace, not just the
            ' message.
            MsgBox("Klaida užpildant CD lentelę:" & vbLf & ex.ToString, vbOKOnly, "Klaida!")
        End Try
    End Sub
#End Region

End Class
