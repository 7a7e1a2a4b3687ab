Imports System.Drawing.Printing

''' <summary>
''' Journal de caisse résumé d'un jour et d'un agent sur A4 (FrmCaisse.MenujournalR) :
''' lignes date, med, typess, trt, QteTrt, TotalVers, agent, regroupées par médecin.
''' </summary>
Public Class JournalReportPrinter
    ''' <summary>
    ''' Lignes is sorted once in the constructor. Index, MedCourant, SousTotal and Total carry the
    ''' current row, doctor group and running sums from one PrintPage call to the next, so a new
    ''' page picks up at the same row and inside the same group.
    ''' </summary>
    Private ReadOnly Lignes As DataRow()
    Private ReadOnly DateText, Agent, PrinterName As String
    Private Index As Integer
    Private MedCourant As String
    Private SousTotal, Total As Decimal

    ''' <summary>
    ''' Select with an empty filter returns every row, sorted by column 1 and then column 3. This
    ''' keeps each doctor's rows together, which the grouping in PD_PrintPage relies on. A table
    ''' with fewer than four columns throws here.
    ''' </summary>
    Public Sub New(data As DataTable, dateText As String, agent As String, printerName As String)
        ' Trié par médecin pour les sous-totaux
        Lignes = data.Select("", data.Columns(1).ColumnName & ", " & data.Columns(3).ColumnName)
        Me.DateText = dateText : Me.Agent = agent : Me.PrinterName = printerName
    End Sub

    Public Sub Print()
        ' Sous Mono, un nom d'imprimante inconnu lève NullReferenceException
        If Not IsPrinterInstalled(PrinterName) Then
            MsgBox("Aucune imprimante A4 sélectionnée !", MsgBoxStyle.Exclamation)
            Return
        End If
        Try
            ' Resetting these fields makes each call to Print start from the first row with zero
            ' totals, instead of continuing from a previous run.
            Index = 0 : MedCourant = Nothing : SousTotal = 0 : Total = 0
            Using PD As New PrintDocument
                PD.PrinterSettings.PrinterName = PrinterName
                PD.DocumentName = "Journal de caisse"
                ' PaperSize takes hundredths of an inch, so 827 by 1169 is 8.27 by 11.69 inches.
                PD.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
                AddHandler PD.PrintPage, AddressOf PD_PrintPage
                PD.Print()
            End Using
        Catch ex As Exception
            MsgBox("Erreur lors de l'impression :" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub PD_PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim G = e.Graphics
        Dim FontTitle As New Font("Arial", 14, FontStyle.Bold)
        Dim FontHeader As New Font("Arial", 10, FontStyle.Bold)
        Dim FontCell As New Font("Arial", 9)
        Dim FontTotal As New Font("Arial", 9, FontStyle.Bold)
        Dim FontFooter As New Font("Arial", 8, FontStyle.Italic)
        Dim Far As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim Center As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim ML As Single = 40
        Dim MR As Single = e.PageBounds.Width - 40
        Dim Y As Single = 40
        UnitesImpression(G)

        G.DrawString("JOURNAL DE CAISSE (RÉSUMÉ)", FontTitle, Brushes.Black, New RectangleF(ML, Y, MR - ML, 30), Center)
        Y += 40
        G.DrawString("Date : " & DateText, FontHeader, Brushes.Black, ML, Y)
        If Trim(Agent) <> "" Then G.DrawString("Agent : " & Agent, FontHeader, Brushes.Black, ML, Y + 18)
        Y += 45

        ' Colonnes : type, soin, quantité, montant
        Dim XType As Single = ML, XSoin As Single = ML + 110, XQte As Single = MR - 200, XMnt As Single = MR - 110
        G.DrawString("TYPE", FontHeader, Brushes.Black, XType, Y)
        G.DrawString("SOINS", FontHeader, Brushes.Black, XSoin, Y)
        G.DrawString("QTÉ", FontHeader, Brushes.Black, New RectangleF(XQte, Y, 70, 20), Far)
        G.DrawString("MONTANT", FontHeader, Brushes.Black, New RectangleF(XMnt, Y, 110, 20), Far)
        G.DrawLine(Pens.Black, ML, Y + 18, MR, Y + 18)
        Y += 24

        While Index < Lignes.Length
            ' Rows stop once Y passes 150 above the page bottom, which leaves room for the footer
            ' line at H - 40. Index is not advanced, so the next call redraws the title and
            ' headers and then prints this same row. MedCourant is kept, so the doctor header is
            ' not repeated on the new page unless the doctor changes.
            If Y > e.PageBounds.Height - 150 Then
                Pied(G, FontFooter, ML, MR, e.PageBounds.Height)
                e.HasMorePages = True
                Return
            End If
            Dim R = Lignes(Index)
            Dim Med = If(IsDBNull(R(1)), "Non Spécifié", R(1).ToString())
            ' When the doctor changes, the previous group's subtotal is drawn first. On the very
            ' first row MedCourant is Nothing, so no subtotal is drawn. For doctors A, A, B the
            ' output is: header A, two lines, subtotal A, then header B.
            If Med <> MedCourant Then
                If MedCourant IsNot Nothing Then Y = LigneSousTotal(G, FontTotal, Far, ML, MR, Y)
                G.DrawString("Médecin : " & Med, FontHeader, Brushes.Navy, ML, Y)
                G.DrawLine(Pens.Navy, ML, Y + 16, MR, Y + 16)
                Y += 22
                MedCourant = Med
            End If
            ' The amount comes from column 5 through ValDec, so text values with a comma or a
            ' point both parse. The same value is added to the group subtotal and to the grand
            ' total.
            Dim M = ValDec(R(5))
            G.DrawString(TypeAct(R(2).ToString()), FontCell, Brushes.Black, XType, Y)
            G.DrawString(R(3).ToString(), FontCell, Brushes.Black, New RectangleF(XSoin, Y, XQte - XSoin, 18))
            G.DrawString(R(4).ToString(), FontCell, Brushes.Black, New RectangleF(XQte, Y, 70, 18), Far)
            G.DrawString(Format(M, "#,##0"), FontCell, Brushes.Black, New RectangleF(XMnt, Y, 110, 18), Far)
            G.DrawLine(Pens.LightGray, ML, Y + 18, MR, Y + 18)
            SousTotal += M : Total += M
            Y += 22
            Index += 1
        End While

        ' This closes the last group. With no rows at all, MedCourant stays Nothing, so only the
        ' line and a grand total of 0 are printed.
        If MedCourant IsNot Nothing Then Y = LigneSousTotal(G, FontTotal, Far, ML, MR, Y)
        G.DrawLine(Pens.Black, ML, Y, MR, Y)
        Y += 12
        G.DrawString("TOTAL GÉNÉRAL :", New Font("Arial", 11, FontStyle.Bold), Brushes.Black, MR - 300, Y)
        G.DrawString(Format(Total, "#,##0"), New Font("Arial", 11, FontStyle.Bold), Brushes.Black, New RectangleF(MR - 140, Y, 140, 25), Far)
        Pied(G, FontFooter, ML, MR, e.PageBounds.Height)
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' The label and amount are read from the MedCourant and SousTotal fields. SousTotal is reset
    ''' so the next group starts at 0. The returned Y moves down past the 20-high band plus a
    ''' 10-unit gap.
    ''' </summary>
    Private Function LigneSousTotal(G As Graphics, F As Font, Far As StringFormat, ML As Single, MR As Single, Y As Single) As Single
        G.FillRectangle(Brushes.LightGray, ML, Y, MR - ML, 20)
        G.DrawString("Sous-total (" & MedCourant & ") :", F, Brushes.Black, ML + 5, Y + 2)
        G.DrawString(Format(SousTotal, "#,##0"), F, Brushes.Black, New RectangleF(MR - 140, Y + 2, 140, 18), Far)
        SousTotal = 0
        Return Y + 30
    End Function

    ''' <summary>
    ''' The footer is placed from the page height H, so it sits at the same spot on every page.
    ''' </summary>
    Private Sub Pied(G As Graphics, F As Font, ML As Single, MR As Single, H As Single)
        G.DrawLine(Pens.LightGray, ML, H - 40, MR, H - 40)
        G.DrawString("Imprimé par : " & PublicVar.UserName, F, Brushes.DimGray, ML, H - 35)
        G.DrawString("Date d'impression : " & Now.ToString("dd/MM/yyyy 'à' HH:mm:ss"), F, Brushes.DimGray, New RectangleF(ML, H - 35, MR - ML, 15), New StringFormat With {.Alignment = StringAlignment.Far})
    End Sub
End Class
