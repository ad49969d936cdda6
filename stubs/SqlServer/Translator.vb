' Stand-in for Microsoft SQL Server: turns the T-SQL that the program writes into statements that
' MariaDB runs in sql_mode MSSQL,NO_BACKSLASH_ESCAPES,STRICT_TRANS_TABLES (brackets, N'' and the
' rest already work there; see the rewrites below for the forms that do not).
Imports System.Globalization
Imports System.Text.RegularExpressions

Friend Enum TokenKind
    Space
    Word
    Text
    QuotedName
    Number
    Symbol
End Enum

Friend Class SqlToken
    Public Kind As TokenKind
    Public Value As String

    Public Sub New(kind As TokenKind, value As String)
        Me.Kind = kind
        Me.Value = value
    End Sub

    Public Function Is_(word As String) As Boolean
        Return (Kind = TokenKind.Word OrElse Kind = TokenKind.Symbol) AndAlso String.Equals(Value, word, StringComparison.OrdinalIgnoreCase)
    End Function
End Class

''' <summary>One statement of a batch, ready for MariaDB: its text and its positional values.</summary>
Friend Class Statement
    Public Sql As String
    Public Values As New List(Of Object)
End Class

Friend Module Translator

    ' ---- tokens ----

    Public Function Tokenize(sql As String) As List(Of SqlToken)
        Dim list As New List(Of SqlToken)
        Dim i As Integer = 0
        Dim n As Integer = sql.Length
        While i < n
            Dim c As Char = sql(i)
            Dim start As Integer = i
            If Char.IsWhiteSpace(c) Then
                While i < n AndAlso Char.IsWhiteSpace(sql(i))
                    i += 1
                End While
                list.Add(New SqlToken(TokenKind.Space, sql.Substring(start, i - start)))
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf
                    i += 1
                End While
                list.Add(New SqlToken(TokenKind.Space, " "))
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e As Integer = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
                list.Add(New SqlToken(TokenKind.Space, " "))
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                i = ClosingQuote(sql, If(c = "'"c, i, i + 1), "'"c)
                list.Add(New SqlToken(TokenKind.Text, sql.Substring(start, i - start)))
            ElseIf c = "["c Then
                i = ClosingQuote(sql, i, "]"c)
                list.Add(New SqlToken(TokenKind.QuotedName, sql.Substring(start, i - start)))
            ElseIf c = """"c OrElse c = "`"c Then
                i = ClosingQuote(sql, i, c)
                list.Add(New SqlToken(TokenKind.QuotedName, sql.Substring(start, i - start)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "."c)
                    i += 1
                End While
                list.Add(New SqlToken(TokenKind.Number, sql.Substring(start, i - start)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c)
                    i += 1
                End While
                list.Add(New SqlToken(TokenKind.Word, sql.Substring(start, i - start)))
            Else
                i += 1
                If i < n AndAlso "<>!|".IndexOf(c) >= 0 AndAlso "=>|".IndexOf(sql(i)) >= 0 Then i += 1
                list.Add(New SqlToken(TokenKind.Symbol, sql.Substring(start, i - start)))
            End If
        End While
        Return list
    End Function

    ''' <summary>Index just past the closing quote; a doubled quote stands for itself.</summary>
    Private Function ClosingQuote(sql As String, open As Integer, quote As Char) As Integer
        Dim i As Integer = open + 1
        While i < sql.Length
            If sql(i) = quote Then
                If i + 1 < sql.Length AndAlso sql(i + 1) = quote Then
                    i += 2
                    Continue While
                End If
                Return i + 1
            End If
            i += 1
        End While
        Return sql.Length
    End Function

    ''' <summary>The text of a string literal token, without N, quotes and doubled quotes.</summary>
    Public Function LiteralText(t As SqlToken) As String
        Dim s As String = t.Value
        If s.StartsWith("N", StringComparison.OrdinalIgnoreCase) Then s = s.Substring(1)
        If s.Length >= 2 Then s = s.Substring(1, s.Length - 2)
        Return s.Replace("''", "'")
    End Function

    Public Function Quote(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    ''' <summary>A name as written (T, [T], "T", dbo.T, [dbo].[T]) without quotes or owner.</summary>
    Public Function BareName(name As String) As String
        If name.IndexOf("."c) < 0 AndAlso name.IndexOfAny({"["c, """"c, "`"c}) < 0 Then Return name.Trim()
        Dim parts As New List(Of String)
        For Each tok In Tokenize(name)
            If tok.Kind = TokenKind.QuotedName Then parts.Add(tok.Value.Substring(1, tok.Value.Length - 2))
            If tok.Kind = TokenKind.Word Then parts.Add(tok.Value)
        Next
        Return If(parts.Count = 0, name.Trim(), parts(parts.Count - 1))
    End Function

    ' ---- batches ----

    ''' <summary>
    ''' Splits a batch into statements at top-level semicolons, and before the SET FMTONLY /
    ''' NO_BROWSETABLE / NOCOUNT that SqlClient appends to a command's text without one.
    ''' </summary>
    Public Function Split(sql As String) As List(Of List(Of SqlToken))
        Dim result As New List(Of List(Of SqlToken))
        Dim current As New List(Of SqlToken)
        Dim depth As Integer = 0
        Dim tokens As List(Of SqlToken) = Tokenize(sql)
        For i As Integer = 0 To tokens.Count - 1
            Dim t As SqlToken = tokens(i)
            If t.Is_("(") Then depth += 1
            If t.Is_(")") Then depth -= 1
            If depth = 0 AndAlso t.Is_(";") Then
                result.Add(current)
                current = New List(Of SqlToken)
                Continue For
            End If
            If depth = 0 AndAlso t.Is_("SET") AndAlso HasWords(current) Then
                Dim nextWord As SqlToken = NextSignificant(tokens, i)
                If nextWord IsNot Nothing AndAlso (nextWord.Is_("FMTONLY") OrElse nextWord.Is_("NO_BROWSETABLE") OrElse nextWord.Is_("NOCOUNT")) Then
                    result.Add(current)
                    current = New List(Of SqlToken)
                End If
            End If
            current.Add(t)
        Next
        result.Add(current)
        Return result.FindAll(Function(s) HasWords(s))
    End Function

    Private Function HasWords(tokens As List(Of SqlToken)) As Boolean
        Return tokens.Exists(Function(t) t.Kind <> TokenKind.Space)
    End Function

    Private Function NextSignificant(tokens As List(Of SqlToken), index As Integer) As SqlToken
        For j As Integer = index + 1 To tokens.Count - 1
            If tokens(j).Kind <> TokenKind.Space Then Return tokens(j)
        Next
        Return Nothing
    End Function

    Private Function PreviousSignificant(tokens As List(Of SqlToken), index As Integer) As SqlToken
        For j As Integer = index - 1 To 0 Step -1
            If tokens(j).Kind <> TokenKind.Space Then Return tokens(j)
        Next
        Return Nothing
    End Function

    ' ---- rewrites ----

    ''' <summary>
    ''' Rewrites one statement for MariaDB and binds its parameters: each @name found in
    ''' parameters becomes a positional ? whose value is added to Values, in text order.
    ''' </summary>
    Public Function Translate(tokens As List(Of SqlToken), parameters As Dictionary(Of String, Object), Optional tableNames As Func(Of String, String) = Nothing) As Statement
        Dim t As New List(Of SqlToken)(tokens)
        RewriteInformationSchema(t)
        RewriteFunctions(t)
        RewriteTop(t)
        RewriteConcatenation(t)
        RewriteDeleteWithoutFrom(t)
        RewriteTableNames(t, tableNames)
        Dim st As New Statement()
        Dim sb As New StringBuilder()
        For Each tok In t
            If tok.Kind = TokenKind.Text Then
                sb.Append(DateLiteral(tok))
            ElseIf tok.Kind = TokenKind.Word AndAlso tok.Value.StartsWith("@", StringComparison.Ordinal) AndAlso parameters IsNot Nothing AndAlso parameters.ContainsKey(tok.Value) Then
                sb.Append("?")
                st.Values.Add(DateParameter(parameters(tok.Value)))
            Else
                sb.Append(tok.Value)
            End If
        Next
        st.Sql = sb.ToString()
        Return st
    End Function

    Private ReadOnly TableWords As String() = {"FROM", "JOIN", "INTO", "UPDATE", "TABLE"}

    ''' <summary>
    ''' SQL Server does not tell [Entidades] from [ENTIDADES]; MariaDB's table names are
    ''' case-sensitive. A name after FROM, JOIN, INTO, UPDATE or TABLE is written as the database
    ''' spells it: tableNames gives that spelling, or Nothing when there is no such table or view.
    ''' </summary>
    Private Sub RewriteTableNames(t As List(Of SqlToken), tableNames As Func(Of String, String))
        If tableNames Is Nothing Then Return
        For i As Integer = 0 To t.Count - 1
            If t(i).Kind <> TokenKind.QuotedName AndAlso t(i).Kind <> TokenKind.Word Then Continue For
            Dim before As SqlToken = PreviousSignificant(t, i)
            If before Is Nothing OrElse Not Array.Exists(TableWords, Function(w) before.Is_(w)) Then Continue For
            Dim name As String = If(t(i).Kind = TokenKind.Word, t(i).Value, t(i).Value.Substring(1, t(i).Value.Length - 2))
            Dim actual As String = tableNames(name)
            If actual IsNot Nothing AndAlso actual <> name Then t(i) = New SqlToken(TokenKind.QuotedName, "[" & actual & "]")
        Next
    End Sub

    Private Function Replace(t As List(Of SqlToken), first As Integer, last As Integer, sql As String) As Integer
        t.RemoveRange(first, last - first + 1)
        Dim added As List(Of SqlToken) = Tokenize(sql)
        t.InsertRange(first, added)
        Return first + added.Count - 1
    End Function

    ''' <summary>Index of the parenthesis that closes the one at open, or -1.</summary>
    Private Function Closing(t As List(Of SqlToken), open As Integer) As Integer
        Dim depth As Integer = 0
        For j As Integer = open To t.Count - 1
            If t(j).Is_("(") Then depth += 1
            If t(j).Is_(")") Then
                depth -= 1
                If depth = 0 Then Return j
            End If
        Next
        Return -1
    End Function

    Private Function NextIndex(t As List(Of SqlToken), index As Integer) As Integer
        For j As Integer = index + 1 To t.Count - 1
            If t(j).Kind <> TokenKind.Space Then Return j
        Next
        Return -1
    End Function

    ''' <summary>Joins tokens first..last into text.</summary>
    Private Function TextOf(t As List(Of SqlToken), first As Integer, last As Integer) As String
        Dim sb As New StringBuilder()
        For j As Integer = first To last
            sb.Append(t(j).Value)
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' GETDATE() -> NOW(); SCOPE_IDENTITY() -> LAST_INSERT_ID(); IDENT_CURRENT('T') -> the
    ''' table's last AUTO_INCREMENT value; COLUMNPROPERTY(OBJECT_ID(t), c, 'PRECISION') -> the
    ''' column's length or precision from information_schema.
    ''' </summary>
    Private Sub RewriteFunctions(t As List(Of SqlToken))
        Dim i As Integer = 0
        While i < t.Count
            Dim tok As SqlToken = t(i)
            Dim open As Integer = NextIndex(t, i)
            If tok.Kind = TokenKind.Word AndAlso open > 0 AndAlso t(open).Is_("(") Then
                Dim close As Integer = Closing(t, open)
                If close < 0 Then Exit While
                Select Case tok.Value.ToUpperInvariant()
                    Case "GETDATE"
                        tok.Value = "NOW"
                    Case "SCOPE_IDENTITY"
                        tok.Value = "LAST_INSERT_ID"
                    Case "IDENT_CURRENT"
                        Dim arg As Integer = NextIndex(t, open)
                        If t(arg).Kind = TokenKind.Text Then
                            i = Replace(t, i, close, "(SELECT `AUTO_INCREMENT` - 1 FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = " &
                                        Quote(BareName(LiteralText(t(arg)))) & ")")
                        End If
                    Case "COLUMNPROPERTY"
                        Dim args As List(Of String) = Arguments(t, open, close)
                        If args.Count = 3 AndAlso args(2).Trim().Equals("'PRECISION'", StringComparison.OrdinalIgnoreCase) Then
                            Dim table As String = args(0).Trim()
                            Dim m As Match = Regex.Match(table, "^OBJECT_ID\s*\((.*)\)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                            If m.Success Then table = m.Groups(1).Value
                            i = Replace(t, i, close, "(SELECT COALESCE(CHARACTER_MAXIMUM_LENGTH, NUMERIC_PRECISION) FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = REPLACE(REPLACE(" &
                                        table & ", '[', ''), ']', '') AND COLUMN_NAME = " & args(1) & ")")
                        End If
                End Select
            End If
            i += 1
        End While
    End Sub

    ''' <summary>The top-level, comma-separated arguments between open and close, as text.</summary>
    Private Function Arguments(t As List(Of SqlToken), open As Integer, close As Integer) As List(Of String)
        Dim args As New List(Of String)
        Dim depth As Integer = 0
        Dim sb As New StringBuilder()
        For j As Integer = open + 1 To close - 1
            If t(j).Is_("(") Then depth += 1
            If t(j).Is_(")") Then depth -= 1
            If depth = 0 AndAlso t(j).Is_(",") Then
                args.Add(sb.ToString())
                sb.Clear()
            Else
                sb.Append(t(j).Value)
            End If
        Next
        args.Add(sb.ToString())
        Return args
    End Function

    ''' <summary>SELECT [DISTINCT] TOP n | TOP (n) ... -> SELECT ... LIMIT n, at the end of that query.</summary>
    Private Sub RewriteTop(t As List(Of SqlToken))
        For i As Integer = 0 To t.Count - 1
            If i >= t.Count OrElse Not t(i).Is_("SELECT") Then Continue For
            Dim j As Integer = NextIndex(t, i)
            If j > 0 AndAlso (t(j).Is_("DISTINCT") OrElse t(j).Is_("ALL")) Then j = NextIndex(t, j)
            If j < 0 OrElse Not t(j).Is_("TOP") Then Continue For
            Dim first As Integer = j
            Dim countAt As Integer = NextIndex(t, j)
            Dim last As Integer = countAt
            Dim count As String
            If t(countAt).Is_("(") Then
                last = Closing(t, countAt)
                count = TextOf(t, countAt + 1, last - 1)
            Else
                count = t(countAt).Value
            End If
            ' The end of this query: the parenthesis that closes the one it stands in, or the end.
            Dim depth As Integer = 0
            Dim [end] As Integer = t.Count
            For k As Integer = last + 1 To t.Count - 1
                If t(k).Is_("(") Then depth += 1
                If t(k).Is_(")") Then
                    If depth = 0 Then
                        [end] = k
                        Exit For
                    End If
                    depth -= 1
                End If
            Next
            t.Insert([end], New SqlToken(TokenKind.Word, " LIMIT " & count & " "))
            t.RemoveRange(first, last - first + 1)
            t.Insert(first, New SqlToken(TokenKind.Space, " "))
        Next
    End Sub

    ''' <summary>
    ''' '+' next to a string literal is string concatenation in T-SQL (numeric addition in
    ''' MariaDB): it becomes '||' (PIPES_AS_CONCAT is part of sql_mode MSSQL), and so does a '+'
    ''' that continues such a chain.
    ''' </summary>
    Private Sub RewriteConcatenation(t As List(Of SqlToken))
        Dim lastConcat As Integer = -1
        For i As Integer = 0 To t.Count - 1
            If Not t(i).Is_("+") Then Continue For
            Dim before As SqlToken = PreviousSignificant(t, i)
            Dim after As SqlToken = NextSignificant(t, i)
            Dim chain As Boolean = False
            If lastConcat >= 0 Then
                ' lastConcat, one operand, this '+'
                Dim operandAt As Integer = NextIndex(t, lastConcat)
                chain = operandAt > 0 AndAlso NextIndex(t, operandAt) = i
            End If
            If chain OrElse (before IsNot Nothing AndAlso before.Kind = TokenKind.Text) OrElse (after IsNot Nothing AndAlso after.Kind = TokenKind.Text) Then
                t(i) = New SqlToken(TokenKind.Symbol, "||")
                lastConcat = i
            End If
        Next
    End Sub

    ''' <summary>DELETE [T] WHERE ... (T-SQL allows leaving out FROM) -> DELETE FROM [T] WHERE ...</summary>
    Private Sub RewriteDeleteWithoutFrom(t As List(Of SqlToken))
        Dim i As Integer = NextIndex(t, -1)
        If i < 0 OrElse Not t(i).Is_("DELETE") Then Return
        Dim j As Integer = NextIndex(t, i)
        If j < 0 OrElse t(j).Is_("FROM") OrElse t(j).Is_("TOP") OrElse (t(j).Kind <> TokenKind.Word AndAlso t(j).Kind <> TokenKind.QuotedName) Then Return
        ' DELETE T FROM T JOIN ... names the table twice and stays as it is.
        Dim k As Integer = NextIndex(t, j)
        If k > 0 AndAlso t(k).Is_("FROM") Then Return
        t.Insert(j, New SqlToken(TokenKind.Word, "FROM "))
    End Sub

    Private ReadOnly ClauseWords As String() = {"WHERE", "ORDER", "GROUP", "HAVING", "JOIN", "INNER", "LEFT", "RIGHT", "CROSS", "ON", "UNION", "LIMIT"}

    ''' <summary>
    ''' INFORMATION_SCHEMA.TABLES lists every database's tables in MariaDB; SQL Server's lists the
    ''' current database only, with TABLE_TYPE 'BASE TABLE' or 'VIEW'.
    ''' </summary>
    Private Sub RewriteInformationSchema(t As List(Of SqlToken))
        For i As Integer = 0 To t.Count - 3
            If t(i).Is_("INFORMATION_SCHEMA") AndAlso t(i + 1).Is_(".") AndAlso t(i + 2).Is_("TABLES") Then
                Dim after As SqlToken = NextSignificant(t, i + 2)
                Dim needsAlias As Boolean = after Is Nothing OrElse after.Kind = TokenKind.Symbol OrElse
                    Array.Exists(ClauseWords, Function(w) after.Is_(w))
                Replace(t, i, i + 2, "(SELECT TABLE_SCHEMA AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, TABLE_NAME, " &
                        "CASE WHEN TABLE_TYPE = 'VIEW' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE " &
                        "FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE())" & If(needsAlias, " AS TABLES", ""))
                Exit For
            End If
        Next
    End Sub

    ' ---- day-first dates ----

    Private ReadOnly DayFirst As New Regex(
        "^\s*(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2})(?:[.,](\d{1,7}))?)?\s*(?:([aApP])\.?\s?[mM]\.?)?)?\s*$")

    ''' <summary>
    ''' The ISO form (yyyy-MM-dd HH:mm:ss) of a day-first date as the real server read it
    ''' (dd/mm/yyyy, with an optional time, 12-hour with a. m./p. m. as es-AR writes it), or
    ''' Nothing when s is no such date.
    ''' </summary>
    Public Function IsoDate(s As String) As String
        Dim m As Match = DayFirst.Match(s)
        If Not m.Success Then Return Nothing
        Dim day As Integer = CInt(m.Groups(1).Value)
        Dim month As Integer = CInt(m.Groups(2).Value)
        Dim year As Integer = CInt(m.Groups(3).Value)
        If year < 1 OrElse month < 1 OrElse month > 12 OrElse day < 1 OrElse day > Date.DaysInMonth(year, month) Then Return Nothing
        Dim hour As Integer = If(m.Groups(4).Success, CInt(m.Groups(4).Value), 0)
        Dim minute As Integer = If(m.Groups(5).Success, CInt(m.Groups(5).Value), 0)
        Dim second As Integer = If(m.Groups(6).Success, CInt(m.Groups(6).Value), 0)
        If m.Groups(8).Success Then
            If hour < 1 OrElse hour > 12 Then Return Nothing
            Dim pm As Boolean = Char.ToLowerInvariant(m.Groups(8).Value(0)) = "p"c
            hour = (hour Mod 12) + If(pm, 12, 0)
        End If
        If hour > 23 OrElse minute > 59 OrElse second > 59 Then Return Nothing
        Dim iso As String = String.Format(CultureInfo.InvariantCulture, "{0:0000}-{1:00}-{2:00} {3:00}:{4:00}:{5:00}", year, month, day, hour, minute, second)
        If m.Groups(7).Success Then iso &= "." & m.Groups(7).Value
        Return iso
    End Function

    Private Function DateLiteral(t As SqlToken) As String
        Dim iso As String = IsoDate(LiteralText(t))
        Return If(iso Is Nothing, t.Value, "'" & iso & "'")
    End Function

    ''' <summary>A text parameter holding a day-first date goes on in ISO form.</summary>
    Private Function DateParameter(value As Object) As Object
        If TypeOf value Is String Then
            Dim iso As String = IsoDate(DirectCast(value, String))
            If iso IsNot Nothing Then Return iso
        End If
        Return value
    End Function
End Module
