' Doublure de Microsoft SQL Server Express (instance SQLEXPRESS) : répond au SQL Browser (UDP 1434) et parle TDS 7.4
' sur TCP autant que le client géré de Mono (System.Data.SqlClient) en a besoin ; le T-SQL passe au moteur SQLite (Engine*.vb).
' Usage : SqlServer --port 1433 --data <fichier.db> --schema <Fennedex.sql> [--instance SQLEXPRESS]
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Threading

Module Program
    Public DataFile As String
    Public Port As Integer = 1433
    Public Instance As String = "SQLEXPRESS"

    Function Main(args As String()) As Integer
        Dim schema As String = Nothing
        For i = 0 To args.Length - 2
            Select Case args(i).ToLowerInvariant()
                Case "--port" : Port = CInt(args(i + 1))
                Case "--data" : DataFile = args(i + 1)
                Case "--schema" : schema = args(i + 1)
                Case "--instance" : Instance = args(i + 1)
            End Select
        Next
        If DataFile Is Nothing OrElse schema Is Nothing Then
            Console.Error.WriteLine("usage: SqlServer --port 1433 --data <fichier.db> --schema <Fennedex.sql> [--instance SQLEXPRESS]")
            Return 2
        End If
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        SqlSchema.EnsureDatabase(DataFile, schema)
        Dim l As TcpListener
        Try
            l = New TcpListener(IPAddress.IPv6Any, Port) : l.Server.DualMode = True : l.Start()
        Catch ex As SocketException When ex.SocketErrorCode <> SocketError.AddressAlreadyInUse
            l = New TcpListener(IPAddress.Any, Port) : l.Start()
        End Try
        Call New Thread(AddressOf Browser) With {.IsBackground = True}.Start()
        Console.WriteLine($"SQL Server (doublure) : port {Port}, instance {Instance}, données {DataFile}")
        Do
            Dim c = l.AcceptTcpClient()
            Call New Thread(Sub(o) Call New TdsConnection(DirectCast(o, TcpClient)).Run()) With {.IsBackground = True}.Start(c)
        Loop
    End Function

    ' SQL Browser (SSRP) : CLNT_BCAST_EX (2), CLNT_UCAST_EX (3), CLNT_UCAST_INST (4) -> SVR_RESP (5).
    ' Une seule doublure tient UDP 1434 et répond pour toutes celles inscrites dans le dossier commun (instance -> port).
    Sub Browser()
        Dim dir = Path.Combine(Path.GetTempPath(), "sqlbrowser")
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, Instance.ToUpperInvariant()), Port.ToString())
        Dim u As UdpClient = Nothing
        Do While u Is Nothing
            Try
                u = New UdpClient(1434)
            Catch ex As SocketException
                Thread.Sleep(2000) ' tenu par une autre doublure
            End Try
        Loop
        Do
            Try
                Dim ep As New IPEndPoint(IPAddress.Any, 0)
                Dim q = u.Receive(ep)
                ' Only requests 2, 3 and 4 get a reply, so a dedicated admin connection request
                ' (0x0F), which SQL Browser answers with the admin port, is dropped silently.
                If q.Length = 0 OrElse q(0) < 2 OrElse q(0) > 4 Then Continue Do
                Dim names = Directory.GetFiles(dir).Select(Function(f) Path.GetFileName(f))
                If q(0) = 4 Then names = names.Where(Function(n) n = Encoding.ASCII.GetString(q, 1, q.Length - 1).TrimEnd(ChrW(0)).ToUpperInvariant())
                ' Every registered instance is reported with the same fixed version string, as not
                ' clustered and with only a tcp entry, whatever the server really offers.
                Dim s = String.Concat(names.Select(Function(n) $"ServerName;{Dns.GetHostName()};InstanceName;{n};IsClustered;No;Version;16.0.1000.6;tcp;{File.ReadAllText(Path.Combine(dir, n)).Trim()};;"))
                If s = "" Then Continue Do
                Dim b = Encoding.ASCII.GetBytes(s)
                Dim r(b.Length + 2) As Byte
                r(0) = 5 : r(1) = CByte(b.Length And 255) : r(2) = CByte(b.Length >> 8) : b.CopyTo(r, 3)
                u.Send(r, r.Length, ep)
            Catch ex As Exception
            End Try
        Loop
    End Sub
