' Provides three kinds of AutoCAD commands for a cadastral drawing. The first reads
' adjacent-parcel notices from PDF files into a list of Gretimybe records, keyed by cadastral
' number. It then writes owners and remarks into existing parcel blocks, and inserts new blocks at
' MText parcel labels on layer REG_SKL_NO that have no updated block. The second turns each
' selected object's XData into an MText label at the object's middle or insertion point. The
' remaining two prompt once for a text, then insert an identifier block at each picked point.
' Every command first checks zkada_galioja and uses mast for text height or block scale; some also
' reload the block and drawing settings beforehand.
Imports System.IO
Imports ZKADA.Events
Imports ZKADA.TeisesAktai
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports ZKADA.LT_KLASIFIKATORIUS
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports PdfSharp.Pdf.IO
Imports Autodesk.AutoCAD.Geometry
Imports System.Text

Imports System.Text.RegularExpressions
Imports ZKADA.funkcijos
Imports DialogResult = System.Windows.Forms.DialogResult
Imports ZKADA.PDF_valdymas
Imports VB = Microsoft.VisualBasic
Imports ZKADA.Naujas_SkaiciuokleEksportui


Partial Public Class MyCommands
    Implements IExtensionApplication

    ''' <summary>
    ''' iš pasirinktų PDF rinkmenų su žemės sklypų gretimybių aprašymais nuskaitomi gretimų sklypų savininkai, pastabos ir kadastro numeriai
    ''' pirmiausia surandami sklypų blokai su požymiu KADASTRO_NR = nuskaitytam kadastro numeriui
    ''' radus žemės sklypų blokus su atributais KADASTRO_NR ir SAVININKAI arba PASTABA, papildoma informacija įrašoma į atributų laukus 'SAVININKAI' ir 'PASTABA'
    ''' sudarysime sąrašą su kadastro numeriais, kurie įrašyti į sklypų atributus - reikės toliau žemės sklypų duomenų taškų paieškai, kad nesikartotų
    '''
    ''' toliau ieškoma sklypų numerių tekstų sluoksnyje REG_SKL_NO. Jų vietose sukuriami nauji žemės sklypų duomenų taškai su nurodytu kadastro nr ir savininko vardu ir pavarde.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_sklypu_duomenu_taskai_pdf", CommandFlags.Modal)> _
    Public Sub Sklypu_duomenu_taskai_pdf()
        ' The command does nothing unless zkada_galioja is True.
        If zkada_galioja Then
            Dim gav As Boolean = False
            ' Open the dialog to let the user select the file and browse the file system
            Dim opf As New System.Windows.Forms.OpenFileDialog
            opf.CheckFileExists = True
            opf.Filter = "PDF file (*.pdf)|*.pdf"
            opf.Title = "Pasirink PDF rinkmeną (-as) su duomenimis apie žemės sklypų savininkus"
            opf.Multiselect = True
            ' Cancelling the dialog ends the command without a message.
            If opf.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim filenames() As String = opf.FileNames 'sukuriamas masyvas su pasirenkamų failų pavadinimais
                Dim gretimybes As New List(Of Gretimybe) 'gretimybių sąrašas

                ' Records from all chosen files go into one list, so a cadastral number found in
                ' several files is stored several times, and Find below returns the first one
                ' added.
                For Each Fn In filenames 'ciklas kiekvienai pasirinktai rinkmenai
                    ' Each file is opened read-only and ExtractPDFTexts turns it into an array of
                    ' text lines that the parser walks by index.
                    Dim palyginimui() As String = ExtractPDFTexts(PdfReader.Open(Fn, PdfDocumentOpenMode.ReadOnly)) 'sukuriamas laikinas masyvas, sukrovus į jį iš pasirinktų rinkmenų iškrautus duomenis
                    If palyginimui.Length > 0 Then
                        ' Only files whose first extracted line carries this heading are parsed;
                        ' any other PDF is skipped silently.
                        If palyginimui(0).Contains("PAŽYMA APIE GRETIMŲ") Then 'tikrinama, tik toliau duomenų ieškome failuose su tokiu pavadinimu
                            Dim i As Integer = 1
                            Dim kq As Boolean = False
                            Do While i <= (palyginimui.Length - 1)
                                ' Extraction switches on at a line starting with "Savininkas";
                                ' that line becomes i, so the first cadastral number is read from
                                ' the line after it.
                                If palyginimui(i).StartsWith("Savininkas") Then kq = True 'pažymima, kada reikia traukti duomenis
                                If kq Then 'kol tikri, kad duomenis reikia traukti
                                    ' A record reads lines i+1 to i+4 (i+4 in the end check below).
                                    If palyginimui.Length > i + 4 Then
                                        ' When fewer than five lines remain from i, nothing is
                                        ' read and i just moves on by one until the loop ends.
                                        Dim kad As String
                                        ' A leading "* " marker is cut off before normalising,
                                        ' e.g. "* ABC" becomes "ABC".
                                        If palyginimui(i + 1).StartsWith("* ") Then 'jei antroje eilutėje gretimybių aprašymas - pašalinama "*"
                                            kad = palyginimui(i + 1).Substring(2, palyginimui(i + 1).Length - 2)
                                        Else
                                            kad = palyginimui(i + 1)
                                        End If
                                        ' funkcijos.kadnr is also applied to block attributes and
                                        ' MText labels below, so all three sources are compared in
                                        ' the same form.
                                        kad = funkcijos.kadnr(kad)
                                        Dim pastab As String = ""
                                        Dim sav As String = palyginimui(i + 3) 'trečioje eilutėje savininkų duomenys
                                        Dim savin As String = ""
                                        ' The pattern accepts a line made only of a share such as
                                        ' "1234/5678:9", optionally prefixed by "* ".
                                        Dim rgx As Regex = New Regex("^(\* )?\d{4}\/\d{4}:\d+$", RegexOptions.Singleline)
                                        Dim blnMatch As Boolean = rgx.Match(sav).Success 'daugkartinės nuosavybės atvejis
                                        ' On a share line no owner is parsed: Savininkas and
                                        ' Pastaba stay empty, and i is lowered by one so the
                                        ' record advances two lines instead of three.
                                        If blnMatch Then
                                            i -= 1
                                        Else
                                            ' InStr is 1-based and CompareMethod.Text ignores
                                            ' case; 0 means the word is absent.
                                            Dim kL As Integer = InStr(palyginimui(i + 3), "Patikėtinis", CompareMethod.Text)
                                            If kL > 0 Then
                                                ' Example: in "Jonas Jonaitis Patikėtinis X" the
                                                ' word starts at 0-based index 15, so kL is 16.
                                                ' Pastaba gets "Patikėtinis X", and the owner text
                                                ' keeps indices 0 to 13, "Jonas Jonaitis", without
                                                ' the separating space.
                                                pastab = sav.Substring(kL - 1, sav.Length - kL + 1)
                                                sav = sav.Substring(0, Math.Max(kL - 2, 0))
                                            End If
                                            ' The owner text is rebuilt token by token from
                                            ' single-space splits. A numeric or date token gets a
                                            ' ";" after it, ending one owner entry, e.g. "Jonas
                                            ' Jonaitis 123 Ona Onaitė" becomes "Jonas Jonaitis
                                            ' 123; Ona Onaitė".
                                            Dim masSav() As String = sav.Split(Chr(32))
                                            For ii As Integer = 0 To UBound(masSav)
                                                If ii < UBound(masSav) Then
                                                    If IsNumeric(masSav(ii)) Or IsDate(masSav(ii)) Then
                                                        savin = savin & " " & masSav(ii) & ";"
                                                    Else
                                                        If ii = 0 Then
                                                            savin = masSav(ii)
                                                        Else
                                                            savin = savin & " " & masSav(ii)
                                                        End If
                                                    End If
                                                Else
                                                    savin = savin & " " & masSav(ii)
                                                End If
                                            Next
                                        End If
                                        ' The record is stored even in the share-line case. Its
                                        ' Savininkas is then "", not Nothing, so it passes the
                                        ' Nothing checks below and writes an empty owner.
                                        gretimybes.Add(New Gretimybe With {
                                                           .Savininkas = savin,
                                                           .KadastroNr = kad,
                                                           .Pastaba = pastab
                                                       })
                                        ' gav records that at least one record was parsed in any
                                        ' file; it decides between drawing work and the
                                        ' information box.
                                        gav = True
                                        ' The end phrases are looked for four lines ahead. Once
                                        ' found, extraction stops until another "Savininkas" line
                                        ' appears.
                                        If palyginimui(i + 4).Contains("Duomenų gavėjas") Or palyginimui(i + 4).Contains("Atkreipiame dėmesį") Then kq = False
                                        ' Together with the increment after the If, a normal
                                        ' record moves i by three, so the next cadastral number is
                                        ' read from the old i+4.
                                        i += 2
                                    End If
                                End If
                                i += 1
                            Loop
                        End If
                    End If
                Next
                ' ndr counts both blocks updated and blocks inserted, for the final message.
                Dim ndr = 0
                If gav Then
                    ' Settings are loaded here, before the block name is read from setting 16 and
                    ' before mast is passed to insert_blkref.
                    Bloku_Nust_pagalDB()
                    Braizymo_Nust_pagalDB(17) 'nuskaitomi branduolio dydžio braižymo nustatymai
                    Dim acDoc As Document = Core.Application.DocumentManager.MdiActiveDocument 'esamas dokumentas
                    Dim ed = acDoc.Editor 'esamas redaktorius
                    Dim acCurDb As Database = acDoc.Database 'esama duomenų bazė
                    Dim adr As String = "", prnr As String = "", reg As String = "", pln As String = ""
                    ' The same block name both selects existing parcel blocks and names the blocks
                    ' inserted at labels.
                    Dim bl = ZKadaDB.nustatymai.FindByID(16).Block_name
                    ' Matches every MText on layer REG_SKL_NO; SelectAll searches the whole
                    ' drawing regardless of the user's selection.
                    Dim Mtext_filtras = {
                        New TypedValue(CInt(DxfCode.Operator), "<AND"),
                        New TypedValue(CInt(DxfCode.Start), "mtext"),
                        New TypedValue(CInt(DxfCode.LayerName), "REG_SKL_NO"),
        New TypedValue(CInt(DxfCode.Operator), "AND>")
        }
                    Dim MtextfilterList As New SelectionFilter(Mtext_filtras)
                    Dim Block_filtras = {
                        New TypedValue(CInt(DxfCode.Operator), "<AND"),
                        New TypedValue(CInt(DxfCode.Start), "insert"),
                        New TypedValue(CInt(DxfCode.BlockName), bl),
        New TypedValue(CInt(DxfCode.Operator), "AND>")
        }
                    Dim BlockfilterList As New SelectionFilter(Block_filtras)
                    ' If no parcel block exists the status is not OK and the attribute loop is
                    ' skipped, but the labels are still processed.
                    Dim resblr = ed.SelectAll(BlockfilterList)
                    Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
                        ' gre collects the cadastral numbers of blocks that received data, so the
                        ' label loop will not insert a second block for the same parcel; it grows
                        ' by one element per match.
                        Dim gre() As String = {}
                        If resblr.Status = PromptStatus.OK Then
                            Dim blokai As SelectionSet = resblr.Value 'sukuriamas objektų rinkinys iš pasirinktų objektų
                            For Each idas As SelectedObject In blokai
                                If Not IsDBNull(idas) Then
                                    ' A block without a KADASTRO_NR attribute gives Nothing here
                                    ' and is skipped.
                                    Dim dbjektas = blkrefattr(idas.ObjectId, "KADASTRO_NR") 'paimamas bloko atributo KADASTRO_NR identifikatorius
                                    If Not IsNothing(dbjektas) Then
                                        Dim kadNr As String
                                        Dim Blk_rfatrSK = CType(acTrans.GetObject(dbjektas, OpenMode.ForRead), AttributeReference) 'nuskaitomas vienas atributas iš bloko (sklypo)
                                        kadNr = funkcijos.kadnr(Blk_rfatrSK.TextString)
                                        ' The normalised number is written back only when it
                                        ' differs, upgrading the attribute from read to write just
                                        ' for that case.
                                        If kadNr <> Blk_rfatrSK.TextString Then
                                            Blk_rfatrSK.UpgradeOpen()
                                            Blk_rfatrSK.TextString = kadNr
                                        End If
                                        ' A miss is detected through Nothing fields of the result
                                        ' rather than by testing resultas itself. Unmatched blocks
                                        ' keep only the normalisation change.
                                        Dim resultas As Gretimybe = gretimybes.Find(Function(gr) gr.KadastroNr = kadNr)
                                        If IsNothing(resultas.KadastroNr) Or IsNothing(resultas.Savininkas) Then Continue For
                                        ReDim Preserve gre(UBound(gre) + 1)
                                        gre(UBound(gre)) = kadNr
                                        Dim atr1 = blkrefattr(idas.ObjectId, "SAVININKAI")
                                        If Not IsNothing(atr1) Then
                                            ' SAVININKAI is always overwritten with the parsed
                                            ' owners.
                                            CType(acTrans.GetObject(atr1, OpenMode.ForWrite), AttributeReference).TextString = resultas.Savininkas
                                        End If
                                        Dim atr2 = blkrefattr(idas.ObjectId, "PASTABA")
                                        If Not IsNothing(atr2) Then
                                            Dim pst = CType(acTrans.GetObject(atr2, OpenMode.ForWrite), AttributeReference)
                                            ' PASTABA is filled only when empty, so a remark
                                            ' already in the drawing is kept.
                                            If pst.TextString.Length = 0 Then pst.TextString = resultas.Pastaba
                                        End If
                                        ndr += 1
                                    End If
                                End If
                            Next
                        End If
                        ' Labels are read after the block loop, in the same transaction, so gre is
                        ' complete before it is checked.
                        Dim rnrmr = ed.SelectAll(MtextfilterList)
                        If rnrmr.Status = PromptStatus.OK Then
                            Dim sklynumeriai As SelectionSet = rnrmr.Value
                            For Each sknr As SelectedObject In sklynumeriai
                                If Not IsDBNull(sknr) Then
                                    Dim sklypoNr As String
                                    Dim SklynrMtext = CType(acTrans.GetObject(sknr.ObjectId, OpenMode.ForRead), MText)
                                    Dim SklynrLocation = SklynrMtext.Location
                                    ' MText.Text gives the label without formatting codes, and it
                                    ' is normalised like the attribute values.
                                    sklypoNr = funkcijos.kadnr(SklynrMtext.Text)
                                    Dim pa = False
                                    ' Linear search; a label whose number already has an updated
                                    ' block is skipped.
                                    For Each elementas In gre
                                        If (elementas = sklypoNr) Then
                                            pa = True
                                            Exit For
                                        End If
                                    Next
                                    If pa Then Continue For
                                    Dim resultas As Gretimybe = gretimybes.Find(Function(gr) gr.KadastroNr = sklypoNr)
                                    If IsNothing(resultas.KadastroNr) Or IsNothing(resultas.Savininkas) Then Continue For
                                    ' The new block sits at the label's location with scale mast.
                                    ' Tags and values are listed in the same order, separated by
                                    ' backslashes. Address, project number, registration number
                                    ' and area are passed as empty strings. Numbers inserted here
                                    ' are not added to gre, so two labels with the same number
                                    ' each get a block.
                                    insert_blkref(bl, "KADASTRO_NR\PASTABA\SAVININKAI\ADRESAS\PROJEKTINIS_NR\REG_NR\PLOTAS",
                                                  resultas.KadastroNr & "\" & resultas.Pastaba & "\" & resultas.Savininkas & "\" & adr & "\" & prnr & "\" & reg & "\" & pln,
                                                  SklynrLocation, mast, Nothing, True)
                                    ndr += 1
                                End If
                            Next
                        End If
                        ' One commit covers the attribute edits. If an exception leaves the Using
                        ' block first, the uncommitted transaction is aborted and those edits are
                        ' lost.
                        acTrans.Commit()
                    End Using
                    ed.WriteMessage(ControlChars.Lf & "Sukurta arba atnaujinta žemės sklypų duomenų taškų: " & ndr.ToString & " vnt.")
                Else
                    ' Shown when no file produced a single record, including when every file
                    ' lacked the heading.
                    MsgBox("PDF rinkmenoje (-ose) nerasti žemės sklypų savininkų duomenys", MsgBoxStyle.Information, "Pranešimas")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' - aplanko visus pasirinktus objektus (brūkšniuotes, laužtes, blokus ir taškus)
    ''' - iš kiekvieno objekto xdata (programų pavadinimai ir jų reikšmės) sukuriamas daugiaeilis tekstas
    ''' - tekstas įkeliamas objekto viduryje arba jo įterpimo taške, jam priskiriamos objekto savybės
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_xdata_mtext", CommandFlags.UsePickSet)>
    Public Sub Xdata_mtext()
        ' The command does nothing unless zkada_galioja is True.
        If zkada_galioja Then
            Dim acDoc As Document = Core.Application.DocumentManager.MdiActiveDocument 'esamas dokumentas
            Dim ed = acDoc.Editor 'esamas redaktorius
            Dim db As Database = acDoc.Database 'esama duomenų bazė
            ' Accepts lightweight polylines, block references, points and hatches; with
            ' UsePickSet, objects selected before the command are taken as the selection.
            Dim typedValue_reiksmes = {
                New TypedValue(CInt(DxfCode.Operator), "<OR"),
                New TypedValue(CInt(DxfCode.Start), "LWpolyline"),
                New TypedValue(CInt(DxfCode.Start), "Insert"),
                New TypedValue(CInt(DxfCode.Start), "Point"),
                New TypedValue(CInt(DxfCode.Start), "Hatch"),
                New TypedValue(CInt(DxfCode.Operator), "OR>")
            }
            Dim filterlist_reiksmes As New SelectionFilter(typedValue_reiksmes)
            Dim options_reiksmes As New PromptSelectionOptions With {.MessageForAdding = vbLf & "Pasirink brūkšniuotes, laužtes, blokus ir taškus:"}
            Dim res_reiksmes = ed.GetSelection(options_reiksmes, filterlist_reiksmes)
            If res_reiksmes.Status = PromptStatus.OK Then
                Using acTrans As Transaction = db.TransactionManager.StartTransaction 'naujas tranzaction
                    Dim acBlkTbl As BlockTable = acTrans.GetObject(db.BlockTableId, OpenMode.ForRead)
                    ' Model space is opened for write because every new MText is appended there.
                    Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    Dim selectionSet As SelectionSet = res_reiksmes.Value
                    For Each objektas As SelectedObject In selectionSet
                        If Not IsDBNull(objektas) Then 'tikrinama, ar objektas nėra NULL
                            Dim dbjektas As Entity = acTrans.GetObject(objektas.ObjectId, OpenMode.ForRead)
                            ' Objects with no XData are skipped.
                            Dim rbToGet As ResultBuffer = dbjektas.XData
                            If IsNothing(rbToGet) Then Continue For
                            ' Slot 0 only collects strings that come before the first application
                            ' name; it is never written to the text.
                            Dim xdata(0) As String
                            ' Each application name opens a new element and each ASCII string is
                            ' appended to the latest one with "=". Other XData types are ignored,
                            ' e.g. APP, "A", "B", APP2 gives {Nothing, "APP=A=B", "APP2"}.
                            For Each rb As TypedValue In rbToGet
                                Select Case rb.TypeCode
                                    Case = DxfCode.ExtendedDataAsciiString
                                        xdata(UBound(xdata)) &= "=" & rb.Value.ToString
                                    Case = DxfCode.ExtendedDataRegAppName
                                        ReDim Preserve xdata(UBound(xdata) + 1)
                                        xdata(UBound(xdata)) = rb.Value.ToString
                                End Select
                            Next
                            ' Fewer than two elements means no application name was found, so no
                            ' text is made.
                            If xdata.Length < 2 Then Continue For
                            Dim Mtext_nauj As New MText
                            ' The label copies the object's layer, colour, linetype and
                            ' lineweight, and its height is mast.
                            Mtext_nauj.Layer = dbjektas.Layer
                            Mtext_nauj.Color = dbjektas.Color
                            Mtext_nauj.Linetype = dbjektas.Linetype
                            Mtext_nauj.LineWeight = dbjektas.LineWeight
                            Mtext_nauj.TextHeight = mast
                            ' Elements are joined with the MText paragraph code \P, one line per
                            ' application, e.g. "APP=A=B\PAPP2".
                            For ndrr = 1 To UBound(xdata)
                                If ndrr = 1 Then
                                    Mtext_nauj.Contents = xdata(ndrr)
                                Else
                                    Mtext_nauj.Contents &= "\P" & xdata(ndrr)
                                End If
                            Next
                            ' Placement depends on the runtime class; a lightweight polyline
                            ' reports AcDbPolyline.
                            Select Case dbjektas.GetRXClass.Name
                                Case "AcDbHatch"
                                    Dim objbr As Hatch = dbjektas
                                    Dim bound = objbr.Bounds
                                    Dim range As Extents3d = bound
                                    ' The centre of the bounding box is MaxPoint plus half the
                                    ' vector to MinPoint, e.g. min (0,0) and max (10,4) give
                                    ' (5,2).
                                    Dim cent As Point3d = range.MaxPoint.Add((range.MaxPoint.GetVectorTo(range.MinPoint)).DivideBy(2))
                                    Mtext_nauj.Location = cent
                                    objbr.Dispose()
                                Case "AcDbPolyline" 'polilinijos plotui pildyti
                                    Dim objbr As Polyline = dbjektas
                                    Dim cent As Point3d
                                    If objbr.Closed Then 'pirmai pabandoma rast sklypo vidurio tašką
                                        Dim bound = objbr.Bounds
                                        Dim range As Extents3d = bound
                                        cent = range.MaxPoint.Add((range.MaxPoint.GetVectorTo(range.MinPoint)).DivideBy(2))
                                        ' If the box centre is outside the closed polyline, the
                                        ' point moves to the nearest point on the outline, then
                                        ' one drawing unit further in the same direction. For
                                        ' example, centre (5,5) with nearest point (5,3) becomes
                                        ' (5,2).
                                        If Not IsPointInClosedPolyline(objbr, cent) Then
                                            Dim closestPt As Point3d = objbr.GetClosestPointTo(cent, False)
                                            Dim normalVec As Vector3d = cent.GetVectorTo(closestPt)
                                            cent = closestPt.Add(normalVec.DivideBy(normalVec.Length))
                                        End If
                                    Else
                                        ' An open polyline is labelled at the point half its
                                        ' length along the curve.
                                        Dim mid_dist = objbr.Length / 2
                                        cent = objbr.GetPointAtDist(mid_dist)
                                    End If
                                    Mtext_nauj.Location = cent
                                    objbr.Dispose()
                                Case "AcDbBlockReference"
                                    Dim objbr As BlockReference = dbjektas
                                    ' Block references and points are labelled at their insertion
                                    ' point.
                                    Mtext_nauj.Location = objbr.Position
                                    objbr.Dispose()
                                Case "AcDbPoint"
                                    Dim objbr As DBPoint = dbjektas
                                    Mtext_nauj.Location = objbr.Position
                                    objbr.Dispose()
                            End Select
                            ' The MText must be both appended and registered with the transaction
                            ' for the commit to keep it.
                            acBlkTblRec.AppendEntity(Mtext_nauj)
                            acTrans.AddNewlyCreatedDBObject(Mtext_nauj, True)
                        End If
                    Next
                    acTrans.Commit()
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks once for an identifier text, then inserts the block from setting 10 with attribute IND
    ''' at each picked point until the point prompt ends. Every block in one run gets the same text.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_padalinimo_identifikatorius", CommandFlags.Modal)> _
    Public Sub Padalinimo_identifikatorius() 'simbolio ižymėjimas ir įvedimas 
        If zkada_galioja Then
            Bloku_Nust_pagalDB()
            ' Settings with ID 5 are loaded before mast is used as the block scale.
            Braizymo_Nust_pagalDB(5) 'nuskaitomi branduolio braižymo nustatymai
            Dim Pt1 As Point3d
            Dim acDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim ed = acDoc.Editor

            Dim prSK As New PromptStringOptions(vbLf & "Įvesk padalinimo identifikatoriaus reikšmę (B, 1, 2, ...):")
            ' Spaces are not allowed, so a space ends the input like Enter; plain Enter accepts
            ' the default "1".
            prSK.AllowSpaces = False
            prSK.DefaultValue = "1"
            Dim prSKRez = acDoc.Editor.GetString(prSK)

            If prSKRez.Status = PromptStatus.OK Then
                Dim bl = ZKadaDB.nustatymai.FindByID(10).Block_name
                Dim Pt1Pr = New PromptPointOptions(vbLf & "Rodyk padalinimo identifikatoriaus vietą:") 'objekto centro koordinatės
                ' AllowNone lets Enter return status None, which like Esc ends the loop without an
                ' error.
                Pt1Pr.AllowNone = True
                Dim Pt1Rez = ed.GetPoint(Pt1Pr)
                Do Until Pt1Rez.Status <> PromptStatus.OK
                    Pt1 = Pt1Rez.Value
                    insert_blkref(bl, "IND", prSKRez.StringResult, Pt1, mast, Nothing, True)
                    Pt1Rez = ed.GetPoint(Pt1Pr)
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the partition identifier command, but loads settings 3 and offers "S1"
    ''' as default; it inserts the same block from setting 10.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_servituto_identifikatorius", CommandFlags.Modal)> _
    Public Sub Servituto_identifikatorius() 'simbolio ižymėjimas ir įvedimas 
        If zkada_galioja Then
            Bloku_Nust_pagalDB()
            Braizymo_Nust_pagalDB(3) 'nuskaitomi branduolio braižymo nustatymai
            Dim Pt1 As Point3d
            Dim acDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim ed = acDoc.Editor

            Dim prSK As New PromptStringOptions(vbLf & "Įvesk servituto identifikatoriaus reikšmę (S1, S2, ...):")
            prSK.AllowSpaces = False
            prSK.DefaultValue = "S1"
            Dim prSKRez = acDoc.Editor.GetString(prSK)

            If prSKRez.Status = PromptStatus.OK Then
                Dim bl = ZKadaDB.nustatymai.FindByID(10).Block_name
                Dim Pt1Pr = New PromptPointOptions(vbLf & "Rodyk servituto identifikatoriaus vietą:") 'objekto centro koordinatės
                Pt1Pr.AllowNone = True
                Dim Pt1Rez = ed.GetPoint(Pt1Pr)
                ' Each picked point inserts one block with the same IND text until Enter or Esc.
                Do Until Pt1Rez.Status <> PromptStatus.OK
                    Pt1 = Pt1Rez.Value
                    insert_blkref(bl, "IND", prSKRez.StringResult, Pt1, mast, Nothing, True)
                    Pt1Rez = ed.GetPoint(Pt1Pr)
                Loop
            End If
        End If
    End Sub

End Class
