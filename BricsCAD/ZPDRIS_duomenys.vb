' Edits the attribute values of one drawing entity in a dialog whose rows are built from a list of
' field definitions. The caller sets the three shared fields first. On load the form creates one
' label and one input control per field, then fills the controls from Xrecords stored in the
' entity's extension dictionary. Pressing OK turns each control back into a string and stores it
' as an Xrecord keyed by field name, or removes the key when the value is empty; for the
' annotation field it also updates or creates TEXT labels linked to the entity by a shared UID.
' Control arrays are indexed by field position, so building, reading and saving must walk the
' field list in the same order.
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Bricscad
Imports Bricscad.EditorInput
Imports Bricscad.ApplicationServices

Public Class ZPDRIS_duomenys

    ''' <summary>
    ''' Field definitions in display order; the field at position k is served by slot k of the
    ''' control arrays. Must be set before the form is shown, because Load reads it.
    ''' </summary>
    Public Shared ZPDRIS_EO_AtributiniaiLaukai As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow()
    ''' <summary>
    ''' The entity being edited; both reading and saving open it with openErased set to True.
    ''' </summary>
    Public Shared ZPDRIS_EO_ObjectID As ObjectId
    ''' <summary>
    ''' Name of the field whose value is also written as annotation text in the drawing.
    ''' </summary>
    Public Shared ZPDRIS_EO_AnotacijosLaukas As String

    ''' <summary>
    ''' Each array has fourteen slots (indices 0 to 13). For a given field index,
    ''' SutvarkykFormaNaujiemsDuomenims fills exactly one of D, DG and DGV and leaves the other two
    ''' Nothing; reading and saving use this to tell which kind of control holds the field.
    ''' </summary>
    Private L(13) As Label
    Private D(13) As TextBox
    Private DG(13) As ComboBox
    Private DGV(13) As DataGridView

    ''' <summary>
    ''' DialogResult is set before saving, and the form closes only after IssaugokDuomenis has
    ''' committed its transaction.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        IssaugokDuomenis()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The controls must exist before stored values can be loaded into them, hence this order.
    ''' </summary>
    Private Sub ZPDRIS_duomenys_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SutvarkykFormaNaujiemsDuomenims()
        NuskaitykEsamusDuomenis()
    End Sub

    ''' <summary>
    ''' Turns one control into the string that is stored, dispatching on the runtime type name.
    ''' Classifier fields are stored as codes (Kodas) even though they are shown as values
    ''' (Reiksme).
    ''' </summary>
    Private Function GautiControlDuomenis(control As Control, GalimosLaukoReiksmes As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow()) As String

        Dim ControlType As String = control.GetType.Name
        Dim reiksme As String = ""
        Select Case ControlType
            Case Is = "TextBox"
                reiksme = control.Text

            Case Is = "ComboBox"
                Dim DG As ComboBox = control
                ' Classifier field: the shown text is translated to its code. Text that matches no
                ' Reiksme leaves the result empty, and saving then drops the field.
                If GalimosLaukoReiksmes.Length > 0 Then
                    For i = 0 To UBound(GalimosLaukoReiksmes)
                        If GalimosLaukoReiksmes(i).Reiksme = DG.Text Then
                            reiksme = GalimosLaukoReiksmes(i).Kodas
                            Exit Select
                        End If
                    Next
                Else
                    ' Combo with no classifier rows, such as SAVININKAS: the text is stored
                    ' exactly as typed.
                    reiksme = DG.Text
                End If

            ' Each grid row adds the code of the classifier whose Reiksme equals its first cell,
            ' with codes joined by "; ". For example, rows showing values whose codes are 01 and
            ' 02 give "01; 02", the format NuskaitykEsamusDuomenis splits when reading. A row that
            ' matches nothing adds nothing.
            Case Is = "DataGridView"
                Dim Lentele As DataGridView = control
                For Each row As DataGridViewRow In Lentele.Rows
                    For i = 0 To UBound(GalimosLaukoReiksmes)
                        If GalimosLaukoReiksmes(i).Reiksme = row.Cells(0).Value Then
                            If reiksme.Length = 0 Then
                                reiksme = GalimosLaukoReiksmes(i).Kodas
                                Exit For
                            Else
                                reiksme = reiksme & "; " & GalimosLaukoReiksmes(i).Kodas
                                Exit For
                            End If
                        End If
                    Next
                Next

        End Select
        Return reiksme
    End Function

    ''' <summary>
    ''' Writes every field back to the entity in one transaction, then, when the annotation field is
    ''' being saved, keeps its linked TEXT labels in step.
    ''' </summary>
    Private Sub IssaugokDuomenis()

        Dim doc As Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database

        Using trx As Transaction = db.TransactionManager.StartTransaction()

            Dim entity As Entity
            entity = trx.GetObject(ZPDRIS_EO_ObjectID, OpenMode.ForRead, True)

            ' Opens the writable attribute dictionary through XrecordValdymas, which holds one
            ' Xrecord per field name.
            Dim AttDict As DBDictionary = XrecordValdymas.OpenEntityAttributeDictionary(db, entity, trx, OpenMode.ForWrite)

            ' c tracks field position, so c - 1 selects the matching control slot.
            Dim c As Integer = 0
            For Each LAUKAS In ZPDRIS_EO_AtributiniaiLaukai
                c += 1

                Dim GalimosLaukoReiksmes As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow() = LAUKAS.GetZPDRIS_klasifikatoriaiRows

                Dim ReiksmeIsControl As String = ""

                ' Only one of the three slots is filled for a field, so at most one of these calls
                ' produces the value.
                If Not IsNothing(D(c - 1)) Then ReiksmeIsControl = GautiControlDuomenis(D(c - 1), GalimosLaukoReiksmes)
                If Not IsNothing(DG(c - 1)) Then ReiksmeIsControl = GautiControlDuomenis(DG(c - 1), GalimosLaukoReiksmes)
                If Not IsNothing(DGV(c - 1)) Then ReiksmeIsControl = GautiControlDuomenis(DGV(c - 1), GalimosLaukoReiksmes)

                ' An empty value deletes the stored key. If the key is absent and the value is
                ' empty, nothing is written.
                If AttDict.Contains(LAUKAS.Pavadinimas) And ReiksmeIsControl.Length = 0 Then
                    AttDict.Remove(LAUKAS.Pavadinimas)
                End If

                ' Tipo_ID is used as the DXF group code of the stored TypedValue, while the value
                ' itself is always the control's string.
                If ReiksmeIsControl.Length > 0 Then
                    Dim Xrec As Xrecord
                    Try
                        ' GetAt throws when the key is absent, so the Catch branch creates a new
                        ' Xrecord, adds it under the field name and registers it. Any other
                        ' failure here also lands in that branch.
                        Xrec = trx.GetObject(AttDict.GetAt(LAUKAS.Pavadinimas), OpenMode.ForWrite)
                        Xrec.Data = New ResultBuffer(New TypedValue(LAUKAS.Tipo_ID, ReiksmeIsControl))
                    Catch
                        Xrec = New Xrecord
                        Xrec.Data = New ResultBuffer(New TypedValue(LAUKAS.Tipo_ID, ReiksmeIsControl))
                        AttDict.SetAt(LAUKAS.Pavadinimas, Xrec)
                        trx.AddNewlyCreatedDBObject(Xrec, True)
                    End Try

                    'Jeigu tai anotacijos laukas tada pakeisti visu jai priklausanciu anotaciju laukus

                    If LAUKAS.Pavadinimas = ZPDRIS_EO_AnotacijosLaukas Then
                        ' Annotation sync runs only for a non-empty annotation value; clearing
                        ' that field removes its Xrecord but leaves existing texts unchanged. An
                        ' entity without a UID gets a new 32-hex-digit GUID ("N" format), which
                        ' links it to its texts.
                        Dim ZANR_UID As String = XrecordValdymas.Read_ZANR_UID(trx, entity)
                        If ZANR_UID.Length = 0 Then
                            ZANR_UID = Guid.NewGuid.ToString("N")     ' Random sugeneruotas UID
                            XrecordValdymas.Save_ZANR_UID(trx, entity, ZANR_UID)
                        End If

                        'Pakeisti esamo teksto turini
                        Dim IsChanged As Boolean = False        'Ar pakeite esamo teksto laukeli
                        ' The entity's layer name is used both in the selection filter and as the
                        ' layer of any new text.
                        Dim Label As String = entity.Layer

                        ' Filter: TEXT entities on the entity's layer AND with style ZPDRIS_NR.
                        ' SelectAll searches the whole drawing without prompting the user.
                        Dim setRbuf(4) As TypedValue
                        setRbuf.SetValue(New TypedValue(CInt(DxfCode.Operator), "<AND"), 0)
                        setRbuf.SetValue(New TypedValue(CInt(DxfCode.LayerName), Label), 1)
                        setRbuf.SetValue(New TypedValue(CInt(DxfCode.Start), "Text"), 2)
                        setRbuf.SetValue(New TypedValue(CInt(DxfCode.TextStyleName), "ZPDRIS_NR"), 3)
                        setRbuf.SetValue(New TypedValue(CInt(DxfCode.Operator), "AND>"), 4)


                        ' SelectionFilter sukuriamas naudojant TypedValue masyvą, aprašantį pasirinkimo filtravimo kriterijus
                        Dim selFilter As SelectionFilter = New SelectionFilter(setRbuf)
                        Dim selRes As PromptSelectionResult = ed.SelectAll(selFilter)

                        If selRes.Status = PromptStatus.OK Then
                            For Each objektas As SelectedObject In selRes.Value
                                Dim dbText As DBText = trx.GetObject(objektas.ObjectId, OpenMode.ForRead)

                                Dim UID As String = XrecordValdymas.Read_ZANR_UID(trx, dbText)
                                ' Only texts carrying the same UID are rewritten, and every such
                                ' text is updated, not just the first.
                                If UID.Length <> 0 Then
                                    If UID = ZANR_UID Then
                                        dbText.UpgradeOpen()
                                        dbText.TextString = ReiksmeIsControl
                                        IsChanged = True
                                    End If
                                End If
                            Next
                        End If

                        ' No linked text exists yet, so one is created in the current space and
                        ' tagged with the UID.
                        If Not IsChanged Then   'Nieko nepakeite nes nerasta txt/obj su to paties ZANR_UID
                            'ir sukurti pirma ir uzrasyti visus duomenis
                            Dim bt1 As BlockTableRecord = trx.GetObject(db.CurrentSpaceId, OpenMode.ForWrite)
                            Dim tsTable As TextStyleTable = trx.GetObject(db.TextStyleTableId, OpenMode.ForRead)


                            '''''    Sukuriamas tekstinis stilius #################
                            If Not tsTable.Has("ZPDRIS_NR") Then
                                Dim tsRecord As New TextStyleTableRecord
                                'Anotacijos sluoksnio tekstinio stiliaus nustatymai
                                tsRecord.Name = "ZPDRIS_NR"
                                tsRecord.TextSize = 0
                                'anotacijos teksto stilius
                                Dim txtStyleFont As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Fonts) & "\times.ttf"
                                If My.Computer.FileSystem.FileExists(txtStyleFont) Then tsRecord.FileName = (txtStyleFont)
                                tsTable.UpgradeOpen()
                                tsTable.Add(tsRecord)
                                trx.AddNewlyCreatedDBObject(tsRecord, True)
                            End If


                            Dim dbText1 As New DBText

                            dbText1.SetDatabaseDefaults()


                            ' The insertion point is the centre of the entity's extents, found as
                            ' max + (min - max) / 2. For example, min (0,0,0) and max (10,4,0)
                            ' give a vector (-10,-4,0), halved to (-5,-2,0), which places the text
                            ' at (5,2,0).
                            Dim ext As Extents3d = entity.GeometricExtents
                            Dim vrx As Vector3d = ext.MaxPoint.GetVectorTo(ext.MinPoint)
                            vrx = vrx.DivideBy(2)
                            Dim nrp As Point3d = ext.MaxPoint.Add(vrx)


                            dbText1.Position = nrp

                            dbText1.TextString = ReiksmeIsControl
                            bt1.AppendEntity(dbText1)
                            ' Height is four times MyCommands.mast.
                            dbText1.Height = MyCommands.mast * 4
                            dbText1.Layer = Label
                            dbText1.Linetype = "ByLayer"
                            dbText1.ColorIndex = entity.ColorIndex
                            dbText1.LineWeight = LineWeight.ByLayer
                            dbText1.Rotation = 0
                            dbText1.Justify = AttachmentPoint.BaseLeft

                            dbText1.TextStyleId = tsTable.Item("ZPDRIS_NR")

                            trx.AddNewlyCreatedDBObject(dbText1, True)

                            ' Tagging the new text with the UID lets the next save find and update
                            ' it instead of creating another one.
                            XrecordValdymas.Save_ZANR_UID(trx, dbText1, ZANR_UID)

                        End If

                    End If
                End If
            Next

            ' All dictionary and text changes are committed together; leaving the Using block
            ' without Commit aborts them.
            trx.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Fills the controls from the Xrecords in the entity's ESRI_ATTRIBUTES extension
    ''' sub-dictionary. Each entry is matched to a field by key, and codes are mapped back to
    ''' display values.
    ''' </summary>
    Private Sub NuskaitykEsamusDuomenis()
        Dim doc As Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor

        Using trx As Transaction = doc.Database.TransactionManager.StartTransaction()

            Dim entid As ObjectId = CType(trx.GetObject(ZPDRIS_EO_ObjectID, OpenMode.ForRead, True), Entity).ExtensionDictionary
            ' An entity without an extension dictionary, or without ESRI_ATTRIBUTES, leaves every
            ' control blank.
            If Not entid.IsNull AndAlso Not entid.IsErased Then

                Dim extDbDict As DBDictionary = TryCast(trx.GetObject(entid, OpenMode.ForRead), DBDictionary)

                If extDbDict IsNot Nothing AndAlso extDbDict.Contains("ESRI_ATTRIBUTES") Then
                    Dim esrid As ObjectId = extDbDict.GetAt("ESRI_ATTRIBUTES")

                    If Not esrid.IsNull AndAlso Not esrid.IsErased Then

                        Dim ZNRdict As DBDictionary = TryCast(trx.GetObject(esrid, OpenMode.ForRead), DBDictionary)

                        If ZNRdict IsNot Nothing Then

                            Using ZNRdictIter As DbDictionaryEnumerator = ZNRdict.GetEnumerator
                                While ZNRdictIter.MoveNext()
                                    Dim entry As DBDictionaryEntry = ZNRdictIter.Current

                                    Dim Xrec As Xrecord = TryCast(trx.GetObject(entry.Value, OpenMode.ForRead), Xrecord)
                                    If Xrec Is Nothing Then Continue While
                                    If Xrec.Data Is Nothing Then Continue While

                                    Dim ResBufIter As IEnumerator = Xrec.Data.GetEnumerator
                                    ' Only the first TypedValue is read, which matches the single
                                    ' value that saving writes.
                                    ResBufIter.MoveNext()
                                    Dim ResBuf As TypedValue = ResBufIter.Current
                                    ' Missing or empty stored values are skipped.
                                    If ResBuf.Value Is Nothing OrElse ResBuf.Value.ToString.Length = 0 Then Continue While


                                    Dim laukoReiksme As String = ResBuf.Value.ToString

                                    Dim c As Integer = 0
                                    ' Linear search for the field named by the key; keys with no
                                    ' matching field are ignored.
                                    For Each LAUKAS In ZPDRIS_EO_AtributiniaiLaukai
                                        c += 1

                                        If entry.m_key = LAUKAS.Pavadinimas Then
                                            Dim GalimosLaukoReiksmes As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow() = LAUKAS.GetZPDRIS_klasifikatoriaiRows

                                            If GalimosLaukoReiksmes.Length > 0 Then
                                                If LAUKAS.Kelios_reiksmes Then
                                                    ' Multi-valued field: the stored string is split on
                                                    ' "; " and each code becomes one grid row.
                                                    If IsNothing(DGV(c - 1)) Then Exit For

                                                    For Each reiksmeArray As String In funkcijos.txt_arr(laukoReiksme, "; ")
                                                        DGV(c - 1).Rows.Add()
                                                        ' The grid ends with its new-row placeholder, so the
                                                        ' row just added sits at Count - 2. For example, an
                                                        ' empty grid has 1 row, after Add it has 2, and erow
                                                        ' is 0. A code not found in the classifier leaves
                                                        ' that row's cell empty.
                                                        Dim erow As Int16 = DGV(c - 1).Rows.Count - 2
                                                        For i = 0 To UBound(GalimosLaukoReiksmes)
                                                            If GalimosLaukoReiksmes(i).Kodas = reiksmeArray Then
                                                                DGV(c - 1).Item(0, erow).Value = GalimosLaukoReiksmes(i).Reiksme
                                                                Exit For
                                                            End If
                                                        Next
                                                    Next

                                                    Exit For

                                                Else
                                                    ' Index i in the classifier array equals the combo
                                                    ' item index, because the combo is bound to the same
                                                    ' array.
                                                    For i = 0 To UBound(GalimosLaukoReiksmes)
                                                        If GalimosLaukoReiksmes(i).Kodas = laukoReiksme Then
                                                            If IsNothing(DG(c - 1)) Then Continue While
                                                            DG(c - 1).SelectedIndex = -1
                                                            DG(c - 1).SelectedIndex = i
                                                            Continue While
                                                        End If
                                                    Next
                                                End If
                                                ' A stored code missing from the classifier leaves
                                                ' the combo unselected.
                                                Exit For
                                            Else
                                                ' No classifier: the raw stored text goes into
                                                ' either the free combo (SAVININKAS) or the text
                                                ' box.
                                                If Not IsNothing(DG(c - 1)) Then DG(c - 1).Text = laukoReiksme

                                                If IsNothing(D(c - 1)) Then Exit For
                                                D(c - 1).Text = laukoReiksme
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End While
                            End Using

                        End If
                    End If
                End If
            End If

            ' The transaction only reads; Commit ends it.
            trx.Commit()
        End Using

    End Sub

    ''' <summary>
    ''' Builds one panel row per field, with the label in column 0 and the input control in column 1
    ''' at row c. Controls are stored at slot c - 1 of the matching array.
    ''' </summary>
    Private Sub SutvarkykFormaNaujiemsDuomenims()

        Dim c As Integer = 0
        Dim GalimosLaukoReiksmes As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow() = Nothing

        For Each LAUKAS In ZPDRIS_EO_AtributiniaiLaukai

            ' Each field adds a fixed 28-pixel row, and its controls are placed in panel row c,
            ' starting at 1.
            Me.DuomenuPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
            Me.DuomenuPanel.RowCount += 1

            c += 1

            L(c - 1) = New Label
            L(c - 1).Name = "L" & c.ToString()
            L(c - 1).Anchor = (AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top)
            L(c - 1).Text = LAUKAS.Pavadinimas
            L(c - 1).TextAlign = ContentAlignment.MiddleCenter
            ' A trailing asterisk marks multi-valued fields, and a pink background marks required
            ' ones.
            If LAUKAS.Kelios_reiksmes Then
                L(c - 1).Text = LAUKAS.Pavadinimas & "*"
            End If
            If LAUKAS.Privalomas Then
                L(c - 1).BackColor = Color.Pink
            End If
            ToolTip1.SetToolTip(L(c - 1), LAUKAS.Aprasymas)

            DuomenuPanel.Controls.Add(L(c - 1), 0, c)

            GalimosLaukoReiksmes = LAUKAS.GetZPDRIS_klasifikatoriaiRows

            If GalimosLaukoReiksmes.Length > 0 Then
                If LAUKAS.Kelios_reiksmes Then
                    ' The row is switched to auto-size so the grid can grow with its rows.
                    Me.DuomenuPanel.RowStyles(c).SizeType = SizeType.AutoSize

                    DGV(c - 1) = New DataGridView
                    DGV(c - 1).Name = "DGV" & c.ToString()
                    DGV(c - 1).Anchor = (AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right)
                    DGV(c - 1).AutoSize = True
                    DGV(c - 1).RowHeadersVisible = True
                    DGV(c - 1).ColumnHeadersVisible = False
                    DGV(c - 1).MultiSelect = False
                    DGV(c - 1).SelectionMode = DataGridViewSelectionMode.FullRowSelect

                    Dim DGVComboboxColumn As New DataGridViewComboBoxColumn
                    DGVComboboxColumn.Name = "Reiksme"
                    DGVComboboxColumn.HeaderText = "Galimos reikšmės"
                    DGVComboboxColumn.Frozen = False
                    DGVComboboxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill 'automatic to padidina
                    ' The column lists the classifier rows by Reiksme; saving maps the shown value
                    ' back to its Kodas.
                    DGVComboboxColumn.DataSource = GalimosLaukoReiksmes
                    DGVComboboxColumn.DisplayMember = "Reiksme"
                    DGV(c - 1).Columns.Add(DGVComboboxColumn)

                    DuomenuPanel.Controls.Add(DGV(c - 1), 1, c)
                Else
                    DG(c - 1) = New ComboBox
                    DG(c - 1).Name = "DG" & c.ToString()
                    DG(c - 1).Anchor = (AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top)
                    DG(c - 1).DataSource = GalimosLaukoReiksmes
                    DG(c - 1).DisplayMember = "Reiksme"

                    DuomenuPanel.Controls.Add(DG(c - 1), 1, c)

                    DG(c - 1).DropDownStyle = ComboBoxStyle.DropDown
                    ' Starts blank rather than on the first bound item, so an untouched field
                    ' saves as empty instead of storing the first code.
                    DG(c - 1).SelectedIndex = -1

                End If

            ElseIf LAUKAS.Pavadinimas = "SAVININKAS" Then
                ' Owner field: five fixed suggestions, with free typing allowed by DropDown; the
                ' text is saved as typed.
                DG(c - 1) = New ComboBox
                DG(c - 1).Name = "DG" & c.ToString()
                DG(c - 1).Anchor = (AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top)
                DG(c - 1).Items.Add("Fizinis asmuo")
                DG(c - 1).Items.Add("Fiziniai asmenys")
                DG(c - 1).Items.Add("Juridinis asmuo")
                DG(c - 1).Items.Add("Juridiniai asmenys")
                DG(c - 1).Items.Add("Lietuvos Respublika")
                DuomenuPanel.Controls.Add(DG(c - 1), 1, c)

                DG(c - 1).DropDownStyle = ComboBoxStyle.DropDown
                DG(c - 1).SelectedIndex = -1

            Else
                D(c - 1) = New TextBox
                D(c - 1).Name = "D" & c.ToString()
                D(c - 1).Anchor = (AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top)

                'Sudedam simbolių ribojimą
                Select Case LAUKAS.Tipo_ID
                    ' MaxLength comes from Ilgis only for type 1 and 70 fields when Ilgis is set;
                    ' other fields have no limit here.
                    Case 1  'simbolių eilutės tipas
                        If Not LAUKAS.IsIlgisNull Then D(c - 1).MaxLength = LAUKAS.Ilgis
                    Case 70  'sveikas skaičius
                        If Not LAUKAS.IsIlgisNull Then D(c - 1).MaxLength = LAUKAS.Ilgis
                End Select

                ' Only text boxes receive ContextMenuStrip1, which lets their content be filled
                ' from drawing objects.
                D(c - 1).ContextMenuStrip = Me.ContextMenuStrip1

                DuomenuPanel.Controls.Add(D(c - 1), 1, c)

            End If
        Next

    End Sub

    Private Sub IšTEXTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IšTEXTToolStripMenuItem.Click
        ' SourceControl is the control that opened the menu. Since only the text boxes built above
        ' carry this menu, it is cast to TextBox and passed with the form to AcadObjektuValdymas.
        Dim obj_txt As TextBox = CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl
        AcadObjektuValdymas.isTXT(obj_txt, Me)
    End Sub

    Private Sub IšATTRIBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IšATTRIBToolStripMenuItem.Click
        ' Same source lookup as the TEXT item, passed to isATTRIB instead.
        Dim obj_txt As TextBox = CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl
        AcadObjektuValdymas.isATTRIB(obj_txt, Me)
    End Sub
End Class
