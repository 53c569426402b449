' Stands in for Microsoft SQL Server: runs the rewritten T-SQL on SQLite and types the results as SQL Server would.
Imports System.Globalization
Imports Microsoft.Data.Sqlite

Public Enum SqlType
    Bit
    Int
    BigInt
    Float
    NVarChar
    VarBinary
End Enum

Public Class Result
    Public Verb As String
    Public Names As String()    ' Nothing: no result set, Count is the rows affected
    Public Types As SqlType()
    Public Rows As New List(Of Object())
    Public Count As Long
End Class

Public Module Db
    Private Conn As SqliteConnection
    Private ReadOnly Gate As New Object
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Sub Open(file As String, fresh As Boolean, schema As String, seed As String)
        Dim schemaSql = If(schema Is Nothing, Nothing, IO.File.ReadAllText(schema))
        Dim seedSql = If(seed Is Nothing, Nothing, IO.File.ReadAllText(seed))
        If fresh AndAlso IO.File.Exists(file) Then IO.File.Delete(file)
        Dim create = Not IO.File.Exists(file)
        Conn = New SqliteConnection("Data Source=" & file)
        Conn.Open()
        Dim str = Function(o As Object) If(o Is Nothing OrElse TypeOf o Is DBNull, Nothing, Convert.ToString(o, Inv))
        Conn.CreateFunction(Of Object, Object)("LEN", Function(s) If(str(s) Is Nothing, Nothing, CObj(str(s).TrimEnd(" "c).Length)), True)
        Conn.CreateFunction(Of Object, Object)("REVERSE", Function(s) If(str(s) Is Nothing, Nothing, New String(str(s).Reverse().ToArray())), True)
        Conn.CreateFunction(Of Object, Object)("ISNUMERIC", Function(s) If(Double.TryParse(str(s), NumberStyles.Any, Inv, Nothing), 1, 0), True)
        ' A negative length gives an empty string here, where SQL Server raises an invalid length
        ' error.
        Conn.CreateFunction(Of Object, Object, Object)("LEFT", Function(s, n) If(str(s) Is Nothing OrElse str(n) Is Nothing, Nothing,
            str(s).Substring(0, Math.Max(0, Math.Min(CInt(n), str(s).Length)))), True)
        ' Only the two-argument form is defined, so CHARINDEX with a start position fails here,
        ' although SQL Server accepts it.
        Conn.CreateFunction(Of Object, Object, Object)("CHARINDEX", Function(a, b) If(str(a) Is Nothing OrElse str(b) Is Nothing, Nothing,
            CObj(str(b).IndexOf(str(a), StringComparison.OrdinalIgnoreCase) + 1)), True)
        Dim err As String = Nothing
        If create AndAlso schemaSql IsNot Nothing Then Run(schemaSql, Nothing, err)
        If err Is Nothing Then Triggers()
        If err Is Nothing AndAlso create AndAlso seedSql IsNot Nothing Then Run(seedSql, Nothing, err)
        If err IsNot Nothing Then
            Conn.Close()
            SqliteConnection.ClearAllPools()
            If create Then IO.File.Delete(file)   ' a half-made database would not be made again
            Throw New Exception(err)
        End If
    End Sub

    Private Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    ' 'True'/'False' (and '') written into bit, int and float columns are stored as 1/0 as SQL Server converts them.
    Private Sub Triggers()
        Dim tables As New List(Of String), cols As New List(Of String)
        Using c = Conn.CreateCommand()
            c.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%'"
            Using r = c.ExecuteReader() : While r.Read() : tables.Add(r.GetString(0)) : End While : End Using
        End Using
        For Each tb In tables
            cols.Clear()
            Using c = Conn.CreateCommand()
                c.CommandText = "SELECT name, lower(type) FROM pragma_table_info(@t)"
                c.Parameters.AddWithValue("@t", tb)
                Using r = c.ExecuteReader()
                    While r.Read()
                        If {"bit", "int", "float"}.Contains(r.GetString(1)) Then cols.Add(Q(r.GetString(0)))
                    End While
                End Using
            End Using
            If cols.Count = 0 Then Continue For
            Dim body = " ON " & Q(tb) & " BEGIN UPDATE " & Q(tb) & " SET " &
                String.Join(", ", cols.Select(Function(x) x & " = CASE lower(" & x & ") WHEN 'true' THEN 1 WHEN 'false' THEN 0 WHEN '' THEN 0 ELSE " & x & " END")) &
                " WHERE rowid = NEW.rowid; END"
            Using c = Conn.CreateCommand()
                c.CommandText = "CREATE TRIGGER IF NOT EXISTS " & Q("tsql_" & tb & "_i") & " AFTER INSERT" & body & ";" &
                    "CREATE TRIGGER IF NOT EXISTS " & Q("tsql_" & tb & "_u") & " AFTER UPDATE OF " & String.Join(", ", cols) & body
                c.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>Runs a T-SQL batch; results of the statements before a failing one are returned with err set.</summary>
    Function Run(batch As String, params As Dictionary(Of String, Object), ByRef err As String) As List(Of Result)
        Dim res As New List(Of Result)
        ' One lock and one connection serve every session, so batches run one at a time, unlike
        ' SQL Server.
        SyncLock Gate
            Try
                For Each st In Rewrite.Translate(batch)
                    Using c = Conn.CreateCommand()
                        c.CommandText = st.Sql
                        If params IsNot Nothing Then
                            For Each kv In params : c.Parameters.AddWithValue(kv.Key, If(kv.Value, DBNull.Value)) : Next
                        End If
                        For Each kv In st.Blobs : c.Parameters.AddWithValue(kv.Key, kv.Value) : Next
                        Using r = c.ExecuteReader()
                            Dim x As New Result With {.Verb = st.Verb}
                            If r.FieldCount > 0 Then Fill(x, r) Else x.Count = Math.Max(0, r.RecordsAffected)
                            res.Add(x)
                        End Using
                    End Using
                Next
            Catch ex As Exception
                ' The text is SQLite's own message, not SQL Server's error wording or number.
                err = ex.Message
            End Try
        End SyncLock
        Return res
    End Function

    Private Sub Fill(x As Result, r As SqliteDataReader)
        Dim n = r.FieldCount
        x.Names = New String(n - 1) {}
        x.Types = New SqlType(n - 1) {}
        Dim decl(n - 1) As String
        For i = 0 To n - 1
            x.Names(i) = r.GetName(i)
            Try : decl(i) = r.GetDataTypeName(i) : Catch : End Try
        Next
        While r.Read()
            Dim row(n - 1) As Object
            For i = 0 To n - 1 : row(i) = If(r.IsDBNull(i), Nothing, r.GetValue(i)) : Next
            x.Rows.Add(row)
        End While
        x.Count = x.Rows.Count
        For i = 0 To n - 1
            Dim k = i
            ' A plain column has the type its table declares; an expression (SQLite says INTEGER/REAL/TEXT/BLOB) is typed by its values.
            Select Case decl(i)?.ToLowerInvariant()
                Case "bit" : x.Types(i) = SqlType.Bit
                Case "int" : x.Types(i) = SqlType.Int
                Case "float" : x.Types(i) = SqlType.Float
                Case "varbinary" : x.Types(i) = SqlType.VarBinary
                Case "nvarchar" : x.Types(i) = SqlType.NVarChar
                Case Else : x.Types(i) = FromValues(x.Rows, i)
            End Select
            For Each row In x.Rows
                If row(i) IsNot Nothing Then row(i) = Cast(row(i), x.Types(i))
            Next
            If x.Types(i) = SqlType.Int AndAlso x.Rows.Any(Function(w) w(k) IsNot Nothing AndAlso (CLng(w(k)) > Integer.MaxValue OrElse CLng(w(k)) < Integer.MinValue)) Then x.Types(i) = SqlType.BigInt
        Next
    End Sub

    Private Function FromValues(rows As List(Of Object()), i As Integer) As SqlType
        Dim vals = rows.Select(Function(w) w(i)).Where(Function(v) v IsNot Nothing).ToList()
        ' A result column with no non-null values comes back as NVarChar; SQL Server's result
        ' types do not depend on the rows.
        If vals.Count = 0 OrElse vals.Any(Function(v) TypeOf v Is String) Then Return SqlType.NVarChar
        If vals.Any(Function(v) TypeOf v Is Byte()) Then Return SqlType.VarBinary
        If vals.Any(Function(v) TypeOf v Is Double) Then Return SqlType.Float
        Return SqlType.Int
    End Function

    Private Function Num(v As Object) As Double
        If TypeOf v Is String Then
            Dim d As Double
            Dim s = CStr(v).Trim()
            If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1
            ' Text that does not parse gives 0 here; SQL Server raises a conversion error.
            Double.TryParse(s, NumberStyles.Any, Inv, d)
            Return d
        End If
        Return Convert.ToDouble(v, Inv)
    End Function

    Private Function Cast(v As Object, t As SqlType) As Object
        Select Case t
            Case SqlType.Bit : Return Num(v) <> 0
            Case SqlType.Int, SqlType.BigInt : Return If(TypeOf v Is Long, v, CLng(Math.Truncate(Num(v))))
            Case SqlType.Float : Return Num(v)
            ' Text becomes UTF-8 bytes here, while SQL Server turns nvarchar into UTF-16LE bytes.
            Case SqlType.VarBinary : Return If(TypeOf v Is Byte(), v, Text.Encoding.UTF8.GetBytes(Convert.ToString(v, Inv)))
            Case Else : Return If(TypeOf v Is Byte(), BitConverter.ToString(CType(v, Byte())).Replace("-", ""), Convert.ToString(v, Inv))
        End Select
    End Function
End Module
