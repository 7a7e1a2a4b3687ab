' Prints two A4 documents from the form. The purchase-voucher page handler draws a header, an info
' box, a column table and a total box from `_dtBonA` and related fields. It resumes at the shared
' row index `_rowIdxBonA`, so each PrintPage call continues where the previous page stopped. The
' distribution path loads one voucher's lines into `_dtDistBenif` with a parameterised query and
' sums their totals. It then checks the configured printer, sets the paper and margins, and calls
' `Print`. Its BeginPrint handler resets the row and page counters before the first page.
Imports System.Globalization
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Partial Public Class FrmPharm
    Inherits System.Windows.Forms.Form

#Region "Var Impression Bon d'Achat"
#End Region

#Region "Impression Bon d'Achat"

    Private Sub PdBonAchat_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PdBonAchat.PrintPage
        UnitesImpression(e.Graphics) ' texte imprimé sous Mono
        ' Counts pages across the job; the footer prints this number.
        _pageNoBonA += 1
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit

        ' The fr-FR culture gives "N2" a comma decimal separator and a space-type group separator.
        ' For example, 1234.5 becomes "1 234,50", which matches the "0,00" fallbacks below.
        Dim culture As New CultureInfo("fr-FR")
        Dim m As Rectangle = e.MarginBounds
        ' `y` is the vertical cursor; each block draws at `y` and then moves it down.
        Dim mL As Single = m.Left, mW As Single = m.Width, y As Single = m.Top

        Dim cDark As Color = Color.FromArgb(31, 78, 121)
        Dim cMed As Color = Color.FromArgb(235, 241, 248)
        Dim cT As Color = Color.FromArgb(40, 40, 40)
        Dim cS As Color = Color.FromArgb(120, 120, 120)
        Dim cL As Color = Color.FromArgb(220, 224, 228)

        Using fTitle As New Font("Segoe UI", 20, FontStyle.Bold),
              fSub As New Font("Segoe UI", 10, FontStyle.Regular),
              fHead As New Font("Segoe UI", 9, FontStyle.Bold),
              fBody As New Font("Segoe UI", 9, FontStyle.Regular),
              fLabel As New Font("Segoe UI", 9, FontStyle.Bold),
              fVal As New Font("Segoe UI", 12, FontStyle.Bold),
              fSmall As New Font("Segoe UI", 8, FontStyle.Regular),
              bDark As New SolidBrush(cDark),
              bMed As New SolidBrush(cMed),
              bText As New SolidBrush(cT),
              bSub As New SolidBrush(cS),
              bWhite As New SolidBrush(Color.White),
              pLine As New Pen(cL, 1)

            ' With NoWrap plus EllipsisCharacter, text too long for its cell is cut off with "…"
            ' instead of overflowing into the next column.
            Dim sfL As New StringFormat() With {.Alignment = StringAlignment.Near, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
            Dim sfC As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
            Dim sfR As New StringFormat() With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}

            ' --- HEADER ---
            g.FillRectangle(bDark, mL, y, 8, 52)
            g.DrawString("Bon d'Achat", fTitle, bDark, mL + 18, y - 4)
            g.DrawString("N° " & _numBonA.ToString(), fSub, bSub, mL + 20, y + 30)
            ' 70 clears both the 52-high accent bar and the subtitle drawn at `y + 30`.
            y += 70
            g.DrawLine(pLine, mL, y, mL + mW, y)
            y += 10

            ' --- INFO BOX ---
            Dim lineH As Single = fBody.GetHeight(g) * 1.8F
            ' The box is two lines tall: supplier and date share the first line, and the
            ' BC/BL/Facture references fill the second.
            g.FillRectangle(bMed, mL, y, mW, lineH * 2)
            g.DrawString("Fournisseur : " & _fourniBonA, fLabel, bText,
                         New RectangleF(mL + 8, y, mW * 0.65F, lineH), sfL)
            g.DrawString("Date : " & _dateBonA, fLabel, bText,
                         New RectangleF(mL + mW * 0.65F, y, mW * 0.35F - 8, lineH), sfR)
            g.DrawString("BC : " & _bcBonA & "      BL : " & _blBonA & "      Facture : " & _factBonA, fBody, bText,
                         New RectangleF(mL + 8, y + lineH, mW - 16, lineH), sfL)
            y += lineH * 2 + 12

            ' --- TABLE COLUMNS ---
            Dim fCols() As Single = {11, 27, 8, 8, 9, 12, 12, 13}
            Dim hdrs() As String = {"Réf", "Désignation", "Stock", "Qté", "Nouv. Qté", "P.U.", "Prix M", "Total"}
            ' VB sizes this array to `fCols.Length + 1` entries because column `i` spans `xP(i)`
            ' to `xP(i+1)`. The percentages sum to 100, so `xP(8)` lands on the right margin. With
            ' `mW` = 700, `xP(1)` = mL + 77.
            Dim xP(fCols.Length) As Single
            xP(0) = mL
            For i As Integer = 0 To fCols.Length - 1
                xP(i + 1) = xP(i) + mW * fCols(i) / 100.0F
            Next

            Dim rH As Single = fBody.GetHeight(g) * 1.8F
            g.FillRectangle(bDark, mL, y, mW, rH)
            For i As Integer = 0 To hdrs.Length - 1
                ' The 6-point inset on each side explains the -12 on the width.
                Dim r As New RectangleF(xP(i) + 6, y, xP(i + 1) - xP(i) - 12, rH)
                ' Columns 5–7 (prices) are right-aligned, Désignation is left-aligned, and the
                ' rest are centred. The row loop uses the same rule so cells line up with their
                ' headers.
                Dim fmt As StringFormat = If(i >= 5, sfR, If(i = 1, sfL, sfC))
                g.DrawString(hdrs(i), fHead, bWhite, r, fmt)
            Next
            y += rH

            ' --- TABLE ROWS ---
            Dim bM As Single = m.Bottom - 40
            ' Starts from the row where the previous page stopped. Rows are drawn until the next
            ' one would cross `bM`, 40 units above the bottom margin, leaving room below the
            ' table.
            Do While _rowIdxBonA < _dtBonA.Rows.Count
                If y + rH > bM Then Exit Do
                Dim row As DataRow = _dtBonA.Rows(_rowIdxBonA)
                ' The stripe depends on the absolute row index, so alternation continues correctly
                ' across page breaks.
                If _rowIdxBonA Mod 2 = 1 Then g.FillRectangle(bMed, mL, y, mW, rH)
                Dim v(7) As String
                v(0) = row("ref").ToString()
                v(1) = row("art").ToString()
                ' A null quantity prints blank, while a null price or total (columns 5–7) prints
                ' "0,00".
                v(2) = If(CBool(Not IsDBNull(row("stock"))), (CDec(row("stock"))).ToString("0.##", culture), "")
                v(3) = If(CBool(Not IsDBNull(row("QteAchat"))), (CDec(row("QteAchat"))).ToString("0.##", culture), "")
                v(4) = If(CBool(Not IsDBNull(row("NewQte"))), (CDec(row("NewQte"))).ToString("0.##", culture), "")
                v(5) = If(CBool(Not IsDBNull(row("PuAchat"))), (CDec(row("PuAchat"))).ToString("N2", culture), "0,00")
                v(6) = If(CBool(Not IsDBNull(row("PrixM"))), (CDec(row("PrixM"))).ToString("N2", culture), "0,00")
                v(7) = If(CBool(Not IsDBNull(row("Total"))), (CDec(row("Total"))).ToString("N2", culture), "0,00")
                For i As Integer = 0 To 7
                    Dim r As New RectangleF(xP(i) + 6, y, xP(i + 1) - xP(i) - 12, rH)
                    Dim fmt As StringFormat = If(i >= 5, sfR, If(i = 1, sfL, sfC))
                    ' Only the Total column is bold.
                    Dim ft As Font = If(i = 7, fLabel, fBody)
                    g.DrawString(v(i), ft, bText, r, fmt)
                Next
                y += rH
                g.DrawLine(pLine, mL, y, mL + mW, y)
                _rowIdxBonA += 1
            Loop

            ' --- TOTAL BOX ---
            If _rowIdxBonA >= _dtBonA.Rows.Count Then
                Dim tH As Single = fVal.GetHeight(g) * 2.2F
                ' The box needs a 16 gap, its height, an 8 gap and a 16-high count line. If that
                ' does not fit, another page is requested; all rows are already consumed, so the
                ' next page draws only the header, the column titles and this box.
                If y + 16 + tH + 8 + 16 <= m.Bottom Then
                    y += 16
                    Dim tW As Single = mW * 0.42F
                    Dim tX As Single = mL + mW - tW
                    g.FillRectangle(bDark, tX, y, tW, tH)
                    g.DrawString("TOTAL", fVal, bWhite, New RectangleF(tX + 12, y, tW / 2, tH), sfL)
                    ' `_totalBonA` is a field set outside this handler, not summed from the rows
                    ' here.
                    g.DrawString(_totalBonA.ToString("N2", culture) & " DA", fVal, bWhite,
                                 New RectangleF(tX, y, tW - 12, tH), sfR)
                    y += tH + 8
                    g.DrawString(_dtBonA.Rows.Count.ToString() & " article(s)", fSmall, bSub,
                                 New RectangleF(mL, y, mW, 16), sfR)
                    e.HasMorePages = False
                Else
                    e.HasMorePages = True
                End If
            Else
                e.HasMorePages = True
            End If

            ' --- FOOTER ---
            Dim fY As Single = m.Bottom + 10
            ' The footer sits 10 below `m.Bottom`, inside the bottom margin, and is drawn on every
            ' page whether or not more pages follow.
            g.DrawLine(pLine, mL, fY, mL + mW, fY)
            ' The timestamp is taken per page, so pages of one job may show different minutes.
            g.DrawString("Imprimé le " & DateTime.Now.ToString("dd/MM/yyyy HH:mm"),
                         fSmall, bSub, New RectangleF(mL, fY + 2, mW / 2, 18), sfL)
            g.DrawString("Page " & _pageNoBonA.ToString(), fSmall, bSub,
                         New RectangleF(mL + mW / 2, fY + 2, mW / 2, 18), sfR)

        End Using
    End Sub

