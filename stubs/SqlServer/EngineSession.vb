' Moteur de la doublure de SQL Server : session (une par connexion cliente), interprète des lots T-SQL.
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Friend Class St
    Public Kind As String, T As List(Of Tok), A As Integer, B As Integer
    Public Body As St, Alt As St, Block As List(Of St), Catch_ As List(Of St)
End Class

Friend Class ReturnSignal
    Inherits Exception
End Class

Public Class SqlSession
    Implements IDisposable
    Private ReadOnly cn As SqliteConnection
    Private tranCount As Integer, xactAbort As Boolean, lastId As Object, rowCnt As Long, acc As Object
    Private lastErr As EngineError
    Private ReadOnly idTables As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    Public Property Database As String

    Public Sub New(dataFile As String)
        cn = New SqliteConnection("Data Source=" & dataFile & ";Default Timeout=30")
        cn.Open()
        TFuncs.Register(cn, Function() acc, Function(v)
                                                acc = v
                                                Return v
                                            End Function)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cn.Dispose()
    End Sub

    Public ReadOnly Property InTransaction As Boolean
        Get
            Return tranCount > 0
        End Get
    End Property

    Public Sub BeginTransaction()
        If tranCount = 0 Then Raw("BEGIN")
        tranCount += 1
    End Sub
    Public Sub Commit()
        If tranCount = 0 Then Throw New EngineError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        tranCount -= 1
        If tranCount = 0 Then Raw("COMMIT")
    End Sub
    Public Sub Rollback()
        If tranCount = 0 Then Throw New EngineError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        tranCount = 0 : Raw("ROLLBACK")
    End Sub

    Friend ReadOnly Property Conn As SqliteConnection
        Get
            Return cn
        End Get
    End Property

    Friend Sub Raw(sql As String)
        Using cmd = cn.CreateCommand()
            cmd.CommandText = sql : cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Execute(sql As String, params As IList(Of EngineParam), sink As IBatchSink)
        Dim c As New SqlText.Ctx
        If params IsNot Nothing Then
            For Each p In params : c.Vars("@" & p.Name.TrimStart("@"c)) = FromClr(p.Value) : Next
        End If
        RunBatch(sql, c, sink)
    End Sub

    Private Sub RunBatch(sql As String, c As SqlText.Ctx, sink As IBatchSink)
        c.SysVal = AddressOf SysVal
        Try
            Dim t = Tokenize(sql), i = 0, list As New List(Of St)
            While i < t.Count
                Dim s = ParseOne(t, i)
                If s IsNot Nothing Then list.Add(s)
            End While
            For Each s In list : Run(s, c, sink) : Next
        Catch ex As ReturnSignal
        Catch ex As Exception
            If xactAbort AndAlso tranCount > 0 Then Rollback()
            If TypeOf ex Is EngineError Then Throw
            Throw New EngineError(102, "Incorrect syntax (" & ex.Message & ")")
        End Try
    End Sub

    Private Function SysVal(n As String) As Object
        Select Case n
            Case "TRANCOUNT" : Return tranCount
            Case "IDENTITY" : Return lastId
            Case "ROWCOUNT" : Return rowCnt
            ' lastErr is set only when a TRY block catches an error and is never cleared, so
            ' @@ERROR keeps that number across later successful statements, unlike SQL Server,
            ' which resets @@ERROR to 0 after each statement.
            Case "ERROR", "ERROR_NUMBER" : Return If(lastErr Is Nothing, 0, lastErr.Number)
            Case "ERROR_MESSAGE" : Return If(lastErr Is Nothing, Nothing, Q(lastErr.Message))
            Case "VERSION" : Return "'Microsoft SQL Server 2019 (stand-in)'"
        End Select
        Return Nothing
    End Function

    ' Valeur .NET reçue du client -> valeur SQLite
    Friend Shared Function FromClr(v As Object) As Object
        If TFuncs.IsNull(v) Then Return Nothing
        Select Case True
            Case TypeOf v Is Boolean : Return If(CBool(v), 1L, 0L)
            Case TypeOf v Is Integer, TypeOf v Is Short, TypeOf v Is Byte, TypeOf v Is Long : Return CLng(v)
            ' Decimal parameters become Double, so digits beyond double precision are lost, unlike
            ' SQL Server, which keeps decimal parameters exact.
            Case TypeOf v Is Decimal, TypeOf v Is Double, TypeOf v Is Single : Return CDbl(v)
            Case TypeOf v Is DateTime : Return FmtDate(CDate(v))
            Case TypeOf v Is TimeSpan : Return CType(v, TimeSpan).ToString("hh\:mm\:ss")
            Case TypeOf v Is String
                Dim s = CStr(v)
                ' A string parameter that looks like an integer with no leading zero is turned
                ' into a number, unlike SQL Server, where a string parameter stays character data.
                If Regex.IsMatch(s, "^-?[1-9]\d{0,17}$|^0$") Then Return CLng(s)
                Return NormDateLit(s)
        End Select
        Return v
    End Function

    '--- découpage en instructions ---
    Private Shared ReadOnly Starts As New HashSet(Of String) From {"SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "IF", "ELSE", "BEGIN",
        "END", "COMMIT", "ROLLBACK", "PRINT", "RETURN", "EXEC", "EXECUTE", "THROW", "DBCC", "ALTER", "CREATE", "WITH", "TRUNCATE", "DROP", "GO", "WHILE"}

    Private Function ParseOne(t As List(Of Tok), ByRef i As Integer) As St
        While i < t.Count AndAlso t(i).K = TK.Semi : i += 1 : End While
        If i >= t.Count Then Return Nothing
        Dim k = t(i).U, s As New St With {.T = t, .Kind = k, .A = i}
        If k = "IF" Then
            Dim j = i + 1
            While j < t.Count
                If t(j).K = TK.LP OrElse t(j).Is_("CASE") Then j = Match(t, j) + 1 : Continue While
                If t(j).K = TK.Word AndAlso Starts.Contains(t(j).U) Then Exit While
                j += 1
            End While
            s.A = i + 1 : s.B = j : i = j
            s.Body = ParseOne(t, i)
            While i < t.Count AndAlso t(i).K = TK.Semi : i += 1 : End While
            If i < t.Count AndAlso t(i).Is_("ELSE") Then i += 1 : s.Alt = ParseOne(t, i)
            Return s
        End If
        If k = "BEGIN" Then
            Dim nx = If(i + 1 < t.Count, t(i + 1).U, "")
            If nx = "TRAN" OrElse nx = "TRANSACTION" Then
                s.Kind = "BEGINTRAN" : i += 2
                If i < t.Count AndAlso t(i).K = TK.Word AndAlso Not Starts.Contains(t(i).U) Then i += 1
                Return s
            End If
            If nx = "TRY" Then
                s.Kind = "TRY" : i += 2 : s.Block = ParseList(t, i) : i += 2  ' END TRY
                If i + 1 < t.Count AndAlso t(i).Is_("BEGIN") AndAlso t(i + 1).Is_("CATCH") Then i += 2 : s.Catch_ = ParseList(t, i) : i += 2
                Return s
            End If
            s.Kind = "BLOCK" : i += 1 : s.Block = ParseList(t, i) : i += 1
            Return s
        End If
        ' instruction simple : jusqu'au prochain début d'instruction de niveau 0
        Dim j2 = i + 1, seenSel = False, seenSet = False, seenAlter = False
        While j2 < t.Count
            Dim x = t(j2)
            If x.K = TK.LP OrElse x.Is_("CASE") Then j2 = Match(t, j2) + 1 : Continue While
            If x.K = TK.Semi Then Exit While
            If x.K = TK.Word AndAlso Starts.Contains(x.U) Then
                Dim prev = t(j2 - 1).U, cont = False
                Select Case x.U
                    Case "SELECT"
                        cont = prev = "UNION" OrElse prev = "ALL" OrElse prev = "EXCEPT" OrElse prev = "INTERSECT" OrElse
                            ((k = "INSERT" OrElse k = "CREATE" OrElse k = "WITH") AndAlso Not seenSel)
                        seenSel = seenSel OrElse cont
                    Case "INSERT", "UPDATE", "DELETE" : cont = k = "WITH" AndAlso Not seenSel : seenSel = seenSel OrElse cont
                    Case "WITH" : cont = j2 + 1 < t.Count AndAlso t(j2 + 1).K = TK.LP
                    Case "SET" : cont = k = "UPDATE" AndAlso Not seenSet : seenSet = True
                    Case "ALTER" : cont = k = "ALTER" AndAlso Not seenAlter : seenAlter = True
                End Select
                If Not cont Then Exit While
            End If
            If x.Is_("VALUES") Then seenSel = True
            j2 += 1
        End While
        s.B = j2 : i = j2
        If k = "END" OrElse k = "ELSE" Then Throw New EngineError(156, $"Incorrect syntax near the keyword '{t(s.A).T}'.")
        Return s
    End Function

    Private Function ParseList(t As List(Of Tok), ByRef i As Integer) As List(Of St)
        Dim r As New List(Of St)
        While True
            While i < t.Count AndAlso t(i).K = TK.Semi : i += 1 : End While
            If i >= t.Count OrElse t(i).Is_("END") Then Return r
            r.Add(ParseOne(t, i))
        End While
        Return r
    End Function

    '--- exécution ---
    Private Sub Run(s As St, c As SqlText.Ctx, sink As IBatchSink)
        Dim t = s.T, a = s.A, b = s.B
        Try
            Select Case s.Kind
                Case "IF"
                    Dim v = Scalar("SELECT CASE WHEN " & Emit(t, a, b, c) & " THEN 1 ELSE 0 END", c)
                    If CLng(v) = 1 Then
                        If s.Body IsNot Nothing Then Run(s.Body, c, sink)
                    ElseIf s.Alt IsNot Nothing Then
                        Run(s.Alt, c, sink)
                    End If
                Case "BLOCK" : For Each x In s.Block : Run(x, c, sink) : Next
                Case "TRY"
                    Try
                        For Each x In s.Block : Run(x, c, sink) : Next
                    Catch ex As EngineError
                        ' The transaction stays open and committable after a caught error, even
                        ' with XACT_ABORT ON, unlike SQL Server, which then dooms it so that only
                        ' a rollback is allowed.
                        lastErr = ex
                        If s.Catch_ IsNot Nothing Then
                            For Each x In s.Catch_ : Run(x, c, sink) : Next
                        End If
                    End Try
                Case "BEGINTRAN" : BeginTransaction()
                Case "COMMIT" : Commit()
                Case "ROLLBACK" : Rollback()
                Case "RETURN" : Throw New ReturnSignal
                ' GO is skipped here, unlike the SQL Server engine, which rejects it as a syntax
                ' error because only client tools split batches on GO.
                Case "GO"
                Case "THROW"
                    If b > a + 1 Then
                        Dim ps = SplitTop(t, a + 1, b)
                        ' The error number is used as given, unlike SQL Server, which requires
                        ' THROW numbers of at least 50000; the third argument, the state, is
                        ' ignored.
                        Throw New EngineError(CInt(Scalar("SELECT " & Emit(t, ps(0)(0), ps(0)(1), c), c)), CStr(Scalar("SELECT " & Emit(t, ps(1)(0), ps(1)(1), c), c)))
                    End If
                    ' Once any TRY has caught an error, a bare THROW rethrows it even outside a
                    ' CATCH block, unlike SQL Server, which raises 10704 whenever a bare THROW is
                    ' outside CATCH.
                    Throw If(lastErr, New EngineError(10704, "To rethrow an error, a THROW statement must be used inside a CATCH block."))
                Case "PRINT" : sink?.Info(ToStr(Scalar("SELECT " & Emit(t, a + 1, b, c), c)))
                Case "DECLARE"
                    For Each p In SplitTop(t, a + 1, b)
                        Dim nm = t(p(0)).T, eq = p(0) + 1
                        While eq < p(1) AndAlso t(eq).T <> "=" : eq += 1 : End While
                        Dim ty = Regex.Replace(TypeText(t, p(0) + 1, eq), "^as", "")
                        c.Vars(nm) = Nothing : c.Vars("#type" & nm) = ty
                        If eq < p(1) Then SetVar(c, nm, Scalar("SELECT " & Emit(t, eq + 1, p(1), c), c))
                    Next
                Case "SET"
                    If t(a + 1).K = TK.Var Then
                        SetVar(c, t(a + 1).T, Scalar("SELECT " & Emit(t, a + 3, b, c), c))
                    ElseIf t(a + 1).U = "XACT_ABORT" Then
                        xactAbort = t(a + 2).U = "ON"
                    End If
                Case "SELECT", "WITH"
                    If t(a + 1).K = TK.Var AndAlso a + 2 < b AndAlso t(a + 2).T = "=" Then
                        AssignSelect(t, a, b, c)
                    ElseIf s.Kind = "WITH" AndAlso FindTop(t, a, b, "SELECT") < 0 Then
                        Dml(t, FindTop(t, a, b, "INSERT", "UPDATE", "DELETE"), b, c, sink, Emit(t, a, FindTop(t, a, b, "INSERT", "UPDATE", "DELETE"), c))
                    Else
                        Query(t, a, b, c, sink)
                    End If
                Case "INSERT", "UPDATE", "DELETE", "TRUNCATE" : Dml(t, a, b, c, sink, "")
                Case "EXEC", "EXECUTE" : ExecDynamic(t, a, b, c, sink)
                Case "DBCC" : Reseed(t, a, b, c)
                Case "ALTER" : AlterColumn(t, a, b)
                Case "CREATE" : CreateObject(t, a, b, c)
                Case "DROP" : Raw(Emit(t, a, b, c))
                Case Else : Throw New EngineError(102, $"Incorrect syntax near '{t(a).T}'.")
            End Select
        Catch ex As SqliteException
            If EngineError.Last IsNot Nothing AndAlso ex.Message.Contains(EngineError.Last.Message) Then Throw EngineError.Last
            Dim m = Regex.Replace(ex.Message, "^SQLite Error \d+: '(.*)'\.$", "$1", RegexOptions.Singleline), n = 50000, g = Regex.Match(m, "no such (table|column): (?:\w+\.)?(\w+)")
            If g.Success AndAlso g.Groups(1).Value = "table" Then n = 208 : m = $"Invalid object name '{g.Groups(2).Value}'."
            If g.Success AndAlso g.Groups(1).Value = "column" Then n = 207 : m = $"Invalid column name '{g.Groups(2).Value}'."
            If m.Contains("UNIQUE constraint") Then n = 2627
            If m.Contains("NOT NULL constraint") Then n = 515
            Throw New EngineError(n, m)
        End Try
    End Sub

    Private Sub SetVar(c As SqlText.Ctx, nm As String, v As Object)
        Dim ty As Object = Nothing
        c.Vars.TryGetValue("#type" & nm, ty)
        c.Vars(nm) = If(ty Is Nothing OrElse TFuncs.IsNull(v), If(TFuncs.IsNull(v), Nothing, v), TFuncs.CastTo(v, CStr(ty), Nothing))
    End Sub

    Private Function Cmd(sql As String, c As SqlText.Ctx) As SqliteCommand
        Dim k = cn.CreateCommand()
        k.CommandText = sql
        For Each u In c.Used
            Dim v As Object = Nothing
            c.Vars.TryGetValue(u, v)
            k.Parameters.AddWithValue(u, If(v, DBNull.Value))
        Next
        c.Used.Clear()
        Return k
    End Function

    Private Function Scalar(sql As String, c As SqlText.Ctx) As Object
        Using k = Cmd(sql, c)
            Dim v = k.ExecuteScalar()
            Return If(TypeOf v Is DBNull, Nothing, v)
        End Using
    End Function

    ' SELECT @v = expr ... : dernière ligne ; accumulation ligne par ligne si l'expression lit @v
    Private Sub AssignSelect(t As List(Of Tok), a As Integer, b As Integer, c As SqlText.Ctx)
        Dim e = FindTop(t, a, b, "FROM", "WHERE", "GROUP", "ORDER", "HAVING")
        If e < 0 Then e = b
        Dim items = SplitTop(t, a + 1, e)
        Dim self = items.Count = 1 AndAlso Enumerable.Range(items(0)(0) + 2, items(0)(1) - items(0)(0) - 2).Any(Function(x) t(x).K = TK.Var AndAlso t(x).T.Equals(t(items(0)(0)).T, StringComparison.OrdinalIgnoreCase))
        If self Then
            Dim nm = t(items(0)(0)).T
            c.AccVar = nm : acc = c.Vars(nm)
            Dim sql = "SELECT t_setacc(" & Emit(t, items(0)(0) + 2, items(0)(1), c) & ") FROM (SELECT * " & Emit(t, e, b, c) & " LIMIT -1) LIMIT -1"
            c.AccVar = Nothing
            Using k = Cmd(sql, c), r = k.ExecuteReader()
                While r.Read() : End While
            End Using
            SetVar(c, nm, acc)
            Return
        End If
        Dim sq = "SELECT " & String.Join(", ", items.Select(Function(p) Emit(t, p(0) + 2, p(1), c))) & " " & Emit(t, e, b, c)
        Using k = Cmd(sq, c), r = k.ExecuteReader()
            While r.Read()
                For x = 0 To items.Count - 1
                    SetVar(c, t(items(x)(0)).T, If(r.IsDBNull(x), Nothing, r.GetValue(x)))
                Next
            End While
        End Using
    End Sub

    Private Sub Query(t As List(Of Tok), a As Integer, b As Integer, c As SqlText.Ctx, sink As IBatchSink)
        Dim dedupe = False
        Dim sql = Rewrite.SelectSql(t, a, b, c, dedupe)
        Dim cols As New List(Of ColInfo), hints As New List(Of String), decl As New List(Of String), rows As New List(Of Object())
        Using k = Cmd(sql, c), r = k.ExecuteReader()
            For x = 0 To r.FieldCount - 1
                Dim nm = r.GetName(x), h = "", p = nm.IndexOf(ChrW(1))
                If p >= 0 Then h = nm.Substring(p + 1) : nm = nm.Substring(0, p)
                cols.Add(New ColInfo With {.Name = nm}) : hints.Add(h)
            Next
            While r.Read()
                Dim row(r.FieldCount - 1) As Object
                For x = 0 To r.FieldCount - 1 : row(x) = If(r.IsDBNull(x), Nothing, r.GetValue(x)) : Next
                If decl.Count = 0 Then
                    For x = 0 To r.FieldCount - 1 : decl.Add(r.GetDataTypeName(x).ToUpperInvariant()) : Next
                End If
                rows.Add(row)
            End While
            If decl.Count = 0 Then
                For x = 0 To r.FieldCount - 1
                    Try
                        decl.Add(r.GetDataTypeName(x).ToUpperInvariant())
                    Catch
                        decl.Add("")
                    End Try
                Next
            End If
        End Using
        If dedupe Then
            Dim seen As New HashSet(Of String)
            rows = rows.Where(Function(rw) seen.Add(String.Join(ChrW(2), rw.Select(Function(v) If(v Is Nothing, ChrW(3).ToString(), ToStr(v).ToUpperInvariant().TrimEnd()))))).ToList()
        End If
        For x = 0 To cols.Count - 1 : Typer.Fix(cols(x), hints(x), decl(x), rows, x) : Next
        rowCnt = rows.Count
        sink?.ResultSet(cols, rows)
    End Sub

    Private Sub Dml(t As List(Of Tok), a As Integer, b As Integer, c As SqlText.Ctx, sink As IBatchSink, prefix As String)
        Dim tbl As String = Nothing
        Dim sql = prefix & " " & Rewrite.DmlSql(t, a, b, c, Me, tbl)
        Dim n As Integer, ident = t(a).U = "INSERT" AndAlso Columns(tbl).Count > 0 AndAlso Columns(tbl)(0).StartsWith("#")
        ' seq = -1 : table jamais remplie puis DBCC CHECKIDENT, la première identité vaut la valeur donnée
        Dim zero = ident AndAlso CLng(If(Scalar("SELECT seq FROM sqlite_sequence WHERE name=" & Q(tbl) & " COLLATE NOCASE", New SqlText.Ctx), 0L)) = -1
        Using k = Cmd(sql, c)
            n = k.ExecuteNonQuery()
        End Using
        rowCnt = n
        If zero Then
            Dim idc = QI(Columns(tbl)(0).Substring(1))
            Raw($"UPDATE {QI(tbl)} SET {idc} = -{idc}") : Raw($"UPDATE {QI(tbl)} SET {idc} = -{idc} - 1")
            Raw("UPDATE sqlite_sequence SET seq = seq - 1 WHERE name=" & Q(tbl) & " COLLATE NOCASE")
        End If
        If ident Then lastId = CLng(Scalar("SELECT last_insert_rowid()", c)) - If(zero, 1, 0)
        sink?.RowCount(n)
    End Sub

    ' Colonnes d'une table ; la colonne identité commence par '#'
    Friend Function Columns(tbl As String) As List(Of String)
        Dim r As List(Of String) = Nothing
        If tbl Is Nothing Then Return New List(Of String)
        If idTables.TryGetValue(tbl, r) Then Return r
        r = New List(Of String)
        Using k = cn.CreateCommand()
            k.CommandText = "SELECT name, type, pk FROM pragma_table_info(@t)"
            k.Parameters.AddWithValue("@t", tbl)
            Using rd = k.ExecuteReader()
                While rd.Read()
                    r.Add(If(rd.GetInt64(2) = 1 AndAlso rd.GetString(1).ToUpperInvariant() = "INTEGER", "#", "") & rd.GetString(0))
                End While
            End Using
        End Using
        idTables(tbl) = r
        Return r
    End Function

    ' Vue simple (SELECT colonnes FROM une table) : table de base pour UPDATE
    Friend Function ViewBase(name As String) As String
        Dim s = CStr(Scalar("SELECT sql FROM sqlite_master WHERE type='view' AND name=" & Q(name) & " COLLATE NOCASE", New SqlText.Ctx))
        If s Is Nothing Then Return name
        Dim m = Regex.Match(s, "AS\s+SELECT\s+[\w\s,""]+\s+FROM\s+""?(\w+)""?\s*$", RegexOptions.IgnoreCase)
        Return If(m.Success, m.Groups(1).Value, name)
    End Function

    ' EXEC (@sql) / EXEC sp_executesql @sql, N'@p type, ...', valeurs
    Private Sub ExecDynamic(t As List(Of Tok), a As Integer, b As Integer, c As SqlText.Ctx, sink As IBatchSink)
        Dim n As New SqlText.Ctx, sql As String
        If t(a + 1).K = TK.LP Then
            sql = CStr(Scalar("SELECT " & Emit(t, a + 2, Match(t, a + 1), c), c))
        Else
            Dim ps = SplitTop(t, a + 2, b)
            sql = CStr(Scalar("SELECT " & Emit(t, ps(0)(0), ps(0)(1), c), c))
            If ps.Count > 1 Then
                Dim defs = Tokenize(CStr(Scalar("SELECT " & Emit(t, ps(1)(0), ps(1)(1), c), c)))
                Dim dl = SplitTop(defs, 0, defs.Count)
                For x = 0 To dl.Count - 1
                    Dim nm = defs(dl(x)(0)).T
                    ' OUTPUT is stripped from the parameter type and the inner context is
                    ' discarded after the batch, so output parameters never flow back to the
                    ' caller's variables, unlike sp_executesql in SQL Server.
                    n.Vars("#type" & nm) = TypeText(defs, dl(x)(0) + 1, dl(x)(1)).Replace("output", "")
                    If x + 2 < ps.Count Then
                        Dim p = ps(x + 2), st = If(p(1) - p(0) > 2 AndAlso t(p(0) + 1).T = "=", p(0) + 2, p(0))
                        If st > p(0) Then nm = t(p(0)).T
                        SetVar(n, nm, Scalar("SELECT " & Emit(t, st, p(1), c), c))
                    End If
                Next
            End If
        End If
        RunBatch(sql, n, sink)
    End Sub

    ' DBCC CHECKIDENT ('T', RESEED, n) : prochaine valeur n+1, ou n si la table n'a jamais reçu de ligne
    Private Sub Reseed(t As List(Of Tok), a As Integer, b As Integer, c As SqlText.Ctx)
        ' Every DBCC command other than CHECKIDENT is silently ignored, unlike SQL Server, which
        ' runs it.
        If Not t(a + 1).Is_("CHECKIDENT") Then Return
        Dim ps = SplitTop(t, a + 3, Match(t, a + 2))
        ' Without a new value the reseed uses 0, unlike SQL Server, where leaving out the value
        ' makes CHECKIDENT check or align the identity with the column's current maximum instead.
        Dim tbl = t(ps(0)(0)).T, v = If(ps.Count > 2, CLng(Scalar("SELECT " & Emit(t, ps(2)(0), ps(2)(1), c), c)), 0L)
        Dim had = Scalar("SELECT count(*) FROM sqlite_sequence WHERE name=" & Q(tbl) & " COLLATE NOCASE", c)
        If CLng(had) > 0 Then
            Raw("UPDATE sqlite_sequence SET seq=" & v & " WHERE name=" & Q(tbl) & " COLLATE NOCASE")
        Else
            Dim real = Scalar("SELECT name FROM sqlite_master WHERE type='table' AND name=" & Q(tbl) & " COLLATE NOCASE", c)
            Raw("INSERT INTO sqlite_sequence(name, seq) VALUES(" & Q(CStr(real)) & ", " & (v - 1) & ")")
        End If
    End Sub

    ' ALTER TABLE t ALTER COLUMN c type : la table est reconstruite avec le nouveau type
    Private Sub AlterColumn(t As List(Of Tok), a As Integer, b As Integer)
        Dim tbl = t(a + 2).T, col = t(a + 5).T
        Dim e = a + 6
        ' The NULL or NOT NULL clause only marks where the type ends and is never applied; the
        ' column keeps the nullability of its old definition, unlike SQL Server, which applies the
        ' nullability stated in ALTER COLUMN.
        While e < b AndAlso Not t(e).Is_("NULL", "NOT") : e += 1 : End While
        Dim ty = Schema.SqliteType(TypeText(t, a + 6, e))
        Dim c0 As New SqlText.Ctx
        Dim real = CStr(Scalar("SELECT name FROM sqlite_master WHERE type='table' AND name=" & Q(tbl) & " COLLATE NOCASE", c0))
        Dim ddl = CStr(Scalar("SELECT sql FROM sqlite_master WHERE type='table' AND name=" & Q(real), c0))
        Dim seq = Scalar("SELECT seq FROM sqlite_sequence WHERE name=" & Q(real), c0)
        ddl = Regex.Replace(ddl, "(""" & Regex.Escape(col) & """ )[A-Z_0-9]+( COLLATE TCI)?", "$1" & ty, RegexOptions.IgnoreCase)
        ddl = "CREATE TABLE ""__alt""" & ddl.Substring(ddl.IndexOf("("c))
        Raw("PRAGMA legacy_alter_table=ON")
        Raw(ddl) : Raw("INSERT INTO ""__alt"" SELECT * FROM " & QI(real)) : Raw("DROP TABLE " & QI(real))
        Raw("ALTER TABLE ""__alt"" RENAME TO " & QI(real))
        Raw("DELETE FROM sqlite_sequence WHERE name IN ('__alt', " & Q(real) & ")")
        If seq IsNot Nothing Then Raw("INSERT INTO sqlite_sequence(name, seq) VALUES(" & Q(real) & ", " & CLng(seq) & ")")
        idTables.Clear()
    End Sub

    Private Sub CreateObject(t As List(Of Tok), a As Integer, b As Integer, c As SqlText.Ctx)
        Raw(Schema.CreateSql(t, a, b, c))
        idTables.Clear()
    End Sub
End Class

Public Module SqlSchema
    ' Charge le script du schéma dans une base vide
    Public Sub EnsureDatabase(dataFile As String, schemaFile As String)
        Using s As New SqlSession(dataFile)
            s.Raw("PRAGMA journal_mode=WAL")
            Using cm = New SqliteCommand("SELECT count(*) FROM sqlite_master WHERE type='table'", s.Conn)
                If CLng(cm.ExecuteScalar()) > 0 Then Return
            End Using
            For Each part In Regex.Split(IO.File.ReadAllText(schemaFile), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                If part.Trim() <> "" Then s.Execute(part, Nothing, Nothing)
            Next
        End Using
    End Sub
End Module
