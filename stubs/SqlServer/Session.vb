' Stand-in for Microsoft SQL Server: one client connection — TDS packets, PRELOGIN, LOGIN7, requests, transactions.
Imports System.Collections.Concurrent
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Partial Public Class Session
    Private ReadOnly Client As TcpClient
    Private ReadOnly Net As NetworkStream
    Private ReadOnly Folder As String
    Private PacketSize As Integer = 4096
    Private LoginDb As String = "master"
    Private ReadOnly Inbox As New BlockingCollection(Of Byte())()   ' type, status, payload...; Nothing = closed
    Private Attention As Boolean, AttnAcked As Integer
    Private ReadOnly DbLock As New Object()
    Private TxDesc As Byte() = Nothing
    Private Shared TxCounter As Long

    Sub New(c As TcpClient, dataFolder As String)
        Client = c : Net = c.GetStream() : Folder = dataFolder
    End Sub

    Sub Run()
        Dim reader As New Thread(AddressOf ReadLoop) With {.IsBackground = True}
        reader.Start()
        Try
            Do
                Dim m = Inbox.Take()
                If m Is Nothing Then Exit Do
                Dim payload = m.AsSpan(2).ToArray()
                Select Case m(0)
                    Case &H12 : Prelogin()
                    Case &H10 : Login(payload)
                    Case &H6
                        If AttnAcked > 0 Then
                            AttnAcked -= 1
                        Else
                            Attention = False
                            Dim o As New TdsOut : o.Done(&HFD, &H20, 0, 0) : o.Send(Net, PacketSize)
                        End If
                    Case Else
                        If (m(1) And 8) <> 0 Then ResetSession()
                        Dim body = payload.AsSpan(BitConverter.ToInt32(payload, 0)).ToArray()
                        Select Case m(0)
                            Case 1 : RunBatch(Encoding.Unicode.GetString(body))
                            Case 3 : RunRpc(body)
                            Case &HE : TransactionRequest(body)
                            ' Other request types, such as bulk load, end in an error here, while
                            ' SQL Server handles them.
                            Case Else : Out = New TdsOut : Out.Message(True, 50000, 16, "Unsupported request type " & m(0), "") : Out.Done(&HFD, 2, 0, 0)
                        End Select
                        If Attention Then    ' cancelled while running: the acknowledgement ends the response
                            Attention = False : AttnAcked += 1
                            Out = New TdsOut : Out.Done(&HFD, &H20, 0, 0)
                        End If
                        Out.Send(Net, PacketSize)
                End Select
            Loop
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session error: " & ex.ToString())
        Finally
            SyncLock DbLock
                Try
                    Db?.Dispose()    ' closing the SQLite connection rolls back an open transaction
                Catch
                End Try
                Db = Nothing
            End SyncLock
            Client.Close()
        End Try
    End Sub

    ' Reads packets and queues whole messages; an attention interrupts the running statement.
    Private Sub ReadLoop()
        Try
            Dim msg As New MemoryStream(), head(7) As Byte
            Do
                ReadFull(head, 8)
                Dim len = (CInt(head(2)) << 8) Or head(3)
                Dim data(Math.Max(len - 8, 0) - 1) As Byte
                ReadFull(data, data.Length)
                If head(0) = 6 Then
                    Attention = True
                    SyncLock DbLock
                        If Db IsNot Nothing Then SQLitePCL.raw.sqlite3_interrupt(Db.Handle)
                    End SyncLock
                    Inbox.Add(New Byte() {6, head(1)})
                    Continue Do
                End If
                If msg.Length = 0 Then msg.WriteByte(head(0)) : msg.WriteByte(head(1))
                msg.Write(data, 0, data.Length)
                If (head(1) And 1) <> 0 Then Inbox.Add(msg.ToArray()) : msg = New MemoryStream()
            Loop
        Catch
            SyncLock DbLock
                Try
                    If Db IsNot Nothing Then SQLitePCL.raw.sqlite3_interrupt(Db.Handle)
                Catch
                End Try
            End SyncLock
            Inbox.Add(Nothing)
        End Try
    End Sub

    Private Sub ReadFull(b As Byte(), n As Integer)
        Dim got = 0
        While got < n
            Dim r = Net.Read(b, got, n - got)
            If r <= 0 Then Throw New EndOfStreamException()
            got += r
        End While
    End Sub

    ''' <summary>
    ''' The client's PRELOGIN options are ignored and the same fixed reply is sent every time,
    ''' whereas SQL Server builds its answer from the options the client sent, such as the
    ''' encryption it asks for.
    ''' </summary>
    Private Sub Prelogin()
        Dim o As New TdsOut
        o.Bytes(New Byte() {0, 0, &H1A, 0, 6, 1, 0, &H20, 0, 1, 2, 0, &H21, 0, 1, 3, 0, &H22, 0, 0, 4, 0, &H22, 0, 1, &HFF,
                            &HB, 0, 8, &H34, 0, 0, 2, 0, 0})
        o.Send(Net, PacketSize)
    End Sub

    ''' <summary>
    ''' Any login name and password are accepted here, and only the database is checked; SQL Server
    ''' authenticates the login before it opens the database.
    ''' </summary>
    Private Sub Login(p As Byte())
        Dim str = Function(off As Integer) Encoding.Unicode.GetString(p, BitConverter.ToUInt16(p, off), BitConverter.ToUInt16(p, off + 2) * 2)
        Dim requested = BitConverter.ToInt32(p, 8)
        Dim db = str(68)
        Dim o As New TdsOut
        Try
            If db = "" Then db = "master"
            OpenDb(db)
            LoginDb = DbName
        Catch ex As Exception
            o.Message(True, 4060, 11, "Cannot open database """ & db & """ requested by the login. The login failed.", "")
            o.Message(True, 18456, 14, "Login failed for user '" & str(40) & "'.", "")
            o.Done(&HFD, 2, 0, 0) : o.Send(Net, PacketSize)
            Throw New IOException("login failed")
        End Try
        o.EnvString(1, DbName, "master")
        o.Message(False, 5701, 0, "Changed database context to '" & DbName & "'.", "")
        o.EnvBinary(7, New Byte() {9, 4, &HD0, 0, &H34}, New Byte() {})
        o.EnvString(2, "us_english", "")
        Dim ack As New TdsOut
        ack.U8(1) : ack.Bytes(New Byte() {&H74, 0, 0, 4}) : ack.BVarchar("Microsoft SQL Server") : ack.Bytes(New Byte() {&HB, 0, 8, &H34})
        o.U8(&HAD) : o.U16(CInt(ack.Buf.Length)) : o.Bytes(ack.Buf.ToArray())
        Dim size = If(requested < 512 OrElse requested > 32767, 4096, requested)
        o.EnvString(4, size.ToString(), "4096")
        o.Done(&HFD, 0, 0, 0)
        o.Send(Net, PacketSize)
        PacketSize = size
    End Sub

    ' A pooled connection handed out again: roll back, back to the login database.
    Private Sub ResetSession()
        ' Only the transaction and the current database are restored; a SQL Server connection
        ' reset also clears other session state, such as temporary tables and SET options.
        If InTx() Then Run1("ROLLBACK")
        TxDesc = Nothing
        If Not String.Equals(DbName, LoginDb, StringComparison.OrdinalIgnoreCase) Then OpenDb(LoginDb)
    End Sub

    Private Function InTx() As Boolean
        Return Db IsNot Nothing AndAlso SQLitePCL.raw.sqlite3_get_autocommit(Db.Handle) = 0
    End Function

    Private Sub Run1(sql As String)
        Using c = Db.CreateCommand()
            c.CommandText = sql : c.ExecuteNonQuery()
        End Using
    End Sub

    ' Transaction manager request: 5 begin, 7 commit, 8 rollback (others are acknowledged).
    Private Sub TransactionRequest(b As Byte())
        Out = New TdsOut
        ' The isolation level and transaction name carried in a begin request are not read here,
        ' whereas SQL Server applies them.
        Dim req = BitConverter.ToUInt16(b, 0)
        Try
            Select Case req
                Case 5
                    If Not InTx() Then Run1("BEGIN IMMEDIATE")
                    TxDesc = BitConverter.GetBytes(Interlocked.Increment(TxCounter) + &H1000L)
                    Out.EnvBinary(8, TxDesc, New Byte() {})
                Case 7, 8
                    If Not InTx() Then
                        Dim what = If(req = 7, "COMMIT", "ROLLBACK")
                        Throw New SqlError(If(req = 7, 3902, 3903), "The " & what & " TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                    End If
                    Run1(If(req = 7, "COMMIT", "ROLLBACK"))
                    Out.EnvBinary(If(req = 7, 9, 10), New Byte() {}, If(TxDesc, New Byte(7) {}))
                    TxDesc = Nothing
            End Select
            Out.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            ErrorOut(ex) : Out.Done(&HFD, 2, 0, 0)
        End Try
    End Sub

    ' Sends the end of a transaction that SQLite ended by itself (for instance after a failed COMMIT).
    Private Sub CheckTxEnded()
        If TxDesc IsNot Nothing AndAlso Not InTx() Then
            Out.EnvBinary(10, New Byte() {}, TxDesc) : TxDesc = Nothing
        End If
    End Sub

    ' ---- RPC: sp_executesql or a stored procedure by name ----
    Private Sub RunRpc(p As Byte())
        Out = New TdsOut : FmtOnly = False : Browse = False
        Dim i = 0
        While i < p.Length
            Dim nameLen = BitConverter.ToUInt16(p, i) : i += 2
            Dim name As String
            If nameLen = &HFFFF Then
                Dim id = BitConverter.ToUInt16(p, i) : i += 2
                name = If(id = 10, "sp_executesql", "proc#" & id)
            Else
                name = Encoding.Unicode.GetString(p, i, nameLen * 2) : i += nameLen * 2
            End If
            i += 2   ' option flags
            Dim names As New List(Of String), vals As New List(Of Object)
            While i < p.Length AndAlso p(i) <> &HFF AndAlso p(i) <> &H80
                Dim nl = p(i)
                names.Add(Encoding.Unicode.GetString(p, i + 1, nl * 2).Trim()) : i += 1 + nl * 2
                i += 1   ' status
                vals.Add(ReadValue(p, i))
            End While
            Dim more = i < p.Length
            If more Then i += 1
            Dim failed = False
            Try
                DoneTok = &HFF
                If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                    Dim vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                    For k = 2 To names.Count - 1
                        vars(names(k)) = Normalize(vals(k))
                    Next
                    RunList(TSql.Parse(CStr(vals(0))), vars)
                Else
                    Dim args As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase), pos As New List(Of Object)
                    For k = 0 To names.Count - 1
                        If names(k) = "" Then pos.Add(vals(k)) Else args(names(k)) = vals(k)
                    Next
                    CallProc(name, args, pos)
                End If
            Catch ex As Exception
                failed = True
                ErrorOut(ex) : Out.Done(&HFF, 3, 0, 0)
            End Try
            CheckTxEnded()
            Out.U8(&H79) : Out.I32(If(failed, -6, 0))
            Out.Done(&HFE, If(more, 1, 0) Or If(failed, 2, 0), 0, 0)
        End While
    End Sub

    ' Decodes one RPC parameter (TYPE_INFO + value) to Long, Double, String, Byte() or DBNull.
    Private Function ReadValue(p As Byte(), ByRef i As Integer) As Object
        Dim t = p(i) : i += 1
        Dim fixedLen = 0
        Select Case t
            Case &H1F : Return DBNull.Value
            Case &H30, &H32 : fixedLen = 1
            Case &H34 : fixedLen = 2
            Case &H38, &H3B, &H7A, &H3A : fixedLen = 4
            Case &H7F, &H3E, &H3C, &H3D : fixedLen = 8
        End Select
        If fixedLen > 0 Then
            Dim v = Decode(t, p, i, fixedLen, 0) : i += fixedLen : Return v
        End If
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                i += 1
                Dim n = p(i) : i += 1
                Dim v = If(n = 0, DBNull.Value, Decode(t, p, i, n, 0)) : i += n : Return v
            Case &H6A, &H6C
                Dim scale = p(i + 2) : i += 3
                Dim n = p(i) : i += 1
                If n = 0 Then Return DBNull.Value
                Dim m(3) As Integer
                For k = 0 To Math.Min(n - 1, 12) \ 4 - 1
                    m(k) = BitConverter.ToInt32(p, i + 1 + k * 4)
                Next
                Dim d = New Decimal(m(0), m(1), m(2), p(i) = 0, scale) : i += n
                ' The decimal reaches SQLite as a Double, so digits beyond Double precision are
                ' rounded, whereas SQL Server keeps decimal parameters exact.
                Return CDbl(d)
            Case &H28, &H29, &H2A, &H2B
                Dim scale = If(t = &H28, 0, CInt(p(i))) : If t <> &H28 Then i += 1
                Dim n = p(i) : i += 1
                Dim v = If(n = 0, DBNull.Value, Decode(t, p, i, n, scale)) : i += n : Return v
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim maxLen = BitConverter.ToUInt16(p, i) : i += 2
                If t <> &HA5 AndAlso t <> &HAD Then i += 5
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = ReadPlp(p, i)
                Else
                    Dim n = BitConverter.ToUInt16(p, i) : i += 2
                    If n = &HFFFF Then Return DBNull.Value
                    data = p.AsSpan(i, n).ToArray() : i += n
                End If
                If data Is Nothing Then Return DBNull.Value
                Return Bin(t, data)
            Case &H22, &H23, &H63
                i += 4
                If t <> &H22 Then i += 5
                Dim n = BitConverter.ToInt32(p, i) : i += 4
                If n < 0 Then Return DBNull.Value
                Dim data = p.AsSpan(i, n).ToArray() : i += n
                Return Bin(t, data)
        End Select
        ' Parameter types not handled above, such as table-valued parameters, xml or sql_variant,
        ' fail here, though SQL Server accepts them.
        Throw New SqlError(8016, "Unsupported parameter type 0x" & t.ToString("X2") & ".")
    End Function

    Private Shared Function Bin(t As Byte, data As Byte()) As Object
        Select Case t
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(data)
            Case &HA7, &HAF, &H23 : Return Encoding.GetEncoding(1252).GetString(data)
            Case Else : Return data
        End Select
    End Function

    Private Shared Function ReadPlp(p As Byte(), ByRef i As Integer) As Byte()
        Dim total = BitConverter.ToUInt64(p, i) : i += 8
        If total = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim n = BitConverter.ToInt32(p, i) : i += 4
            If n = 0 Then Exit Do
            ms.Write(p, i, n) : i += n
        Loop
        Return ms.ToArray()
    End Function

    Private Shared Function Decode(t As Byte, p As Byte(), i As Integer, n As Integer, scale As Integer) As Object
        Select Case t
            Case &H30, &H32, &H34, &H38, &H7F, &H26, &H68
                Select Case n
                    Case 1 : Return CLng(p(i))
                    Case 2 : Return CLng(BitConverter.ToInt16(p, i))
                    Case 4 : Return CLng(BitConverter.ToInt32(p, i))
                    Case Else : Return BitConverter.ToInt64(p, i)
                End Select
            Case &H3E, &H3B, &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(p, i)), BitConverter.ToDouble(p, i))
            Case &H3C, &H7A, &H6E
                Dim raw = If(n = 4, CLng(BitConverter.ToInt32(p, i)), (CLng(BitConverter.ToInt32(p, i)) << 32) Or BitConverter.ToUInt32(p, i + 4))
                ' Money values likewise become Double here instead of staying exact as in SQL
                ' Server.
                Return CDbl(raw / 10000D)
            Case &H3D, &H3A, &H6F
                Dim d As DateTime
                If n = 4 Then
                    d = New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(p, i)).AddMinutes(BitConverter.ToUInt16(p, i + 2))
                Else
                    d = New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(p, i)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(p, i + 4) / 0.3))
                End If
                Return TdsOut.DateText(d)
            Case &H24 : Return New Guid(p.AsSpan(i, 16)).ToString()
            Case Else   ' date, time, datetime2, datetimeoffset
                ' The two offset bytes of a datetimeoffset are never read, so the time zone is
                ' dropped, unlike SQL Server, which keeps the offset.
                Dim tl = If(t = &H28, 0, n - If(t = &H29, 0, 3) - If(t = &H2B, 2, 0))
                Dim ticks As Long = 0
                For k = tl - 1 To 0 Step -1
                    ticks = (ticks << 8) Or p(i + k)
                Next
                Dim d = DateTime.MinValue
                If t <> &H29 Then d = d.AddDays(p(i + tl) Or (CInt(p(i + tl + 1)) << 8) Or (CInt(p(i + tl + 2)) << 16))
                Return TdsOut.DateText(d.AddTicks(ticks * CLng(Math.Pow(10, 7 - scale))))
        End Select
    End Function

    ' Strings that read as integers become integers, 'True'/'False' become 1/0, so SQLite compares them as SQL Server does.
    Private Shared Function Normalize(v As Object) As Object
        Dim s = TryCast(v, String)
        If s Is Nothing Then Return v
        If s.Equals("True", StringComparison.OrdinalIgnoreCase) Then Return 1L
        If s.Equals("False", StringComparison.OrdinalIgnoreCase) Then Return 0L
        Dim l As Long
        If s.Length <= 18 AndAlso (s = "0" OrElse (s.Length > 0 AndAlso s(0) <> "0"c AndAlso Not s.StartsWith("-0"))) AndAlso
           Long.TryParse(s, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, l) AndAlso l.ToString(CultureInfo.InvariantCulture) = s Then Return l
        Return s
    End Function
End Class
