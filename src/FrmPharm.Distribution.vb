' Builds the pharmacy form's distribution grid, purchase and distribution line deletion, stock
' re-inventory, alert pop-ups and a printed purchase history. Distribution edits start in
' FlexDist_MouseDown, which picks the editable column and fills the article drop-down.
' FlexDist_AfterEdit then inserts or updates a DistPH row and reloads the grid through LoadDist.
' Printing runs through one chain: MenuJrlPrintAchat_Click loads _dtAchats, the dates and
' _totalGeneral; PdAchats_BeginPrint resets _rowIdx and _pageNo; PdAchats_PrintPage uses all of
' these across pages. Several lookups share SSQL and read their single result row from RD after
' calling Conn.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports C1.Win.C1FlexGrid

Partial Public Class FrmPharm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A beneficiary must be chosen before any grid cell can be clicked, because inserts in
    ''' FlexDist_AfterEdit store TxtDist2 as benif.
    ''' </summary>
    Private Sub FlexDist_MouseDown(sender As Object, e As MouseEventArgs) Handles FlexDist.MouseDown
        If Trim(TxtDist2.Text) = "" Then
            MsgBox("Choisissez un bénéficiaire.")
            TxtDist2.Focus()
            Exit Sub
        End If
        With FlexDist
            .Col = .MouseCol
            .Row = .MouseRow
            ' Row 0 is the header, so clicks there stop here, before the shared connection is
            ' closed and before the context menu is shown.
            If .Row < 1 Then Exit Sub

            ' Every column starts read-only; only column 1 (article) and column 3 (quantity) are
            ' opened for editing.
            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
            If .Col = 1 Then
                .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
                ' The query returns one row holding every ArticlePH art value joined with '|', in
                ' order, which is the separator ColComboList expects for its drop-down items.
                SSQL = "Declare @results VARCHAR(max)" & vbTab &
                       "select @results = coalesce(@results + '|', '') +  convert(varchar(100),art)  from ArticlePH order by art select @results as results"
                Conn(DataSRC, SSQL)
                RD.Read()
                .ColComboList(1) = RD(0).ToString
            End If
            If .Col = 3 Then
                .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            End If
        End With
        ' Closes the shared connection used by Conn, including for clicks that ran no query.
        con.Close()

        If e.Button = MouseButtons.Right Then
            MenuDist.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub


    Private Sub FlexDist_AfterEdit(sender As Object, e As RowColEventArgs) Handles FlexDist.AfterEdit

        ' Rows are only saved once a voucher number of at least 1 is entered in TxtDist1.
        If ValInt(TxtDist1.Text) < 1 Then Exit Sub

        Dim d As Date = TxtDist0.Value


        With FlexDist
            ' Nothing is written unless the text in column 1 resolves to a nonzero article number
            ' through GetNumArtPH.
            If GetNumArtPH(.TextMatrix(.Row, 1)) <> 0 Then

                If .Row < 1 Then Exit Sub
                If .Rows < 1 Then Exit Sub
                If .Text = "" Then Exit Sub


                Dim PU As Decimal = 0
                ' Column 6 holds the DistPH num of a saved line; an empty value marks a new line,
                ' which is inserted with quantity 0 and the unit price taken from ArtCout.
                If .TextMatrix(.Row, 6) = "" Then
                    PU = ArtCout(.Text)
                    SSQL = "Insert into distph (bon , dated,benif,numartph,qte,pu,agent)
                        VALUES (@bon,'" & d.ToString(FDT) & "',@benif,'" & GetNumArtPH(.Text) & "','0',@pu,@agent)"
                Else
                    ' A saved line is updated with the article in column 1 and the quantity in
                    ' column 3, matched on its num.
                    SSQL = "Update DistPH set numartph='" & GetNumArtPH(.TextMatrix(.Row, 1)) & "', DistPH.qte=" & ValInt(.TextMatrix(.Row, 3)) & " where num=@num"
                End If
                Using SQLCnn As New SqlConnection(DataSRC)
                    SQLCnn.Open()
                    Using SQLCmd = New SqlCommand(SSQL, SQLCnn)
                        ' All five parameters are added whichever statement was chosen; each
                        ' statement references only the ones it needs.
                        SQLCmd.Parameters.AddWithValue("@bon", TxtDist1.Text)
                        SQLCmd.Parameters.AddWithValue("@benif", TxtDist2.Text)
                        SQLCmd.Parameters.AddWithValue("@agent", UserName)
                        SQLCmd.Parameters.AddWithValue("@num", .TextMatrix(.Row, 6))
                        SQLCmd.Parameters.AddWithValue("@pu", PU)
                        SQLCmd.ExecuteNonQuery()
                    End Using
                End Using

                ' After a quantity edit, the article whose key sits in column 7 is passed to
                ' UpdateArticlePH.
                If .Col = 3 Then
                    UpdateArticlePH(.TextMatrix(.Row, 7))
                End If
                ' Reloading the voucher refreshes column 6, so the next edit on the same line
                ' updates it instead of inserting again.
                LoadDist(TxtDist1.Text)

            End If
        End With

    End Sub

    Private Sub MenuAchatDell_Click(sender As Object, e As EventArgs) Handles MenuAchatDell.Click
        ' Column 9 of FlexAchat holds the AchatPH num; rows without it are not saved and are
        ' ignored.
        If FlexAchat.TextMatrix(FlexAchat.Row, 9) = "" Then Exit Sub
        If MsgBox("Voulez vous supprimer cette ligne ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        SSQL = "Delete from AchatPH where num=@num"
        Using SQLCnn As New SqlConnection(DataSRC)
            SQLCnn.Open()
            Using SQLCmd = New SqlCommand(SSQL, SQLCnn)
                SQLCmd.Parameters.AddWithValue("@num", FlexAchat.TextMatrix(FlexAchat.Row, 9))
                SQLCmd.ExecuteNonQuery()
            End Using
        End Using
        ' Reloads the purchase grid so the deleted line disappears.
        LoadAchat(1)
    End Sub

    ''' <summary>
    ''' Returns True when at least one distph line carries the voucher number ValInt(ND). The result
    ''' is a boxed Boolean, so callers can test it directly in an If.
    ''' </summary>
    Private Function ExistDist(ND)
        Dim Ext As Object = False
        SSQL = "Select bon from distph where bon=" & ValInt(ND)
        Conn(DataSRC, SSQL)
        RD.Read()
        Ext = RD.HasRows
        Return Ext
    End Function
    ''' <summary>
    ''' Deletes only the selected distribution line, identified by its num in column 6, after the
    ''' user confirms.
    ''' </summary>
    Private Sub MenuDistDell_Click(sender As Object, e As EventArgs) Handles MenuDistDell.Click
        If FlexDist.TextMatrix(FlexDist.Row, 6) = "" Then Exit Sub
        If MsgBox("Voulez vous supprimer cette ligne ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        SSQL = "Delete from DistPh where num=@num"
        Using SQLCnn As New SqlConnection(DataSRC)
            SQLCnn.Open()
            Using SQLCmd = New SqlCommand(SSQL, SQLCnn)
                SQLCmd.Parameters.AddWithValue("@num", FlexDist.TextMatrix(FlexDist.Row, 6))
                SQLCmd.ExecuteNonQuery()
            End Using
        End Using

        LoadDist(TxtDist1.Text)
    End Sub

    ''' <summary>
    ''' Proposes the next purchase number as the highest numachat plus one, so a maximum of 41 gives
    ''' 42. MAX returns NULL on an empty table, which is why 1 is used in that case.
    ''' </summary>
    Private Sub NewAchatNum()
        NumAchat.Text = "0"
        SSQL = "Select Max(numachat)+1 from AchatPH"
        Conn(DataSRC, SSQL)
        RD.Read()
        If IsDBNull(RD(0)) Then
            NumAchat.Text = "1"
            Exit Sub
        End If
        NumAchat.Text = RD(0)
    End Sub


    ''' <summary>
    ''' Corrects an article's stock to a counted quantity by adding the difference to its AchatPH
    ''' line with numachat 1.
    ''' </summary>
    Private Sub CmdReINV_Click(sender As Object, e As EventArgs) Handles CmdReINV.Click
        If ValInt(NumArt.Text) = 0 Then Exit Sub
        ' The prompt defaults to the stock shown in TxtArt3. Cancelling returns an empty string,
        ' and non-numeric input also leaves without changes.
        Dim xStock As String = InputBox("Saisissez la quantité physique ", "Mise à jour du stock", ValInt(TxtArt3.Text))
        If xStock = "" Then Exit Sub
        If Not IsNumeric(xStock) Then Exit Sub

        ' Example: shown stock 10 and counted 7 adds -3 to qte. Invariant culture keeps the
        ' decimal point as '.' in the SQL text whatever the regional settings.
        SSQL = "Update achatph set qte=qte+" & CDbl(xStock - ValInt(TxtArt3.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where numartph=" & ValInt(NumArt.Text) & " and  numachat=1"
        Using SQLCnn As New SqlConnection(DataSRC)
            SQLCnn.Open()
            Using SQLCmd = New SqlCommand(SSQL, SQLCnn)
                SQLCmd.ExecuteNonQuery()
            End Using
        End Using
        ' Reloads the articles and reapplies the search so the new stock is displayed.
        LoadArt()
        SearchArt()
    End Sub

    Private Sub TxtDist0_ValueChanged(sender As Object, e As EventArgs) Handles TxtDist0.ValueChanged
        ' Only user changes are acted on, because the picker is unfocused when its value is set by
        ' code.
        If Not TxtDist0.Focused Then Exit Sub
        Dim d As Date = TxtDist0.Value
        ' The date is rewritten on every line of the voucher, and only when the voucher already
        ' exists in distph.
        If ExistDist(TxtDist1.Text) Then
            SSQL = "Update DistPh set dated='" & d.ToString(FDT) & "' where bon=@bon"
            Using SQLCnn As New SqlConnection(DataSRC)
                SQLCnn.Open()
                Using SQLCmd = New SqlCommand(SSQL, SQLCnn)
                    SQLCmd.Parameters.AddWithValue("@bon", TxtDist1.Text)
                    SQLCmd.ExecuteNonQuery()
                End Using
            End Using
            LoadDist(TxtDist1.Text)
        End If
    End Sub


    Private Sub TxtAlertStockR_Click(sender As Object, e As EventArgs) Handles TxtAlertStockR.Click
        ' The label's text starts with "0" when there is nothing to list, so the pop-up is
        ' skipped.
        If TxtAlertStockR.Text.StartsWith(0) Then Exit Sub
        MsgBox("La liste des articles en repture : " & vbNewLine & StockR, MsgBoxStyle.Information)
    End Sub

    Private Sub TxtAlertStockL_Click(sender As Object, e As EventArgs) Handles TxtAlertStockL.Click
        If TxtAlertStockL.Text.StartsWith(0) Then Exit Sub
        MsgBox("La liste des articles en sotck limite : " & vbNewLine & StockA, MsgBoxStyle.Information)
    End Sub

    Private Sub FlexAchat_Click(sender As Object, e As EventArgs) Handles FlexAchat.Click

    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive its BeginPrint and PrintPage
    ''' events.
    ''' </summary>
    Private WithEvents PdAchats As New PrintDocument

    Private Sub MenuJrlPrintAchat_Click(sender As Object, e As EventArgs) Handles MenuJrlPrintAchat.Click
        Try
            ' The dates are stored in fields because PdAchats_PrintPage prints them in the header.
            _d1Print = TxtJrl0.Value.Date
            _d2Print = TxtJrl1.Value.Date

            ' Each purchase number becomes one row, with its total summed as qte*pu over all of
            ' its lines.
            Dim sql As String = "SELECT numachat, datea, fourni," &
                                " SUM(qte*pu) AS total, bc, bl, fact" &
                                " FROM AchatPH" &
                                " WHERE datea >= @d1 AND datea <= @d2" &
                                " GROUP BY numachat, datea, fourni, bc, bl, fact" &
                                " ORDER BY datea"

            _dtAchats = New DataTable()
            Using cnn As New SqlConnection(DataSRC)
                Using da As New SqlDataAdapter(sql, cnn)
                    da.SelectCommand.Parameters.Add("@d1", SqlDbType.DateTime).Value = _d1Print
                    ' The end bound is pushed to 23:59:59 of the chosen day, so purchases timed
                    ' later that day are still included.
                    da.SelectCommand.Parameters.Add("@d2", SqlDbType.DateTime).Value =
                        _d2Print.AddDays(1).AddSeconds(-1)
                    da.Fill(_dtAchats)
                End Using
            End Using

            If _dtAchats.Rows.Count = 0 Then
                MessageBox.Show("Aucun achat sur cette période.",
                                "Impression", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Computed here, before printing starts, so the total box on the last page does not
            ' depend on which rows each page prints.
            _totalGeneral = 0D
            For Each row As DataRow In _dtAchats.Rows
                If Not IsDBNull(row("total")) Then _totalGeneral += Convert.ToDecimal(row("total"))
            Next

            ' The printer name comes from A4Printer; an unknown name makes IsValid False and
            ' printing is abandoned with a warning.
            PdAchats.PrinterSettings.PrinterName = A4Printer
            If Not PdAchats.PrinterSettings.IsValid Then
                MessageBox.Show("L'imprimante 'A4Printer' est introuvable ou indisponible.",
                                "Impression", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Paper sizes are given in hundredths of an inch, so 827 x 1169 is the A4 sheet; the
            ' margins use the same unit.
            PdAchats.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
            PdAchats.DefaultPageSettings.Landscape = False
            PdAchats.DefaultPageSettings.Margins = New Margins(50, 50, 50, 60)
            ' Print raises BeginPrint once, then PrintPage until a page sets HasMorePages to
            ' False.
            PdAchats.Print()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erreur d'impression",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the row cursor and page counter so each print job starts at the first row on page 1.
    ''' </summary>
    Private Sub PdAchats_BeginPrint(sender As Object, e As PrintEventArgs) Handles PdAchats.BeginPrint
        _rowIdx = 0
        _pageNo = 0
    End Sub

    ''' <summary>
    ''' Draws one page: title and period, column headers, as many rows as fit from _rowIdx onward,
    ''' then the total box once all rows are drawn, and a footer. _rowIdx is kept between calls, so
    ''' each page resumes where the previous one stopped.
    ''' </summary>
    Private Sub PdAchats_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PdAchats.PrintPage
        UnitesImpression(e.Graphics) ' texte imprimé sous Mono
        _pageNo += 1
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.TextRenderingHint = TextRenderingHint.ClearTypeGridFit

        Dim culture As New System.Globalization.CultureInfo("fr-FR")

        ' ── Zone utile ────────────────────────────────────────────────────────
        Dim mb As Rectangle = e.MarginBounds
        Dim x As Single = mb.Left
        Dim w As Single = mb.Width
        Dim y As Single = mb.Top

        ' ── Palette ───────────────────────────────────────────────────────────
        Dim dkBlue As Color = Color.FromArgb(31, 78, 121)
        Dim ltBlue As Color = Color.FromArgb(235, 241, 248)
        Dim txtDark As Color = Color.FromArgb(40, 40, 40)
        Dim txtLight As Color = Color.FromArgb(120, 120, 120)
        Dim lineCol As Color = Color.FromArgb(220, 224, 228)

        Using fTitle As New Font("Segoe UI", 20, FontStyle.Bold),
            fSub As New Font("Segoe UI", 10, FontStyle.Regular),
            fColHead As New Font("Segoe UI", 9, FontStyle.Bold),
            fData As New Font("Segoe UI", 9, FontStyle.Regular),
            fTotal As New Font("Segoe UI", 9, FontStyle.Bold),
            fBig As New Font("Segoe UI", 12, FontStyle.Bold),
            fSmall As New Font("Segoe UI", 8, FontStyle.Regular),
            bDk As New SolidBrush(dkBlue),
            bLt As New SolidBrush(ltBlue),
            bTxt As New SolidBrush(txtDark),
            bTxtL As New SolidBrush(txtLight),
            bWh As New SolidBrush(Color.White),
            pThin As New Pen(lineCol, 1)

            Dim sfL As New StringFormat() With {.Alignment = StringAlignment.Near,
                     .LineAlignment = StringAlignment.Center,
                     .Trimming = StringTrimming.EllipsisCharacter,
                     .FormatFlags = StringFormatFlags.NoWrap}
            Dim sfC As New StringFormat() With {.Alignment = StringAlignment.Center,
                     .LineAlignment = StringAlignment.Center,
                     .Trimming = StringTrimming.EllipsisCharacter,
                     .FormatFlags = StringFormatFlags.NoWrap}
            Dim sfR As New StringFormat() With {.Alignment = StringAlignment.Far,
                     .LineAlignment = StringAlignment.Center,
                     .Trimming = StringTrimming.EllipsisCharacter,
                     .FormatFlags = StringFormatFlags.NoWrap}

            ' ═══ EN-TETE ══════════════════════════════════════════════════════════
            g.FillRectangle(bDk, x, y, 8, 52)
            g.DrawString("Historiques des Achats", fTitle, bDk, x + 18, y - 4)
            g.DrawString("du " & _d1Print.ToString("dd/MM/yyyy") & "  au  " & _d2Print.ToString("dd/MM/yyyy"),
                         fSub, bTxtL, x + 20, y + 30)

            y += 70
            g.DrawLine(pThin, x, y, x + w, y)
            y += 14

            ' ═══ EN-TETE COLONNES ═════════════════════════════════════════════════
            Dim ColPct As Single() = {10, 12, 28, 12, 12, 12, 14}
            Dim ColHead As String() = {"N° Achat", "Date", "Fournisseur", "BC", "BL", "Facture", "Total"}
            Dim ColX As Single() = New Single(ColPct.Length) {}
            ColX(0) = x
            For i As Integer = 0 To ColPct.Length - 1
                ColX(i + 1) = ColX(i) + w * ColPct(i) / 100
            Next

            ' Rows are 1.8 times the data font height, which leaves vertical room around the
            ' centred text.
            Dim rh As Single = fData.GetHeight(g) * 1.8F
            g.FillRectangle(bDk, x, y, w, rh)
            For i As Integer = 0 To ColHead.Length - 1
                Dim r As New RectangleF(ColX(i) + 6, y, ColX(i + 1) - ColX(i) - 12, rh)
                ' The total column is right-aligned, the supplier is left-aligned, and the other
                ' columns are centred.
                Dim sf As StringFormat = If(i = 6, sfR, If(i = 2, sfL, sfC))
                g.DrawString(ColHead(i), fColHead, bWh, r, sf)
            Next
            y += rh

            ' ═══ LIGNES DE DONNEES ════════════════════════════════════════════════
            Dim rowH As Single = rh
            ' Rows stop 40 units above the bottom margin, leaving room for the total box before
            ' the footer.
            Dim limY As Single = mb.Bottom - 40

            While _rowIdx < _dtAchats.Rows.Count
                ' A row that would cross the limit is left for the next page; _rowIdx is not
                ' advanced for it.
                If y + rowH > limY Then Exit While

                Dim row As DataRow = _dtAchats.Rows(_rowIdx)

                ' Shading follows the global row index, so the alternating stripes continue
                ' correctly across pages.
                If (_rowIdx Mod 2) = 1 Then g.FillRectangle(bLt, x, y, w, rowH)

                Dim rv As String() = New String(6) {}
                rv(0) = row("numachat").ToString()
                rv(1) = If(Not IsDBNull(row("datea")),
                               Convert.ToDateTime(row("datea")).ToString("dd/MM/yyyy"), "")
                rv(2) = row("fourni").ToString()
                rv(3) = row("bc").ToString()
                rv(4) = row("bl").ToString()
                rv(5) = row("fact").ToString()
                ' Totals use fr-FR formatting with two decimals and a comma separator, matching
                ' the "0,00" shown for a NULL total.
                rv(6) = If(Not IsDBNull(row("total")),
                               Convert.ToDecimal(row("total")).ToString("N2", culture), "0,00")

                For i As Integer = 0 To 6
                    Dim r As New RectangleF(ColX(i) + 6, y, ColX(i + 1) - ColX(i) - 12, rowH)
                    Dim sf As StringFormat = If(i = 6, sfR, If(i = 2, sfL, sfC))
                    Dim ff As Font = If(i = 6, fTotal, fData)
                    g.DrawString(rv(i), ff, bTxt, r, sf)
                Next

                y += rowH
                g.DrawLine(pThin, x, y, x + w, y)
                _rowIdx += 1
            End While

            ' ═══ ENCART TOTAL ═════════════════════════════════════════════════════
            If _rowIdx >= _dtAchats.Rows.Count Then
                Dim hBox As Single = fBig.GetHeight(g) * 2.2F
                If y + hBox + 20 <= mb.Bottom Then
                    y += 16
                    ' The box takes the right-hand 42% of the width, with the label in its left
                    ' half and the amount right-aligned.
                    Dim bW As Single = w * 0.42F
                    Dim bX As Single = x + w - bW
                    g.FillRectangle(bDk, bX, y, bW, hBox)
                    g.DrawString("TOTAL", fBig, bWh, New RectangleF(bX + 12, y, bW / 2, hBox), sfL)
                    g.DrawString(_totalGeneral.ToString("N2", culture) & " DA", fBig, bWh,
                                     New RectangleF(bX, y, bW - 12, hBox), sfR)
                    y += hBox + 8
                    g.DrawString(_dtAchats.Rows.Count.ToString() & " achat(s)", fSmall, bTxtL,
                                     New RectangleF(x, y, w, 16), sfR)
                    e.HasMorePages = False
                Else
                    e.HasMorePages = True
                End If
            Else
                e.HasMorePages = True
            End If

            ' ═══ PIED DE PAGE ═════════════════════════════════════════════════════
            Dim ly As Single = mb.Bottom + 10
            g.DrawLine(pThin, x, ly, x + w, ly)
            g.DrawString("Imprimé le " & Date.Now.ToString("dd/MM/yyyy HH:mm"),
                         fSmall, bTxtL, New RectangleF(x, ly + 2, w / 2, 18), sfL)
            g.DrawString("Page " & _pageNo.ToString(), fSmall, bTxtL,
                         New RectangleF(x + w / 2, ly + 2, w / 2, 18), sfR)

        End Using
    End Sub


End Class
