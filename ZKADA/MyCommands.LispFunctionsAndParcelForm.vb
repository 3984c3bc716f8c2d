' Exposes AutoLISP functions and one command that change the current drawing state and gather
' boundary data. The LISP functions apply a settings record (18 or 21) through
' AcadObjektuValdymas.Braizymo_Nust_pagalDB, may set hatch system variables, and set the current
' linetype and ACI color; that state stays in place after they return. They return nil, a layer
' name or a linetype name to the caller. The command asks the user to pick one closed boundary
' polyline and stores its id in ribosID. It adds to RibuIsiterpusiuID each other closed polyline
' on that layer that AcadObjektuValdymas.IsPolylineInClosedPolyline reports inside it, then shows
' the SklypoDuomenys dialog. Afterwards it can create a folder tree and save the drawing to the
' path held in NaujoFailoKelias.
Imports System.IO
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Windows

Partial Public Class MyCommands
    Implements IExtensionApplication



    ''' <summary>
    ''' Takes a keyword from the LISP arguments, prepares solid-fill hatch settings, then sets the
    ''' current linetype "ZKadaEkspl_&lt;keyword&gt;" and a fixed ACI color per keyword. It always
    ''' returns nil to LISP, because the function result is set to Nothing and never reassigned.
    ''' </summary>
    <LispFunction("ZKLF_TERPE_NAUDM_HATCH")>
    Public Function ZKLF_TERPE_NAUDM_HATCH(args As ResultBuffer)
        ZKLF_TERPE_NAUDM_HATCH = Nothing

        ' When called with no arguments, nothing is changed at all.
        If Not (args Is Nothing) Then
            Dim s As String = ""
            Dim ar_bricscad As Boolean

            Dim arg As TypedValue
            ' Non-text arguments are skipped, and only the first Text value is taken as the
            ' keyword.
            For Each arg In args
                If arg.TypeCode = LispDataType.Text Then
                    s = arg.Value
                    Exit For 'pirmo elemento nereikia
                End If
            Next

            Dim kuris_cad As String = Application.GetSystemVariable("ACADVER")
            ' Only the last 8 characters of ACADVER are compared with "BricsCAD". A value shorter
            ' than 8 characters is compared whole and so never matches.
            If kuris_cad.Length >= 8 Then kuris_cad = Right(kuris_cad, 8)
            If kuris_cad = "BricsCAD" Then
                ar_bricscad = True
            Else
                ar_bricscad = False
            End If

            ' When there is no text argument, s stays empty and the drawing state is left
            ' unchanged.
            If s.Length > 0 Then
                Dim acCurDb As Database
                acCurDb = Application.DocumentManager.MdiActiveDocument.Database

                'nustatomas sluoksnis, spalvos ir tipas palaikiniam braižymui
                AcadObjektuValdymas.Braizymo_Nust_pagalDB(18)
                ' On BricsCAD HPCOLOR is not touched. Elsewhere "." here and for HPLAYER makes new
                ' hatches use the current color and layer set just below.
                If Not ar_bricscad Then Application.SetSystemVariable("HPCOLOR", ".")
                Application.SetSystemVariable("HPLAYER", ".")
                Application.SetSystemVariable("HPNAME", "SOLID")
                Application.SetSystemVariable("HPANG", 0)
                Application.SetSystemVariable("HPASSOC", 0)
                ' The hatch scale follows the drawing's LTSCALE. HPASSOC 0 makes new hatches
                ' non-associative, and HPSEPARATE 1 makes a separate hatch for each selected
                ' boundary.
                Application.SetSystemVariable("HPSCALE", acCurDb.Ltscale)
                Application.SetSystemVariable("HPSEPARATE", 1)
                Application.SetSystemVariable("HPTRANSPARENCY", "80")

                ' A keyword not listed here leaves the hatch variables and settings record 18
                ' applied, but the current linetype and color are not changed.
                Select Case s
                    Case "ariama"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_ariama")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 2)
                    Case "pievos"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_pievos")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 60)
                    Case "sodai"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_sodai")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 120)
                    Case "uzstatyta"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_uzstatyta")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 7)
                    Case "keliai"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_keliai")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 253)
                    Case "miskas"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_miskas")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 3)
                    Case "vandenys"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_vandenys")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 5)
                    Case "zeldiniai"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_zeldiniai")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 93)
                    Case "pelkes"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_pelkes")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 4)
                    Case "pazeista"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_pazeista")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 1)
                    Case "nenaudojama"
                        AcadObjektuValdymas.SetLinetypeCurrent("ZKadaEkspl_nenaudojama")
                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 6)
                End Select

            End If

        End If

    End Function

    ''' <summary>
    ''' Returns the layer name of settings record 18 as a LISP string when called without arguments.
    ''' If any argument is passed it returns nil.
    ''' </summary>
    <LispFunction("ZKLF_HBLAY_NAUDM")> 'Suranda AutoCAD'o nustatymuose nurodyto braižymo naudmenų sluoksnio pavadinimą
    Public Function ZKLF_HBLAY_NAUDM(args As ResultBuffer)

        Dim layer As String = Nothing

        If args Is Nothing Then
            layer = MyCommands.ZKadaDB.nustatymai.FindByID(18).Layer 'hatch naudmenų sluoksnis
        End If

        ZKLF_HBLAY_NAUDM = layer
    End Function

    ''' <summary>
    ''' Applies settings record 18 only when called without arguments and always returns nil.
    ''' </summary>
    <LispFunction("ZKLF_TERPE_NAUDM")>
    Public Function ZKLF_TERPE_NAUDM(args As ResultBuffer)

        If args Is Nothing Then
            AcadObjektuValdymas.Braizymo_Nust_pagalDB(18)
        End If

        Return Nothing 'toks funkcijos apibrėžimas privalomas
    End Function

