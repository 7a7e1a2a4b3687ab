Imports System.IO

' Lecture / écriture du fichier INI du poste, en code managé (pas de kernel32 sous Mono).
' Sections et clés sans distinction de casse; "" pour une clé absente.
Public Module INI
    Private ReadOnly TypesUser() As String = {"Administrateur", "Praticien", "Réception", "Comptable", "GRH", "Caissier",
        "Call Center", "Laboratoire", "MG", "Pharmacie", "Interventionnel", "PM Manager"}

    Private Function IsSection(line As String, section As String) As Boolean
        Dim t = line.Trim()
        Return t.StartsWith("[") AndAlso t.EndsWith("]") AndAlso
            String.Equals(t.Substring(1, t.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function IsKey(line As String, key As String) As Boolean
        Dim p = line.IndexOf("="c)
        Return p > 0 AndAlso String.Equals(line.Substring(0, p).Trim(), key, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function ReadINI(file As String, section As String, key As String) As String
        If String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file) Then Return ""
        Dim inSec = False
        For Each line In IO.File.ReadAllLines(file)
            If line.Trim().StartsWith("[") Then
                inSec = IsSection(line, section)
            ElseIf inSec AndAlso IsKey(line, key) Then
                Return line.Substring(line.IndexOf("="c) + 1).Trim()
            End If
        Next
        Return ""
    End Function

    ' Un Boolean arrive ici converti en "True"/"False", relu par CBool.
    Public Sub WriteINI(file As String, section As String, key As String, value As String)
        Dim lines As New List(Of String)
        If IO.File.Exists(file) Then lines.AddRange(IO.File.ReadAllLines(file))
        Dim sec = lines.FindIndex(Function(l) IsSection(l, section))
        If sec < 0 Then
            If lines.Count > 0 AndAlso lines(lines.Count - 1).Trim() <> "" Then lines.Add("")
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        Else
            ' Fin de la section: la prochaine section, ou la fin du fichier, sans les lignes vides
            Dim last = sec, i = sec + 1
            Do While i < lines.Count AndAlso Not lines(i).Trim().StartsWith("[")
                If IsKey(lines(i), key) Then
                    ' La clé garde son écriture d'origine
                    lines(i) = lines(i).Substring(0, lines(i).IndexOf("="c)).TrimEnd() & "=" & value
                    IO.File.WriteAllLines(file, lines)
                    Exit Sub
                End If
                If lines(i).Trim() <> "" Then last = i
                i += 1
            Loop
            lines.Insert(last + 1, key & "=" & value)
        End If
        IO.File.WriteAllLines(file, lines)
    End Sub

    ' Libellé du type d'utilisateur (Profils.type, 1 à 12)
    Public Function UserTypeName(code As Object) As String
        Dim n = CInt(Val(If(code, "").ToString()))
        If n < 1 OrElse n > TypesUser.Length Then Return ""
        Return TypesUser(n - 1)
    End Function
End Module
