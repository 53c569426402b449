' Stands in for Microsoft SQL Server: one TDS 7.x session (pre-login, login, SQL batches, sp_executesql RPCs).
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Serves one TDS session on a socket: Serve reads each whole client message through ReadMessage,
''' builds the reply tokens in memory by message type, and hands them to Send, which cuts them into
''' packets of PacketSize. A size asked for at login applies only from the next reply, since
''' PacketSize changes after Send.
''' </summary>
Public Class TdsSession
    Private ReadOnly Client As TcpClient
    Private ReadOnly S As NetworkStream
    Private ReadOnly Spid As Integer
    Private PacketSize As Integer = 4096
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, 0, &H34}  ' SQL_Latin1_General_CP1_CI_AS
    Private Shared ReadOnly Uni As Encoding = Encoding.Unicode

    Sub New(c As TcpClient, id As Integer)
        Client = c : S = c.GetStream() : Spid = id
    End Sub

    Sub Serve()
        Try
            Do
                Dim type, status As Byte
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                Dim ms As New MemoryStream, w As New BinaryWriter(ms), size = 0
                ' Only the reset acknowledgement token is sent and no session state is reset,
                ' whereas SQL Server returns the connection to its initial state.
                If (status And &H18) <> 0 Then Token(w, &HE3, {18, 0, 0})   ' reset-connection acknowledged
                Select Case type
                    Case &H12 : PreLogin(w)
                    Case &H10 : size = Login(msg, w)
                    Case &H1 : Batch(msg, w)
                    Case &H3 : Rpc(msg, w)
                    ' Attention gets an immediate DONE with the attention bit and nothing is
                    ' cancelled, since each message is handled in full before the next is read.
                    Case &H6 : Done(w, &HFD, &H20, 0, 0)    ' attention acknowledged
                    Case Else : Done(w, &HFD, 0, 0, 0)
                End Select
                Send(ms.ToArray())
                If size > 0 Then PacketSize = size
            Loop
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException
        Finally
            Client.Close()
        End Try
    End Sub

    ' A message is one or more packets; the last has the end-of-message status bit.
    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte
        Do
            If Not ReadFull(h) Then Return Nothing
            If ms.Length = 0 Then type = h(0) : status = h(1)
            Dim body(h(2) * 256 + h(3) - 9) As Byte
            If Not ReadFull(body) Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function ReadFull(b As Byte()) As Boolean
        Dim n = 0
        While n < b.Length
            Dim k = S.Read(b, n, b.Length - n)
            If k = 0 Then Return False
            n += k
        End While
        Return True
    End Function

    Private Sub Send(data As Byte())
        Dim off = 0, id = 1, last As Boolean
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - off)
            last = off + n >= data.Length
            S.Write({4, If(last, 1, 0), CByte((n + 8) >> 8), CByte((n + 8) And 255), CByte(Spid >> 8), CByte(Spid And 255), CByte(id And 255), 0}, 0, 8)
            S.Write(data, off, n)
            off += n : id += 1
        Loop Until last
        S.Flush()
    End Sub

    ' PRELOGIN answer: version, encryption NOT_SUP (anything else starts TLS), no instance, no MARS.
    Private Sub PreLogin(w As BinaryWriter)
        w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                            16, 0, 7, &HD0, 0, 0, 2, 0, 0})
    End Sub

    ''' <summary>
    ''' Any login is accepted: user name and password are never read, unlike SQL Server, which
    ''' checks them and can answer with a login error.
    ''' </summary>
    Private Function Login(m As Byte(), w As BinaryWriter) As Integer
        Dim size = BitConverter.ToInt32(m, 8)
        If size < 512 OrElse size > 32767 Then size = 4096
        Dim db = Uni.GetString(m, BitConverter.ToUInt16(m, 68), BitConverter.ToUInt16(m, 70) * 2)
        EnvChange(w, 1, db, "master")
        Token(w, &HE3, New Byte() {7, 5}.Concat(Collation).Concat(New Byte() {0}).ToArray())
        EnvChange(w, 2, "us_english", "")
        Dim v = BitConverter.ToUInt32(m, 4), ack As New MemoryStream, a As New BinaryWriter(ack)
        a.Write(New Byte() {1, CByte(v >> 24), CByte((v >> 16) And 255), CByte((v >> 8) And 255), CByte(v And 255)})
        BVarChar(a, "Microsoft SQL Server")
        a.Write(New Byte() {16, 0, 7, &HD0})
        Token(w, &HAD, ack.ToArray())
        EnvChange(w, 4, size.ToString(), "4096")
        Done(w, &HFD, 0, 0, 0)
        Return size
    End Function

    ' SQL_BATCH: ALL_HEADERS, then the UCS-2 text.
    Private Sub Batch(m As Byte(), w As BinaryWriter)
        Dim skip = BitConverter.ToInt32(m, 0), err As String = Nothing
        Dim res = Db.Run(Uni.GetString(m, skip, m.Length - skip), Nothing, err)
        Respond(w, res, err, False)
    End Sub

    ' RPC sp_executesql (ProcID 10 or by name): statement, parameter list, then the parameter values.
    Private Sub Rpc(m As Byte(), w As BinaryWriter)
        Dim p = BitConverter.ToInt32(m, 0), n = BitConverter.ToUInt16(m, p), proc = "sp_executesql", err As String = Nothing
        If n = &HFFFF Then
            If BitConverter.ToUInt16(m, p + 2) <> 10 Then proc = "#" & BitConverter.ToUInt16(m, p + 2)
            p += 4
        Else
            proc = Uni.GetString(m, p + 2, n * 2) : p += 2 + n * 2
        End If
        p += 2
        Dim vals As New List(Of Object), names As New List(Of String)
        Try
            While p < m.Length AndAlso m(p) <> &H80 AndAlso m(p) <> &HFF
                names.Add(Uni.GetString(m, p + 1, m(p) * 2)) : p += 2 + m(p) * 2
                vals.Add(Value(m, p))
            End While
        Catch ex As Exception
            err = ex.Message
        End Try
        ' Only sp_executesql is run; any other procedure name or ProcID gets a not-found error
        ' here, while SQL Server would execute an existing procedure.
        If err Is Nothing AndAlso Not proc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then err = "Could not find stored procedure '" & proc & "'."
        Dim res As New List(Of Result)
        If err Is Nothing Then
            Dim prm As New Dictionary(Of String, Object)
            For i = 2 To vals.Count - 1 : prm(names(i)) = vals(i) : Next
            res = Db.Run(CStr(vals(0)), prm, err)
        End If
        Respond(w, res, err, True)
    End Sub

    Private Shared Function Value(m As Byte(), ByRef p As Integer) As Object
        Dim t = m(p), len As Integer
        p += 1
        Select Case t
            Case &H30, &H32, &H34, &H38, &H7F, &H3E, &H3D    ' fixed length: tinyint bit smallint int bigint float datetime
                len = {1, 1, 2, 4, 8, 8, 8}(Array.IndexOf(New Byte() {&H30, &H32, &H34, &H38, &H7F, &H3E, &H3D}, t))
                t = If(t = &H32, &H68, If(t = &H3E, &H6D, If(t = &H3D, &H6F, &H26)))
            Case &H26, &H68, &H6D, &H6F    ' INTN BITN FLTN DATETIMN
                len = m(p + 1) : p += 2
            Case &H6A, &H6C    ' DECIMALN NUMERICN
                Dim scale = m(p + 2)
                len = m(p + 3) : p += 4
                If len = 0 Then Return Nothing
                Dim b(11) As Byte
                Array.Copy(m, p + 1, b, 0, Math.Min(12, len - 1))
                Dim d = New Decimal(BitConverter.ToInt32(b, 0), BitConverter.ToInt32(b, 4), BitConverter.ToInt32(b, 8), m(p) = 0, scale)
                p += len
                Return d
            Case &HA5, &HA7, &HAD, &HAF, &HE7, &HEF    ' (n)varchar, (n)char, varbinary, binary
                Dim max = BitConverter.ToUInt16(m, p)
                p += If(t = &HA5 OrElse t = &HAD, 2, 7)
                Dim data As Byte()
                If max = &HFFFF Then
                    If BitConverter.ToUInt64(m, p) = UInt64.MaxValue Then p += 8 : Return Nothing
                    p += 8
                    Dim ms As New MemoryStream
                    Do
                        Dim c = BitConverter.ToInt32(m, p)
                        ms.Write(m, p + 4, c) : p += 4 + c
                        If c = 0 Then Exit Do
                    Loop
                    data = ms.ToArray()
                Else
                    len = BitConverter.ToUInt16(m, p) : p += 2
                    If len = &HFFFF Then Return Nothing
                    data = m.Skip(p).Take(len).ToArray() : p += len
                End If
                Return Bytes(t, data)
            Case &H22, &H23, &H63    ' image, text, ntext
                p += If(t = &H22, 4, 9)
                len = BitConverter.ToInt32(m, p) : p += 4
                If len = -1 Then Return Nothing
                p += len
                Return Bytes(t, m.Skip(p - len).Take(len).ToArray())
            Case Else
                Throw New Exception("Parameter type 0x" & t.ToString("X2") & " is not supported.")
        End Select
        If len = 0 Then Return Nothing
        Dim v As Object = Nothing
        Select Case t
            Case &H26 : v = If(len = 1, CLng(m(p)), If(len = 2, BitConverter.ToInt16(m, p), If(len = 4, BitConverter.ToInt32(m, p), BitConverter.ToInt64(m, p))))
            Case &H68 : v = m(p) <> 0
            Case &H6D : v = If(len = 4, CDbl(BitConverter.ToSingle(m, p)), BitConverter.ToDouble(m, p))
            Case &H6F : v = If(len = 4, New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(m, p)).AddMinutes(BitConverter.ToUInt16(m, p + 2)),
                               New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(m, p)).AddMilliseconds(BitConverter.ToUInt32(m, p + 4) * 10 / 3.0))
        End Select
        p += len
        Return v
    End Function

    Private Shared Function Bytes(t As Byte, data As Byte()) As Object
        If t = &HE7 OrElse t = &HEF OrElse t = &H63 Then Return Uni.GetString(data)
        If t = &HA7 OrElse t = &HAF OrElse t = &H23 Then Return Encoding.Latin1.GetString(data)
        Return data
    End Function

    ' Results: COLMETADATA, ROWs and DONE per statement; an error as ERROR + DONE with the error bit.
    Private Sub Respond(w As BinaryWriter, res As List(Of Result), err As String, rpc As Boolean)
        For i = 0 To res.Count - 1
            Dim x = res(i)
            If x.Names IsNot Nothing Then Rows(w, x)
            Dim cmd = Array.IndexOf({"SELECT", "", "INSERT", "DELETE", "UPDATE"}, x.Verb) + &HC1
            If cmd = &HC0 Then cmd = 0
            Dim more = rpc OrElse err IsNot Nothing OrElse i < res.Count - 1
            Done(w, If(rpc, &HFF, &HFD), If(more, 1, 0) Or If(cmd > 0, &H10, 0), cmd, x.Count)
        Next
        If err IsNot Nothing Then
            Dim ms As New MemoryStream, e As New BinaryWriter(ms)
            ' Every error carries number 50000, state 1 and class 16, where SQL Server reports the
            ' error's own number and severity.
            e.Write(50000) : e.Write(CByte(1)) : e.Write(CByte(16))
            e.Write(CUShort(err.Length)) : e.Write(Uni.GetBytes(err))
            BVarChar(e, "SqlServer") : BVarChar(e, "") : e.Write(1)
            Token(w, &HAA, ms.ToArray())
        End If
        If rpc Then
            w.Write(CByte(&H79)) : w.Write(If(err Is Nothing, 0, 1))
            Done(w, &HFE, If(err Is Nothing, 0, 2), 0, 0)
        ElseIf err IsNot Nothing OrElse res.Count = 0 Then
            Done(w, &HFD, If(err Is Nothing, 0, 2), 0, 0)
        End If
    End Sub

    Private Sub Rows(w As BinaryWriter, x As Result)
        w.Write(CByte(&H81)) : w.Write(CUShort(x.Names.Length))
        For i = 0 To x.Names.Length - 1
            w.Write(0) : w.Write(CUShort(1))   ' user type, flags: nullable
            Select Case x.Types(i)
                Case SqlType.Bit : w.Write(New Byte() {&H68, 1})
                Case SqlType.Int : w.Write(New Byte() {&H26, 4})
                Case SqlType.BigInt : w.Write(New Byte() {&H26, 8})
                Case SqlType.Float : w.Write(New Byte() {&H6D, 8})
                Case SqlType.NVarChar : w.Write(New Byte() {&HE7, &HFF, &HFF}) : w.Write(Collation)
                Case SqlType.VarBinary : w.Write(New Byte() {&HA5, &HFF, &HFF})
            End Select
            BVarChar(w, Left(x.Names(i), 128))
        Next
        For Each row In x.Rows
            w.Write(CByte(&HD1))
            For i = 0 To row.Length - 1
                Dim v = row(i), t = x.Types(i)
                If v Is Nothing AndAlso t < SqlType.NVarChar Then w.Write(CByte(0)) : Continue For
                Select Case t
                    Case SqlType.Bit : w.Write(CByte(1)) : w.Write(CBool(v))
                    Case SqlType.Int : w.Write(CByte(4)) : w.Write(CInt(v))
                    Case SqlType.BigInt : w.Write(CByte(8)) : w.Write(CLng(v))
                    Case SqlType.Float : w.Write(CByte(8)) : w.Write(CDbl(v))
                    Case Else    ' PLP: total length, one chunk, terminator
                        If v Is Nothing Then w.Write(UInt64.MaxValue) : Continue For
                        Dim b = If(TypeOf v Is String, Uni.GetBytes(CStr(v)), CType(v, Byte()))
                        w.Write(CULng(b.Length))
                        If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                        w.Write(0)
                End Select
            Next
        Next
    End Sub

    Private Shared Sub Done(w As BinaryWriter, token As Byte, status As Integer, cmd As Integer, count As Long)
        w.Write(token) : w.Write(CUShort(status)) : w.Write(CUShort(cmd)) : w.Write(count)
    End Sub

    Private Shared Sub Token(w As BinaryWriter, token As Byte, body As Byte())
        w.Write(token) : w.Write(CUShort(body.Length)) : w.Write(body)
    End Sub

    Private Shared Sub BVarChar(w As BinaryWriter, s As String)
        w.Write(CByte(s.Length)) : w.Write(Uni.GetBytes(s))
    End Sub

    Private Shared Sub EnvChange(w As BinaryWriter, type As Byte, nv As String, old As String)
        Dim ms As New MemoryStream, e As New BinaryWriter(ms)
        e.Write(type) : BVarChar(e, nv) : BVarChar(e, old)
        Token(w, &HE3, ms.ToArray())
    End Sub
End Class
