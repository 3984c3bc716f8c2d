' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.Runtime): command and LISP attributes,
' the extension-application interface, AutoCAD's exception, class names and the progress meter.

Namespace Autodesk.AutoCAD.Runtime

    <Flags>
    Public Enum CommandFlags
        Modal = 0
        Transparent = 1
        UsePickSet = 2
    End Enum

    <AttributeUsage(AttributeTargets.Method, AllowMultiple:=True)>
    Public Class CommandMethodAttribute
        Inherits Attribute
        Public ReadOnly Property GroupName As String
        Public ReadOnly Property GlobalName As String
        Public ReadOnly Property Flags As CommandFlags
        Public Sub New(globalName As String)
            Me.GlobalName = globalName
        End Sub
        Public Sub New(globalName As String, flags As CommandFlags)
            Me.GlobalName = globalName : Me.Flags = flags
        End Sub
        Public Sub New(groupName As String, globalName As String, flags As CommandFlags)
            Me.GroupName = groupName : Me.GlobalName = globalName : Me.Flags = flags
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Method, AllowMultiple:=True)>
    Public Class LispFunctionAttribute
        Inherits Attribute
        Public ReadOnly Property GlobalName As String
        Public Sub New(globalName As String)
            Me.GlobalName = globalName
        End Sub
    End Class

    Public Interface IExtensionApplication
        Sub Initialize()
        Sub Terminate()
    End Interface

    Public Enum ErrorStatus
        InvalidInput = 5
        KeyNotFound = 52
        DuplicateKey = 63
        WasErased = 84
        NullObjectId = 13
        DuplicateRecordName = 90
        UndefinedLineType = 232
        InvalidIndex = 35
        FileNotFound = 290
        NotApplicable = 3
        BadDxfSequence = 250
    End Enum

    Public Class Exception
        Inherits System.Exception
        Public ReadOnly Property ErrorStatus As ErrorStatus
        Public Sub New(status As ErrorStatus)
            MyBase.New("e" & status.ToString())
            ErrorStatus = status
        End Sub
        Public Sub New(status As ErrorStatus, message As String)
            MyBase.New("e" & status.ToString() & ": " & message)
            ErrorStatus = status
        End Sub
    End Class

    Public Enum LispDataType
        None = 5000
        [Double] = 5001
        Point2d = 5002
        [Int16] = 5003
        Angle = 5004
        Text = 5005
        SelectionSet = 5007
        ObjectId = 5006
        [Int32] = 5010
        Point3d = 5009
        ListBegin = 5016
        ListEnd = 5017
        DottedPair = 5018
        Nil = 5019
        T_atom = 5021
    End Enum

    Public Class DisposableWrapper
        Implements IDisposable
        <AcadStandIn.NotState> Private disposed As Boolean
        ''' <summary>
        ''' Dispose here only runs Disposing, and only once, while AutoCAD's DisposableWrapper also
        ''' releases the native object it wraps.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If Not disposed Then Disposing()
            disposed = True
        End Sub
        Protected Overridable Sub Disposing()
        End Sub
    End Class

    Public Class RXClass
        Public ReadOnly Property Name As String
        Friend Sub New(name As String)
            Me.Name = name
        End Sub
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Class RXObject
        Inherits DisposableWrapper
        ' The AutoCAD class name (AcDbPolyline ...) and DXF name (LWPOLYLINE ...) of the object.
        Friend Overridable ReadOnly Property ClassName As String
            Get
                ' A class that does not override this takes its name from its .NET type, so DBText
                ' would read AcDbDBText here, while AutoCAD names it AcDbText (DXF TEXT).
                Return "AcDb" & [GetType]().Name
            End Get
        End Property
        Friend Overridable ReadOnly Property DxfName As String
            Get
                Return [GetType]().Name.ToUpperInvariant()
            End Get
        End Property
        Public Function GetRXClass() As RXClass
            Return New RXClass(ClassName)
        End Function
    End Class

    ' Reports progress on standard output.
    Public Class ProgressMeter
        Inherits DisposableWrapper
        Private limit As Integer, pos As Integer
        Public Sub Start(displayString As String)
            pos = 0
            Console.WriteLine(displayString)
        End Sub
        Public Sub SetLimit(max As Integer)
            limit = max
        End Sub
        ''' <summary>
        ''' Steps are only counted: nothing shows until Stop prints the count, whereas AutoCAD's
        ''' meter updates a status-bar bar.
        ''' </summary>
        Public Sub MeterProgress()
            pos += 1
        End Sub
        Public Sub [Stop]()
            Console.WriteLine("(" & pos & "/" & limit & ")")
        End Sub
    End Class

End Namespace
