Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Public Module PrintCaisseReport

    ' On déclare l'objet pour gérer l'impression
    Private WithEvents PD As New PrintDocument

    ''' <summary>
    ''' The module-level PD is reused across calls, so the paper size and margins set here stay on
    ''' it and are set again on every call.
    ''' </summary>
    Public Sub ImprimerCaisseReport()
        ' 1. Réglage du papier A4 (Largeur 8.27" x Hauteur 11.69")
        ' Unités : centièmes de pouce (100 = 1 pouce)
        PD.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
        ' Margins are in hundredths of an inch: 60 is 0.6 inch on each side, which places
        ' e.MarginBounds.Left and Top at 60 in PD_PrintPage.
        PD.DefaultPageSettings.Margins = New Margins(60, 60, 60, 60)

        ' 2. Afficher l'aperçu
        Using Preview As New PrintPreviewDialog
            Preview.Document = PD
            Preview.WindowState = FormWindowState.Maximized
            Preview.ShowDialog()
        End Using
    End Sub

    ' C'est ici que vous dessinez votre page A4
    Private Sub PD_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PD.PrintPage
        Dim g As Graphics = e.Graphics
        ' The font is created per page and released by Using; Brushes.Black is a shared system
        ' brush and is never disposed.
        Using F As New Font("Arial", 12, FontStyle.Bold)
            ' On dessine le texte de test aux coordonnées marginales
            g.DrawString("RAPPORT DE CAISSE", F, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
        End Using

        '' Page unique
        e.HasMorePages = False
    End Sub

End Module
