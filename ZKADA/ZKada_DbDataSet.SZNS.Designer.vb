Option Strict Off
Option Explicit On

Partial Public Class ZKada_DbDataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SZNS_sluoksniaiDataTable
        Inherits Global.System.Data.TypedTableBase(Of SZNS_sluoksniaiRow)
        
        Private columnKodas As Global.System.Data.DataColumn
        
        Private columnSHP_sluoksnis As Global.System.Data.DataColumn
        
        Private columnGkodai As Global.System.Data.DataColumn
        
        Private columnTeritorijos_pavadinimas As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SZNS_sluoksniai"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property KodasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKodas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SHP_sluoksnisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSHP_sluoksnis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property GkodaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGkodai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Teritorijos_pavadinimasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeritorijos_pavadinimas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SZNS_sluoksniaiRow
            Get
                Return CType(Me.Rows(index),SZNS_sluoksniaiRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddSZNS_sluoksniaiRow(ByVal Kodas As Integer, ByVal SHP_sluoksnis As String, ByVal Gkodai As String, ByVal Teritorijos_pavadinimas As String) As SZNS_sluoksniaiRow
            Dim rowSZNS_sluoksniaiRow As SZNS_sluoksniaiRow = CType(Me.NewRow,SZNS_sluoksniaiRow)
            Dim columnValuesArray() As Object = New Object() {Kodas, SHP_sluoksnis, Gkodai, Teritorijos_pavadinimas}
            rowSZNS_sluoksniaiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSZNS_sluoksniaiRow)
            Return rowSZNS_sluoksniaiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByKodas(ByVal Kodas As Integer) As SZNS_sluoksniaiRow
            Return CType(Me.Rows.Find(New Object() {Kodas}),SZNS_sluoksniaiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SZNS_sluoksniaiDataTable = CType(MyBase.Clone,SZNS_sluoksniaiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SZNS_sluoksniaiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnKodas = MyBase.Columns("Kodas")
            Me.columnSHP_sluoksnis = MyBase.Columns("SHP_sluoksnis")
            Me.columnGkodai = MyBase.Columns("Gkodai")
            Me.columnTeritorijos_pavadinimas = MyBase.Columns("Teritorijos_pavadinimas")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnKodas = New Global.System.Data.DataColumn("Kodas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKodas)
            Me.columnSHP_sluoksnis = New Global.System.Data.DataColumn("SHP_sluoksnis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSHP_sluoksnis)
            Me.columnGkodai = New Global.System.Data.DataColumn("Gkodai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGkodai)
            Me.columnTeritorijos_pavadinimas = New Global.System.Data.DataColumn("Teritorijos_pavadinimas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeritorijos_pavadinimas)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnKodas}, true))
            Me.columnKodas.AllowDBNull = false
            Me.columnKodas.Unique = true
            Me.columnSHP_sluoksnis.MaxLength = 20
            Me.columnGkodai.MaxLength = 700
            Me.columnTeritorijos_pavadinimas.MaxLength = 200
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SZNS_sluoksniaiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SZNS_sluoksniaiRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SZNS_sluoksniaiRow
        Inherits Global.System.Data.DataRow
        
        Private tableSZNS_sluoksniai As SZNS_sluoksniaiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSZNS_sluoksniai = CType(Me.Table,SZNS_sluoksniaiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Kodas() As Integer
            Get
                Return CType(Me(Me.tableSZNS_sluoksniai.KodasColumn),Integer)
            End Get
            Set
                Me(Me.tableSZNS_sluoksniai.KodasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SHP_sluoksnis() As String
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_sluoksniai.SHP_sluoksnisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SHP_sluoksnis' in table 'SZNS_sluoksniai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_sluoksniai.SHP_sluoksnisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Gkodai() As String
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_sluoksniai.GkodaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gkodai' in table 'SZNS_sluoksniai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_sluoksniai.GkodaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Teritorijos_pavadinimas() As String
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_sluoksniai.Teritorijos_pavadinimasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Teritorijos_pavadinimas' in table 'SZNS_sluoksniai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_sluoksniai.Teritorijos_pavadinimasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function GetSZNS_atributiniai_laukaiRows() As SZNS_atributiniai_laukaiRow()
            If (Me.Table.ChildRelations("SZNS_sluoksniai_SZNS_atributiniai_laukai") Is Nothing) Then
                Return New SZNS_atributiniai_laukaiRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("SZNS_sluoksniai_SZNS_atributiniai_laukai")),SZNS_atributiniai_laukaiRow())
            End If
        End Function
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SZNS_atributiniai_laukaiDataTable
        Inherits Global.System.Data.TypedTableBase(Of SZNS_atributiniai_laukaiRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSluoksnio_Kodas As Global.System.Data.DataColumn
        
        Private columnPavadinimas As Global.System.Data.DataColumn
        
        Private columnTipo_ID As Global.System.Data.DataColumn
        
        Private columnIlgis As Global.System.Data.DataColumn
        
        Private columnTikslumas As Global.System.Data.DataColumn
        
        Private columnKlasifikatorius As Global.System.Data.DataColumn
        
        Private columnPrivalomas As Global.System.Data.DataColumn
        
        Private columnAprasymas As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SZNS_atributiniai_laukai"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Sluoksnio_KodasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSluoksnio_Kodas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property PavadinimasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPavadinimas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Tipo_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipo_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property IlgisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIlgis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property TikslumasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTikslumas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property KlasifikatoriusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKlasifikatorius
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property PrivalomasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrivalomas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property AprasymasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAprasymas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SZNS_atributiniai_laukaiRow
            Get
                Return CType(Me.Rows(index),SZNS_atributiniai_laukaiRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddSZNS_atributiniai_laukaiRow(ByVal row As SZNS_atributiniai_laukaiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SZNS_atributiniai_laukaiDataTable = CType(MyBase.Clone,SZNS_atributiniai_laukaiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SZNS_atributiniai_laukaiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSluoksnio_Kodas = MyBase.Columns("Sluoksnio_Kodas")
            Me.columnPavadinimas = MyBase.Columns("Pavadinimas")
            Me.columnTipo_ID = MyBase.Columns("Tipo_ID")
            Me.columnIlgis = MyBase.Columns("Ilgis")
            Me.columnTikslumas = MyBase.Columns("Tikslumas")
            Me.columnKlasifikatorius = MyBase.Columns("Klasifikatorius")
            Me.columnPrivalomas = MyBase.Columns("Privalomas")
            Me.columnAprasymas = MyBase.Columns("Aprasymas")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSluoksnio_Kodas = New Global.System.Data.DataColumn("Sluoksnio_Kodas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSluoksnio_Kodas)
            Me.columnPavadinimas = New Global.System.Data.DataColumn("Pavadinimas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPavadinimas)
            Me.columnTipo_ID = New Global.System.Data.DataColumn("Tipo_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipo_ID)
            Me.columnIlgis = New Global.System.Data.DataColumn("Ilgis", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIlgis)
            Me.columnTikslumas = New Global.System.Data.DataColumn("Tikslumas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTikslumas)
            Me.columnKlasifikatorius = New Global.System.Data.DataColumn("Klasifikatorius", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKlasifikatorius)
            Me.columnPrivalomas = New Global.System.Data.DataColumn("Privalomas", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrivalomas)
            Me.columnAprasymas = New Global.System.Data.DataColumn("Aprasymas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprasymas)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnPavadinimas.MaxLength = 20
            Me.columnKlasifikatorius.MaxLength = 20
            Me.columnAprasymas.MaxLength = 200
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewSZNS_atributiniai_laukaiRow() As SZNS_atributiniai_laukaiRow
            Return CType(Me.NewRow,SZNS_atributiniai_laukaiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SZNS_atributiniai_laukaiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SZNS_atributiniai_laukaiRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SZNS_atributiniai_laukaiRow
        Inherits Global.System.Data.DataRow
        
        Private tableSZNS_atributiniai_laukai As SZNS_atributiniai_laukaiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSZNS_atributiniai_laukai = CType(Me.Table,SZNS_atributiniai_laukaiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableSZNS_atributiniai_laukai.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableSZNS_atributiniai_laukai.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Sluoksnio_Kodas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_atributiniai_laukai.Sluoksnio_KodasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sluoksnio_Kodas' in table 'SZNS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_atributiniai_laukai.Sluoksnio_KodasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Pavadinimas() As String
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_atributiniai_laukai.PavadinimasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pavadinimas' in table 'SZNS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_atributiniai_laukai.PavadinimasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Tipo_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_atributiniai_laukai.Tipo_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tipo_ID' in table 'SZNS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_atributiniai_laukai.Tipo_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Ilgis() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_atributiniai_laukai.IlgisColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ilgis' in table 'SZNS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_atributiniai_laukai.IlgisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Tikslumas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_atributiniai_laukai.TikslumasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tikslumas' in table 'SZNS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_atributiniai_laukai.TikslumasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Klasifikatorius() As String
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_atributiniai_laukai.KlasifikatoriusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Klasifikatorius' in table 'SZNS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_atributiniai_laukai.KlasifikatoriusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Privalomas() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_atributiniai_laukai.PrivalomasColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Privalomas' in table 'SZNS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_atributiniai_laukai.PrivalomasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Aprasymas() As String
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_atributiniai_laukai.AprasymasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aprasymas' in table 'SZNS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_atributiniai_laukai.AprasymasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function IsIlgisNull() As Boolean
            Return Me.IsNull(Me.tableSZNS_atributiniai_laukai.IlgisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub SetIlgisNull()
            Me(Me.tableSZNS_atributiniai_laukai.IlgisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function IsTikslumasNull() As Boolean
            Return Me.IsNull(Me.tableSZNS_atributiniai_laukai.TikslumasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub SetTikslumasNull()
            Me(Me.tableSZNS_atributiniai_laukai.TikslumasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function GetSZNS_klasifikatoriaiRows() As SZNS_klasifikatoriaiRow()
            If (Me.Table.ChildRelations("SZNS_atributiniai_laukai_SZNS_klasifikatoriai") Is Nothing) Then
                Return New SZNS_klasifikatoriaiRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("SZNS_atributiniai_laukai_SZNS_klasifikatoriai")),SZNS_klasifikatoriaiRow())
            End If
        End Function
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SZNS_klasifikatoriaiDataTable
        Inherits Global.System.Data.TypedTableBase(Of SZNS_klasifikatoriaiRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnKlasifikatorius As Global.System.Data.DataColumn
        
        Private columnReiksme As Global.System.Data.DataColumn
        
        Private columnKodas As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SZNS_klasifikatoriai"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property KlasifikatoriusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKlasifikatorius
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property ReiksmeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReiksme
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property KodasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKodas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SZNS_klasifikatoriaiRow
            Get
                Return CType(Me.Rows(index),SZNS_klasifikatoriaiRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddSZNS_klasifikatoriaiRow(ByVal ID As Integer, ByVal Klasifikatorius As String, ByVal Reiksme As String, ByVal Kodas As String) As SZNS_klasifikatoriaiRow
            Dim rowSZNS_klasifikatoriaiRow As SZNS_klasifikatoriaiRow = CType(Me.NewRow,SZNS_klasifikatoriaiRow)
            Dim columnValuesArray() As Object = New Object() {ID, Klasifikatorius, Reiksme, Kodas}
            rowSZNS_klasifikatoriaiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSZNS_klasifikatoriaiRow)
            Return rowSZNS_klasifikatoriaiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SZNS_klasifikatoriaiDataTable = CType(MyBase.Clone,SZNS_klasifikatoriaiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SZNS_klasifikatoriaiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnKlasifikatorius = MyBase.Columns("Klasifikatorius")
            Me.columnReiksme = MyBase.Columns("Reiksme")
            Me.columnKodas = MyBase.Columns("Kodas")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnKlasifikatorius = New Global.System.Data.DataColumn("Klasifikatorius", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKlasifikatorius)
            Me.columnReiksme = New Global.System.Data.DataColumn("Reiksme", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReiksme)
            Me.columnKodas = New Global.System.Data.DataColumn("Kodas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKodas)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnKlasifikatorius.MaxLength = 20
            Me.columnReiksme.MaxLength = 200
            Me.columnKodas.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SZNS_klasifikatoriaiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SZNS_klasifikatoriaiRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SZNS_klasifikatoriaiRow
        Inherits Global.System.Data.DataRow
        
        Private tableSZNS_klasifikatoriai As SZNS_klasifikatoriaiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSZNS_klasifikatoriai = CType(Me.Table,SZNS_klasifikatoriaiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableSZNS_klasifikatoriai.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableSZNS_klasifikatoriai.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Klasifikatorius() As String
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_klasifikatoriai.KlasifikatoriusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Klasifikatorius' in table 'SZNS_klasifikatoriai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_klasifikatoriai.KlasifikatoriusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Reiksme() As String
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_klasifikatoriai.ReiksmeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reiksme' in table 'SZNS_klasifikatoriai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_klasifikatoriai.ReiksmeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Kodas() As String
            Get
                Try 
                    Return CType(Me(Me.tableSZNS_klasifikatoriai.KodasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kodas' in table 'SZNS_klasifikatoriai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSZNS_klasifikatoriai.KodasColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
