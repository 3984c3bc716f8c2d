' Registers AutoLISP functions and commands that set up drawing state for land-use and restriction
' linework and hatches, validate a land parcel boundary before opening a parcel data dialog, and
' rescale a drawing. Settings come from records of ZKadaDB.nustatymai, looked up by numeric ID (1,
' 8, 9, 10, 16, 18, 21). The hatch functions change hatch system variables, the current linetype
' and the current colour, so the next linework or hatch drawn picks them up. The parcel command
' stores the selected boundary and the nested boundaries in class-level fields before showing the
' dialog. After the dialog closes, it reads path fields to offer saving the drawing. The scale
' command stores the scale. It then applies the scale to LTSCALE, three dimension styles and
' specific annotation block references.
Imports Bricscad.ApplicationServices
Imports Bricscad.Windows
Imports Teigha.Runtime
Imports teigha = Teigha
Imports Bricscad.EditorInput
Imports Teigha.Colors
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports System.IO
Imports ZKADA.AcadObjektuValdymas
Imports TCAD = teigha.Colors.ColorMethod
Imports System.Text
Imports BridgeFramework
Imports TerraGraph
Imports ZKADA.XrecordValdymas
Imports Teigha.BoundaryRepresentation
Imports System.Management
Imports System.Net.NetworkInformation
Imports ZKADA.npKoordinates
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Partial Public Class MyCommands

    Implements teigha.Runtime.IExtensionApplication

