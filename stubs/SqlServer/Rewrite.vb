' Stands in for Microsoft SQL Server: turns the T-SQL the ERP sends into SQLite statements.
Imports System.IO
Imports System.Text

Public Class Tok
    Public Kind As Char     ' w = word, s = string, q = quoted name, n = number, p = punctuation, _ = space/comment
    Public Text As String
    Public Sub New(k As Char, t As String)
        Kind = k : Text = t
    End Sub
    Public Function IsWord(word As String) As Boolean
        Return Kind = "w"c AndAlso String.Equals(Text, word, StringComparison.OrdinalIgnoreCase)
    End Function
End Class

Public Class Statement
    Public Sql As String
    Public Verb As String
    Public Blobs As New Dictionary(Of String, Byte())
End Class

Public Module Rewrite

    Function Tokenize(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0
        While i < s.Length
            Dim c = s(i), j = i + 1
            If Char.IsWhiteSpace(c) Then
                While j < s.Length AndAlso Char.IsWhiteSpace(s(j)) : j += 1 : End While
                r.Add(New Tok("_"c, " "))
            ElseIf c = "-"c AndAlso j < s.Length AndAlso s(j) = "-"c Then
                While j < s.Length AndAlso s(j) <> vbLf : j += 1 : End While
                r.Add(New Tok("_"c, " "))
            ElseIf c = "/"c AndAlso j < s.Length AndAlso s(j) = "*"c Then
                j = s.IndexOf("*/", j + 1) : j = If(j < 0, s.Length, j + 2)
                r.Add(New Tok("_"c, " "))
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso j < s.Length AndAlso s(j) = "'"c) Then
                ' N'..' becomes '..'; a doubled quote stays doubled.
                Dim st = If(c = "'"c, i, i + 1)
                j = st + 1
                Do
                    While j < s.Length AndAlso s(j) <> "'"c : j += 1 : End While
                    If j + 1 < s.Length AndAlso s(j + 1) = "'"c Then j += 2 Else Exit Do
                Loop
                j = Math.Min(j + 1, s.Length)
                r.Add(New Tok("s"c, s.Substring(st, j - st)))
            ElseIf c = "["c Then
                ' Stops at the first ], so a name holding a doubled ]] escape, valid in T-SQL, is
                ' cut short.
                j = s.IndexOf("]"c, j) : If j < 0 Then j = s.Length - 1
                r.Add(New Tok("q"c, """" & s.Substring(i + 1, j - i - 1).Replace("""", """""") & """"))
                j += 1
            ElseIf c = """"c Then
                j = s.IndexOf(""""c, j) + 1 : If j <= 0 Then j = s.Length
                r.Add(New Tok("q"c, s.Substring(i, j - i)))
            ElseIf Char.IsDigit(c) Then
                ' A 0x binary literal splits into the number 0 and a word, and 1e5 splits into 1
                ' and e5, unlike T-SQL.
                While j < s.Length AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                r.Add(New Tok("n"c, s.Substring(i, j - i)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c OrElse AscW(c) > 127 Then
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".Contains(s(j)) OrElse AscW(s(j)) > 127) : j += 1 : End While
                r.Add(New Tok("w"c, s.Substring(i, j - i)))
            Else
                If j < s.Length AndAlso "<>!".Contains(c) AndAlso "=>".Contains(s(j)) Then j += 1
                r.Add(New Tok("p"c, s.Substring(i, j - i)))
            End If
            i = j
        End While
        Return r
    End Function

    ''' <summary>Splits a batch at ';' and at a new statement's first word, then rewrites each statement.</summary>
    Function Translate(batch As String) As List(Of Statement)
        Dim all = Tokenize(batch), stmts As New List(Of List(Of Tok)), cur As New List(Of Tok)
        Dim depth = 0, prev As Tok = Nothing, selects = 0
        For Each t In all
            If t.Text = "(" Then depth += 1
            If t.Text = ")" Then depth -= 1
            Dim starts = False
            If depth = 0 AndAlso t.Kind = "w"c AndAlso prev IsNot Nothing Then
                Dim first = cur.First(Function(x) x.Kind <> "_"c)
                If {"INSERT", "UPDATE", "DELETE", "CREATE", "DROP", "ALTER"}.Any(Function(k) t.IsWord(k)) Then starts = True
                If t.IsWord("SELECT") AndAlso Not {"UNION", "ALL", "EXCEPT", "INTERSECT", "AS"}.Any(Function(k) prev.IsWord(k)) Then
                    starts = Not first.IsWord("INSERT") OrElse selects > 0
                End If
                If t.IsWord("VALUES") Then selects += 1
            End If
            If starts OrElse (depth = 0 AndAlso t.Text = ";") Then
                stmts.Add(cur) : cur = New List(Of Tok) : prev = Nothing : selects = 0
                If t.Text = ";" Then Continue For
            End If
            If depth = 0 AndAlso t.IsWord("SELECT") Then selects += 1
            cur.Add(t)
            If t.Kind <> "_"c Then prev = t
        Next
        stmts.Add(cur)
        Dim result As New List(Of Statement)
        For Each st In stmts
            If st.Any(Function(x) x.Kind <> "_"c) Then result.Add(RewriteOne(st))
        Next
        Return result
    End Function

    ' Index of the next token that is not space, from i on; -1 at the end.
    Private Function NextSig(t As List(Of Tok), i As Integer) As Integer
        While i < t.Count
            If t(i).Kind <> "_"c Then Return i
            i += 1
        End While
        Return -1
    End Function

    Private Function RewriteOne(t As List(Of Tok)) As Statement
        Dim st As New Statement, f = NextSig(t, 0)
        st.Verb = t(f).Text.ToUpperInvariant()
        ' DELETE tbl WHERE .. -> DELETE FROM tbl WHERE ..
        If st.Verb = "DELETE" AndAlso Not t(NextSig(t, f + 1)).IsWord("FROM") Then t(f).Text = "DELETE FROM"
        If st.Verb = "CREATE" Then CreateTypes(t)
        Top(t)
        NestedJoins(t)
        OpenRowset(t, st)
        Dim sb As New StringBuilder
        For Each x In t : sb.Append(x.Text) : Next
        st.Sql = sb.ToString()
        Return st
    End Function

    ' CREATE TABLE: nvarchar(max) -> nvarchar; text columns compare case-insensitively as SQL Server's default collation.
    Private Sub CreateTypes(t As List(Of Tok))
        For i = 0 To t.Count - 1
            If Not {"nvarchar", "varchar", "nchar", "char", "varbinary"}.Contains(t(i).Text.ToLowerInvariant()) Then Continue For
            Dim last = i, p = NextSig(t, i + 1)
            If p > 0 AndAlso t(p).Text = "(" Then
                last = p
                While t(last).Text <> ")" : last += 1 : End While
                If t(NextSig(t, p + 1)).IsWord("max") Then
                    For k = p To last : t(k).Text = "" : Next
                End If
            End If
            ' SQLite's NOCASE folds only ASCII letters, unlike SQL Server's case-insensitive
            ' collations; declared lengths are not enforced, and char and nchar values are not
            ' padded with spaces.
            If Not t(i).IsWord("varbinary") Then t(last).Text &= " COLLATE NOCASE"
        Next
    End Sub

    ' SELECT TOP (n) / TOP n ... -> SELECT ... LIMIT n, at the end of that SELECT (statement end or its closing paren).
    Private Sub Top(t As List(Of Tok))
        For i = 0 To t.Count - 1
            If Not t(i).IsWord("TOP") Then Continue For
            ' TOP n PERCENT and WITH TIES are not rewritten, so the extra words stay in the SQL.
            Dim j = NextSig(t, i + 1), n As String
            If t(j).Text = "(" Then
                Dim k = NextSig(t, j + 1)
                n = t(k).Text : t(j).Text = "" : t(k).Text = "" : t(NextSig(t, k + 1)).Text = ""
            Else
                n = t(j).Text : t(j).Text = ""
            End If
            t(i).Text = ""
            Dim depth = 0, e = t.Count - 1
            For k = i To t.Count - 1
                If t(k).Text = "(" Then depth += 1
                If t(k).Text = ")" Then depth -= 1
                If depth < 0 Then e = k - 1 : Exit For
            Next
            t(e).Text &= " LIMIT " & n
        Next
    End Sub

    ' A JOIN B JOIN C ON c1 ON c2 (an ON closing the JOIN before the last) -> A JOIN (B JOIN C ON c1) ON c2.
    Private Sub NestedJoins(t As List(Of Tok))
        Dim frames As New Stack(Of Stack(Of Integer())) ' per paren depth: open joins as {token index, has inner join}
        frames.Push(New Stack(Of Integer()))
        For i = 0 To t.Count - 1
            If t(i).Text = "(" Then frames.Push(New Stack(Of Integer()))
            If t(i).Text = ")" AndAlso frames.Count > 1 Then frames.Pop()
            Dim f = frames.Peek()
            If t(i).IsWord("JOIN") Then f.Push({i, 0})
            If t(i).IsWord("ON") AndAlso f.Count > 0 Then
                Dim j = f.Pop()
                If j(1) = 1 Then t(j(0)).Text &= " (" : t(i).Text = ") " & t(i).Text
                If f.Count > 0 Then f.Peek()(1) = 1
            End If
        Next
    End Sub

    ' FROM OPENROWSET(BULK 'file', SINGLE_BLOB) AS x: the file's bytes become a blob parameter standing for BULKCOLUMN.
    Private Sub OpenRowset(t As List(Of Tok), st As Statement)
        For i = 0 To t.Count - 1
            If Not t(i).IsWord("OPENROWSET") Then Continue For
            Dim k = NextSig(t, NextSig(t, i + 1) + 1)   ' BULK
            Dim p = NextSig(t, k + 1)
            Dim path = t(p).Text.Substring(1, t(p).Text.Length - 2).Replace("''", "'").Replace("\"c, "/"c)
            If Not File.Exists(path) Then Throw New Exception("Cannot bulk load. The file """ & path & """ does not exist or you don't have file access rights.")
            Dim name = "@__bulk" & st.Blobs.Count
            ' The option after the path is never read, so SINGLE_CLOB or SINGLE_NCLOB also yield
            ' raw bytes, where SQL Server returns text.
            st.Blobs(name) = File.ReadAllBytes(path)
            Dim e = NextSig(t, NextSig(t, NextSig(t, p + 1) + 1) + 1)   ' the closing paren
            Dim a = NextSig(t, e + 1)
            If a > 0 AndAlso t(a).IsWord("AS") Then a = NextSig(t, a + 1)
            If a > 0 AndAlso t(a).Kind = "w"c AndAlso Not {"WHERE", "ORDER", "GROUP"}.Any(Function(x) t(a).IsWord(x)) Then e = a
            Dim from = i - 1
            While t(from).Kind = "_"c : from -= 1 : End While
            For x = from To e : t(x).Text = "" : Next
            For x = 0 To t.Count - 1
                If t(x).IsWord("BULKCOLUMN") Then
                    t(x).Text = name
                    If x >= 2 AndAlso t(x - 1).Text = "." Then t(x - 1).Text = "" : t(x - 2).Text = ""
                End If
            Next
        Next
    End Sub
End Module
