' Lets the user toggle preset groups of lab-test checkboxes and print a snapshot of the Pan2 panel
' on A5 paper. Printing runs in a fixed order. CaptureScreen renders Pan2 into the memoryImage
' bitmap, then the print button configures PrintDocument1 from PublicVar settings, and the
' PrintPage handler draws that bitmap. The bitmap is the only state these handlers share, and it
' is released when a new capture replaces it or the form closes.
Imports System.Drawing.Printing

Public Class FrmBilan
    ''' <summary>
    ''' Holds the latest capture of Pan2, and is Nothing until the first capture and after the form
    ''' closes.
    ''' </summary>
    Private memoryImage As Bitmap

    Private Sub CaptureScreen()
        Try
            ' A zero-sized panel cannot back a Bitmap, so the capture stops here and leaves any
            ' earlier bitmap as it was.
            If Pan2 Is Nothing OrElse Pan2.Width = 0 OrElse Pan2.Height = 0 Then
                MessageBox.Show("Erreur : le panel Pan2 est vide ou non visible.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            ' Disposing the old bitmap before replacing it frees its GDI memory at once instead of
            ' waiting for the garbage collector.
            If memoryImage IsNot Nothing Then
                memoryImage.Dispose()
                memoryImage = Nothing
            End If

            memoryImage = New Bitmap(Pan2.Width, Pan2.Height)
            ' The draw rectangle matches the bitmap's size, so the capture is a one-to-one copy of
            ' the panel's pixels.
            Pan2.DrawToBitmap(memoryImage, New Rectangle(0, 0, Pan2.Width, Pan2.Height))
            DessinerEnfants(Pan2, memoryImage)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la capture : " & ex.Message)
        End Try
    End Sub

    Private Sub CmdPrint_Click(sender As Object, e As EventArgs) Handles CmdPrint.Click
        Try
            CaptureScreen()

            ' CaptureScreen reports its own errors and does not rethrow them, so this field check
            ' decides whether printing goes ahead.
            If memoryImage Is Nothing Then
                MessageBox.Show("Aucune image capturée, impression annulée.")
                Return
            End If

            PrintDocument1.PrinterSettings.PrinterName = CStr(PublicVar.A5Printer)

            ' PaperSize dimensions are in hundredths of an inch, so 583 x 827 gives a 5.83 x 8.27
            ' inch sheet, which is A5.
            Dim customPaperSize As New Printing.PaperSize("A5", 583, 827)
            PrintDocument1.DefaultPageSettings.PaperSize = customPaperSize

            PrintDocument1.DefaultPageSettings.Margins = New Printing.Margins(CInt(PublicVar.A5MrgLeft), 0, 0, 0)

            ' HasMorePages is never set to true in PrintPage, so each call prints exactly one
            ' page.
            PrintDocument1.Print() ' Impression ici

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'impression : " & ex.Message)
        End Try
    End Sub


    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            If memoryImage Is Nothing Then
                e.Graphics.DrawString("Erreur : aucune image capturée.", Me.Font, Brushes.Black, 10, 10)
                Return
            End If

            ' Worked example: with A5MrgLeft = 254 and DpiX = 100, 254 / 100 / 2.54 = 1, so 100 *
            ' 1 places the image 100 units from the left.
            Dim leftMargin As Single = CSng(e.Graphics.DpiX * (PublicVar.A5MrgLeft / 100.0F / 2.54F)) ' conversion cm -> pouces -> pixels
            e.Graphics.DrawImage(memoryImage, leftMargin, 0)

        Catch ex As Exception
            ' Errors are written onto the page instead of a message box, so a failed draw still
            ' prints a sheet that shows the cause.
            e.Graphics.DrawString("Erreur d'impression : " & ex.Message, Me.Font, Brushes.Black, 10, 10)
        End Try

    End Sub

    Private Sub FrmBilan_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the bitmap together with the form, since no other handler disposes of it at
        ' close.
        If memoryImage IsNot Nothing Then
            memoryImage.Dispose()
            memoryImage = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Each preset button passes a fixed list of checkbox labels, so pressing the same button again
    ''' flips those boxes back.
    ''' </summary>
    Private Sub CmdB1_Click(sender As Object, e As EventArgs) Handles CmdB1.Click
        Dim bilan() As String = New String() {"FNS", "VS", "CRP", "Ferritinémie", "Coefficient SAT"}
        CocherCheckboxParTexte(Pan2, bilan)
    End Sub

    Private Sub CmdB2_Click(sender As Object, e As EventArgs) Handles CmdB2.Click
        Dim bilan() As String = New String() {"Glycémie", "Glycémie PP", "HBA1C"}
        CocherCheckboxParTexte(Pan2, bilan)
    End Sub

    Private Sub CmdB3_Click(sender As Object, e As EventArgs) Handles CmdB3.Click
        Dim bilan() As String = New String() {"Urée - Créatinime", "Ionogramme sanguine", "Acide urique"}
        CocherCheckboxParTexte(Pan2, bilan)
    End Sub

    Private Sub CmdB4_Click(sender As Object, e As EventArgs) Handles CmdB4.Click
        Dim bilan() As String = New String() {"Cholestérol total", "HDL", "LDL", "Triglycerides"}
        CocherCheckboxParTexte(Pan2, bilan)
    End Sub

    Private Sub CmdB5_Click(sender As Object, e As EventArgs) Handles CmdB5.Click
        Dim bilan() As String = New String() {"Transaminases", "Phosphatase alcaline", "Gamma GT", "Bilirubine T/D"}
        CocherCheckboxParTexte(Pan2, bilan)
    End Sub

    Private Sub CmdB6_Click(sender As Object, e As EventArgs)
        Dim bilan() As String = New String() {"Phosphore", "Calcium", "Vitamine D"}
        CocherCheckboxParTexte(Pan2, bilan)
    End Sub

    Private Sub CmdB7_Click(sender As Object, e As EventArgs) Handles CmdB7.Click
        Dim bilan() As String = New String() {"TP/TCK", "Fibrinogène"}
        CocherCheckboxParTexte(Pan2, bilan)
    End Sub

    Private Sub CmdB8_Click(sender As Object, e As EventArgs) Handles CmdB8.Click
        Dim bilan() As String = New String() {"TSH", "FT3", "FT4", "Anti TPO /TG", "BHCG", "FSH", "LH",
                                              "AMH", "E2", "Progestérone", "Prolactine", "Testostérone", "Alpha-fœtoprotéine"}
        CocherCheckboxParTexte(Pan2, bilan)
    End Sub

    Private Sub CmdB9_Click(sender As Object, e As EventArgs) Handles CmdB9.Click
        Dim bilan() As String = New String() {"HIV", "HBS", "HCV", "BW", "Toxoplasmose IgG", "Toxoplasmose IgM",
                                              "Rubéole IgG", "Rubéole IgM"}
        CocherCheckboxParTexte(Pan2, bilan)
    End Sub

    Private Sub CmdB10_Click(sender As Object, e As EventArgs) Handles CmdB10.Click
        Dim bilan() As String = New String() {"ECBU", "Chimie des urines", "Test reproductive Helicobacter pylori", "PSA", "Lipase", "Calprotéctine", "Groupe sanguin"}
        CocherCheckboxParTexte(Pan2, bilan)
    End Sub

    ''' <summary>
    ''' Walks only the direct children of Pan3, not nested containers, and flips each CheckBox whose
    ''' trimmed text matches one of the names, ignoring case. A box that is already checked becomes
    ''' unchecked. A name with no matching box is skipped silently, and Exit For stops after the
    ''' first match, so a name listed twice still flips its box only once.
    ''' </summary>
    Private Sub CocherCheckboxParTexte(parent As Control, textes As String())
        For Each ctrl As Control In Pan3.Controls
            If TypeOf ctrl Is CheckBox Then
                Dim cb As CheckBox = CType(ctrl, CheckBox)
                For Each texte As String In textes
                    If String.Equals(cb.Text.Trim(), texte.Trim(), StringComparison.OrdinalIgnoreCase) Then
                        If cb.Checked Then
                            cb.Checked = False
                        Else
                            cb.Checked = True
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

End Class
