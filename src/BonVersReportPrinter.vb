Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' Bon de versement d'un patient pour un jour, à partir des lignes de BonVers
''' (patient, trt, Total, vers, Reste) préparées par FrmCaisse.BonVersCmd : page A6 ou ticket.
''' </summary>
Public Class BonVersReportPrinter
    Private ReadOnly Data As DataTable
    Private ReadOnly DateText, NextRDV, LogoPath, PrinterName As String
    Private ReadOnly MrgLeft, MrgTop As Integer
    Private Ticket As Boolean
    Private Ligne As Integer ' prochaine ligne à imprimer (A6 sur plusieurs pages)

    Public Sub New(data As DataTable, dateText As String, nextAppointment As String, logoPath As String, printerName As String, marginLeft As Integer, marginTop As Integer)
        Me.Data = data : Me.DateText = dateText : NextRDV = nextAppointment
        Me.LogoPath = logoPath : Me.PrinterName = printerName
        MrgLeft = marginLeft : MrgTop = marginTop
    End Sub

    Public Sub PrintA6()
        Imprimer(False)
    End Sub

    Public Sub PrintTicket()
        Imprimer(True)
    End Sub

    Private Sub Imprimer(EnTicket As Boolean)
        Ticket = EnTicket : Ligne = 0
        Using PD As New PrintDocument
            ' Sous Mono, un nom d'imprimante inconnu lève NullReferenceException : l'appelant vérifie IsPrinterInstalled
            PD.PrinterSettings.PrinterName = PrinterName
            PD.DocumentName = "Bon de versement"
            ' A6 : 105 x 148 mm ; ticket : rouleau de 80 mm, hauteur selon le nombre de lignes
            PD.DefaultPageSettings.PaperSize = If(Ticket, New PaperSize("Ticket", 315, 330 + MrgTop + If(File.Exists(LogoPath), 65, 0) + Data.Rows.Count * 30), New PaperSize("A6", 413, 583))
            PD.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
            AddHandler PD.PrintPage, AddressOf PD_PrintPage
            PD.Print()
        End Using
    End Sub

    Private Sub PD_PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim G = e.Graphics
        Dim X As Single = 10 + MrgLeft
        Dim W As Single = e.PageBounds.Width - X - 10
        Dim Y As Single
        Dim T As Single = If(Ticket, 7.5F, 8.5F)
        Dim FontTitle As New Font("Arial", T + 3, FontStyle.Bold)
        Dim FontBold As New Font("Arial", T, FontStyle.Bold)
        Dim FontCell As New Font("Arial", T)
        Dim Far As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim Center As New StringFormat With {.Alignment = StringAlignment.Center}

        UnitesImpression(G)

        ' En-tête du cabinet : logo, nom et coordonnées centrés
        ' (Print.DessinerEnteteA5 tire sa hauteur de g.DpiY : 4,7 pouces sur une imprimante à 300 dpi)
        Y = 5 + MrgTop
        If File.Exists(LogoPath) Then
            Try
                ' Lu par un flux : sous Mono, Image.FromFile ne comprend pas le chemin "...\logo.png"
                Using S = File.OpenRead(LogoPath), Logo = Image.FromStream(S)
                    Dim LW As Single = 60 * Logo.Width / Logo.Height
                    G.DrawImage(Logo, X + (W - LW) / 2, Y, LW, 60)
                End Using
                Y += 65
            Catch ex As Exception
                ' Logo illisible : en-tête sans logo
            End Try
        End If
        G.DrawString(PublicVar.InfosDr, FontTitle, Brushes.Black, New RectangleF(X, Y, W, 40), Center)
        Y += Math.Min(40, G.MeasureString(PublicVar.InfosDr, FontTitle, CInt(W)).Height) + 2
        G.DrawString(PublicVar.InfosSuite, FontCell, Brushes.Black, New RectangleF(X, Y, W, 45), Center)
        Y += Math.Min(45, G.MeasureString(PublicVar.InfosSuite, FontCell, CInt(W)).Height) + 4
        G.DrawLine(Pens.Black, X, Y, X + W, Y)
        Y += 8

        If Ligne = 0 Then
            G.DrawString("BON DE VERSEMENT", FontTitle, Brushes.Black, New RectangleF(X, Y, W, 25), Center)
            Y += 25
            Dim D As Date
            G.DrawString("Date : " & If(Date.TryParse(DateText, D), D.ToString("dd/MM/yyyy"), DateText), FontBold, Brushes.Black, X, Y)
            Y += 16
            If Data.Rows.Count > 0 Then
                G.DrawString("Patient : " & Data.Rows(0)(0).ToString(), FontBold, Brushes.Black, New RectangleF(X, Y, W, 32))
                Y += G.MeasureString("Patient : " & Data.Rows(0)(0).ToString(), FontBold, CInt(W)).Height + 6
            End If
        End If

        ' Tableau : soin, coût, versé, reste
        Dim CW As Single = W * 0.2F
        Dim XS() As Single = {X, X + W - 3 * CW, X + W - 2 * CW, X + W - CW}
        Dim Titres() As String = {"Soin", "Coût", "Versé", "Reste"}
        For i = 0 To 3
            G.DrawString(Titres(i), FontBold, Brushes.Black, New RectangleF(XS(i), Y, If(i = 0, W - 3 * CW, CW), 16), If(i = 0, StringFormat.GenericDefault, Far))
        Next
        Y += 16
        G.DrawLine(Pens.Black, X, Y, X + W, Y)
        Y += 3

        Dim Debut = Ligne
        While Ligne < Data.Rows.Count
            ' Page A6 pleine : la suite sur une autre page
            If Not Ticket AndAlso Ligne > Debut AndAlso Y > e.PageBounds.Height - 90 Then
                e.HasMorePages = True
                Return
            End If
            Dim R = Data.Rows(Ligne)
            Dim H As Single = Math.Max(15, G.MeasureString(R(1).ToString(), FontCell, CInt(W - 3 * CW)).Height)
            G.DrawString(R(1).ToString(), FontCell, Brushes.Black, New RectangleF(XS(0), Y, W - 3 * CW, H))
            For i = 1 To 3
                G.DrawString(Format(ValDec(R(i + 1)), "#,##0"), FontCell, Brushes.Black, New RectangleF(XS(i), Y, CW, H), Far)
            Next
            Y += H + 2
            G.DrawLine(Pens.LightGray, X, Y - 1, X + W, Y - 1)
            Ligne += 1
        End While

        ' Total versé du jour et prochain rendez-vous
        Dim Total As Decimal = 0
        For Each R As DataRow In Data.Rows
            Total += ValDec(R(3))
        Next
        Y += 4
        G.DrawString("Total versé : " & Format(Total, "#,##0") & " DA", FontTitle, Brushes.Black, New RectangleF(X, Y, W, 22), Far)
        Y += 26
        If NextRDV <> "" Then G.DrawString(NextRDV, FontBold, Brushes.Black, New RectangleF(X, Y, W, 32))
        Y += 30
        G.DrawString("Imprimé le " & Now.ToString("dd/MM/yyyy 'à' HH:mm") & " par " & PublicVar.UserName, New Font("Arial", T - 1.5F, FontStyle.Italic), Brushes.DimGray, X, If(Ticket, Y, e.PageBounds.Height - 25))
        e.HasMorePages = False
    End Sub
End Class
