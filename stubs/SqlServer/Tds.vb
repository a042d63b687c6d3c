' Stand-in for SQL Server (not the product): the TDS 7.4 protocol as Mono's System.Data.SqlClient speaks it
' (PRELOGIN without encryption, LOGIN7 with any user, SQL batches, RPC for sp_executesql and stored
' procedures, transaction requests, attention), answering from Session.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text

''' <summary>Builds the token stream of one server message.</summary>
Friend Class TdsOut
    Public ReadOnly Buf As New MemoryStream()
    Public Sub U8(v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub
    Public Sub U32(v As UInteger)
        Buf.Write(BitConverter.GetBytes(v), 0, 4)
    End Sub
    Public Sub I32(v As Integer)
        Buf.Write(BitConverter.GetBytes(v), 0, 4)
    End Sub
    Public Sub U64(v As ULong)
        Buf.Write(BitConverter.GetBytes(v), 0, 8)
    End Sub
    Public Sub Bytes(b As Byte())
        Buf.Write(b, 0, b.Length)
    End Sub
    Public Sub BVarChar(s As String)
        U8(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UsVarChar(s As String)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    ''' <summary>A token whose body starts with a 2-byte length.</summary>
    Public Sub Token(type As Integer, body As Action(Of TdsOut))
        Dim inner As New TdsOut()
        body(inner)
        U8(type) : U16(CInt(inner.Buf.Length)) : Bytes(inner.Buf.ToArray())
    End Sub
End Class

