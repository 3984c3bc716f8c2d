' A dialog that keeps two groups of seven plot attributes, the R controls and the F controls,
' stores them as two Xrecords in the drawing's named objects dictionary, and exports the plot
' polygons as a zipped shapefile. Load builds polygon lists from the shared Psklypai and Fsklypai
' collections, shows contour counts, and then reads the stored values or creates empty records. OK
' writes the control values back, and the SHP button writes all P polygons first, then all F
' polygons, each with its group's attributes. Both shared collections must be assigned before the
' form loads.
Imports System.Windows.Forms

Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Public Class Sklypai_Isvadai
    ''' <summary>
    ''' Shared so the caller can set them before showing the dialog; Load reads Count on both and
    ''' builds polygons from them, so neither may be Nothing.
    ''' </summary>
    Public Shared Fsklypai As ObjectIdCollection
    Public Shared Psklypai As ObjectIdCollection
    ''' <summary>
    ''' Filled once in Load and reused by the export, so the shapefile reflects the selection as it
    ''' was when the form opened.
    ''' </summary>
    Private FSklypuPolygonai As List(Of AcadObjektuValdymas.PolylinesPolygon)
    Private PSklypuPolygonai As List(Of AcadObjektuValdymas.PolylinesPolygon)
    ''' <summary>
    ''' Saves values 1 to 7 of each group in control-number order, the same order Load reads them
    ''' back. It calls GetAt on records that Load creates when they are missing, so it depends on
    ''' Load having run and committed first.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        'Form parametru irasymas i brezini
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database
        Using tr As Transaction = db.TransactionManager.StartTransaction
            ' Controls are looked up by name in TableLayoutPanel2, so every R and F field must
            ' live in that panel with exactly these names.
            With Me.TableLayoutPanel2.Controls
                Dim ResBuf As ResultBuffer
                Dim NOD As DBDictionary = tr.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite)
                Dim Rkint As Xrecord = tr.GetObject(NOD.GetAt("DRAVIRIO_SKLYPAI_ISVADAI_R"), OpenMode.ForWrite)
                ResBuf = New ResultBuffer()
                For i = 1 To 7
                    If i <> 4 Then
                        ResBuf.Add(New TypedValue(CInt(DxfCode.Text), .Item("R" & i).Text))
                    Else
                        ' Slot 4 holds the date picker as a culture-dependent short date string
                        ' rather than a date value; Load assigns that string back to the picker's
                        ' Value.
                        ResBuf.Add(New TypedValue(CInt(DxfCode.Text), R4.Value.ToShortDateString))
                    End If
                Next
                Rkint.Data = ResBuf
                Dim Fkint As Xrecord = tr.GetObject(NOD.GetAt("DRAVIRIO_SKLYPAI_ISVADAI_F"), OpenMode.ForWrite)
                ResBuf = New ResultBuffer()
                For i = 1 To 7
                    If i <> 4 Then
                        ResBuf.Add(New TypedValue(CInt(DxfCode.Text), .Item("F" & i).Text))
                    Else
                        ResBuf.Add(New TypedValue(CInt(DxfCode.Text), F4.Value.ToShortDateString))
                    End If
                Next
                Fkint.Data = ResBuf
            End With
            tr.Commit()
        End Using
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies R1 into F1 as it is typed, so the F group starts with the same value unless it is
    ''' edited afterwards.
    ''' </summary>
    Private Sub P1_TextChanged(sender As Object, e As EventArgs) Handles R1.TextChanged
        F1.Text = R1.Text
    End Sub

    ''' <summary>
    ''' Same mirroring for the second field, R2 to F2.
    ''' </summary>
    Private Sub P2_TextChanged(sender As Object, e As EventArgs) Handles R2.TextChanged
        F2.Text = R2.Text
    End Sub

    Private Sub Sklypai_Isvadai_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ISF, PakeistiF, ISP, PakeistiP As Integer
        ISF = 0 : PakeistiF = 0 : ISP = 0 : PakeistiP = 0
        ' Converts the shared ObjectId collections into polygon lists that both the counters and
        ' the export use.
        FSklypuPolygonai = AcadObjektuValdymas.GetPolylinesPolygons(Fsklypai)
        PSklypuPolygonai = AcadObjektuValdymas.GetPolylinesPolygons(Psklypai)
        ' The counters start at zero, and the values left in them afterwards are displayed:
        ' PakeistiF goes into F3 and the IS counts go into the labels.
        AcadObjektuValdymas.GetPolylinesPolygonsInfo(FSklypuPolygonai, PakeistiF, ISF)
        AcadObjektuValdymas.GetPolylinesPolygonsInfo(PSklypuPolygonai, PakeistiP, ISP)
        ' F3 is computed rather than restored; the F read loop below skips slot 3, so a stored
        ' value never overwrites this figure.
        F3.Text = PakeistiF.ToString
        Slabel.Text = "Suprojektuoto sklypo duomenys (kontūrų - " & Psklypai.Count.ToString & " vnt., iš jų įsiterpusių - " & ISP.ToString & " vnt.)"
        Flabel.Text = "Faktiškai naudojamo sklypo duomenys (kontūrų - " & Fsklypai.Count.ToString & " vnt., iš jų įsiterpusių - " & ISF.ToString & " vnt.)"
        ' Today's date is only a default; a stored record read below replaces it.
        R4.Value = Date.Today
        F4.Value = Date.Today

        ' Export needs at least one polygon in each set; with an empty set the button stays
        ' disabled.
        If Psklypai.Count > 0 And Fsklypai.Count > 0 Then
            SHP_button.Enabled = True
        Else
            SHP_button.Enabled = False
        End If

        'Form parametru nuskaitymas is breziniu
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database
        Using tr As Transaction = db.TransactionManager.StartTransaction
            With Me.TableLayoutPanel2.Controls
                Dim ResBuf As ResultBuffer

                Dim NOD As DBDictionary = tr.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForRead)
                ' k runs 1-based over the stored values, so a record of seven entries fills R1 to
                ' R7. An entry with no control of that name is skipped, and slot 4 goes to the
                ' date picker instead of a Text property.
                If NOD.Contains("DRAVIRIO_SKLYPAI_ISVADAI_R") Then
                    Dim ROxrecord As Xrecord
                    ROxrecord = tr.GetObject(NOD.GetAt("DRAVIRIO_SKLYPAI_ISVADAI_R"), OpenMode.ForRead)
                    Dim values() As TypedValue = ROxrecord.Data.AsArray
                    Dim k As Integer = 0
                    For Each tv As TypedValue In values
                        k += 1
                        If Not IsNothing(.Item("R" & k)) Then
                            If k <> 4 Then
                                .Item("R" & k).Text = tv.Value.ToString
                            Else
                                R4.Value = tv.Value.ToString
                            End If
                        End If
                    Next
                Else
                    ' On first use, a record of seven empty text entries is created so that OK
                    ' always finds one to overwrite.
                    Dim ROxrecord As New Xrecord
                    ResBuf = New ResultBuffer()
                    For i = 0 To 6
                        ResBuf.Add(New TypedValue(CInt(DxfCode.Text), ""))
                    Next
                    ROxrecord.Data = ResBuf
                    ' NOD was opened for read above, so it must be upgraded before SetAt can add
                    ' the new record.
                    NOD.UpgradeOpen()
                    NOD.SetAt("DRAVIRIO_SKLYPAI_ISVADAI_R", ROxrecord)
                    tr.AddNewlyCreatedDBObject(ROxrecord, True)
                End If

                If NOD.Contains("DRAVIRIO_SKLYPAI_ISVADAI_F") Then
                    Dim FOxrecord As Xrecord
                    FOxrecord = tr.GetObject(NOD.GetAt("DRAVIRIO_SKLYPAI_ISVADAI_F"), OpenMode.ForRead)
                    Dim values() As TypedValue = FOxrecord.Data.AsArray
                    Dim k As Integer = 0
                    For Each tv As TypedValue In values
                        k += 1
                        If Not IsNothing(.Item("F" & k)) Then
                            If k = 4 Then
                                F4.Value = tv.Value.ToString
                            ElseIf k <> 3 Then
                                .Item("F" & k).Text = tv.Value.ToString
                            End If
                        End If
                    Next
                Else
                    Dim FOxrecord As New Xrecord
                    ResBuf = New ResultBuffer()
                    For i = 0 To 6
                        ResBuf.Add(New TypedValue(CInt(DxfCode.Text), ""))
                    Next
                    FOxrecord.Data = ResBuf
                    NOD.UpgradeOpen()
                    NOD.SetAt("DRAVIRIO_SKLYPAI_ISVADAI_F", FOxrecord)
                    tr.AddNewlyCreatedDBObject(FOxrecord, True)
                End If
            End With
            ' Committing here is what persists the newly created Xrecords; without it, OK would
            ' fail on GetAt.
            tr.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Builds a temporary folder beside the drawing, writes .prj, .shp, .shx and .dbf files into
    ''' it, zips the folder and removes it, reporting either success or the caught error.
    ''' </summary>
    Private Sub SHP_button_Click(sender As Object, e As EventArgs) Handles SHP_button.Click
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim breakError As Boolean = False

        Dim shpFName, shpShxName, shpDbfName, shpPrjName As String

        ' The folder and zip names come from the drawing's path and file name, so the drawing must
        ' have a directory in its Name.
        Dim ShapefilePath As String = System.IO.Path.GetDirectoryName(doc.Name) & "\Shape_sklypai_isvadai-" & System.IO.Path.GetFileNameWithoutExtension(doc.Name)
        Dim ZIPpath As String = ShapefilePath & ".zip"
        If System.IO.Directory.Exists(ShapefilePath) = False Then
            System.IO.Directory.CreateDirectory(ShapefilePath)
        End If
        Dim hSHP As IntPtr = IntPtr.Zero
        Dim hDBF As IntPtr = IntPtr.Zero
        Try
            'isitikiname ar yra zip failas, jei yra istriname
            If System.IO.File.Exists(ZIPpath) Then
                System.IO.File.Delete(ZIPpath)
            End If

            'sukuriame projekcijos faila
            shpPrjName = ShapefilePath & "\SKLYPAI_ISVADAI.prj"
            If System.IO.File.Exists(shpPrjName) Then
                System.IO.File.Delete(shpPrjName)
            End If
            Dim PrjFstr As System.IO.StreamWriter
            PrjFstr = System.IO.File.CreateText(shpPrjName)
            ' Writes the projection definition for LKS 1994 Lithuania Transverse Mercator, as the
            ' text itself states, so GIS tools place the coordinates correctly.
            PrjFstr.WriteLine("PROJCS[""LKS_1994_Lithuania_TM"",GEOGCS[""GCS_LKS_1994"",DATUM[""D_Lithuania_1994"",SPHEROID[""GRS_1980"",6378137.0,298.257222101]],PRIMEM[""Greenwich"",0.0],UNIT[""Degree"",0.0174532925199433]],PROJECTION[""Transverse_Mercator""],PARAMETER[""False_Easting"",500000.0],PARAMETER[""False_Northing"",0.0],PARAMETER[""Central_Meridian"",24.0],PARAMETER[""Scale_Factor"",0.9998],PARAMETER[""Latitude_Of_Origin"",0.0],UNIT[""Meter"",1.0]]")
            PrjFstr.Close()


            shpFName = ShapefilePath & "\SKLYPAI_ISVADAI.shp"
            shpShxName = ShapefilePath & "\SKLYPAI_ISVADAI.shx"
            shpDbfName = ShapefilePath & "\SKLYPAI_ISVADAI.dbf"


            'isitikiname ar yra shape failai, jei yra istrinam
            If System.IO.File.Exists(shpFName) Then
                System.IO.File.Delete(shpFName)
            End If
            If System.IO.File.Exists(shpShxName) Then
                System.IO.File.Delete(shpShxName)
            End If
            If System.IO.File.Exists(shpDbfName) Then
                System.IO.File.Delete(shpDbfName)
            End If

            'sukuriame faila shapefailas
            hSHP = SHPDLL.SHPCreate(shpFName, SHPDLL.ShapeType.Polygon)
            hDBF = SHPDLL.DBFCreate(shpDbfName)
            Dim UNI_NR, KAD_NR, PLOTAS, MAT_DATA, ADRESAS, TIPAS, PASTABA As Integer
            ' DBFAddField returns each column's index, which the write calls below use to address
            ' the column. PLOTAS is numeric, 19 wide with 11 decimals; the others are text with
            ' the shown widths.
            UNI_NR = SHPDLL.DBFAddField(hDBF, "UNI_NR", SHPDLL.DBFFieldType.FTString, 14, 0)
            KAD_NR = SHPDLL.DBFAddField(hDBF, "KAD_NR", SHPDLL.DBFFieldType.FTString, 14, 0)
            PLOTAS = SHPDLL.DBFAddField(hDBF, "PLOTAS", SHPDLL.DBFFieldType.FTDouble, 19, 11)
            MAT_DATA = SHPDLL.DBFAddField(hDBF, "MAT_DATA", SHPDLL.DBFFieldType.FTString, 10, 0)
            ADRESAS = SHPDLL.DBFAddField(hDBF, "ADRESAS", SHPDLL.DBFFieldType.FTString, 50, 0)
            TIPAS = SHPDLL.DBFAddField(hDBF, "TIPAS", SHPDLL.DBFFieldType.FTString, 15, 0)
            PASTABA = SHPDLL.DBFAddField(hDBF, "PASTABA", SHPDLL.DBFFieldType.FTString, 254, 0)

            Dim nVertexCount As Integer = 0
            Dim panPartStart As Integer() = Nothing
            Dim panPartType As Integer() = Nothing
            Dim nPartCount As Integer = 0
            Dim padfX As Double() = Nothing
            Dim padfY As Double() = Nothing
            Dim padfZ As Double() = Nothing
            Dim padfM As Double() = Nothing
            Dim hObject As IntPtr
            ' AA is the dbf record index. It starts at -1 and is incremented before each write, so
            ' the first record is 0. Shapes are appended with -1 in the same sequence, so record n
            ' matches shape n; with 2 P and 3 F polygons, records 0 and 1 are P and 2 to 4 are F.
            Dim AA As Integer = -1

            For Each Polyg As AcadObjektuValdymas.PolylinesPolygon In PSklypuPolygonai
                ' The helper fills the vertex and part arrays by reference for one polygon, and
                ' they are reused on each pass of the loop.
                AcadObjektuValdymas.SHPpolygonVariablesFromPolylinesPolygon(Polyg, nVertexCount, panPartStart, panPartType, nPartCount, padfX, padfY, padfZ, padfM)

                ' The second argument is 0 for every P shape and 1 for every F shape.
                hObject = SHPDLL.SHPCreateObject(SHPDLL.ShapeType.Polygon, 0, nVertexCount, panPartStart, panPartType, nPartCount, padfX, padfY, padfZ, padfM)
                SHPDLL.SHPWriteObject(hSHP, -1, hObject)
                ' Each shape handle is released right after it is written, so only one native
                ' object exists at a time.
                SHPDLL.SHPDestroyObject(hObject)
                AA += 1
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, UNI_NR, R1.Text)
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, KAD_NR, R2.Text)
                ' CInt rounds the area text to a whole number, so 12.6 is written as 13; text that
                ' is not numeric throws, and the Catch below handles it.
                SHPDLL.DBFWriteDoubleAttribute(hDBF, AA, PLOTAS, CInt(R3.Text))
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, MAT_DATA, R4.Text)
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, ADRESAS, R5.Text)
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, TIPAS, R6.Text)
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, PASTABA, R7.Text)
            Next
            For Each Polyg As AcadObjektuValdymas.PolylinesPolygon In FSklypuPolygonai
                AcadObjektuValdymas.SHPpolygonVariablesFromPolylinesPolygon(Polyg, nVertexCount, panPartStart, panPartType, nPartCount, padfX, padfY, padfZ, padfM)

                hObject = SHPDLL.SHPCreateObject(SHPDLL.ShapeType.Polygon, 1, nVertexCount, panPartStart, panPartType, nPartCount, padfX, padfY, padfZ, padfM)
                SHPDLL.SHPWriteObject(hSHP, -1, hObject)
                SHPDLL.SHPDestroyObject(hObject)
                AA += 1
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, UNI_NR, F1.Text)
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, KAD_NR, F2.Text)
                ' Same attribute layout as the P loop, but taken from the F controls, with the
                ' area coming from the computed F3.
                SHPDLL.DBFWriteDoubleAttribute(hDBF, AA, PLOTAS, CInt(F3.Text))
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, MAT_DATA, F4.Text)
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, ADRESAS, F5.Text)
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, TIPAS, F6.Text)
                SHPDLL.DBFWriteStringAttribute(hDBF, AA, PASTABA, F7.Text)
            Next

            ' The handles are reset to zero after closing so the Catch block cannot close them a
            ' second time.
            SHPDLL.SHPClose(hSHP)
            hSHP = IntPtr.Zero
            SHPDLL.DBFClose(hDBF)
            hDBF = IntPtr.Zero

            'sukuriame zip faila ir istriname tempini folderi
            IO.Compression.ZipFile.CreateFromDirectory(ShapefilePath, ZIPpath)
            IO.Directory.Delete(ShapefilePath, True)
        Catch exc As System.Exception
            If hSHP <> IntPtr.Zero Then SHPDLL.SHPClose(hSHP)
            If hDBF <> IntPtr.Zero Then SHPDLL.DBFClose(hDBF)
            Try
                If System.IO.Directory.Exists(ShapefilePath) Then System.IO.Directory.Delete(ShapefilePath, True)
            Catch
            End Try
            MsgBox("Įvyko klaida:" & vbLf & exc.Message & vbLf & "Klaidos vieta:" & vbLf & exc.StackTrace,
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Critical,
                   "Klaida")
            breakError = True
        End Try

        If Not (breakError) Then
            MsgBox("Erdviniai duomenys sėkmingai eksportuoti",
                         MsgBoxStyle.OkOnly + MsgBoxStyle.Information,
                         "Pranešimas")
        End If
    End Sub

    ''' <summary>
    ''' When the cursor leaves R5, its text is added to F5's list unless an entry already matches.
    ''' FindStringExact ignores case, so differently cased text is not added again.
    ''' </summary>
    Private Sub P5_Leave(sender As Object, e As EventArgs) Handles R5.Leave
        If R5.Text.Length > 0 Then
            If Me.F5.FindStringExact(R5.Text) = -1 Then
                F5.Items.Add(R5.Text)
            End If
        End If
    End Sub
End Class
