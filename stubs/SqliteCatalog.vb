' Part of the SQL Server stand-in for ralteNo's tests and tries (see Program.vb).
' One catalog = one SQLite file, shared by all sessions through one connection and a lock.
' The T-SQL that ralteNo sends is rewritten here, statement by statement, for SQLite.
Public Class SqliteCatalog

    Public Shared DataDir As String
    Public Shared SchemaFile As String
    Private Shared ReadOnly Catalogs As New Dictionary(Of String, SqliteCatalog)(StringComparer.OrdinalIgnoreCase)

    Private ReadOnly Conn As SqliteConnection

    Public Shared Function Open(name As String) As SqliteCatalog
        SyncLock Catalogs
            Dim c As SqliteCatalog = Nothing
            If Not Catalogs.TryGetValue(name, c) Then
                c = New SqliteCatalog(name)
                Catalogs(name) = c
            End If
            Return c
        End SyncLock
    End Function

    Private Sub New(name As String)
        If name.Length = 0 OrElse name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse name.StartsWith(".") Then
            Throw New ArgumentException("not a usable catalog name")
        End If
        Dim file As String = Path.Combine(DataDir, name & ".sqlite")
        Dim isNew As Boolean = Not IO.File.Exists(file)
        Conn = New SqliteConnection("Data Source=" & file)
        Conn.Open()
        Using cmd As SqliteCommand = Conn.CreateCommand()
            ' SQLite no longer waits for writes to reach the disk, so a crash can lose committed
            ' changes; SQL Server keeps committed work durable by default.
            cmd.CommandText = "PRAGMA synchronous = OFF"
            cmd.ExecuteNonQuery()
        End Using
        If isNew Then
            For Each r As StatementResult In Execute(IO.File.ReadAllText(SchemaFile), Nothing)
                If r.ErrorText IsNot Nothing Then
                    Conn.Close()
                    IO.File.Delete(file)
                    Throw New InvalidDataException("schema failed: " & r.ErrorText)
                End If
            Next
        End If
    End Sub

    ' Runs a batch: every statement gets its own result set, row count or error, as SQL Server
    ' goes on after a failed statement. Rows are read to the end here, under the lock.
    Public Function Execute(batch As String, params As List(Of KeyValuePair(Of String, Object))) As List(Of StatementResult)
        Dim results As New List(Of StatementResult)()
        SyncLock Me
            Dim statements As List(Of String) = TSql.Split(batch)
            ' A batch of more than one statement runs inside one SQLite transaction, and a failing
            ' COMMIT is swallowed; SQL Server outside an explicit transaction commits each
            ' statement on its own.
            If statements.Count > 1 Then Plain("BEGIN")
            For Each s As String In statements
                results.Add(RunStatement(s, params))
            Next
            If statements.Count > 1 Then
                Try
                    Plain("COMMIT")
                Catch ex As SqliteException
                End Try
            End If
        End SyncLock
        Return results
    End Function

    Private Sub Plain(sql As String)
        Using cmd As SqliteCommand = Conn.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function RunStatement(statement As String, params As List(Of KeyValuePair(Of String, Object))) As StatementResult
        Dim res As New StatementResult()
        Dim verb As String = TSql.FirstWord(statement)
        Select Case verb
            Case "SELECT" : res.CurCmd = &HC1
            Case "INSERT" : res.CurCmd = &HC3
            Case "DELETE" : res.CurCmd = &HC4
            Case "UPDATE" : res.CurCmd = &HC5
        End Select
        ' Every SET statement is accepted and does nothing, unlike SQL Server, which applies it to
        ' the session; after SET NOCOUNT ON, for one, row counts are still reported here.
        If verb = "SET" Then Return res ' session options: nothing to do

        Try
            Dim ident As Match = TSql.CheckIdent.Match(statement)
            If ident.Success Then
                Reseed(ident.Groups(1).Value, CLng(ident.Groups(2).Value))
                Return res
            End If

            Using cmd As SqliteCommand = Conn.CreateCommand()
                cmd.CommandText = TSql.Rewrite(statement)
                If params IsNot Nothing Then
                    For Each p As KeyValuePair(Of String, Object) In params
                        Dim name As String = If(p.Key.StartsWith("@"), p.Key, "@" & p.Key)
                        cmd.Parameters.Add(New SqliteParameter(name, p.Value))
                    Next
                End If
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    If r.FieldCount > 0 Then
                        ReadRows(r, res)
                    ElseIf res.CurCmd = &HC3 OrElse res.CurCmd = &HC4 OrElse res.CurCmd = &HC5 Then
                        res.Count = r.RecordsAffected
                    End If
                End Using
            End Using
            If verb = "CREATE" OrElse verb = "ALTER" Then
                Dim table As Match = TSql.TableOfDdl.Match(statement)
                If table.Success Then NormalisingTriggers(table.Groups(1).Value)
            End If
        Catch ex As SqliteException
            TSql.ToSqlServerError(ex.Message, res)
            Console.Error.WriteLine("statement failed: " & res.ErrorText & " | " & statement)
        End Try
        Return res
    End Function

    ' DBCC CHECKIDENT (T, RESEED, n): the next identity of T becomes n + 1.
    Private Sub Reseed(table As String, value As Long)
        Using cmd As SqliteCommand = Conn.CreateCommand()
            cmd.CommandText = "SELECT count(*) FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE"
            cmd.Parameters.Add(New SqliteParameter("@t", table))
            If Convert.ToInt64(cmd.ExecuteScalar()) = 0 Then Throw New SqliteException("no such table: " & table)
            cmd.CommandText = "DELETE FROM sqlite_sequence WHERE name = @t COLLATE NOCASE"
            cmd.ExecuteNonQuery()
            ' The next AUTOINCREMENT id becomes the larger of n and the highest rowid, plus one;
            ' SQL Server uses n itself for a table that has had no rows since creation or
            ' TRUNCATE, and allows reseeding below existing values.
            cmd.CommandText = "INSERT INTO sqlite_sequence (name, seq) SELECT name, @n FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE"
            cmd.Parameters.Add(New SqliteParameter("@n", value))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' SQL Server turns 'True'/'False' written into a bit column into 1/0, and keeps datetime as a
    ' value: triggers store bit text as 1/0 and parseable datetime text as "yyyy-MM-dd HH:mm:ss.fff".
    Private Sub NormalisingTriggers(table As String)
        Dim sets As New List(Of String)()
        Using cmd As SqliteCommand = Conn.CreateCommand()
            cmd.CommandText = "PRAGMA table_info([" & table & "])"
            Using r As SqliteDataReader = cmd.ExecuteReader()
                While r.Read()
                    Dim col As String = "[" & r.GetString(1) & "]"
                    Dim type As String = TSql.BaseType(r.GetString(2))
                    If type = "bit" Then
                        sets.Add(col & " = CASE WHEN typeof(" & col & ") = 'text' AND lower(trim(" & col & ")) = 'true' THEN 1" &
                                 " WHEN typeof(" & col & ") = 'text' AND lower(trim(" & col & ")) = 'false' THEN 0 ELSE " & col & " END")
                    ElseIf type = "datetime" OrElse type = "smalldatetime" Then
                        sets.Add(col & " = CASE WHEN typeof(" & col & ") = 'text' THEN coalesce(strftime('%Y-%m-%d %H:%M:%f', " & col & "), " & col & ") ELSE " & col & " END")
                    End If
                End While
            End Using
            For Each evt As String In {"INSERT", "UPDATE"}
                Dim trigger As String = "[standin_" & table & "_" & evt.ToLowerInvariant() & "]"
                cmd.CommandText = "DROP TRIGGER IF EXISTS " & trigger
                cmd.ExecuteNonQuery()
                If sets.Count > 0 Then
                    cmd.CommandText = "CREATE TRIGGER " & trigger & " AFTER " & evt & " ON [" & table & "] BEGIN UPDATE [" & table &
                        "] SET " & String.Join(", ", sets) & " WHERE rowid = NEW.rowid; END"
                    cmd.ExecuteNonQuery()
                End If
            Next
        End Using
    End Sub

    ' Reads all rows, then fixes each column's SQL Server type: the declared type where there is
    ' one, else (an expression) the kind of value it holds.
    Private Shared Sub ReadRows(r As SqliteDataReader, res As StatementResult)
        Dim n As Integer = r.FieldCount
        res.Columns = New List(Of ResultColumn)()
        res.Rows = New List(Of Object())()
        For i As Integer = 0 To n - 1
            Dim c As New ResultColumn()
            c.Name = r.GetName(i)
            Dim declared As String = r.GetDataTypeName(i)
            c.Kind = TSql.KindOf(declared, c.Size)
            res.Columns.Add(c)
        Next
        While r.Read()
            Dim row(n - 1) As Object
            For i As Integer = 0 To n - 1
                row(i) = Values.Read(r, i, res.Columns(i).Kind)
            Next
            res.Rows.Add(row)
        End While
        For i As Integer = 0 To n - 1
            Dim c As ResultColumn = res.Columns(i)
            If c.Kind = "" Then
                If Not Regex.IsMatch(c.Name, "^\w+$") Then c.Name = ""
                c.Kind = "int"
                c.Size = 4000
                For Each row As Object() In res.Rows
                    Dim v As Object = row(i)
                    If TypeOf v Is String Then
                        c.Kind = "nvarchar"
                    ElseIf TypeOf v Is Byte() AndAlso c.Kind <> "nvarchar" Then
                        c.Kind = "image"
                    ElseIf TypeOf v Is Double AndAlso (c.Kind = "int" OrElse c.Kind = "bigint") Then
                        c.Kind = "float"
                    End If
                Next
            End If
            If c.Kind = "int" Then
                For Each row As Object() In res.Rows
                    Dim v As Object = row(i)
                    If (TypeOf v Is Long) AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue) Then c.Kind = "bigint"
                Next
            ElseIf c.Kind = "nvarchar" Then
                For Each row As Object() In res.Rows
                    If row(i) IsNot Nothing Then
                        Dim length As Integer = Values.ToText(row(i)).Length
                        If length > 4000 Then
                            c.Kind = "ntext"
                        ElseIf length > c.Size Then
                            c.Size = 4000
                        End If
                    End If
                Next
            End If
        Next
    End Sub

