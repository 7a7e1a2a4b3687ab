' Drives the billing form's tab navigation, the invoice entry grid FlexFact0 and the invoice
' history search. Buttons switch TabFC pages and bold the active button through SetCmd. Typing a
' patient code in TxtFact0 loads that patient's details from the Patient table. Clicking a row of
' the history grid FlexHistoGLB toggles its designation in FlexFact0; FlexFact0UPD then compacts
' and renumbers the lines, CalcFact totals them into TTCF and the labels, and
' SyncHistoGLBSelection shades the history rows present in the invoice. A separate search lists
' saved invoices in FlexFactH by date range and optional patient.
Option Strict Off
Option Explicit On

Imports System.Globalization
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid.Classic

Partial Public Class FrmFC
  Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Bolds the button matching index i and sets the other seven to regular weight. Callers
        ''' pass the same value they assign to TabFC.SelectedIndex, so 0 bolds CmdGlobal and 5 bolds
        ''' CmdStat. Any other value leaves all eight regular.
        ''' </summary>
        Private Sub SetCmd(i As Integer)
            Dim Super As New Font("Lato", 12, FontStyle.Regular)
            Dim SuperB As New Font("Lato", 12, FontStyle.Bold)

        ' Every button is reset first so that only one stays bold after the Select Case below.
        CmdGlobal.Font = Super
        CmdCaisse.Font = Super
        CmdFact.Font = Super
        CmdAchat.Font = Super
        CmdDist.Font = Super
        CmdStat.Font = Super
        CmdPat.Font = Super
        CmdMed.Font = Super

        Select Case i

            Case 0
                CmdGlobal.Font = SuperB

            Case 1
                CmdCaisse.Font = SuperB

            Case 2
                CmdFact.Font = SuperB

            Case 3
                CmdAchat.Font = SuperB

            Case 4
                CmdDist.Font = SuperB

            Case 5
                CmdStat.Font = SuperB

            Case 6
                CmdPat.Font = SuperB

            Case 7
                CmdMed.Font = SuperB

        End Select

    End Sub

    Public Sub CmdGlobal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGlobal.Click

        TabFC.SelectedIndex = 0

        SetCmd(0)

    End Sub

    Private Sub CmdCaisse_Click_1(sender As Object, e As EventArgs) Handles CmdCaisse.Click

        TabFC.SelectedIndex = 1

        SetCmd(1)

    End Sub

    Public Sub CmdFact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFact.Click

        TabFC.SelectedIndex = 2

        SetCmd(2)

        ' The grid is rebuilt only when it lacks its three columns or a data row, so lines already
        ' entered survive switching tabs and coming back.
        If FlexFact0.Cols < 3 OrElse FlexFact0.Rows < 2 Then
            FlexFact0Ref()
        End If

        ' A new invoice number is fetched only when the box is blank or reads as zero. Val of
        ' non-numeric text gives 0, so such text is also replaced.
        If String.IsNullOrWhiteSpace(TxtFact2.Text) OrElse Val(TxtFact2.Text) = 0 Then
            TxtFact2.Text = LoadNewFact().ToString
        End If

        ' Date.MinValue marks a date picker that was never set.
        If TxtFact3.Value = Date.MinValue Then TxtFact3.Value = Date.Now

        ' Copying the patient number fires TxtFact0_TextChanged, which loads the patient. The
        ' inequality check avoids rerunning that load when the number is already shown.
        If Val(FrmPat.NPAT) <> 0 AndAlso TxtFact0.Text <> FrmPat.NPAT.ToString Then
            TxtFact0.Text = FrmPat.NPAT.ToString
        End If

    End Sub

    Public Sub CmdAchat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAchat.Click

        TabFC.SelectedIndex = 3

        SetCmd(3)

        FlexChargeRef()

    End Sub

    Private Sub CmdDist_Click(sender As Object, e As EventArgs) Handles CmdDist.Click
        TabFC.SelectedIndex = 4

        SetCmd(4)

    End Sub

    Private Sub CmdStat_Click(sender As Object, e As EventArgs) Handles CmdStat.Click

        TabFC.SelectedIndex = 5

        SetCmd(5)

        FlexStatGenRef()

    End Sub

    ''' <summary>
    ''' Resets the invoice grid to a header plus 11 empty lines. Its columns N°, Désignation and
    ''' Montant are sized to 8%, 70% and 20% of the grid width, and the cursor is placed on the
    ''' first designation cell, ready for typing.
    ''' </summary>
    Private Sub FlexFact0Ref()
        With FlexFact0
            .Clear()
            .Rows = 12
            .Cols = 3
            .FixedRows = 1
            .FixedCols = 0
            .Set_TextMatrix(0, 0, "N°")
            .Set_ColWidth(0, .Width * 0.08)
            .Set_ColAlignment(0, AlignmentSettings.flexAlignCenterCenter)
            .Set_TextMatrix(0, 1, "Désignation")
            .Set_ColWidth(1, .Width * 0.7)
            .Set_ColAlignment(1, AlignmentSettings.flexAlignLeftCenter)
            .Set_TextMatrix(0, 2, "Montant")
            .Set_ColWidth(2, .Width * 0.2)
            .Set_ColAlignment(2, AlignmentSettings.flexAlignRightCenter)
            ' Amounts show with thousands grouping and no decimals.
            .Set_ColFormat(2, "#,##0")

            For i As Integer = 0 To .Cols - 1
                .Set_FixedAlignment(i, AlignmentSettings.flexAlignCenterCenter)
            Next

            .Editable = EditableSettings.flexEDKbdMouse  ' garde la saisie
            .AllowSelection = True

            ' Clear has already run; this loop also writes empty strings explicitly into every
            ' data row.
            For i As Integer = 1 To .Rows - 1
                .Set_TextMatrix(i, 0, "")
                .Set_TextMatrix(i, 1, "")
                .Set_TextMatrix(i, 2, "")
            Next
            .Row = 1
            .Col = 1
        End With
    End Sub

    ''' <summary>
    ''' Only the drawn text of column 1 in data rows goes through TypeAct; the stored cell value is
    ''' left as loaded.
    ''' </summary>
    Private Sub FlexHistoGLB_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles FlexHistoGLB.OwnerDrawCell
        If e.Col >= 0 AndAlso e.Row >= 1 AndAlso e.Col = 1 Then
            e.Text = TypeAct(e.Text)
        End If
    End Sub

    ''' <summary>
    ''' Every change clears the previous patient's details first, so stale data never sits beside a
    ''' new code.
    ''' </summary>
    Private Sub TxtFact0_TextChanged(sender As Object, e As EventArgs) Handles TxtFact0.TextChanged

        TxtFact1.Text = ""
        TxtInfoPat1.Text = ""
        TxtInfoPat3.Text = ""
        TxtInfoPat4.Text = ""
        TxtInfoPat5.Text = ""

        ' A code of zero, including empty or non-numeric text, also empties the history grid and
        ' stops before any query.
        If ValInt(TxtFact0.Text) = 0 Then
            FlexHistoGLB.DataSource = Nothing
            FlexHistoGLB.Clear()
            Exit Sub
        End If

        ' The ValInt result is concatenated, so the query always compares the code against an
        ' integer.
        Dim sSql As String = "Select adr, tel, groupe, patient from Patient where code=" & ValInt(TxtFact0.Text)

        Using SqlConn As New SqlClient.SqlConnection(DataSRC)
            SqlConn.Open()

            Using SqlCmd As New SqlClient.SqlCommand(sSql, SqlConn)
                Using Reader As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
                    If Reader.Read() Then
                        ' Patient trouvé
                        TxtFact1.Text = Reader("patient").ToString
                        TxtInfoPat3.Text = Reader("adr").ToString
                        TxtInfoPat4.Text = Reader("tel").ToString
                        TxtInfoPat5.Text = Reader("groupe").ToString
                        ' The text colour shows the lookup result: black when found, red when no
                        ' patient has this code.
                        TxtFact0.ForeColor = Color.Black
                    Else
                        ' Aucun patient
                        TxtFact0.ForeColor = Color.Red
                    End If
                End Using
            End Using
        End Using

        ' Runs whether or not the patient was found, after the connection has been closed.
        LoadPatSoinGLBF()

    End Sub

    ' ****** Mettre à jour histo *****
    Private Sub FlexHistoGLB_Click(sender As Object, e As EventArgs) Handles FlexHistoGLB.Click
        ' Row 0 is the header, so clicks there are ignored.
        Dim r As Integer = FlexHistoGLB.Row
        If r < 1 Then Exit Sub

        ' Mémoriser l'état avant ajout pour scroller si on est en bas
        Dim prevTop As Integer = FlexHistoGLB.TopRow

        ' In the history grid, column 2 holds the designation used as the match key and column 3
        ' holds its amount.
        Dim desig As String = FlexHistoGLB.TextMatrix(r, 2).Trim()
        Dim montant As String = FlexHistoGLB.TextMatrix(r, 3).Trim()
        If desig = "" Then Exit Sub

        ' -- Déjà présent ? On le SUPPRIME du devis (toggle)
        Dim rowToRemove As Integer = -1
        ' The match is trimmed and case-insensitive, the same comparison SyncHistoGLBSelection
        ' uses, so a row shaded there is the row found here.
        For i As Integer = 1 To FlexFact0.Rows - 1
            If FlexFact0.TextMatrix(i, 1).Trim.Equals(desig, StringComparison.OrdinalIgnoreCase) Then
                rowToRemove = i
                Exit For
            End If
        Next
        ' Removal only blanks the cells; FlexFact0UPD below closes the gap and renumbers.
        If rowToRemove > 0 Then
            FlexFact0.TextMatrix(rowToRemove, 1) = ""
            FlexFact0.TextMatrix(rowToRemove, 2) = ""
        Else
            ' -- Pas présent : ajout en dessous de la dernière ligne remplit
            Dim idx As Integer = -1
            For i As Integer = 1 To FlexFact0.Rows - 1
                If FlexFact0.TextMatrix(i, 1).Trim() = "" Then
                    idx = i : Exit For
                End If
            Next
            ' When no empty line is left, one row is appended, so the grid grows instead of
            ' overwriting a line.
            If idx = -1 Then
                FlexFact0.Rows += 1
                idx = FlexFact0.Rows - 1
            End If
            FlexFact0.TextMatrix(idx, 1) = desig
            ' Spaces and group separators are stripped and a comma becomes a dot, so Val reads "1
            ' 500,50" as 1500.5 before it is reformatted with grouping and no decimals. A
            ' non-positive result keeps the original text.
            Dim puNew As Double = Val(montant.Replace(" ", "").Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "").Replace(",", "."))
            If puNew > 0 Then
                FlexFact0.TextMatrix(idx, 2) = Format(puNew, "#,##0")
            Else
                FlexFact0.TextMatrix(idx, 2) = montant
            End If
        End If

        ' Remettre le devis en ordre + recalcul montants/TTC
        FlexFact0UPD()
        ' Must follow FlexFact0UPD so that totals are taken from the compacted grid.
        CalcFact()

        ' ***** Histo : resynchroniser les couleurs *****
        SyncHistoGLBSelection()

        ' SyncHistoGLBSelection moves Row and Col while painting. The clicked row and scroll
        ' position are put back here, each only if it is still within the grid.
        If r < FlexHistoGLB.Rows Then FlexHistoGLB.Row = r
        If prevTop < FlexHistoGLB.Rows Then FlexHistoGLB.TopRow = prevTop

    End Sub

    ''' <summary>
    ''' Shades each history row whose designation appears in the invoice grid with C, and every
    ''' other row white, across all columns. Any exception is swallowed, so a grid that is not ready
    ''' keeps its current colours.
    ''' </summary>
    Private Sub SyncHistoGLBSelection()
        Try
            If FlexHistoGLB.Rows <= 1 Then Exit Sub  ' ne pas toucher à l'entête

            ' 1) Collecter les "Designation" présentes dans le devis (FlexFact0 col 1)
            Dim wanted As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 1 To FlexFact0.Rows - 1
                Dim s As String = FlexFact0.TextMatrix(i, 1).Trim
                If s <> "" Then wanted.Add(s)
            Next

            ' 2) Parcourir l'histo et forcer la couleur de TOUTES les cellules de chaque ligne
            With FlexHistoGLB
                For r As Integer = 1 To .Rows - 1
                    Dim key As String = .TextMatrix(r, 2).Trim   ' col 2 = Désignation dans l'histo
                    Dim bg As Color = If(wanted.Contains(key), C, Color.White)

                    For col As Integer = 0 To .Cols - 1
                        ' The classic grid addresses CellBackColor through the current Row and
                        ' Col, which is why the caller must restore its selection afterwards.
                        .Row = r : .Col = col
                        ' n'écrire que si différent → évite des recalculs inutiles
                        If .CellBackColor <> bg Then
                            .CellBackColor = bg
                        End If
                    Next
                Next
            End With
        Catch ex As Exception
            ' en cas de problème (ex: flex non prêt), on ne bloque pas l'UI
        End Try
    End Sub

    ''' <summary>
    ''' Sums the invoice amounts into TTCF and fills the count and breakdown labels. A line adds to
    ''' the total if either cell is filled, but counts as an act only if its designation is filled.
    ''' An amount that fails to parse adds 0.
    ''' </summary>
    Private Sub CalcFact()
        ' 1) Totaliser les montants + compter les actes (lignes avec libellé non vide)
        Dim nbActes As Integer = 0
        Dim ttc As Decimal = 0D

        With FlexFact0
            For i As Integer = 1 To .Rows - 1
                Dim libelle As String = .TextMatrix(i, 1).Trim()
                Dim montantTxt As String = .TextMatrix(i, 2).Trim()

                If libelle <> "" OrElse montantTxt <> "" Then
                    ' Parse robuste (espaces, virgule, point)
                    Dim v As Decimal = 0D
                    ' After the spaces and group separators are stripped and a comma becomes a
                    ' dot, the text is parsed with the invariant culture, so "1 500,50" gives
                    ' 1500.50.
                    Decimal.TryParse(montantTxt.Replace(" ", "").Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "").Replace(",", "."),
                                     Globalization.NumberStyles.Any,
                                     Globalization.CultureInfo.InvariantCulture,
                                     v)
                    If libelle <> "" Then nbActes += 1
                    ttc += v
                End If
            Next
        End With

        ' TTCF is a field, so the total stays available after this method returns.
        TTCF = ttc


        Me.lblFact1.Text = nbActes.ToString()

        ' 3) Remplir la maquette (montants HT, TVA, UM, TTC)
        If ttc <= 0D Then
            Me.lblFact2.Text = "0"
            Me.lblFact3.Text = "0"
            Me.lblFact4.Text = "0"
            Me.lblFact5.Text = "0"
            Exit Sub
        End If

        ' The divisor is 1 + 0.09 + 0.0109, so ht + tva + um adds back to ttc. For a ttc of 11009,
        ' ht is 10000, tva is 900 and um is 109.
        Dim ht As Decimal = (ttc / 1.1009D)
        Dim tva As Decimal = (ht * 0.09D)
        Dim um As Decimal = (ht * 0.0109D)

        Me.lblFact2.Text = ht.ToString("N2")
        Me.lblFact3.Text = tva.ToString("N2")
        Me.lblFact4.Text = um.ToString("N2")
        Me.lblFact5.Text = ttc.ToString("N2")
    End Sub

    ''' <summary>
    ''' Compacts the invoice grid. Non-empty lines move up in their original order, are renumbered
    ''' "1)", "2)" and so on, and the grid is resized to leave at least three blank lines. Errors
    ''' are swallowed, leaving the grid as it stood when the failure occurred.
    ''' </summary>
    Private Sub FlexFact0UPD()
        Try
            With FlexFact0
                ' Mémoriser la sélection courante (si utile)
                Dim selRow As Integer = .Row
                Dim selCol As Integer = .Col

                ' 1) Récupérer uniquement les lignes NON vides (descrip ou montant)
                Dim items As New List(Of Tuple(Of String, String)) ' (Désignation, MontantBrutTexte)
                For i As Integer = 1 To .Rows - 1
                    Dim desig As String = .TextMatrix(i, 1).Trim()
                    Dim montant As String = .TextMatrix(i, 2).Trim()
                    If desig <> "" OrElse montant <> "" Then
                        items.Add(Tuple.Create(desig, montant))  ' ← on NE force PAS "0"
                    End If
                Next

                ' 2) Ajuster le nombre de lignes (min 10 comme à l’origine)
                Dim neededRows As Integer = Math.Max(10, items.Count + 3)
                .Rows = neededRows + 1

                ' 3) Réécrire les lignes

                ' On clear tout sous l’entête
                For i As Integer = 1 To .Rows - 1
                    .TextMatrix(i, 0) = ""
                    .TextMatrix(i, 1) = ""
                    .TextMatrix(i, 2) = ""
                Next

                ' Remplir avec les lignes non vides (le reste reste vide)
                For i As Integer = 0 To items.Count - 1
                    Dim row As Integer = i + 1
                    .TextMatrix(row, 0) = (i + 1).ToString & ")"
                    .TextMatrix(row, 1) = items(i).Item1
                    ' Afficher tel quel sauf si c'est un nombre : alors on formate
                    Dim m As String = items(i).Item2
                    ' An empty amount stays blank. A positive numeric amount is regrouped with no
                    ' decimals, and anything else is shown exactly as typed.
                    If m <> "" Then
                        Dim d As Double = Val(m.Replace(" ", "").Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "").Replace(",", "."))
                        If d > 0 Then m = Format(d, "#,##0")
                        .TextMatrix(row, 2) = m
                    End If
                Next

                ' 4) Restaurer une sélection sûre (à l'intérieur des bornes)
                If selRow >= 1 AndAlso selRow < .Rows Then .Row = selRow
                If selCol >= 0 AndAlso selCol < .Cols Then .Col = selCol
            End With
        Catch ex As Exception
            ' facultatif : gérer/logger
        End Try
    End Sub

    ''' <summary>
    ''' Starts a fresh invoice grid, sets FromFrm to "FC" and opens the patient list modally, so
    ''' this handler waits until that list closes.
    ''' </summary>
    Private Sub CmdOpenPat_Click(sender As Object, e As EventArgs) Handles CmdOpenPat.Click
        FlexFact0Ref()
        FromFrm = "FC"
        FrmListPat.ShowDialog()

    End Sub

    Private Sub CmdFactNum_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the patient list non-modally, disables this form so it takes no input while the list
    ''' is shown, and sets FromFrm to "FCH".
    ''' </summary>
    Private Sub CmdOpenPatH_Click(sender As Object, e As EventArgs) Handles CmdOpenPatH.Click

        FrmListPat.Show()
        Me.Enabled = False
        FromFrm = "FCH"
    End Sub


    ''' <summary>
    ''' Looks up the history filter's patient through the shared Conn and RD reader, reading columns
    ''' by position. Column 2 fills the name, and columns 5, 6 and 10 fill the info label, one per
    ''' line.
    ''' </summary>
    Private Sub TxtFactH2_TextChanged(sender As Object, e As EventArgs) Handles TxtFactH2.TextChanged

        TxtFactH3.Text = ""
        LblInfoPatH.Text = ""
        ' An empty code clears the display and stops without querying.
        If TxtFactH2.Text = "" Then Exit Sub
        SSQL = "Select * from Patient where code='" & ValInt(TxtFactH2.Text) & "'"
        Conn(DataSRC, SSQL)
        RD.Read()
        ' HasRows is checked after Read, so a code that matches no patient only turns the text
        ' red.
        If RD.HasRows Then
            TxtFactH3.Text = RD(2)
            LblInfoPatH.Text = RD(5) & vbCrLf & RD(6) & vbCrLf & RD(10)
            TxtFactH2.ForeColor = Color.Black
        Else
            TxtFactH2.ForeColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' Lists invoices dated between the two pickers, newest first and optionally for one patient.
    ''' It shows them in FlexFactH with an icon column and reports the invoice count and the sum of
    ''' TTC.
    ''' </summary>
    Private Sub CmdFactHFind_Click(sender As Object, e As EventArgs) Handles CmdFactHFind.Click

        With FlexFactH
            Dim Montant As Integer = 0
            Dim SQL = "SELECT Fact.datef,Fact.factnum, Fact.ttc,  patient.patient,  Fact.num FROM  Fact LEFT OUTER JOIN  patient ON Fact.codep = patient.code where fact.datef>='" & TxtFactH0.Value.ToString(FDT) & "' And fact.datef<='" & TxtFactH1.Value.ToString(FDT) & "'"
            ' The patient filter is added only when PatExist accepts the typed code; otherwise
            ' every patient in the date range is listed.
            If PatExist(TxtFactH2.Text) Then SQL = SQL & " And codep='" & TxtFactH2.Text.Replace("'", "''") & "'"
            SQL = SQL & " Order by fact.datef DESC "
            ConnDT(DataSRC, SQL)
            Dim Adp = New SqlClient.SqlDataAdapter(PublicVar.CMD)
            Dim dt = New DataTable()
            Adp.Fill(dt)

            ' Binding gives the five query columns in order: date, number, TTC, patient and
            ' Fact.num. One more column is then added as column 5 to hold the invoice icon.
            .DataSource = dt
            .Cols = .Cols + 1
            .Set_TextMatrix(0, 0, "Date")
            .Set_ColAlignment(0, AlignmentSettings.flexAlignCenterBottom)
            .Set_ColWidth(0, .Width * 0.2)
            .Set_TextMatrix(0, 1, "N°")
            .Set_ColAlignment(1, AlignmentSettings.flexAlignCenterBottom)
            .Set_ColWidth(1, .Width * 0.2)
            .Set_TextMatrix(0, 2, "TTC")
            .Set_ColAlignment(2, AlignmentSettings.flexAlignRightTop)
            .Set_ColWidth(2, .Width * 0.2)
            .Set_ColFormat(2, "#,##0.00")
            .Set_TextMatrix(0, 3, "Patient")
            .Set_ColWidth(3, .Width * 0.3)
            .Set_ColAlignment(1, AlignmentSettings.flexAlignLeftCenter)
            .Set_TextMatrix(0, 5, "Facture")
            .Set_ColAlignment(3, AlignmentSettings.flexAlignCenterCenter)
            .Set_ColWidth(4, .Width * 0.1)
            ' Column 4, holding the Fact.num value, stays in the grid but is hidden.
            .Set_ColHidden(4, True)
            For i As Integer = 0 To .Cols - 1
                .Set_FixedAlignment(i, AlignmentSettings.flexAlignCenterBottom)
            Next
            ' Col stays at 5 while Row walks the data rows, so each CellPicture lands in the icon
            ' column.
            .Col = 5
            For i As Integer = 1 To .Rows - 1
                ' With Option Strict Off, the TTC cell text is converted implicitly before it is
                ' added to the Integer total.
                Montant += .TextMatrix(i, 2)
                .Row = i
                .CellPicture = ImgList.Images(1)
                .CellPictureAlignment = PictureAlignmentSettings.flexPicAlignCenterCenter
            Next
            ' Rows minus the header row gives the number of invoices found.
            InfoFactH1.Text = .Rows - 1
            InfoFactH2.Text = Format(Montant, "#,##0.00")
            ' Leaves the cursor on the header row.
            .Row = 0
        End With


    End Sub


End Class
