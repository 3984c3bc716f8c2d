' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.Colors): colours by index and transparency.

Namespace Autodesk.AutoCAD.Colors

    ''' <summary>
    ''' Imitates AutoCAD's Color and Transparency with index colours and alpha only; unlike AutoCAD,
    ''' this Color keeps no true-colour RGB value or colour-book name, so code that needs those
    ''' cannot be exercised against it.
    ''' </summary>
    Public Enum ColorMethod
        ByBlock = 193
        ByLayer = 192
        ByColor = 194
        ByAci = 195
        None = 200
    End Enum

    Public Class Color
        Private method As ColorMethod, index As Short

        ' ByLayer is index 256 and ByBlock index 0, whatever index is passed with them.
        Public Shared Function FromColorIndex(colorMethod As ColorMethod, colorIndex As Short) As Color
            Dim c As New Color With {.method = colorMethod, .index = colorIndex}
            If colorMethod = ColorMethod.ByLayer Then c.index = 256
            If colorMethod = ColorMethod.ByBlock Then c.index = 0
            Return c
        End Function
        Public ReadOnly Property ColorMethod As ColorMethod
            Get
                Return method
            End Get
        End Property
        Public ReadOnly Property ColorIndex As Short
            Get
                Return index
            End Get
        End Property
        Public ReadOnly Property IsByLayer As Boolean
            Get
                Return method = ColorMethod.ByLayer
            End Get
        End Property
        Public Overrides Function ToString() As String
            Select Case method
                Case ColorMethod.ByLayer : Return "BYLAYER"
                Case ColorMethod.ByBlock : Return "BYBLOCK"
                Case Else : Return index.ToString()
            End Select
        End Function
    End Class

    Public Enum TransparencyMethod
        ByLayer = 0
        ByBlock = 1
        ByAlpha = 2
        ErrorValue = 3
    End Enum

    Public Structure Transparency
        Private meth As TransparencyMethod, a As Byte
        Public Sub New(alpha As Byte)
            meth = TransparencyMethod.ByAlpha : a = alpha
        End Sub
        Public Sub New(method As TransparencyMethod)
            meth = method : a = 255
        End Sub
        Public ReadOnly Property TransparencyMethod As TransparencyMethod
            Get
                Return meth
            End Get
        End Property
        Public ReadOnly Property Alpha As Byte
            Get
                Return a
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return If(meth = TransparencyMethod.ByAlpha, "alpha " & a, meth.ToString())
        End Function
    End Structure

End Namespace