End Class

Public Class ResultColumn
    Public Name As String
    ' int, bigint, float, real, money, bit, datetime, nvarchar, ntext, image; "" for an expression
    Public Kind As String
    Public Size As Integer
End Class

Public Class StatementResult
    Public Columns As List(Of ResultColumn) ' Nothing when the statement returns no rows
    Public Rows As List(Of Object())
    Public Count As Long = -1               ' rows changed; -1 when not counted
    Public CurCmd As Integer
    Public ErrorNumber As Integer
    Public ErrorClass As Integer
    Public ErrorText As String
End Class

' The T-SQL that ralteNo sends, split into statements and rewritten for SQLite.
Public Module TSql

    Public ReadOnly CheckIdent As New Regex("^DBCC\s+CHECKIDENT\s*\(\s*['\[]?(\w+)['\]]?\s*,\s*RESEED\s*,\s*(-?\d+)\s*\)$", RegexOptions.IgnoreCase)
    Public ReadOnly TableOfDdl As New Regex("^(?:CREATE|ALTER)\s+TABLE\s+(?:IF\s+NOT\s+EXISTS\s+)?[\[""]?(\w+)", RegexOptions.IgnoreCase)
    Private ReadOnly SelectTop As New Regex("^SELECT\s+(DISTINCT\s+)?TOP\s*(?:\(\s*(\d+)\s*\)|(\d+))\s*", RegexOptions.IgnoreCase)
    Private ReadOnly DeleteNoFrom As New Regex("^DELETE\s+(?!FROM\b)", RegexOptions.IgnoreCase)
    Private ReadOnly Identity As New Regex("\bint\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)(\s+NOT\s+NULL)?(\s+PRIMARY\s+KEY)?", RegexOptions.IgnoreCase)
    Private ReadOnly AlterAdd As New Regex("^(ALTER\s+TABLE\s+\S+\s+ADD\s+(?:COLUMN\s+)?\S+\s+)\[(\w+)\]", RegexOptions.IgnoreCase)
    Private ReadOnly StatementStart As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "DBCC", "SET", "TRUNCATE"}

    Public Function FirstWord(s As String) As String
        Dim m As Match = Regex.Match(s, "^\s*([A-Za-z]+)")
        Return If(m.Success, m.Groups(1).Value.ToUpperInvariant(), "")
    End Function

    Private Function LastWord(s As String) As String
        Dim m As Match = Regex.Match(s, "([A-Za-z]+)\s*$")
        Return If(m.Success, m.Groups(1).Value.ToUpperInvariant(), "")
    End Function

    ' Splits at ';' and at line breaks before a new statement, outside quotes, brackets,
    ' parentheses and comments; drops comments and the N of N'...' literals.
    Public Function Split(batch As String) As List(Of String)
        Dim list As New List(Of String)()
        Dim cur As New StringBuilder()
        Dim depth As Integer = 0
        Dim i As Integer = 0
        Dim n As Integer = batch.Length
        While i < n
            Dim ch As Char = batch(i)
            Dim nxt As Char = If(i + 1 < n, batch(i + 1), ChrW(0))
            If ch = "'"c OrElse ch = """"c OrElse ch = "["c Then
                Dim close As Char = If(ch = "["c, "]"c, ch)
                Dim j As Integer = i + 1
                While j < n
                    If batch(j) = close Then
                        If j + 1 < n AndAlso batch(j + 1) = close Then
                            j += 2
                            Continue While
                        End If
                        Exit While
                    End If
                    j += 1
                End While
                j = Math.Min(j, n - 1)
                cur.Append(batch, i, j - i + 1)
                i = j + 1
            ElseIf ch = "-"c AndAlso nxt = "-"c Then
                While i < n AndAlso batch(i) <> vbLf
                    i += 1
                End While
            ElseIf ch = "/"c AndAlso nxt = "*"c Then
                Dim j As Integer = batch.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(j < 0, n, j + 2)
                cur.Append(" "c)
            ElseIf (ch = "N"c OrElse ch = "n"c) AndAlso nxt = "'"c AndAlso (i = 0 OrElse Not IsWordChar(batch(i - 1))) Then
                i += 1
            ElseIf ch = ";"c AndAlso depth = 0 Then
                Flush(list, cur)
                i += 1
            Else
                If ch = "("c Then depth += 1
                If ch = ")"c AndAlso depth > 0 Then depth -= 1
                If ch = vbLf AndAlso depth = 0 AndAlso cur.ToString().Trim().Length > 0 Then
                    Dim m As Match = Regex.Match(batch.Substring(i + 1, Math.Min(40, n - i - 1)), "^\s*([A-Za-z]+)\b")
                    If m.Success AndAlso StartsNewStatement(m.Groups(1).Value, cur.ToString()) Then Flush(list, cur)
                End If
                cur.Append(ch)
                i += 1
            End If
        End While
        Flush(list, cur)
        Return list
    End Function

    Private Function StartsNewStatement(word As String, sofar As String) As Boolean
        If Not StatementStart.Contains(word) Then Return False
        Dim first As String = FirstWord(sofar)
        Select Case word.ToUpperInvariant()
            Case "SELECT"
                If first = "INSERT" OrElse first = "CREATE" Then Return False
                Return Not {"UNION", "ALL", "EXCEPT", "INTERSECT", "AS"}.Contains(LastWord(sofar))
            Case "SET"
                Return first <> "UPDATE"
        End Select
        Return True
    End Function

    Private Sub Flush(list As List(Of String), cur As StringBuilder)
        Dim s As String = cur.ToString().Trim()
        If s.Length > 0 Then list.Add(s)
        cur.Clear()
    End Sub

    Private Function IsWordChar(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c OrElse c = "$"c
    End Function

    ' Rewrites one statement (already without comments and N prefixes) for SQLite.
    Public Function Rewrite(s As String) As String
        ' Only a leading TOP with a literal count becomes a LIMIT appended at the end; a TOP in a
        ' subquery or with a variable count reaches SQLite unchanged, though SQL Server accepts
        ' it.
        Dim top As Match = SelectTop.Match(s)
        If top.Success Then
            Dim count As String = If(top.Groups(2).Success, top.Groups(2).Value, top.Groups(3).Value)
            s = "SELECT " & top.Groups(1).Value & s.Substring(top.Length) & " LIMIT " & count
        End If
        s = DeleteNoFrom.Replace(s, "DELETE FROM ")
        Select Case FirstWord(s)
            Case "CREATE"
                ' IDENTITY's seed and increment are dropped, so ids start at 1 and step by 1
                ' whatever the declaration says, while SQL Server uses the declared seed and
                ' increment.
                s = Identity.Replace(s, "INTEGER PRIMARY KEY AUTOINCREMENT")
            Case "ALTER"
                s = AlterAdd.Replace(s, "$1$2")
        End Select
        Return s
    End Function

    ' "nvarchar(50)" -> "nvarchar"
    Public Function BaseType(declared As String) As String
        Dim k As Integer = declared.IndexOf("("c)
        Return If(k >= 0, declared.Substring(0, k), declared).Trim().ToLowerInvariant()
    End Function

    ' The SQL Server type that a declared SQLite type names; "" for none (an expression).
    Public Function KindOf(declared As String, ByRef size As Integer) As String
        If declared Is Nothing Then Return ""
        Dim m As Match = Regex.Match(declared, "\(\s*(\d+)")
        size = If(m.Success, Math.Min(4000, Math.Max(1, CInt(m.Groups(1).Value))), 4000)
        Select Case BaseType(declared)
            Case "int", "integer", "smallint", "tinyint" : Return "int"
            Case "bigint" : Return "bigint"
            Case "float", "double" : Return "float"
            Case "real" : Return "real"
            Case "money", "smallmoney", "decimal", "numeric" : Return "money"
            Case "bit" : Return "bit"
            Case "datetime", "smalldatetime", "date" : Return "datetime"
            Case "nvarchar", "varchar", "nchar", "char"
                Return If(declared.ToLowerInvariant().Contains("max"), "ntext", "nvarchar")
            Case "ntext", "text" : Return "ntext"
            Case "image", "varbinary", "binary" : Return "image"
        End Select
        Return ""
    End Function

    ' SQLite's message as a SQL Server error (number, class, text).
    Public Sub ToSqlServerError(message As String, res As StatementResult)
        Dim lines As String() = message.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        Dim text As String = lines(lines.Length - 1).Trim()
        ' Only the number and class follow SQL Server; the text carries SQLite's message in place
        ' of SQL Server's constraint, table and column names, and every unmatched failure, not
        ' just bad syntax, comes back as 102.
        res.ErrorClass = 16
        If text.StartsWith("UNIQUE constraint failed") OrElse text.Contains("is not unique") Then
            res.ErrorNumber = 2627 : res.ErrorClass = 14
            res.ErrorText = "Violation of UNIQUE KEY constraint. Cannot insert duplicate key (" & text & "). The statement has been terminated."
        ElseIf text.StartsWith("no such table") Then
            res.ErrorNumber = 208
            res.ErrorText = "Invalid object name '" & text.Substring(text.IndexOf(":"c) + 1).Trim() & "'."
        ElseIf text.StartsWith("no such column") OrElse text.Contains("has no column named") Then
            res.ErrorNumber = 207
            res.ErrorText = "Invalid column name (" & text & ")."
        ElseIf text.StartsWith("NOT NULL constraint failed") Then
            res.ErrorNumber = 515
            res.ErrorText = "Cannot insert the value NULL into a column that does not allow nulls (" & text & ")."
        ElseIf text.StartsWith("duplicate column name") Then
            res.ErrorNumber = 2705
            res.ErrorText = "Column names in each table must be unique (" & text & ")."
        ElseIf text.Contains("already exists") Then
            res.ErrorNumber = 2714
            res.ErrorText = "There is already an object with that name in the database (" & text & ")."
        Else
            res.ErrorNumber = 102 : res.ErrorClass = 15
            res.ErrorText = "Incorrect syntax or statement (" & text & ")."
        End If
    End Sub

End Module

' Value conversions between SQLite storage and SQL Server types.
Public Module Values

    Private ReadOnly DateFormats As String() = {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF"}

    ' One value of a result row, as the SQL Server type of its column wants it.
    Public Function Read(r As SqliteDataReader, i As Integer, kind As String) As Object
        If r.IsDBNull(i) Then Return Nothing
        If kind = "datetime" Then
            Try
                Return ParseDate(r.GetString(i))
            Catch ex As InvalidCastException
                Dim v As Object = r.GetValue(i)
                Return If(TypeOf v Is DateTime, v, Nothing)
            End Try
        End If
        Try
            Return r.GetValue(i)
        Catch ex As Exception
            Try
                Return r.GetString(i)
            Catch ex2 As Exception
                Return Nothing
            End Try
        End Try
    End Function

    Public Function ParseDate(s As String) As Object
        Dim d As DateTime
        If DateTime.TryParseExact(s.Trim(), DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        If DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
        If DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Return Nothing
    End Function

    Public Function DateText(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function

    ' A real (Single) is stored as the double of its shortest decimal text: 0.21f -> 0.21.
    Public Function RealToDouble(f As Single) As Double
        Return Double.Parse(f.ToString("R", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
    End Function

    Public Function ToBit(v As Object) As Boolean
        If TypeOf v Is Boolean Then Return CBool(v)
        If TypeOf v Is String Then
            Dim s As String = CStr(v).Trim()
            Dim d As Double
            If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d <> 0
            Return s.Equals("true", StringComparison.OrdinalIgnoreCase)
        End If
        Return Convert.ToDouble(v) <> 0
    End Function

    Public Function ToText(v As Object) As String
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        If TypeOf v Is DateTime Then Return DateText(CDate(v))
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    Public Function ToBytes(v As Object) As Byte()
        If TypeOf v Is Byte() Then Return CType(v, Byte())
        Return Encoding.UTF8.GetBytes(ToText(v))
    End Function

End Module
