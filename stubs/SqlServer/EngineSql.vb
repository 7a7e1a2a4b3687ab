' Moteur de la doublure de SQL Server : découpage du T-SQL et réécriture en SQL SQLite.
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Splits T-SQL text into tokens, then walks ranges of those tokens to write SQLite SQL. Match,
''' FindTop and SplitTop find the end of each bracketed or CASE group and the keywords or commas at
''' the outer level. Emit rewrites each piece and folds chains of + and / into t_add and t_div
''' calls. EmitCall maps special functions onto t_-prefixed helpers. A Ctx carries the bound
''' variables, the variable names used and the session values read through SysVal.
''' </summary>
Friend Enum TK : Word : QId : Str : Num : Var : Op : LP : RP : Comma : Semi : Dot : End Enum

Friend Class Tok
    Public K As TK, T As String
    Public Sub New(k As TK, t As String)
        Me.K = k : Me.T = t
    End Sub
    Public ReadOnly Property U As String
        Get
            Return If(K = TK.Word, T.ToUpperInvariant(), "")
        End Get
    End Property
    Public Function Is_(ParamArray w() As String) As Boolean
        Return K = TK.Word AndAlso Array.IndexOf(w, U) >= 0
    End Function
End Class

Friend Module SqlText
    Public Function Tokenize(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim j = s.IndexOf("*/", i + 2) : i = If(j < 0, n, j + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder : i += 1
                While i < n
                    If s(i) = "'"c Then
                        If i + 1 < n AndAlso s(i + 1) = "'"c Then sb.Append("'"c) : i += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                i += 1 : r.Add(New Tok(TK.Str, sb.ToString()))
            ElseIf c = "["c OrElse c = """"c Then
                Dim cl = If(c = "["c, "]"c, """"c), sb As New StringBuilder : i += 1
                While i < n
                    If s(i) = cl Then
                        If i + 1 < n AndAlso s(i + 1) = cl Then sb.Append(cl) : i += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                i += 1 : r.Add(New Tok(TK.QId, sb.ToString()))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim j = i
                While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                ' An exponent is taken only when a digit or minus follows the E. So 1E+5 splits
                ' into the tokens 1, E, + and 5 here, while SQL Server accepts the plus sign.
                If j < n AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(s(j + 1)) OrElse s(j + 1) = "-"c) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                End If
                r.Add(New Tok(TK.Num, s.Substring(i, j - i))) : i = j
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".IndexOf(s(j)) >= 0) : j += 1 : End While
                r.Add(New Tok(If(c = "@"c, TK.Var, TK.Word), s.Substring(i, j - i))) : i = j
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" Then
                    r.Add(New Tok(TK.Op, two)) : i += 2 : Continue While
                End If
                Select Case c
                    Case "("c : r.Add(New Tok(TK.LP, "("))
                    Case ")"c : r.Add(New Tok(TK.RP, ")"))
                    Case ","c : r.Add(New Tok(TK.Comma, ","))
                    Case ";"c : r.Add(New Tok(TK.Semi, ";"))
                    Case "."c : r.Add(New Tok(TK.Dot, "."))
                    Case Else : r.Add(New Tok(TK.Op, c.ToString()))
                End Select
                i += 1
            End If
        End While
        Return r
    End Function

    ' Fin de la parenthèse (ou du CASE) ouverte en i
    Public Function Match(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).K = TK.LP OrElse t(j).Is_("CASE") Then d += 1
            If t(j).K = TK.RP OrElse t(j).Is_("END") Then d -= 1 : If d = 0 Then Return j
        Next
        Return t.Count - 1
    End Function

    ' Positions des mots-clés de niveau 0 dans [a,b)
    Public Function FindTop(t As List(Of Tok), a As Integer, b As Integer, ParamArray w() As String) As Integer
        Dim i = a
        While i < b
            If t(i).K = TK.LP OrElse t(i).Is_("CASE") Then i = Match(t, i) + 1 : Continue While
            If t(i).Is_(w) AndAlso Not (i > 0 AndAlso t(i - 1).Is_("WITHIN")) Then Return i
            i += 1
        End While
        Return -1
    End Function

    Public Function SplitTop(t As List(Of Tok), a As Integer, b As Integer) As List(Of Integer())
        Dim r As New List(Of Integer()), s = a, i = a
        While i < b
            If t(i).K = TK.LP OrElse t(i).Is_("CASE") Then i = Match(t, i) + 1 : Continue While
            If t(i).K = TK.Comma Then r.Add({s, i}) : s = i + 1
            i += 1
        End While
        r.Add({s, b})
        Return r
    End Function

    Public Function Q(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function
    Public Function QI(s As String) As String
        Return """" & s.Replace("""", """""") & """"
    End Function

    Private ReadOnly Bound As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "WHEN", "THEN", "ELSE", "END", "AS", "ON", "JOIN", "INNER", "LEFT", "RIGHT",
        "OUTER", "CROSS", "FULL", "IS", "IN", "LIKE", "BETWEEN", "ORDER", "GROUP", "BY", "HAVING", "DESC", "ASC", "SET", "VALUES",
        "UNION", "ALL", "DISTINCT", "INTO", "UPDATE", "DELETE", "INSERT", "WITH", "EXISTS", "ESCAPE", "PARTITION", "LIMIT", "INTERSECT", "EXCEPT"}
    Private ReadOnly Hints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "NOLOCK", "UPDLOCK", "SERIALIZABLE", "ROWLOCK", "HOLDLOCK", "READPAST", "TABLOCK", "TABLOCKX", "XLOCK", "PAGLOCK", "READCOMMITTED", "NOWAIT"}
    ' Fonctions T-SQL fournies par le moteur (voir EngineFunctions.vb)
    Private ReadOnly Funcs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "ISNULL", "GETDATE", "FORMAT", "YEAR", "MONTH", "DAY", "LEN", "LEFT", "RIGHT", "CHARINDEX", "CONCAT", "QUOTENAME", "UPPER", "LOWER",
        "SUBSTRING"}
    Public Const DateRx As String = "^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}\.\d{3}$"

    ' Contexte d'émission (variables liées, valeurs de session)
    Public Class Ctx
        Public Vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public Used As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Public SysVal As Func(Of String, Object)
        Public AccVar As String  ' SELECT @v = ... ligne par ligne
    End Class

    ' Émet les jetons [a,b) en SQL SQLite
    Public Function Emit(t As List(Of Tok), a As Integer, b As Integer, c As Ctx) As String
        Dim pcs As New List(Of KeyValuePair(Of Char, String)) ' T terme, O opérateur, P +, M -, B limite
        Dim lastOperand = False
        Dim i = a
        While i < b
            Dim k = t(i), txt As String = Nothing, kind = "T"c
            If k.K = TK.LP Then
                ' TOP becomes LIMIT only when a number follows it directly, and only inside a
                ' parenthesised SELECT. SQL Server also accepts TOP (expression) and TOP at
                ' statement level, which this code emits as written.
                Dim j = Match(t, i), tp = If(t(i + 1).Is_("SELECT"), If(t(i + 2).Is_("TOP"), i + 2, If(t(i + 2).Is_("DISTINCT") AndAlso t(i + 3).Is_("TOP"), i + 3, -1)), -1)
                If tp > 0 AndAlso t(tp + 1).K = TK.Num Then ' sous-requête SELECT TOP n
                    Dim sq = t.GetRange(i + 1, j - i - 1) : sq.RemoveRange(tp - i - 1, 2)
                    txt = "(" & Emit(sq, 0, sq.Count, c) & " LIMIT " & t(tp + 1).T & ")"
                Else
                    txt = "(" & Emit(t, i + 1, j, c) & ")"
                End If
                i = j + 1
            ElseIf k.Is_("CASE") Then
                Dim j = Match(t, i)
                txt = "CASE " & Emit(t, i + 1, j, c) & " END" : i = j + 1
            ElseIf k.K = TK.Word AndAlso i + 1 < b AndAlso t(i + 1).K = TK.LP AndAlso (Not Bound.Contains(k.T) OrElse k.Is_("LEFT", "RIGHT")) AndAlso Not k.Is_("OVER") Then
                Dim j = Match(t, i + 1)
                txt = EmitCall(t, i, j, c) : i = j + 1
                ' STRING_AGG(...) WITHIN GROUP (ORDER BY ...)
                If i + 2 < b AndAlso t(i).Is_("WITHIN") AndAlso t(i + 2).K = TK.LP Then
                    Dim j2 = Match(t, i + 2)
                    txt = txt.Substring(0, txt.Length - 1) & " " & Emit(t, i + 3, j2, c) & ")" : i = j2 + 1
                End If
            ElseIf k.K = TK.Word AndAlso k.U = "WITH" AndAlso i + 1 < b AndAlso t(i + 1).K = TK.LP AndAlso i + 2 < b AndAlso Hints.Contains(t(i + 2).T) Then
                ' Table hints such as WITH (NOLOCK) are dropped entirely, so none of the locking
                ' behaviour that SQL Server gives them applies here.
                i = Match(t, i + 1) + 1 : Continue While
            ElseIf (k.K = TK.Word OrElse k.K = TK.QId) AndAlso (k.K = TK.QId OrElse Not Bound.Contains(k.T)) Then
                Dim parts As New List(Of String)
                parts.Add(Ident(k)) : i += 1
                While i + 1 < b AndAlso t(i).K = TK.Dot AndAlso (t(i + 1).K = TK.Word OrElse t(i + 1).K = TK.QId OrElse t(i + 1).T = "*")
                    parts.Add(If(t(i + 1).T = "*", "*", Ident(t(i + 1)))) : i += 2
                End While
                If parts.Count > 1 AndAlso parts(0).Equals("dbo", StringComparison.OrdinalIgnoreCase) Then parts.RemoveAt(0)
                txt = String.Join(".", parts)
                If k.U = "OVER" Then kind = "O"c
            ElseIf k.K = TK.Word Then
                txt = k.T : kind = "B"c : i += 1
            ElseIf k.K = TK.Str Then
                txt = Q(NormDateLit(k.T)) & Ci(t, i, a) : i += 1
            ElseIf k.K = TK.Num Then
                txt = k.T : i += 1
            ElseIf k.K = TK.Var Then
                txt = EmitVar(k.T, c) & Ci(t, i, a) : i += 1
            ElseIf k.K = TK.Op AndAlso (k.T = "+" OrElse k.T = "-") Then
                kind = If(lastOperand, If(k.T = "+", "P"c, "M"c), "O"c) : txt = k.T : i += 1
            ElseIf k.K = TK.Op AndAlso (k.T = "*" OrElse k.T = "/" OrElse k.T = "%") Then
                kind = "O"c : txt = k.T : i += 1
            Else
                txt = k.T : kind = "B"c : i += 1
            End If
            lastOperand = (kind = "T"c)
            pcs.Add(New KeyValuePair(Of Char, String)(kind, txt))
        End While
        ' Chaînes additives : a + b -> t_add(a, b) (concaténation ou addition selon les valeurs), a / b -> t_div(a, b)
        Dim sb As New StringBuilder, chain As New List(Of KeyValuePair(Of Char, String))
        Dim flush = Sub()
                        If chain.Count = 0 Then Return
                        Dim acc As String = Nothing, cur As New List(Of KeyValuePair(Of Char, String)), op = " "c
                        Dim fold = Sub()
                                       Dim term = "", i2 = 0
                                       While i2 < cur.Count
                                           If cur(i2).Key = "O"c AndAlso cur(i2).Value = "/" AndAlso term <> "" AndAlso i2 + 1 < cur.Count Then
                                               Dim j = i2 + 1, d = ""
                                               While j < cur.Count - 1 AndAlso cur(j).Key = "O"c : d &= cur(j).Value : j += 1 : End While
                                               d &= cur(j).Value : j += 1
                                               If j + 1 < cur.Count AndAlso cur(j).Value.Equals("OVER", StringComparison.OrdinalIgnoreCase) Then d &= " OVER " & cur(j + 1).Value : j += 2
                                               term = "t_div(" & term & ", " & d & ")" : i2 = j
                                           Else
                                               term &= If(term = "", "", " ") & cur(i2).Value : i2 += 1
                                           End If
                                       End While
                                       acc = If(acc Is Nothing, term, If(op = "P"c, "t_add(" & acc & ", " & term & ")", "(" & acc & " - " & term & ")"))
                                       cur.Clear()
                                   End Sub
                        For Each p In chain
                            If p.Key = "P"c OrElse p.Key = "M"c Then fold() : op = p.Key Else cur.Add(p)
                        Next
                        fold()
                        sb.Append(acc).Append(" "c)
                        chain.Clear()
                    End Sub
        For Each p In pcs
            If p.Key = "B"c Then flush() : sb.Append(p.Value).Append(" "c) Else chain.Add(p)
        Next
        flush()
        Return sb.ToString().TrimEnd()
    End Function

    Private Function Ident(k As Tok) As String
        Return If(k.K = TK.QId, QI(k.T), k.T)
    End Function

    ' Texte ou variable comparé : sans casse ni espaces de fin, comme la collation par défaut de SQL Server
    ' (une colonne texte a déjà TCI, une expression comme REPLACE(...) non)
    Private Function Ci(t As List(Of Tok), i As Integer, a As Integer) As String
        Return If(i > a AndAlso t(i - 1).K = TK.Op AndAlso {"=", "<>", "!=", "<", ">", "<=", ">="}.Contains(t(i - 1).T), " COLLATE TCI", "")
    End Function

    Private Function EmitVar(name As String, c As Ctx) As String
        If name.StartsWith("@@") Then
            Dim v = c.SysVal(name.Substring(2).ToUpperInvariant())
            Return If(v Is Nothing, "NULL", CStr(v))
        End If
        If c.AccVar IsNot Nothing AndAlso name.Equals(c.AccVar, StringComparison.OrdinalIgnoreCase) Then Return "t_getacc()"
        Dim p = "@" & name.Substring(1).ToLowerInvariant()
        c.Used.Add(p)
        Return p
    End Function

    ' Appel de fonction : name ( ... ) avec les formes spéciales CAST, CONVERT, DATEADD...
    Private Function EmitCall(t As List(Of Tok), i As Integer, j As Integer, c As Ctx) As String
        Dim f = t(i).U, a = i + 2
        Select Case f
            Case "CAST"
                Dim p = FindTop(t, a, j, "AS")
                Return "t_cast(" & Emit(t, a, p, c) & ", " & Q(TypeText(t, p + 1, j)) & ", NULL)"
            Case "CONVERT", "TRY_CONVERT"
                Dim ps = SplitTop(t, a, j)
                Return "t_cast(" & Emit(t, ps(1)(0), ps(1)(1), c) & ", " & Q(TypeText(t, ps(0)(0), ps(0)(1))) & ", " &
                    If(ps.Count > 2, Emit(t, ps(2)(0), ps(2)(1), c), "NULL") & ")"
            Case "DATEADD", "DATEDIFF", "DATEPART"
                Dim ps = SplitTop(t, a, j)
                Return "t_" & f.ToLowerInvariant() & "(" & Q(t(a).T.ToLowerInvariant()) &
                    String.Concat(ps.Skip(1).Select(Function(p) ", " & Emit(t, p(0), p(1), c))) & ")"
            Case "SCOPE_IDENTITY", "ERROR_MESSAGE", "ERROR_NUMBER"
                Dim v = c.SysVal(If(f = "SCOPE_IDENTITY", "IDENTITY", f))
                Return If(v Is Nothing, "NULL", CStr(v))
            Case "STRING_AGG" : Return "string_agg(" & Emit(t, a, j, c) & ")"
            Case "COUNT_BIG" : Return "count(" & Emit(t, a, j, c) & ")"
            Case "IIF" : Return "iif(" & Emit(t, a, j, c) & ")"
            Case "CONCAT" ' un CAST en décimal garde ses décimales dans le texte
                Return "t_concat(" & String.Join(", ", SplitTop(t, a, j).Select(Function(p)
                    Dim s = Emit(t, p(0), p(1), c)
                    If t(p(0)).U = "CAST" AndAlso Match(t, p(0) + 1) = p(1) - 1 AndAlso Regex.IsMatch(s, "'(decimal|numeric)[^']*', NULL\)$") Then s = s.Substring(0, s.Length - 5) & "'T')"
                    Return s
                End Function)) & ")"
        End Select
        Dim nm = If(Funcs.Contains(f), "t_" & f.ToLowerInvariant(), Ident(t(i)))
        Return nm & "(" & Emit(t, a, j, c) & ")"
    End Function

    Public Function TypeText(t As List(Of Tok), a As Integer, b As Integer) As String
        Return String.Concat(t.Skip(a).Take(b - a).Select(Function(x) x.T)).ToLowerInvariant()
    End Function

    ' Les dates écrites en texte ('yyyy-MM-dd', avec ou sans heure) sont ramenées au format stocké
    Public Function NormDateLit(s As String) As String
        If s.Length < 8 OrElse s.Length > 30 OrElse Not Char.IsDigit(s(0)) Then Return s
        Dim m = Regex.Match(s, "^\s*(\d{4})-(\d{1,2})-(\d{1,2})(?:[ T](\d{1,2}):(\d{2})(?::(\d{2})(?:\.(\d{1,7}))?)?)?\s*$")
        If Not m.Success Then Return s
        Try
            Dim d As New DateTime(CInt(m.Groups(1).Value), CInt(m.Groups(2).Value), CInt(m.Groups(3).Value))
            If m.Groups(4).Success Then d = d.Add(New TimeSpan(CInt(m.Groups(4).Value), CInt(m.Groups(5).Value), If(m.Groups(6).Success, CInt(m.Groups(6).Value), 0)))
            If m.Groups(7).Success Then d = d.AddMilliseconds(CInt(m.Groups(7).Value.PadRight(3, "0"c).Substring(0, 3)))
            Return FmtDate(d)
        Catch
            Return s
        End Try
    End Function

    Public Function FmtDate(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
