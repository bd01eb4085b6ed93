' SQL Server stand-in, database side: runs each T-SQL statement of a batch on SQLite (Microsoft.Data.Sqlite) after
' the few rewrites the program's SQL needs, and keeps the session's SET options (NOCOUNT, FMTONLY, NO_BROWSETABLE).
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Partial Friend Class TdsSession
    Private _db As SqliteConnection
    Private _noCount, _formatOnly, _browse As Boolean

    Friend Class Column
        Friend Name, Kind, BaseTable, BaseColumn As String
        Friend Nullable, Identity, Key As Boolean
    End Class

    Private Sub OpenDatabase()
        CloseDatabase()
        _db = New SqliteConnection("Data Source=" & Program.DbPath)
        _db.Open()
        AddDateCollation(_db)
    End Sub

    ' Datetime columns compare as SQL Server datetimes (to 1/300 s), whatever text form a value was stored in.
    Friend Shared Sub AddDateCollation(db As SqliteConnection)
        db.CreateCollation("SQLDATE", Function(a As String, b As String)
                                          Dim x, y As Date
                                          If TryDate(a, x) AndAlso TryDate(b, y) Then Return Ticks300(x).CompareTo(Ticks300(y))
                                          Return String.CompareOrdinal(a, b)
                                      End Function)
    End Sub

    Private Sub CloseDatabase()
        If _db IsNot Nothing Then _db.Dispose()
        _db = Nothing
    End Sub

    Private Sub ResetOptions()
        _noCount = False : _formatOnly = False : _browse = False
    End Sub

    Friend Shared Function Rewrite(sql As String) As String
        Const I = RegexOptions.IgnoreCase
        sql = Regex.Replace(sql, "(\[dbo\]|\bdbo)\s*\.\s*", "", I)
        sql = Regex.Replace(sql, "@@IDENTITY|\bSCOPE_IDENTITY\s*\(\s*\)", "last_insert_rowid()", I)
        sql = Regex.Replace(sql, "\bGETDATE\s*\(\s*\)", "strftime('%Y-%m-%d %H:%M:%f','now','localtime')", I)
        If Regex.IsMatch(sql, "\bCREATE\s+TABLE\b", I) Then sql = Regex.Replace(sql, "\bdatetime\b", "datetime COLLATE SQLDATE", I)
        sql = Regex.Replace(sql, "\bint\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)([^,]*?)\s*PRIMARY\s+KEY", "INTEGER PRIMARY KEY AUTOINCREMENT$1", I)
        Dim top = Regex.Match(sql, "^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s*\(?\s*(\d+)\s*\)?", I)
        If top.Success Then sql = top.Groups(1).Value & sql.Substring(top.Length) & " LIMIT " & top.Groups(2).Value
        Return sql
    End Function

    Private Shared Function Statements(sql As String) As List(Of String)
        Dim list As New List(Of String)
        Dim start = 0, quote = ChrW(0)
        For i = 0 To sql.Length - 1
            Dim c = sql(i)
            If quote <> ChrW(0) Then
                If c = quote Then quote = ChrW(0)
            ElseIf c = "'"c OrElse c = """"c Then
                quote = c
            ElseIf c = "["c Then
                quote = "]"c
            ElseIf c = ";"c Then
                list.Add(sql.Substring(start, i - start))
                start = i + 1
            End If
        Next
        list.Add(sql.Substring(start))
        Return list.Where(Function(s) s.Trim() <> "").ToList()
    End Function

    ' Runs a batch; each statement ends with a DONE (doneToken: DONE for a batch, DONEINPROC inside an RPC).
    ' The first failing statement sends an ERROR and ends the batch.
    Private Function Execute(sql As String, parameters As List(Of KeyValuePair(Of String, Object)), doneToken As Byte) As Boolean
        Dim list = Statements(sql)
        For n = 0 To list.Count - 1
            Dim more = If(n < list.Count - 1 OrElse doneToken = &HFF, DoneMore, 0US)
            Dim mark = _out.Length
            Dim statement = Rewrite(list(n)).Trim()
            Console.WriteLine("  " & statement.Replace(vbCr, " ").Replace(vbLf, " "))
            Try
                ExecuteOne(statement, parameters, doneToken, more)
            Catch ex As Exception
                _out.SetLength(mark)
                ErrorToken(ErrorNumber(ex.Message), ex.Message)
                Done(doneToken, If(doneToken = &HFF, DoneMore, 0US) Or DoneError, 0, 0)
                Return False
            End Try
        Next
        If list.Count = 0 AndAlso doneToken = &HFD Then Done(doneToken, 0, 0, 0)
        Return True
    End Function

    Private Shared Function ErrorNumber(message As String) As Integer
        If message.Contains("UNIQUE constraint") Then Return 2627
        If message.Contains("NOT NULL constraint") Then Return 515
        If message.Contains("no such table") Then Return 208
        If message.Contains("no such column") Then Return 207
        If message.Contains("syntax error") Then Return 102
        If message.StartsWith("Conversion failed") Then Return 241
        Return 50000
    End Function

    Private Sub ExecuteOne(statement As String, parameters As List(Of KeyValuePair(Of String, Object)), doneToken As Byte, more As UShort)
        Dim verb = Regex.Match(statement, "^\w+").Value.ToUpperInvariant()
        If verb = "SET" Then
            ' Any SET statement other than these three ON/OFF options, such as SET TRANSACTION
            ' ISOLATION LEVEL or SET DATEFORMAT, is answered with a DONE and otherwise ignored in
            ' this stub, unlike SQL Server, which applies it.
            Dim m = Regex.Match(statement, "^SET\s+(\w+)\s+(ON|OFF)\s*$", RegexOptions.IgnoreCase)
            Dim isOn = m.Groups(2).Value.ToUpperInvariant() = "ON"
            Select Case m.Groups(1).Value.ToUpperInvariant()
                Case "NOCOUNT" : _noCount = isOn
                Case "FMTONLY" : _formatOnly = isOn
                Case "NO_BROWSETABLE" : _browse = isOn
            End Select
            Done(doneToken, more, 0, 0)
            Return
        End If
        Using command = _db.CreateCommand()
            command.CommandText = statement
            For Each p In parameters
                command.Parameters.AddWithValue(p.Key, p.Value)
            Next
            If verb = "SELECT" OrElse verb = "WITH" Then
                Query(command, doneToken, more)
            ElseIf _formatOnly Then
                Done(doneToken, more, 0, 0)
            Else
                Dim count = command.ExecuteNonQuery()
                Dim code = Array.IndexOf({"SELECT", "", "INSERT", "DELETE", "UPDATE"}, verb)
                If code < 2 Then
                    Done(doneToken, more, 0, 0)
                Else
                    Done(doneToken, more Or If(_noCount, 0US, DoneCount), CUShort(&HC1 + code), count)
                End If
            End If
        End Using
    End Sub

    Private Sub Query(command As SqliteCommand, doneToken As Byte, more As UShort)
        Dim rows As New List(Of Object())
        Dim columns As New List(Of Column)
        Using reader = command.ExecuteReader()
            Dim schema = reader.GetSchemaTable()
            While Not _formatOnly AndAlso reader.Read()
                Dim values(reader.FieldCount - 1) As Object
                reader.GetValues(values)
                rows.Add(values)
            End While
            For i = 0 To reader.FieldCount - 1
                Dim ordinal = i
                Dim s = schema.Rows(i)
                Dim c As New Column With {.Name = reader.GetName(i), .BaseTable = Text(s("BaseTableName")), .BaseColumn = Text(s("BaseColumnName")),
                    .Identity = Flag(s("IsAutoIncrement")), .Key = Flag(s("IsKey")), .Nullable = s("AllowDBNull") Is DBNull.Value OrElse CBool(s("AllowDBNull"))}
                c.Kind = Kind(If(c.BaseTable = "", "", Text(s("DataTypeName")).ToLowerInvariant()), rows.Select(Function(r) r(ordinal)).Where(Function(v) v IsNot DBNull.Value).ToList())
                If c.Identity Then c.Nullable = False
                columns.Add(c)
            Next
        End Using
        ColumnMetadata(columns)
        If _browse Then BrowseInfo(columns)
        For Each r In rows
            Row(columns, r)
        Next
        Done(doneToken, more Or If(_noCount, 0US, DoneCount), &HC1, rows.Count)
    End Sub

    ' TDS type of a column: from the declared type of a table column, else from the values an expression gave.
    Private Shared Function Kind(declared As String, values As List(Of Object)) As String
        ' In this stub, an expression column with no rows is described as int whatever it
        ' computes, unlike SQL Server, which sends the expression's own type even for an empty
        ' result.
        If declared = "" Then
            If values.Count = 0 OrElse TypeOf values(0) Is Long Then declared = "int"
            If values.Count > 0 AndAlso TypeOf values(0) Is Double Then declared = "float"
        End If
        Select Case True
            Case declared.Contains("int")
                Return If(values.All(Function(v) Not TypeOf v Is Long OrElse (CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue)), "int", "bigint")
            Case declared = "bit" : Return "bit"
            Case declared.Contains("date") : Return "datetime"
            Case declared = "float" : Return "float"
            ' Declared types such as decimal or money are sent as strings here, unlike SQL Server,
            ' which sends them as numeric or money columns.
            Case Else : Return "string"
        End Select
    End Function

    Private Shared Function Text(v As Object) As String
        Return If(v Is DBNull.Value OrElse v Is Nothing, "", CStr(v))
    End Function

    Private Shared Function Flag(v As Object) As Boolean
        Return v IsNot DBNull.Value AndAlso v IsNot Nothing AndAlso CBool(v)
    End Function
End Class
