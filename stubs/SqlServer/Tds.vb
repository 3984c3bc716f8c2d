' Stands in for SQL Server LocalDB: the TDS 7.4 byte formats the server side needs (tokens written to the
' client, RPC parameter values read from it) and the SQL Server column types that result sets carry.
Imports System.Globalization
Imports System.IO
Imports System.Text

''' <summary>The SQL Server types a result column is sent as.</summary>
Friend Enum SqlType
    Int
    Bit
    Real
    Float
    NVarChar
    DateTime
End Enum

''' <summary>A result column: name, type and size (Int: bytes 1/2/4/8; NVarChar: characters, -1 for MAX).</summary>
Friend Class ColumnInfo
    Public Name As String
    Public Type As SqlType
    Public Size As Integer
End Class

Friend Class TdsWriter

    Private ReadOnly ms As New MemoryStream()
    Private Shared ReadOnly BaseDate As New DateTime(1900, 1, 1)

    Function ToArray() As Byte()
        Return ms.ToArray()
    End Function

    Sub U8(v As Integer)
        ms.WriteByte(CByte(v And &HFF))
    End Sub

    Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub

    Sub U16BE(v As Integer)
        U8(v >> 8) : U8(v)
    End Sub

    Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Sub Bytes(b As Byte())
        ms.Write(b, 0, b.Length)
    End Sub

    Sub BVarChar(s As String)
        U8(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub Token(type As Integer, body As TdsWriter)
        Dim b = body.ToArray()
        U8(type) : U16(b.Length) : Bytes(b)
    End Sub

    ''' <summary>DONE (&amp;HFD), DONEPROC (&amp;HFE) or DONEINPROC (&amp;HFF).</summary>
    Function Done(token As Integer, status As Integer, command As Integer, count As Long) As TdsWriter
        U8(token) : U16(status) : U16(command) : I64(count)
        Return Me
    End Function

    Sub ErrorToken(number As Integer, message As String, Optional severity As Integer = 16)
        Dim b As New TdsWriter()
        ' The state and, below, the line number are fixed at 1, whereas SQL Server sends the
        ' error's own state and the line of the batch where it arose.
        b.I32(number) : b.U8(1) : b.U8(severity)
        b.U16(message.Length) : b.Bytes(Encoding.Unicode.GetBytes(message))
        b.BVarChar("ZKADA-SQL") : b.BVarChar("") : b.I32(1)
        Token(&HAA, b)
    End Sub

    Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        Dim b As New TdsWriter()
        b.U8(type) : b.BVarChar(Left(newValue, 255)) : b.BVarChar(oldValue)
        Token(&HE3, b)
    End Sub

    Sub EnvChangeBytes(type As Integer, newValue As Byte(), oldValue As Byte())
        Dim b As New TdsWriter()
        b.U8(type) : b.U8(newValue.Length) : b.Bytes(newValue) : b.U8(oldValue.Length) : b.Bytes(oldValue)
        Token(&HE3, b)
    End Sub

    ''' <summary>LOGINACK: T-SQL interface, TDS 7.4, server version 13.0.4001.</summary>
    Sub LoginAck()
        Dim b As New TdsWriter()
        b.U8(1) : b.Bytes({&H74, 0, 0, 4}) : b.BVarChar("Microsoft SQL Server") : b.Bytes({13, 0, &HF, &HA1})
        Token(&HAD, b)
    End Sub

    ''' <summary>COLMETADATA, then one ROW token per row.</summary>
    Sub Rows(columns As List(Of ColumnInfo), rows As List(Of Object()))
        U8(&H81) : U16(columns.Count)
        For Each c In columns
            ' Every column is flagged nullable, whereas SQL Server clears that flag for NOT NULL
            ' columns.
            I32(0) : U16(&H9)   ' user type; flags: nullable, read/write
            Select Case c.Type
                Case SqlType.Int : U8(&H26) : U8(c.Size)
                Case SqlType.Bit : U8(&H68) : U8(1)
                Case SqlType.Real : U8(&H6D) : U8(4)
                Case SqlType.Float : U8(&H6D) : U8(8)
                Case SqlType.DateTime : U8(&H6F) : U8(8)
                Case SqlType.NVarChar : U8(&HE7) : U16(If(c.Size < 0, &HFFFF, c.Size * 2)) : Bytes(TdsSession.Collation)
            End Select
            BVarChar(c.Name)
        Next
        For Each row In rows
            U8(&HD1)
            For i = 0 To columns.Count - 1
                Value(columns(i), row(i))
            Next
        Next
    End Sub

    Private Sub Value(c As ColumnInfo, v As Object)
        Dim inv = CultureInfo.InvariantCulture
        If c.Type = SqlType.NVarChar Then
            If v Is Nothing Then
                If c.Size < 0 Then I64(-1) Else U16(&HFFFF)
                Return
            End If
            Dim s = If(TypeOf v Is Double, CDbl(v).ToString("R", inv), Convert.ToString(v, inv))
            Dim b = Encoding.Unicode.GetBytes(s)
            If c.Size < 0 Then
                I64(b.Length)
                If b.Length > 0 Then I32(b.Length) : Bytes(b)
                I32(0)
            Else
                U16(b.Length) : Bytes(b)
            End If
            Return
        End If
        If v Is Nothing Then U8(0) : Return
        Select Case c.Type
            Case SqlType.Int
                Dim n = Convert.ToInt64(v, inv)
                U8(c.Size)
                Select Case c.Size
                    Case 1 : U8(CInt(n))
                    Case 2 : U16(CInt(n))
                    Case 4 : I32(CInt(n))
                    Case Else : I64(n)
                End Select
            Case SqlType.Bit
                U8(1)
                U8(If(TypeOf v Is String, If(CStr(v) = "1" OrElse CStr(v).Equals("true", StringComparison.OrdinalIgnoreCase), 1, 0),
                      If(Convert.ToDouble(v, inv) <> 0, 1, 0)))
            Case SqlType.Real
                U8(4) : Bytes(BitConverter.GetBytes(CSng(Convert.ToDouble(v, inv))))
            Case SqlType.Float
                U8(8) : Bytes(BitConverter.GetBytes(Convert.ToDouble(v, inv)))
            Case SqlType.DateTime
                Dim d = DateTime.Parse(CStr(v), inv, DateTimeStyles.None)
                Dim days = (d.Date - BaseDate).Days
                Dim t = CLng(Math.Round(d.TimeOfDay.Ticks * 3 / 100000.0))
                If t >= 25920000 Then days += 1 : t -= 25920000
                U8(8) : I32(days) : I32(CInt(t))
        End Select
    End Sub

    ''' <summary>How a DateTime value is kept in SQLite (text, SQL Server's datetime precision).</summary>
    Shared Function DateText(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function

End Class

Friend Class TdsReader

    Private ReadOnly b As Byte()
    Public Position As Integer
    Private Shared ReadOnly BaseDate As New DateTime(1900, 1, 1)

    Sub New(data As Byte())
        b = data
    End Sub

    Function Take(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Buffer.BlockCopy(b, Position, r, 0, n)
        Position += n
        Return r
    End Function

    Function U8() As Integer
        Position += 1
        Return b(Position - 1)
    End Function

    Function U16() As Integer
        Position += 2
        Return BitConverter.ToUInt16(b, Position - 2)
    End Function

    Function I32() As Integer
        Position += 4
        Return BitConverter.ToInt32(b, Position - 4)
    End Function

    Function I64() As Long
        Position += 8
        Return BitConverter.ToInt64(b, Position - 8)
    End Function

    Function Chars(n As Integer) As String
        Return Encoding.Unicode.GetString(Take(n * 2))
    End Function

    ''' <summary>One RPC parameter's TYPE_INFO and value, as the value SQLite binds (Long, Double, String or Nothing).</summary>
    Function ParamValue() As Object
        Dim type = U8()
        Select Case type
            Case &H26, &H68, &H6D, &H6F   ' INTN, BITN, FLTN, DATETIMN
                U8()
                Dim len = U8()
                If len = 0 Then Return Nothing
                Return Fixed(type, len)
            Case &H30 : Return Fixed(&H26, 1)
            Case &H34 : Return Fixed(&H26, 2)
            Case &H38 : Return Fixed(&H26, 4)
            Case &H7F : Return Fixed(&H26, 8)
            Case &H32 : Return Fixed(&H68, 1)
            Case &H3B : Return Fixed(&H6D, 4)
            Case &H3E : Return Fixed(&H6D, 8)
            Case &H3D : Return Fixed(&H6F, 8)
            Case &HE7, &HEF, &HA7, &HAF   ' NVARCHAR, NCHAR, VARCHAR, CHAR
                Dim max = U16()
                Position += 5
                Dim data As Byte()
                If max = &HFFFF Then
                    data = Plp()
                Else
                    Dim len = U16()
                    data = If(len = &HFFFF, Nothing, Take(len))
                End If
                Return Text(type, data)
            Case &H63, &H23   ' NTEXT, TEXT
                I32()
                Position += 5
                Dim len = I32()
                Return Text(type, If(len = -1, Nothing, Take(len)))
            Case Else
                ' DECIMAL, MONEY, binary, GUID and the newer date and time parameter types end
                ' here, whereas SQL Server accepts them as parameters.
                Throw New NotSupportedException($"parameter type 0x{type:X2}")
        End Select
    End Function

    Private Function Fixed(type As Integer, len As Integer) As Object
        Select Case type
            Case &H26
                Select Case len
                    Case 1 : Return CLng(U8())
                    Case 2
                        Position += 2
                        Return CLng(BitConverter.ToInt16(b, Position - 2))
                    Case 4 : Return CLng(I32())
                    Case Else : Return I64()
                End Select
            Case &H68 : Return If(U8() <> 0, 1L, 0L)
            Case &H6D
                ' A real is kept as the double its shortest text names, so 0.1F and a script's 0.1 compare equal.
                If len = 4 Then Return Double.Parse(BitConverter.ToSingle(Take(4), 0).ToString("R", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
                Return BitConverter.ToDouble(Take(8), 0)
            Case Else
                If len = 4 Then
                    Dim days = U16(), minutes = U16()
                    Return TdsWriter.DateText(BaseDate.AddDays(days).AddMinutes(minutes))
                End If
                Dim d = I32(), t = CLng(I32()) And &HFFFFFFFFL
                Return TdsWriter.DateText(BaseDate.AddDays(d).AddTicks(CLng(Math.Round(t * 100000 / 3.0))))
        End Select
    End Function

    Private Function Plp() As Byte()
        Dim total = I64()
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim chunk = I32()
            If chunk = 0 Then Return ms.ToArray()
            ms.Write(Take(chunk), 0, chunk)
        Loop
    End Function

    Private Shared Function Text(type As Integer, data As Byte()) As String
        If data Is Nothing Then Return Nothing
        If type = &HE7 OrElse type = &HEF OrElse type = &H63 Then Return Encoding.Unicode.GetString(data)
        ' Single-byte text is decoded as Latin-1, and the collation sent before it is skipped,
        ' whereas SQL Server decodes it by that collation's code page.
        Return Encoding.Latin1.GetString(data)
    End Function

End Class
