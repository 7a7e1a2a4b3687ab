Imports System.Drawing.Imaging

''' <summary>Lecture de la carte d'identité (FrmBio) : OCR Tesseract, extraction des champs, translittération.</summary>
Public Class BioTests

    <Fact>
    Public Sub CarteLueDansLesTroisCases()
        ' temp.jpg est lu dans le dossier courant, comme le programme le fait.
        Using Bmp As New Bitmap(1400, 420), G = Graphics.FromImage(Bmp), Police As New Font("DejaVu Sans", 36)
            G.Clear(Color.White)
            G.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Dim Droite As New StringFormat(StringFormatFlags.DirectionRightToLeft)
            G.DrawString("بطاقة التعريف الوطنية", Police, Brushes.Black, 1350, 20, Droite)
            G.DrawString("اللقب بن علي", Police, Brushes.Black, 1350, 120, Droite)
            G.DrawString("كريم", Police, Brushes.Black, 1350, 210, Droite)
            G.DrawString("تاريخ الميلاد 12/03/1990", Police, Brushes.Black, 1350, 300, Droite)
            Bmp.Save("temp.jpg", ImageFormat.Jpeg)
        End Using
        Dim F As New FrmBio()
        Try
            F.Show()
            F.Button1.PerformClick()
            Assert.Equal("بن علي كريم", F.TextBoxNom.Text)
            Assert.Equal("Ben Ali Krim", F.TextBoxNomFr.Text)
            Assert.Equal("12/03/1990", F.TextBoxDateNaissance.Text)
            F.Close()
        Finally
            ' Une image laissée dans le dossier des tests y fait créer une vignette par la boîte de
            ' choix de fichier de Mono, qui peut alors se bloquer en se fermant (tests suivants).
            File.Delete("temp.jpg")
        End Try
    End Sub

    <Fact>
    Public Sub TranslitterationOrthographeFrancaise()
        Assert.Equal("Abd El Kadr", TranslitArabeVersFrancais("عبد القادر"))
        Assert.Equal("Chrif Djmal", TranslitArabeVersFrancais(" شريف  جمال "))
    End Sub
End Class
