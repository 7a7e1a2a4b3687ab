' Prints a distribution voucher, one page per PrintPage call. Each page gets a title band with the
' voucher number, a seven-column table of rows from _dtDistBenif, and a footer with the print time
' and page number. Once every row is printed, a total box and an article count follow. Progress
' across pages lives in fields: _pageNoDistBenif counts pages and _rowIdxDistBenif points at the
' next row to draw. This method never sets either back to a start value, so a new print job begins
' wherever they were last left. HasMorePages stays True until both the rows and the total have
' fit.
#Region "Imports"
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Globalization
#End Region

Partial Public Class FrmPharm
    Inherits Form

    Private Sub PdDistBenif_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PdDistBenif.PrintPage
        UnitesImpression(e.Graphics) ' texte imprimé sous Mono

        ' The counter goes up before anything is drawn, so a counter starting at zero labels the
        ' first page 1.
        _pageNoDistBenif += 1

        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.TextRenderingHint = TextRenderingHint.ClearTypeGridFit

        ' The French culture gives a comma decimal and grouped thousands, so 1234.5 with N2 prints
        ' as 1 234,50.
        Dim ci As New CultureInfo("fr-FR")
        ' All layout is relative to MarginBounds, and y is the running vertical cursor that each
        ' block moves down.
        Dim b As Rectangle = e.MarginBounds
        Dim marginLeft As Single = b.Left
        Dim contentWidth As Single = b.Width
        Dim y As Single = b.Top

        '── Palette ─────────────────────────────────────────────────────────
        Dim cHeader As Color = Color.FromArgb(31, 78, 121)
        Dim cHeaderAlt As Color = Color.FromArgb(235, 241, 248)
        Dim cBody As Color = Color.FromArgb(40, 40, 40)
        Dim cMuted As Color = Color.FromArgb(120, 120, 120)
        Dim cBorder As Color = Color.FromArgb(220, 224, 228)

        Using fTitle As New Font("Segoe UI", 20, FontStyle.Bold),
          fNum As New Font("Segoe UI", 10, FontStyle.Regular),
          fTh As New Font("Segoe UI", 9, FontStyle.Bold),
          fTd As New Font("Segoe UI", 9, FontStyle.Regular),
          fTdB As New Font("Segoe UI", 9, FontStyle.Bold),
          fTotal As New Font("Segoe UI", 12, FontStyle.Bold),
          fFoot As New Font("Segoe UI", 8, FontStyle.Regular)

            Using bHeader As New SolidBrush(cHeader),
            bHeaderAlt As New SolidBrush(cHeaderAlt),
            bBody As New SolidBrush(cBody),
            bMuted As New SolidBrush(cMuted),
            bWhite As New SolidBrush(Color.White),
            pLine As New Pen(cBorder, 1)

                ' The three formats are all vertically centred and single-line with an ellipsis,
                ' so a long text is cut inside its cell instead of wrapping into the next row.
                Dim sLeft As New StringFormat With {
                .Alignment = StringAlignment.Near,
                .LineAlignment = StringAlignment.Center,
                .Trimming = StringTrimming.EllipsisCharacter,
                .FormatFlags = StringFormatFlags.NoWrap}
                Dim sCenter As New StringFormat With {
                .Alignment = StringAlignment.Center,
                .LineAlignment = StringAlignment.Center,
                .Trimming = StringTrimming.EllipsisCharacter,
                .FormatFlags = StringFormatFlags.NoWrap}
                Dim sRight As New StringFormat With {
                .Alignment = StringAlignment.Far,
                .LineAlignment = StringAlignment.Center,
                .Trimming = StringTrimming.EllipsisCharacter,
                .FormatFlags = StringFormatFlags.NoWrap}

                '╔══════════════════════════════════════════════════════════════╗
                '║  BANDEAU TITRE                               ║
                '╚══════════════════════════════════════════════════════════════╝

                g.FillRectangle(bHeader, marginLeft, y, 8, 52)

                ' The title starts 4 units above y so its large font lines up with the 52-unit
                ' accent bar drawn at y.
                g.DrawString("Bon de Distribution", fTitle, bHeader, marginLeft + 18, y - 4)
                g.DrawString("N° " & _numBonDistBenif.ToString(), fNum, bMuted, marginLeft + 20, y + 30)

                y += 70

                '╔══════════════════════════════════════════════════════════════╗
                '║  TABLEAU                                                     ║
                '╚══════════════════════════════════════════════════════════════╝

                g.DrawLine(pLine, marginLeft, y, marginLeft + contentWidth, y)
                y += 14

                ' The percentages add up to 100, so the last column edge lands exactly on the
                ' right margin.
                Dim colPct() As Single = {12, 30, 9, 10, 13, 13, 13}
                Dim colHdr() As String = {"Réf", "Désignation", "Stock", "Qté Liv.", "P.U.", "Prix M", "Total"}

                ' VB sizes the array to Length + 1 entries, giving each left edge plus the final
                ' right edge. For a width of 600, the offsets from the margin are 0, 72, 252, 306,
                ' 366, 444, 522 and 600.
                Dim colX(colPct.Length) As Single
                colX(0) = marginLeft
                For ci2 As Integer = 0 To colPct.Length - 1
                    colX(ci2 + 1) = colX(ci2) + contentWidth * colPct(ci2) / 100
                Next

                ' This height is reused for the header and for every data row.
                Dim headerH As Single = fTd.GetHeight(g) * 1.8
                g.FillRectangle(bHeader, marginLeft, y, contentWidth, headerH)
                For ci2 As Integer = 0 To colHdr.Length - 1
                    ' Each cell is inset 6 units on both sides.
                    Dim r As New RectangleF(colX(ci2) + 6, y, colX(ci2 + 1) - colX(ci2) - 12, headerH)
                    ' The price and total columns (index 4 and up) are right-aligned, the
                    ' designation is left-aligned, and the rest are centred. The same rule is used
                    ' for the data rows.
                    Dim f As StringFormat = If(ci2 >= 4, sRight, If(ci2 = 1, sLeft, sCenter))
                    g.DrawString(colHdr(ci2), fTh, bWhite, r, f)
                Next
                y += headerH

                ' The row loop keeps 40 units free above the bottom margin.
                Dim footerBoundary As Single = b.Bottom - 40

                ' Drawing resumes at the saved row index, and rows that do not fit are left for
                ' the next page.
                While _rowIdxDistBenif < _dtDistBenif.Rows.Count
                    ' Space is checked before a row is drawn, so a row is never split across two
                    ' pages.
                    If y + headerH > footerBoundary Then Exit While

                    Dim rowDT As DataRow = _dtDistBenif.Rows(_rowIdxDistBenif)

                    ' Shading follows the overall row index, so the striping continues correctly
                    ' across pages.
                    If _rowIdxDistBenif Mod 2 = 1 Then
                        g.FillRectangle(bHeaderAlt, marginLeft, y, contentWidth, headerH)
                    End If

                    Dim cells() As String = New String(6) {}

                    cells(0) = rowDT("ref").ToString()
                    cells(1) = rowDT("art").ToString()
                    ' A null quantity leaves the cell blank, while a null price shows 0,00. The
                    ' "0.##" format drops trailing zeros, so 3.50 prints as 3,5 and 4 prints as 4.
                    cells(2) = If(Not IsDBNull(rowDT("QteStock")), Convert.ToDecimal(rowDT("QteStock")).ToString("0.##", ci), "")
                    cells(3) = If(Not IsDBNull(rowDT("QteLiv")), Convert.ToDecimal(rowDT("QteLiv")).ToString("0.##", ci), "")
                    cells(4) = If(Not IsDBNull(rowDT("PuDistBenif")), Convert.ToDecimal(rowDT("PuDistBenif")).ToString("N2", ci), "0,00")
                    cells(5) = If(Not IsDBNull(rowDT("PrixM")), Convert.ToDecimal(rowDT("PrixM")).ToString("N2", ci), "0,00")
                    cells(6) = If(Not IsDBNull(rowDT("Total")), Convert.ToDecimal(rowDT("Total")).ToString("N2", ci), "0,00")
                    For ci2 As Integer = 0 To 6
                        Dim r As New RectangleF(colX(ci2) + 6, y, colX(ci2 + 1) - colX(ci2) - 12, headerH)
                        Dim f As StringFormat = If(ci2 >= 4, sRight, If(ci2 = 1, sLeft, sCenter))
                        ' Only the total column is bold.
                        Dim fc As Font = If(ci2 = 6, fTdB, fTd)
                        g.DrawString(cells(ci2), fc, bBody, r, f)
                    Next
                    y += headerH
                    g.DrawLine(pLine, marginLeft, y, marginLeft + contentWidth, y)

                    _rowIdxDistBenif += 1
                End While

                '╔══════════════════════════════════════════════════════════════╗
                '║  RÉCAPITULATIF                                               ║
                '╚══════════════════════════════════════════════════════════════╝

                If _rowIdxDistBenif >= _dtDistBenif.Rows.Count Then
                    Dim totalH As Single = fTotal.GetHeight(g) * 2.2

                    ' This check runs against b.Bottom, not footerBoundary. If the box does not
                    ' fit, a new page is requested; on that page the row loop draws nothing,
                    ' because the index is already at the end, and the total is printed under the
                    ' repeated header.
                    If y + totalH + 20 <= b.Bottom Then
                        y += 16
                        ' The box takes the right-hand 42 percent of the content width.
                        Dim totalW As Single = contentWidth * 0.42
                        Dim totalX As Single = marginLeft + contentWidth - totalW

                        g.FillRectangle(bHeader, totalX, y, totalW, totalH)
                        g.DrawString("TOTAL", fTotal, bWhite, New RectangleF(totalX + 12, y, totalW / 2, totalH), sLeft)
                        ' The printed amount comes from _totalDistBenif and is not summed from the
                        ' rows here.
                        g.DrawString(Me._totalDistBenif.ToString("N2", ci) & " DA", fTotal, bWhite, New RectangleF(totalX, y, totalW - 12, totalH), sRight)

                        y += totalH + 8

                        ' The count covers all rows in the table, not just those on this page.
                        g.DrawString(_dtDistBenif.Rows.Count.ToString() & " article(s)", fFoot, bMuted, New RectangleF(marginLeft, y, contentWidth, 16), sRight)

                        e.HasMorePages = False
                    Else
                        ' PAS de place pour le total → nouvelle page
                        e.HasMorePages = True
                    End If

                Else
                    ' Rows are still waiting to be printed, so another page is needed.
                    e.HasMorePages = True
                End If

                '╔══════════════════════════════════════════════════════════════╗
                '║  PIED DE PAGE                                                ║
                '╚══════════════════════════════════════════════════════════════╝

                Dim footerY As Single = b.Bottom + 10
                ' The footer is drawn 10 units below MarginBounds, inside the bottom margin, and
                ' appears on every page.
                g.DrawLine(pLine, marginLeft, footerY, marginLeft + contentWidth, footerY)

                ' The timestamp is taken as each page is drawn.
                g.DrawString("Imprimé le " & DateTime.Now.ToString("dd/MM/yyyy HH:mm"),
                         fFoot, bMuted, New RectangleF(marginLeft, footerY + 2, contentWidth / 2, 18), sLeft)

                g.DrawString("Page " & _pageNoDistBenif.ToString(),
                         fFoot, bMuted, New RectangleF(marginLeft + contentWidth / 2, footerY + 2, contentWidth / 2, 18), sRight)
            End Using
        End Using
    End Sub

End Class
