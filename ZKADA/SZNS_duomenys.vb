' A dialog that edits the attribute values stored on one drawing entity, with one row of controls
' for each attribute field descriptor in the shared arrays. Callers must set the shared fields
' before showing the form: the field rows, the entity id, the code dictionary, and the territory
' and area values. On load, the form builds a label and either a combo box or a text box for each
' field, then fills them from the entity's stored data. On OK, every field is validated first.
' Only if all pass is each value converted back to its stored form and written to the entity
' inside a transaction.
Imports System.Globalization
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Public Class SZNS_duomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of these rows fixes the slot index used in L, D and DG. At most 23 fields fit the
    ''' control arrays.
    ''' </summary>
    Public Shared SZNS_EO_AtributiniaiLaukai() As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
    Public Shared SZNS_EO_ObjectID As ObjectId
    ''' <summary>
    ''' Maps a stored code (key) to its display text (value). The GKODAS combo shows the values, and
    ''' saving maps the chosen text back to its key.
    ''' </summary>
    Public Shared EO_gkodai As Dictionary(Of String, String)
    Public Shared Ter_Kodas As String
    Public Shared Plotas As UInteger
    ''' <summary>
    ''' Slot i holds the label for the i-th field. Exactly one of D(i) or DG(i) is created for it,
    ''' and the other stays Nothing. The code uses that to tell which control to read.
    ''' </summary>
    Private L(22) As Label
    Private D(22) As TextBox
    Private DG(22) As ComboBox

    ''' <summary>
    ''' Validation runs before anything is written, so a failing field leaves the dialog open with
    ''' the offending controls coloured orange and given tooltips.
    ''' </summary>
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        If DuomenysNeteisingi() Then Exit Sub

        Me.DialogResult = Windows.Forms.DialogResult.OK
        IssaugokDuomenis()
        Me.Close()
    End Sub 'OK_Button_Click

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub 'Cancel_Button_Click

    ''' <summary>
    ''' The controls must exist before the stored values can be loaded into them, so this order is
    ''' required.
    ''' </summary>
    Private Sub SZNS_duomenys_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        SutvarkykFormaNaujiemsDuomenims()
        NuskaitykEsamusDuomenis()
    End Sub

    ''' <summary>
    ''' Turns the text a control shows into the value that gets stored. For a classifier combo, a
    ''' row with Kodas "1" and Reiksme "A" turns the text "A" into "1", and unmatched text gives "".
    ''' A combo with no classifier rows maps a dictionary value back to its key and otherwise keeps
    ''' the raw text. Any other control type gives "".
    ''' </summary>
    Private Function GautiControlDuomenis(ByVal control As Control, ByVal GalimosLaukoReiksmes() As ZKada_DbDataSet.SZNS_klasifikatoriaiRow) As String
        ' The match is on the exact runtime type name, so a control subclassed from TextBox or
        ' ComboBox would fall through and yield "".
        Dim DuomuTipoPavadinimas As String = control.[GetType]().Name
        Dim duomuReiksme As String = ""
        Select Case DuomuTipoPavadinimas
            Case "TextBox"
                duomuReiksme = DirectCast(control, TextBox).Text
            Case "ComboBox"
                Dim cb As ComboBox = DirectCast(control, ComboBox)
                If GalimosLaukoReiksmes.Length > 0 Then
                    For i As Integer = 0 To UBound(GalimosLaukoReiksmes)
                        If GalimosLaukoReiksmes(i).Reiksme = cb.Text Then
                            duomuReiksme = GalimosLaukoReiksmes(i).Kodas
                            Exit For
                        End If
                    Next i
                Else
                    If EO_gkodai.ContainsValue(cb.Text) Then
                        For Each Wylis In EO_gkodai
                            If Wylis.Value = cb.Text Then
                                duomuReiksme = Wylis.Key
                                Exit For
                            End If
                        Next
                    Else
                        duomuReiksme = cb.Text
                    End If
                End If
        End Select
        Return duomuReiksme
    End Function

    ''' <summary>
    ''' Writes one entry per field, named after the field's Pavadinimas, in the same order the
    ''' controls were built. The entity is opened for read with erased objects allowed, and each
    ''' value is passed to XrecordValdymas.WriteEntityXData.
    ''' </summary>
    Private Sub IssaugokDuomenis()
        Dim Dokas As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = Dokas.Editor
        Using tr As Transaction = Dokas.Database.TransactionManager.StartTransaction()
            Dim FunkcijosGrupe As Entity = DirectCast(tr.GetObject(SZNS_EO_ObjectID, OpenMode.ForRead, True), Entity)
            Dim ieskomaNr As Integer = 0
            For Each EsamasAtributas In SZNS_EO_AtributiniaiLaukai
                ieskomaNr += 1
                Dim GalimosLaukoReiksmes As ZKada_DbDataSet.SZNS_klasifikatoriaiRow() = EsamasAtributas.GetSZNS_klasifikatoriaiRows()
                Dim Duomuo As String = ""
                ' The slot index is the field's one-based position minus one, the same mapping
                ' used when the controls were created.
                If Not IsNothing(D(ieskomaNr - 1)) Then Duomuo = GautiControlDuomenis(D(ieskomaNr - 1), GalimosLaukoReiksmes)
                If Not IsNothing(DG(ieskomaNr - 1)) Then Duomuo = GautiControlDuomenis(DG(ieskomaNr - 1), GalimosLaukoReiksmes)
                XrecordValdymas.WriteEntityXData(FunkcijosGrupe, EsamasAtributas.Pavadinimas, Duomuo)
            Next
            tr.Commit()
        End Using
    End Sub 'IssaugokDuomenis

    ''' <summary>
    ''' Loads the stored value of each field into its control. For classifier fields the combo
    ''' selects the row whose Kodas equals the stored value. If no row matches, the combo keeps the
    ''' empty selection set during setup.
    ''' </summary>
    Private Sub NuskaitykEsamusDuomenis()
        Dim Dokas As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = Dokas.Editor
        Using tr As Transaction = Dokas.Database.TransactionManager.StartTransaction()
            Dim FunkcijosGrupe As Entity = DirectCast(tr.GetObject(SZNS_EO_ObjectID, OpenMode.ForRead, True), Entity)
            Dim ieskomaNr As Integer = 0
            For Each EsamasAtributas In SZNS_EO_AtributiniaiLaukai
                ieskomaNr += 1
                Dim Duomuo As String = XrecordValdymas.ReadEntityXData(FunkcijosGrupe, EsamasAtributas.Pavadinimas)
                Dim GalimosLaukoReiksmes As ZKada_DbDataSet.SZNS_klasifikatoriaiRow() = EsamasAtributas.GetSZNS_klasifikatoriaiRows()
                If GalimosLaukoReiksmes.Length > 0 Then
                    For i As Integer = 0 To UBound(GalimosLaukoReiksmes)
                        If GalimosLaukoReiksmes(i).Kodas = Duomuo Then
                            If IsNothing(DG(ieskomaNr - 1)) Then Exit For
                            ' The selection is cleared before the matching index is set.
                            DG(ieskomaNr - 1).SelectedIndex = -1
                            DG(ieskomaNr - 1).SelectedIndex = i
                            Exit For
                        End If
                    Next i
                Else
                    If Not IsNothing(DG(ieskomaNr - 1)) Then
                        ' Only empty controls take the stored value. Prefilled read-only fields
                        ' such as TER_KODAS and PLOTAS therefore keep the values passed in through
                        ' the shared fields.
                        If DG(ieskomaNr - 1).Text.Length = 0 Then DG(ieskomaNr - 1).Text = Duomuo
                        ' For GKODAS the stored key is shown as its display text, and this
                        ' replaces even an auto-selected single entry. For example, stored "K1"
                        ' with dictionary {"K1":"X"} shows "X". A key missing from the dictionary
                        ' is shown as the raw text.
                        If EsamasAtributas.Pavadinimas = "GKODAS" And EO_gkodai.ContainsKey(Duomuo) Then DG(ieskomaNr - 1).Text = EO_gkodai(Duomuo)
                    End If
                    If Not IsNothing(D(ieskomaNr - 1)) Then
                        If D(ieskomaNr - 1).Text.Length = 0 Then D(ieskomaNr - 1).Text = Duomuo
                    End If
                End If
            Next
            tr.Commit()
        End Using
    End Sub 'NuskaitykEsamusDuomenis

    ''' <summary>
    ''' Adds a 28-pixel row per field and places the label in column 0 and the input control in
    ''' column 1. The controls go at row index ieskomaNr, which starts at 1, so this loop never
    ''' fills row 0.
    ''' </summary>
    Private Sub SutvarkykFormaNaujiemsDuomenims()
        Dim ieskomaNr As Integer = 0
        Dim GalimosLaukoReiksmes() As ZKada_DbDataSet.SZNS_klasifikatoriaiRow = Nothing
        For Each EsamasAtributas In SZNS_EO_AtributiniaiLaukai
            DuomenuPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28))
            Me.DuomenuPanel.RowCount += 1
            ieskomaNr += 1

            'Pavadinimui
            L(ieskomaNr - 1) = New Label
            L(ieskomaNr - 1).Name = "L" & ieskomaNr.ToString
            L(ieskomaNr - 1).Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
            L(ieskomaNr - 1).Text = EsamasAtributas.Pavadinimas
            L(ieskomaNr - 1).TextAlign = System.Drawing.ContentAlignment.MiddleCenter

            'Nustatyk fona, jeigu laukas privalomas
            If EsamasAtributas.Privalomas Then L(ieskomaNr - 1).BackColor = Drawing.Color.Pink

            Me.ToolTip1.SetToolTip(L(ieskomaNr - 1), EsamasAtributas.Aprasymas)
            Me.DuomenuPanel.Controls.Add(L(ieskomaNr - 1), 0, ieskomaNr)

            'TEKSTUI
            GalimosLaukoReiksmes = EsamasAtributas.GetSZNS_klasifikatoriaiRows()
            ' There are three kinds of input. A field with classifier rows gets a combo bound to
            ' them and showing Reiksme. A field named GKODAS gets a combo listing the dictionary
            ' values. Every other field gets a text box.
            If GalimosLaukoReiksmes.Length > 0 Then
                DG(ieskomaNr - 1) = New ComboBox
                DG(ieskomaNr - 1).Name = "DG" & ieskomaNr.ToString
                DG(ieskomaNr - 1).Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                DG(ieskomaNr - 1).DataSource = GalimosLaukoReiksmes
                DG(ieskomaNr - 1).DisplayMember = "Reiksme"
                Me.DuomenuPanel.Controls.Add(DG(ieskomaNr - 1), 1, ieskomaNr)
                DG(ieskomaNr - 1).DropDownStyle = ComboBoxStyle.DropDown
                ' The selection is cleared after binding so that no value appears chosen until
                ' stored data or the user sets one.
                DG(ieskomaNr - 1).SelectedIndex = -1
            Else
                If EsamasAtributas.Pavadinimas = "GKODAS" Then
                    DG(ieskomaNr - 1) = New ComboBox
                    DG(ieskomaNr - 1).Name = "DG" & ieskomaNr.ToString
                    DG(ieskomaNr - 1).Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                    For Each Reiksme In EO_gkodai.Values
                        DG(ieskomaNr - 1).Items.Add(Reiksme)
                    Next
                    Me.DuomenuPanel.Controls.Add(DG(ieskomaNr - 1), 1, ieskomaNr)
                    DG(ieskomaNr - 1).DropDownStyle = ComboBoxStyle.DropDown
                    DG(ieskomaNr - 1).SelectedIndex = -1
                    ' When the dictionary holds exactly one code, it is preselected so the user
                    ' need not pick it.
                    If EO_gkodai.Count = 1 Then
                        DG(ieskomaNr - 1).SelectedIndex = 0
                    End If
                Else
                    D(ieskomaNr - 1) = New TextBox
                    D(ieskomaNr - 1).Name = "D" & ieskomaNr.ToString
                    D(ieskomaNr - 1).Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                    ' TER_KODAS and PLOTAS come from the shared fields, are read-only, and are
                    ' skipped by validation.
                    If EsamasAtributas.Pavadinimas = "TER_KODAS" Then
                        D(ieskomaNr - 1).Text = Ter_Kodas
                        D(ieskomaNr - 1).ReadOnly = True
                    End If
                    If EsamasAtributas.Pavadinimas = "PLOTAS" Then
                        D(ieskomaNr - 1).Text = Plotas.ToString
                        D(ieskomaNr - 1).ReadOnly = True
                    End If
                    ' The input length is limited by type id. Types 10 and 19 use the field's
                    ' Ilgis when present, or else 10 and 19. Types 5, 6, 9 and any unlisted id
                    ' keep the TextBox default.
                    Select Case EsamasAtributas.Tipo_ID
                        Case 10
                            If Not EsamasAtributas.IsIlgisNull Then D(ieskomaNr - 1).MaxLength = EsamasAtributas.Ilgis Else D(ieskomaNr - 1).MaxLength = 10
                        Case 3 'uint
                            D(ieskomaNr - 1).MaxLength = 5
                        Case 4 'ulong
                            D(ieskomaNr - 1).MaxLength = 10
                        Case 7 'double
                            D(ieskomaNr - 1).MaxLength = 30
                        Case 8 'Date
                            D(ieskomaNr - 1).MaxLength = 10
                        Case 19
                            If Not EsamasAtributas.IsIlgisNull Then D(ieskomaNr - 1).MaxLength = EsamasAtributas.Ilgis Else D(ieskomaNr - 1).MaxLength = 19
                        Case 5
                        Case 6
                        Case 9
                    End Select
                    'Kontekstinis meniu
                    D(ieskomaNr - 1).ContextMenuStrip = ContextMenuStrip1
                    Me.DuomenuPanel.Controls.Add(D(ieskomaNr - 1), 1, ieskomaNr)
                End If
            End If

        Next
    End Sub

    Private Sub IšTEXTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IšTEXTToolStripMenuItem.Click
        ' SourceControl is the control the menu was opened on. Only text boxes are given this
        ' menu, so the cast to TextBox holds.
        Dim tb As TextBox = DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl
        AcadObjektuValdymas.isTXT(tb, Me)
    End Sub

    Private Sub IšATTRIBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IšATTRIBToolStripMenuItem.Click
        Dim tb As TextBox = DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl
        AcadObjektuValdymas.isATTRIB(tb, Me)
    End Sub

    ''' <summary>
    ''' Uses a non-short-circuit Or so that every field is checked and highlighted, not only the
    ''' first one that fails. The result is True if any field is invalid.
    ''' </summary>
    Private Function DuomenysNeteisingi() As Boolean
        'Tikrinam visų laukų tinkamumą.

        Dim neteisingi As Boolean = False
        Dim ieskomaNr As Integer = 0
        For Each EsamasAtributas In SZNS_EO_AtributiniaiLaukai
            ieskomaNr += 1
            If Not IsNothing(D(ieskomaNr - 1)) Then neteisingi = neteisingi Or DuomuoNeTeisingas(D(ieskomaNr - 1), EsamasAtributas)
            If Not IsNothing(DG(ieskomaNr - 1)) Then neteisingi = neteisingi Or DuomuoNeTeisingas(DG(ieskomaNr - 1), EsamasAtributas)
        Next
        Return neteisingi
    End Function

    ''' <summary>
    ''' Returns True for an invalid value. It first resets the colour and tooltip so that marks from
    ''' an earlier OK attempt are cleared. Checks run in this order: empty text on a mandatory
    ''' field, then, for non-empty text, membership in the classifier list, then the GKODAS
    ''' dictionary, then parsing by type. Empty text on an optional field passes.
    ''' </summary>
    Private Function DuomuoNeTeisingas(ByRef control As Control, ByVal AtributinisLaukas As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow) As Boolean
        'Grąžina TRUE, jei įvestas lauko duomuo yra neteisingas.
        'Grąžina FALSE, jei viskas gerai

        Dim neteisingas As Boolean = False
        ' These two fields return before the reset, so their controls are never recoloured here.
        If AtributinisLaukas.Pavadinimas = "PLOTAS" Or AtributinisLaukas.Pavadinimas = "TER_KODAS" Then
            'Jie patys pasirūpins
            Return neteisingas
        Else

            'nustatom numatytą kontrolės foną 
            control.BackColor = Drawing.Color.White
            Me.ToolTip1.SetToolTip(control, "")

            'Duomenų suskaldymai
            Dim EsamasReiksme As String = control.Text
            Dim Privalomas As Boolean = AtributinisLaukas.Privalomas
            Dim tipoID As Integer = AtributinisLaukas.Tipo_ID
            Dim AtributinioLaukoPavadinimas = AtributinisLaukas.Pavadinimas
            Dim GalimosLaukoReiksmes() As ZKada_DbDataSet.SZNS_klasifikatoriaiRow = AtributinisLaukas.GetSZNS_klasifikatoriaiRows()
            ' This separator is used only for counting decimal places. The TryParse calls below
            ' also follow the current culture.
            Dim DesimtainisTasko_Simbolis As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

            'privalomumas
            If EsamasReiksme.Length = 0 And Privalomas Then
                neteisingas = True
                'Nustatom valdiklio foną į  Oranžinį
                control.BackColor = Drawing.Color.Orange
                Me.ToolTip1.SetToolTip(control, "Reikšmė privaloma!")
            ElseIf EsamasReiksme.Length > 0 Then
                ' Membership is tested against the display text Reiksme, not the stored Kodas,
                ' because the control shows Reiksme.
                If GalimosLaukoReiksmes.Length > 0 Then
                    Dim galimasmatch = False
                    'Patikrinam, ar yra EsamaReiksme tarp klasifikuojančių reikšmių
                    For Each ieskomaReiksme In GalimosLaukoReiksmes
                        If EsamasReiksme = ieskomaReiksme.Reiksme Then
                            galimasmatch = True
                            Exit For
                        End If
                    Next
                    If Not galimasmatch Then
                        neteisingas = True
                        'Nustatom valdiklio foną į  Oranžinį
                        control.BackColor = Drawing.Color.Orange
                        Me.ToolTip1.SetToolTip(control, "Neatitinka nei vienos išskleidžiamojo sąrašo reikšmės!")
                    End If
                Else
                    If AtributinioLaukoPavadinimas = "GKODAS" Then
                        If Not EO_gkodai.ContainsValue(EsamasReiksme) Then
                            neteisingas = True
                            'Nustatom valdiklio foną į  Oranžinį
                            control.BackColor = Drawing.Color.Orange
                            Me.ToolTip1.SetToolTip(control, "Neatitinka nei vienos išskleidžiamojo sąrašo reikšmės!")
                        End If
                    Else
                        'Tipas
                        Select Case tipoID
                            ' Type ids with no case here, such as 9 or 10, pass without any format
                            ' check.
                            Case 5, 6   'bool
                                'Visada bus OK
                            Case 3   'uint
                                Dim retValue3 As UInteger = 0
                                ' Rejects fractions, negative numbers and values beyond the
                                ' UInteger range.
                                If Not UInteger.TryParse(EsamasReiksme, retValue3) Then
                                    neteisingas = True
                                    'Nustatom valdiklio foną į  Oranžinį
                                    control.BackColor = Drawing.Color.Orange
                                    Me.ToolTip1.SetToolTip(control, "Turi būti natūralusis skaičius!")
                                End If
                            Case 4   'ulong
                                Dim retValue4 As ULong = 0
                                If Not ULong.TryParse(EsamasReiksme, retValue4) Then
                                    neteisingas = True
                                    'Nustatom valdiklio foną į  Oranžinį
                                    control.BackColor = Drawing.Color.Orange
                                    Me.ToolTip1.SetToolTip(control, "Turi būti natūralusis skaičius!")
                                End If
                            ' Type 19 is validated as a real number even though its length limit
                            ' comes from Ilgis.
                            Case 7, 19  'double
                                Dim retValue7 As Double = 0
                                If Not Double.TryParse(EsamasReiksme, retValue7) Then
                                    neteisingas = True
                                    'Nustatom valdiklio foną į  Oranžinį
                                    control.BackColor = Drawing.Color.Orange
                                    Me.ToolTip1.SetToolTip(control, "Turi būti realusis skaičius!")
                                Else
                                    ' A null Tikslumas means there is no limit on decimal places.
                                    If AtributinisLaukas.IsTikslumasNull Then
                                        neteisingas = neteisingas Or False
                                    Else
                                        Dim tikslumasOK = True
                                        ' Counts everything after the first separator. With
                                        ' separator "," and Tikslumas 2, "12,345" leaves "345",
                                        ' which is 3 characters and so invalid, while "12,34"
                                        ' passes. With Tikslumas 0, any separator at all fails,
                                        ' even "12,0".
                                        If EsamasReiksme.Contains(DesimtainisTasko_Simbolis) Then
                                            Dim PoKableliuSkaitmenys As String = EsamasReiksme.Substring(EsamasReiksme.IndexOf(DesimtainisTasko_Simbolis) + 1)
                                            If PoKableliuSkaitmenys.Length > AtributinisLaukas.Tikslumas Then tikslumasOK = False
                                        End If

                                        If tikslumasOK = False Then
                                            neteisingas = True
                                            'Nustatom valdiklio foną į  Oranžinį
                                            control.BackColor = Drawing.Color.Orange
                                            Dim msg As String
                                            If AtributinisLaukas.Tikslumas = 0 Then msg = "Dešimtainio simbolio ir skaitmenų po jo neturi būti!" Else msg = "Po dešimtainio simbolio skaitmenų turi būti ne daugiau kaip " & AtributinisLaukas.Tikslumas.ToString & " vnt."
                                            Me.ToolTip1.SetToolTip(control, msg)
                                        End If

                                    End If
                                End If
                            Case 8   'Date 
                                ' IsDate accepts any text that Visual Basic can convert to a date
                                ' under the current culture.
                                If Not IsDate(EsamasReiksme) Then
                                    neteisingas = True
                                    'Nustatom valdiklio foną į  Oranžinį
                                    control.BackColor = Drawing.Color.Orange
                                    Me.ToolTip1.SetToolTip(control, "Turi būti data!")
                                End If
                        End Select
                    End If
                End If
            End If

            Return neteisingas
        End If
    End Function
End Class