#End Region

#Region "Impression Bon Distribution Bénéficiaire"
    ''' <summary>
    ''' A separate PrintDocument with its own events, so its counters stay independent of the
    ''' purchase voucher.
    ''' </summary>
    Private WithEvents PdDistBenif As New PrintDocument


    Private Sub DistCmdPrint_Click(sender As Object, e As EventArgs) Handles DistCmdPrint.Click
        ' `Val` yields 0 for non-numeric text, so a bad entry queries voucher 0 and usually ends
        ' in the "no lines" message.
        ImprimerBonDistBenif(CInt(Val(TxtDist1.Text)))
    End Sub

    Private Sub ImprimerBonDistBenif(numBon As Integer)
        Try
            _numBonDistBenif = numBon

            ' The LEFT OUTER JOIN keeps distribution lines whose article no longer matches. For
            ' those lines, `ref`, `art`, `QteStock` and `PrixM` come back as DBNull. `Total` is
            ' computed in SQL and is null if `qte` or `pu` is null.
            Dim sql As String = "SELECT ArticlePH.ref, ArticlePH.art, " &
                                "       ArticlePH.Stock AS QteStock, " &
                                "       DistPH.qte AS QteLiv, " &
                                "       DistPH.pu AS PuDistBenif, " &
                                "       ArticlePH.pu AS PrixM, " &
                                "       (DistPH.qte * DistPH.pu) AS Total, " &
                                "       DistPH.num " &
                                "FROM DistPH LEFT OUTER JOIN ArticlePH ON DistPH.numartph = ArticlePH.num " &
                                "WHERE DistPH.bon = @bon " &
                                "ORDER BY DistPH.num"

            ' A new table replaces the previous voucher's data on each call.
            _dtDistBenif = New DataTable()
            Using cnx As New SqlClient.SqlConnection(CStr(PublicVar.DataSRC)),
                  da As New SqlClient.SqlDataAdapter(sql, cnx)
                da.SelectCommand.Parameters.Add("@bon", SqlDbType.Int).Value = numBon
                da.Fill(_dtDistBenif)
            End Using

            ' With no rows, nothing is sent to the printer.
            If _dtDistBenif.Rows.Count = 0 Then
                MessageBox.Show("Aucune ligne pour ce bon de distribution.", "Impression",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Reset before summing so repeated prints don't accumulate; null totals are skipped.
            _totalDistBenif = 0
            For Each r As DataRow In _dtDistBenif.Rows
                If Not IsDBNull(r("Total")) Then _totalDistBenif += CDec(r("Total"))
            Next

            PdDistBenif.PrinterSettings.PrinterName = CStr(PublicVar.A4Printer)
            ' `IsValid` is false when the name matches no installed printer.
            If Not PdDistBenif.PrinterSettings.IsValid Then
                MessageBox.Show("L'imprimante 'A4Printer' est introuvable ou indisponible.",
                                "Impression", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Sizes and margins are in hundredths of an inch: 827 × 1169 is 8.27 × 11.69 in (A4).
            ' The margins are half an inch, with 0.6 in at the bottom.
            PdDistBenif.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
            PdDistBenif.DefaultPageSettings.Landscape = False
            PdDistBenif.DefaultPageSettings.Margins = New Margins(50, 50, 50, 60)
            ' Printing events run during this call, so exceptions raised while producing pages
            ' reach the Catch below.
            PdDistBenif.Print()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erreur d'impression", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub PdDistBenif_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PdDistBenif.BeginPrint
        ' BeginPrint fires once per `Print` call before any page, so each job restarts at the
        ' first row and page 1.
        _rowIdxDistBenif = 0
        _pageNoDistBenif = 0
    End Sub

#End Region

End Class
