' Moteur de la doublure de SQL Server : réécriture des SELECT/INSERT/UPDATE/DELETE/CREATE et types des colonnes rendues.
Imports System.Text.RegularExpressions

Friend Module Rewrite
    Private Function Sub_(t As List(Of Tok), a As Integer, b As Integer) As List(Of Tok)
        Return t.GetRange(a, b - a)
    End Function

    ' SELECT de premier niveau : TOP -> LIMIT, PIVOT, UNION dans l'ordre des branches, noms et types des colonnes
    Public Function SelectSql(t0 As List(Of Tok), a0 As Integer, b0 As Integer, c As SqlText.Ctx, ByRef dedupe As Boolean) As String
        Dim t = Pivot(Sub_(t0, a0, b0)), a = 0, b = t.Count
        Dim s = If(t(a).Is_("WITH"), FindTop(t, a, b, "SELECT"), a)
        Dim p = s + 1, limit As String = Nothing, head = "SELECT "
        If t(p).Is_("DISTINCT") Then head &= "DISTINCT " : p += 1
        If t(p).Is_("TOP") Then
            If t(p + 1).K = TK.LP Then
                Dim j = Match(t, p + 1) : limit = Emit(t, p + 2, j, c) : p = j + 1
            Else
                limit = t(p + 1).T : p += 2
            End If
        End If
        Dim e = FindTop(t, p, b, "FROM", "WHERE", "GROUP", "HAVING", "ORDER", "UNION", "EXCEPT", "INTERSECT", "INTO")
        If e < 0 Then e = b
        Dim aliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase), items As New List(Of String)
        For Each it In SplitTop(t, p, e) : items.Add(Item(t, it(0), it(1), c, aliases)) : Next
        ' reste : UNION -> UNION ALL (dédoublonné ensuite), ORDER BY sur les alias
        Dim rest = Sub_(t, e, b), lastOrder = -1, i = 0
        While i < rest.Count
            If rest(i).K = TK.LP OrElse rest(i).Is_("CASE") Then i = Match(rest, i) + 1 : Continue While
            If rest(i).Is_("UNION") AndAlso Not (i + 1 < rest.Count AndAlso rest(i + 1).Is_("ALL")) Then
                rest.Insert(i + 1, New Tok(TK.Word, "ALL")) : dedupe = True
            End If
            If rest(i).Is_("ORDER") Then lastOrder = i
            i += 1
        End While
        If lastOrder >= 0 Then
            For x = lastOrder + 2 To rest.Count - 1
                Dim k = rest(x), al As String = Nothing
                If (k.K = TK.Word OrElse k.K = TK.QId) AndAlso aliases.TryGetValue(k.T, al) AndAlso Not (x + 1 < rest.Count AndAlso (rest(x + 1).K = TK.LP OrElse rest(x + 1).K = TK.Dot)) AndAlso rest(x - 1).K <> TK.Dot Then
                    rest(x) = New Tok(TK.QId, al)
                End If
            Next
        End If
        Return Emit(t, a, s, c) & " " & head & String.Join(", ", items) & " " & Emit(rest, 0, rest.Count, c) & If(limit Is Nothing, "", " LIMIT " & limit)
    End Function

    ' Élément de la liste du SELECT : alias explicite, nom T-SQL, indication de type après ChrW(1)
    Private Function Item(t As List(Of Tok), x As Integer, y As Integer, c As SqlText.Ctx, aliases As Dictionary(Of String, String)) As String
        Dim al As String = Nothing
        If y - x >= 3 AndAlso (t(x).K = TK.Word OrElse t(x).K = TK.QId OrElse t(x).K = TK.Str) AndAlso t(x + 1).T = "=" Then
            al = t(x).T : x += 2
        ElseIf y - x >= 3 AndAlso t(y - 2).Is_("AS") Then
            al = t(y - 1).T : y -= 2
        ElseIf y - x >= 2 AndAlso (t(y - 1).K = TK.QId OrElse t(y - 1).K = TK.Str OrElse (t(y - 1).K = TK.Word AndAlso Not t(y - 1).Is_("END"))) AndAlso
                (t(y - 2).K = TK.RP OrElse t(y - 2).K = TK.Word OrElse t(y - 2).K = TK.QId OrElse t(y - 2).K = TK.Str OrElse t(y - 2).K = TK.Num) AndAlso
                Not (t(y - 2).K = TK.Word AndAlso t(y - 2).Is_("CASE", "WHEN", "THEN", "ELSE", "AND", "OR", "NOT", "IS", "DISTINCT")) Then
            al = t(y - 1).T : y -= 1
        End If
        Dim sql = Emit(t, x, y, c)
        If t(y - 1).T = "*" Then Return sql
        Dim isCol = True
        For k = x To y - 1
            If Not (If((k - x) Mod 2 = 0, t(k).K = TK.Word OrElse t(k).K = TK.QId, t(k).K = TK.Dot)) Then isCol = False
        Next
        isCol = isCol AndAlso (y - x) Mod 2 = 1 AndAlso Not t(x).Is_("NULL")
        Dim nm = If(al, If(isCol, t(y - 1).T, ""))
        Dim h = If(isCol, "", Hint(t, x, y))
        Dim full = If(h = "", nm, nm & ChrW(1) & h)
        If nm <> "" Then aliases(nm) = full
        Return sql & " AS " & QI(full)
    End Function

    Private Function Hint(t As List(Of Tok), x As Integer, y As Integer) As String
        If y - x = 1 Then Return If(t(x).K = TK.Str, "S", If(t(x).K = TK.Num AndAlso t(x).T.Contains("."), "D", ""))
        If t(x).K = TK.LP AndAlso Match(t, x) = y - 1 Then Return Hint(t, x + 1, y - 1)
        If t(x).K <> TK.Word OrElse t(x + 1).K <> TK.LP Then Return ""
        Dim j = Match(t, x + 1)
        If Not (j = y - 1 OrElse (t(j + 1).Is_("OVER") AndAlso Match(t, j + 2) = y - 1)) Then Return ""
        Select Case t(x).U
            Case "CAST" : Return TypeHint(TypeText(t, FindTop(t, x + 2, j, "AS") + 1, j))
            Case "CONVERT" : Dim ps = SplitTop(t, x + 2, j) : Return TypeHint(TypeText(t, ps(0)(0), ps(0)(1)))
            Case "COUNT", "DATEDIFF", "DATEPART", "YEAR", "MONTH", "DAY", "LEN", "CHARINDEX" : Return "I"
            Case "ROW_NUMBER", "COUNT_BIG", "RANK", "DENSE_RANK" : Return "B"
            Case "GETDATE", "DATEADD" : Return "T"
            Case "ROUND", "ABS", "ISNULL", "COALESCE", "MIN", "MAX", "SUM", "AVG", "FLOOR", "CEILING"
                Dim ps = SplitTop(t, x + 2, j), h = If(t(x + 2).Is_("DISTINCT"), "", Hint(t, ps(0)(0), ps(0)(1)))
                Return If(h.StartsWith("D") AndAlso (t(x).U = "SUM" OrElse t(x).U = "AVG"), "D38" & If(h.Contains(","), h.Substring(h.IndexOf(","c)), ""), h)
            Case "FORMAT", "CONCAT", "LEFT", "RIGHT", "LTRIM", "RTRIM", "TRIM", "REPLACE", "UPPER", "LOWER", "QUOTENAME", "STRING_AGG", "SUBSTRING", "CHAR" : Return "S"
        End Select
        Return ""
    End Function

    Public Function TypeHint(ty As String) As String
        Dim m = Regex.Match(ty, "^(\w+)(?:\((\d+)(?:,(\d+))?\))?")
        Select Case m.Groups(1).Value
            Case "int", "smallint", "tinyint" : Return "I"
            Case "bigint" : Return "B"
            Case "bit" : Return "Y"
            Case "float", "real" : Return "F"
            Case "decimal", "numeric" : Return "D" & If(m.Groups(2).Success, m.Groups(2).Value, "18") & "," & If(m.Groups(3).Success, m.Groups(3).Value, "0")
            Case "money" : Return "D19,4"
            Case "date", "datetime", "smalldatetime", "datetime2" : Return "T"
        End Select
        ' Unlisted types such as varbinary or uniqueidentifier are hinted as strings, unlike SQL
        ' Server, where a CAST to them returns binary or GUID data.
        Return "S"
    End Function

    ' PIVOT (AGG(v) FOR col IN ([a],[b])) -> agrégats conditionnels groupés sur les autres colonnes de la source
    Private Function Pivot(t As List(Of Tok)) As List(Of Tok)
        Dim pv = FindTop(t, 0, t.Count, "PIVOT")
        If pv < 0 Then Return t
        Dim srcEnd = pv - 1
        If t(srcEnd).K = TK.Word AndAlso t(srcEnd - 1).Is_("AS") Then srcEnd -= 2 Else If t(srcEnd).K = TK.Word Then srcEnd -= 1
        Dim srcStart = srcEnd
        While Match(t, srcStart) <> srcEnd : srcStart -= 1 : End While
        Dim srcAlias = t(srcEnd + 1 + If(t(srcEnd + 1).Is_("AS"), 1, 0)).T
        Dim pe = Match(t, pv + 1), f = FindTop(t, pv + 2, pe, "FOR"), inAt = FindTop(t, f, pe, "IN")
        Dim agg = t(pv + 2).T, aggEnd = Match(t, pv + 3), valCol = TypeText(t, pv + 4, aggEnd), forCol = t(f + 1).T
        Dim vals = SplitTop(t, inAt + 2, Match(t, inAt + 1)).Select(Function(r) t(r(0)).T).ToList()
        ' colonnes de la source
        Dim sel = srcStart + 1, fe = FindTop(t, sel + 1, srcEnd, "FROM")
        Dim names = SplitTop(t, sel + 1, fe).Select(Function(r) t(r(1) - 1).T).ToList()
        Dim grp = names.Where(Function(n) Not n.Equals(forCol, StringComparison.OrdinalIgnoreCase) AndAlso Not n.Equals(valCol, StringComparison.OrdinalIgnoreCase)).ToList()
        Dim sb As New Text.StringBuilder("(SELECT " & String.Join(", ", grp.Select(AddressOf QI)))
        For Each v In vals
            sb.Append($", {agg}(CASE WHEN {QI(forCol)} = {Q(v)} THEN {QI(valCol)} END) AS {QI(v)}")
        Next
        Dim srcTxt = String.Join(" ", t.Skip(srcStart).Take(srcEnd - srcStart + 1).Select(AddressOf TokText))
        sb.Append(" FROM " & srcTxt & " AS " & QI(srcAlias) & " GROUP BY " & String.Join(", ", grp.Select(AddressOf QI)) & ")")
        Dim res = t.Take(srcStart).ToList()
        res.AddRange(Tokenize(sb.ToString()))
        res.AddRange(t.Skip(pe + 1))
        Return res
    End Function

    Private Function TokText(k As Tok) As String
        Select Case k.K
            Case TK.Str : Return Q(k.T)
            Case TK.QId : Return QI(k.T)
        End Select
        Return k.T
    End Function

    ' Nom de table (dbo. retiré) commençant en i ; i passe après
    Private Function TableName(t As List(Of Tok), ByRef i As Integer) As String
        Dim n = t(i).T : i += 1
        While i + 1 < t.Count AndAlso t(i).K = TK.Dot : n = t(i + 1).T : i += 2 : End While
        Return n
    End Function

    Public Function DmlSql(t As List(Of Tok), a As Integer, b As Integer, c As SqlText.Ctx, s As SqlSession, ByRef tbl As String) As String
        Dim i = a + 1
        Select Case t(a).U
            Case "TRUNCATE"
                ' TRUNCATE becomes a plain DELETE, which leaves the sqlite_sequence counter alone,
                ' so identities continue from the old value, unlike SQL Server, where TRUNCATE
                ' TABLE resets the identity to its seed.
                i += 1 : tbl = TableName(t, i) : Return "DELETE FROM " & QI(tbl)
            Case "DELETE"
                If t(i).Is_("FROM") Then i += 1
                tbl = TableName(t, i)
                Return "DELETE FROM " & QI(tbl) & " " & Emit(t, i, b, c)
            Case "INSERT"
                If t(i).Is_("INTO") Then i += 1
                tbl = TableName(t, i)
                Dim cols = ""
                If Not (t(i).K = TK.LP AndAlso Not t(i + 1).Is_("SELECT")) Then
                    Dim cl = s.Columns(tbl)
                    If cl.Count > 0 AndAlso cl(0).StartsWith("#") Then cols = "(" & String.Join(", ", cl.Skip(1).Select(AddressOf QI)) & ")"
                End If
                Return "INSERT INTO " & QI(tbl) & cols & " " & Emit(t, i, b, c)
        End Select
        ' UPDATE cible SET ... [FROM ...] [WHERE ...]
        Dim target = TableName(t, i)
        tbl = s.ViewBase(target)
        Dim fromAt = FindTop(t, i, b, "FROM"), whereAt = FindTop(t, i, b, "WHERE")
        Dim setEnd = If(fromAt >= 0, fromAt, If(whereAt >= 0, whereAt, b))
        Dim sets As New List(Of String), rhs As New List(Of String)
        For Each p In SplitTop(t, i + 1, setEnd)
            Dim eq = p(0)
            While t(eq).T <> "=" : eq += 1 : End While
            sets.Add(QI(t(eq - 1).T)) : rhs.Add(Emit(t, eq + 1, p(1), c))
        Next
        If fromAt < 0 Then
            Return "UPDATE " & QI(tbl) & If(tbl.Equals(target, StringComparison.OrdinalIgnoreCase), "", " AS " & QI(target)) & " SET " & String.Join(", ", sets.Select(Function(x, k) x & " = " & rhs(k))) & " " & If(whereAt >= 0, Emit(t, whereAt, b, c), "")
        End If
        ' forme T-SQL : la cible est relue par rowid dans une sous-requête qui porte les jointures
        Dim fe = If(whereAt >= 0, whereAt, b), inFrom = False
        For k = fromAt + 1 To fe - 1
            If (t(k).K = TK.Word OrElse t(k).K = TK.QId) AndAlso t(k).T.Equals(target, StringComparison.OrdinalIgnoreCase) AndAlso t(k + 1).K <> TK.Dot AndAlso t(k - 1).K <> TK.Dot Then
                inFrom = True
                If t(k - 1).Is_("AS") Then tbl = t(k - 2).T Else If t(k - 1).K = TK.Word AndAlso Not t(k - 1).Is_("FROM", "JOIN") Then tbl = t(k - 1).T
            End If
        Next
        Dim sq = "SELECT " & QI(target) & ".rowid AS __rid" & String.Concat(rhs.Select(Function(x, k) ", " & x & " AS __v" & k)) &
            " FROM " & If(inFrom, "", QI(target) & ", ") & Emit(t, fromAt + 1, fe, c) & " " & If(whereAt >= 0, Emit(t, whereAt, b, c), "")
        Return "UPDATE " & QI(tbl) & " SET " & String.Join(", ", sets.Select(Function(x, k) x & " = __u.__v" & k)) &
            " FROM (" & sq & ") AS __u WHERE " & QI(tbl) & ".rowid = __u.__rid"
    End Function
