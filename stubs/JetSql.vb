' Part of the stand-in for System.Data.OleDb with the Jet provider (see OleDbConnection.vb): Jet's
' SQL on SQLite. It translates the Jet SQL the program sends (True as -1, #yyyy,MM,dd# dates, ?
' parameters, text compared without case, LEFT), runs Jet's ALTER COLUMN, and gives SQLite Jet's
' LIKE (% and _, no case, a Date column matched as its short-date text), UCASE and LEFT.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module JetSql

        Friend Sub RegisterFunctions()
            SqliteFunction.RegisterFunction(GetType(JetLike))
            SqliteFunction.RegisterFunction(GetType(JetUCase))
            SqliteFunction.RegisterFunction(GetType(JetLeft))
        End Sub

        ' A date as the database keeps it: sortable text, which Mono.Data.Sqlite reads back as Date.
        Friend Function DateText(d As Date) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ' The type Jet gives a column of this declared type; Nothing for an expression's.
        Friend Function JetType(declared As String) As Type
            Select Case Regex.Match(If(declared, ""), "^\w*").Value.ToUpperInvariant()
                Case "COUNTER", "INTEGER", "LONG" : Return GetType(Integer)
                Case "SINGLE" : Return GetType(Single)
                Case "DOUBLE", "FLOAT" : Return GetType(Double)
                Case "CURRENCY" : Return GetType(Decimal)
                Case "YESNO", "BIT" : Return GetType(Boolean)
                Case "DATETIME", "DATE" : Return GetType(Date)
                Case "TEXT", "VARCHAR", "MEMO" : Return GetType(String)
            End Select
            Return Nothing
        End Function

        Friend Function Translate(sql As String) As String
            ' A text column added later compares without case, like those of the schema.
            If Regex.IsMatch(sql, "^\s*ALTER\s+TABLE\s+\S+\s+ADD\s+COLUMN\s+\S+\s+TEXT\b", RegexOptions.IgnoreCase) Then sql &= " COLLATE NOCASE"
            Dim sb As New StringBuilder(sql.Length + 32)
            Dim i As Integer = 0, n As Integer = 0, last As String = ""
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                Select Case c
                    Case "'"c
                        While j < sql.Length AndAlso (sql(j) <> "'"c OrElse (j + 1 < sql.Length AndAlso sql(j + 1) = "'"c))
                            j += If(sql(j) = "'"c, 2, 1)
                        End While
                        j = Math.Min(j + 1, sql.Length)
                        sb.Append(sql, i, j - i)
                        ' Jet compares text without case, also where one side is an expression.
                        If last.EndsWith("=") OrElse last.EndsWith("<") OrElse last.EndsWith(">") Then sb.Append(" COLLATE NOCASE ")
                    Case "["c
                        j = Upto(sql, "]"c, j)
                        sb.Append(sql, i, j - i)
                    Case "#"c
                        j = Upto(sql, "#"c, j)
                        sb.Append(" '").Append(DateText(JetDate(sql.Substring(i + 1, j - i - 2)))).Append("' ")
                    Case "?"c
                        sb.Append("@p").Append(n)
                        n += 1
                    Case Else
                        If Char.IsLetter(c) OrElse c = "_"c Then
                            While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                                j += 1
                            End While
                            Dim word As String = sql.Substring(i, j - i)
                            Select Case word.ToUpperInvariant()
                                Case "TRUE" : word = "-1"
                                Case "FALSE" : word = "0"
                                Case "LEFT" : If sql.Substring(j).TrimStart().StartsWith("(") Then word = "JETLEFT"
                            End Select
                            sb.Append(word)
                        Else
                            sb.Append(c)
                        End If
                End Select
                If Not Char.IsWhiteSpace(c) Then last = sql.Substring(i, j - i)
                i = j
            End While
            Return sb.ToString()
        End Function

        Private Function Upto(sql As String, ch As Char, from As Integer) As Integer
            Dim k As Integer = sql.IndexOf(ch, from)
            Return If(k < 0, sql.Length, k + 1)
        End Function

        ' #yyyy,MM,dd#, as the program writes them; any other date literal Jet reads as a US date.
        Private Function JetDate(text As String) As Date
            Dim d As Date
            If Date.TryParseExact(text.Trim(), {"yyyy,M,d", "yyyy-M-d", "yyyy/M/d"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return Date.Parse(text, CultureInfo.InvariantCulture)
        End Function

        ' The type of the column each ? of sql is written to or compared with (Nothing where the
        ' statement names none), so that text is stored as that column's type, as Jet does.
        Friend Function ParameterTypes(db As SqliteConnection, sql As String) As List(Of Type)
            Dim result As New List(Of Type)
            Dim cols As New Dictionary(Of String, Type)(StringComparer.OrdinalIgnoreCase)
            Dim table As Match = Regex.Match(sql, "\b(?:UPDATE|FROM|INTO)\s+\[?(\w+)", RegexOptions.IgnoreCase)
            If Not table.Success Then Return result
            Using cmd As SqliteCommand = db.CreateCommand()
                cmd.CommandText = "PRAGMA table_info([" & table.Groups(1).Value & "])"
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        cols(r.GetString(1)) = JetType(r.GetString(2))
                    End While
                End Using
            End Using
            Dim column As Func(Of String, Type) = Function(name) If(cols.ContainsKey(name.Trim().Trim("["c, "]"c)), cols(name.Trim().Trim("["c, "]"c)), Nothing)
            Dim ins As Match = Regex.Match(sql, "^\s*INSERT\s+INTO\s+[^(]+\(([^)]*)\)\s*VALUES\s*\(([^)]*)\)", RegexOptions.IgnoreCase)
            If ins.Success Then
                Dim names() As String = ins.Groups(1).Value.Split(","c), values() As String = ins.Groups(2).Value.Split(","c)
                For i As Integer = 0 To Math.Min(names.Length, values.Length) - 1
                    If values(i).Trim() = "?" Then result.Add(column(names(i)))
                Next
            Else
                For Each q As Match In Regex.Matches(sql, "\?")
                    Dim m As Match = Regex.Match(sql.Substring(0, q.Index), "(\[[^\]]+\]|\w+)\s*(=|<>|<=|>=|<|>|\bLIKE)\s*$", RegexOptions.IgnoreCase)
                    result.Add(If(m.Success, column(m.Groups(1).Value), Nothing))
                Next
            End If
            Return result
        End Function

        ' Jet's ALTER TABLE t ALTER COLUMN c type, which SQLite lacks: the table is made anew with
        ' the column's new type and its rows copied over. False when sql is no such statement.
        Friend Function AlterColumn(db As SqliteConnection, sql As String) As Boolean
            Dim m As Match = Regex.Match(sql, "^\s*ALTER\s+TABLE\s+\[?(\w+)\]?\s+ALTER\s+COLUMN\s+\[?(\w+)\]?\s+(.+?)\s*$", RegexOptions.IgnoreCase)
            If Not m.Success Then Return False
            Dim table As String = "", auto As Boolean, found As Boolean
            Dim defs As New List(Of String)
            Using cmd As SqliteCommand = db.CreateCommand()
                cmd.CommandText = "SELECT name, sql FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE"
                cmd.Parameters.AddWithValue("@t", m.Groups(1).Value)
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    If Not r.Read() Then Throw New InvalidOperationException("No table " & m.Groups(1).Value & ".")
                    table = r.GetString(0)
                    auto = r.GetString(1).ToUpperInvariant().Contains("AUTOINCREMENT")
                End Using
                cmd.CommandText = "PRAGMA table_info([" & table & "])"
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        Dim name As String = r.GetString(1), type As String = r.GetString(2)
                        If String.Equals(name, m.Groups(2).Value, StringComparison.OrdinalIgnoreCase) Then
                            type = m.Groups(3).Value
                            found = True
                        End If
                        Dim def As String = "[" & name & "] " & type
                        If Convert.ToInt64(r(5)) > 0 Then def &= " PRIMARY KEY" & If(auto, " AUTOINCREMENT", "")
                        If JetType(type) Is GetType(String) Then def &= " COLLATE NOCASE"
                        ' A Yes/No field stores its default for a Null, as in V3.sql.
                        If Convert.ToInt64(r(3)) <> 0 Then def &= " NOT NULL ON CONFLICT REPLACE"
                        If Not r.IsDBNull(4) Then def &= " DEFAULT " & Convert.ToString(r(4), CultureInfo.InvariantCulture)
                        defs.Add(def)
                    End While
                End Using
                If Not found Then Throw New InvalidOperationException("No column " & m.Groups(2).Value & " in " & table & ".")
                Using t As SqliteTransaction = db.BeginTransaction()
                    For Each stepSql As String In {"CREATE TABLE [jet_alter] (" & String.Join(", ", defs) & ")",
                                                   "INSERT INTO [jet_alter] SELECT * FROM [" & table & "]",
                                                   "DROP TABLE [" & table & "]",
                                                   "ALTER TABLE [jet_alter] RENAME TO [" & table & "]"}
                        cmd.CommandText = stepSql
                        cmd.ExecuteNonQuery()
                    Next
                    t.Commit()
                End Using
            End Using
            Return True
        End Function

    End Module

    ' Jet's LIKE, as OleDb sends it: % and _ wildcards, no case. A Date column (kept as sortable
    ' text) is matched as Jet shows it: its short date, with the time only when it has one.
    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetLike
        Inherits SqliteFunction

        Private Shared ReadOnly patterns As New Dictionary(Of String, Regex)

        Public Overrides Function Invoke(args() As Object) As Object
            If Convert.IsDBNull(args(0)) OrElse Convert.IsDBNull(args(1)) Then Return DBNull.Value
            Dim text As String = Convert.ToString(args(1), CultureInfo.CurrentCulture)
            Dim d As Date
            If Date.TryParseExact(text, "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                text = If(d.TimeOfDay = TimeSpan.Zero, d.ToShortDateString(), d.ToString())
            End If
            Dim pattern As String = Convert.ToString(args(0), CultureInfo.InvariantCulture)
            Dim re As Regex = Nothing
            SyncLock patterns
                If Not patterns.TryGetValue(pattern, re) Then
                    Dim rx As String = "^" & String.Concat(pattern.Select(Function(ch) If(ch = "%"c, ".*", If(ch = "_"c, ".", Regex.Escape(ch.ToString()))))) & "$"
                    re = New Regex(rx, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                    patterns(pattern) = re
                End If
            End SyncLock
            Return If(re.IsMatch(text), 1, 0)
        End Function
    End Class

    <SqliteFunction(Name:="UCASE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetUCase
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            If Convert.IsDBNull(args(0)) Then Return DBNull.Value
            Return Convert.ToString(args(0), CultureInfo.CurrentCulture).ToUpper()
        End Function
    End Class

    ' LEFT(text, n); the translation names it JETLEFT, as LEFT is a keyword to SQLite.
    <SqliteFunction(Name:="JETLEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetLeft
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            If Convert.IsDBNull(args(0)) Then Return DBNull.Value
            Return Strings.Left(Convert.ToString(args(0), CultureInfo.CurrentCulture), Convert.ToInt32(args(1)))
        End Function
    End Class

End Namespace
