' Prints two A4 reports with System.Drawing.Printing: a distribution history over a date range,
' and a purchase voucher (bon d'achat). A click handler loads the rows from SQL Server into class
' fields (`_dtDist`, `_dtBonA`), works out the totals and header values, checks the printer and
' sets the page settings before calling Print. BeginPrint resets the row cursor and page counter
' for each job. PdDist_PrintPage then draws one page per call, resuming at `_rowIdxDist` and
' setting HasMorePages. Those fields must be filled before Print is called, because the page
' handler reads them without querying again.
Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.Globalization
Imports System.Text.RegularExpressions
Partial Public Class FrmPharm
    Inherits System.Windows.Forms.Form

#Region " IMPRESSION "

    ' ── Impression de l'historique des distributions ──
    Private WithEvents PdDist As New PrintDocument

    ''' <summary>
    ''' Opens the print menu at the current mouse pointer position, so the report to print is chosen
    ''' where the button was clicked.
    ''' </summary>
    Private Sub JrlCmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JrlCmdPrint.Click
        MenuJrlPrint.Show(MousePosition.X, MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Fills `_dtDist`, `_d1Dist`, `_d2Dist` and `_totalDist` in that order, then starts the print
    ''' job, because PdDist_PrintPage draws only from these fields.
    ''' </summary>
    Private Sub MenuJrlPrintDist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuJrlPrintDist.Click
        Try
            ' Only the date part is kept, so the period starts at midnight of the first day
            ' whatever time the picker holds.
            _d1Dist = TxtJrl0.Value.Date
            _d2Dist = TxtJrl1.Value.Date
            Dim sql As String = "SELECT bon, dated, benif, SUM(qte*pu) AS glb FROM DistPH " &
                                "WHERE dated >= @d1 AND dated < @d2 " &
                                "GROUP BY bon, dated, benif " &
                                "ORDER BY dated"
            _dtDist = New DataTable()
            Using conn As New SqlConnection(DataSRC)
                Using da As New SqlDataAdapter(sql, conn)
                    ' The dates go in as typed parameters rather than text in the SQL, so the date
                    ' format of the machine does not matter.
                    da.SelectCommand.Parameters.Add("@d1", SqlDbType.DateTime).Value = _d1Dist
                    ' The upper bound is midnight after the end day and is excluded, so the whole of
                    ' that day is included. For example, 31/03/2024 becomes 01/04/2024 00:00:00.
                    da.SelectCommand.Parameters.Add("@d2", SqlDbType.DateTime).Value = _d2Dist.AddDays(1)
                    ' Fill opens the closed connection itself and closes it again once the rows
                    ' are read.
                    da.Fill(_dtDist)
                End Using
            End Using
            ' An empty period stops here, before the printer is checked, so no page with only
            ' headers is printed.
            If _dtDist.Rows.Count = 0 Then
                MessageBox.Show("Aucune distribution sur cette période.", "Impression", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            ' Calcul du total global
            _totalDist = 0
            ' A NULL glb, which SUM gives when every qte*pu in the group is NULL, is skipped. For
            ' example, rows 340, NULL and 60 give a total of 400.
            For Each row As DataRow In _dtDist.Rows
                If Not IsDBNull(row("glb")) Then _totalDist += Convert.ToDecimal(row("glb"))
            Next
            ' IsValid is False when no installed printer has this name, and the method then
            ' returns without printing.
            PdDist.PrinterSettings.PrinterName = CStr(A4Printer)
            If Not PdDist.PrinterSettings.IsValid Then
                MessageBox.Show("L'imprimante '" & A4Printer & "' est introuvable ou indisponible.", "Impression", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            ' PaperSize is in hundredths of an inch, so 827×1169 is 8.27×11.69 in, or A4. The
            ' margins leave half an inch at the sides and top and 0.6 in at the bottom, where the
            ' footer is drawn.
            PdDist.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
            PdDist.DefaultPageSettings.Landscape = False
            PdDist.DefaultPageSettings.Margins = New Margins(50, 50, 50, 60)
            ' Print raises BeginPrint once, then PrintPage again and again until a page sets
            ' HasMorePages to False.
            PdDist.Print()
        Catch ex As Exception
            ' Data access or printing errors are shown to the user here rather than raised to the
            ' caller.
            MessageBox.Show(ex.Message, "Erreur d'impression", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs at the start of every job. Without this reset, a second print would begin after the
    ''' last row and show only the total.
    ''' </summary>
    Private Sub PdDist_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PdDist.BeginPrint
        _rowIdxDist = 0
        _pageNoDist = 0
    End Sub

    ''' <summary>
    ''' Draws one page: the title block, the column header, as many rows as fit, then the total box
    ''' once every row is done, then the footer. Because `_rowIdxDist` persists between calls, each
    ''' page picks up where the last one stopped.
    ''' </summary>
    Private Sub PdDist_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PdDist.PrintPage
        UnitesImpression(e.Graphics) ' texte imprimé sous Mono
        _pageNoDist += 1
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
        ' The amounts are formatted with French conventions, with a comma as decimal mark and a
        ' space between thousands. For example, 1234.5 prints as "1 234,50".
        Dim FR As New CultureInfo("fr-FR")
        ' With the page settings above, MarginBounds has Left 50, Width 727, Top 50 and Bottom
        ' 1109, all in hundredths of an inch.
        Dim M As Rectangle = e.MarginBounds
        Dim textLeft As Single = M.Left
        Dim contentWidth As Single = M.Width
        Dim y As Single = M.Top
        Dim clrAccentDark As Color = Color.FromArgb(31, 78, 121)
        Dim clrAccentLight As Color = Color.FromArgb(235, 241, 248)
        Dim clrText As Color = Color.FromArgb(40, 40, 40)
        Dim clrTextLight As Color = Color.FromArgb(120, 120, 120)
        Dim clrBorder As Color = Color.FromArgb(220, 224, 228)
        ' The fonts, brushes and pen are made and disposed on each page, so no GDI objects outlive
        ' a PrintPage call.
        Using fTitle As New Font("Segoe UI", 20, FontStyle.Bold)
            Using fSub As New Font("Segoe UI", 10, FontStyle.Regular)
                Using fColH As New Font("Segoe UI", 9, FontStyle.Bold)
                    Using fCell As New Font("Segoe UI", 9, FontStyle.Regular)
                        Using fCellBold As New Font("Segoe UI", 9, FontStyle.Bold)
                            Using fTotLabel As New Font("Segoe UI", 12, FontStyle.Bold)
                                Using fFooter As New Font("Segoe UI", 8, FontStyle.Regular)
                                    Using brAccent As New SolidBrush(clrAccentDark)
                                        Using brAccentLight As New SolidBrush(clrAccentLight)
                                            Using brText As New SolidBrush(clrText)
                                                Using brTextLight As New SolidBrush(clrTextLight)
                                                    Using brWhite As New SolidBrush(Color.White)
                                                        Using pen As New Pen(clrBorder, 1)
                                                            Dim sfLeft As New StringFormat() With {
                                                                .Alignment = StringAlignment.Near,
                                                                .LineAlignment = StringAlignment.Center,
                                                                .Trimming = StringTrimming.EllipsisCharacter,
                                                                .FormatFlags = StringFormatFlags.NoWrap
                                                            }
                                                            Dim sfCenter As New StringFormat() With {
                                                                .Alignment = StringAlignment.Center,
                                                                .LineAlignment = StringAlignment.Center,
                                                                .Trimming = StringTrimming.EllipsisCharacter,
                                                                .FormatFlags = StringFormatFlags.NoWrap
                                                            }
                                                            Dim sfRight As New StringFormat() With {
                                                                .Alignment = StringAlignment.Far,
                                                                .LineAlignment = StringAlignment.Center,
                                                                .Trimming = StringTrimming.EllipsisCharacter,
                                                                .FormatFlags = StringFormatFlags.NoWrap
                                                            }
                                                            ' ══════════════════════════════════════════════════════════════
                                                            ' EN-TÊTE
                                                            ' ══════════════════════════════════════════════════════════════
                                                            g.FillRectangle(brAccent, textLeft, y, 8, 52)
                                                            g.DrawString("Historiques des Distributions", fTitle, brAccent, textLeft + 18, y - 4)
                                                            ' This shows `_d2Dist` itself, not the day-after
                                                            ' bound used in the query, so the printed range
                                                            ' reads as the inclusive last day.
                                                            g.DrawString("du " & _d1Dist.ToString("dd/MM/yyyy") & "  au  " & _d2Dist.ToString("dd/MM/yyyy"), fSub, brTextLight, textLeft + 20, y + 30)
                                                            y += 70
                                                            g.DrawLine(pen, textLeft, y, textLeft + contentWidth, y)
                                                            y += 14
                                                            ' ══════════════════════════════════════════════════════════════
                                                            ' COLONNES DU TABLEAU
                                                            ' ══════════════════════════════════════════════════════════════
                                                            Dim colWidths() As Single = {15, 17, 48, 20}
                                                            Dim headers() As String = {"N° Bon", "Date", "Bénéficiaire", "Total"}
                                                            ' A VB array declared with bound n has n+1 elements,
                                                            ' so colX holds every column edge. With a width of
                                                            ' 727 the edges are 50, 159.05, 282.64, 631.6 and
                                                            ' 777.
                                                            Dim colX(colWidths.Length) As Single
                                                            colX(0) = textLeft
                                                            For ci As Integer = 0 To colWidths.Length - 1
                                                                colX(ci + 1) = colX(ci) + contentWidth * colWidths(ci) / 100.0F
                                                            Next
                                                            ' The row height is 1.8 times the cell font's line
                                                            ' height, which leaves vertical room around text
                                                            ' that is centred in the row.
                                                            Dim rowH As Single = fCell.GetHeight(g) * 1.8F
                                                            ' Ligne d'en-tête du tableau
                                                            g.FillRectangle(brAccent, textLeft, y, contentWidth, rowH)
                                                            For ci As Integer = 0 To headers.Length - 1
                                                                ' Each cell is inset 6 units on both sides, hence
                                                                ' the −12 on its width.
                                                                Dim cellRect As New RectangleF(colX(ci) + 6, y, colX(ci + 1) - colX(ci) - 12, rowH)
                                                                ' The amount column is right-aligned, the
                                                                ' beneficiary column left-aligned and the number and
                                                                ' date columns centred. The data rows below use the
                                                                ' same choice.
                                                                Dim sf As StringFormat = If(ci = 3, sfRight, If(ci = 2, sfLeft, sfCenter))
                                                                g.DrawString(headers(ci), fColH, brWhite, cellRect, sf)
                                                            Next
                                                            y += rowH
                                                            ' ══════════════════════════════════════════════════════════════
                                                            ' LIGNES DE DONNÉES 
                                                            ' ══════════════════════════════════════════════════════════════
                                                            Dim bottomLimit As Single = M.Bottom - 40 ' zone réservée bas de page
                                                            ' Stops either at the end of the data or when the
                                                            ' next row would cross bottomLimit. In both cases
                                                            ' the next row to print stays in `_rowIdxDist`.
                                                            While _rowIdxDist < _dtDist.Rows.Count
                                                                If y + rowH > bottomLimit Then Exit While
                                                                Dim row As DataRow = _dtDist.Rows(_rowIdxDist)
                                                                ' Fond alterné
                                                                If _rowIdxDist Mod 2 = 1 Then
                                                                    ' Shading depends on the row's overall index, not
                                                                    ' its place on the page, so the alternation carries
                                                                    ' on across page breaks.
                                                                    g.FillRectangle(brAccentLight, textLeft, y, contentWidth, rowH)
                                                                End If
                                                                ' Valeurs
                                                                Dim vals(3) As String
                                                                vals(0) = row("bon").ToString()
                                                                ' A NULL date prints as an empty cell.
                                                                vals(1) = If(Not IsDBNull(row("dated")), Convert.ToDateTime(row("dated")).ToString("dd/MM/yyyy"), "")
                                                                vals(2) = row("benif").ToString()
                                                                ' A NULL amount prints as "0,00", which matches the
                                                                ' NULL rows skipped in the total.
                                                                vals(3) = If(Not IsDBNull(row("glb")), Convert.ToDecimal(row("glb")).ToString("N2", FR), "0,00")
                                                                For ci As Integer = 0 To vals.Length - 1
                                                                    Dim cellRect As New RectangleF(colX(ci) + 6, y, colX(ci + 1) - colX(ci) - 12, rowH)
                                                                    Dim sf As StringFormat = If(ci = 3, sfRight, If(ci = 2, sfLeft, sfCenter))
                                                                    Dim fSurround As Font = If(ci = 3, fCellBold, fCell)
                                                                    g.DrawString(vals(ci), fSurround, brText, cellRect, sf)
                                                                Next
                                                                y += rowH
                                                                ' A rule is drawn under each row after y moves down,
                                                                ' so it sits on the boundary between rows.
                                                                g.DrawLine(pen, textLeft, y, textLeft + contentWidth, y)
                                                                _rowIdxDist += 1
                                                            End While
                                                            ' ══════════════════════════════════════════════════════════════
                                                            ' TOTAL (avant le pied de page)
                                                            ' ══════════════════════════════════════════════════════════════
                                                            If _rowIdxDist >= _dtDist.Rows.Count Then
                                                                ' The total box is tested against M.Bottom, not
                                                                ' bottomLimit, so it may use the 40 units kept free
                                                                ' below the rows.
                                                                Dim totalH As Single = fTotLabel.GetHeight(g) * 2.2F
                                                                ' When the rows end too low for the box,
                                                                ' HasMorePages stays True. The next page then draws
                                                                ' its headers, finds no rows left and places the
                                                                ' total just under the column header.
                                                                If y + totalH + 20 <= M.Bottom Then
                                                                    y += 16
                                                                    ' The box takes the right 42% of the width. With a
                                                                    ' width of 727 that is 305.34 wide, starting at x
                                                                    ' 471.66.
                                                                    Dim totalBoxW As Single = contentWidth * 0.42F
                                                                    Dim totalBoxX As Single = textLeft + contentWidth - totalBoxW
                                                                    g.FillRectangle(brAccent, totalBoxX, y, totalBoxW, totalH)
                                                                    ' The label sits in the left half of the box and the
                                                                    ' amount is right-aligned with 12 units of padding,
                                                                    ' so both share the same box.
                                                                    g.DrawString("TOTAL", fTotLabel, brWhite, New RectangleF(totalBoxX + 12, y, totalBoxW / 2, totalH), sfLeft)
                                                                    g.DrawString(_totalDist.ToString("N2", FR) & " DA", fTotLabel, brWhite, New RectangleF(totalBoxX, y, totalBoxW - 12, totalH), sfRight)
                                                                    y += totalH + 8
                                                                    ' Nombre de distributions
                                                                    g.DrawString(_dtDist.Rows.Count.ToString() & " distribution(s)", fFooter, brTextLight, New RectangleF(textLeft, y, contentWidth, 16), sfRight)
                                                                    ' Only this branch ends the job. Every other path
                                                                    ' asks for another page.
                                                                    e.HasMorePages = False
                                                                Else
                                                                    e.HasMorePages = True
                                                                End If
                                                            Else
                                                                e.HasMorePages = True
                                                            End If
                                                            ' ══════════════════════════════════════════════════════════════
                                                            ' PIED DE PAGE
                                                            ' ══════════════════════════════════════════════════════════════
                                                            Dim yFoot As Single = M.Bottom + 10
                                                            ' The footer goes 10 units below the margin, inside
                                                            ' the 60-unit bottom margin, and is drawn on every
                                                            ' page including the last.
                                                            g.DrawLine(pen, textLeft, yFoot, textLeft + contentWidth, yFoot)
                                                            ' The time is read when each page is drawn, so pages
                                                            ' of a long job can show different minutes.
                                                            g.DrawString("Imprimé le " & Date.Now.ToString("dd/MM/yyyy HH:mm"), fFooter, brTextLight, New RectangleF(textLeft, yFoot + 2, contentWidth / 2, 18), sfLeft)
                                                            g.DrawString("Page " & _pageNoDist.ToString(), fFooter, brTextLight, New RectangleF(textLeft + contentWidth / 2, yFoot + 2, contentWidth / 2, 18), sfRight)
                                                        End Using
                                                    End Using
                                                End Using
                                            End Using
                                        End Using
                                    End Using
                                End Using
                            End Using
                        End Using
                    End Using
                End Using
            End Using
        End Using
    End Sub

#End Region

#Region " BON D'ACHAT "

    ''' <summary>
    ''' The voucher has its own PrintDocument, so its row cursor and page counter reset apart from
    ''' the distribution report's.
    ''' </summary>
    Private WithEvents PdBonAchat As New PrintDocument

    ''' <summary>
    ''' Val reads the leading number in the text, so "12abc" gives 12 and empty or non-numeric text
    ''' gives 0, which matches no voucher and leads to the "no lines" message.
    ''' </summary>
    Private Sub AchatCmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AchatCmdPrint.Click
        ImprimerBonAchat(CInt(Val(NumAchat.Text)))
    End Sub

    ''' <summary>
    ''' Loads the voucher's lines into `_dtBonA` and copies its supplier, date and document numbers
    ''' from the first line. It then sums the line totals and starts the print job.
    ''' </summary>
    Private Sub ImprimerBonAchat(numAchat As Integer)
        Try
            _numBonA = numAchat
            ' The LEFT OUTER JOIN keeps purchase lines whose article is not found; their ref, art,
            ' stock and NewQte come back NULL. NewQte is the stock after this purchase and Total
            ' the line cost. For example, stock 20, qty 5 and pu 120 give NewQte 25 and Total 600.
            ' PrixM is the article's own price.
            Dim sql As String =
            "SELECT ArticlePH.ref, ArticlePH.art, ArticlePH.stock, " &
            "       AchatPH.qte AS QteAchat, " &
            "       (ArticlePH.stock + AchatPH.qte) AS NewQte, " &
            "       AchatPH.pu AS PuAchat, " &
            "       ArticlePH.pu AS PrixM, " &
            "       (AchatPH.qte * AchatPH.pu) AS Total, " &
            "       AchatPH.num, AchatPH.numachat, AchatPH.datea, AchatPH.fourni, " &
            "       AchatPH.bc, AchatPH.bl, AchatPH.fact " &
            "FROM AchatPH LEFT OUTER JOIN ArticlePH ON AchatPH.numartph = ArticlePH.num " &
            "WHERE AchatPH.numachat = @num " &
            "ORDER BY AchatPH.num"

            _dtBonA = New DataTable()
            Using conn As New SqlConnection(DataSRC)
                Using da As New SqlDataAdapter(sql, conn)
                    da.SelectCommand.Parameters.Add("@num", SqlDbType.Int).Value = numAchat
                    da.Fill(_dtBonA)
                End Using
            End Using

            If _dtBonA.Rows.Count = 0 Then
                MessageBox.Show("Aucune ligne pour ce bon d'achat.", "Impression", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' The supplier, date and bc, bl and fact numbers are read from the first line only, so
            ' those columns are treated as the same on every line of one voucher.
            Dim first As DataRow = _dtBonA.Rows(0)
            _fourniBonA = first("fourni").ToString()
            ' A NULL purchase date gives an empty string instead of an exception.
            _dateBonA = If(Not IsDBNull(first("datea")), Convert.ToDateTime(first("datea")).ToString("dd/MM/yyyy"), "")
            _bcBonA = first("bc").ToString()
            _blBonA = first("bl").ToString()
            _factBonA = first("fact").ToString()

            _totalBonA = 0
            ' Lines with a NULL Total add nothing. A line with a NULL quantity or price therefore
            ' does not affect the voucher total.
            For Each row As DataRow In _dtBonA.Rows
                If Not IsDBNull(row("Total")) Then _totalBonA += Convert.ToDecimal(row("Total"))
            Next

            ' This uses the same printer check and early return as the distribution report.
            PdBonAchat.PrinterSettings.PrinterName = CStr(A4Printer)
            If Not PdBonAchat.PrinterSettings.IsValid Then
                MessageBox.Show("L'imprimante 'A4Printer' est introuvable ou indisponible.", "Impression", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            ' The page settings match the distribution report: A4 portrait with a 0.6-inch bottom
            ' margin.
            PdBonAchat.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
            PdBonAchat.DefaultPageSettings.Landscape = False
            PdBonAchat.DefaultPageSettings.Margins = New Margins(50, 50, 50, 60)
            PdBonAchat.Print()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erreur d'impression", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Run at the start of every voucher print job, so reprinting starts again from the first line
    ''' and page 1.
    ''' </summary>
    Private Sub PdBonAchat_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PdBonAchat.BeginPrint
        _rowIdxBonA = 0
        _pageNoBonA = 0
    End Sub

#End Region

End Class
