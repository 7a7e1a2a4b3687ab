' Prints an invoice page by page and handles the invoice and charge-document editing on the form.
' FactPrintPage is a PrintPage handler that draws the header, patient box, line table and, on the
' last page, the totals. It resumes from the form fields FactRow and FactPage, so each call
' continues where the previous page stopped, and FactRoundRect supplies the rounded shapes it
' fills. The FlexFact0 handlers limit which grid cells can be edited and rerun the update,
' recalculation and selection-sync steps after each change. CmdFactSave1_Click checks the patient
' and amount, checks for a duplicate number in the same year through ExistFact, then saves, while
' the charge-document handlers copy a chosen file to a server share named after the charge number,
' or keep its path when there is no number yet.
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Imports ClosedXML.Excel


Partial Public Class FrmFC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per printed page. FactPage and FactRow are form fields that this method only
    ''' increments, so both must be zero when printing starts, or the page numbers and the first
    ''' printed row are off. Rows are taken from FactDt until the table area is full, and
    ''' e.HasMorePages asks the print engine to call again until FactRow reaches the row count.
    ''' </summary>
    Private Sub FactPrintPage(sender As Object, e As PrintPageEventArgs)
        ' UnitesImpression runs first on the page's Graphics, so every measurement and drawing
        ' below uses whatever setup it applies.
        UnitesImpression(e.Graphics) ' texte imprimé sous Mono
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        ' Incremented before anything is drawn, so the first page prints as Page 1 when FactPage
        ' starts at 0.
        FactPage += 1

        ' All positions are absolute page coordinates. 827 is used as the full page width and ML
        ' as both side margins, so pageW = 827 - 2 * 50 = 727, and 827 - ML = 777 is the right
        ' edge of every rule and block.
        Dim ML As Integer = 50, pageW As Integer = 727
        Dim cNavy As Color = Color.FromArgb(0, 121, 140)
        Dim cDark As Color = Color.FromArgb(40, 40, 40)
        Dim cGray As Color = Color.FromArgb(110, 110, 110)
        Dim cRowAlt As Color = Color.FromArgb(244, 247, 248)

        ' Fonts, brushes, pens and string formats all belong to this call and are disposed when
        ' the page is done, so nothing drawn later in the method may outlive these Using blocks.
        Using fTitle As New Font("Segoe UI", 13, FontStyle.Bold)
            Using fDr As New Font("Segoe UI", 10, FontStyle.Bold)
                Using fSmall As New Font("Segoe UI", 8)
                    Using fSmallB As New Font("Segoe UI", 8, FontStyle.Bold)
                        Using fBody As New Font("Segoe UI", 9)
                            Using fBodyB As New Font("Segoe UI", 8.5, FontStyle.Bold)
                                Using fBig As New Font("Segoe UI", 12, FontStyle.Bold)
                                    Using fFoot As New Font("Segoe UI", 7.5)
                                        Using bDark As New SolidBrush(cDark)
                                            Using bGray As New SolidBrush(cGray)
                                                Using bNavy As New SolidBrush(cNavy)
                                                    Using bAlt As New SolidBrush(cRowAlt)
                                                        Using bWhite As New SolidBrush(Color.White)
                                                            Using penNavy As New Pen(cNavy, 2)
                                                                Using penRule As New Pen(Color.FromArgb(225, 225, 225), 1)
                                                                    Dim sfR As StringFormat = New StringFormat With {.Alignment = StringAlignment.Far}
                                                                    Using sfR
                                                                        Dim sfC As StringFormat = New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                                                                        Using sfC
                                                                            Dim sfL As StringFormat = New StringFormat With {.Alignment = StringAlignment.Near, .LineAlignment = StringAlignment.Center}
                                                                            Using sfL
                                                                                Dim sfEV As StringFormat = New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
                                                                                Using sfEV
                                                                                    Dim sfTC As StringFormat = New StringFormat With {.Alignment = StringAlignment.Center}
                                                                                    Using sfTC
                                                                                        ' NoWrap with no trimming keeps the dentist line on
                                                                                        ' one row, so its measured width can be compared
                                                                                        ' with the block width in the shrink loop below.
                                                                                        Dim sfNW As StringFormat = New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.None, .Alignment = StringAlignment.Near}
                                                                                        Using sfNW
                                                                                            Dim sfTTC As StringFormat = New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoWrap}
                                                                                            Using sfTTC


                                                                                                Dim logoSize As Integer = 124
                                                                                                ' Centers the logo: (827 - 124) / 2 = 351.5, which
                                                                                                ' CInt rounds to 352. infoTopY becomes 30 + 124 + 10
                                                                                                ' = 164, the y of the header rule.
                                                                                                Dim logoX As Integer = CInt((827 - logoSize) / 2)
                                                                                                Dim logoY As Integer = 30
                                                                                                Dim infoTopY As Integer = logoY + logoSize + 10
                                                                                                Dim logoPath As String = System.IO.Path.Combine(Application.StartupPath, "logo.png")
                                                                                                ' The logo is optional: when logo.png is missing
                                                                                                ' beside the executable, the header prints without
                                                                                                ' it and the layout still keeps its space.
                                                                                                If System.IO.File.Exists(logoPath) Then
                                                                                                    ' The bitmap is disposed right after drawing, so the
                                                                                                    ' image file isn't held open between pages.
                                                                                                    Using logoImg As New Bitmap(logoPath)
                                                                                                        g.DrawImage(logoImg, logoX, logoY, logoSize, logoSize)
                                                                                                    End Using
                                                                                                End If

                                                                                                ' --- Infos dentiste (gauche, auto-shrink largeur) ---
                                                                                                Dim drBlockW As Single = logoX - ML - 10
                                                                                                ' Line breaks become spaces so the dentist info
                                                                                                ' measures and prints as a single line, and a null
                                                                                                ' InfosDr becomes an empty string. With logoX = 352
                                                                                                ' the block is 352 - 50 - 10 = 292 wide and ends 10
                                                                                                ' units left of the logo.
                                                                                                Dim drText As String = (If(PublicVar.InfosDr, "")).Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ").Trim()
                                                                                                Dim drSize As Single = fDr.Size
                                                                                                Dim fDrUsed As Font = New Font("Segoe UI", drSize, FontStyle.Bold)
                                                                                                ' Shrinks the font half a point at a time from 10
                                                                                                ' until the text fits in 292, stopping at 6 points;
                                                                                                ' past that floor the text is clipped by the layout
                                                                                                ' rectangle. Each replaced font is disposed before
                                                                                                ' the next one is created.
                                                                                                Do While g.MeasureString(drText, fDrUsed, 10000, sfNW).Width > drBlockW AndAlso drSize > 6
                                                                                                    drSize -= 0.5F
                                                                                                    fDrUsed.Dispose()
                                                                                                    fDrUsed = New Font("Segoe UI", drSize, FontStyle.Bold)
                                                                                                Loop
                                                                                                ' The height of that single line at its final size
                                                                                                ' places the InfosSuite text 4 units below it. That
                                                                                                ' second block fills whatever space is left down to
                                                                                                ' infoTopY and wraps inside it.
                                                                                                Dim drHeight As Single = g.MeasureString(drText, fDrUsed, 10000, sfNW).Height
                                                                                                g.DrawString(drText, fDrUsed, Brushes.Black, New RectangleF(ML, logoY, drBlockW, drHeight + 2), sfNW)
                                                                                                fDrUsed.Dispose()
                                                                                                g.DrawString(If(PublicVar.InfosSuite, ""), fSmall, bGray, New RectangleF(ML, CSng(logoY + drHeight + 4), drBlockW, infoTopY - (logoY + drHeight + 4)))

                                                                                                ' --- Ligne navy sous l'en-tête ---
                                                                                                g.DrawLine(penNavy, ML, infoTopY, 827 - ML, infoTopY)

                                                                                                ' --- Bloc facture (droite) ---
                                                                                                Dim factBlockY As Integer = infoTopY + 10
                                                                                                ' The invoice number and date are right-aligned in a
                                                                                                ' 300-wide box that ends at the right margin,
                                                                                                ' starting at factBlockY = 164 + 10 = 174.
                                                                                                Dim numLbl As String = "Facture N° " & FactNumTxt
                                                                                                g.DrawString(numLbl, fTitle, bNavy, New RectangleF(827 - ML - 300, factBlockY, 300, 22), sfR)
                                                                                                g.DrawString(FactDateTxt, fBody, bGray, New RectangleF(827 - ML - 300, factBlockY + 22, 300, 18), sfR)

                                                                                                ' --- Cadre patient arrondi, fond gris ---
                                                                                                Dim patRect As New Rectangle(ML, factBlockY + 46, pageW, 58)
                                                                                                ' The patient box starts 46 below the invoice block,
                                                                                                ' at y 220, is 58 high (bottom 278) and spans the
                                                                                                ' full content width. Its path is disposed once it
                                                                                                ' has been filled.
                                                                                                Using patPath = FactRoundRect(patRect, 8)
                                                                                                    g.FillPath(bAlt, patPath)
                                                                                                End Using
                                                                                                ' The label, name and details sit at fixed offsets
                                                                                                ' of 6, 20 and 39 inside the box and are drawn at
                                                                                                ' points rather than in rectangles, so none of them
                                                                                                ' wraps.
                                                                                                g.DrawString("PATIENT", fSmallB, bNavy, ML + 12, patRect.Y + 6)
                                                                                                g.DrawString(FactPatNom, fDr, bDark, ML + 12, patRect.Y + 20)
                                                                                                g.DrawString(FactPatInfo, fSmall, bGray, ML + 12, patRect.Y + 39)

                                                                                                ' --- Largeurs colonnes ---
                                                                                                Dim colW As Integer() = {40, pageW - 40 - 130, 130}
                                                                                                ' colX has one more entry than colW so that it holds
                                                                                                ' both left and right edges: with colW = {40, 557,
                                                                                                ' 130}, colX becomes {50, 90, 647, 777}, the last
                                                                                                ' being the right margin.
                                                                                                Dim colX As Integer() = New Integer(colW.Length) {}
                                                                                                colX(0) = ML
                                                                                                For i As Integer = 0 To colW.Length - 1
                                                                                                    colX(i + 1) = colX(i) + colW(i)
                                                                                                Next

                                                                                                ' --- En-têtes du tableau ---
                                                                                                Dim curY As Integer = patRect.Bottom + 16
                                                                                                ' curY starts 16 below the patient box, at 294.
                                                                                                ' tableStartY = 322 is where the first data row
                                                                                                ' goes, after the 24-high header and a gap of 4, and
                                                                                                ' it is used below to guarantee at least one row per
                                                                                                ' page.
                                                                                                Dim tableStartY As Integer = curY + 28
                                                                                                Using hPath = FactRoundRect(New Rectangle(ML, curY, pageW, 24), 6)
                                                                                                    g.FillPath(bNavy, hPath)
                                                                                                End Using
                                                                                                ' The header text uses the same column rectangles as
                                                                                                ' the rows: the number centred, the designation
                                                                                                ' indented by 6, and the amount right-aligned 8 in
                                                                                                ' from the column edge.
                                                                                                g.DrawString("N°", fBodyB, bWhite, New RectangleF(colX(0), curY, colW(0), 24), sfC)
                                                                                                g.DrawString("Désignation", fBodyB, bWhite, New RectangleF(colX(1) + 6, curY, colW(1), 24), sfL)
                                                                                                g.DrawString("Montant", fBodyB, bWhite, New RectangleF(colX(2), curY, colW(2) - 8, 24), sfEV)
                                                                                                curY += 28

                                                                                                ' --- Lignes (avec retour à la ligne sur la désignation) ---
                                                                                                Dim ttcY As Integer = 899     ' bas du tableau
                                                                                                ' ttcY = 899 is the lowest y a row may reach. A null
                                                                                                ' FactDt counts as zero rows, so the loop is skipped
                                                                                                ' and the totals print at once.
                                                                                                Dim lignes As Integer = If(FactDt IsNot Nothing, FactDt.Rows.Count, 0)

                                                                                                ' Resumes from FactRow, which persists between
                                                                                                ' pages. Each printed row advances it, so a page
                                                                                                ' that ends early leaves it pointing at the first
                                                                                                ' row of the next page.
                                                                                                Do While FactRow < lignes
                                                                                                    Dim dr As DataRow = FactDt.Rows(FactRow)
                                                                                                    Dim txt As String = dr("trt").ToString().Trim()
                                                                                                    ' hauteur de la ligne selon le nombre de lignes de texte (wrap)
                                                                                                    Dim h As Single = g.MeasureString(txt, fBody, CInt(colW(1) - 10)).Height
                                                                                                    ' Row height follows the wrapped designation,
                                                                                                    ' measured at the column's text width of 557 - 10 =
                                                                                                    ' 547. A one-line height of about 15 gives max(24,
                                                                                                    ' 25) = 25, and three wrapped lines give roughly 55.
                                                                                                    Dim lineH As Integer = Math.Max(24, CInt(h) + 10)
                                                                                                    ' saut de page : la ligne déborderait du bas du tableau
                                                                                                    If (curY + lineH) > ttcY AndAlso curY > tableStartY Then Exit Do
                                                                                                    ' Shading depends on the row's overall index, not
                                                                                                    ' its place on the page, so the stripe pattern
                                                                                                    ' continues unbroken across page breaks.
                                                                                                    If FactRow Mod 2 = 1 Then
                                                                                                        g.FillRectangle(bAlt, ML, curY, pageW, lineH)
                                                                                                    End If

                                                                                                    ' Comma decimals are switched to a dot because Val
                                                                                                    ' reads only a dot, so "12,5" becomes 12.5. Val
                                                                                                    ' stops at the first character it can't read and
                                                                                                    ' gives 0 for text that doesn't start with a number.
                                                                                                    ' The N0 format then prints the amount rounded to a
                                                                                                    ' whole number with group separators.
                                                                                                    Dim px As Double = Val(dr("cout").ToString().Replace(",", "."))
                                                                                                    g.DrawString((FactRow + 1).ToString(), fBody, bGray, New RectangleF(colX(0), curY, colW(0), lineH), sfC)
                                                                                                    g.DrawString(txt, fBody, bDark, New RectangleF(colX(1) + 6, curY, colW(1) - 10, lineH), sfL)
                                                                                                    g.DrawString(px.ToString("N0"), fBody, bDark, New RectangleF(colX(2), curY, colW(2) - 8, lineH), sfEV)
                                                                                                    ' The separator is drawn along the row's bottom edge
                                                                                                    ' across the full width, from 50 to 777.
                                                                                                    g.DrawLine(penRule, ML, curY + lineH, 827 - ML, curY + lineH)
                                                                                                    curY += lineH
                                                                                                    FactRow += 1
                                                                                                Loop

                                                                                                ' --- Totaux : petites lignes (HT, TVA, TBR) + TOTAL TTC ---
                                                                                                If FactRow >= lignes Then     ' dernière page
                                                                                                    ' Totals appear only once every row has been
                                                                                                    ' printed. The block is 260 wide, right-aligned from
                                                                                                    ' x 517 to 777, and starts 14 below the last row.
                                                                                                    Dim blockW As Integer = 260
                                                                                                    Dim blockX As Integer = 827 - ML - blockW
                                                                                                    Dim tY As Integer = curY + 14
                                                                                                    ' -- petites lignes, style Designation --
                                                                                                    Dim smallLbl As String() = {"Total HT", "TVA (9 %)", "TBR (1,09 %)"}
                                                                                                    ' Labels and values are paired by index, so the two
                                                                                                    ' arrays must stay in the same order. The rates in
                                                                                                    ' the labels are text only and take no part in any
                                                                                                    ' calculation here.
                                                                                                    Dim smallVal As Decimal() = {FactHT, FactTVA, FactTBR}
                                                                                                    For i As Integer = 0 To 2
                                                                                                        ' Rows 0 and 2 are shaded, which gives the HT and
                                                                                                        ' TBR lines a background and leaves TVA plain.
                                                                                                        If i Mod 2 = 0 Then
                                                                                                            g.FillRectangle(bAlt, blockX, tY, blockW, 22)
                                                                                                        End If
                                                                                                        g.DrawString(smallLbl(i), fBody, bGray, New RectangleF(blockX + 10, tY, 120, 22), sfL)
                                                                                                        g.DrawString(smallVal(i).ToString("N2"), fBody, bDark, New RectangleF(blockX + 120, tY, 130, 22), sfEV)
                                                                                                        tY += 22
                                                                                                    Next
                                                                                                    ' -- TOTAL TTC, même style que "Montant"/Désignation (fond navy, texte blanc) --
                                                                                                    tY += 6
                                                                                                    ' After the three 22-high lines and a gap of 6, the
                                                                                                    ' TOTAL TTC box sits 72 below the block's starting
                                                                                                    ' tY and is 38 high.
                                                                                                    Dim ttcRect As New Rectangle(blockX, tY, blockW, 38)
                                                                                                    Using ttcPath As GraphicsPath = FactRoundRect(ttcRect, 8)
                                                                                                        g.FillPath(bNavy, ttcPath)
                                                                                                    End Using
                                                                                                    g.DrawString("TOTAL TTC", fBodyB, bWhite, New RectangleF(ttcRect.X + 12, ttcRect.Y, 90, ttcRect.Height), sfL)
                                                                                                    ' The amount uses the 12-point font with NoWrap and
                                                                                                    ' is right-aligned in the box, minus 100 on the left
                                                                                                    ' and 12 on the right, so a long total stays on one
                                                                                                    ' line.
                                                                                                    g.DrawString(FactTTC.ToString("N2"), fBig, bWhite, New RectangleF(ttcRect.X + 100, ttcRect.Y, ttcRect.Width - 112, ttcRect.Height), sfTTC)
                                                                                                    ' Moves 54 down, 16 past the box's 38, before the
                                                                                                    ' amount-in-words heading.
                                                                                                    tY += 54
                                                                                                    ' --- Arrêtée (lettres) ---
                                                                                                    g.DrawString("Arrêtée la présente facture à la somme de :", fSmallB, bNavy, ML, tY)
                                                                                                    ' FactLettres wraps inside a 40-high rectangle under
                                                                                                    ' the heading, and any text beyond that height isn't
                                                                                                    ' shown.
                                                                                                    g.DrawString(FactLettres, fBody, bDark, New RectangleF(ML, CSng(tY + 16), pageW, 40))
                                                                                                    e.HasMorePages = False
                                                                                                Else
                                                                                                    ' A page that stops early gets a continuation note
                                                                                                    ' just below its last row. HasMorePages makes the
                                                                                                    ' print engine call this method again, and it
                                                                                                    ' resumes at FactRow.
                                                                                                    g.DrawString("Suite page suivante...", fSmall, bGray, New RectangleF(ML, CSng(curY + 8), pageW, 16), sfR)
                                                                                                    e.HasMorePages = True
                                                                                                End If

                                                                                                ' --- Pied de page : règle + Foot + page ---
                                                                                                g.DrawLine(penRule, ML, 1107, 827 - ML, 1107)
                                                                                                ' The footer sits at fixed y positions (rule at
                                                                                                ' 1107, text from 1113, page number at 1145)
                                                                                                ' whatever the table height, and it is drawn on
                                                                                                ' every page, continuation pages included.
                                                                                                g.DrawString(CStr(If(PublicVar.Foot, "")), fFoot, bGray, New RectangleF(ML, 1113, pageW, 34), sfTC)
                                                                                                g.DrawString("Page " & FactPage, fFoot, bGray, New RectangleF(ML, 1145, pageW, 14), sfR)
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

    ' Chemin GDI+ (GraphicsPath) pour les cadres arrondis
    Private Function FactRoundRect(ByVal r As Rectangle, ByVal rad As Integer) As GraphicsPath
        ' Each corner is a quarter arc inside a d by d square, with d = 2 * rad, so rad 8 gives 16
        ' by 16 squares. The arcs run clockwise from the top-left at 180°, AddArc joins each arc
        ' to the next with a straight edge, and CloseFigure adds the left edge back to the start.
        ' The caller owns the returned path and disposes it.
        Dim p As New GraphicsPath()
        Dim d As Integer = rad * 2
        p.AddArc(r.X, r.Y, d, d, 180, 90)                  ' haut-gauche
        p.AddArc(r.Right - d, r.Y, d, d, 270, 90)          ' haut-droit
        p.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)   ' bas-droit
        p.AddArc(r.X, r.Bottom - d, d, d, 90, 90)          ' bas-gauche
        p.CloseFigure()
        Return p
    End Function

    Private Sub FlexFact0_Click(sender As Object, e As EventArgs) Handles FlexFact0.Click
        ' Any click switches the grid to keyboard and mouse editing, and BeforeEdit then decides
        ' cell by cell whether an edit may start.
        FlexFact0.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
    End Sub

    Private Sub FlexFact0_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexFact0.BeforeEdit
        With FlexFact0
            ' Row 0 is the header row and column 0 is never editable, so both cancel the edit.
            If e.Row < 1 Then
                e.Cancel = True
                Exit Sub
            End If
            If e.Col = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            ' An amount in column 2 can be entered only once column 1 on the same row holds text;
            ' a blank or spaces-only designation blocks it.
            If e.Col = 2 Then
                If .TextMatrix(e.Row, 1).Trim = "" Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End With
    End Sub

    Private Sub FlexFact0_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexFact0.AfterEdit
        ' The same three steps, in the same order, follow a Delete in KeyDown, so an edited cell
        ' and a cleared row leave the form in the same state.
        FlexFact0UPD()
        CalcFact()
        SyncHistoGLBSelection()
    End Sub

    Private Sub FlexFact0_KeyDown(sender As Object, e As KeyEventArgs) Handles FlexFact0.KeyDown
        ' Delete blanks the designation and amount of the current row instead of removing the row,
        ' so the grid keeps its row count. The header row is ignored.
        If e.KeyCode <> Keys.Delete Then Exit Sub
        With FlexFact0
            If .Row < 1 Then Exit Sub
            .TextMatrix(.Row, 1) = ""
            .TextMatrix(.Row, 2) = ""
            FlexFact0UPD()
            CalcFact()
            SyncHistoGLBSelection()
            ' Marking the key as handled stops the grid from also processing it.
            e.Handled = True
        End With
    End Sub
    Private Sub FrmFC_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    Private Sub CmdFactSave1_Click(sender As Object, e As EventArgs) Handles CmdFactSave1.Click
        ' A patient code that is empty or reads as 0 through Val stops the save before anything
        ' else is checked.
        If String.IsNullOrWhiteSpace(TxtFact0.Text) OrElse Val(TxtFact0.Text) = 0 Then
            MsgBox("Choisissez un patient.", MsgBoxStyle.Exclamation, "Patient requis")
            Exit Sub
        End If

        Dim montantCharge As Decimal = 0
        ' The total label is normalised before parsing: spaces and the culture's group separator
        ' are removed, a comma becomes a dot, and the text is read with the invariant culture, so
        ' "12 500,00" gives 12500. If parsing fails, TryParse leaves 0 and the save is refused as
        ' empty.
        Decimal.TryParse(lblFact5.Text.Replace(" ", "").Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "").Replace(",", "."), Globalization.NumberStyles.Any,
                         Globalization.CultureInfo.InvariantCulture, montantCharge)
        If montantCharge <= 0 Then
            MsgBox("Sélectionnez ou saisissez les soins à facturer.", MsgBoxStyle.Exclamation, "Facture vide")
            Exit Sub
        End If

        ' A blank invoice number gets the next one from LoadNewFact and is written back into the
        ' box, so ExistFact below checks that number.
        If String.IsNullOrWhiteSpace(TxtFact2.Text) Then TxtFact2.Text = LoadNewFact().ToString()

        Dim numFact As String = TxtFact2.Text.Trim()
        ' An unset date falls back to today, the same fallback ExistFact uses, so the duplicate
        ' check and the saved record agree on the year.
        Dim sDate As Date = If(TxtFact3.Value = Nothing, Date.Now.Date, TxtFact3.Value.Date)

        ' A duplicate only triggers a warning: answering Yes saves a second invoice with the same
        ' number and year.
        If ExistFact() Then
            If MsgBox("Cette facture (N° " & numFact & ") existe déjà pour l'année " & Year(sDate) & ". Voulez-vous quand même enregistrer ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmation") = MsgBoxResult.No Then Exit Sub
        End If
        Dim DAT As String
        If Len(numFact) = 3 Then DAT = numFact & "/" & Year(sDate)
        ' The amount goes through ValInt, the date is formatted with PublicVar.FDT, and the last
        ' argument is the number joined to the year with a slash.
        SaveFact(numFact, sDate.ToString(PublicVar.FDT), TxtFact0.Text, ValInt(montantCharge), numFact & "/" & Year(sDate))
        MsgBox("Facture enregistrée avec succès.", MsgBoxStyle.Information, "Enregistrement")


    End Sub

    Private Function ExistFact() As Boolean
        Dim Existe As Boolean = False
        ' A number of 0 or non-numeric text counts as not existing, and the database isn't
        ' queried.
        If Val(TxtFact2.Text) = 0 Then
            Existe = False
        Else
            Dim sDate As Date = If(TxtFact3.Value = Nothing, Date.Now.Date, TxtFact3.Value.Date)
            ' Matches on the numeric value of the number and on the year of datef, so a number may
            ' be reused in another year. Val drops leading zeros, so "045" and "45" match the same
            ' rows here.
            Dim sSql As String = "Select num from fact where numf=" & Val(TxtFact2.Text) & " and year(datef)=" & Year(sDate)
            Using myConnection = New SqlConnection(CStr(PublicVar.DataSRC))
                myConnection.Open()
                Using SqlComm = New SqlCommand(sSql, myConnection)
                    Using reader As SqlDataReader = SqlComm.ExecuteReader()
                        ' Only whether a row exists matters; the returned num column isn't read.
                        If reader.HasRows Then
                            Existe = True
                        End If
                    End Using
                End Using
            End Using
        End If
        Return Existe
    End Function

    Private Sub CmdMed_Click(sender As Object, e As EventArgs) Handles CmdMed.Click
        ' Selects tab 7 and passes the same index to SetCmd before the panels are resized and the
        ' grid is refreshed.
        TabFC.SelectedIndex = 7
        SetCmd(7)
        ResizeControles()
        FlexSMRef()
    End Sub
    Private Sub ResizeControles()
        ' Five panels share the width of Flayot2 evenly, each a fifth of it minus 22: a 1000-wide
        ' layout gives 200 - 22 = 178 per panel. The division yields a Double, which is rounded
        ' when stored as an integer width.
        PNL2.Width = Flayot2.Width / 5 - 22
        PNL3.Width = PNL2.Width
        PNL4.Width = PNL2.Width
        PNL5.Width = PNL2.Width
        PNL6.Width = PNL2.Width
    End Sub

    Private Sub MenuDocChargeBrowse_Click(sender As Object, e As EventArgs) Handles MenuDocChargeBrowse.Click
        ' DocChargeSource is cleared first, so a cancelled dialog, or a charge that already has a
        ' number, leaves no pending file to copy later.
        DocChargeSource = ""
        ' The charge number names the destination file. An empty string means the charge has no
        ' number yet, and the copy is deferred.
        Dim N As String = NumCharge.ToString()
        Dim SourcePath As String = ""

        ' --- 1. Ouverture de la boîte de dialogue ---
        Using dlg As New OpenFileDialog()
            dlg.Title = "Sélectionner le document de la charge"
            dlg.Filter = "Documents|*.pdf;*.doc;*.docx;*.jpg;*.jpeg;*.png;*.bmp;*.tif;*.tiff|Tous les fichiers|*.*"
            dlg.FilterIndex = 1
            dlg.Multiselect = False
            dlg.CheckFileExists = True

            ' Cancelling leaves the existing document and preview untouched.
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            SourcePath = dlg.FileName
        End Using

        ' --- 2. Recherche de l'ancien fichier associé ---
        Dim OldFile As String = TrouverFichierCharge(N)

        ' --- 3. Libérer l'aperçu pour éviter que Windows verrouille le fichier ---
        If PicDocCharge.BackgroundImage IsNot Nothing Then
            ' The old image is detached from the control before it is disposed, so the control
            ' never holds a disposed image.
            Dim old = PicDocCharge.BackgroundImage
            PicDocCharge.BackgroundImage = Nothing
            old.Dispose()
        End If

        ' --- 4. Copie du nouveau fichier, puis suppression de l'ancien ---
        If Trim(N) <> "" Then
            Dim Extension As String = System.IO.Path.GetExtension(SourcePath)
            ' The destination keeps the source's extension and is named after the charge number
            ' alone, in the Charges folder on PublicVar.ServerName's share. For example, charge
            ' 125 with scan.pdf becomes 125.pdf there.
            Dim DestPath As String = System.IO.Path.Combine("\\" & PublicVar.ServerName & "\Fennedex\Charges", N & Extension)
            Try
                ' Copying is skipped when the user picks the file already stored at the
                ' destination, because copying a file onto itself would fail.
                If Not String.Equals(System.IO.Path.GetFullPath(SourcePath), System.IO.Path.GetFullPath(DestPath), StringComparison.OrdinalIgnoreCase) Then
                    ' Attributes are reset to Normal first, so a read-only file at the destination
                    ' can be overwritten.
                    If System.IO.File.Exists(DestPath) Then System.IO.File.SetAttributes(DestPath, IO.FileAttributes.Normal)
                    System.IO.File.Copy(SourcePath, DestPath, True)
                End If
                ' The old file is only removed once the new one is in place.
                If OldFile <> "" AndAlso System.IO.File.Exists(OldFile) AndAlso Not String.Equals(System.IO.Path.GetFullPath(OldFile), System.IO.Path.GetFullPath(DestPath), StringComparison.OrdinalIgnoreCase) Then
                    ' A failed delete is reported but doesn't undo the copy or stop the preview
                    ' reload.
                    Try
                        System.IO.File.SetAttributes(OldFile, IO.FileAttributes.Normal)
                        System.IO.File.Delete(OldFile)
                    Catch ex2 As Exception
                        MessageBox.Show("Impossible de supprimer l'ancien fichier :" & vbCrLf & ex2.Message,
                                    "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' Reloads the preview only after a copy with no exceptions; on any error the
                ' preview stays empty, because it was released above.
                ChargerDocCharge()
            Catch ex As UnauthorizedAccessException
                MessageBox.Show("Accès refusé au dossier réseau :" & vbCrLf & ex.Message,
                            "Erreur d'accès", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As IO.IOException
                MessageBox.Show("Erreur d'entrée/sortie :" & vbCrLf & ex.Message,
                            "Erreur IO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                MessageBox.Show("Erreur inattendue :" & vbCrLf & ex.Message,
                            "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            DocChargeSource = SourcePath 'Copier après validation
        End If

    End Sub

    ''' <summary>
    ''' Copies a file using the same destination rule as the browse handler, the charge number plus
    ''' the source's extension in the Charges folder, overwriting any existing file. The parameters
    ''' are untyped, so N and sSourceFile arrive as Object and are converted where they are used.
    ''' </summary>
    Private Sub CopyFileCharge(N, sSourceFile)
        Dim sDestFile As String
        Dim Extension As String
        Extension = System.IO.Path.GetExtension(sSourceFile)

        sDestFile = System.IO.Path.Combine("\\" & PublicVar.ServerName & "\Fennedex\Charges", N & Extension)
        Try
            System.IO.File.Copy(sSourceFile, sDestFile, True)
            ' Success and each kind of failure are reported in a message box. Nothing is returned,
            ' so callers can't tell whether the copy happened.
            MessageBox.Show("Document copié avec succès :" & vbCrLf & sDestFile, "Succès", MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
        Catch ex As UnauthorizedAccessException
            MessageBox.Show("Accès refusé au dossier réseau :" & vbCrLf & ex.Message, "Erreur d'accès",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As IO.IOException
            MessageBox.Show("Erreur d'entrée/sortie :" & vbCrLf & ex.Message, "Erreur IO", MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Erreur inattendue :" & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

End Class