End Module

' Une connexion cliente TDS (un fil par client)
Class TdsConnection
    Implements IBatchSink
    ReadOnly Cl As TcpClient, Ns As Stream
    Dim Session As SqlSession
    Dim PacketSize As Integer = 4096
    Dim W As New MemoryStream()          ' réponse en cours
    Dim InProc As Boolean                ' RPC : DONEINPROC au lieu de DONE
    Dim PendStatus As Integer = -1, PendCmd As Integer, PendCount As Long
    Dim TranId As Long, LoginDb As String
    Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}  ' SQL_Latin1_General_CP1_CI_AS

    Sub New(c As TcpClient)
        Cl = c : Ns = c.GetStream() : c.NoDelay = True
    End Sub

    Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                ' drapeau RESETCONNECTION d'une connexion reprise du pool : annule la transaction restée ouverte
                If (status And 8) <> 0 AndAlso Session IsNot Nothing Then
                    If Session.InTransaction Then Session.Rollback()
                    Session.Database = LoginDb
                End If
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(msg)
                    Case 1 : Request(Encoding.Unicode.GetString(msg, Headers(msg), msg.Length - Headers(msg)), New List(Of EngineParam))
                    Case 3 : Rpc(msg)
                    Case &HE : TransMgr(msg)
                    ' An attention is acknowledged with DONE and the attention bit (0x20) without
                    ' cancelling anything, because each request has already run to its end before
                    ' the next message is read.
                    Case 6 : Done(&HFD, &H20, 0, 0)
                    Case Else : Throw New IOException("type de paquet TDS inconnu " & type)
                End Select
                Send()
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("TDS : " & ex.ToString())
        Finally
            Try
                If Session IsNot Nothing AndAlso Session.InTransaction Then Session.Rollback()
            Catch
            End Try
            TryCast(Session, IDisposable)?.Dispose()
            Cl.Close()
        End Try
    End Sub

    ' ---- paquets ----
    Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim m As New MemoryStream(), h(7) As Byte, first = True
        Do
            If Not ReadAll(h, 8) Then
                If first Then Return Nothing
                Throw New IOException("fin de flux")
            End If
            If first Then type = h(0) : status = h(1)
            first = False
            Dim n = (CInt(h(2)) << 8 Or h(3)) - 8
            Dim b(n - 1) As Byte
            If Not ReadAll(b, n) Then Throw New IOException("fin de flux")
            m.Write(b, 0, n)
            If (h(1) And 1) <> 0 Then Return m.ToArray()
        Loop
    End Function

    Function ReadAll(b As Byte(), n As Integer) As Boolean
        Dim o = 0
        While o < n
            Dim k = Ns.Read(b, o, n - o)
            If k <= 0 Then Return False
            o += k
        End While
        Return True
    End Function

    Sub Send()
        Dim data = W.ToArray(), o = 0, id = 1
        W = New MemoryStream()
        If data.Length = 0 Then Return
        Dim p As New MemoryStream()
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - o)
            Dim last = o + n >= data.Length
            ' Each response packet has 0 in the SPID and window bytes and a packet id counting
            ' from 1 for each message, whereas SQL Server puts the session's SPID in the header of
            ' its packets.
            p.Write({4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, CByte(id And 255), 0}, 0, 8)
            p.Write(data, o, n)
            o += n : id += 1
            If last Then Exit Do
        Loop
        Dim a = p.ToArray()
        Ns.Write(a, 0, a.Length)
    End Sub

    ' ---- écriture des valeurs ----
    Sub B(v As Integer)
        W.WriteByte(CByte(v And 255))
    End Sub
    Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Sub I32(v As Integer)
        W.Write(BitConverter.GetBytes(v), 0, 4)
    End Sub
    Sub I64(v As Long)
        W.Write(BitConverter.GetBytes(v), 0, 8)
    End Sub
    Sub Bytes(a As Byte())
        W.Write(a, 0, a.Length)
    End Sub
    Sub BVar(s As String)           ' B_VARCHAR
        s = If(s, "")
        If s.Length > 255 Then s = s.Substring(0, 255)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub USVar(s As String)          ' US_VARCHAR
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ' ---- jetons ----
    Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        B(token) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    Sub EnvChange(type As Integer, nv As Byte(), ov As Byte())  ' valeurs déjà codées (longueur comprise)
        B(&HE3) : U16(1 + nv.Length + ov.Length) : B(type) : Bytes(nv) : Bytes(ov)
    End Sub
    Shared Function EnvStr(s As String) As Byte()
        Return New Byte() {CByte(s.Length)}.Concat(Encoding.Unicode.GetBytes(s)).ToArray()
    End Function
    Shared Function EnvBin(a As Byte()) As Byte()
        Return New Byte() {CByte(a.Length)}.Concat(a).ToArray()
    End Function

    Sub Message(token As Integer, number As Integer, cls As Integer, text As String)
        If text.Length > 4000 Then text = text.Substring(0, 4000)
        Dim srv = Instance
        B(token) : U16(4 + 1 + 1 + 2 + text.Length * 2 + 1 + srv.Length * 2 + 1 + 4)
        ' The state and the line number are always 1, whereas SQL Server reports the line of the
        ' batch where the error was raised.
        I32(number) : B(1) : B(cls) : USVar(text) : BVar(srv) : BVar("") : I32(1)
    End Sub

    ' ---- pré-login et login ----
    Sub PreLogin()
        ' VERSION, ENCRYPTION (ENCRYPT_NOT_SUP), INSTOPT, THREADID, MARS
        Dim opts = {(0, New Byte() {16, 0, 3, 232, 0, 0}), (1, New Byte() {2}), (2, New Byte() {0}), (3, New Byte() {}), (4, New Byte() {0})}
        Dim off = opts.Length * 5 + 1
        For Each o In opts
            B(o.Item1) : B(off >> 8) : B(off) : B(o.Item2.Length >> 8) : B(o.Item2.Length)
            off += o.Item2.Length
        Next
        B(&HFF)
        For Each o In opts : Bytes(o.Item2) : Next
        PacketSize = 4096
    End Sub

    ''' <summary>
    ''' The login is accepted without any check of user name, password or database, whereas SQL
    ''' Server refuses a login whose credentials or database are not valid.
    ''' </summary>
    Sub Login(m As Byte())
        Dim size = BitConverter.ToInt32(m, 8)
        Dim ib = BitConverter.ToUInt16(m, 68), cch = BitConverter.ToUInt16(m, 70)
        LoginDb = Encoding.Unicode.GetString(m, ib, cch * 2)
        If LoginDb = "" Then LoginDb = "master"
        Session = New SqlSession(DataFile)
        Session.Database = LoginDb
        EnvChange(1, EnvStr(LoginDb), EnvStr("master"))
        EnvChange(7, EnvBin(Collation), EnvBin({}))
        Dim prog = "Microsoft SQL Server"
        B(&HAD) : U16(1 + 4 + 1 + prog.Length * 2 + 4) : B(1) : Bytes({&H74, 0, 0, 4}) : BVar(prog) : Bytes({16, 0, 3, 232})
        If size >= 512 AndAlso size <= 32767 Then PacketSize = size
        EnvChange(4, EnvStr(PacketSize.ToString()), EnvStr("4096"))
        Done(&HFD, 0, 0, 0)
    End Sub

    ' ---- requêtes ----
    Shared Function Headers(m As Byte()) As Integer   ' longueur d'ALL_HEADERS (TDS 7.2+)
        Return If(m.Length >= 4, BitConverter.ToInt32(m, 0), 0)
    End Function

    ' Exécute un lot (SQL batch ou sp_executesql) et écrit tous ses jetons
    Sub Request(sql As String, params As List(Of EngineParam))
        Dim wasTran = Session.InTransaction, db = Session.Database
        PendStatus = -1
        Try
            Session.Execute(sql, params, Me)
        Catch ex As Exception
            FlushPending(True)
            Dim ee = TryCast(ex, EngineError)
            Message(&HAA, If(ee Is Nothing, 50000, ee.Number), 16, ex.Message)
            PendStatus = 2 : PendCmd = 0 : PendCount = 0
        End Try
        TranEnv(wasTran)
        If Not String.Equals(db, Session.Database, StringComparison.OrdinalIgnoreCase) Then EnvChange(1, EnvStr(If(Session.Database, "")), EnvStr(If(db, "")))
        If InProc Then
            FlushPending(True)
            B(&H79) : I32(0)
            Done(&HFE, 0, &HE0, 0)
        ElseIf PendStatus = -1 Then
            Done(&HFD, 0, 0, 0)
        Else
            FlushPending(False)
        End If
        InProc = False
    End Sub

    ' Enveloppes de transaction quand le lot ouvre ou ferme une transaction
    Sub TranEnv(wasTran As Boolean)
        If Session.InTransaction = wasTran Then Return
        FlushPending(True)
        If Session.InTransaction Then
            TranId += 1 : EnvChange(8, EnvBin(BitConverter.GetBytes(TranId)), EnvBin({}))
        Else
            EnvChange(9, EnvBin({}), EnvBin(BitConverter.GetBytes(TranId)))
        End If
    End Sub

    Sub FlushPending(more As Boolean)
        If PendStatus < 0 Then Return
        Done(If(InProc, &HFF, &HFD), PendStatus Or If(more, 1, 0), PendCmd, PendCount)
        PendStatus = -1
    End Sub

    Sub RowCount(count As Integer) Implements IBatchSink.RowCount
        FlushPending(True)
        PendStatus = &H10 : PendCmd = &HC3 : PendCount = count
    End Sub

    Sub Info(text As String) Implements IBatchSink.Info
        FlushPending(True)
        Message(&HAB, 0, 0, text)
    End Sub

    Sub ResultSet(cols As List(Of ColInfo), rows As List(Of Object())) Implements IBatchSink.ResultSet
        FlushPending(True)
        Dim mark = W.Length
        Try
            WriteResult(cols, rows)
        Catch
            W.SetLength(mark) : W.Position = mark  ' pas de jeton à moitié écrit avant l'erreur
            Throw
        End Try
        PendStatus = &H10 : PendCmd = &HC1 : PendCount = rows.Count
    End Sub

    Sub WriteResult(cols As List(Of ColInfo), rows As List(Of Object()))
        Dim isMax(cols.Count - 1) As Boolean
        For c = 0 To cols.Count - 1
            Dim k = c, lim = If(cols(c).Kind = ColKind.NVarChar, 4000, 8000)
            If cols(c).Kind = ColKind.NVarChar OrElse cols(c).Kind = ColKind.VarBinary Then
                isMax(c) = rows.Any(Function(r) (TypeOf r(k) Is String AndAlso CStr(r(k)).Length > lim) OrElse (TypeOf r(k) Is Byte() AndAlso CType(r(k), Byte()).Length > lim))
            End If
        Next
        B(&H81) : U16(cols.Count)
        For c = 0 To cols.Count - 1
            Dim ci = cols(c)
            I32(0) : U16(9)  ' UserType, Flags (nullable, updatable inconnu : DataTable.Load ne met pas les colonnes en lecture seule)
            Select Case ci.Kind
                Case ColKind.Int : B(&H26) : B(4)
                Case ColKind.BigInt : B(&H26) : B(8)
                Case ColKind.SmallInt : B(&H26) : B(2)
                Case ColKind.TinyInt : B(&H26) : B(1)
                Case ColKind.Bit : B(&H68) : B(1)
                Case ColKind.Float : B(&H6D) : B(8)
                Case ColKind.Decimal : B(&H6A) : B(DecLen(ci.Precision)) : B(Math.Max(CInt(ci.Precision), 1)) : B(ci.Scale)
                Case ColKind.DateTime : B(&H6F) : B(8)
                Case ColKind.NVarChar : B(&HE7) : U16(If(isMax(c), &HFFFF, 8000)) : Bytes(Collation)
                Case ColKind.VarBinary : B(&HA5) : U16(If(isMax(c), &HFFFF, 8000))
            End Select
            BVar(ci.Name)
        Next
        For Each r In rows
            B(&HD1)
            For c = 0 To cols.Count - 1
                WriteValue(cols(c), r(c), isMax(c))
            Next
        Next
    End Sub

    Shared Function DecLen(p As Integer) As Integer
        Return If(p <= 9, 5, If(p <= 19, 9, If(p <= 28, 13, 17)))
    End Function

    Sub WriteValue(ci As ColInfo, v As Object, isMax As Boolean)
        Dim inv = CultureInfo.InvariantCulture
        If v Is Nothing OrElse v Is DBNull.Value Then
            Select Case ci.Kind
                Case ColKind.NVarChar, ColKind.VarBinary
                    If isMax Then I64(-1) Else U16(&HFFFF)
                Case Else : B(0)
            End Select
            Return
        End If
        Select Case ci.Kind
            Case ColKind.Int : B(4) : I32(Convert.ToInt32(v, inv))
            Case ColKind.BigInt : B(8) : I64(Convert.ToInt64(v, inv))
            Case ColKind.SmallInt : B(2) : U16(Convert.ToInt16(v, inv))
            Case ColKind.TinyInt : B(1) : B(Convert.ToByte(v, inv))
            Case ColKind.Bit : B(1) : B(If(Convert.ToBoolean(v, inv), 1, 0))
            Case ColKind.Float : B(8) : Bytes(BitConverter.GetBytes(Convert.ToDouble(v, inv)))
            Case ColKind.Decimal
                Dim d = Math.Round(Convert.ToDecimal(v, inv), Math.Min(CInt(ci.Scale), 28), MidpointRounding.AwayFromZero)
                Dim bits = Decimal.GetBits(d), sc = (bits(3) >> 16) And 255
                Dim mant = New BigInteger(BitConverter.GetBytes(bits(0)).Concat(BitConverter.GetBytes(bits(1))).Concat(BitConverter.GetBytes(bits(2))).Concat({CByte(0)}).ToArray())
                mant *= BigInteger.Pow(10, ci.Scale - sc)
                Dim mb = mant.ToByteArray()
                Dim n = Math.Max(DecLen(ci.Precision) - 1, ((mb.Length + 3) \ 4) * 4)
                Dim buf(n - 1) As Byte
                Array.Copy(mb, buf, Math.Min(mb.Length, n))
                B(n + 1) : B(If(bits(3) < 0 AndAlso mant <> 0, 0, 1)) : Bytes(buf)
            Case ColKind.DateTime
                Dim d = If(TypeOf v Is String, DateTime.Parse(CStr(v), inv), Convert.ToDateTime(v, inv))
                Dim t = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond))
                Dim days = (d.Date - #1/1/1900#).Days
                If t >= 25920000 Then t = 0 : days += 1
                B(8) : I32(days) : I32(CInt(t))
            Case ColKind.NVarChar, ColKind.VarBinary
                Dim a = If(ci.Kind = ColKind.VarBinary, TryCast(v, Byte()), Nothing)
                If a Is Nothing Then a = Encoding.Unicode.GetBytes(If(TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is Single, Convert.ToString(v, inv), v.ToString()))
                If Not isMax Then
                    U16(a.Length) : Bytes(a)
                Else ' PLP en morceaux
                    I64(a.Length)
                    For o = 0 To a.Length - 1 Step 8000
                        Dim n = Math.Min(8000, a.Length - o)
                        I32(n) : W.Write(a, o, n)
                    Next
                    I32(0)
                End If
        End Select
    End Sub

    ' ---- RPC : sp_executesql ----
    Sub Rpc(m As Byte())
        Dim p = Headers(m), name As String
        Dim nl = BitConverter.ToUInt16(m, p) : p += 2
        If nl = &HFFFF Then
            Dim id = BitConverter.ToUInt16(m, p) : p += 2
            name = If(id = 10, "sp_executesql", "#" & id)
        Else
            name = Encoding.Unicode.GetString(m, p, nl * 2) : p += nl * 2
        End If
        p += 2 ' OptionFlags
        Dim vals As New List(Of EngineParam)
        While p < m.Length AndAlso m(p) <> &H80 AndAlso m(p) <> &HFF
            Dim pn = Encoding.Unicode.GetString(m, p + 1, m(p) * 2) : p += 1 + m(p) * 2
            p += 1 ' StatusFlags
            vals.Add(New EngineParam With {.Name = pn, .Value = ReadParam(m, p)})
        End While
        InProc = True
        ' Only sp_executesql is served: any other procedure name or special procedure id,
        ' sp_prepare for example, gets error 2812, which SQL Server gives only for procedures that
        ' do not exist.
        If Not name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse vals.Count = 0 Then
            Message(&HAA, 2812, 16, $"Could not find stored procedure '{name}'.")
            Done(&HFE, 2, 0, 0) : InProc = False
            Return
        End If
        ' The second argument of sp_executesql, the parameter declarations, is skipped, so types
        ' come only from the TDS values, whereas SQL Server converts each value to its declared
        ' type.
        Request(CStr(vals(0).Value), vals.Skip(2).ToList())
    End Sub

    ' Lit TYPE_INFO puis la valeur d'un paramètre RPC (types nullables qu'envoie SqlClient)
    Function ReadParam(m As Byte(), ByRef p As Integer) As Object
        Dim t = m(p) : p += 1
        Dim scale = 0, cs = If(t = &HA7 OrElse t = &HAF OrElse t = &H23, Encoding.GetEncoding(1252), Encoding.Unicode) ' varchar : page de la collation envoyée
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F ' INTN, BITN, FLTN, MONEYN, DATETIMN
                p += 1
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                scale = m(p + 2) : p += 3
            Case &H28 ' DATEN
            Case &H2A, &H2B ' DATETIME2N, DATETIMEOFFSETN
                scale = m(p) : p += 1
            Case &HA5, &HA7, &HAD, &HAF, &HE7, &HEF ' (N)(VAR)CHAR, (VAR)BINARY
                Dim maxLen = BitConverter.ToUInt16(m, p) : p += 2
                If t <> &HA5 AndAlso t <> &HAD Then p += 5 ' collation
                Dim raw As Byte()
                If maxLen = &HFFFF Then
                    raw = ReadPlp(m, p)
                Else
                    Dim n = BitConverter.ToUInt16(m, p) : p += 2
                    If n = &HFFFF Then Return DBNull.Value
                    raw = New ArraySegment(Of Byte)(m, p, n).ToArray() : p += n
                End If
                If raw Is Nothing Then Return DBNull.Value
                Return If(t = &HA5 OrElse t = &HAD, CObj(raw), cs.GetString(raw))
            Case &H22, &H23, &H63 ' IMAGE, TEXT, NTEXT (texte de commande long)
                p += If(t = &H22, 4, 9)
                Dim n = BitConverter.ToInt32(m, p) : p += 4
                If n = -1 Then Return DBNull.Value
                Dim raw = New ArraySegment(Of Byte)(m, p, n).ToArray() : p += n
                Return If(t = &H22, CObj(raw), cs.GetString(raw))
            Case Else
                Throw New NotSupportedException("type de paramètre TDS non géré 0x" & t.ToString("X2"))
        End Select
        ' valeur à longueur d'un octet
        Dim len = m(p) : p += 1
        If len = 0 Then Return DBNull.Value
        Dim q = p : p += len
        Select Case t
            Case &H26 : Return If(len = 1, CObj(m(q)), If(len = 2, BitConverter.ToInt16(m, q), If(len = 4, CObj(BitConverter.ToInt32(m, q)), BitConverter.ToInt64(m, q))))
            Case &H68 : Return m(q) <> 0
            Case &H6D : Return If(len = 4, CDbl(BitConverter.ToSingle(m, q)), BitConverter.ToDouble(m, q))
            Case &H6E : Return If(len = 4, BitConverter.ToInt32(m, q), CLng(BitConverter.ToInt32(m, q)) << 32 Or BitConverter.ToUInt32(m, q + 4)) / 10000D
            Case &H6F
                If len = 4 Then Return #1/1/1900#.AddDays(BitConverter.ToUInt16(m, q)).AddMinutes(BitConverter.ToUInt16(m, q + 2))
                Return #1/1/1900#.AddDays(BitConverter.ToInt32(m, q)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, q + 4) / 0.3))
            Case &H6A, &H6C
                Dim i(3) As Integer
                For k = 0 To (len - 1) \ 4 - 1 : i(k) = BitConverter.ToInt32(m, q + 1 + 4 * k) : Next
                Return New Decimal(i(0), i(1), i(2), m(q) = 0, CByte(scale))
            Case &H28 : Return TdsDate(m, q)
            Case Else ' DATETIME2 / DATETIMEOFFSET (heure du client, décalage ignoré)
                Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5)), v = 0L
                For k = tl - 1 To 0 Step -1 : v = v << 8 Or m(q + k) : Next
                Return TdsDate(m, q + tl).AddTicks(v * CLng(Math.Pow(10, 7 - scale)))
        End Select
    End Function

    Shared Function TdsDate(m As Byte(), q As Integer) As DateTime
        Return New DateTime(1, 1, 1).AddDays(m(q) Or CInt(m(q + 1)) << 8 Or CInt(m(q + 2)) << 16)
    End Function

    Shared Function ReadPlp(m As Byte(), ByRef p As Integer) As Byte()
        Dim total = BitConverter.ToUInt64(m, p) : p += 8
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim o As New MemoryStream()
        Do
            Dim n = BitConverter.ToInt32(m, p) : p += 4
            If n = 0 Then Exit Do
            o.Write(m, p, n) : p += n
        Loop
        Return o.ToArray()
    End Function

    ' ---- gestionnaire de transactions : 5 begin, 7 commit, 8 rollback, 9 save ----
    Sub TransMgr(m As Byte())
        Dim p = Headers(m), req = BitConverter.ToUInt16(m, p)
        Try
            Select Case req
                ' The isolation level and transaction name carried in the begin request are not
                ' read, unlike SQL Server, which applies them.
                Case 5
                    Session.BeginTransaction()
                    TranId += 1 : EnvChange(8, EnvBin(BitConverter.GetBytes(TranId)), EnvBin({}))
                Case 7, 8
                    Dim wasTran = Session.InTransaction
                    If req = 7 Then Session.Commit() Else Session.Rollback()
                    If wasTran Then EnvChange(If(req = 7, 9, 10), EnvBin({}), EnvBin(BitConverter.GetBytes(TranId)))
                ' A save point request gets DONE and nothing is recorded, so there is no save
                ' point for a later rollback to return to, unlike SQL Server.
                Case 9
                Case Else : Throw New EngineError(50000, "requête de transaction non gérée " & req)
            End Select
            Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            Message(&HAA, If(TypeOf ex Is EngineError, DirectCast(ex, EngineError).Number, 50000), 16, ex.Message)
            Done(&HFD, 2, 0, 0)
        End Try
    End Sub
End Class
