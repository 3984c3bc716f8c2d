' Stands in for SQL Server LocalDB: one database, kept as a SQLite file. It runs the T-SQL that the plug-in
' and the updater send, translating only their forms ([dbo]. prefixes, N'..' strings, INT IDENTITY,
' CLUSTERED, (MAX), SCOPE_IDENTITY(), ALTER TABLE .. ALTER COLUMN) and reporting SQL Server's errors.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite
Imports SQLitePCL

''' <summary>What one statement gave: rows, or a row count, or an error.</summary>
Friend Class StatementResult
    ''' <summary>TDS current-command code of the DONE token (SELECT &amp;HC1, INSERT &amp;HC3, DELETE &amp;HC4, UPDATE &amp;HC5).</summary>
    Public Command As Integer
    Public HasCount As Boolean
    Public Count As Long
    Public Columns As List(Of ColumnInfo)
    Public Rows As List(Of Object())
    Public ErrorNumber As Integer
    Public ErrorMessage As String
End Class

''' <summary>A failing statement, with SQL Server's error number and text.</summary>
Friend Class SqlError
    Inherits Exception

    Public ReadOnly Number As Integer

    Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

Friend Class SqliteDatabase
    Implements IDisposable

    Private Shared ReadOnly CreateLock As New Object()
    Private Shared ReadOnly TokenPattern As New Regex("\s+|--[^\n]*|/\*.*?\*/|[Nn]?'(?:[^']|'')*'|\[(?:[^\]]|\]\])*\]|""(?:[^""]|"""")*""|[\w@#$]+|.", RegexOptions.Singleline)
    Private ReadOnly conn As SqliteConnection
    Private ReadOnly h As sqlite3

    ''' <summary>The database's name: the full path of its file.</summary>
    ReadOnly Property Name As String

    Private Sub New(path As String, create As Boolean)
        Name = path
        conn = New SqliteConnection(New SqliteConnectionStringBuilder With {
            .DataSource = path, .Pooling = False,
            .Mode = If(create, SqliteOpenMode.ReadWriteCreate, SqliteOpenMode.ReadWrite)}.ToString())
        conn.Open()
        h = conn.Handle
        raw.sqlite3_busy_timeout(h, 30000)
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        conn.Dispose()
    End Sub

    ''' <summary>Opens the database file, first building it from the schema script when it does not exist.</summary>
    Shared Function Open(path As String) As SqliteDatabase
        path = IO.Path.GetFullPath(path)
        SyncLock CreateLock
            ' A database file that does not exist is built here from the schema script, or left
            ' empty. SQL Server instead refuses to attach a database file that is not there.
            If Not File.Exists(path) Then Create(path)
        End SyncLock
        Return New SqliteDatabase(path, False)
    End Function

    Private Shared Sub Create(path As String)
        Dim temp = path & ".new"
        File.Delete(temp)
        Try
            Using d As New SqliteDatabase(temp, True)
                If SchemaScript IsNot Nothing Then
                    d.Exec("BEGIN")
                    For Each batch In Regex.Split(File.ReadAllText(SchemaScript), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                        For Each r In d.Execute(batch, Nothing)
                            If r.ErrorNumber <> 0 Then Throw New InvalidDataException($"{SchemaScript}: {r.ErrorMessage}")
                        Next
                    Next
                    d.Exec("COMMIT")
                End If
            End Using
            File.Move(temp, path)
        Catch
            File.Delete(temp)
            Throw
        End Try
    End Sub

    ''' <summary>Runs a batch statement by statement; it stops at the first error, which ends the list.</summary>
    Function Execute(sql As String, parameters As Dictionary(Of String, Object)) As List(Of StatementResult)
        Dim results As New List(Of StatementResult)
        Dim statement As New List(Of String)
        For Each t In TokenPattern.Matches(sql).Select(Function(m) m.Value).Append(";")
            If t <> ";" Then statement.Add(t) : Continue For
            If statement.Any(Function(s) Not IsSpace(s)) Then
                Try
                    results.Add(ExecuteOne(Translate(statement), parameters))
                Catch ex As SqlError
                    results.Add(New StatementResult With {.ErrorNumber = ex.Number, .ErrorMessage = ex.Message})
                    ' The rest of the batch is dropped after any error. SQL Server goes on with
                    ' the next statement after statement-level errors such as a key violation.
                    Exit For
                End Try
            End If
            statement.Clear()
        Next
        Return results
    End Function

    Private Shared Function IsSpace(t As String) As Boolean
        Return Char.IsWhiteSpace(t(0)) OrElse t.StartsWith("--") OrElse t.StartsWith("/*")
    End Function

    ''' <summary>The T-SQL forms that SQLite has otherwise: [dbo]. and dbo. go, N'..' is '..', INT IDENTITY (1, 1) is
    ''' INTEGER (SQLite's row id, numbered as an identity), CLUSTERED goes, (MAX) is (-1), SCOPE_IDENTITY is last_insert_rowid.</summary>
    Private Shared Function Translate(tokens As List(Of String)) As List(Of String)
        Dim out As New List(Of String)
        Dim i = 0
        Do While i < tokens.Count
            Dim t = tokens(i), u = t.ToUpperInvariant()
            If (u = "DBO" OrElse u = "[DBO]") AndAlso i + 1 < tokens.Count AndAlso tokens(i + 1) = "." Then
                i += 1
            ElseIf u.StartsWith("N'") Then
                out.Add(t.Substring(1))
            ElseIf u = "SCOPE_IDENTITY" Then
                out.Add("last_insert_rowid")
            ElseIf u = "IDENTITY" Then
                Dim p = out.FindLastIndex(Function(s) Not IsSpace(s))
                If p >= 0 AndAlso out(p).ToUpperInvariant() = "INT" Then out(p) = "INTEGER"
                Dim j = NextWord(tokens, i)
                ' The seed and increment are skipped, so ids come from SQLite's row id, one past
                ' the largest present. After the row with id 7 is deleted from ids 1 to 7, the
                ' next insert gets 7 again. SQL Server would give 8, and it would honour a seed
                ' such as IDENTITY (100, 5).
                If j < tokens.Count AndAlso tokens(j) = "(" Then i = tokens.IndexOf(")", j)
            ElseIf u = "MAX" AndAlso out.LastOrDefault(Function(s) Not IsSpace(s)) = "(" AndAlso NextWord(tokens, i) < tokens.Count AndAlso tokens(NextWord(tokens, i)) = ")" Then
                out.Add("-1")
            ElseIf u <> "CLUSTERED" AndAlso u <> "NONCLUSTERED" Then
                out.Add(t)
            End If
            i += 1
        Loop
        Return out
    End Function

    Private Shared Function NextWord(tokens As List(Of String), i As Integer) As Integer
        Do
            i += 1
        Loop While i < tokens.Count AndAlso IsSpace(tokens(i))
        Return i
    End Function

    Private Function ExecuteOne(tokens As List(Of String), parameters As Dictionary(Of String, Object)) As StatementResult
        Dim words = tokens.Where(Function(s) Not IsSpace(s)).Select(Function(s) s.ToUpperInvariant()).ToList()
        If words.Count > 6 AndAlso words(0) = "ALTER" AndAlso words(3) = "ALTER" AndAlso words(4) = "COLUMN" Then
            AlterColumn(tokens.Where(Function(s) Not IsSpace(s)).ToList())
            Return New StatementResult()
        End If
        Dim result As New StatementResult()
        Select Case words(0)
            Case "SELECT" : result.Command = &HC1
            Case "INSERT" : result.Command = &HC3
            Case "DELETE" : result.Command = &HC4
            Case "UPDATE" : result.Command = &HC5
        End Select
        result.HasCount = result.Command <> 0
        Dim table = If(words.Count > 2, Unquote(tokens.Where(Function(s) Not IsSpace(s))(2)), "")
        Dim stmt As sqlite3_stmt = Nothing
        If raw.sqlite3_prepare_v2(h, String.Concat(tokens), stmt) <> raw.SQLITE_OK Then Throw Failure(table)
        Using stmt
            For i = 1 To raw.sqlite3_bind_parameter_count(stmt)
                Dim name = raw.sqlite3_bind_parameter_name(stmt, i).utf8_to_string()
                Dim v As Object = Nothing
                If parameters Is Nothing OrElse name Is Nothing OrElse Not parameters.TryGetValue(name, v) Then
                    Throw New SqlError(137, $"Must declare the scalar variable ""{name}"".")
                End If
                If v Is Nothing Then
                    raw.sqlite3_bind_null(stmt, i)
                ElseIf TypeOf v Is Long Then
                    raw.sqlite3_bind_int64(stmt, i, CLng(v))
                ElseIf TypeOf v Is Double Then
                    raw.sqlite3_bind_double(stmt, i, CDbl(v))
                Else
                    raw.sqlite3_bind_text(stmt, i, CStr(v))
                End If
            Next
            Dim n = raw.sqlite3_column_count(stmt)
            Dim rows As New List(Of Object())
            Do
                Dim rc = raw.sqlite3_step(stmt)
                If rc = raw.SQLITE_DONE Then Exit Do
                If rc <> raw.SQLITE_ROW Then Throw Failure(table)
                Dim row(n - 1) As Object
                For c = 0 To n - 1
                    Select Case raw.sqlite3_column_type(stmt, c)
                        Case raw.SQLITE_NULL : row(c) = Nothing
                        Case raw.SQLITE_INTEGER : row(c) = raw.sqlite3_column_int64(stmt, c)
                        Case raw.SQLITE_FLOAT : row(c) = raw.sqlite3_column_double(stmt, c)
                        Case Else : row(c) = raw.sqlite3_column_text(stmt, c).utf8_to_string()
                    End Select
                Next
                rows.Add(row)
            Loop
            If n > 0 Then
                result.Rows = rows
                result.Count = rows.Count
                result.Columns = Enumerable.Range(0, n).Select(Function(c) Describe(stmt, c, rows)).ToList()
            ElseIf result.HasCount Then
                result.Count = raw.sqlite3_changes(h)
            End If
        End Using
        Return result
    End Function

    ''' <summary>A result column's SQL Server type: from its declared type, else (an expression) from its values.</summary>
    Private Shared Function Describe(stmt As sqlite3_stmt, c As Integer, rows As List(Of Object())) As ColumnInfo
        Dim info As New ColumnInfo With {.Name = raw.sqlite3_column_name(stmt, c).utf8_to_string()}
        Dim m = Regex.Match(If(raw.sqlite3_column_decltype(stmt, c).utf8_to_string(), "").ToUpperInvariant().Replace(" ", ""), "^([A-Z]+)(?:\((-?\d+))?")
        Dim size = If(m.Groups(2).Success, CInt(m.Groups(2).Value), -1)
        Select Case m.Groups(1).Value
            Case "INT", "INTEGER" : info.Type = SqlType.Int : info.Size = 4
            Case "SMALLINT" : info.Type = SqlType.Int : info.Size = 2
            Case "TINYINT" : info.Type = SqlType.Int : info.Size = 1
            Case "BIGINT" : info.Type = SqlType.Int : info.Size = 8
            Case "BIT" : info.Type = SqlType.Bit
            Case "REAL" : info.Type = SqlType.Real
            Case "FLOAT" : info.Type = If(size > 0 AndAlso size <= 24, SqlType.Real, SqlType.Float)
            ' DATE, DATETIME2 and SMALLDATETIME columns all go to the client as datetime, whereas
            ' SQL Server sends each as its own type.
            Case "DATETIME", "SMALLDATETIME", "DATETIME2", "DATE" : info.Type = SqlType.DateTime
            Case "NVARCHAR", "NCHAR", "VARCHAR", "CHAR", "NTEXT", "TEXT"
                ' VARCHAR, CHAR and TEXT columns are also sent as nvarchar, where SQL Server would
                ' send them as single-byte character types.
                info.Type = SqlType.NVarChar
                info.Size = If(size > 0 AndAlso size <= 4000, size, -1)
            Case Else
                Dim values = rows.Select(Function(r) r(c)).Where(Function(v) v IsNot Nothing).ToList()
                If values.Count > 0 AndAlso TypeOf values(0) Is Double Then
                    info.Type = SqlType.Float
                ElseIf values.Count > 0 AndAlso TypeOf values(0) Is String Then
                    info.Type = SqlType.NVarChar
                    info.Size = If(values.Any(Function(v) CStr(v).Length > 4000), -1, 4000)
                Else
                    info.Type = SqlType.Int
                    info.Size = If(values.All(Function(v) TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), 4, 8)
                End If
        End Select
        Return info
    End Function

    ''' <summary>ALTER TABLE t ALTER COLUMN c type [NULL | NOT NULL]: SQLite has no such form, so the table is rebuilt
    ''' with the column's new declared type (rows, keys and the other columns as they were).</summary>
    Private Sub AlterColumn(words As List(Of String))
        Dim table = Unquote(words(2)), column = Unquote(words(5))
        Dim type = words.Skip(6).ToList()
        Dim notNull = False
        If type.Count > 1 AndAlso type(type.Count - 1).ToUpperInvariant() = "NULL" Then
            notNull = type(type.Count - 2).ToUpperInvariant() = "NOT"
            type.RemoveRange(type.Count - If(notNull, 2, 1), If(notNull, 2, 1))
        End If
        Dim cols As New List(Of String())   ' name, type, notnull, default, pk
        Dim stmt As sqlite3_stmt = Nothing
        raw.sqlite3_prepare_v2(h, $"PRAGMA table_info({Quote(table)})", stmt)
        Using stmt
            Do While raw.sqlite3_step(stmt) = raw.SQLITE_ROW
                cols.Add(Enumerable.Range(1, 5).Select(Function(c) raw.sqlite3_column_text(stmt, c).utf8_to_string()).ToArray())
            Loop
        End Using
        If cols.Count = 0 Then Throw New SqlError(4902, $"Cannot find the object ""{table}"" because it does not exist or you do not have permissions.")
        Dim target = cols.FindIndex(Function(c) c(0).Equals(column, StringComparison.OrdinalIgnoreCase))
        If target < 0 Then Throw New SqlError(4924, $"ALTER TABLE ALTER COLUMN failed because column '{column}' does not exist in table '{table}'.")
        cols(target)(1) = String.Join(" ", type)
        cols(target)(2) = If(notNull, "1", "0")
        Dim defs = cols.Select(Function(c) $"{Quote(c(0))} {c(1)}{If(c(2) = "1", " NOT NULL", "")}{If(c(3) Is Nothing, "", " DEFAULT " & c(3))}").ToList()
        Dim keys = cols.Where(Function(c) c(4) <> "0").OrderBy(Function(c) CInt(c(4))).Select(Function(c) Quote(c(0))).ToList()
        ' The rebuilt table keeps only the columns, NOT NULL, defaults and the primary key, so the
        ' table's other constraints and indexes are not carried over. SQL Server's ALTER COLUMN
        ' leaves the rest of the table's definition in place.
        If keys.Count > 0 Then defs.Add($"PRIMARY KEY ({String.Join(", ", keys)})")
        Exec("SAVEPOINT alter_column")
        Try
            Exec($"CREATE TABLE zkada_rebuild ({String.Join(", ", defs)}); INSERT INTO zkada_rebuild SELECT * FROM {Quote(table)};
                   DROP TABLE {Quote(table)}; ALTER TABLE zkada_rebuild RENAME TO {Quote(table)}; RELEASE alter_column")
        Catch
            raw.sqlite3_exec(h, "ROLLBACK TO alter_column; RELEASE alter_column")
            Throw
        End Try
    End Sub

    Private Sub Exec(sql As String)
        If raw.sqlite3_exec(h, sql) <> raw.SQLITE_OK Then Throw Failure("")
    End Sub

    Private Shared Function Quote(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    Private Shared Function Unquote(name As String) As String
        If name.StartsWith("[") Then Return name.Substring(1, name.Length - 2).Replace("]]", "]")
        If name.StartsWith("""") Then Return name.Substring(1, name.Length - 2).Replace("""""", """")
        Return name
    End Function

    ''' <summary>SQLite's last error as SQL Server's error number and text.</summary>
    Private Function Failure(table As String) As SqlError
        Dim message = raw.sqlite3_errmsg(h).utf8_to_string()
        Dim m = Regex.Match(message, "^no such table: (?:\w+\.)?(.+)$")
        If m.Success Then Return New SqlError(208, $"Invalid object name '{m.Groups(1).Value}'.")
        m = Regex.Match(message, "^table (.+) already exists$")
        If m.Success Then Return New SqlError(2714, $"There is already an object named '{Unquote(m.Groups(1).Value)}' in the database.")
        m = Regex.Match(message, "^duplicate column name: (.+)$")
        If m.Success Then Return New SqlError(2705, $"Column names in each table must be unique. Column name '{m.Groups(1).Value}' in table '{table}' is specified more than once.")
        m = Regex.Match(message, "^no such column: (.+)$")
        If m.Success Then Return New SqlError(207, $"Invalid column name '{m.Groups(1).Value}'.")
        m = Regex.Match(message, "^UNIQUE constraint failed: (\w+)\.")
        ' Any UNIQUE failure is reported as a primary-key violation named PK_ plus the table name.
        ' SQL Server names the violated constraint as declared, words unique-constraint violations
        ' differently, and uses error 2601 for a unique index.
        If m.Success Then Return New SqlError(2627, $"Violation of PRIMARY KEY constraint 'PK_{m.Groups(1).Value}'. Cannot insert duplicate key in object 'dbo.{m.Groups(1).Value}'.")
        m = Regex.Match(message, "^NOT NULL constraint failed: (\w+)\.(.+)$")
        If m.Success Then Return New SqlError(515, $"Cannot insert the value NULL into column '{m.Groups(2).Value}', table '{m.Groups(1).Value}'; column does not allow nulls.")
        If message.Contains("syntax error") Then Return New SqlError(102, "Incorrect syntax: " & message)
        Return New SqlError(50000, message)
    End Function

End Class