Public Class TdsConnection
    Private Shared ReadOnly Collation As Byte() = {&HA, &HC, &HD0, 0, 0}   ' Modern_Spanish_CI_AS
    ' varchar parameters come in the collation's code page
    Private Shared ReadOnly Cp1252 As Encoding = GetCp1252()

    Private Shared Function GetCp1252() As Encoding
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Return Encoding.GetEncoding(1252)
    End Function
    Private Const DoneMore = &H1, DoneError = &H2, DoneInXact = &H4, DoneCount = &H10, DoneAttn = &H20

    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private packetSize As Integer = 4096
    Private sess As Session

    Public Sub New(client As TcpClient)
        Me.client = client
        client.NoDelay = True
        stream = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Integer, reset As Boolean
                Dim payload = ReadMessage(type, reset)
                If payload Is Nothing Then Exit Do
                If reset AndAlso sess IsNot Nothing Then sess.Reset()
                Select Case type
                    Case &H12 : Prelogin()
                    Case &H10 : Login(payload)
                    Case &H1 : Batch(payload)
                    Case &H3 : Rpc(payload)
                    Case &HE : TransactionRequest(payload)
                    ' The attention is only acknowledged. Each request runs to its end on this
                    ' thread before the next message is read, so nothing is cancelled, whereas SQL
                    ' Server aborts the running batch.
                    Case &H6
                        Dim o As New TdsOut()
                        Done(o, &HFD, DoneAttn, 0, 0)
                        Send(o)
                    Case Else
                        Dim o As New TdsOut()
                        ErrorToken(o, 40000, $"The SQL Server stand-in does not handle TDS message type {type}.", 16)
                        Done(o, &HFD, DoneError, 0, 0)
                        Send(o)
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("connection error: " & ex.ToString())
        Finally
            Try
                If sess IsNot Nothing Then sess.Reset() : sess.Conn.Dispose()
            Catch
            End Try
            client.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------- framing

    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim k = stream.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    Private Function ReadMessage(ByRef type As Integer, ByRef reset As Boolean) As Byte()
        Dim ms As New MemoryStream()
        reset = False
        Dim first = True
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If first Then type = h(0) : reset = (h(1) And &H8) <> 0 : first = False
            Dim len = (CInt(h(2)) << 8) Or h(3)
            If len > 8 Then
                Dim body = ReadExact(len - 8)
                If body Is Nothing Then Return Nothing
                ms.Write(body, 0, body.Length)
            End If
            If (h(1) And &H1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Sub Send(o As TdsOut)
        Dim data = o.Buf.ToArray()
        Dim max = packetSize - 8
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(max, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim p(n + 7) As Byte
            p(0) = 4 : p(1) = CByte(If(last, 1, 0))
            p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And &HFF)
            ' Every packet is stamped with server process id 51 on every connection, whereas SQL
            ' Server puts each session's own SPID here.
            p(4) = 0 : p(5) = 51 : p(6) = CByte(id And &HFF) : p(7) = 0
            Array.Copy(data, pos, p, 8, n)
            stream.Write(p, 0, p.Length)
            pos += n : id += 1
            If last Then Exit Do
        Loop
        stream.Flush()
    End Sub

    ' ---------------------------------------------------------------- login

    Private Sub Prelogin()
        ' The client's PRELOGIN payload is never read and this reply is fixed, whereas SQL Server
        ' negotiates encryption and MARS from what the client asks for.
        Dim o As New TdsOut()
        ' option table: VERSION, ENCRYPTION, INSTOPT, THREADID, MARS, terminator
        o.Bytes({0, 0, &H1A, 0, 6, 1, 0, &H20, 0, 1, 2, 0, &H21, 0, 1, 3, 0, &H22, 0, 0, 4, 0, &H22, 0, 1, &HFF})
        o.Bytes({&HF, 0, 7, &HD0, 0, 0})   ' version 15.0.2000
        o.U8(2)                              ' encryption not supported: the client must not start TLS
        o.U8(0)                              ' instance
        o.U8(0)                              ' MARS off
        Send(o)
    End Sub

    Private Shared Function LoginString(p As Byte(), at As Integer) As String
        Dim off = BitConverter.ToUInt16(p, at), len = BitConverter.ToUInt16(p, at + 2)
        If len = 0 OrElse off + len * 2 > p.Length Then Return ""
        Return Encoding.Unicode.GetString(p, off, len * 2)
    End Function

    ''' <summary>
    ''' Any user name is accepted and no password is checked, whereas SQL Server authenticates the
    ''' LOGIN7 credentials.
    ''' </summary>
    Private Sub Login(p As Byte())
        Dim requested = CInt(BitConverter.ToUInt32(p, 8))
        Dim user = LoginString(p, &H28)
        Dim dbName = LoginString(p, &H44)
        ' A name that KnownDb does not recognise falls back to DbNames(0), whereas SQL Server
        ' rejects the login with error 4060.
        Dim db = If(Session.KnownDb(dbName), DbNames(0))
        Dim o As New TdsOut()
        Dim conn As Microsoft.Data.Sqlite.SqliteConnection
        Try
            conn = OpenSessionConn()
        Catch ex As Exception
            ErrorToken(o, 4060, $"Cannot open database ""{dbName}"" requested by the login. The login failed. ({ex.Message})", 14)
            Done(o, &HFD, DoneError, 0, 0)
            Send(o)
            Return
        End Try
        sess = New Session(conn, db)
        EnvChange(o, 1, db, "master")
        InfoToken(o, 5701, $"Changed database context to '{db}'.")
        o.Token(&HE3, Sub(t)
                          t.U8(7) : t.U8(5) : t.Bytes(Collation) : t.U8(0)
                      End Sub)
        EnvChange(o, 2, "us_english", "")
        o.Token(&HAD, Sub(t)
                          t.U8(1)
                          t.Bytes({&H74, 0, 0, 4})
                          t.BVarChar("SQL Server stand-in")
                          t.Bytes({&HF, 0, 7, &HD0})
                      End Sub)
        packetSize = Math.Max(512, Math.Min(If(requested > 0, requested, 4096), 32767))
        EnvChange(o, 4, packetSize.ToString(), packetSize.ToString())
        Done(o, &HFD, 0, 0, 0)
        Send(o)
        If Verbose Then Console.WriteLine($"login: user '{user}', database '{db}', packet size {packetSize}")
    End Sub

    Private Shared Sub EnvChange(o As TdsOut, type As Integer, newV As String, oldV As String)
        o.Token(&HE3, Sub(t)
                          t.U8(type) : t.BVarChar(newV) : t.BVarChar(oldV)
                      End Sub)
    End Sub

    ''' <summary>
    ''' The server name is always STANDIN, the procedure name empty and the line number 1, whereas
    ''' SQL Server reports its own values for these.
    ''' </summary>
    Private Shared Sub InfoToken(o As TdsOut, number As Integer, msg As String)
        o.Token(&HAB, Sub(t)
                          t.I32(number) : t.U8(1) : t.U8(0) : t.UsVarChar(msg) : t.BVarChar("STANDIN") : t.BVarChar("") : t.I32(1)
                      End Sub)
    End Sub

    Private Shared Sub ErrorToken(o As TdsOut, number As Integer, msg As String, severity As Integer)
        If msg.Length > 4000 Then msg = msg.Substring(0, 4000)
        o.Token(&HAA, Sub(t)
                          t.I32(number) : t.U8(1) : t.U8(severity) : t.UsVarChar(msg) : t.BVarChar("STANDIN") : t.BVarChar("") : t.I32(1)
                      End Sub)
    End Sub

    Private Sub Done(o As TdsOut, token As Integer, status As Integer, curCmd As Integer, count As Long)
        If sess IsNot Nothing AndAlso sess.TranDepth > 0 Then status = status Or DoneInXact
        o.U8(token) : o.U16(status) : o.U16(curCmd) : o.U64(CULng(Math.Max(0, count)))
    End Sub

    ' ---------------------------------------------------------------- requests

    Private Shared Function SkipHeaders(p As Byte()) As Integer
        If p.Length < 4 Then Return 0
        Dim total = CInt(BitConverter.ToUInt32(p, 0))
        If total < 4 OrElse total > p.Length Then Return 0
        Return total
    End Function

    Private Function NotLoggedIn() As Boolean
        If sess IsNot Nothing Then Return False
        Dim o As New TdsOut()
        ErrorToken(o, 18456, "Login failed: no LOGIN7 before the request.", 14)
        Done(o, &HFD, DoneError, 0, 0)
        Send(o)
        Return True
    End Function

    Private Sub Batch(p As Byte())
        If NotLoggedIn() Then Return
        Dim start = SkipHeaders(p)
        Dim sql = Encoding.Unicode.GetString(p, start, p.Length - start)
        Dim outs = sess.RunBatch(sql, New Dictionary(Of String, VarVal)(StringComparer.OrdinalIgnoreCase))
        Dim o As New TdsOut()
        WriteOutputs(o, outs, False)
        Send(o)
    End Sub

    Private Sub Rpc(p As Byte())
        If NotLoggedIn() Then Return
        Dim pos = SkipHeaders(p)
        Dim o As New TdsOut()
        While pos < p.Length
            Dim nameLen = BitConverter.ToUInt16(p, pos) : pos += 2
            Dim procName As String = Nothing, procId = 0
            If nameLen = &HFFFF Then
                procId = BitConverter.ToUInt16(p, pos) : pos += 2
            Else
                procName = Encoding.Unicode.GetString(p, pos, nameLen * 2) : pos += nameLen * 2
            End If
            ' The option flags, such as recompile and no-metadata, are skipped unread.
            pos += 2 ' option flags
            Dim args As New List(Of KeyValuePair(Of String, VarVal))
            While pos < p.Length AndAlso p(pos) <> &H80 AndAlso p(pos) <> &HFF AndAlso p(pos) <> &HFE
                Dim nl = p(pos) : pos += 1
                Dim pname = If(nl > 0, Encoding.Unicode.GetString(p, pos, nl * 2), Nothing)
                pos += nl * 2
                Dim status = p(pos) : pos += 1
                Dim v = ReadParam(p, pos)
                v.Missing = (status And &H2) <> 0
                args.Add(New KeyValuePair(Of String, VarVal)(pname, v))
            End While
            Dim outs As List(Of Object)
            If procId = 10 OrElse (procName IsNot Nothing AndAlso procName.Split("."c).Last().Trim("["c, "]"c).Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)) Then
                Dim stmt = If(args.Count > 0, ToText(args(0).Value.Value), "")
                Dim vars As New Dictionary(Of String, VarVal)(StringComparer.OrdinalIgnoreCase)
                ' The second argument, which holds the parameter declarations, is ignored, so
                ' values keep the TDS types the client sent, whereas SQL Server types them by that
                ' declaration.
                For i = 2 To args.Count - 1
                    If args(i).Key IsNot Nothing Then vars(Translator.VarName(args(i).Key)) = args(i).Value
                Next
                outs = sess.RunBatch(If(stmt, ""), vars)
            ElseIf procName IsNot Nothing Then
                outs = sess.RunProcRpc(procName, args)
            Else
                ' Only sp_executesql is recognised by procedure id, whereas SQL Server also
                ' accepts the other well-known ids such as sp_prepare and sp_execute.
                outs = New List(Of Object) From {New ErrorOut With {.Number = 2812, .Message = $"The SQL Server stand-in does not support system procedure id {procId}."}}
            End If
            WriteOutputs(o, outs, True)
            If pos < p.Length Then pos += 1 ' batch separator
        End While
        Send(o)
    End Sub

    Private Sub TransactionRequest(p As Byte())
        If NotLoggedIn() Then Return
        Dim pos = SkipHeaders(p)
        Dim req = BitConverter.ToUInt16(p, pos)
        Dim o As New TdsOut()
        Try
            ' Only begin, commit and rollback are handled, and the isolation level and transaction
            ' name are not read. SQL Server also takes savepoint, DTC and promote requests, which
            ' fail here with 40000.
            Select Case req
                Case 5
                    sess.BeginTran()
                    Dim id = sess.TranId
                    o.Token(&HE3, Sub(t)
                                      t.U8(8) : t.U8(8) : t.U64(CULng(id)) : t.U8(0)
                                  End Sub)
                Case 7, 8
                    Dim id = sess.TranId
                    If req = 7 Then sess.CommitTran() Else sess.RollbackTran()
                    o.Token(&HE3, Sub(t)
                                      t.U8(If(req = 7, 9, 10)) : t.U8(0) : t.U8(8) : t.U64(CULng(id))
                                  End Sub)
                Case Else
                    Throw New SqlFail(40000, $"The SQL Server stand-in does not support transaction request {req}.")
            End Select
            Done(o, &HFD, 0, 0, 0)
        Catch ex As Exception
            Dim e = Session.ToError(ex, Nothing)
            ErrorToken(o, e.Number, e.Message, 16)
            Done(o, &HFD, DoneError, 0, 0)
        End Try
        Send(o)
    End Sub

    ' ---------------------------------------------------------------- parameters

    Private Shared Function ReadPlp(p As Byte(), ByRef pos As Integer) As Byte()
        Dim total = BitConverter.ToUInt64(p, pos) : pos += 8
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim n = CInt(BitConverter.ToUInt32(p, pos)) : pos += 4
            If n = 0 Then Exit Do
            ms.Write(p, pos, n) : pos += n
        Loop
        Return ms.ToArray()
    End Function

    ''' <summary>Reads TYPE_INFO and the value of one RPC parameter.</summary>
    Private Shared Function ReadParam(p As Byte(), ByRef pos As Integer) As VarVal
        Dim type = p(pos) : pos += 1
        Select Case type
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24, &H7A  ' INTN BITN FLTN MONEYN DATETIMN GUIDN SMALLMONEY
                pos += 1 ' max length
                Dim len = p(pos) : pos += 1
                Dim start = pos : pos += len
                If len = 0 Then Return New VarVal(Nothing, KindOf(type, len))
                Select Case type
                    Case &H26
                        Select Case len
                            Case 1 : Return New VarVal(CLng(p(start)), SqlT.Int)
                            Case 2 : Return New VarVal(CLng(BitConverter.ToInt16(p, start)), SqlT.Int)
                            Case 4 : Return New VarVal(CLng(BitConverter.ToInt32(p, start)), SqlT.Int)
                            Case Else : Return New VarVal(BitConverter.ToInt64(p, start), SqlT.BigInt)
                        End Select
                    Case &H68 : Return New VarVal(p(start) <> 0, SqlT.Bit)
                    Case &H6D
                        If len = 4 Then Return New VarVal(CDbl(BitConverter.ToSingle(p, start)), SqlT.Flt)
                        Return New VarVal(BitConverter.ToDouble(p, start), SqlT.Flt)
                    Case &H6E, &H7A
                        Dim raw As Long
                        If len = 4 Then
                            raw = BitConverter.ToInt32(p, start)
                        Else
                            raw = (CLng(BitConverter.ToInt32(p, start)) << 32) Or BitConverter.ToUInt32(p, start + 4)
                        End If
                        Return New VarVal(CDec(raw) / 10000D, New SqlT(TK.Dec, 19, 4))
                    Case &H6F
                        If len = 4 Then
                            Dim days = BitConverter.ToUInt16(p, start), mins = BitConverter.ToUInt16(p, start + 2)
                            Return New VarVal(New DateTime(1900, 1, 1).AddDays(days).AddMinutes(mins), SqlT.DateTime)
                        End If
                        Dim d = BitConverter.ToInt32(p, start), ticks = BitConverter.ToUInt32(p, start + 4)
                        Return New VarVal(New DateTime(1900, 1, 1).AddDays(d).AddMilliseconds(Math.Round(ticks * 10 / 3.0)), SqlT.DateTime)
                    Case Else
                        Dim g(15) As Byte
                        Array.Copy(p, start, g, 0, 16)
                        ' A uniqueidentifier parameter becomes an uppercase string.
                        Return New VarVal(New Guid(g).ToString().ToUpperInvariant(), SqlT.Str)
                End Select
            Case &H6A, &H6C ' DECIMALN / NUMERICN
                pos += 1
                Dim prec = p(pos), scale = p(pos + 1) : pos += 2
                Dim len = p(pos) : pos += 1
                Dim t = New SqlT(TK.Dec, prec, scale)
                If len = 0 Then Return New VarVal(Nothing, t)
                Dim sign = p(pos)
                Dim mag(len - 1) As Byte   ' little-endian magnitude plus a zero byte keeps it positive
                Array.Copy(p, pos + 1, mag, 0, len - 1)
                pos += len
                Dim bi As New BigInteger(mag)
                Dim m = CDec(bi) / CDec(BigInteger.Pow(10, scale))
                Return New VarVal(If(sign = 0, -m, m), t)
            Case &H28 ' DATEN
                Dim len = p(pos) : pos += 1
                If len = 0 Then Return New VarVal(Nothing, SqlT.DateOnly)
                Dim days = p(pos) Or (CInt(p(pos + 1)) << 8) Or (CInt(p(pos + 2)) << 16)
                pos += 3
                Return New VarVal(New DateTime(1, 1, 1).AddDays(days), SqlT.DateOnly)
            Case &H29, &H2A, &H2B ' TIMEN DATETIME2N DATETIMEOFFSETN
                Dim scale = p(pos) : pos += 1
                Dim len = p(pos) : pos += 1
                Dim start = pos : pos += len
                If len = 0 Then Return New VarVal(Nothing, If(type = &H29, SqlT.Str, SqlT.DateTime))
                Dim tlen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim units As Long = 0
                For i = tlen - 1 To 0 Step -1
                    units = (units << 8) Or p(start + i)
                Next
                Dim time = TimeSpan.FromTicks(units * CLng(Math.Pow(10, 7 - scale)))
                If type = &H29 Then Return New VarVal(time.ToString("c"), SqlT.Str)
                Dim days = p(start + tlen) Or (CInt(p(start + tlen + 1)) << 8) Or (CInt(p(start + tlen + 2)) << 16)
                Dim dt = New DateTime(1, 1, 1).AddDays(days).Add(time)
                ' A datetimeoffset is shifted by its offset and the offset is dropped, and
                ' datetime2 becomes DateTime, whereas SQL Server keeps offset-aware values.
                If type = &H2B Then dt = dt.AddMinutes(BitConverter.ToInt16(p, start + tlen + 3))
                Return New VarVal(dt, SqlT.DateTime)
            Case &HE7, &HA7, &HEF, &HAF ' NVARCHAR VARCHAR NCHAR CHAR
                Dim maxLen = BitConverter.ToUInt16(p, pos) : pos += 2
                pos += 5 ' collation
                Dim unicode = type = &HE7 OrElse type = &HEF
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = ReadPlp(p, pos)
                Else
                    Dim len = BitConverter.ToUInt16(p, pos) : pos += 2
                    If len = &HFFFF Then
                        data = Nothing
                    Else
                        data = New Byte(len - 1) {}
                        Array.Copy(p, pos, data, 0, len) : pos += len
                    End If
                End If
                If data Is Nothing Then Return New VarVal(Nothing, SqlT.Str)
                Return New VarVal(If(unicode, Encoding.Unicode.GetString(data), Cp1252.GetString(data)), SqlT.Str)
            Case &H63, &H23 ' NTEXT TEXT
                pos += 4 ' max length
                pos += 5 ' collation
                Dim len = BitConverter.ToInt32(p, pos) : pos += 4
                If len < 0 Then Return New VarVal(Nothing, SqlT.Str)
                Dim s = If(type = &H63, Encoding.Unicode.GetString(p, pos, len), Cp1252.GetString(p, pos, len))
                pos += len
                Return New VarVal(s, SqlT.Str)
            Case &HA5, &HAD ' BIGVARBIN BIGBINARY
                Dim maxLen = BitConverter.ToUInt16(p, pos) : pos += 2
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = ReadPlp(p, pos)
                Else
                    Dim len = BitConverter.ToUInt16(p, pos) : pos += 2
                    If len = &HFFFF Then
                        data = Nothing
                    Else
                        data = New Byte(len - 1) {}
                        Array.Copy(p, pos, data, 0, len) : pos += len
                    End If
                End If
                Return New VarVal(data, SqlT.Bin)
            Case &H22 ' IMAGE
                pos += 4
                Dim len = BitConverter.ToInt32(p, pos) : pos += 4
                If len < 0 Then Return New VarVal(Nothing, SqlT.Bin)
                Dim data(len - 1) As Byte
                Array.Copy(p, pos, data, 0, len) : pos += len
                Return New VarVal(data, SqlT.Bin)
            Case &H38 : pos += 4 : Return New VarVal(CLng(BitConverter.ToInt32(p, pos - 4)), SqlT.Int)
            Case &H34 : pos += 2 : Return New VarVal(CLng(BitConverter.ToInt16(p, pos - 2)), SqlT.Int)
            Case &H30 : pos += 1 : Return New VarVal(CLng(p(pos - 1)), SqlT.Int)
            Case &H7F : pos += 8 : Return New VarVal(BitConverter.ToInt64(p, pos - 8), SqlT.BigInt)
            Case &H32 : pos += 1 : Return New VarVal(p(pos - 1) <> 0, SqlT.Bit)
            Case &H3E : pos += 8 : Return New VarVal(BitConverter.ToDouble(p, pos - 8), SqlT.Flt)
            Case &H3B : pos += 4 : Return New VarVal(CDbl(BitConverter.ToSingle(p, pos - 4)), SqlT.Flt)
            Case &H1F : Return New VarVal(Nothing, SqlT.Null)
            Case Else
                Throw New SqlFail(8016, $"The SQL Server stand-in does not read parameters of TDS type 0x{type:X2}.")
        End Select
    End Function

    Private Shared Function KindOf(type As Byte, len As Integer) As SqlT
        Select Case type
            Case &H26 : Return SqlT.Int
            Case &H68 : Return SqlT.Bit
            Case &H6D : Return SqlT.Flt
            Case &H6E, &H7A : Return New SqlT(TK.Dec, 19, 4)
            Case &H6F : Return SqlT.DateTime
            Case Else : Return SqlT.Str
        End Select
    End Function

    ' ---------------------------------------------------------------- results

    Private Sub WriteOutputs(o As TdsOut, outs As List(Of Object), inRpc As Boolean)
        Dim doneTok = If(inRpc, &HFF, &HFD)
        Dim failed = False
        For Each item In outs
            Select Case True
                Case TypeOf item Is ResultSet
                    Dim rs = DirectCast(item, ResultSet)
                    WriteResult(o, rs)
                    Done(o, doneTok, DoneMore Or If(rs.Counted, DoneCount, 0), &HC1, rs.Rows.Count)
                Case TypeOf item Is RowCount
                    Dim rc = DirectCast(item, RowCount)
                    Done(o, doneTok, DoneMore Or If(rc.Counted, DoneCount, 0), rc.CurCmd, rc.Count)
                Case TypeOf item Is DbChange
                    Dim dc = DirectCast(item, DbChange)
                    EnvChange(o, 1, dc.NewDb, dc.OldDb)
                Case TypeOf item Is ErrorOut
                    Dim er = DirectCast(item, ErrorOut)
                    ErrorToken(o, er.Number, er.Message, er.Severity)
                    failed = True
            End Select
        Next
        If inRpc Then
            ' The return status is only 0 or -6, and no RETURNVALUE tokens are written, so a
            ' procedure's RETURN value and output parameters never reach the client as they would
            ' from SQL Server.
            o.U8(&H79) : o.I32(If(failed, -6, 0))
            Done(o, &HFE, If(failed, DoneError, 0), 0, 0)
        Else
            Done(o, &HFD, If(failed, DoneError, 0), 0, 0)
        End If
    End Sub

    Private Shared Function StrMaxLen(rs As ResultSet, i As Integer) As Integer
        Dim m = 0
        For Each r In rs.Rows
            Dim s = TryCast(r(i), String)
            If s IsNot Nothing AndAlso s.Length > m Then m = s.Length
        Next
        Return m
    End Function

    Private Sub WriteResult(o As TdsOut, rs As ResultSet)
        Dim n = rs.Cols.Count
        Dim plp(n - 1) As Boolean
        o.U8(&H81) : o.U16(n)
        For i = 0 To n - 1
            Dim c = rs.Cols(i)
            ' Every column is flagged nullable (bit 0), whatever its real definition.
            o.U32(0) : o.U16(&H9)
            Select Case c.T.Kind
                Case TK.Int : o.U8(&H26) : o.U8(4)
                Case TK.BigInt : o.U8(&H26) : o.U8(8)
                Case TK.Bit : o.U8(&H68) : o.U8(1)
                Case TK.Flt : o.U8(&H6D) : o.U8(8)
                ' Decimals always use the 17-byte form, whereas SQL Server sizes it at 5, 9, 13 or
                ' 17 bytes by precision.
                Case TK.Dec : o.U8(&H6A) : o.U8(17) : o.U8(c.T.Prec) : o.U8(c.T.Scale)
                ' Every date-time column is sent as legacy datetime with 1/300-second steps, even
                ' where SQL Server would send datetime2 or datetimeoffset.
                Case TK.DateTime : o.U8(&H6F) : o.U8(8)
                Case TK.Date : o.U8(&H28)
                Case TK.Bin : o.U8(&HA5) : o.U16(8000)
                Case Else
                    plp(i) = StrMaxLen(rs, i) > 4000
                    ' Text columns are always nvarchar, either 4000 or max depending on the
                    ' longest value in this result, rather than their declared type and length.
                    o.U8(&HE7) : o.U16(If(plp(i), &HFFFF, 8000)) : o.Bytes(Collation)
            End Select
            o.BVarChar(If(c.Name, ""))
        Next
        For Each row In rs.Rows
            o.U8(&HD1)
            For i = 0 To n - 1
                WriteValue(o, rs.Cols(i).T, row(i), plp(i))
            Next
        Next
    End Sub

    Private Shared Sub WriteValue(o As TdsOut, t As SqlT, v As Object, plp As Boolean)
        Dim isNull = IsNullish(v)
        Select Case t.Kind
            Case TK.Int
                If isNull Then o.U8(0) Else o.U8(4) : o.I32(CInt(v))
            Case TK.BigInt
                If isNull Then o.U8(0) Else o.U8(8) : o.Bytes(BitConverter.GetBytes(CLng(v)))
            Case TK.Bit
                If isNull Then o.U8(0) Else o.U8(1) : o.U8(If(CBool(v), 1, 0))
            Case TK.Flt
                If isNull Then o.U8(0) Else o.U8(8) : o.Bytes(BitConverter.GetBytes(CDbl(v)))
            Case TK.Dec
                If isNull Then
                    o.U8(0)
                Else
                    Dim d = CDec(v)
                    Dim bits = Decimal.GetBits(d)
                    Dim sc = (bits(3) >> 16) And &HFF
                    Dim mag = New BigInteger(CUInt(bits(2))) << 64 Or New BigInteger(CUInt(bits(1))) << 32 Or New BigInteger(CUInt(bits(0)))
                    If sc < t.Scale Then mag *= BigInteger.Pow(10, t.Scale - sc)
                    If sc > t.Scale Then mag /= BigInteger.Pow(10, sc - t.Scale)
                    Dim b = mag.ToByteArray()
                    Dim out(15) As Byte
                    Array.Copy(b, out, Math.Min(16, b.Length))
                    o.U8(17) : o.U8(If(d < 0, 0, 1)) : o.Bytes(out)
                End If
            Case TK.DateTime
                If isNull Then
                    o.U8(0)
                Else
                    Dim d = CDate(v)
                    Dim days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                    Dim ticks = CUInt(Math.Min(25919999, Math.Round(d.TimeOfDay.TotalMilliseconds * 3 / 10)))
                    o.U8(8) : o.I32(days) : o.U32(ticks)
                End If
            Case TK.Date
                If isNull Then
                    o.U8(0)
                Else
                    Dim days = CInt((CDate(v).Date - New DateTime(1, 1, 1)).TotalDays)
                    o.U8(3) : o.U8(days And &HFF) : o.U8((days >> 8) And &HFF) : o.U8((days >> 16) And &HFF)
                End If
            Case TK.Bin
                If isNull Then
                    o.U16(&HFFFF)
                Else
                    Dim b = DirectCast(v, Byte())
                    o.U16(b.Length) : o.Bytes(b)
                End If
            Case Else
                If isNull Then
                    If plp Then o.U64(&HFFFFFFFFFFFFFFFFUL) Else o.U16(&HFFFF)
                Else
                    Dim b = Encoding.Unicode.GetBytes(ToText(v))
                    If plp Then
                        o.U64(CULng(b.Length))
                        If b.Length > 0 Then o.U32(CUInt(b.Length)) : o.Bytes(b)
                        o.U32(0)
                    Else
                        o.U16(b.Length) : o.Bytes(b)
                    End If
                End If
        End Select
    End Sub
End Class
