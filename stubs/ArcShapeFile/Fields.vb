' Stands in for the ArcShapeFile .NET library (its attribute fields), with only the members that
' the plug-in calls.

Imports NetTopologySuite.IO.Esri.Dbf
Imports NetTopologySuite.IO.Esri.Dbf.Fields

Namespace ArcShapeFile

    ''' <summary>
    ''' One attribute field: its definition and the value of the current record.
    ''' </summary>
    Public Class Field
        Public ReadOnly Property Name As String
        Public ReadOnly Property Type As eFieldType
        Friend ReadOnly Size As Integer
        Friend ReadOnly Decimals As Integer

        ''' <summary>
        ''' The current record's value: Nothing for an empty field, otherwise String, Date,
        ''' Boolean or a number, as the field type holds it.
        ''' </summary>
        Public Property Value As Object

        Friend Sub New(name As String, type As eFieldType, size As Integer, decimals As Integer)
            Me.Name = name
            Me.Type = type
            Me.Size = size
            Me.Decimals = decimals
        End Sub

        ''' <summary>
        ''' A fresh dBASE field definition for this field (a file write needs its own objects).
        ''' </summary>
        Friend Function ToDbfField() As DbfField
            Select Case Type
                Case eFieldType.ftINTEGER
                    Return New DbfNumericInt32Field(Name, If(Size > 0, Size, 5))
                Case eFieldType.ftLONG
                    Return New DbfNumericInt64Field(Name, If(Size > 0, Size, 10))
                Case eFieldType.ftLOGICAL
                    Return New DbfLogicalField(Name, 1)
                Case eFieldType.ftDOUBLE
                    If Size > 0 Then Return New DbfNumericDoubleField(Name, Size, Decimals)
                    Return New DbfNumericDoubleField(Name, 19, 11)
                Case eFieldType.ftDATE
                    Return New DbfDateField(Name, 8)
                Case eFieldType.ftSTRING
                    Return New DbfCharacterField(Name, If(Size > 0, Size, 10))
                Case eFieldType.ftFLOAT
                    If Size > 0 Then Return New DbfFloatField(Name, Size, Decimals)
                    Return New DbfFloatField(Name, 19, 11)
                Case Else
                    Throw New NotSupportedException("Field " & Name & ": type code " & CInt(Type).ToString & " has no dBASE field here.")
            End Select
        End Function

        ''' <summary>
        ''' The value converted to what the dBASE field of this type stores.
        ''' </summary>
        Friend Function DbfValue(v As Object) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
            Select Case Type
                Case eFieldType.ftINTEGER : Return CInt(v)
                Case eFieldType.ftLONG : Return CLng(v)
                Case eFieldType.ftLOGICAL : Return CBool(v)
                Case eFieldType.ftDOUBLE, eFieldType.ftFLOAT : Return CDbl(v)
                Case eFieldType.ftDATE : Return CDate(v)
                Case Else : Return CStr(v)
            End Select
        End Function

        ''' <summary>
        ''' The type code that a field read from a file reports.
        ''' </summary>
        Friend Shared Function TypeOfDbfField(f As DbfField) As eFieldType
            Select Case f.FieldType
                Case DbfType.Character : Return eFieldType.ftSTRING
                Case DbfType.Date : Return eFieldType.ftDATE
                Case DbfType.Logical : Return eFieldType.ftLOGICAL
                Case DbfType.Float : Return eFieldType.ftDOUBLE
                Case Else
                    If f.NumericScale > 0 Then Return eFieldType.ftDOUBLE
                    If f.Length <= 5 Then Return eFieldType.ftINTEGER
                    Return eFieldType.ftLONG
            End Select
        End Function
    End Class

    ''' <summary>
    ''' The fields of a shapefile, in dBASE column order.
    ''' </summary>
    Public Class Fields
        Private ReadOnly list As New List(Of Field)

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Field
            Get
                Return list(index)
            End Get
        End Property

        ''' <summary>
        ''' Defines a field; size and decimals of 0 take the type's default width.
        ''' </summary>
        Public Sub Add(name As String, fieldType As eFieldType, Optional size As Short = 0, Optional decimals As Short = 0)
            list.Add(New Field(name, fieldType, size, decimals))
        End Sub

        Friend Sub AddRead(f As DbfField)
            list.Add(New Field(f.Name, Field.TypeOfDbfField(f), f.Length, f.NumericScale))
        End Sub

        Friend Sub ClearValues()
            For Each f In list
                f.Value = Nothing
            Next
        End Sub
    End Class

End Namespace