#Region "Užkrovimai-Atkrovimai"

    ''' <summary>
    ''' Reads the first argument with type code 5005, the code AutoLISP uses for a string, as a
    ''' land-use key such as "ariama". When the key is non-empty, it presets hatch variables for a
    ''' solid, non-associative fill with transparency 80. It then makes the key's linetype and an
    ''' ACI colour current. An unknown key still changes the hatch variables but leaves linetype and
    ''' colour as they were. Returns Nothing on every path.
    ''' </summary>
    <LispFunctionAttribute("ZKLF_TERPE_NAUDM_HATCH")>
    Public Function ZKLF_TERPE_NAUDM_HATCH(args As ResultBuffer)
        If Not args = Nothing Then
            Dim selLayer As String = ""
            For Each rb As TypedValue In args
                If rb.TypeCode = 5005 Then
                    selLayer = rb.Value
                    Exit For
                End If
            Next

            ' The host is detected by comparing the last eight characters of ACADVER with
            ' "BricsCAD", which ignores the version text in front. A shorter value is compared
            ' whole and so counts as another host.
            Dim acVersion As String = Application.GetSystemVariable("ACADVER")
            Dim isBricsCad As Boolean
            If acVersion.Length >= 8 Then acVersion = Right(acVersion, 8)
            If acVersion = "BricsCAD" Then
                isBricsCad = True
            Else
                isBricsCad = False
            End If

            If selLayer.Length > 0 Then
                Dim acCurDb As Database = Application.DocumentManager.MdiActiveDocument.Database
                Braizymo_Nust_pagalDB(18)

                ' HPCOLOR is written only when the host is not BricsCAD; on BricsCAD it is left
                ' untouched.
                If isBricsCad = False Then
                    Application.SetSystemVariable("HPCOLOR", ".")
                End If
                ' "." for HPLAYER makes the next hatch use the current layer. HPSCALE follows the
                ' drawing's LTSCALE.
                Application.SetSystemVariable("HPLAYER", ".")
                Application.SetSystemVariable("HPNAME", "SOLID")
                Application.SetSystemVariable("HPANG", 0)
                Application.SetSystemVariable("HPASSOC", 0)
                Application.SetSystemVariable("HPSCALE", acCurDb.Ltscale)
                Application.SetSystemVariable("HPSEPARATE", 1)
                Application.SetSystemVariable("HPTRANSPARENCY", "80")

                ' Each key maps to the linetype "ZKadaEkspl_" plus the key and a fixed ACI colour,
                ' e.g. "miskas" gives "ZKadaEkspl_miskas" with ACI 3.
                Select Case selLayer
                    Case "ariama"
                        SetLinetypeCurrent("ZKadaEkspl_ariama")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 2)
                    Case "pievos"
                        SetLinetypeCurrent("ZKadaEkspl_pievos")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 60)
                    Case "sodai"
                        SetLinetypeCurrent("ZKadaEkspl_sodai")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 120)
                    Case "uzstatyta"
                        SetLinetypeCurrent("ZKadaEkspl_uzstatyta")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 7)
                    Case "keliai"
                        SetLinetypeCurrent("ZKadaEkspl_keliai")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 253)
                    Case "miskas"
                        SetLinetypeCurrent("ZKadaEkspl_miskas")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 3)
                    Case "vandenys"
                        SetLinetypeCurrent("ZKadaEkspl_vandenys")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 5)
                    Case "zeldiniai"
                        SetLinetypeCurrent("ZKadaEkspl_zeldiniai")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 93)
                    Case "pelkes"
                        SetLinetypeCurrent("ZKadaEkspl_pelkes")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 4)
                    Case "pazeista"
                        SetLinetypeCurrent("ZKadaEkspl_pazeista")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 1)
                    Case "nenaudojama"
                        SetLinetypeCurrent("ZKadaEkspl_nenaudojama")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 6)
                End Select
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the layer name of setting record 18 when called without arguments. With any
    ''' argument, it returns Nothing, which LISP receives as nil.
    ''' </summary>
    <LispFunctionAttribute("ZKLF_HBLAY_NAUDM")>
    Public Function ZKLF_HBLAY_NAUDM(args As ResultBuffer)
        Dim selLayer As String = Nothing
        If args = Nothing Then
            selLayer = ZKadaDB.nustatymai.FindByID(18).Layer
        End If

        Return selLayer
    End Function

    ''' <summary>
    ''' Applies setup record 18 only when called without arguments. It returns Nothing either way.
    ''' </summary>
    <LispFunctionAttribute("ZKLF_TERPE_NAUDM")>
    Public Function ZKLF_TERPE_NAUDM(args As ResultBuffer)
        If args = Nothing Then
            Braizymo_Nust_pagalDB(18)
        End If
    End Function

    ''' <summary>
    ''' With no arguments, applies setup record 21 and asks for a restriction code limited to
    ''' 101..170. The code picks both linetype and colour: entering 125 makes "ZKadaAprKod_125"
    ''' current and sets the current colour to ACI 125. Cancelling leaves both unchanged.
    ''' </summary>
    <LispFunctionAttribute("ZKLF_TERPE_APRIB")>
    Public Function ZKLF_TERPE_APRIB(args As ResultBuffer)
        If args = Nothing Then
            Braizymo_Nust_pagalDB(21)
            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim ed As Editor = doc.Editor
            Dim acCurDb As Database = doc.Database

            Dim intOpt As New PromptIntegerOptions(vbLf & "Įvesk apribojimo kodą:")
            intOpt.AllowNegative = False
            intOpt.AllowNone = False
            intOpt.LowerLimit = 101
            intOpt.UpperLimit = 170
            Dim intRes As PromptIntegerResult = ed.GetInteger(intOpt)

            If intRes.Status = PromptStatus.OK Then
                Dim userInt As Integer = intRes.Value
                SetLinetypeCurrent("ZKadaAprKod_" + userInt.ToString)
                acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, userInt)
            End If
        End If
    End Function

    ''' <summary>
    ''' Same code prompt as ZKLF_TERPE_APRIB, preceded by the same hatch variable setup as the
    ''' land-use hatch function. The keyword "RodykRibą" lets the user pick an existing restriction
    ''' boundary instead of typing the code. Returns the linetype name made current. It returns
    ''' Nothing when arguments are given, the prompt is cancelled, or the picked polyline's linetype
    ''' lacks the prefix.
    ''' </summary>
    <LispFunctionAttribute("ZKLF_TERPE_APRIB_HATCH")>
    Public Function ZKLF_TERPE_APRIB_HATCH(args As ResultBuffer)
        Dim sluoksnis As String = Nothing
        If args = Nothing Then
            Dim acCurDb As Database
            Dim isBricsCad As Boolean

            Dim acVersion As String = Application.GetSystemVariable("ACADVER")
            If acVersion.Length >= 8 Then acVersion = Right(acVersion, 8)
            If acVersion = "BricsCAD" Then
                isBricsCad = True
            Else
                isBricsCad = False
            End If

            Braizymo_Nust_pagalDB(21)
            Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
            Dim ed As Editor = acDoc.Editor
            acCurDb = acDoc.Database

            If isBricsCad = False Then
                Application.SetSystemVariable("HPCOLOR", ".")
            End If

            Application.SetSystemVariable("HPLAYER", ".")
            Application.SetSystemVariable("HPNAME", "SOLID")
            Application.SetSystemVariable("HPANG", 0)
            Application.SetSystemVariable("HPASSOC", 0)
            Application.SetSystemVariable("HPSCALE", acCurDb.Ltscale)
            Application.SetSystemVariable("HPSEPARATE", 1)
            Application.SetSystemVariable("HPTRANSPARENCY", "80")

            Dim intOpt As New PromptIntegerOptions(vbLf & "Įvesk apribojimo kodą:")
            intOpt.AllowNegative = False
            intOpt.AllowNone = False
            intOpt.LowerLimit = 101
            intOpt.UpperLimit = 170
            intOpt.Keywords.Add("RodykRibą")

            Dim intRes As PromptIntegerResult = ed.GetInteger(intOpt)
            If intRes.Status = PromptStatus.OK Then
                Dim userInt As Integer = intRes.Value
                sluoksnis = "ZKadaAprKod_" + userInt.ToString
                SetLinetypeCurrent(sluoksnis)
                acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, userInt)
            End If

            ' The filter admits one lightweight polyline on the layer of record 21 whose group 70
            ' flags are exactly 1 (closed) or 129 (closed with linetype generation). Open
            ' polylines and other flag combinations cannot be picked.
            If intRes.Status = PromptStatus.Keyword AndAlso intRes.StringResult = "RodykRibą" Then
                Dim selLayer As String = ZKadaDB.nustatymai.FindByID(21).Layer

                Dim acTypValSlnk(7) As TypedValue
                acTypValSlnk.SetValue(New TypedValue(-4, "<AND"), 0)
                acTypValSlnk.SetValue(New TypedValue(8, selLayer), 1)
                acTypValSlnk.SetValue(New TypedValue(0, "LWpolyline"), 2)
                acTypValSlnk.SetValue(New TypedValue(-4, "<OR"), 3)
                acTypValSlnk.SetValue(New TypedValue(70, 1), 4)
                acTypValSlnk.SetValue(New TypedValue(70, 129), 5)
                acTypValSlnk.SetValue(New TypedValue(-4, "OR>"), 6)
                acTypValSlnk.SetValue(New TypedValue(-4, "AND>"), 7)

                Dim acSelFtrSlnk = New SelectionFilter(acTypValSlnk)
                Dim acPmptSelOptSlnk As New PromptSelectionOptions()
                acPmptSelOptSlnk.SingleOnly = True

                Dim acSelResSlnk As PromptSelectionResult = ed.GetSelection(acPmptSelOptSlnk, acSelFtrSlnk)

                If acSelResSlnk.Status = PromptStatus.OK Then
                    Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                        For Each selObjSlnk As SelectedObject In acSelResSlnk.Value
                            If IsDBNull(selObjSlnk) = False Then
                                ' The cast to Polyline relies on the filter admitting only
                                ' lightweight polylines.
                                Dim fLinetype As String = CType(acTrans.GetObject(selObjSlnk.ObjectId, OpenMode.ForRead), Polyline).Linetype
                                If fLinetype.StartsWith("ZKadaAprKod_") Then
                                    ' The number is the text after the 12-character prefix
                                    ' "ZKadaAprKod_". For example, "ZKadaAprKod_142" has length
                                    ' 15, so Right keeps 3 characters and "142" becomes ACI 142. A
                                    ' non-numeric suffix makes the implicit conversion throw.
                                    Dim bigNr As Integer = Right(fLinetype, fLinetype.Length - 12)
                                    sluoksnis = fLinetype
                                    SetLinetypeCurrent(fLinetype)
                                    acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, bigNr)
                                End If
                            End If
                        Next
                        ' The polyline was only read, so committing writes nothing to the drawing.
                        acTrans.Commit()
                    End Using

                End If
            End If
        End If
        ' Holds the typed-code linetype, or the picked polyline's linetype when the keyword path
        ' found one.
        Return sluoksnis
    End Function

