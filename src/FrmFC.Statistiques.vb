' Builds the statistics view of the form, the list of charges and the layout of the dashboard
' panels. Every query is put in the shared SSQL string and run through the form's Conn or ConnDT
' helpers. Results are then read from the shared CMD or RD, so each result must be consumed before
' the next query replaces them. FlexStatGenRef fills one year's monthly grid and then calls the
' three Avr functions for the reference averages used to colour it. DashSet sizes six panels and
' starts a background worker that fills the dashboard labels.
Imports System.Data.SqlClient
Partial Public Class FrmFC
    Inherits System.Windows.Forms.Form

    Private Sub FlexStatGenRef()
        ' Val reads the leading digits of the text and gives 0 when there are none, so an empty
        ' year box queries year 0 and the grid shows only zeros.
        Dim YR As Double = Val(StatGYears.Text)
        Try
            With FlexStatGen
                ' Each branch aggregates without GROUP BY, so each returns exactly one row, even
                ' for a year with no data. The result therefore has five rows. Column names come
                ' from the first branch, which is why the English aliases in the second branch
                ' never appear. Deleted soins (del<>0) are left out of both the count and the
                ' revenue.
                SSQL = "SELECT * FROM (SELECT 'Nouveaux patients' AS Libelle,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 1 THEN 1 ELSE 0 END), 0) AS Janvier,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 2 THEN 1 ELSE 0 END), 0) AS Février,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 3 THEN 1 ELSE 0 END), 0) AS Mars,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 4 THEN 1 ELSE 0 END), 0) AS Avril,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 5 THEN 1 ELSE 0 END), 0) AS Mai,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 6 THEN 1 ELSE 0 END), 0) AS Juin,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 7 THEN 1 ELSE 0 END), 0) AS Juillet,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 8 THEN 1 ELSE 0 END), 0) AS Août,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 9 THEN 1 ELSE 0 END), 0) AS Septembre,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 10 THEN 1 ELSE 0 END), 0) AS Octobre,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 11 THEN 1 ELSE 0 END), 0) AS Novembre,
                        ISNULL(SUM(CASE WHEN MONTH(Dateeng) = 12 THEN 1 ELSE 0 END), 0) AS Décembre
                    FROM     Patient WHERE     YEAR(Dateeng) =" & YR & "
                    UNION
                    SELECT 'Nombre de soins',
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 1 THEN 1 END), 0) AS January,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 2 THEN 1 END), 0) AS February,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 3 THEN 1 END), 0) AS March,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 4 THEN 1 END), 0) AS April,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 5 THEN 1 END), 0) AS May,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 6 THEN 1 END), 0) AS June,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 7 THEN 1 END), 0) AS July,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 8 THEN 1 END), 0) AS August,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 9 THEN 1 END), 0) AS September,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 10 THEN 1 END), 0) AS October,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 11 THEN 1 END), 0) AS November,
                        ISNULL(COUNT(CASE WHEN MONTH(Dates) = 12 THEN 1 END), 0) AS December
                    FROM      Soins WHERE     YEAR(Dates) =" & YR & "  and soins.del=0
                    UNION
                    SELECT 'Chiffre d''affaire',
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 1 THEN Vers ELSE 0 END), 0) AS Janvier,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 2 THEN Vers ELSE 0 END), 0) AS Février,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 3 THEN Vers ELSE 0 END), 0) AS Mars,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 4 THEN Vers ELSE 0 END), 0) AS Avril,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 5 THEN Vers ELSE 0 END), 0) AS Mai,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 6 THEN Vers ELSE 0 END), 0) AS Juin,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 7 THEN Vers ELSE 0 END), 0) AS Juillet,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 8 THEN Vers ELSE 0 END), 0) AS Août,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 9 THEN Vers ELSE 0 END), 0) AS Septembre,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 10 THEN Vers ELSE 0 END), 0) AS Octobre,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 11 THEN Vers ELSE 0 END), 0) AS Novembre,
                        ISNULL(SUM(CASE WHEN MONTH(Dates) = 12 THEN Vers ELSE 0 END), 0) AS Décembre
                    FROM     Soins WHERE     YEAR(Dates) =" & YR & " and soins.del=0
                    UNION
                    SELECT 'Charges',
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 1 THEN cout ELSE 0 END), 0) AS Janvier,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 2 THEN cout ELSE 0 END), 0) AS Février,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 3 THEN cout ELSE 0 END), 0) AS Mars,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 4 THEN cout ELSE 0 END), 0) AS Avril,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 5 THEN cout ELSE 0 END), 0) AS Mai,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 6 THEN cout ELSE 0 END), 0) AS Juin,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 7 THEN cout ELSE 0 END), 0) AS Juillet,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 8 THEN cout ELSE 0 END), 0) AS Août,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 9 THEN cout ELSE 0 END), 0) AS Septembre,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 10 THEN cout ELSE 0 END), 0) AS Octobre,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 11 THEN cout ELSE 0 END), 0) AS Novembre,
                        ISNULL(SUM(CASE WHEN MONTH(datec) = 12 THEN cout ELSE 0 END), 0) AS Décembre
                    FROM     Charge  WHERE     YEAR(datec) =" & YR & "
                    UNION
                    Select 'Pharmacie',
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 1 THEN pu*qte ELSE 0 END), 0) AS Janvier,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 2 THEN pu*qte ELSE 0 END), 0) AS Février,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 3 THEN pu*qte ELSE 0 END), 0) AS Mars,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 4 THEN pu*qte ELSE 0 END), 0) AS Avril,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 5 THEN pu*qte ELSE 0 END), 0) AS Mai,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 6 THEN pu*qte ELSE 0 END), 0) AS Juin,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 7 THEN pu*qte ELSE 0 END), 0) AS Juillet,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 8 THEN pu*qte ELSE 0 END), 0) AS Août,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 9 THEN pu*qte ELSE 0 END), 0) AS Septembre,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 10 THEN pu*qte ELSE 0 END), 0) AS Octobre,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 11 THEN pu*qte ELSE 0 END), 0) AS Novembre,
                        ISNULL(SUM(CASE WHEN MONTH(DAtea) = 12 THEN pu*qte ELSE 0 END), 0) AS Décembre
                    FROM  AchatPH   WHERE   YEAR(datea) =" & YR & ") AS T
                    ORDER BY CASE Libelle WHEN 'Nouveaux patients' THEN 1 WHEN 'Nombre de soins' THEN 2
                        WHEN 'Chiffre d''affaire' THEN 3 WHEN 'Charges' THEN 4 ELSE 5 END"
                ' The adapter below is built on CMD, which ConnDT is relied on to prepare for
                ' SSQL.
                ConnDT(DataSRC, SSQL)
                Dim DASoins As New SqlClient.SqlDataAdapter(CMD)
                Dim DTSoins As New DataTable
                DASoins.Fill(DTSoins)
                .DataSource = DTSoins
                ' An empty row is appended to the bound table, so the grid gets a last row (index
                ' 6 after header row 0 and data rows 1 to 5) to hold the net profit computed
                ' below.
                Dim DROW = DTSoins.NewRow
                DTSoins.Rows.Add(DROW)

                ' Column 0 is fitted to the labels first, so the remaining width measured next is
                ' what the twelve month columns share.
                .AutoSize(0, 0, True)
                .TextMatrix(0, 0) = ""
                .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter


                Dim W As Double = .Width
                ' For example, a grid 1300 wide with a 200-wide label column leaves 1100, so each
                ' month column gets about 91.
                Dim WH As Integer = W - .ColWidth(0)

                ' The averages are read only after Fill, because each Avr call overwrites SSQL and
                ' the shared reader.
                Dim PatMois As Double = AvrPatMois()
                Dim SoinMois As Double = AvrSoinsMois()
                Dim VersMois As Double = AvrVersMois()


                For n = 1 To .Cols - 1
                    .ColWidth(n) = WH / 12
                    .FixedAlignment(n) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
                    ' Net profit is row 3 minus rows 4 and 5. For example, 500,000 revenue,
                    ' 120,000 charges and 80,000 pharmacy gives 300,000. These indices depend on
                    ' the row order set by the ORDER BY at the end of the query.
                    .TextMatrix(.Rows - 1, n) = .TextMatrix(3, n) - .TextMatrix(4, n) - .TextMatrix(5, n)
                    ' Only rows 1 to 3 are coloured. A month below the all-time monthly average is
                    ' red, otherwise dark green. For example, with an average of 40 new patients a
                    ' month, a month with 35 is red. Rows 4 to 6 keep the default colour.
                    For ii = 1 To .Rows - 1
                        If ii = 1 Then
                            ' The cell text is converted to a number for this comparison, so the
                            ' cell must hold a numeric value.
                            If .TextMatrix(ii, n) < PatMois Then
                                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, ii, n) = Color.Red

                            Else
                                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, ii, n) = Color.DarkGreen
                            End If
                        End If

                        If ii = 2 Then
                            If .TextMatrix(ii, n) < SoinMois Then
                                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, ii, n) = Color.Red
                            Else
                                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, ii, n) = Color.DarkGreen
                            End If
                        End If

                        If ii = 3 Then
                            If .TextMatrix(ii, n) < VersMois Then
                                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, ii, n) = Color.Red
                            Else
                                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, ii, n) = Color.DarkGreen
                            End If
                        End If

                    Next
                    ' Groups thousands in every month column, including the net profit row.
                    .ColFormat(n) = "#,##"
                Next

                .TextMatrix(.Rows - 1, 0) = "Bénéfice net"


                ' The average is appended on a second line of each label. For example, an average
                ' of 41.6 patients shows as "(42)" under "Nouveaux patients".
                .TextMatrix(1, 0) += vbCrLf & "(" & PatMois.ToString("N0", FormatSepM) & ")"
                .TextMatrix(2, 0) += vbCrLf & "(" & SoinMois.ToString("N0", FormatSepM) & ")"
                .TextMatrix(3, 0) += vbCrLf & "(" & VersMois.ToString("N0", FormatSepM) & ")"


                .Row = 0
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' An error is shown and leaves the grid as far as it got. The connection
        ' is still closed here in both cases.
        Con.Close()
    End Sub

    ''' <summary>
    ''' Averages the number of patients registered per month over every year in the table, not only
    ''' the year shown. Months with no registrations form no group and so are not counted. For
    ''' example, three months with 10, 20 and 30 patients give 20. The result is rounded to a whole
    ''' number and returned untyped, either the database value or 0.
    ''' </summary>
    Private Function AvrPatMois()
        Dim AVGPATM As Object = 0
        ' An empty table makes AVG return NULL, in which case the default 0 is returned.
        SSQL = "SELECT 
                ROUND(AVG(CAST(MonthlyCount AS FLOAT)), 0) AS AveragePatientsPerMonth
                FROM (
                SELECT  COUNT(*) AS MonthlyCount   FROM  Patient  GROUP BY     YEAR(Dateeng),  MONTH(Dateeng)
                ) AS MonthlyCounts;"
        ' Conn is relied on to leave RD open on this query. The AVG query always yields one row,
        ' so the single Read positions it.
        Conn(DataSRC, SSQL)
        RD.Read()
        If RD.HasRows AndAlso Not IsDBNull(RD(0)) Then
            AVGPATM = RD(0)
        End If
        Return AVGPATM

    End Function
    ''' <summary>
    ''' Returns the average monthly total of Vers from non-deleted soins, over every month in any
    ''' year that has at least one soin, rounded to a whole number. It returns 0 when there are
    ''' none.
    ''' </summary>
    Private Function AvrVersMois()
        Dim AVGSOINSM As Object = 0
        SSQL = "SELECT 
                ROUND(AVG(CAST(MonthlyCount AS FLOAT)), 0) AS AveragePatientsPerMonth
                FROM (
                SELECT sum(vers) AS MonthlyCount FROM  Soins WHERE soins.del=0 GROUP BY  YEAR(dates), MONTH(dates)
                ) AS MonthlyCounts;"
        Conn(DataSRC, SSQL)
        RD.Read()
        If RD.HasRows AndAlso Not IsDBNull(RD(0)) Then
            AVGSOINSM = RD(0)
        End If
        Return AVGSOINSM


    End Function

    ''' <summary>
    ''' Returns the average count of non-deleted soins per month, over months that have at least
    ''' one, rounded to a whole number. It returns 0 when the table has no such rows.
    ''' </summary>
    Private Function AvrSoinsMois()
        Dim AVGSOINSM As Object = 0
        SSQL = "SELECT 
                ROUND(AVG(CAST(MonthlyCount AS FLOAT)), 0) AS AveragePatientsPerMonth
                FROM (
                SELECT  COUNT(*) AS MonthlyCount FROM   Soins  WHERE soins.del=0 GROUP BY   YEAR(dates),   MONTH(dates)) AS MonthlyCounts;"
        Conn(DataSRC, SSQL)
        RD.Read()
        If RD.HasRows AndAlso Not IsDBNull(RD(0)) Then
            AVGSOINSM = RD(0)
        End If
        Return AVGSOINSM
    End Function
    ''' <summary>
    ''' Each channel is drawn from 150 to 254, because the upper bound of Random.Next is exclusive,
    ''' which keeps the colours light.
    ''' </summary>
    Private Function GetRandomColor() As Color
        Dim rnd As New Random()
        Return Color.FromArgb(rnd.Next(150, 255), rnd.Next(150, 255), rnd.Next(150, 255))
    End Function

    Private Sub CmdChargeSave_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Loads all charges into the grid, newest first. Column 0 (num) and column 7 (detail) stay in
    ''' the bound table but are hidden. The visible columns are renamed and sized as fractions of
    ''' the grid width. For example, a grid 1000 wide gives 80 for the date, 220 for the charge and
    ''' 200 for each of the next three columns.
    ''' </summary>
    Private Sub FlexChargeRef()
        With FlexCharge
            SSQL = "Select num , datec , charge , fourn , benif , obs , cout , detail from charge order by datec desc "
            ConnDT(DataSRC, SSQL)
            Dim DAcharge As New SqlDataAdapter(CMD)
            Dim DTCharge As New DataTable
            DAcharge.Fill(DTCharge)
            .DataSource = DTCharge
            .Refresh()
            .ColHidden(0) = True
            .ColHidden(7) = True
            For n = 0 To .Cols - 1
                .FixedAlignment(n) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            Next
            .TextMatrix(0, 1) = "Date"
            ' The visible widths add up to 98 percent of the grid, which leaves a small margin.
            .ColWidth(1) = .Width * 0.08
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

            .TextMatrix(0, 2) = "Charge"
            .ColWidth(2) = .Width * 0.22

            .TextMatrix(0, 3) = "Fournisseur "
            .ColWidth(3) = .Width * 0.2

            .TextMatrix(0, 4) = "Bénéficiaire"
            .ColWidth(4) = .Width * 0.2

            .TextMatrix(0, 5) = "Observation"
            .ColWidth(5) = .Width * 0.2

            .TextMatrix(0, 6) = "Coût"
            .ColWidth(6) = .Width * 0.08
            .ColAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
            ' Cost is right-aligned with thousands grouping, so that amounts line up.
            .ColFormat(6) = "#,##"
            .Row = 0
        End With
    End Sub
    ''' <summary>
    ''' Resets the charge entry controls. The number goes to 0 and the date to now. The text fields
    ''' are emptied and the combo boxes left with no selection (-1). The attached document path and
    ''' picture are cleared, and the grid row goes back to 0.
    ''' </summary>
    Private Sub VideChampCharge()
        NumCharge = 0
        TxtCH0.Value = Now
        TxtCH1.Text = ""
        TxtCH2.SelectedIndex = -1
        TxtCH3.SelectedIndex = -1
        TxtCH4.Text = ""
        TxtCH5.SelectedIndex = -1
        TxtCH6.Text = ""
        Me.DocChargeSource = ""
        PicDocCharge.BackgroundImage = Nothing
        FlexCharge.Row = 0
    End Sub
    ''' <summary>
    ''' Nothing and DBNull both give "0". Any other value goes through CDbl, so 1234567 formats as
    ''' 1,234,567 with the current culture's separator, and text that is not numeric throws.
    ''' </summary>
    Private Function ToThousend(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return "0"
        End If
        Return Format(CDbl(value), "#,##0")
    End Function
    ''' <summary>
    ''' Returns defaultValue when there is no reader, when it is closed, when the index is past the
    ''' last field, or when the field is NULL. Otherwise it returns the raw field value.
    ''' </summary>
    Private Function SafeRead(ByVal rd As SqlDataReader, ByVal index As Integer, Optional ByVal defaultValue As Object = Nothing) As Object
        If rd Is Nothing OrElse rd.IsClosed OrElse rd.FieldCount <= index Then
            Return defaultValue
        End If
        If rd.IsDBNull(index) Then
            Return defaultValue
        End If
        Return rd(index)
    End Function
    ''' <summary>
    ''' Arranges six panels in two rows of three. All of them take PNDB1's computed size, and the
    ''' gaps between them equal PNDB1's own left and top offsets.
    ''' </summary>
    Private Sub DashSet()
        ' The available width is the form width minus the side panel, plus 150.
        Dim W3 As Integer = Me.Width - SC1.Panel1.Width + 150
        Dim H3 As Double = (Me.Height - Label13.Height) / 1.5
        '1st Row
        PNDB1.Width = (W3 / 3) - (PNDB1.Left * 4)
        ' For example, with a width of 1500 and a left offset of 10, each panel is 500 minus 40,
        ' which is 460 wide.
        PNDB1.Height = (H3 / 2) - (PNDB1.Top * 3)
        Dim T1 As Integer = PNDB1.Top
        Dim W1 As Integer = PNDB1.Width
        Dim L1 As Integer = PNDB1.Left
        Dim H1 As Integer = PNDB1.Height

        PNDB2.Width = W1
        PNDB2.Height = H1
        ' The left edge is one gap past panel 1 (2 times 10, plus 460, gives 480 in the example).
        ' Panel 3 then follows at 950.
        PNDB2.Left = L1 * 2 + W1

        PNDB3.Width = W1
        PNDB3.Height = H1
        PNDB3.Left = L1 + W1 + PNDB2.Left

        PNDB4.Width = W1
        PNDB4.Height = H1
        PNDB4.Left = L1
        ' The second row starts one top gap below the first row, and its three panels reuse the
        ' column positions of the first row.
        PNDB4.Top = (T1 * 2) + H1

        PNDB5.Width = W1
        PNDB5.Height = H1
        PNDB5.Left = PNDB2.Left
        PNDB5.Top = PNDB4.Top

        PNDB6.Width = W1
        PNDB6.Height = H1
        PNDB6.Left = PNDB3.Left
        PNDB6.Top = PNDB4.Top

        ' The labels show "..." until the background worker supplies the figures.
        LblPat.Text = "..."
        LblRDV.Text = "..."
        LblFC.Text = "..."
        LblPharm.Text = "..."
        LblMed.Text = "..."
        ' A refresh that is already running is not started again, because RunWorkerAsync would
        ' throw while the worker is busy.
        If Not BwDash.IsBusy Then
            BwDash.RunWorkerAsync()
        End If


    End Sub

End Class
