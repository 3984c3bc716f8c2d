' A dialog for editing the attribute values stored on one drawing entity; the caller sets the
' three shared fields before showing it. On load it first builds one label-and-editor row per
' field definition, then fills those editors from the Xrecords under the entity's ESRI_ATTRIBUTES
' extension dictionary, so the controls must exist before reading starts. Each field's controls
' sit in parallel arrays at its position in the field list, and loading, reading and saving all
' walk that list in the same order to find them. OK writes each field back as an Xrecord, storing
' classifier codes rather than the texts shown. For the annotation field it also updates or
' creates a linked text in the drawing.
Option Explicit On

Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry

Public Class ZPDRIS_duomenys

    ''' <summary>
    ''' Field definitions in display order; a field's position fixes its panel row and its index in
    ''' the control arrays, so this must be set before the form loads and left unchanged until it
    ''' closes.
    ''' </summary>
    Public Shared ZPDRIS_EO_AtributiniaiLaukai() As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow
    ''' <summary>
    ''' Entity whose attributes are edited; both reading and saving open it with openErased set to
    ''' True.
    ''' </summary>
    Public Shared ZPDRIS_EO_ObjectID As ObjectId
    ''' <summary>
    ''' Name of the one field whose saved value is also shown as a DBText annotation next to the
    ''' entity.
    ''' </summary>
    Public Shared ZPDRIS_EO_AnotacijosLaukas As String

    ''' <summary>
    ''' Slot i-1 belongs to the i-th field: every field gets a label, and at most one of D, DG or
    ''' DGV holds its editor while the others stay Nothing. Each array has fourteen slots (0 to 13).
    ''' </summary>
    Private L(13) As Label
    Private D(13) As TextBox
    Private DG(13) As ComboBox
    Private DGV(13) As DataGridView

    ''' <summary>
    ''' The values are written to the drawing before the form closes, so the caller sees the saved
    ''' data once ShowDialog returns OK.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        IssaugokDuomenis()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Building must come first, because reading only fills controls that already exist in the
    ''' arrays.
    ''' </summary>
    Private Sub ZPDRIS_duomenys_Load(sender As Object, e As EventArgs) Handles Me.Load
        SutvarkykFormaNaujiemsDuomenims()
        NuskaitykEsamusDuomenis()
    End Sub

    ''' <summary>
    ''' Turns one editor's content into the string to store. Combo and grid entries are shown by
    ''' their Reiksme text but saved as their Kodas. For example, a grid with rows whose texts map
    ''' to codes 3 and 7 returns "3; 7".
    ''' </summary>
    Private Function GautiControlDuomenis(ByVal control As Control, ByVal GalimosLaukoReiksmes() As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow) As String

        Dim GrazintiReiksme As String = ""

        ' Selection is by the exact runtime type name, so any other control type returns an empty
        ' string.
        Select Case control.GetType.Name
            Case "TextBox"
                GrazintiReiksme = control.Text
            Case "ComboBox"
                Dim cb As ComboBox = control
                ' Typed text that matches no classifier text returns an empty string, and the save
                ' step then deletes the field instead of storing the text.
                If GalimosLaukoReiksmes.Length > 0 Then
                    For n = 0 To UBound(GalimosLaukoReiksmes)
                        If GalimosLaukoReiksmes(n).Reiksme = cb.Text Then
                            GrazintiReiksme = GalimosLaukoReiksmes(n).Kodas
                            Exit For
                        End If
                    Next
                Else
                    ' Without classifier rows the visible text is stored as is, as with the fixed
                    ' SAVININKAS list or free typing.
                    GrazintiReiksme = cb.Text
                End If
            Case "DataGridView"
                Dim dgv As DataGridView = control
                ' The grid's blank new-entry row and cells that match no classifier text add
                ' nothing. Matches are joined with "; ", which is the separator the read step
                ' splits on.
                For Each r As DataGridViewRow In dgv.Rows
                    For n = 0 To UBound(GalimosLaukoReiksmes)
                        If GalimosLaukoReiksmes(n).Reiksme = r.Cells(0).Value Then
                            If GrazintiReiksme.Length = 0 Then
                                GrazintiReiksme = GalimosLaukoReiksmes(n).Kodas
                            Else
                                GrazintiReiksme = GrazintiReiksme & "; " & GalimosLaukoReiksmes(n).Kodas
                            End If
                            Exit For
                        End If
                    Next
                Next
        End Select

        Return GrazintiReiksme

    End Function

    ''' <summary>
    ''' Writes every field of the active document's entity in one transaction. An empty value
    ''' removes the field's Xrecord, and a non-empty one creates or overwrites it with the field's
    ''' Tipo_ID as the type code.
    ''' </summary>
    Private Sub IssaugokDuomenis()

        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database

        Using tr As Transaction = db.TransactionManager.StartTransaction
            Dim acEnt As Entity = tr.GetObject(ZPDRIS_EO_ObjectID, OpenMode.ForRead, True)
            Dim acDBDict As DBDictionary = XrecordValdymas.OpenEntityAttributeDictionary(db, acEnt, tr, OpenMode.ForWrite)

            Dim i = 0
            For Each AL As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow In ZPDRIS_EO_AtributiniaiLaukai

                i = i + 1

                ' Classifier rows for this field; an empty array means free or fixed-list input,
                ' which GautiControlDuomenis stores unchanged.
                Dim cdkl() As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow = AL.GetZPDRIS_klasifikatoriaiRows
                Dim reiksme As String = ""

                ' Only one of the three slots is set for a field, so at most one of these calls
                ' supplies the value. A field whose slots are all empty yields "".
                If Not IsNothing(D(i - 1)) Then
                    reiksme = GautiControlDuomenis(D(i - 1), cdkl)
                End If
                If Not IsNothing(DG(i - 1)) Then
                    reiksme = GautiControlDuomenis(DG(i - 1), cdkl)
                End If
                If Not IsNothing(DGV(i - 1)) Then
                    reiksme = GautiControlDuomenis(DGV(i - 1), cdkl)
                End If

                ' Clearing a field deletes its record rather than storing an empty value, which
                ' matches the read step skipping empty values.
                If acDBDict.Contains(AL.Pavadinimas) And reiksme.Length = 0 Then
                    acDBDict.Remove(AL.Pavadinimas)
                End If

                If reiksme.Length > 0 Then

                    Dim xRec As Xrecord

                    ' GetAt throws when the name is not in the dictionary, so the Catch branch is
                    ' the path that creates and registers a new Xrecord for a field saved for the
                    ' first time.
                    Try
                        xRec = tr.GetObject(acDBDict.GetAt(AL.Pavadinimas), OpenMode.ForWrite)
                        xRec.Data = New ResultBuffer(New TypedValue(AL.Tipo_ID, reiksme))
                    Catch
                        xRec = New Xrecord()
                        xRec.Data = New ResultBuffer(New TypedValue(AL.Tipo_ID, reiksme))
                        acDBDict.SetAt(AL.Pavadinimas, xRec)
                        tr.AddNewlyCreatedDBObject(xRec, True)
                    End Try

                    ' The annotation link needs a UID on the entity. One is generated the first
                    ' time and saved, then reused on later saves.
                    If AL.Pavadinimas = ZPDRIS_EO_AnotacijosLaukas Then         'jeigu tai buvo anotacijų laukas

                        Dim UIDstr As String = XrecordValdymas.Read_ZANR_UID(tr, acEnt)
                        If UIDstr.Length = 0 Then
                            UIDstr = Guid.NewGuid.ToString("N")
                            XrecordValdymas.Save_ZANR_UID(tr, acEnt, UIDstr)
                        End If

                        'randam anotacijų tekstus su tuo pačiu Zanr_UID ir atnaujinam juos turiniu

                        Dim arRastas As Boolean = False

                        Dim lay As String = acEnt.Layer

                        ' Candidate annotations are DBText entities on the entity's layer that use
                        ' the ZPDRIS_NR style. The UID comparison below then picks the ones linked
                        ' to this entity.
                        Dim acTypValAr1(4) As TypedValue
                        acTypValAr1.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
                        acTypValAr1.SetValue(New TypedValue(DxfCode.LayerName, lay), 1)
                        acTypValAr1.SetValue(New TypedValue(DxfCode.Start, "Text"), 2)
                        acTypValAr1.SetValue(New TypedValue(DxfCode.TextStyleName, "ZPDRIS_NR"), 3)
                        acTypValAr1.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 4)
                        Dim SF As New SelectionFilter(acTypValAr1)

                        ' SelectAll scans the whole drawing. Any non-OK status, such as nothing
                        ' found, leaves arRastas False, so a new annotation is created.
                        Dim PSR As PromptSelectionResult = ed.SelectAll(SF)
                        If PSR.Status = PromptStatus.OK Then
                            For Each acSSObj As SelectedObject In PSR.Value
                                Dim dbTN As DBText = tr.GetObject(acSSObj.ObjectId, OpenMode.ForRead)
                                Dim recId As String = XrecordValdymas.Read_ZANR_UID(tr, dbTN)
                                ' Every text carrying this UID is updated, not only the first one.
                                ' Texts without a UID are passed over.
                                If recId.Length <> 0 AndAlso recId = UIDstr Then
                                    dbTN.UpgradeOpen()
                                    dbTN.TextString = reiksme
                                    arRastas = True
                                End If
                            Next
                        End If

                        ' A new annotation is created only when no existing text carries the
                        ' entity's UID.
                        If Not arRastas Then            'jei dar nebuvo sukurta anotacija su tokiu UID -> susikuriam

                            Dim acBlkTblRcd As BlockTableRecord

                            acBlkTblRcd = tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite)

                            ' tikrinam ar yra tinkamas tekstinis stilius
                            Dim ts As TextStyleTable = tr.GetObject(db.TextStyleTableId, OpenMode.ForRead)

                            ' The style is created once per drawing. TextSize 0 leaves it without
                            ' a fixed height, so the height set on each text applies.
                            If Not ts.Has("ZPDRIS_NR") Then
                                ' Pridedam nauja TextStyle
                                Dim ta As New TextStyleTableRecord
                                ta.Name = "ZPDRIS_NR"
                                ta.TextSize = 0

                                ' The Times TrueType file from the system fonts folder is used
                                ' only if it exists; otherwise the style keeps its default font.
                                Dim FntFl = Environment.GetFolderPath(Environment.SpecialFolder.Fonts) & "\times.ttf"
                                If My.Computer.FileSystem.FileExists(FntFl) Then
                                    ta.FileName = FntFl
                                End If

                                ts.UpgradeOpen()
                                ts.Add(ta)
                                tr.AddNewlyCreatedDBObject(ta, True)
                            End If

                            ' Sukuriam DBText objektą objekto atlase
                            Dim acTxt As New DBText()
                            acTxt.SetDatabaseDefaults()
                            ' Adding half of the max-to-min vector to the max corner gives the
                            ' extents' centre. For example, with max (10,10,0) and min (0,0,0), vd
                            ' is (-5,-5,0) and the text starts at (5,5,0).
                            Dim acExt As Extents3d = acEnt.GeometricExtents
                            Dim vd As Vector3d = acExt.MaxPoint.GetVectorTo(acExt.MinPoint)
                            vd = vd.DivideBy(2)
                            Dim srcPt As Point3d = acExt.MaxPoint.Add(vd)
                            acTxt.Position = srcPt

                            acTxt.TextString = reiksme

                            acBlkTblRcd.AppendEntity(acTxt)

                            ' The height scales with MyCommands.mast. For example, a value of 0.5
                            ' gives a height of 2.
                            acTxt.Height = MyCommands.mast * 4

                            acTxt.Layer = lay
                            acTxt.Linetype = "ByLayer"
                            acTxt.ColorIndex = acEnt.ColorIndex
                            acTxt.LineWeight = LineWeight.ByLayer

                            acTxt.Rotation = 0
                            acTxt.Justify = AttachmentPoint.BaseLeft

                            ' The style is looked up by name after the possible Add, so a style
                            ' created earlier in this same transaction is found.
                            acTxt.TextStyleId = ts.Item("ZPDRIS_NR")

                            tr.AddNewlyCreatedDBObject(acTxt, True)
                            ' The UID is saved only after the text is in the database and the
                            ' transaction, which ties it to the entity for later saves.
                            XrecordValdymas.Save_ZANR_UID(tr, acTxt, UIDstr)

                        End If

                    End If

                End If

            Next

            ' Nothing reaches the drawing unless the whole loop finishes, because an exception
            ' skips this commit.
            tr.Commit()
        End Using

    End Sub

    ''' <summary>
    ''' Fills the built controls from the entity's ESRI_ATTRIBUTES Xrecords. Only the first typed
    ''' value of each record is read, and it is matched to a field by dictionary key.
    ''' </summary>
    Private Sub NuskaitykEsamusDuomenis()

        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor

        Using tr As Transaction = doc.Database.TransactionManager.StartTransaction
            Dim acEnt As Entity = tr.GetObject(ZPDRIS_EO_ObjectID, OpenMode.ForRead, True)
            Dim dicId As ObjectId = acEnt.ExtensionDictionary
            If Not dicId.IsNull AndAlso Not dicId.IsErased Then

                Dim acDbDic As DBDictionary = TryCast(tr.GetObject(dicId, OpenMode.ForRead), DBDictionary)

                If acDbDic IsNot Nothing AndAlso acDbDic.Contains("ESRI_ATTRIBUTES") Then

                    Dim esriDicId As ObjectId = acDbDic.GetAt("ESRI_ATTRIBUTES")
                    If Not esriDicId.IsNull AndAlso Not esriDicId.IsErased Then

                        Dim esriDic As DBDictionary = TryCast(tr.GetObject(esriDicId, OpenMode.ForRead), DBDictionary)
                        If esriDic IsNot Nothing Then

                            ' Each stored entry is matched to at most one field. Entries whose key
                            ' matches no field name are ignored.
                            For Each de As DBDictionaryEntry In esriDic

                                Dim oId As ObjectId = de.Value
                                Dim xRec As Xrecord = TryCast(tr.GetObject(oId, OpenMode.ForRead), Xrecord)
                                If xRec Is Nothing OrElse xRec.Data Is Nothing Then

                                Else

                                    Dim rb As IEnumerator = xRec.Data.GetEnumerator
                                    rb.MoveNext()
                                    Dim TV As TypedValue = rb.Current
                                    ' Missing or empty stored values are skipped.
                                    If TV.Value IsNot Nothing AndAlso TV.Value.ToString.Length > 0 Then

                                        Dim i = 0

                                        ' The counter i tracks the matching field's position,
                                        ' which selects the control slot built for it.
                                        For Each AL As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow In ZPDRIS_EO_AtributiniaiLaukai

                                            i = i + 1

                                            If de.m_key = AL.Pavadinimas Then


                                                Dim reiksme As String = TV.Value.ToString
                                                Dim cdkl() As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow = AL.GetZPDRIS_klasifikatoriaiRows

                                                If cdkl.Length > 0 Then         'bendru atveju turi klasifikatoriu

                                                    ' Multi-valued fields fill grid rows, and
                                                    ' single-valued fields select a combo entry by code.
                                                    If AL.Kelios_reiksmes Then      'jei laukas gali tures kelias reiksmes (skiriamas kabliat.)

                                                        If IsNothing(DGV(i - 1)) Then
                                                            'Nera DataGrid objekto
                                                        Else
                                                            'Kiekviename DGV rows sukeliam pagal klasifikatoriu

                                                            Dim vals() As String = funkcijos.txt_arr(reiksme, "; ")

                                                            ' The stored "3; 7" style string is split back into
                                                            ' codes, and one grid row is added per code.
                                                            For Each v As String In vals
                                                                DGV(i - 1).Rows.Add()
                                                                ' Count - 2 points at the row just added, because
                                                                ' the grid keeps its blank new-entry row last.
                                                                Dim lastRow As Short = DGV(i - 1).Rows.Count - 2
                                                                For r = 0 To UBound(cdkl)
                                                                    ' A code with no classifier match leaves its added
                                                                    ' row blank.
                                                                    If cdkl(r).Kodas = v Then
                                                                        DGV(i - 1).Item(0, lastRow).Value = cdkl(r).Reiksme
                                                                        Exit For
                                                                    End If
                                                                Next
                                                            Next

                                                        End If

                                                    Else

                                                        ' The matching position r is used directly as the
                                                        ' combo index. This relies on the combo being bound
                                                        ' to this field's classifier rows in the same order.
                                                        For r = 0 To UBound(cdkl)
                                                            If cdkl(r).Kodas = reiksme Then

                                                                If IsNothing(DG(i - 1)) Then
                                                                    'Nera ComboBox objekto
                                                                Else
                                                                    DG(i - 1).SelectedIndex = -1
                                                                    DG(i - 1).SelectedIndex = r
                                                                End If

                                                                Exit For
                                                            End If
                                                        Next

                                                    End If

                                                Else                            'pagal nutylėjimą atiduodam atgal kodą (pvz klaidingai suvestas rajonas kaip skaičius)

                                                    ' Without a classifier the stored text is put back
                                                    ' as is into whichever combo or text box exists.
                                                    If IsNothing(DG(i - 1)) Then
                                                        'Nera ComboBox objekto
                                                    Else
                                                        DG(i - 1).Text = reiksme
                                                    End If

                                                    If IsNothing(D(i - 1)) Then
                                                        'Nera TextBox objekto
                                                    Else
                                                        D(i - 1).Text = reiksme
                                                    End If

                                                End If
                                                ' Stops at the first field with this name, so
                                                ' duplicate names fill only the first one.
                                                Exit For

                                            End If

                                        Next

                                    End If

                                End If

                            Next

                        End If
                    End If
                End If
            End If

            ' Nothing is modified here; committing only ends the read transaction.
            tr.Commit()

        End Using

    End Sub

    ''' <summary>
    ''' Adds one 28-pixel panel row per field definition, with the label in column 0 and the editor
    ''' in column 1 at row i (starting at 1). The editor type is chosen from the classifier rows,
    ''' Kelios_reiksmes and the field name.
    ''' </summary>
    Private Sub SutvarkykFormaNaujiemsDuomenims()

        Dim i = 0

        Dim kladkl() As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow = Nothing

        For Each AL As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow In ZPDRIS_EO_AtributiniaiLaukai

            DuomenuPanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 28))
            DuomenuPanel.RowCount += 1

            'ir sukuriam nauja
            i = i + 1
            L(i - 1) = New Label
            L(i - 1).Name = "L" & i.ToString
            L(i - 1).Anchor = AnchorStyles.Top + AnchorStyles.Left + AnchorStyles.Right
            L(i - 1).Text = AL.Pavadinimas
            L(i - 1).TextAlign = ContentAlignment.MiddleCenter

            ' The asterisk marks fields that accept several values, and the pink background marks
            ' required ones.
            If AL.Kelios_reiksmes Then
                L(i - 1).Text = AL.Pavadinimas & "*"
            End If

            If AL.Privalomas Then
                L(i - 1).BackColor = System.Drawing.Color.Pink
            End If

            ToolTip1.SetToolTip(L(i - 1), AL.Aprasymas)
            DuomenuPanel.Controls.Add(L(i - 1), 0, i)

            kladkl = AL.GetZPDRIS_klasifikatoriaiRows
            If kladkl.Length > 0 Then

                ' A multi-valued classifier field gets a one-column grid whose combo cells list
                ' the classifier texts. Its row switches to auto size so the grid can grow.
                If AL.Kelios_reiksmes Then  'turim kelias galimas reikšmes atnaujinimui /turim DataGrid (tik vieno stulpelio!)

                    DuomenuPanel.RowStyles(i).SizeType = SizeType.AutoSize

                    DGV(i - 1) = New DataGridView
                    DGV(i - 1).Name = "DGV" & i.ToString
                    DGV(i - 1).Anchor = AnchorStyles.Top + AnchorStyles.Bottom + AnchorStyles.Left + AnchorStyles.Right
                    DGV(i - 1).AutoSize = True

                    DGV(i - 1).RowHeadersVisible = True
                    DGV(i - 1).ColumnHeadersVisible = False
                    DGV(i - 1).MultiSelect = False

                    DGV(i - 1).SelectionMode = DataGridViewSelectionMode.FullRowSelect

                    Dim cbcol As New DataGridViewComboBoxColumn
                    cbcol.Name = "Reiksme"
                    cbcol.HeaderText = "Galimos reikšmės"
                    cbcol.Frozen = False
                    cbcol.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                    cbcol.DataSource = kladkl
                    cbcol.DisplayMember = "Reiksme"
                    DGV(i - 1).Columns.Add(cbcol)

                    DuomenuPanel.Controls.Add(DGV(i - 1), 1, i)

                Else

                    ' DropDown style also allows typed text, which is saved only if it equals a
                    ' classifier text.
                    DG(i - 1) = New ComboBox
                    DG(i - 1).Name = "DG" & i.ToString
                    DG(i - 1).Anchor = AnchorStyles.Top + AnchorStyles.Left + AnchorStyles.Right
                    DG(i - 1).DataSource = kladkl
                    DG(i - 1).DisplayMember = "Reiksme"     'rodo kaip Tekstas, bet grąžina kaip Kodas
                    DuomenuPanel.Controls.Add(DG(i - 1), 1, i)

                    DG(i - 1).DropDownStyle = ComboBoxStyle.DropDown
                    ' Starting with no selection prevents binding from preselecting the first
                    ' classifier entry.
                    DG(i - 1).SelectedIndex = -1

                End If

            Else

                ' SAVININKAS has no classifier rows but gets a fixed five-item list, and its
                ' chosen text is saved as is.
                If AL.Pavadinimas = "SAVININKAS" Then

                    DG(i - 1) = New ComboBox
                    DG(i - 1).Name = "DG" & i.ToString
                    DG(i - 1).Anchor = AnchorStyles.Top + AnchorStyles.Left + AnchorStyles.Right
                    DG(i - 1).Items.Add("Fizinis asmuo")
                    DG(i - 1).Items.Add("Fiziniai asmenys")
                    DG(i - 1).Items.Add("Juridinis asmuo")
                    DG(i - 1).Items.Add("Juridiniai asmenys")
                    DG(i - 1).Items.Add("Lietuvos Respublika")
                    DuomenuPanel.Controls.Add(DG(i - 1), 1, i)

                    DG(i - 1).DropDownStyle = ComboBoxStyle.DropDown
                    DG(i - 1).SelectedIndex = -1

                Else

                    D(i - 1) = New TextBox
                    D(i - 1).Name = "D" & i.ToString
                    D(i - 1).Anchor = AnchorStyles.Top + AnchorStyles.Left + AnchorStyles.Right

                    ' Length limits apply only to type codes 1 and 70, and only when Ilgis is set;
                    ' other types allow any length.
                    Select Case AL.Tipo_ID
                        Case 1  'Text
                            If Not AL.IsIlgisNull Then
                                D(i - 1).MaxLength = AL.Ilgis
                            End If
                        Case 70 'Int16
                            If Not AL.IsIlgisNull Then
                                D(i - 1).MaxLength = AL.Ilgis
                            End If
                    End Select

                    ' Only free-text boxes get the context menu, which is why its handlers cast
                    ' the source control to TextBox.
                    D(i - 1).ContextMenuStrip = Me.ContextMenuStrip1

                    DuomenuPanel.Controls.Add(D(i - 1), 1, i)

                End If

            End If


        Next

    End Sub

    ''' <summary>
    ''' Passes the text box the menu was opened on, together with this form, to the
    ''' AcadObjektuValdymas helper.
    ''' </summary>
    Private Sub IšTEXTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IšTEXTToolStripMenuItem.Click
        Dim t As Control = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, TextBox)
        AcadObjektuValdymas.isTXT(t, Me)
        Dim Tbox As TextBox = CType(t, TextBox)
    End Sub

    ''' <summary>
    ''' Same pattern as above, but calls the helper's isATTRIB routine.
    ''' </summary>
    Private Sub IšATTRIBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IšATTRIBToolStripMenuItem.Click
        Dim t As Control = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, TextBox)
        AcadObjektuValdymas.isATTRIB(t, Me)
        Dim Tbox As TextBox = CType(t, TextBox)
    End Sub

End Class