#End Region

#Region "Sklypo breziniai"

    ''' <summary>
    ''' Lets the user pick the outer boundary of a land parcel and validates it together with every
    ''' boundary lying inside it. The SklypoDuomenys dialog opens only when all of them pass.
    ''' Afterwards, it may create a folder structure and save the drawing. Runs only when
    ''' zkada_galioja is True.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_zemes_sklypo_duomenys", CommandFlags.Modal)>
    Public Sub Zemes_sklypo_duomenys()
        If zkada_galioja = True Then
            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim acCurDb As Database = doc.Database
            Dim ed As Editor = doc.Editor

            Dim lm As LayoutManager
            lm = LayoutManager.Current
            Dim Silver_lygis As Boolean = False
            Dim neVisi As Boolean = True
            ' Record 1 supplies the boundary layer. The same filter serves both the user pick and
            ' the later search for nested boundaries.
            Dim sluoksnis As String = ZKadaDB.nustatymai.FindByID(1).Layer

            ' Forces the Model layout current before any selection is made.
            lm.CurrentLayout = "Model"

            Dim acTypValRb(7) As TypedValue
            acTypValRb.SetValue(New TypedValue(-4, "<AND"), 0)
            acTypValRb.SetValue(New TypedValue(8, sluoksnis), 1)
            acTypValRb.SetValue(New TypedValue(0, "LWpolyline"), 2)
            acTypValRb.SetValue(New TypedValue(-4, "<OR"), 3)
            acTypValRb.SetValue(New TypedValue(70, 1), 4)
            acTypValRb.SetValue(New TypedValue(70, 129), 5)
            acTypValRb.SetValue(New TypedValue(-4, "OR>"), 6)
            acTypValRb.SetValue(New TypedValue(-4, "AND>"), 7)

            Dim acSelFtrRb = New SelectionFilter(acTypValRb)
            Dim acPmptSelOptRb As New PromptSelectionOptions()
            acPmptSelOptRb.SingleOnly = True
            acPmptSelOptRb.MessageForAdding = vbLf & "Pasirink žemės sklypo ribos laužtę (išorinę, jeigu yra įsiterpusių sklypų):"

            Dim acSelResRb As PromptSelectionResult = ed.GetSelection(acPmptSelOptRb, acSelFtrRb)

            If acSelResRb.Status = PromptStatus.OK Then
                Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                    Dim polilnijau As Polyline = Nothing
                    ' Reset on every run so nested boundaries from an earlier call do not remain.
                    ' Together with ribosID, it holds this command's result in class-level fields
                    ' before the dialog opens.
                    RibuIsiterpusiuID = New ObjectIdCollection
                    For Each selObj As SelectedObject In acSelResRb.Value
                        If IsDBNull(selObj) = False Then
                            ' Silver_lygis becomes True once an object is handled. It drops to
                            ' False if the outer or any nested boundary fails the rounding check.
                            ' neVisi turning False records that an object was handled.
                            Silver_lygis = True
                            neVisi = False
                            polilnijau = CType(acTrans.GetObject(selObj.ObjectId, OpenMode.ForRead), Polyline)
                            If yra_polyline_suapvalinta(polilnijau, "Žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!") = True Then
                                ribosID = selObj.ObjectId

                                ' SelectAll with the same filter finds every closed polyline on
                                ' the boundary layer. The outer one is skipped by comparing
                                ' ObjectIds. Others are kept only when IsPolylineInClosedPolyline
                                ' reports them inside the outer boundary.
                                Dim acSSPrompt As PromptSelectionResult = ed.SelectAll(acSelFtrRb)
                                If acSSPrompt.Status = PromptStatus.OK Then
                                    For Each objId As SelectedObject In acSSPrompt.Value
                                        If objId.ObjectId <> ribosID Then
                                            Dim polliu As Polyline = CType(acTrans.GetObject(objId.ObjectId, OpenMode.ForRead), Polyline)
                                            If IsPolylineInClosedPolyline(polilnijau, polliu) = True Then
                                                ' A nested boundary that fails the rounding check is
                                                ' left out of the collection and also blocks the
                                                ' dialog. The text passed in is the message for that
                                                ' failure.
                                                If yra_polyline_suapvalinta(polliu, "Įsiterpusio žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!") = True Then
                                                    RibuIsiterpusiuID.Add(objId.ObjectId)
                                                Else
                                                    Silver_lygis = False
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                            Else
                                Silver_lygis = False
                            End If
                        End If
                    Next
                    acTrans.Commit()
                End Using
                ' The dialog opens only if the outer boundary and every nested boundary inside it
                ' passed the rounding check.
                If Silver_lygis = True Then
                    Application.ShowModalDialog(New SklypoDuomenys() With {.StartPosition = FormStartPosition.CenterScreen})
                    ' NaujoFailoKelias and IssaugotiKaip are read after the dialog closes. A save
                    ' is offered only for an untitled drawing (DWGTITLED 0) or when IssaugotiKaip
                    ' is True, and never when the target file already exists.
                    If NaujoFailoKelias.Length > 0 Then
                        If (Convert.ToInt16(Application.GetSystemVariable("DWGTITLED")) = 0 Or IssaugotiKaip = True) AndAlso File.Exists(NaujoFailoKelias) = False Then 'Nėra nurodyto failo kelio arba nauja byla neatidaroma jeigu jau yra tokia
                            If MsgBox("Ar nori nustatymuose nurodytame pagrindiniame aplanke sukurti bylos aplankų struktūra ir joje išsaugoti failą?" + vbLf + "(" + NaujoFailoKelias + ")", vbYesNo, "Pranešimas") = vbYes Then
                                Dim bylAplankas As String = Path.GetDirectoryName(NaujoFailoKelias)
                                ' Folders are created and the drawing saved only when the target
                                ' directory does not exist yet. If the directory exists, nothing
                                ' is saved here. The save uses the AC1032 DWG format and keeps the
                                ' database's security parameters.
                                If Directory.Exists(bylAplankas) = False Then
                                    Try 'Sukuriame aplankus kurių nėra
                                        Directory.CreateDirectory(bylAplankas)
                                        Directory.CreateDirectory(bylAplankas + "\E_BYLA")
                                        Directory.CreateDirectory(bylAplankas + "\Dokumentai")
                                        Directory.CreateDirectory(bylAplankas + "\Dokumentai\Kvietimu")
                                        Directory.CreateDirectory(bylAplankas + "\Dokumentai\Gretimu_sklypu")
                                        Directory.CreateDirectory(bylAplankas + "\Dokumentai\Sklypo")

                                        doc.Database.SaveAs(NaujoFailoKelias, True, DwgVersion.AC1032, doc.Database.SecurityParameters)
                                    Catch ex As System.Exception
                                        MsgBox("Negaliu sukurti aplankų struktūros:" + vbLf + ex.Message, vbOKOnly + vbCritical, "Klaida")
                                    End Try
                                End If
                            End If
                        End If
                    End If
                    ed.WriteMessage(vbLf + "Baigta.")
                End If
            Else
                ' A failed or cancelled pick shows the error and clears neVisi, so the check below
                ' does not show it a second time.
                neVisi = False
                MsgBox("Parodytas objektas negali būti žemės sklypo ribos laužtė (nėra uždaroji arba ne tame sluoksnyje)!", vbOKOnly, "Klaida!")
            End If
            ' neVisi is still True only when selection succeeded but every entry failed the
            ' IsDBNull check, so no object was handled.
            If neVisi = True Then
                MsgBox("Parodytas objektas negali būti žemės sklypo ribos laužtė (nėra uždaroji arba ne tame sluoksnyje)!", vbOKOnly, "Klaida!")
            End If
        End If
    End Sub

#End Region


#Region "Mastelis"

    ''' <summary>
    ''' Sets the drawing scale to 1:500, 1:1000, 1:2000 or 1:5000 and stores it as mast in
    ''' thousands, e.g. 1:2000 gives 2. It then rescales LTSCALE, dimension styles and annotation
    ''' blocks to match. Runs only when zkada_galioja is True.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_mastelis", CommandFlags.Modal)>
    Public Sub Mastelis()
        If zkada_galioja = True Then
            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim ed As Editor = doc.Editor
            Dim acCurDb As Database = doc.Database
            mast = ReadMastelis()

            Dim optas As PromptStringOptions = New PromptStringOptions(vbLf + "Įvesk brėžinio mastelį (500, 1000, 2000, 5000):")
            optas.AllowSpaces = False
            ' The default shows the current scale denominator, e.g. a stored mast of 0.5 gives
            ' "500".
            optas.DefaultValue = mast * 1000
            Dim rez As PromptResult = doc.Editor.GetString(optas)

            If (rez.Status = PromptStatus.OK) Then
                ' Any other text leaves mast at its previous value, which is still saved and
                ' reapplied below.
                Select Case rez.StringResult
                    Case "500"
                        mast = 0.5
                    Case "1000"
                        mast = 1
                    Case "2000"
                        mast = 2
                    Case "5000"
                        mast = 5
                End Select

                'Duomenų bazės išsaugojimas.
                SaveMastelis(mast)

                '--------Žemės sklypo skalės keitimas--------

                '1. Pagal brėžinio masteli nustatomas ltscale
                Dim ltscKoef As Double = ReadLTscaleKoef()
                ' LTSCALE is the stored coefficient times mast, e.g. a coefficient of 1.5 with
                ' mast 2 gives 3.
                acCurDb.Ltscale = ltscKoef * mast

                '2. Nustatomos bloku (DimStyles) bendros savybės, pagal masteli
                '3. nuskaitomi ir mastelizuojami trasos ir sklypo numerių reikšmių ir ploto blokai
                'Pavadinimai blokų kuriuos reikia mastelizuoti
                Dim er_num_blokas As String = ZKadaDB.nustatymai.FindByID(8).Block_name
                ' Records 8, 9, 10 and 16 name the blocks whose references are rescaled.
                Dim gre_num_blokas As String = ZKadaDB.nustatymai.FindByID(9).Block_name
                Dim kad_bin_blokas As String = ZKadaDB.nustatymai.FindByID(10).Block_name
                Dim er_pl_blokas As String = ZKadaDB.nustatymai.FindByID(16).Block_name
                'Sukuriamas filtras tinkamiems blokams parinkti
                Dim acTypValRb(5) As TypedValue
                ' Group code 2 matches the block name, so the OR collects references to any of the
                ' four blocks. SelectAll runs before the transaction starts.
                acTypValRb.SetValue(New TypedValue(-4, "<OR"), 0)
                acTypValRb.SetValue(New TypedValue(2, er_num_blokas), 1)
                acTypValRb.SetValue(New TypedValue(2, gre_num_blokas), 2)
                acTypValRb.SetValue(New TypedValue(2, kad_bin_blokas), 3)
                acTypValRb.SetValue(New TypedValue(2, er_pl_blokas), 4)
                acTypValRb.SetValue(New TypedValue(-4, "OR>"), 5)
                Dim acSelFtrRb = New SelectionFilter(acTypValRb)
                Dim acSelResRb As PromptSelectionResult = ed.SelectAll(acSelFtrRb)

                Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                    Dim acDimStyleTbl As DimStyleTable = acTrans.GetObject(acCurDb.DimStyleTableId, OpenMode.ForRead)
                    ' Each of the three dimension styles gets DIMSCALE equal to mast when it
                    ' exists. Missing styles are skipped silently.
                    If acDimStyleTbl.Has("zkada_riba") Then
                        CType(acTrans.GetObject(acDimStyleTbl("zkada_riba"), OpenMode.ForWrite), DimStyleTableRecord).Dimscale = mast
                    End If
                    If acDimStyleTbl.Has("zkada_kiti") Then
                        CType(acTrans.GetObject(acDimStyleTbl("zkada_kiti"), OpenMode.ForWrite), DimStyleTableRecord).Dimscale = mast
                    End If
                    If acDimStyleTbl.Has("zkada_kitos_linijos") Then
                        CType(acTrans.GetObject(acDimStyleTbl("zkada_kitos_linijos"), OpenMode.ForWrite), DimStyleTableRecord).Dimscale = mast
                    End If


                    If acSelResRb.Status = PromptStatus.OK Then
                        Dim twoObjsChosen As SelectionSet = acSelResRb.Value
                        For Each selObj As SelectedObject In twoObjsChosen
                            If IsDBNull(selObj) = False Then
                                Dim atributinis As BlockReference = CType(acTrans.GetObject(selObj.ObjectId, OpenMode.ForRead), BlockReference)
                                If IsDBNull(atributinis) = False Then
                                    'Nustato kad galima būtų redaguoti blokus
                                    atributinis.UpgradeOpen()

                                    ' The scaling factor is mast divided by the current X scale,
                                    ' which makes the reference's X scale equal mast whatever it
                                    ' was before. For example, X 0.5 with mast 2 scales by 4,
                                    ' giving X 2. Scaling about Position keeps the insertion point
                                    ' fixed, and Y and Z are multiplied by the same factor.
                                    Dim reikiamas_mast = 1 / atributinis.ScaleFactors.X

                                    atributinis.TransformBy(Matrix3d.Scaling(mast * reikiamas_mast, atributinis.Position))
                                End If
                            End If
                        Next
                    End If

                    ' Commits the dimension style and block changes together.
                    acTrans.Commit()
                End Using


                ' Reports the applied scale, e.g. "M 1:2000" for mast 2.
                doc.Editor.WriteMessage(vbLf + "(Zkada) Brėžinio mastelis M 1:" & (mast * 1000))
            End If
        End If
    End Sub

#End Region


End Class