#Region "Terpių spalvos nustatymas pagal apribojimo kodą lotynų tekste"
    ''' <summary>
    ''' Paprašo įvesti apribojimo kodą ir pagal jį nustato einamąjį linijos tipą ir spalvą
    ''' </summary>
    <LispFunction("ZKLF_TERPE_APRIB")>
    Public Function ZKLF_TERPE_APRIB(args As ResultBuffer) 'parenkant apribojimo tipą įterpia ir atitinkamą jo spalvą

        ' Any argument makes the function return nil without changing anything.
        If Not (args Is Nothing) Then
            Exit Function
        End If

        ' Settings record 21 is applied before the prompt, so it stays in effect even if the user
        ' cancels.
        AcadObjektuValdymas.Braizymo_Nust_pagalDB(21)

        ' Get the current document and database
        Dim acDoc As Autodesk.AutoCAD.ApplicationServices.Document = Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = acDoc.Editor
        Dim acCurDb As Database
        acCurDb = acDoc.Database

        Dim pr As New PromptIntegerOptions(vbLf & "Įvesk apribojimo kodą:")
        pr.AllowNegative = False
        pr.AllowNone = False
        ' The 101–170 range keeps the value valid for CShort and for an ACI index (1–255). The
        ' code is used both as the linetype suffix and as the color index.
        pr.LowerLimit = 101
        pr.UpperLimit = 170

        Dim pr_rez As PromptIntegerResult
        pr_rez = ed.GetInteger(pr)

        If pr_rez.Status = PromptStatus.OK Then
            Dim kodas As Integer
            kodas = pr_rez.Value
            ' Example: entering 135 makes "ZKadaAprKod_135" the current linetype and ACI 135 the
            ' current color.
            AcadObjektuValdymas.SetLinetypeCurrent("ZKadaAprKod_" & kodas.ToString)
            acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, CShort(kodas))
        End If

    End Function

    ''' <summary>
    ''' Same code prompt as ZKLF_TERPE_APRIB, plus the hatch variable setup from
    ''' ZKLF_TERPE_NAUDM_HATCH. It returns the chosen "ZKadaAprKod_&lt;code&gt;" linetype name to
    ''' LISP, or nil if nothing was chosen.
    ''' </summary>
    <LispFunction("ZKLF_TERPE_APRIB_HATCH")>
    Public Function ZKLF_TERPE_APRIB_HATCH(args As ResultBuffer) 'parenkant apribojimo tipą nubraukia ir įterpia ir atitinkamą jo spalvą

        ZKLF_TERPE_APRIB_HATCH = Nothing

        If args Is Nothing Then

            Dim ar_bricscad As Boolean

            Dim kuris_cad As String = Application.GetSystemVariable("ACADVER")
            If kuris_cad.Length >= 8 Then kuris_cad = Right(kuris_cad, 8)
            If kuris_cad = "BricsCAD" Then
                ar_bricscad = True
            Else
                ar_bricscad = False
            End If

            AcadObjektuValdymas.Braizymo_Nust_pagalDB(21)

            ' Get the current document and database
            Dim acDoc As Autodesk.AutoCAD.ApplicationServices.Document = Application.DocumentManager.MdiActiveDocument
            Dim ed As Editor = acDoc.Editor
            Dim acCurDb As Database
            acCurDb = acDoc.Database

            'nustatymai
            If Not ar_bricscad Then Application.SetSystemVariable("HPCOLOR", ".")
            Application.SetSystemVariable("HPLAYER", ".")
            Application.SetSystemVariable("HPNAME", "SOLID")
            Application.SetSystemVariable("HPANG", 0)
            Application.SetSystemVariable("HPASSOC", 0)
            Application.SetSystemVariable("HPSCALE", acCurDb.Ltscale)
            Application.SetSystemVariable("HPSEPARATE", 1)
            Application.SetSystemVariable("HPTRANSPARENCY", "80")

            Dim pr As New PromptIntegerOptions(vbLf & "Įvesk apribojimo kodą:")
            pr.AllowNegative = False
            pr.AllowNone = False
            pr.LowerLimit = 101
            pr.UpperLimit = 170
            ' The keyword lets the user pick an existing boundary instead of typing a code, and
            ' reuse that boundary's linetype and color.
            pr.Keywords.Add("RodykRibą")

            Dim pr_rez As PromptIntegerResult
            pr_rez = ed.GetInteger(pr)

            If pr_rez.Status = PromptStatus.OK Then
                Dim kodas As Integer
                kodas = pr_rez.Value
                ' The result is assigned before the linetype call, so LISP receives the name that
                ' was requested.
                ZKLF_TERPE_APRIB_HATCH = "ZKadaAprKod_" & kodas.ToString
                AcadObjektuValdymas.SetLinetypeCurrent("ZKadaAprKod_" & kodas.ToString)
                acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, CShort(kodas))
            End If

            If pr_rez.Status = PromptStatus.Keyword Then
                If pr_rez.StringResult = "RodykRibą" Then
                    Dim apribojimai_sluo As String = MyCommands.ZKadaDB.nustatymai.FindByID(21).Layer
                    ' Group code 0 selects LWPOLYLINE entities on the record-21 layer. The Int16
                    ' (group 70) flag must equal 1 or 129, which under DXF rules means closed,
                    ' with or without linetype generation; other flag combinations are excluded.
                    Dim filter(7) As TypedValue
                    filter.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
                    filter.SetValue(New TypedValue(DxfCode.LayerName, apribojimai_sluo), 1)
                    filter.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 2)
                    filter.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 3)
                    filter.SetValue(New TypedValue(DxfCode.Int16, 1), 4)
                    filter.SetValue(New TypedValue(DxfCode.Int16, 129), 5)
                    filter.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 6)
                    filter.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 7)
                    Dim terpes_filter As New SelectionFilter(filter)
                    Dim prResult As PromptSelectionResult

                    Dim pr2 As New PromptSelectionOptions
                    pr2.SingleOnly = True
                    prResult = ed.GetSelection(pr2, terpes_filter)

                    If prResult.Status = PromptStatus.OK Then

                        Using tr As Transaction = acCurDb.TransactionManager.StartTransaction

                            Dim vo As SelectedObject
                            For Each vo In prResult.Value
                                If Not IsDBNull(vo) Then
                                    Dim pl As Polyline
                                    ' The filter admits only LWPOLYLINE entities, so the Polyline
                                    ' cast holds.
                                    pl = tr.GetObject(vo.ObjectId, OpenMode.ForRead)
                                    Dim esam_tipas As String = pl.Linetype
                                    ' A picked polyline whose linetype lacks the prefix changes
                                    ' nothing, and the function then returns nil.
                                    If esam_tipas.StartsWith("ZKadaAprKod_") Then
                                        ' The prefix is 12 characters long, so the rest is the
                                        ' code. For "ZKadaAprKod_142" the text "142" is converted
                                        ' to 142 and used as ACI 142.
                                        Dim kodas As Integer = Right(esam_tipas, esam_tipas.Length - 12)
                                        ZKLF_TERPE_APRIB_HATCH = esam_tipas
                                        AcadObjektuValdymas.SetLinetypeCurrent(esam_tipas)
                                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, CShort(kodas))
                                    End If
                                End If
                            Next

                            ' The transaction only reads, so committing does not change the
                            ' drawing.
                            tr.Commit()
                        End Using

                    End If


                End If
            End If


        End If

    End Function

