' Runs Tesseract's Arabic model on an image file, then scans the recognized text line by line for
' a surname, the line following it as given name, and a birth date, and shows them in the form's
' text boxes. The button handler keeps the engine, image and page open in nested Using blocks
' while the text is parsed.
Imports Tesseract

Public Class FrmBio

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim imagePath As String = "temp.jpg"
        Using engine As New TesseractEngine("tessdata", "ara", EngineMode.Default)

        Using img As Pix = Pix.LoadFromFile(imagePath)
            Using page As Page = engine.Process(img)
                Dim texteOCR As String = page.GetText()
                ExtraireInfos(texteOCR)
            End Using
        End Using
        End Using
    End Sub

    Private Sub ExtraireInfos(texteOCR As String)
        ' Splitting on both CRLF and LF handles either line ending, and dropping empty entries
        ' means the line after the surname label is the next non-blank one.
        Dim lignes As String() = texteOCR.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)

        Dim nom As String = ""
        Dim prenom As String = ""
        Dim dateNaissance As String = ""

        Dim nomTrouve As Boolean = False

        For i As Integer = 0 To lignes.Length - 1
            Dim ligne As String = lignes(i).Trim()

            ' Keeps only Arabic letters in the ء–ي range, digits, slash, hyphen, dot, whitespace and
            ' colon, and every later test runs on this cleaned line.
            Dim nettoyee As String = System.Text.RegularExpressions.Regex.Replace(ligne, "[^ء-ي0-9/\-\.\s:]", "")
            nettoyee = nettoyee.Trim()

            ' Lines containing either of these words are skipped entirely, so they can never be
            ' taken as the given name.
            If nettoyee <> "" AndAlso Not nettoyee.Contains("رقم") AndAlso Not nettoyee.Contains("تعريف") Then
                If nettoyee.Contains("اللقب") Then
                    nom = nettoyee.Replace("اللقب", "").Trim()
                    nomTrouve = True
                ElseIf nomTrouve AndAlso prenom = "" Then
                    prenom = nettoyee
                End If

                If nettoyee.Contains("تاريخ الميلاد") Then
                    Dim match As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(nettoyee, "تاريخ الميلاد[:\s]*([\d\.\/\- ]+)")
                    If match.Success Then
                        dateNaissance = match.Groups(1).Value.Trim()
                        ' Runs of separators collapse to one slash, so a captured "12 .05- 1990"
                        ' becomes "12/05/1990".
                        dateNaissance = System.Text.RegularExpressions.Regex.Replace(dateNaissance, "[\.\-/\s]+", "/")
                    End If
                End If
            End If
        Next

        ' Trim drops the joining space when either part is empty.
        Dim nomComplet As String = (nom & " " & prenom).Trim()

        nomComplet = RepBio(nomComplet, "الإس:", "")
        TextBoxNom.Text = nomComplet
        TextBoxNomFr.Text = TranslitArabeVersFrancais(nomComplet)
        TextBoxDateNaissance.Text = dateNaissance
    End Sub


    Private Sub FrmBio_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
