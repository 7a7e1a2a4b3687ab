' Builds the dashboard text off the UI thread and loads yearly statistics grids. BwDash_DoWork
' runs ten SQL queries one after another through ConnLocal, closing each reader before the next
' opens. It folds the results into five strings, and BwDash_RunWorkerCompleted copies them onto
' five labels by array position. The Caisse region keeps two groups of filter menu items exclusive
' and colours the filter button. It also fills FlexMedStat and FlexSoinsStat for one year, and
' both grids are restyled after loading; FlexMedStat is restyled again after every sort.
Imports C1.Win.C1FlexGrid
Partial Public Class FrmFC
    Inherits System.Windows.Forms.Form

#Region "Bw Dash"
    ''' <summary>
    ''' Runs on the BackgroundWorker thread, so it only builds strings and never touches controls.
    ''' Each block is filled by one or two queries and stays empty if its query returns no row.
    ''' </summary>
    Private Sub BwDash_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BwDash.DoWork
        Dim Pat As String = ""
        Dim RDV As String = ""
        Dim FC As String = ""
        Dim Pharm As String = ""
        Dim Med As String = ""

        Dim RD As SqlClient.SqlDataReader = Nothing

        Try
            ' =============================
            ' 📌 1ère Requête : Patients
            ' =============================
            RD = ConnLocal(DataSRC, "SELECT count(code) FROM Patient")

            ' HasRows and Read both guard the read, so an empty result falls back to the zero text
            ' instead of failing inside SafeRead.
            If RD IsNot Nothing AndAlso RD.HasRows AndAlso RD.Read() Then
                Pat = ToThousend(SafeRead(RD, 0, 0)) & " Patients enregistrés."
            Else
                Pat = "0 Patients enregistrés."
            End If
            ' Each reader owns its own connection (see ConnLocal), so closing it here also closes
            ' that connection before the next query opens another.
            If RD IsNot Nothing Then RD.Close()

            ' =============================
            ' 📌 2ème Requête : Evolution Patients
            ' =============================
            RD = ConnLocal(DataSRC, "WITH Stats AS (
                SELECT 
                COUNT(*) AS TotalPatients,
                CAST(1.0 * COUNT(*) / NULLIF(DATEDIFF(MONTH, MIN(dateeng), MAX(dateeng)) + 1, 0) AS DECIMAL(10,2)) AS MoyenneParMois
                FROM Patient),
                Derniers30 AS (
                SELECT COUNT(*) AS Total30Jours
                FROM Patient
                WHERE dateeng >= DATEADD(DAY, -30, CAST(GETDATE() AS date)))
                SELECT 
                Derniers30.Total30Jours,
                CAST((Derniers30.Total30Jours / Stats.MoyenneParMois) * 100 AS DECIMAL(10,2)) AS PourcentageParRapportMoyenne,
                CASE 
                WHEN Derniers30.Total30Jours > Stats.MoyenneParMois THEN N'▲'
                WHEN Derniers30.Total30Jours < Stats.MoyenneParMois THEN N'▼'
                ELSE N'='
                END AS Tendance
                FROM Stats CROSS JOIN Derniers30")

            ' Columns are the 30-day count, its percentage of the monthly average, and an arrow.
            ' Example: 240 patients with dateeng from January to December of one year gives 11 + 1
            ' = 12 months, so 20.00 per month. Then 25 patients in the last 30 days gives 25 /
            ' 20.00 * 100 = 125.00 and ▲.
            If RD IsNot Nothing AndAlso RD.HasRows AndAlso RD.Read() Then
                Pat &= vbNewLine & ToThousend(SafeRead(RD, 0, 0)) & " Enregistrés le mois dernier " & vbTab & "(" & SafeRead(RD, 1, 0) & "% " & SafeRead(RD, 2, "=") & ")"
            End If
            If RD IsNot Nothing Then RD.Close()


            ' =============================
            ' 📌 3ème Requête : Agenda
            ' =============================
            RD = ConnLocal(DataSRC, "WITH 
            StatsHistoriques AS (
                SELECT 
                    COUNT(DISTINCT CONCAT(Codep, '|', DATEDIFF(WEEK, 0, DRDV))) AS TotalRDV,
                    CAST(1.0 * COUNT(DISTINCT CONCAT(Codep, '|', DATEDIFF(WEEK, 0, DRDV))) / NULLIF(DATEDIFF(WEEK, MIN(DRDV), MAX(DRDV)) + 1, 0) AS DECIMAL(10,2)) AS MoyenneHebdo
                FROM Planning
            ),
            SemaineEnCours AS (
                SELECT 
                    COUNT(DISTINCT Codep) AS TotalSemaine,
                    COUNT(DISTINCT CASE WHEN CAST(DRDV AS DATE) = CAST(GETDATE() AS DATE) THEN Codep END) AS TotalAujourdhui
                FROM Planning
                WHERE DRDV BETWEEN DATEADD(DAY, -(DATEPART(WEEKDAY, GETDATE()) + 1) % 7, CAST(GETDATE() AS DATE))
                              AND DATEADD(DAY, 6, DATEADD(DAY, -(DATEPART(WEEKDAY, GETDATE()) + 1) % 7, CAST(GETDATE() AS DATE)))
            )
            SELECT 
                SemaineEnCours.TotalAujourdhui,
                SemaineEnCours.TotalSemaine,
                StatsHistoriques.MoyenneHebdo,
                CASE 
                    WHEN StatsHistoriques.MoyenneHebdo = 0 THEN 'N/A'
                    WHEN SemaineEnCours.TotalSemaine = 0 THEN '▼ 0.0%'
                    ELSE CONCAT(CAST(ABS((SemaineEnCours.TotalSemaine - StatsHistoriques.MoyenneHebdo) 
                                / StatsHistoriques.MoyenneHebdo * 100) AS DECIMAL(5,1)),
                            '%', CASE 
                                WHEN SemaineEnCours.TotalSemaine > StatsHistoriques.MoyenneHebdo THEN N'▲ '
                                WHEN SemaineEnCours.TotalSemaine < StatsHistoriques.MoyenneHebdo THEN N'▼ '
                                ELSE N'= '
                            END)
                END
            FROM StatsHistoriques CROSS JOIN SemaineEnCours")

            ' Column 2 (MoyenneHebdo) is read by the query but not shown; column 3 is the
            ' preformatted trend text. The history counts distinct patient/week pairs, while the
            ' current week counts distinct patients. Example: 520 pairs over 52 weeks gives 10.00,
            ' and 12 this week gives |12 − 10| / 10 * 100 = 20.0% with ▲. The week starts on the
            ' day where DATEPART(WEEKDAY) returns 6, so it depends on the server's DATEFIRST
            ' setting. For example, weekday 1 gives −((1 + 1) % 7) = −2, a start two days back.
            If RD IsNot Nothing AndAlso RD.HasRows AndAlso RD.Read() Then
                RDV = SafeRead(RD, 0, 0) & " Rendez-vous aujourd'hui " & vbNewLine & ToThousend(SafeRead(RD, 1, 0)) & " Rendez-vous cette semaine " & vbTab & "(" & SafeRead(RD, 3, "N/A") & ")"
            End If
            If RD IsNot Nothing Then RD.Close()
            ' =============================
            ' 📌 4ème Requête : RDV Mensuel
            ' =============================
            RD = ConnLocal(DataSRC, "SELECT TotalRDV, RDVAvecSoins,
            CAST(RDVAvecSoins * 100.0 / NULLIF(TotalRDV, 0) AS DECIMAL(5,2)) AS PourcentageSoins
            FROM (
                SELECT 
                    COUNT(*) AS TotalRDV,
                    SUM(CASE WHEN s.codep IS NOT NULL THEN 1 ELSE 0 END) AS RDVAvecSoins
                FROM Planning p
                LEFT JOIN Soins s ON p.drdv = s.dates AND p.codep = s.codep
                WHERE p.drdv >= DATEADD(DAY, -30, CAST(GETDATE() AS date)) AND p.drdv <= GETDATE()
            ) AS stats")

            ' A RDV counts as kept when a Soins row has the same patient and exactly the same date
            ' value. Example: 80 RDV with 60 matches gives 60 * 100.0 / 80 = 75.00. NULLIF turns
            ' an empty 30-day window into a NULL percentage rather than a division error.
            If RD IsNot Nothing AndAlso RD.HasRows AndAlso RD.Read() Then
                RDV &= vbNewLine & ToThousend(SafeRead(RD, 0, 0)) & " Rendez-vous ce dernier mois, dont " & ToThousend(SafeRead(RD, 1, 0)) & " respectés (" & SafeRead(RD, 2, 0) & "%)"
            End If
            If RD IsNot Nothing Then RD.Close()

            ' =============================
            ' 📌 5ème Requête : Cashflow
            ' =============================
            RD = ConnLocal(DataSRC, "SELECT TotalAujourdhui, Total30Jours, MoyenneMensuelle,
                CAST(Total30Jours * 100.0 / NULLIF(MoyenneMensuelle, 0) AS DECIMAL(5,2)) AS PourcentageVsMoyenne,
                CASE 
                    WHEN Total30Jours > MoyenneMensuelle THEN N'▲'
                    WHEN Total30Jours < MoyenneMensuelle THEN N'▼'
                    ELSE N'='
                END
            FROM (
                SELECT
                    SUM(CASE WHEN CAST(Dates AS date) = CAST(GETDATE() AS date) THEN Vers ELSE 0 END) AS TotalAujourdhui,
                    SUM(CASE WHEN Dates >= DATEADD(DAY, -30, CAST(GETDATE() AS date)) THEN Vers ELSE 0 END) AS Total30Jours,
                    (SELECT AVG(Mensuel) FROM (SELECT SUM(Vers) AS Mensuel FROM Soins 
                     GROUP BY YEAR(Dates), MONTH(Dates)) AS sub) AS MoyenneMensuelle
                FROM Soins
            ) AS stats")

            ' Column 2, the monthly average, is skipped; columns 3 and 4 give the share and the
            ' arrow. The average is taken over every calendar month that has Soins rows. Example:
            ' 300,000 collected in 30 days against a 250,000 average gives 120.00 and ▲.
            If RD IsNot Nothing AndAlso RD.HasRows AndAlso RD.Read() Then
                FC = ToThousend(SafeRead(RD, 0, 0)) & " Caisse de la journée, " & ToThousend(SafeRead(RD, 1, 0)) & " Caisse du mois (" & SafeRead(RD, 3, 0) & "% " & SafeRead(RD, 4, "=") & ")"
            End If
            If RD IsNot Nothing Then RD.Close()

            ' =============================
            ' 📌 6ème Requête : Impayé
            ' =============================
            RD = ConnLocal(DataSRC, "SELECT sum(reste) FROM CoutVersReste WHERE reste > 0")

            ' Only positive remaining balances are summed, so credits in CoutVersReste do not
            ' lower the unpaid total.
            If RD IsNot Nothing AndAlso RD.HasRows AndAlso RD.Read() Then
                FC &= vbNewLine & ToThousend(SafeRead(RD, 0, 0)) & " Impayés."
            End If
            If RD IsNot Nothing Then RD.Close()

            ' =============================
            ' 📌 7ème Requête : Stock Pharmacie
            ' =============================
            RD = ConnLocal(DataSRC, "SELECT SUM(pu * stock) AS total_value FROM articleph")

            If RD IsNot Nothing AndAlso RD.HasRows AndAlso RD.Read() Then
                Pharm = ToThousend(SafeRead(RD, 0, 0)) & " Valeur total du stock"
            End If
            If RD IsNot Nothing Then RD.Close()

            ' =============================
            ' 📌 8ème Requête : Achat/Conso
            ' =============================
            RD = ConnLocal(DataSRC, "SELECT 
            ISNULL((SELECT SUM(qte * pu) FROM achatph WHERE datea >= DATEADD(DAY, -30, CAST(GETDATE() AS date))), 0),
            ISNULL((SELECT SUM(qte * pu) FROM distph  WHERE dated >= DATEADD(DAY, -30, CAST(GETDATE() AS date))), 0)")

            ' ISNULL makes an empty 30-day window read as 0. These lines use Val, not ToThousend,
            ' so the amounts appear without grouping.
            If RD IsNot Nothing AndAlso RD.HasRows AndAlso RD.Read() Then
                Pharm &= vbNewLine & Val(SafeRead(RD, 0, 0)) & " Achat dernier mois, " &
            Val(SafeRead(RD, 1, 0)) & " consommation dernier mois"
            End If
            If RD IsNot Nothing Then RD.Close()

            ' =============================
            ' 📌 9ème Requête : Rupture/Stock faible
            ' =============================
            RD = ConnLocal(DataSRC, "SELECT 
            (SELECT COUNT(num) FROM articleph WHERE stock = 0),
            (SELECT COUNT(num) FROM articleph WHERE stock <= stocka)")

            ' stock <= stocka also matches zero-stock items, so the low-stock count includes the
            ' articles already counted as out of stock.
            If RD IsNot Nothing AndAlso RD.HasRows AndAlso RD.Read() Then
                Pharm &= vbNewLine & Val(SafeRead(RD, 0, 0)) & " Articles en rupture, " &
                    Val(SafeRead(RD, 1, 0)) & " articles en stock faible."
            End If
            If RD IsNot Nothing Then RD.Close()

            ' =============================
            ' 📌 10ème Requête : Medical
            ' =============================
            RD = ConnLocal(DataSRC, "SELECT 
            (SELECT COUNT(*) FROM soins WHERE CAST(dates AS date) = CAST(GETDATE() AS date)),
            (SELECT COUNT(*) FROM soins WHERE dates >= DATEADD(DAY,   -7, CAST(GETDATE() AS date))),
            (SELECT COUNT(*) FROM soins WHERE dates >= DATEADD(MONTH, -1, CAST(GETDATE() AS date))),
            (SELECT CAST(COUNT(*) AS INT) / NULLIF(DATEDIFF(DAY,   MIN(dates), MAX(dates)) + 1, 0) FROM soins),
            (SELECT CAST(COUNT(*) AS INT) / NULLIF(DATEDIFF(WEEK,  MIN(dates), MAX(dates)) + 1, 0) FROM soins),
            (SELECT CAST(COUNT(*) AS INT) / NULLIF(DATEDIFF(MONTH, MIN(dates), MAX(dates)) + 1, 0) FROM soins)")

            ' The averages in columns 3 to 5 come from integer division, so they are truncated.
            ' Example: 1,000 soins spanning 300 days gives 1000 / 300 = 3 per day. Each span adds
            ' 1 so that a single day, week or month divides by 1, not 0.
            If RD IsNot Nothing AndAlso RD.HasRows AndAlso RD.Read() Then
                Med = SafeRead(RD, 0, 0) & " Consultations aujourd'hui, " &
                      Val(SafeRead(RD, 1, 0)) & " cette semaine, " &
                      SafeRead(RD, 2, 0) & " ce mois"
                Med &= vbCrLf & SafeRead(RD, 3, 0) & " Moyenne par jour, " &
                      Val(SafeRead(RD, 4, 0)) & " par semaine, " &
                      SafeRead(RD, 5, 0) & " par mois"
            End If
            If RD IsNot Nothing Then RD.Close()

        Catch ex As Exception
            ' Any failure stops the remaining queries. Blocks already built keep their text and
            ' Pat is replaced by the message. e.Result is still assigned below, so the completed
            ' handler sees no e.Error for errors caught here.
            If RD IsNot Nothing AndAlso Not RD.IsClosed Then RD.Close()
            Pat = "Erreur : " & ex.Message
        End Try

        ' Retour combiné
        e.Result = New String() {Pat, RDV, FC, Pharm, Med}
    End Sub
    ''' <summary>
    ''' Runs back on the UI thread, where the labels can be set.
    ''' </summary>
    Private Sub BwDash_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BwDash.RunWorkerCompleted
        ' Only exceptions that escape DoWork reach this branch; caught query errors arrive as text
        ' in results(0).
        If e.Error IsNot Nothing Then
            MessageBox.Show("Erreur dashboard : " & e.Error.Message)
            Exit Sub
        End If

        ' The index order must match the array built at the end of BwDash_DoWork: patients,
        ' appointments, cash, pharmacy, medical.
        Dim results() As String = CType(e.Result, String())
        LblPat.Text = results(0)
        LblRDV.Text = results(1)
        LblFC.Text = results(2)
        LblPharm.Text = results(3)
        LblMed.Text = results(4)
    End Sub

    ''' <summary>
    ''' Opens a new connection per query and returns a reader that owns it.
    ''' CommandBehavior.CloseConnection closes the connection when the reader closes. Any failure
    ''' while opening or executing releases the connection and is raised to the caller.
    ''' The local C here is a SqlConnection and hides the form's Color field of the same
    ''' name.
    ''' </summary>
    Private Function ConnLocal(dataSource As String, sql As String) As SqlClient.SqlDataReader
        ' Starts as Nothing so the catch can tell whether a connection was created before the
        ' failure.
        Dim C As SqlClient.SqlConnection = Nothing
        Try
            C = New SqlClient.SqlConnection(dataSource)
            C.Open()

            Dim CMD As New SqlClient.SqlCommand(sql, C)
            Return CMD.ExecuteReader(CommandBehavior.CloseConnection)

        Catch ex As Exception
            If C IsNot Nothing Then C.Dispose()
            Throw
        End Try
    End Function
#End Region

#Region "Caisse"
    ''' <summary>
    ''' Reloads the cash grid with the current filter choices.
    ''' </summary>
    Private Sub CmdCsFind_Click(sender As Object, e As EventArgs) Handles CmdCsFind.Click
        LoadCaisse()
    End Sub
    Private Sub CmdCsExport_Click(sender As Object, e As EventArgs) Handles CmdCsExport.Click
        Export.ExportToExcel(FlexCaisse)
    End Sub
    ''' <summary>
    ''' Cancelling only on ItemClicked keeps the menu open, so both filter groups can be set in one
    ''' visit; other close reasons still close it.
    ''' </summary>
    Private Sub MenuCS_Closing(sender As Object, e As ToolStripDropDownClosingEventArgs) Handles MenuCS.Closing
        If e.CloseReason = ToolStripDropDownCloseReason.ItemClicked Then e.Cancel = True
    End Sub
    Private Sub CmdCsFilter_Click(sender As Object, e As EventArgs) Handles CmdCsFilter.Click
        ' The menu opens at the mouse cursor rather than anchored to the button.
        MenuCS.Show(MousePosition.X, MousePosition.Y)
    End Sub
    ''' <summary>
    ''' One handler serves all six items. Each item belongs to exactly one group, so the Contains
    ''' checks route it to the right radio-style group.
    ''' </summary>
    Private Sub MenuCSS_Click(sender As Object, e As EventArgs) Handles MenuCSS1.Click, MenuCSS2.Click, MenuCSS3.Click, MenuCSV1.Click, MenuCSV2.Click, MenuCSV3.Click
        Dim groupS As ToolStripMenuItem() = {MenuCSS1, MenuCSS2, MenuCSS3}
        Dim groupV As ToolStripMenuItem() = {MenuCSV1, MenuCSV2, MenuCSV3}
        ' Unchecks every item in the group except the clicked one, so each group holds a single
        ' checked item after a click.
        Dim activateOnlyOne As Action(Of ToolStripMenuItem(), ToolStripMenuItem) = Sub(group, clicked)
                                                                                       For Each item In group
                                                                                           item.Checked = (item Is clicked)
                                                                                       Next
                                                                                   End Sub
        Dim clickedItem = CType(sender, ToolStripMenuItem)
        If groupS.Contains(clickedItem) Then
            activateOnlyOne(groupS, clickedItem)
        ElseIf groupV.Contains(clickedItem) Then
            activateOnlyOne(groupV, clickedItem)
        End If

        ' White only while the first item of both groups is checked; any other choice turns the
        ' button orange.
        If MenuCSS1.Checked And MenuCSV1.Checked Then
            CmdCsFilter.ForeColor = Color.White
        Else
            CmdCsFilter.ForeColor = Color.Orange
        End If
    End Sub
    ''' <summary>
    ''' CInt(Y) converts the year before it is placed in the text, so a value that cannot convert
    ''' raises an error before any query runs. Rows come from R, the practitioners with non-deleted
    ''' soins that year. Pharmacy use and charges are left-joined by practitioner name and count as
    ''' 0 when absent. Example: 500,000 revenue − 80,000 pharmacy − 120,000 charges gives a Bénéfice
    ''' of 300,000.
    ''' </summary>
    Private Sub StatMedYerar(ByVal Y As Object)
        SSQL = "DECLARE @D INT =" & CInt(Y) & "
            SELECT  COALESCE(R.Praticien, C.Praticien, CH.Praticien) AS Praticien,
            ISNULL(R.[Total Revenus], 0)              AS [Total Revenus],
            ISNULL(C.[Consommation Produits], 0)     AS [Pharmacie],
            ISNULL(CH.[Charges], 0)                  AS [Charges],
            ISNULL(R.[Total Revenus], 0)
            - ISNULL(C.[Consommation Produits], 0)
            - ISNULL(CH.[Charges], 0)               AS [Bénéfice]
            FROM(
            SELECT med AS Praticien, SUM(vers) AS [Total Revenus]
                FROM soins WHERE YEAR(dates) = @D AND soins.del = 0 GROUP BY med) R
            LEFT JOIN
            (SELECT benif AS Praticien, SUM(qte * pu) AS [Consommation Produits]
                FROM distph WHERE YEAR(dated) = @D  GROUP BY benif) C
            ON R.Praticien = C.Praticien
            LEFT JOIN
            (SELECT benif AS Praticien, SUM(cout) AS [Charges]
                FROM charge WHERE YEAR(datec) = @D  GROUP BY benif) CH
            ON COALESCE(R.Praticien, C.Praticien) = CH.Praticien
            ORDER BY Praticien;"
        ' The adapter is built from CMD as it stands after ConnDT(DataSRC, SSQL) returns, so these
        ' two calls must stay in this order.
        With FlexMedStat
            ConnDT(DataSRC, SSQL)
            Dim da As New SqlClient.SqlDataAdapter(CMD)
            Dim ta As New DataTable
            da.Fill(ta)
            .DataSource = ta
            FlexMedStatRef()
        End With

    End Sub
    ''' <summary>
    ''' Column 4 is Bénéfice. Row 0 is the header, so the loop starts at 1. A value below 1,
    ''' including 0 and fractions, is shown red; 1 and above is shown green. Each column gets a
    ''' fifth of the grid width less a small margin.
    ''' </summary>
    Private Sub FlexMedStatRef()
        With FlexMedStat
            Dim CSNeg As CellStyle = .Styles.Add("Negatif")
            CSNeg.ForeColor = Color.Red

            Dim CSPos As CellStyle = .Styles.Add("Positif")
            CSPos.ForeColor = Color.Green

            For I = 1 To .Rows - 1
                If Val(.TextMatrix(I, 4)) < 1 Then
                    .SetCellStyle(I, 4, CSNeg)
                Else
                    .SetCellStyle(I, 4, CSPos)
                End If
            Next
            For I = 0 To .Cols - 1
                .ColWidth(I) = .Width / 5.1
                .FixedAlignment(I) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
                .ColFormat(I) = "#,##"
            Next
        End With
    End Sub
    ''' <summary>
    ''' Styles are tied to row positions, so after a sort moves rows the colours must be set again
    ''' to follow the new order.
    ''' </summary>
    Private Sub FlexMedStat_AfterSort(sender As Object, e As C1.Win.C1FlexGrid.SortColEventArgs) Handles FlexMedStat.AfterSort
        FlexMedStatRef()
    End Sub
    ''' <summary>
    ''' The percentages use window sums over all treatments of the year, computed before TOP 20 is
    ''' applied. So they are shares of the full year, not of the twenty rows shown. Example: 50 acts
    ''' out of 400 shows "50 (12.50 %)". Rows are ordered by amount collected, not by act count.
    ''' </summary>
    Private Sub StatSoins(ByVal Y As Object)
        SSQL = "DECLARE @Annee INT =" & CInt(Y) & ";
                    SELECT TOP 20 
                        trt as Soins,
                        CONCAT(
                            COUNT(trt),
                            ' (', 
                            CAST(
                                CASE 
                                    WHEN SUM(COUNT(trt)) OVER () = 0 THEN 0
                                    ELSE COUNT(trt) * 100.0 / SUM(COUNT(trt)) OVER ()
                                END 
                                AS DECIMAL(10,2)
                            ), 
                            ' %)'
                        ) AS Actes,
                        CONCAT(
                            FORMAT(SUM(vers), 'N0'),
                            ' (',
                            CAST(
                                CASE 
                                    WHEN SUM(SUM(vers)) OVER () = 0 OR SUM(SUM(vers)) OVER () IS NULL THEN 0
                                    ELSE SUM(vers) * 100.0 / SUM(SUM(vers)) OVER ()
                                END 
                                AS DECIMAL(10,2)
                            ), 
                            ' %)'
                        ) AS Versements
                    FROM soins
                    WHERE YEAR(soins.dates) = @Annee
                    GROUP BY trt
                    ORDER BY SUM(vers) DESC;"
        With FlexSoinsStat
            ConnDT(DataSRC, SSQL)
            Dim da As New SqlClient.SqlDataAdapter(CMD)
            Dim ta As New DataTable
            da.Fill(ta)
            .DataSource = ta
            FlexSoinsStatRef()
        End With
    End Sub
    ''' <summary>
    ''' The widths add up to 98% of the grid (0.4 + 0.28 + 0.3). The count and amount columns are
    ''' right-aligned while their headers stay centred.
    ''' </summary>
    Private Sub FlexSoinsStatRef()
        With FlexSoinsStat
            .ColWidth(0) = .Width * 0.4
            .FixedAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

            .ColWidth(1) = .Width * 0.28
            .FixedAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

            .ColWidth(2) = .Width * 0.3
            .FixedAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .ColAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
        End With
    End Sub
    ''' <summary>
    ''' A new year selection recomputes every statistic.
    ''' </summary>
    Private Sub StatGYears_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StatGYears.SelectedIndexChanged
        CalcAllStat()
    End Sub
    ''' <summary>
    ''' Fires on every key release, so typing a year reruns CalcAllStat once per keystroke.
    ''' </summary>
    Private Sub StatGYears_KeyUp(sender As Object, e As KeyEventArgs) Handles StatGYears.KeyUp
        CalcAllStat()
    End Sub
#End Region

End Class
