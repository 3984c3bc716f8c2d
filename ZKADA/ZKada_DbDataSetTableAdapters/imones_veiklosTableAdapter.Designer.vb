Namespace ZKada_DbDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class imones_veiklosTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "imones_veiklos"
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("Pasirinkimo_pavadinimas", "Pasirinkimo_pavadinimas")
            tableMapping.ColumnMappings.Add("Veikiama_kaip_imone", "Veikiama_kaip_imone")
            tableMapping.ColumnMappings.Add("Imones_pavadinimas", "Imones_pavadinimas")
            tableMapping.ColumnMappings.Add("Imones_pavadinimo_kilmininkas", "Imones_pavadinimo_kilmininkas")
            tableMapping.ColumnMappings.Add("Imones_kodas", "Imones_kodas")
            tableMapping.ColumnMappings.Add("Imones_adresas", "Imones_adresas")
            tableMapping.ColumnMappings.Add("Imones_el_pastas", "Imones_el_pastas")
            tableMapping.ColumnMappings.Add("Imones_telefonas", "Imones_telefonas")
            tableMapping.ColumnMappings.Add("Imones_vadovo_pareigos", "Imones_vadovo_pareigos")
            tableMapping.ColumnMappings.Add("Imones_vadovo_vardas_pavarde", "Imones_vadovo_vardas_pavarde")
            tableMapping.ColumnMappings.Add("Matininko_vardas_pavarde", "Matininko_vardas_pavarde")
            tableMapping.ColumnMappings.Add("Matininko_vardo_pavardes_kilmininkas", "Matininko_vardo_pavardes_kilmininkas")
            tableMapping.ColumnMappings.Add("Kvalifikacijos_pazymejimo_Nr", "Kvalifikacijos_pazymejimo_Nr")
            tableMapping.ColumnMappings.Add("Individualios_veiklos_vykdymo_pazymos_Nr", "Individualios_veiklos_vykdymo_pazymos_Nr")
            tableMapping.ColumnMappings.Add("Matininko_adresas", "Matininko_adresas")
            tableMapping.ColumnMappings.Add("Matininko_el_pastas", "Matininko_el_pastas")
            tableMapping.ColumnMappings.Add("Matininko_telefonas", "Matininko_telefonas")
            tableMapping.ColumnMappings.Add("Sudarymo_vieta", "Sudarymo_vieta")
            tableMapping.ColumnMappings.Add("Atsiskaitomoji saskaita", "Atsiskaitomoji saskaita")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [imones_veiklos] WHERE (([ID] = @Original_ID) AND ((@IsNull_Pasirin"& _ 
                "kimo_pavadinimas = 1 AND [Pasirinkimo_pavadinimas] IS NULL) OR ([Pasirinkimo_pav"& _ 
                "adinimas] = @Original_Pasirinkimo_pavadinimas)) AND ((@IsNull_Veikiama_kaip_imon"& _ 
                "e = 1 AND [Veikiama_kaip_imone] IS NULL) OR ([Veikiama_kaip_imone] = @Original_V"& _ 
                "eikiama_kaip_imone)) AND ((@IsNull_Imones_pavadinimas = 1 AND [Imones_pavadinima"& _ 
                "s] IS NULL) OR ([Imones_pavadinimas] = @Original_Imones_pavadinimas)) AND ((@IsN"& _ 
                "ull_Imones_pavadinimo_kilmininkas = 1 AND [Imones_pavadinimo_kilmininkas] IS NUL"& _ 
                "L) OR ([Imones_pavadinimo_kilmininkas] = @Original_Imones_pavadinimo_kilmininkas"& _ 
                ")) AND ((@IsNull_Imones_kodas = 1 AND [Imones_kodas] IS NULL) OR ([Imones_kodas]"& _ 
                " = @Original_Imones_kodas)) AND ((@IsNull_Imones_adresas = 1 AND [Imones_adresas"& _ 
                "] IS NULL) OR ([Imones_adresas] = @Original_Imones_adresas)) AND ((@IsNull_Imone"& _ 
                "s_el_pastas = 1 AND [Imones_el_pastas] IS NULL) OR ([Imones_el_pastas] = @Origin"& _ 
                "al_Imones_el_pastas)) AND ((@IsNull_Imones_telefonas = 1 AND [Imones_telefonas] "& _ 
                "IS NULL) OR ([Imones_telefonas] = @Original_Imones_telefonas)) AND ((@IsNull_Imo"& _ 
                "nes_vadovo_pareigos = 1 AND [Imones_vadovo_pareigos] IS NULL) OR ([Imones_vadovo"& _ 
                "_pareigos] = @Original_Imones_vadovo_pareigos)) AND ((@IsNull_Imones_vadovo_vard"& _ 
                "as_pavarde = 1 AND [Imones_vadovo_vardas_pavarde] IS NULL) OR ([Imones_vadovo_va"& _ 
                "rdas_pavarde] = @Original_Imones_vadovo_vardas_pavarde)) AND ((@IsNull_Matininko"& _ 
                "_vardas_pavarde = 1 AND [Matininko_vardas_pavarde] IS NULL) OR ([Matininko_varda"& _ 
                "s_pavarde] = @Original_Matininko_vardas_pavarde)) AND ((@IsNull_Matininko_vardo_"& _ 
                "pavardes_kilmininkas = 1 AND [Matininko_vardo_pavardes_kilmininkas] IS NULL) OR ("& _ 
                "[Matininko_vardo_pavardes_kilmininkas] = @Original_Matininko_vardo_pavardes_kilm"& _ 
                "ininkas)) AND ((@IsNull_Kvalifikacijos_pazymejimo_Nr = 1 AND [Kvalifikacijos_paz"& _ 
                "ymejimo_Nr] IS NULL) OR ([Kvalifikacijos_pazymejimo_Nr] = @Original_Kvalifikacij"& _ 
                "os_pazymejimo_Nr)) AND ((@IsNull_Individualios_veiklos_vykdymo_pazymos_Nr = 1 AN"& _ 
                "D [Individualios_veiklos_vykdymo_pazymos_Nr] IS NULL) OR ([Individualios_veiklos"& _ 
                "_vykdymo_pazymos_Nr] = @Original_Individualios_veiklos_vykdymo_pazymos_Nr)) AND "& _ 
                "((@IsNull_Matininko_adresas = 1 AND [Matininko_adresas] IS NULL) OR ([Matininko_"& _ 
                "adresas] = @Original_Matininko_adresas)) AND ((@IsNull_Matininko_el_pastas = 1 A"& _ 
                "ND [Matininko_el_pastas] IS NULL) OR ([Matininko_el_pastas] = @Original_Matininko"& _ 
                "_el_pastas)) AND ((@IsNull_Matininko_telefonas = 1 AND [Matininko_telefonas] IS "& _ 
                "NULL) OR ([Matininko_telefonas] = @Original_Matininko_telefonas)) AND ((@IsNull_S"& _ 
                "udarymo_vieta = 1 AND [Sudarymo_vieta] IS NULL) OR ([Sudarymo_vieta] = @Original"& _ 
                "_Sudarymo_vieta)) AND ((@IsNull_Atsiskaitomoji_saskaita = 1 AND [Atsiskaitomoji "& _ 
                "saskaita] IS NULL) OR ([Atsiskaitomoji saskaita] = @Original_Atsiskaitomoji_saska"& _ 
                "ita)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Pasirinkimo_pavadinimas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pasirinkimo_pavadinimas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Pasirinkimo_pavadinimas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pasirinkimo_pavadinimas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Veikiama_kaip_imone", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Veikiama_kaip_imone", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Veikiama_kaip_imone", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Veikiama_kaip_imone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_pavadinimas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_pavadinimas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_pavadinimo_kilmininkas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimo_kilmininkas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_pavadinimo_kilmininkas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimo_kilmininkas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_kodas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_kodas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_kodas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_kodas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_adresas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_adresas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_adresas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_adresas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_el_pastas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_el_pastas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_el_pastas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_el_pastas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_telefonas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_telefonas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_telefonas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_telefonas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_vadovo_pareigos", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_pareigos", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_vadovo_pareigos", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_pareigos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_vadovo_vardas_pavarde", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_vardas_pavarde", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_vadovo_vardas_pavarde", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_vardas_pavarde", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Matininko_vardas_pavarde", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardas_pavarde", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Matininko_vardas_pavarde", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardas_pavarde", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Matininko_vardo_pavardes_kilmininkas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardo_pavardes_kilmininkas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Matininko_vardo_pavardes_kilmininkas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardo_pavardes_kilmininkas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kvalifikacijos_pazymejimo_Nr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kvalifikacijos_pazymejimo_Nr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kvalifikacijos_pazymejimo_Nr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kvalifikacijos_pazymejimo_Nr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Matininko_adresas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_adresas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Matininko_adresas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_adresas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Matininko_el_pastas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_el_pastas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Matininko_el_pastas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_el_pastas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Matininko_telefonas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_telefonas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Matininko_telefonas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_telefonas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sudarymo_vieta", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sudarymo_vieta", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sudarymo_vieta", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sudarymo_vieta", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Atsiskaitomoji_saskaita", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Atsiskaitomoji saskaita", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Atsiskaitomoji_saskaita", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Atsiskaitomoji saskaita", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [imones_veiklos] ([ID], [Pasirinkimo_pavadinimas], [Veikiama_kaip_im"& _ 
                "one], [Imones_pavadinimas], [Imones_pavadinimo_kilmininkas], [Imones_kodas], [Im"& _ 
                "ones_adresas], [Imones_el_pastas], [Imones_telefonas], [Imones_vadovo_pareigos],"& _ 
                " [Imones_vadovo_vardas_pavarde], [Matininko_vardas_pavarde], [Matininko_vardo_pa"& _ 
                "vardes_kilmininkas], [Kvalifikacijos_pazymejimo_Nr], [Individualios_veiklos_vykd"& _ 
                "ymo_pazymos_Nr], [Matininko_adresas], [Matininko_el_pastas], [Matininko_telefonas"& _ 
                "], [Sudarymo_vieta], [Atsiskaitomoji saskaita]) VALUES (@ID, @Pasirinkimo_pavadi"& _ 
                "nimas, @Veikiama_kaip_imone, @Imones_pavadinimas, @Imones_pavadinimo_kilmininkas"& _ 
                ", @Imones_kodas, @Imones_adresas, @Imones_el_pastas, @Imones_telefonas, @Imones_"& _ 
                "vadovo_pareigos, @Imones_vadovo_vardas_pavarde, @Matininko_vardas_pavarde, @Matin"& _ 
                "inko_vardo_pavardes_kilmininkas, @Kvalifikacijos_pazymejimo_Nr, @Individualios_v"& _ 
                "eiklos_vykdymo_pazymos_Nr, @Matininko_adresas, @Matininko_el_pastas, @Matininko_"& _ 
                "telefonas, @Sudarymo_vieta, @Atsiskaitomoji_saskaita);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ID, Pasirinkimo_pavadinimas, Veikiama_kaip_imone,"& _ 
                " Imones_pavadinimas, Imones_pavadinimo_kilmininkas, Imones_kodas, Imones_adresas"& _ 
                ", Imones_el_pastas, Imones_telefonas, Imones_vadovo_pareigos, Imones_vadovo_vard"& _ 
                "as_pavarde, Matininko_vardas_pavarde, Matininko_vardo_pavardes_kilmininkas, Kval"& _ 
                "ifikacijos_pazymejimo_Nr, Individualios_veiklos_vykdymo_pazymos_Nr, Matininko_ad"& _ 
                "resas, Matininko_el_pastas, Matininko_telefonas, Sudarymo_vieta, [Atsiskaitomoji"& _ 
                " saskaita] FROM imones_veiklos WHERE (ID = @ID)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Pasirinkimo_pavadinimas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pasirinkimo_pavadinimas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Veikiama_kaip_imone", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Veikiama_kaip_imone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_pavadinimas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_pavadinimo_kilmininkas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimo_kilmininkas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_kodas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_kodas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_adresas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_adresas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_el_pastas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_el_pastas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_telefonas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_telefonas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_vadovo_pareigos", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_pareigos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_vadovo_vardas_pavarde", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_vardas_pavarde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matininko_vardas_pavarde", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardas_pavarde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matininko_vardo_pavardes_kilmininkas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardo_pavardes_kilmininkas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kvalifikacijos_pazymejimo_Nr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kvalifikacijos_pazymejimo_Nr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matininko_adresas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_adresas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matininko_el_pastas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_el_pastas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matininko_telefonas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_telefonas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sudarymo_vieta", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sudarymo_vieta", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Atsiskaitomoji_saskaita", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Atsiskaitomoji saskaita", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [imones_veiklos] SET [ID] = @ID, [Pasirinkimo_pavadinimas] = @Pasirinkimo_"& _ 
                "pavadinimas, [Veikiama_kaip_imone] = @Veikiama_kaip_imone, [Imones_pavadinimas] "& _ 
                "= @Imones_pavadinimas, [Imones_pavadinimo_kilmininkas] = @Imones_pavadinimo_kilm"& _ 
                "ininkas, [Imones_kodas] = @Imones_kodas, [Imones_adresas] = @Imones_adresas, [Im"& _ 
                "ones_el_pastas] = @Imones_el_pastas, [Imones_telefonas] = @Imones_telefonas, [Im"& _ 
                "ones_vadovo_pareigos] = @Imones_vadovo_pareigos, [Imones_vadovo_vardas_pavarde] "& _ 
                "= @Imones_vadovo_vardas_pavarde, [Matininko_vardas_pavarde] = @Matininko_vardas_"& _ 
                "pavarde, [Matininko_vardo_pavardes_kilmininkas] = @Matininko_vardo_pavardes_kilmi"& _ 
                "ninkas, [Kvalifikacijos_pazymejimo_Nr] = @Kvalifikacijos_pazymejimo_Nr, [Individ"& _ 
                "ualios_veiklos_vykdymo_pazymos_Nr] = @Individualios_veiklos_vykdymo_pazymos_Nr,"& _ 
                " [Matininko_adresas] = @Matininko_adresas, [Matininko_el_pastas] = @Matininko_el_"& _ 
                "pastas, [Matininko_telefonas] = @Matininko_telefonas, [Sudarymo_vieta] = @Sudarym"& _ 
                "o_vieta, [Atsiskaitomoji saskaita] = @Atsiskaitomoji_saskaita WHERE (([ID] = @Or"& _ 
                "iginal_ID) AND ((@IsNull_Pasirinkimo_pavadinimas = 1 AND [Pasirinkimo_pavadinima"& _ 
                "s] IS NULL) OR ([Pasirinkimo_pavadinimas] = @Original_Pasirinkimo_pavadinimas)) "& _ 
                "AND ((@IsNull_Veikiama_kaip_imone = 1 AND [Veikiama_kaip_imone] IS NULL) OR ([Ve"& _ 
                "ikiama_kaip_imone] = @Original_Veikiama_kaip_imone)) AND ((@IsNull_Imones_pavadi"& _ 
                "nimas = 1 AND [Imones_pavadinimas] IS NULL) OR ([Imones_pavadinimas] = @Original"& _ 
                "_Imones_pavadinimas)) AND ((@IsNull_Imones_pavadinimo_kilmininkas = 1 AND [Imone"& _ 
                "s_pavadinimo_kilmininkas] IS NULL) OR ([Imones_pavadinimo_kilmininkas] = @Origin"& _ 
                "al_Imones_pavadinimo_kilmininkas)) AND ((@IsNull_Imones_kodas = 1 AND [Imones_ko"& _ 
                "das] IS NULL) OR ([Imones_kodas] = @Original_Imones_kodas)) AND ((@IsNull_Imones"& _ 
                "_adresas = 1 AND [Imones_adresas] IS NULL) OR ([Imones_adresas] = @Original_Imon"& _ 
                "es_adresas)) AND ((@IsNull_Imones_el_pastas = 1 AND [Imones_el_pastas] IS NULL) "& _ 
                "OR ([Imones_el_pastas] = @Original_Imones_el_pastas)) AND ((@IsNull_Imones_telef"& _ 
                "onas = 1 AND [Imones_telefonas] IS NULL) OR ([Imones_telefonas] = @Original_Imone"& _ 
                "s_telefonas)) AND ((@IsNull_Imones_vadovo_pareigos = 1 AND [Imones_vadovo_pareig"& _ 
                "os] IS NULL) OR ([Imones_vadovo_pareigos] = @Original_Imones_vadovo_pareigos)) A"& _ 
                "ND ((@IsNull_Imones_vadovo_vardas_pavarde = 1 AND [Imones_vadovo_vardas_pavarde]"& _ 
                " IS NULL) OR ([Imones_vadovo_vardas_pavarde] = @Original_Imones_vadovo_vardas_pa"& _ 
                "varde)) AND ((@IsNull_Matininko_vardas_pavarde = 1 AND [Matininko_vardas_pavarde]"& _ 
                " IS NULL) OR ([Matininko_vardas_pavarde] = @Original_Matininko_vardas_pavarde)) "& _ 
                "AND ((@IsNull_Matininko_vardo_pavardes_kilmininkas = 1 AND [Matininko_vardo_pavar"& _ 
                "des_kilmininkas] IS NULL) OR ([Matininko_vardo_pavardes_kilmininkas] = @Original_"& _ 
                "Matininko_vardo_pavardes_kilmininkas)) AND ((@IsNull_Kvalifikacijos_pazymejimo_N"& _ 
                "r = 1 AND [Kvalifikacijos_pazymejimo_Nr] IS NULL) OR ([Kvalifikacijos_pazymejimo"& _ 
                "_Nr] = @Original_Kvalifikacijos_pazymejimo_Nr)) AND ((@IsNull_Individualios_veik"& _ 
                "los_vykdymo_pazymos_Nr = 1 AND [Individualios_veiklos_vykdymo_pazymos_Nr] IS NUL"& _ 
                "L) OR ([Individualios_veiklos_vykdymo_pazymos_Nr] = @Original_Individualios_veik"& _ 
                "los_vykdymo_pazymos_Nr)) AND ((@IsNull_Matininko_adresas = 1 AND [Matininko_adre"& _ 
                "sas] IS NULL) OR ([Matininko_adresas] = @Original_Matininko_adresas)) AND ((@IsN"& _ 
                "ull_Matininko_el_pastas = 1 AND [Matininko_el_pastas] IS NULL) OR ([Matininko_el"& _ 
                "_pastas] = @Original_Matininko_el_pastas)) AND ((@IsNull_Matininko_telefonas = 1 "& _ 
                "AND [Matininko_telefonas] IS NULL) OR ([Matininko_telefonas] = @Original_Matinink"& _ 
                "o_telefonas)) AND ((@IsNull_Sudarymo_vieta = 1 AND [Sudarymo_vieta] IS NULL) OR "& _ 
                "([Sudarymo_vieta] = @Original_Sudarymo_vieta)) AND ((@IsNull_Atsiskaitomoji_sask"& _ 
                "aita = 1 AND [Atsiskaitomoji saskaita] IS NULL) OR ([Atsiskaitomoji saskaita] = "& _ 
                "@Original_Atsiskaitomoji_saskaita)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ID, Pasirinkimo_pavadinimas, Veikiama_kaip_imone,"& _ 
                " Imones_pavadinimas, Imones_pavadinimo_kilmininkas, Imones_kodas, Imones_adresas"& _ 
                ", Imones_el_pastas, Imones_telefonas, Imones_vadovo_pareigos, Imones_vadovo_vard"& _ 
                "as_pavarde, Matininko_vardas_pavarde, Matininko_vardo_pavardes_kilmininkas, Kval"& _ 
                "ifikacijos_pazymejimo_Nr, Individualios_veiklos_vykdymo_pazymos_Nr, Matininko_ad"& _ 
                "resas, Matininko_el_pastas, Matininko_telefonas, Sudarymo_vieta, [Atsiskaitomoji"& _ 
                " saskaita] FROM imones_veiklos WHERE (ID = @ID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Pasirinkimo_pavadinimas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pasirinkimo_pavadinimas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Veikiama_kaip_imone", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Veikiama_kaip_imone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_pavadinimas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_pavadinimo_kilmininkas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimo_kilmininkas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_kodas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_kodas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_adresas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_adresas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_el_pastas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_el_pastas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_telefonas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_telefonas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_vadovo_pareigos", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_pareigos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Imones_vadovo_vardas_pavarde", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_vardas_pavarde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matininko_vardas_pavarde", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardas_pavarde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matininko_vardo_pavardes_kilmininkas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardo_pavardes_kilmininkas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kvalifikacijos_pazymejimo_Nr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kvalifikacijos_pazymejimo_Nr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matininko_adresas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_adresas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matininko_el_pastas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_el_pastas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matininko_telefonas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_telefonas", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sudarymo_vieta", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sudarymo_vieta", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Atsiskaitomoji_saskaita", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Atsiskaitomoji saskaita", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Pasirinkimo_pavadinimas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pasirinkimo_pavadinimas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Pasirinkimo_pavadinimas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pasirinkimo_pavadinimas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Veikiama_kaip_imone", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Veikiama_kaip_imone", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Veikiama_kaip_imone", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Veikiama_kaip_imone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_pavadinimas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_pavadinimas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_pavadinimo_kilmininkas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimo_kilmininkas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_pavadinimo_kilmininkas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_pavadinimo_kilmininkas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_kodas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_kodas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_kodas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_kodas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_adresas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_adresas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_adresas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_adresas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_el_pastas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_el_pastas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_el_pastas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_el_pastas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_telefonas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_telefonas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_telefonas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_telefonas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_vadovo_pareigos", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_pareigos", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_vadovo_pareigos", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_pareigos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Imones_vadovo_vardas_pavarde", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_vardas_pavarde", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Imones_vadovo_vardas_pavarde", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Imones_vadovo_vardas_pavarde", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Matininko_vardas_pavarde", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardas_pavarde", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Matininko_vardas_pavarde", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardas_pavarde", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Matininko_vardo_pavardes_kilmininkas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardo_pavardes_kilmininkas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Matininko_vardo_pavardes_kilmininkas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_vardo_pavardes_kilmininkas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kvalifikacijos_pazymejimo_Nr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kvalifikacijos_pazymejimo_Nr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kvalifikacijos_pazymejimo_Nr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kvalifikacijos_pazymejimo_Nr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Individualios_veiklos_vykdymo_pazymos_Nr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Matininko_adresas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_adresas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Matininko_adresas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_adresas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Matininko_el_pastas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_el_pastas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Matininko_el_pastas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_el_pastas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Matininko_telefonas", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_telefonas", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Matininko_telefonas", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matininko_telefonas", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sudarymo_vieta", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sudarymo_vieta", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sudarymo_vieta", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sudarymo_vieta", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Atsiskaitomoji_saskaita", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Atsiskaitomoji saskaita", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Atsiskaitomoji_saskaita", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Atsiskaitomoji saskaita", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.ZKADA.My.MySettings.Default.ZKada_DbConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        imones_veiklos.*"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            imones_ve"& _ 
                "iklos"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As ZKada_DbDataSet.imones_veiklosDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As ZKada_DbDataSet.imones_veiklosDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As ZKada_DbDataSet.imones_veiklosDataTable = New ZKada_DbDataSet.imones_veiklosDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As ZKada_DbDataSet.imones_veiklosDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As ZKada_DbDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "imones_veiklos")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete( _
                    ByVal Original_ID As Integer,  _
                    ByVal Original_Pasirinkimo_pavadinimas As String,  _
                    ByVal Original_Veikiama_kaip_imone As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_Imones_pavadinimas As String,  _
                    ByVal Original_Imones_pavadinimo_kilmininkas As String,  _
                    ByVal Original_Imones_kodas As String,  _
                    ByVal Original_Imones_adresas As String,  _
                    ByVal Original_Imones_el_pastas As String,  _
                    ByVal Original_Imones_telefonas As String,  _
                    ByVal Original_Imones_vadovo_pareigos As String,  _
                    ByVal Original_Imones_vadovo_vardas_pavarde As String,  _
                    ByVal Original_Matininko_vardas_pavarde As String,  _
                    ByVal Original_Matininko_vardo_pavardes_kilmininkas As String,  _
                    ByVal Original_Kvalifikacijos_pazymejimo_Nr As String,  _
                    ByVal Original_Individualios_veiklos_vykdymo_pazymos_Nr As String,  _
                    ByVal Original_Matininko_adresas As String,  _
                    ByVal Original_Matininko_el_pastas As String,  _
                    ByVal Original_Matininko_telefonas As String,  _
                    ByVal Original_Sudarymo_vieta As String,  _
                    ByVal Original_Atsiskaitomoji_saskaita As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ID,Integer)
            If (Original_Pasirinkimo_pavadinimas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Pasirinkimo_pavadinimas,String)
            End If
            If (Original_Veikiama_kaip_imone.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Veikiama_kaip_imone.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Original_Imones_pavadinimas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Imones_pavadinimas,String)
            End If
            If (Original_Imones_pavadinimo_kilmininkas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Imones_pavadinimo_kilmininkas,String)
            End If
            If (Original_Imones_kodas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Imones_kodas,String)
            End If
            If (Original_Imones_adresas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_Imones_adresas,String)
            End If
            If (Original_Imones_el_pastas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_Imones_el_pastas,String)
            End If
            If (Original_Imones_telefonas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_Imones_telefonas,String)
            End If
            If (Original_Imones_vadovo_pareigos Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_Imones_vadovo_pareigos,String)
            End If
            If (Original_Imones_vadovo_vardas_pavarde Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_Imones_vadovo_vardas_pavarde,String)
            End If
            If (Original_Matininko_vardas_pavarde Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_Matininko_vardas_pavarde,String)
            End If
            If (Original_Matininko_vardo_pavardes_kilmininkas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_Matininko_vardo_pavardes_kilmininkas,String)
            End If
            If (Original_Kvalifikacijos_pazymejimo_Nr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_Kvalifikacijos_pazymejimo_Nr,String)
            End If
            If (Original_Individualios_veiklos_vykdymo_pazymos_Nr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_Individualios_veiklos_vykdymo_pazymos_Nr,String)
            End If
            If (Original_Matininko_adresas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_Matininko_adresas,String)
            End If
            If (Original_Matininko_el_pastas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_Matininko_el_pastas,String)
            End If
            If (Original_Matininko_telefonas Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_Matininko_telefonas,String)
            End If
            If (Original_Sudarymo_vieta Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_Sudarymo_vieta,String)
            End If
            If (Original_Atsiskaitomoji_saskaita Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_Atsiskaitomoji_saskaita,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal ID As Integer,  _
                    ByVal Pasirinkimo_pavadinimas As String,  _
                    ByVal Veikiama_kaip_imone As Global.System.Nullable(Of Boolean),  _
                    ByVal Imones_pavadinimas As String,  _
                    ByVal Imones_pavadinimo_kilmininkas As String,  _
                    ByVal Imones_kodas As String,  _
                    ByVal Imones_adresas As String,  _
                    ByVal Imones_el_pastas As String,  _
                    ByVal Imones_telefonas As String,  _
                    ByVal Imones_vadovo_pareigos As String,  _
                    ByVal Imones_vadovo_vardas_pavarde As String,  _
                    ByVal Matininko_vardas_pavarde As String,  _
                    ByVal Matininko_vardo_pavardes_kilmininkas As String,  _
                    ByVal Kvalifikacijos_pazymejimo_Nr As String,  _
                    ByVal Individualios_veiklos_vykdymo_pazymos_Nr As String,  _
                    ByVal Matininko_adresas As String,  _
                    ByVal Matininko_el_pastas As String,  _
                    ByVal Matininko_telefonas As String,  _
                    ByVal Sudarymo_vieta As String,  _
                    ByVal Atsiskaitomoji_saskaita As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(ID,Integer)
            If (Pasirinkimo_pavadinimas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Pasirinkimo_pavadinimas,String)
            End If
            If (Veikiama_kaip_imone.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Veikiama_kaip_imone.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Imones_pavadinimas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Imones_pavadinimas,String)
            End If
            If (Imones_pavadinimo_kilmininkas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Imones_pavadinimo_kilmininkas,String)
            End If
            If (Imones_kodas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Imones_kodas,String)
            End If
            If (Imones_adresas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Imones_adresas,String)
            End If
            If (Imones_el_pastas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Imones_el_pastas,String)
            End If
            If (Imones_telefonas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Imones_telefonas,String)
            End If
            If (Imones_vadovo_pareigos Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Imones_vadovo_pareigos,String)
            End If
            If (Imones_vadovo_vardas_pavarde Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Imones_vadovo_vardas_pavarde,String)
            End If
            If (Matininko_vardas_pavarde Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Matininko_vardas_pavarde,String)
            End If
            If (Matininko_vardo_pavardes_kilmininkas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Matininko_vardo_pavardes_kilmininkas,String)
            End If
            If (Kvalifikacijos_pazymejimo_Nr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Kvalifikacijos_pazymejimo_Nr,String)
            End If
            If (Individualios_veiklos_vykdymo_pazymos_Nr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Individualios_veiklos_vykdymo_pazymos_Nr,String)
            End If
            If (Matininko_adresas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Matininko_adresas,String)
            End If
            If (Matininko_el_pastas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Matininko_el_pastas,String)
            End If
            If (Matininko_telefonas Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Matininko_telefonas,String)
            End If
            If (Sudarymo_vieta Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Sudarymo_vieta,String)
            End If
            If (Atsiskaitomoji_saskaita Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Atsiskaitomoji_saskaita,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal ID As Integer,  _
                    ByVal Pasirinkimo_pavadinimas As String,  _
                    ByVal Veikiama_kaip_imone As Global.System.Nullable(Of Boolean),  _
                    ByVal Imones_pavadinimas As String,  _
                    ByVal Imones_pavadinimo_kilmininkas As String,  _
                    ByVal Imones_kodas As String,  _
                    ByVal Imones_adresas As String,  _
                    ByVal Imones_el_pastas As String,  _
                    ByVal Imones_telefonas As String,  _
                    ByVal Imones_vadovo_pareigos As String,  _
                    ByVal Imones_vadovo_vardas_pavarde As String,  _
                    ByVal Matininko_vardas_pavarde As String,  _
                    ByVal Matininko_vardo_pavardes_kilmininkas As String,  _
                    ByVal Kvalifikacijos_pazymejimo_Nr As String,  _
                    ByVal Individualios_veiklos_vykdymo_pazymos_Nr As String,  _
                    ByVal Matininko_adresas As String,  _
                    ByVal Matininko_el_pastas As String,  _
                    ByVal Matininko_telefonas As String,  _
                    ByVal Sudarymo_vieta As String,  _
                    ByVal Atsiskaitomoji_saskaita As String,  _
                    ByVal Original_ID As Integer,  _
                    ByVal Original_Pasirinkimo_pavadinimas As String,  _
                    ByVal Original_Veikiama_kaip_imone As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_Imones_pavadinimas As String,  _
                    ByVal Original_Imones_pavadinimo_kilmininkas As String,  _
                    ByVal Original_Imones_kodas As String,  _
                    ByVal Original_Imones_adresas As String,  _
                    ByVal Original_Imones_el_pastas As String,  _
                    ByVal Original_Imones_telefonas As String,  _
                    ByVal Original_Imones_vadovo_pareigos As String,  _
                    ByVal Original_Imones_vadovo_vardas_pavarde As String,  _
                    ByVal Original_Matininko_vardas_pavarde As String,  _
                    ByVal Original_Matininko_vardo_pavardes_kilmininkas As String,  _
                    ByVal Original_Kvalifikacijos_pazymejimo_Nr As String,  _
                    ByVal Original_Individualios_veiklos_vykdymo_pazymos_Nr As String,  _
                    ByVal Original_Matininko_adresas As String,  _
                    ByVal Original_Matininko_el_pastas As String,  _
                    ByVal Original_Matininko_telefonas As String,  _
                    ByVal Original_Sudarymo_vieta As String,  _
                    ByVal Original_Atsiskaitomoji_saskaita As String) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ID,Integer)
            If (Pasirinkimo_pavadinimas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Pasirinkimo_pavadinimas,String)
            End If
            If (Veikiama_kaip_imone.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Veikiama_kaip_imone.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Imones_pavadinimas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Imones_pavadinimas,String)
            End If
            If (Imones_pavadinimo_kilmininkas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Imones_pavadinimo_kilmininkas,String)
            End If
            If (Imones_kodas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Imones_kodas,String)
            End If
            If (Imones_adresas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Imones_adresas,String)
            End If
            If (Imones_el_pastas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Imones_el_pastas,String)
            End If
            If (Imones_telefonas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Imones_telefonas,String)
            End If
            If (Imones_vadovo_pareigos Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Imones_vadovo_pareigos,String)
            End If
            If (Imones_vadovo_vardas_pavarde Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Imones_vadovo_vardas_pavarde,String)
            End If
            If (Matininko_vardas_pavarde Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Matininko_vardas_pavarde,String)
            End If
            If (Matininko_vardo_pavardes_kilmininkas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Matininko_vardo_pavardes_kilmininkas,String)
            End If
            If (Kvalifikacijos_pazymejimo_Nr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Kvalifikacijos_pazymejimo_Nr,String)
            End If
            If (Individualios_veiklos_vykdymo_pazymos_Nr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Individualios_veiklos_vykdymo_pazymos_Nr,String)
            End If
            If (Matininko_adresas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Matininko_adresas,String)
            End If
            If (Matininko_el_pastas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Matininko_el_pastas,String)
            End If
            If (Matininko_telefonas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Matininko_telefonas,String)
            End If
            If (Sudarymo_vieta Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Sudarymo_vieta,String)
            End If
            If (Atsiskaitomoji_saskaita Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Atsiskaitomoji_saskaita,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_ID,Integer)
            If (Original_Pasirinkimo_pavadinimas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_Pasirinkimo_pavadinimas,String)
            End If
            If (Original_Veikiama_kaip_imone.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_Veikiama_kaip_imone.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_Imones_pavadinimas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_Imones_pavadinimas,String)
            End If
            If (Original_Imones_pavadinimo_kilmininkas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_Imones_pavadinimo_kilmininkas,String)
            End If
            If (Original_Imones_kodas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_Imones_kodas,String)
            End If
            If (Original_Imones_adresas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_Imones_adresas,String)
            End If
            If (Original_Imones_el_pastas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_Imones_el_pastas,String)
            End If
            If (Original_Imones_telefonas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_Imones_telefonas,String)
            End If
            If (Original_Imones_vadovo_pareigos Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_Imones_vadovo_pareigos,String)
            End If
            If (Original_Imones_vadovo_vardas_pavarde Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_Imones_vadovo_vardas_pavarde,String)
            End If
            If (Original_Matininko_vardas_pavarde Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_Matininko_vardas_pavarde,String)
            End If
            If (Original_Matininko_vardo_pavardes_kilmininkas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_Matininko_vardo_pavardes_kilmininkas,String)
            End If
            If (Original_Kvalifikacijos_pazymejimo_Nr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_Kvalifikacijos_pazymejimo_Nr,String)
            End If
            If (Original_Individualios_veiklos_vykdymo_pazymos_Nr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_Individualios_veiklos_vykdymo_pazymos_Nr,String)
            End If
            If (Original_Matininko_adresas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_Matininko_adresas,String)
            End If
            If (Original_Matininko_el_pastas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_Matininko_el_pastas,String)
            End If
            If (Original_Matininko_telefonas Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_Matininko_telefonas,String)
            End If
            If (Original_Sudarymo_vieta Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_Sudarymo_vieta,String)
            End If
            If (Original_Atsiskaitomoji_saskaita Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_Atsiskaitomoji_saskaita,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal Pasirinkimo_pavadinimas As String,  _
                    ByVal Veikiama_kaip_imone As Global.System.Nullable(Of Boolean),  _
                    ByVal Imones_pavadinimas As String,  _
                    ByVal Imones_pavadinimo_kilmininkas As String,  _
                    ByVal Imones_kodas As String,  _
                    ByVal Imones_adresas As String,  _
                    ByVal Imones_el_pastas As String,  _
                    ByVal Imones_telefonas As String,  _
                    ByVal Imones_vadovo_pareigos As String,  _
                    ByVal Imones_vadovo_vardas_pavarde As String,  _
                    ByVal Matininko_vardas_pavarde As String,  _
                    ByVal Matininko_vardo_pavardes_kilmininkas As String,  _
                    ByVal Kvalifikacijos_pazymejimo_Nr As String,  _
                    ByVal Individualios_veiklos_vykdymo_pazymos_Nr As String,  _
                    ByVal Matininko_adresas As String,  _
                    ByVal Matininko_el_pastas As String,  _
                    ByVal Matininko_telefonas As String,  _
                    ByVal Sudarymo_vieta As String,  _
                    ByVal Atsiskaitomoji_saskaita As String,  _
                    ByVal Original_ID As Integer,  _
                    ByVal Original_Pasirinkimo_pavadinimas As String,  _
                    ByVal Original_Veikiama_kaip_imone As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_Imones_pavadinimas As String,  _
                    ByVal Original_Imones_pavadinimo_kilmininkas As String,  _
                    ByVal Original_Imones_kodas As String,  _
                    ByVal Original_Imones_adresas As String,  _
                    ByVal Original_Imones_el_pastas As String,  _
                    ByVal Original_Imones_telefonas As String,  _
                    ByVal Original_Imones_vadovo_pareigos As String,  _
                    ByVal Original_Imones_vadovo_vardas_pavarde As String,  _
                    ByVal Original_Matininko_vardas_pavarde As String,  _
                    ByVal Original_Matininko_vardo_pavardes_kilmininkas As String,  _
                    ByVal Original_Kvalifikacijos_pazymejimo_Nr As String,  _
                    ByVal Original_Individualios_veiklos_vykdymo_pazymos_Nr As String,  _
                    ByVal Original_Matininko_adresas As String,  _
                    ByVal Original_Matininko_el_pastas As String,  _
                    ByVal Original_Matininko_telefonas As String,  _
                    ByVal Original_Sudarymo_vieta As String,  _
                    ByVal Original_Atsiskaitomoji_saskaita As String) As Integer
            Return Me.Update(Original_ID, Pasirinkimo_pavadinimas, Veikiama_kaip_imone, Imones_pavadinimas, Imones_pavadinimo_kilmininkas, Imones_kodas, Imones_adresas, Imones_el_pastas, Imones_telefonas, Imones_vadovo_pareigos, Imones_vadovo_vardas_pavarde, Matininko_vardas_pavarde, Matininko_vardo_pavardes_kilmininkas, Kvalifikacijos_pazymejimo_Nr, Individualios_veiklos_vykdymo_pazymos_Nr, Matininko_adresas, Matininko_el_pastas, Matininko_telefonas, Sudarymo_vieta, Atsiskaitomoji_saskaita, Original_ID, Original_Pasirinkimo_pavadinimas, Original_Veikiama_kaip_imone, Original_Imones_pavadinimas, Original_Imones_pavadinimo_kilmininkas, Original_Imones_kodas, Original_Imones_adresas, Original_Imones_el_pastas, Original_Imones_telefonas, Original_Imones_vadovo_pareigos, Original_Imones_vadovo_vardas_pavarde, Original_Matininko_vardas_pavarde, Original_Matininko_vardo_pavardes_kilmininkas, Original_Kvalifikacijos_pazymejimo_Nr, Original_Individualios_veiklos_vykdymo_pazymos_Nr, Original_Matininko_adresas, Original_Matininko_el_pastas, Original_Matininko_telefonas, Original_Sudarymo_vieta, Original_Atsiskaitomoji_saskaita)
        End Function
    End Class
    
End Namespace