End Module

Friend Module Schema
    ' Type SQLite qui garde le type déclaré (lu ensuite par decltype)
    Public Function SqliteType(ty As String) As String
        Dim m = Regex.Match(ty.ToLowerInvariant(), "^(\w+)(?:\((\w+)(?:,(\d+))?\))?")
        Select Case m.Groups(1).Value
            ' smallint, tinyint and bigint all become INT, and Typer.Fix reports INT as int unless
            ' a value leaves the int range, so small bigint values come back as int, unlike SQL
            ' Server, which keeps the declared type.
            Case "int", "smallint", "tinyint", "bigint" : Return "INT"
            ' Typer.Fix does not recognise a BIT declared type, so without a hint a bit column
            ' comes back as int from its stored 0 and 1 values, unlike SQL Server, which returns
            ' bit.
            Case "bit" : Return "BIT"
            ' Precision is dropped and the REAL in the name gives SQLite REAL affinity, so values
            ' are stored as binary floating point rather than as exact decimals as in SQL Server;
            ' money has no scale in its text, so it gets scale 0 instead of 4.
            Case "decimal", "numeric", "money" : Return "REALDEC_" & If(m.Groups(3).Success, m.Groups(3).Value, "0")
            Case "float", "real" : Return "FLOAT"
            Case "date", "datetime", "smalldatetime", "datetime2" : Return "DATETIME"
        End Select
        Return m.Groups(1).Value.ToUpperInvariant() & " COLLATE TCI"
    End Function

    Public Function CreateSql(t As List(Of Tok), a As Integer, b As Integer, c As SqlText.Ctx) As String
        If t(a + 1).Is_("VIEW") Then
            Dim asAt = FindTop(t, a + 2, b, "AS")
            Return "CREATE VIEW " & QI(t(asAt - 1).T) & " AS " & Emit(t, asAt + 1, b, c)
        End If
        Dim i = a + 2, name = t(i).T
        While t(i).K <> TK.LP : name = t(i).T : i += 1 : End While
        Dim defs As New List(Of String)
        For Each p In SplitTop(t, i + 1, Match(t, i))
            Dim k = p(0) + 1, e = k + 1
            If e < p(1) AndAlso t(e).K = TK.LP Then e = Match(t, e) + 1
            Dim d = QI(t(p(0)).T) & " ", ty = TypeText(t, k, e)
            If FindTop(t, e, p(1), "IDENTITY") >= 0 Then
                ' IDENTITY seed and increment are not read, so numbering starts at 1 and steps by
                ' 1, unlike SQL Server, which honours IDENTITY(seed, increment).
                d &= "INTEGER PRIMARY KEY AUTOINCREMENT"
            Else
                d &= SqliteType(ty)
                ' UNIQUE, CHECK and REFERENCES clauses on a column are dropped, so SQLite does not
                ' enforce them, unlike SQL Server.
                If FindTop(t, e, p(1), "PRIMARY") >= 0 Then d &= " PRIMARY KEY"
                Dim nn = FindTop(t, e, p(1), "NOT")
                If nn >= 0 AndAlso t(nn + 1).Is_("NULL") Then d &= " NOT NULL"
                Dim df = FindTop(t, e, p(1), "DEFAULT")
                ' Only the one token after DEFAULT is copied, so a default in parentheses or a
                ' function call is not carried over as SQL Server would apply it.
                If df >= 0 Then d &= " DEFAULT " & Emit(t, df + 1, df + 2, c)
            End If
            defs.Add(d)
        Next
        Return "CREATE TABLE " & QI(name) & " (" & String.Join(", ", defs) & ")"
    End Function
