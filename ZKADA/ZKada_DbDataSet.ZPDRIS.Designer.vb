Option Strict Off
Option Explicit On

Partial Public Class ZKada_DbDataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class ZPDRIS_klasifikatoriaiDataTable
        Inherits Global.System.Data.TypedTableBase(Of ZPDRIS_klasifikatoriaiRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnKlasifikatorius As Global.System.Data.DataColumn
        
        Private columnReiksme As Global.System.Data.DataColumn
        
        Private columnKodas As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ZPDRIS_klasifikatoriai"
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ZPDRIS_klasifikatoriaiRow
            Get
                Return CType(Me.Rows(index),ZPDRIS_klasifikatoriaiRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddZPDRIS_klasifikatoriaiRow(ByVal ID As Integer, ByVal Klasifikatorius As String, ByVal Reiksme As String, ByVal Kodas As String) As ZPDRIS_klasifikatoriaiRow
            Dim rowZPDRIS_klasifikatoriaiRow As ZPDRIS_klasifikatoriaiRow = CType(Me.NewRow,ZPDRIS_klasifikatoriaiRow)
            Dim columnValuesArray() As Object = New Object() {ID, Klasifikatorius, Reiksme, Kodas}
            rowZPDRIS_klasifikatoriaiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowZPDRIS_klasifikatoriaiRow)
            Return rowZPDRIS_klasifikatoriaiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As ZPDRIS_klasifikatoriaiRow
            Return CType(Me.Rows.Find(New Object() {ID}),ZPDRIS_klasifikatoriaiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ZPDRIS_klasifikatoriaiDataTable = CType(MyBase.Clone,ZPDRIS_klasifikatoriaiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ZPDRIS_klasifikatoriaiDataTable()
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
            Me.columnReiksme.MaxLength = 255
            Me.columnKodas.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ZPDRIS_klasifikatoriaiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ZPDRIS_klasifikatoriaiRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ZPDRIS_klasifikatoriaiRow
        Inherits Global.System.Data.DataRow
        
        Private tableZPDRIS_klasifikatoriai As ZPDRIS_klasifikatoriaiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableZPDRIS_klasifikatoriai = CType(Me.Table,ZPDRIS_klasifikatoriaiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableZPDRIS_klasifikatoriai.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableZPDRIS_klasifikatoriai.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Klasifikatorius() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_klasifikatoriai.KlasifikatoriusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Klasifikatorius' in table 'ZPDRIS_klasifikatoriai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_klasifikatoriai.KlasifikatoriusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Reiksme() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_klasifikatoriai.ReiksmeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reiksme' in table 'ZPDRIS_klasifikatoriai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_klasifikatoriai.ReiksmeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Kodas() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_klasifikatoriai.KodasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kodas' in table 'ZPDRIS_klasifikatoriai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_klasifikatoriai.KodasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function GetZPDRIS_sluoksniaiRows() As ZPDRIS_sluoksniaiRow()
            If (Me.Table.ChildRelations("ZPDRIS_klasifikatoriai_ZPDRIS_sluoksniai") Is Nothing) Then
                Return New ZPDRIS_sluoksniaiRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ZPDRIS_klasifikatoriai_ZPDRIS_sluoksniai")),ZPDRIS_sluoksniaiRow())
            End If
        End Function
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class ZPDRIS_sluoksniaiDataTable
        Inherits Global.System.Data.TypedTableBase(Of ZPDRIS_sluoksniaiRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnKlasifikatoriaus_ID As Global.System.Data.DataColumn
        
        Private columnTipas As Global.System.Data.DataColumn
        
        Private columnPavadinimas As Global.System.Data.DataColumn
        
        Private columnAprasymas As Global.System.Data.DataColumn
        
        Private columnAnotacijos_laukas As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ZPDRIS_sluoksniai"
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
        Public ReadOnly Property Klasifikatoriaus_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKlasifikatoriaus_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property TipasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipas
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
        Public ReadOnly Property AprasymasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAprasymas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Anotacijos_laukasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnotacijos_laukas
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ZPDRIS_sluoksniaiRow
            Get
                Return CType(Me.Rows(index),ZPDRIS_sluoksniaiRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddZPDRIS_sluoksniaiRow(ByVal ID As Integer, ByVal Klasifikatoriaus_ID As Integer, ByVal Tipas As String, ByVal Pavadinimas As String, ByVal Aprasymas As String, ByVal Anotacijos_laukas As String) As ZPDRIS_sluoksniaiRow
            Dim rowZPDRIS_sluoksniaiRow As ZPDRIS_sluoksniaiRow = CType(Me.NewRow,ZPDRIS_sluoksniaiRow)
            Dim columnValuesArray() As Object = New Object() {ID, Klasifikatoriaus_ID, Tipas, Pavadinimas, Aprasymas, Anotacijos_laukas}
            rowZPDRIS_sluoksniaiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowZPDRIS_sluoksniaiRow)
            Return rowZPDRIS_sluoksniaiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ZPDRIS_sluoksniaiDataTable = CType(MyBase.Clone,ZPDRIS_sluoksniaiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ZPDRIS_sluoksniaiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnKlasifikatoriaus_ID = MyBase.Columns("Klasifikatoriaus_ID")
            Me.columnTipas = MyBase.Columns("Tipas")
            Me.columnPavadinimas = MyBase.Columns("Pavadinimas")
            Me.columnAprasymas = MyBase.Columns("Aprasymas")
            Me.columnAnotacijos_laukas = MyBase.Columns("Anotacijos_laukas")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnKlasifikatoriaus_ID = New Global.System.Data.DataColumn("Klasifikatoriaus_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKlasifikatoriaus_ID)
            Me.columnTipas = New Global.System.Data.DataColumn("Tipas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipas)
            Me.columnPavadinimas = New Global.System.Data.DataColumn("Pavadinimas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPavadinimas)
            Me.columnAprasymas = New Global.System.Data.DataColumn("Aprasymas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprasymas)
            Me.columnAnotacijos_laukas = New Global.System.Data.DataColumn("Anotacijos_laukas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnotacijos_laukas)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnTipas.MaxLength = 10
            Me.columnPavadinimas.MaxLength = 20
            Me.columnAprasymas.MaxLength = 2147483647
            Me.columnAnotacijos_laukas.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ZPDRIS_sluoksniaiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ZPDRIS_sluoksniaiRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ZPDRIS_sluoksniaiRow
        Inherits Global.System.Data.DataRow
        
        Private tableZPDRIS_sluoksniai As ZPDRIS_sluoksniaiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableZPDRIS_sluoksniai = CType(Me.Table,ZPDRIS_sluoksniaiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableZPDRIS_sluoksniai.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableZPDRIS_sluoksniai.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Klasifikatoriaus_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_sluoksniai.Klasifikatoriaus_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Klasifikatoriaus_ID' in table 'ZPDRIS_sluoksniai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_sluoksniai.Klasifikatoriaus_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Tipas() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_sluoksniai.TipasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tipas' in table 'ZPDRIS_sluoksniai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_sluoksniai.TipasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Pavadinimas() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_sluoksniai.PavadinimasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pavadinimas' in table 'ZPDRIS_sluoksniai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_sluoksniai.PavadinimasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Aprasymas() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_sluoksniai.AprasymasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aprasymas' in table 'ZPDRIS_sluoksniai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_sluoksniai.AprasymasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Anotacijos_laukas() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_sluoksniai.Anotacijos_laukasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Anotacijos_laukas' in table 'ZPDRIS_sluoksniai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_sluoksniai.Anotacijos_laukasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function GetZPDRIS_atributiniai_laukaiRows() As ZPDRIS_atributiniai_laukaiRow()
            If (Me.Table.ChildRelations("ZPDRIS_sluoksniai_ZPDRIS_atributiniai_laukai") Is Nothing) Then
                Return New ZPDRIS_atributiniai_laukaiRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ZPDRIS_sluoksniai_ZPDRIS_atributiniai_laukai")),ZPDRIS_atributiniai_laukaiRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function GetZPDRIS_EO_savybesRows() As ZPDRIS_EO_savybesRow()
            If (Me.Table.ChildRelations("ZPDRIS_sluoksniai_ZPDRIS_EO_savybes") Is Nothing) Then
                Return New ZPDRIS_EO_savybesRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ZPDRIS_sluoksniai_ZPDRIS_EO_savybes")),ZPDRIS_EO_savybesRow())
            End If
        End Function
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class ZPDRIS_atributiniai_laukaiDataTable
        Inherits Global.System.Data.TypedTableBase(Of ZPDRIS_atributiniai_laukaiRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSluoksnio_ID As Global.System.Data.DataColumn
        
        Private columnPavadinimas As Global.System.Data.DataColumn
        
        Private columnTipo_ID As Global.System.Data.DataColumn
        
        Private columnIlgis As Global.System.Data.DataColumn
        
        Private columnTikslumas As Global.System.Data.DataColumn
        
        Private columnKlasifikatorius As Global.System.Data.DataColumn
        
        Private columnKelios_reiksmes As Global.System.Data.DataColumn
        
        Private columnPrivalomas As Global.System.Data.DataColumn
        
        Private columnAprasymas As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ZPDRIS_atributiniai_laukai"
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
        Public ReadOnly Property Sluoksnio_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSluoksnio_ID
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
        Public ReadOnly Property Kelios_reiksmesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKelios_reiksmes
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ZPDRIS_atributiniai_laukaiRow
            Get
                Return CType(Me.Rows(index),ZPDRIS_atributiniai_laukaiRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ZPDRIS_atributiniai_laukaiDataTable = CType(MyBase.Clone,ZPDRIS_atributiniai_laukaiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ZPDRIS_atributiniai_laukaiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSluoksnio_ID = MyBase.Columns("Sluoksnio_ID")
            Me.columnPavadinimas = MyBase.Columns("Pavadinimas")
            Me.columnTipo_ID = MyBase.Columns("Tipo_ID")
            Me.columnIlgis = MyBase.Columns("Ilgis")
            Me.columnTikslumas = MyBase.Columns("Tikslumas")
            Me.columnKlasifikatorius = MyBase.Columns("Klasifikatorius")
            Me.columnKelios_reiksmes = MyBase.Columns("Kelios_reiksmes")
            Me.columnPrivalomas = MyBase.Columns("Privalomas")
            Me.columnAprasymas = MyBase.Columns("Aprasymas")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSluoksnio_ID = New Global.System.Data.DataColumn("Sluoksnio_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSluoksnio_ID)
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
            Me.columnKelios_reiksmes = New Global.System.Data.DataColumn("Kelios_reiksmes", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKelios_reiksmes)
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
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ZPDRIS_atributiniai_laukaiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ZPDRIS_atributiniai_laukaiRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ZPDRIS_atributiniai_laukaiRow
        Inherits Global.System.Data.DataRow
        
        Private tableZPDRIS_atributiniai_laukai As ZPDRIS_atributiniai_laukaiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableZPDRIS_atributiniai_laukai = CType(Me.Table,ZPDRIS_atributiniai_laukaiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableZPDRIS_atributiniai_laukai.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableZPDRIS_atributiniai_laukai.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Sluoksnio_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_atributiniai_laukai.Sluoksnio_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sluoksnio_ID' in table 'ZPDRIS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_atributiniai_laukai.Sluoksnio_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Pavadinimas() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_atributiniai_laukai.PavadinimasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pavadinimas' in table 'ZPDRIS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_atributiniai_laukai.PavadinimasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Tipo_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_atributiniai_laukai.Tipo_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tipo_ID' in table 'ZPDRIS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_atributiniai_laukai.Tipo_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Ilgis() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_atributiniai_laukai.IlgisColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ilgis' in table 'ZPDRIS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_atributiniai_laukai.IlgisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Tikslumas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_atributiniai_laukai.TikslumasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tikslumas' in table 'ZPDRIS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_atributiniai_laukai.TikslumasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Klasifikatorius() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_atributiniai_laukai.KlasifikatoriusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Klasifikatorius' in table 'ZPDRIS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_atributiniai_laukai.KlasifikatoriusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Kelios_reiksmes() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_atributiniai_laukai.Kelios_reiksmesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kelios_reiksmes' in table 'ZPDRIS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_atributiniai_laukai.Kelios_reiksmesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Privalomas() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_atributiniai_laukai.PrivalomasColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Privalomas' in table 'ZPDRIS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_atributiniai_laukai.PrivalomasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Aprasymas() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_atributiniai_laukai.AprasymasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aprasymas' in table 'ZPDRIS_atributiniai_laukai' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_atributiniai_laukai.AprasymasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function IsIlgisNull() As Boolean
            Return Me.IsNull(Me.tableZPDRIS_atributiniai_laukai.IlgisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function IsKlasifikatoriusNull() As Boolean
            Return Me.IsNull(Me.tableZPDRIS_atributiniai_laukai.KlasifikatoriusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function GetZPDRIS_klasifikatoriaiRows() As ZPDRIS_klasifikatoriaiRow()
            If (Me.Table.ChildRelations("ZPDRIS_atributiniai_laukai_ZPDRIS_klasifikatoriai") Is Nothing) Then
                Return New ZPDRIS_klasifikatoriaiRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ZPDRIS_atributiniai_laukai_ZPDRIS_klasifikatoriai")),ZPDRIS_klasifikatoriaiRow())
            End If
        End Function
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class ZPDRIS_EO_savybesDataTable
        Inherits Global.System.Data.TypedTableBase(Of ZPDRIS_EO_savybesRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSluoksnio_ID As Global.System.Data.DataColumn
        
        Private columnSpalva As Global.System.Data.DataColumn
        
        Private columnLinijos_tipas As Global.System.Data.DataColumn
        
        Private columnStoris As Global.System.Data.DataColumn
        
        Private columnPermatomumas As Global.System.Data.DataColumn
        
        Private columnStrichas As Global.System.Data.DataColumn
        
        Private columnStricho_uzpildo_spalva As Global.System.Data.DataColumn
        
        Private columnStricho_kampas As Global.System.Data.DataColumn
        
        Private columnStricho_mastelis As Global.System.Data.DataColumn
        
        Private columnSalyga As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ZPDRIS_EO_savybes"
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
        Public ReadOnly Property Sluoksnio_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSluoksnio_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SpalvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpalva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Linijos_tipasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLinijos_tipas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property StorisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStoris
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property PermatomumasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPermatomumas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property StrichasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrichas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Stricho_uzpildo_spalvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStricho_uzpildo_spalva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Stricho_kampasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStricho_kampas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Stricho_mastelisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStricho_mastelis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SalygaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalyga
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ZPDRIS_EO_savybesRow
            Get
                Return CType(Me.Rows(index),ZPDRIS_EO_savybesRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddZPDRIS_EO_savybesRow(ByVal row As ZPDRIS_EO_savybesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ZPDRIS_EO_savybesDataTable = CType(MyBase.Clone,ZPDRIS_EO_savybesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ZPDRIS_EO_savybesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSluoksnio_ID = MyBase.Columns("Sluoksnio_ID")
            Me.columnSpalva = MyBase.Columns("Spalva")
            Me.columnLinijos_tipas = MyBase.Columns("Linijos_tipas")
            Me.columnStoris = MyBase.Columns("Storis")
            Me.columnPermatomumas = MyBase.Columns("Permatomumas")
            Me.columnStrichas = MyBase.Columns("Strichas")
            Me.columnStricho_uzpildo_spalva = MyBase.Columns("Stricho_uzpildo_spalva")
            Me.columnStricho_kampas = MyBase.Columns("Stricho_kampas")
            Me.columnStricho_mastelis = MyBase.Columns("Stricho_mastelis")
            Me.columnSalyga = MyBase.Columns("Salyga")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSluoksnio_ID = New Global.System.Data.DataColumn("Sluoksnio_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSluoksnio_ID)
            Me.columnSpalva = New Global.System.Data.DataColumn("Spalva", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpalva)
            Me.columnLinijos_tipas = New Global.System.Data.DataColumn("Linijos_tipas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLinijos_tipas)
            Me.columnStoris = New Global.System.Data.DataColumn("Storis", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStoris)
            Me.columnPermatomumas = New Global.System.Data.DataColumn("Permatomumas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPermatomumas)
            Me.columnStrichas = New Global.System.Data.DataColumn("Strichas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrichas)
            Me.columnStricho_uzpildo_spalva = New Global.System.Data.DataColumn("Stricho_uzpildo_spalva", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStricho_uzpildo_spalva)
            Me.columnStricho_kampas = New Global.System.Data.DataColumn("Stricho_kampas", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStricho_kampas)
            Me.columnStricho_mastelis = New Global.System.Data.DataColumn("Stricho_mastelis", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStricho_mastelis)
            Me.columnSalyga = New Global.System.Data.DataColumn("Salyga", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalyga)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnLinijos_tipas.MaxLength = 255
            Me.columnStrichas.MaxLength = 255
            Me.columnSalyga.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewZPDRIS_EO_savybesRow() As ZPDRIS_EO_savybesRow
            Return CType(Me.NewRow,ZPDRIS_EO_savybesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ZPDRIS_EO_savybesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ZPDRIS_EO_savybesRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ZPDRIS_EO_savybesRow
        Inherits Global.System.Data.DataRow
        
        Private tableZPDRIS_EO_savybes As ZPDRIS_EO_savybesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableZPDRIS_EO_savybes = CType(Me.Table,ZPDRIS_EO_savybesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableZPDRIS_EO_savybes.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Sluoksnio_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_EO_savybes.Sluoksnio_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sluoksnio_ID' in table 'ZPDRIS_EO_savybes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.Sluoksnio_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Spalva() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_EO_savybes.SpalvaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spalva' in table 'ZPDRIS_EO_savybes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.SpalvaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Linijos_tipas() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_EO_savybes.Linijos_tipasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Linijos_tipas' in table 'ZPDRIS_EO_savybes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.Linijos_tipasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Storis() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_EO_savybes.StorisColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Storis' in table 'ZPDRIS_EO_savybes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.StorisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Permatomumas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_EO_savybes.PermatomumasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Permatomumas' in table 'ZPDRIS_EO_savybes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.PermatomumasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Strichas() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_EO_savybes.StrichasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Strichas' in table 'ZPDRIS_EO_savybes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.StrichasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Stricho_uzpildo_spalva() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_EO_savybes.Stricho_uzpildo_spalvaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Stricho_uzpildo_spalva' in table 'ZPDRIS_EO_savybes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.Stricho_uzpildo_spalvaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Stricho_kampas() As Single
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_EO_savybes.Stricho_kampasColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Stricho_kampas' in table 'ZPDRIS_EO_savybes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.Stricho_kampasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Stricho_mastelis() As Single
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_EO_savybes.Stricho_mastelisColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Stricho_mastelis' in table 'ZPDRIS_EO_savybes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.Stricho_mastelisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Salyga() As String
            Get
                Try 
                    Return CType(Me(Me.tableZPDRIS_EO_savybes.SalygaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Salyga' in table 'ZPDRIS_EO_savybes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZPDRIS_EO_savybes.SalygaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function IsStrichasNull() As Boolean
            Return Me.IsNull(Me.tableZPDRIS_EO_savybes.StrichasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub SetStrichasNull()
            Me(Me.tableZPDRIS_EO_savybes.StrichasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub SetStricho_uzpildo_spalvaNull()
            Me(Me.tableZPDRIS_EO_savybes.Stricho_uzpildo_spalvaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub SetStricho_kampasNull()
            Me(Me.tableZPDRIS_EO_savybes.Stricho_kampasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub SetStricho_mastelisNull()
            Me(Me.tableZPDRIS_EO_savybes.Stricho_mastelisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function IsSalygaNull() As Boolean
            Return Me.IsNull(Me.tableZPDRIS_EO_savybes.SalygaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub SetSalygaNull()
            Me(Me.tableZPDRIS_EO_savybes.SalygaColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