#End Region

    ''' <summary>
    ''' Parodžius žemės sklypo ribos laužtę surenka į ją įsiterpusių žemės sklypų ribas ir atidaro žemės sklypo duomenų formą
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_zemes_sklypo_duomenys", CommandFlags.Modal)> _
    Public Sub Zemes_sklypo_duomenys()

        ' The command does nothing while zkada_galioja is False.
        If Not zkada_galioja Then Exit Sub 'sub, ne function, todėl ne Return False, o Exit Sub


        ' Get the current document and database, and start a transaction
        Dim acDoc As Autodesk.AutoCAD.ApplicationServices.Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database
        acCurDb = acDoc.Database
        Dim ed As Editor = acDoc.Editor

        Dim lm As LayoutManager = LayoutManager.Current
        Dim ar_tinka As Boolean = False
        Dim tinka_ne As Boolean = True

        Dim sklypu_sluo As String = MyCommands.ZKadaDB.nustatymai.FindByID(1).Layer ' formuojamų naujų objektų sluoksnis 'ESAMI_Z_SKLYPAI
        ' Model space is made current before the pick and the SelectAll below run.
        lm.CurrentLayout = "Model"

        ' This filter has the same structure as in ZKLF_TERPE_APRIB_HATCH. It limits the pick and
        ' the later SelectAll to closed LWPOLYLINEs on the record-1 layer.
        Dim filter(7) As TypedValue
        filter.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
        filter.SetValue(New TypedValue(DxfCode.LayerName, sklypu_sluo), 1)
        filter.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 2)
        filter.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 3)
        filter.SetValue(New TypedValue(DxfCode.Int16, 1), 4)
        filter.SetValue(New TypedValue(DxfCode.Int16, 129), 5)
        filter.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 6)
        filter.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 7)
        Dim terpes_filter As New SelectionFilter(filter)

        Dim prResult As PromptSelectionResult
        Dim pr As New PromptSelectionOptions With {
            .SingleOnly = True,
            .MessageForAdding = vbLf & "Pasirink žemės sklypo ribos laužtę (išorinę, jeigu yra įsiterpusių sklypų):"
        }

        prResult = ed.GetSelection(pr, terpes_filter)

        If prResult.Status = PromptStatus.OK Then
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
                Dim acPolyline As Polyline = Nothing 'bus žemės sklypo ribų laužtė
                ' The collection is replaced on each run, so ids from an earlier run do not carry
                ' over into this dialog.
                RibuIsiterpusiuID = New ObjectIdCollection

                Dim vieta As SelectedObject
                For Each vieta In prResult.Value
                    If Not IsDBNull(vieta) Then
                        ' tinka_ne drops to False once an object has actually been picked.
                        ' ar_tinka starts True and is set to False by any boundary whose vertices
                        ' fail the rounding check.
                        tinka_ne = False 'kol kas tinka
                        ar_tinka = True
                        acPolyline = CType(acTrans.GetObject(vieta.ObjectId, OpenMode.ForRead), Polyline)
                        ' The rounding check runs first. If it fails, ribosID is not updated and
                        ' no inner boundaries are collected.
                        If AcadObjektuValdymas.yra_polyline_suapvalinta(acPolyline, "Žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!") Then
                            ribosID = vieta.ObjectId
                            ' SelectAll reuses the same filter, so candidates are every closed
                            ' polyline on the same layer, including the picked one, which the next
                            ' loop skips.
                            Dim selekt_visi As PromptSelectionResult = ed.SelectAll(terpes_filter)

                            If selekt_visi.Status = PromptStatus.OK Then

                                Dim vieta1 As SelectedObject
                                For Each vieta1 In selekt_visi.Value
                                    If vieta1.ObjectId <> ribosID Then
                                        Dim acPolyline1 As Polyline = acTrans.GetObject(vieta1.ObjectId, OpenMode.ForRead)
                                        ' One inner boundary that fails rounding blocks the
                                        ' dialog, but the other inner boundaries are still
                                        ' collected.
                                        If AcadObjektuValdymas.IsPolylineInClosedPolyline(acPolyline, acPolyline1) Then 'jeigu įterpta kita žemės sklypo riba
                                            If AcadObjektuValdymas.yra_polyline_suapvalinta(acPolyline1, "Įsiterpusio žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!") Then
                                                RibuIsiterpusiuID.Add(vieta1.ObjectId)
                                            Else
                                                ar_tinka = False
                                            End If
                                        End If
                                    End If
                                Next

                            End If

                        Else
                            ar_tinka = False
                        End If

                    End If

                Next

                acTrans.Commit()
            End Using

            ' The dialog opens only after ribosID and RibuIsiterpusiuID are filled.
            If ar_tinka Then
                Dim forma As New SklypoDuomenys With {
                    .StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                }
                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(forma)

                ' NaujoFailoKelias and IssaugotiKaip are read only after the dialog has closed.
                If NaujoFailoKelias.Length > 0 Then
                    ' DWGTITLED 0 means the drawing has never been saved under a name. Saving
                    ' proceeds for such a drawing or when IssaugotiKaip is set, but only if no
                    ' file already exists at the target path.
                    If (Convert.ToInt16(Application.GetSystemVariable("DWGTITLED")) = 0 Or IssaugotiKaip) AndAlso Not File.Exists(NaujoFailoKelias) Then

                        If MsgBox("Ar nori nustatymuose nurodytame pagrindiniame aplanke sukurti bylos aplankų struktūra ir joje išsaugoti failą?" & vbLf & "(" & NaujoFailoKelias & ")", vbYesNo, "Pranešimas") = vbYes Then

                            Dim katalogas As String = System.IO.Path.GetDirectoryName(NaujoFailoKelias)

                            ' The folders are created and the drawing saved only when the target
                            ' folder does not exist yet. If it exists, the method shows no message
                            ' and saves nothing.
                            If Not Directory.Exists(katalogas) Then
                                Try
                                    Directory.CreateDirectory(katalogas)
                                    Directory.CreateDirectory(katalogas & "\E_BYLA")
                                    Directory.CreateDirectory(katalogas & "\Dokumentai")
                                    Directory.CreateDirectory(katalogas & "\Dokumentai\Kvietimu")
                                    Directory.CreateDirectory(katalogas & "\Dokumentai\Gretimu_sklypu")
                                    Directory.CreateDirectory(katalogas & "\Dokumentai\Sklypo")
                                    ' The save runs after all subfolders are created, so a folder
                                    ' error jumps to the message and the drawing stays unsaved.
                                    acDoc.Database.SaveAs(NaujoFailoKelias, True, DwgVersion.Current, acDoc.Database.SecurityParameters)
                                Catch ex As System.Exception
                                    MsgBox("Negaliu sukurti aplankų struktūros:" & vbLf & ex.Message, vbCritical, "Klaida")
                                End Try
                            End If

                        End If
                    End If
                End If

                ed.WriteMessage(vbLf & "Baigta.")
            End If

        Else
            ' A cancelled pick or a pick rejected by the filter ends here.
            MsgBox("Parodytas objektas negali būti žemės sklypo ribos laužtė (nėra uždaroji arba ne tame sluoksnyje)!", vbOKOnly, "Klaida!")
            Exit Sub
        End If

        ' This check is reached only after a successful selection, where tinka_ne has normally
        ' been cleared.
        If tinka_ne Then
            MsgBox("Parodytas objektas negali būti žemės sklypo ribos laužtė (nėra uždaroji arba ne tame sluoksnyje)!", vbOKOnly, "Klaida!")
            Exit Sub
        End If
    End Sub


End Class