End Module

Friend Module Typer
    Private Function Kind(h As String, ByRef prec As Byte, ByRef sc As Byte) As ColKind?
        If h = "" Then Return Nothing
        Select Case h(0)
            Case "I"c : Return ColKind.Int
            Case "B"c : Return ColKind.BigInt
            Case "Y"c : Return ColKind.Bit
            Case "F"c : Return ColKind.Float
            Case "T"c : Return ColKind.DateTime
            Case "S"c : Return ColKind.NVarChar
            Case "D"c
                If h.Length > 1 Then
                    Dim ps = h.Substring(1).Split(","c) : prec = CByte(ps(0)) : sc = CByte(ps(1))
                Else
                    prec = 0
                End If
                Return ColKind.Decimal
        End Select
        Return Nothing
    End Function

    ' Type rendu : indication de l'expression, sinon type déclaré (decltype), sinon valeurs
    Public Sub Fix(col As ColInfo, hint As String, decl As String, rows As List(Of Object()), x As Integer)
        Dim prec As Byte = 0, sc As Byte = 0
        Dim k = Kind(hint, prec, sc)
        If k Is Nothing Then
            If decl.StartsWith("REALDEC") Then
                k = ColKind.Decimal : prec = 18 : sc = CByte(decl.Substring(8))
            ElseIf decl = "INT" Then
                k = ColKind.Int
            ElseIf decl = "DATETIME" Then
                k = ColKind.DateTime
            ElseIf decl = "FLOAT" Then
                k = ColKind.Float
            ElseIf decl.Contains("CHAR") Then
                k = ColKind.NVarChar
            End If
        End If
        Dim vals = rows.Select(Function(r) r(x)).Where(Function(v) v IsNot Nothing).ToList()
        If k Is Nothing Then
            If vals.Count = 0 Then
                k = If(decl = "INTEGER", ColKind.Int, ColKind.NVarChar)
            ElseIf vals.All(Function(v) TypeOf v Is Long) Then
                k = ColKind.Int
            ElseIf vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then
                k = ColKind.Decimal
            ElseIf vals.All(Function(v) TypeOf v Is String AndAlso Regex.IsMatch(CStr(v), DateRx)) Then
                k = ColKind.DateTime
            ElseIf vals.All(Function(v) TypeOf v Is Byte()) Then
                k = ColKind.VarBinary
            Else
                k = ColKind.NVarChar
            End If
        End If
        If k = ColKind.Int AndAlso vals.Any(Function(v) TypeOf v Is Long AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue)) Then k = ColKind.BigInt
        If k = ColKind.Decimal AndAlso prec = 0 Then
            prec = 38
            sc = If(vals.All(Function(v) Math.Abs(Math.Round(CDbl(TFuncs.ToNum(v)), 6) * 100 - Math.Round(Math.Round(CDbl(TFuncs.ToNum(v)), 6) * 100)) < 0.000001), 2, 6)
        End If
        col.Kind = k.Value : col.Precision = If(k = ColKind.Decimal, prec, CByte(18)) : col.Scale = sc
        For Each r In rows
            Dim v = r(x)
            If v Is Nothing Then r(x) = DBNull.Value : Continue For
            Try
                Select Case k.Value
                    Case ColKind.Int : r(x) = CInt(CastTo(v, "int", Nothing))
                    Case ColKind.BigInt : r(x) = CLng(CastTo(v, "bigint", Nothing))
                    Case ColKind.Bit : r(x) = CLng(CastTo(v, "bit", Nothing)) <> 0
                    Case ColKind.Float : r(x) = CDbl(CastTo(v, "float", Nothing))
                    Case ColKind.Decimal : r(x) = Math.Round(CDec(CDbl(TFuncs.ToNum(v))), sc, MidpointRounding.AwayFromZero)
                    Case ColKind.DateTime : r(x) = TFuncs.ToDate(v).Value
                    Case ColKind.VarBinary : r(x) = v
                    Case Else : r(x) = ToStr(v)
                End Select
            Catch
                r(x) = DBNull.Value
            End Try
        Next
    End Sub
End Module
