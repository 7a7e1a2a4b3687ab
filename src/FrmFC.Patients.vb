' Builds the patient statistics page of the form and handles its export and expense buttons.
' CenterButtons centres the panels in FlowLayoutPanel1, sizes four grids and then runs five
' queries against DataSRC. Four of them fill two-column grids that share one layout: a merged
' title row, a caption row, then the data. The fifth fills three total text boxes. The export
' buttons write a vCard file and an HTML table to the desktop. The expense buttons save or delete
' a Charge row keyed by the shared NumCharge field, then call VideChampCharge, FlexChargeRef and
' LoadLists.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports C1.Win.C1FlexGrid.Classic

Partial Public Class FrmFC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Centres the row of panels by giving only the first one a left margin of half the free width.
    ''' For example, a client width of 800 and two panels of 200 give a padding of (800 - 400) \ 2 =
    ''' 200. If the panels are wider than the client area, the padding is 0. It then lays out and
    ''' fills the statistics grids.
    ''' </summary>
    Private Sub CenterButtons()
        ' Largeur totale occupée par les boutons
        Dim totalWidth As Integer = 0
        ' Only Width is summed, not margins. The loop variable is typed Panel, so every control in
        ' FlowLayoutPanel1 must be a Panel, or the cast throws.
        For Each ctrl As Panel In FlowLayoutPanel1.Controls
            totalWidth += ctrl.Width
        Next

        ' Largeur disponible dans le FlowLayoutPanel
        Dim availableWidth As Integer = FlowLayoutPanel1.ClientSize.Width

        ' On calcule la marge supplémentaire à ajouter avant le premier bouton pour centrer
        Dim leftPadding As Integer = Math.Max((availableWidth - totalWidth) \ 2, 0)

        ' On applique uniquement sur le premier bouton
        Dim first As Boolean = True
        For Each ctrl As Panel In FlowLayoutPanel1.Controls
            If first Then
                ctrl.Margin = New Padding(leftPadding, ctrl.Margin.Top, ctrl.Margin.Right, ctrl.Margin.Bottom)
                first = False
            Else
                ' Resetting the left margin of the other panels to 0 keeps repeated calls, for
                ' example on resize, from piling up padding.
                ctrl.Margin = New Padding(0, ctrl.Margin.Top, ctrl.Margin.Right, ctrl.Margin.Bottom)
            End If
        Next
        ' The / operator yields a Double, which is rounded when it is stored in the Integer Width.
        ' A panel 855 wide gives (855 - 55) / 2 = 400 for each of the four grids.
        FlexPatHF.Width = (FlowLayoutPanel2.Width - 55) / 2
        FlexPatAge.Width = FlexPatHF.Width
        FlexPatAdr.Width = FlexPatHF.Width
        FlexPatGrp.Width = FlexPatHF.Width

        FlexPatAdr.Height = FlowLayoutPanel3.Height
        FlexPatGrp.Height = FlexPatAdr.Height

        ' An exception in any query or grid step jumps to the empty Catch, so the later grids and
        ' text boxes keep their previous content.
        Try
            ' Any SEXE value other than '1' is labelled Femme. The percentage uses 100.0, so it
            ' stays decimal: 45 patients out of 120 give 45 * 100.0 / 120 = 37.5, shown as "45
            ' (37.50%)".
            SSQL = "SELECT CASE WHEN SEXE = '1' THEN 'Homme'  ELSE 'Femme'    END AS Genre,
                FORMAT(COUNT(*), 'N0') + ' ('+ FORMAT( COUNT(*) * 100.0 / (SELECT COUNT(*) FROM patient),        'N2'    )    + '%)' AS Nombre
                FROM patient GROUP BY SEXE;"
            With FlexPatHF
                ' CMD is read right after ConnDT has received the current SSQL. Each grid repeats
                ' this order before filling its own DataTable.
                ConnDT(DataSRC, SSQL)
                Dim dA As New SqlDataAdapter(CMD)
                Dim dT As New DataTable
                dA.Fill(dT)
                .DataSource = dT
                ' Row 0 is written after binding, and gets the same text in both columns. Together
                ' with flexMergeFree and MergeRow(0), this lets the two cells merge into one title
                ' across the grid.
                .TextMatrix(0, 0) = "Répartition Homme / Femme"
                .TextMatrix(0, 1) = "Répartition Homme / Femme"
                .MergeCells = MergeSettings.flexMergeFree
                .MergeRow(0) = True
                .Cell(CellPropertySettings.flexcpFontBold, 0, 0) = True
                .Cell(CellPropertySettings.flexcpFontBold, 0, 1) = True
                .Cell(CellPropertySettings.flexcpBackColor, 0, 0) = Color.White
                .Cell(CellPropertySettings.flexcpBackColor, 0, 1) = Color.White
                .TextMatrix(1, 0) = "Genre"
                .TextMatrix(1, 1) = "Nombre de patients"
                For C As Integer = 0 To .Cols - 1
                    .FixedAlignment(C) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(C) = AlignmentSettings.flexAlignCenterCenter
                    ' Each of the two columns takes half of the grid width set in the steps above.
                    .ColWidth(C) = (.Width / 2)
                Next
                ' Rows 0 and 1 are the two header rows. Rows 2 and 3 share the remaining height,
                ' which assumes two data rows. Rows that the query did not return are left
                ' alone.
                If .Rows > 2 Then .RowHeight(2) = (.Height - .RowHeight(0) - .RowHeight(1)) / 2
                If .Rows > 3 Then .RowHeight(3) = .RowHeight(2)
                If .Rows > 0 Then .Row = 0
            End With


            ' DATEDIFF(YEAR) counts calendar-year boundaries, so one is subtracted when this
            ' year's birthday is still ahead. Someone born on 31 December gets 24 from DATEDIFF on
            ' 1 June, 24 years later, and 23 after the correction. Rows with a NULL ddn are left
            ' out of both the bands and the total. The final CASE sorts the bands by age instead
            ' of alphabetically. The percentage uses integer division and is truncated: 1 patient
            ' out of 3 shows 33%.
            SSQL = "WITH AgeCalc AS (
                SELECT  CASE
                    WHEN Age BETWEEN 0 AND 18 THEN '0-18 ans'
                    WHEN Age BETWEEN 19 AND 35 THEN '19-35 ans'
                    WHEN Age BETWEEN 36 AND 60 THEN '36-60 ans'
                    ELSE '60+ ans'
                END AS TrancheAge
                FROM (SELECT DATEDIFF(YEAR, ddn, GETDATE()) - CASE
                WHEN DATEADD(YEAR, DATEDIFF(YEAR, ddn, GETDATE()), ddn) > GETDATE()
                THEN 1 ELSE 0
                END AS Age
                FROM Patient
                WHERE ddn IS NOT NULL) A),
                Total AS (SELECT COUNT(*) AS TotalPatients FROM AgeCalc)
                SELECT TrancheAge AS [Tranche d'âge], CONCAT( FORMAT(COUNT(*), 'N0'), ' (', CAST(COUNT(*) * 100 / (SELECT TotalPatients FROM Total) AS VARCHAR), '%)'
                ) AS [Total (%)] FROM AgeCalc GROUP BY TrancheAge ORDER BY
                CASE TrancheAge
                    WHEN '0-18 ans' THEN 1
                    WHEN '19-35 ans' THEN 2
                    WHEN '36-60 ans' THEN 3
                    ELSE 4
                    END;"
            With FlexPatAge
                ConnDT(DataSRC, SSQL)
                Dim dA As New SqlDataAdapter(CMD)
                Dim dT As New DataTable
                dA.Fill(dT)
                .DataSource = dT


                .TextMatrix(0, 0) = "Tranches d'âges"
                .TextMatrix(0, 1) = "Tranches d'âges"
                .MergeCells = MergeSettings.flexMergeFree
                .MergeRow(0) = True
                .Cell(CellPropertySettings.flexcpFontBold, 0, 0) = True
                .Cell(CellPropertySettings.flexcpFontBold, 0, 1) = True
                .Cell(CellPropertySettings.flexcpBackColor, 0, 0) = Color.White ' Force le fond blanc
                .Cell(CellPropertySettings.flexcpBackColor, 0, 1) = Color.White
                .TextMatrix(1, 0) = "Tranche d'âge"
                .TextMatrix(1, 1) = "Nombre de patients"
                For C As Integer = 0 To .Cols - 1
                    .FixedAlignment(C) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(C) = AlignmentSettings.flexAlignCenterCenter
                    .ColWidth(C) = .Width / 2
                Next
                ' The four age bands share the height left under the two header rows. Bands
                ' missing from the query result are skipped.
                If .Rows > 2 Then .RowHeight(2) = (.Height - .RowHeight(0) - .RowHeight(1)) / 4
                If .Rows > 3 Then .RowHeight(3) = .RowHeight(2)
                If .Rows > 4 Then .RowHeight(4) = .RowHeight(2)
                If .Rows > 5 Then .RowHeight(5) = .RowHeight(2)
                .Row = 0
            End With

            ' Empty or blank addresses are excluded from both the rows and the total. Addresses
            ' group on their exact stored text and are sorted most frequent first. The percentage
            ' is truncated: 7 out of 40 gives 17%. The number of rows varies, so no row heights
            ' are set for this grid.
            SSQL = "WITH T AS (SELECT ADR FROM Patient WHERE ADR IS NOT NULL  AND LTRIM(RTRIM(ADR)) <> ''),
                Total AS ( SELECT COUNT(*) AS TotalPatients FROM T) 
                SELECT ADR AS [Adresse], CONCAT(FORMAT(COUNT(*), 'N0'),' (', COUNT(*) * 100 / (SELECT TotalPatients FROM Total), '%)') AS [Total (%)]
                FROM T GROUP BY ADR ORDER BY COUNT(*) DESC;"
            With FlexPatAdr
                ConnDT(DataSRC, SSQL)
                Dim dA As New SqlDataAdapter(CMD)
                Dim dT As New DataTable
                dA.Fill(dT)
                .DataSource = dT

                .TextMatrix(0, 0) = "Répartition par Adresse"
                .TextMatrix(0, 1) = "Répartition par Adresse"
                .MergeCells = MergeSettings.flexMergeFree
                .MergeRow(0) = True
                .Cell(CellPropertySettings.flexcpFontBold, 0, 0) = True
                .Cell(CellPropertySettings.flexcpFontBold, 0, 1) = True
                .Cell(CellPropertySettings.flexcpBackColor, 0, 0) = Color.White ' Force le fond blanc
                .Cell(CellPropertySettings.flexcpBackColor, 0, 1) = Color.White
                .TextMatrix(1, 0) = "Adresse"
                .TextMatrix(1, 1) = "Nombre de patients"
                For C As Integer = 0 To .Cols - 1
                    .FixedAlignment(C) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(C) = AlignmentSettings.flexAlignCenterCenter
                    .ColWidth(C) = .Width / 2
                Next
                .Row = 0
            End With

            ' Works like the address query, but the count is written without FORMAT, so it has no
            ' thousands separator.
            SSQL = "WITH T AS (SELECT groupe FROM Patient WHERE groupe IS NOT NULL  AND LTRIM(RTRIM(groupe)) <> ''),
                Total AS ( SELECT COUNT(*) AS TotalPatients FROM T) 
                SELECT groupe AS [Groupe / Société], CONCAT(COUNT(*),' (', COUNT(*) * 100 / (SELECT TotalPatients FROM Total), '%)') AS [Total (%)]
                FROM T GROUP BY groupe ORDER BY COUNT(*) DESC;"
            With FlexPatGrp
                ConnDT(DataSRC, SSQL)
                Dim dA As New SqlDataAdapter(CMD)
                Dim dT As New DataTable
                dA.Fill(dT)
                .DataSource = dT

                .TextMatrix(0, 0) = "Patients par Groupe / Société"
                .TextMatrix(0, 1) = "Patients par Groupe / Société"
                .MergeCells = MergeSettings.flexMergeFree
                .MergeRow(0) = True
                .Cell(CellPropertySettings.flexcpFontBold, 0, 0) = True
                .Cell(CellPropertySettings.flexcpFontBold, 0, 1) = True
                .Cell(CellPropertySettings.flexcpBackColor, 0, 0) = Color.White
                .Cell(CellPropertySettings.flexcpBackColor, 0, 1) = Color.White
                .TextMatrix(1, 0) = "Groupe / Société"
                .TextMatrix(1, 1) = "Nombre de patients"
                For C As Integer = 0 To .Cols - 1
                    .FixedAlignment(C) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(C) = AlignmentSettings.flexAlignCenterCenter
                    .ColWidth(C) = .Width / 2
                Next
                .Row = 0
            End With

            ' All three counts leave out rows where DateEng is NULL, so TotalPatients can be lower
            ' than the table's row count. The year and month windows are counted back 365 and 30
            ' days from GETDATE.
            SSQL = "SELECT     COUNT(*) AS TotalPatients,    
                SUM(CASE  WHEN DateEng >= DATEADD(DAY, -365, GETDATE()) THEN 1                 ELSE 0         END) AS Patients_Annee,
                SUM(CASE          WHEN DateEng >= DATEADD(DAY, -30, GETDATE()) THEN 1         ELSE 0         END) AS Patients_Mois
                FROM Patient WHERE DateEng IS NOT NULL;"
            Conn(DataSRC, SSQL)
            ' Read is called before HasRows is checked. Columns 0 to 2 come in the query's order:
            ' total, last year, last month.
            RD.Read()
            If RD.HasRows Then


                TxtPat0.Text = Format(RD(0), "#,##0")
                ' SUM over zero rows returns NULL while COUNT returns 0, so only the two SUM
                ' columns need the IsDBNull fallback. TxtPat2 is shown without thousands
                ' separators.
                TxtPat1.Text = Format(If(IsDBNull(RD(1)), 0, RD(1)), "#,##0")
                TxtPat2.Text = If(IsDBNull(RD(2)), "0", RD(2).ToString())

            End If


        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' The same index, 6, is passed to the tab control and to SetCmd, so the selected page and
    ''' SetCmd stay paired.
    ''' </summary>
    Private Sub CmdPat_Click(sender As Object, e As EventArgs) Handles CmdPat.Click
        TabFC.SelectedIndex = 6
        SetCmd(6)
    End Sub

    ''' <summary>
    ''' Writes one vCard 3.0 entry for each patient whose Tel is not blank. A NULL name becomes
    ''' "Patient", and the number is written as stored. The file on the desktop is replaced on every
    ''' export.
    ''' </summary>
    Private Sub CmdExportTel_Click(sender As Object, e As EventArgs) Handles CmdExportTel.Click
        Dim filePath As String = Path.Combine(
        Environment.GetFolderPath(Environment.SpecialFolder.Desktop),
        "Contacts_Patients.vcf"
    )

        Dim sb As New StringBuilder()

        SSQL = "SELECT patient, Tel FROM Patient    WHERE Tel IS NOT NULL AND LTRIM(RTRIM(Tel)) <> ''"

        Conn(DataSRC, SSQL)

        While RD.Read()
            sb.AppendLine("BEGIN:VCARD")
            sb.AppendLine("VERSION:3.0")
            sb.AppendLine("FN:" & If(IsDBNull(RD("patient")), "Patient", RD("patient").ToString()))
            sb.AppendLine("TEL;TYPE=CELL:" & RD("Tel").ToString())
            sb.AppendLine("END:VCARD")
        End While

        ' Encoding.UTF8 puts a byte order mark at the start of the file.
        File.WriteAllText(filePath, sb.ToString(), Encoding.UTF8)

        MessageBox.Show("Export terminé avec succès !" & vbCrLf & filePath,
                    "Export contacts", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' con is closed only after the loop and the message box have finished.
        con.Close()

    End Sub

    ''' <summary>
    ''' Loads all patients into a DataTable first, then writes them as an HTML table to
    ''' Patients.html on the desktop. The file is opened through OuvrirDocument before the
    ''' confirmation message appears.
    ''' </summary>
    Private Sub CmdExportPat_Click(sender As Object, e As EventArgs) Handles CmdExportPat.Click

        Dim connString As String = DataSRC
        Dim sql As String = "SELECT code, patient, ddn, adr, tel FROM Patient"

        Dim dt As New DataTable

        Using cn As New SqlConnection(connString)
            Using da As New SqlDataAdapter(sql, cn)
                ' Fill opens and closes cn itself, so the rows are all in memory before any HTML
                ' is built.
                da.Fill(dt)
            End Using
        End Using

        Dim filePath As String = Path.Combine(
        Environment.GetFolderPath(Environment.SpecialFolder.Desktop),
        "Patients.html")

        Dim sb As New StringBuilder

        sb.AppendLine("<!DOCTYPE html>")
        sb.AppendLine("<html lang='fr'>")
        sb.AppendLine("<head>")
        sb.AppendLine("<meta charset='UTF-8'>")
        sb.AppendLine("<title>Liste des Patients</title>")
        sb.AppendLine("<style>")
        sb.AppendLine("body{font-family:Segoe UI;background:#f4f6f9}")
        sb.AppendLine("table{border-collapse:collapse;width:100%;background:white}")
        sb.AppendLine("th,td{border:1px solid #ccc;padding:8px;text-align:left}")
        sb.AppendLine("th{background:#2c3e50;color:white}")
        sb.AppendLine("tr:nth-child(even){background:#f2f2f2}")
        sb.AppendLine("</style>")
        sb.AppendLine("</head>")

        sb.AppendLine("<body>")

        sb.AppendLine("<h2>Liste des Patients</h2>")

        sb.AppendLine("<table>")

        sb.AppendLine("<tr>")
        sb.AppendLine("<th>Code</th><th>Patient</th><th>Date Naissance</th><th>Adresse</th><th>Téléphone</th>")
        sb.AppendLine("</tr>")

        For Each row As DataRow In dt.Rows

            sb.AppendLine("<tr>")

            ' Values are inserted as plain text. A NULL field turns into an empty cell, because
            ' DBNull.ToString returns an empty string.
            sb.AppendLine("<td>" & row("code").ToString & "</td>")
            sb.AppendLine("<td>" & row("patient").ToString & "</td>")
            ' A NULL birth date gives an empty cell; any other value is converted with CDate and
            ' shown as day/month/year.
            sb.AppendLine("<td>" & If(IsDBNull(row("ddn")), "", CDate(row("ddn")).ToString("dd/MM/yyyy")) & "</td>")
            sb.AppendLine("<td>" & row("adr").ToString & "</td>")
            sb.AppendLine("<td>" & row("tel").ToString & "</td>")

            sb.AppendLine("</tr>")

        Next

        sb.AppendLine("</table>")
        sb.AppendLine("</body>")
        sb.AppendLine("</html>")

        File.WriteAllText(filePath, sb.ToString, Encoding.UTF8)

        OuvrirDocument(filePath)

        MessageBox.Show("Export HTML effectué sur le Bureau ✔", "Export", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub


    Private Sub CmdChargeNew_Click(sender As Object, e As EventArgs) Handles CmdChargeNew.Click
        VideChampCharge()
    End Sub

    ''' <summary>
    ''' Saves the expense form. The type is required, and the cost must be empty or a whole number.
    ''' NumCharge picks update or insert inside one transaction. The number returned, either
    ''' unchanged or new, is written back to NumCharge so that a second save updates the same row.
    ''' UPDLOCK with SERIALIZABLE keeps the key range locked between the EXISTS test and the write.
    ''' XACT_ABORT together with the CATCH block rolls back and rethrows any error. New rows always
    ''' get type '0'.
    ''' </summary>
    Private Sub CmdChargeSave_Click_1(sender As Object, e As EventArgs) Handles CmdChargeSave.Click
        If String.IsNullOrWhiteSpace(TxtCH2.Text) Then
            MsgBox("Saisissez le type de charge.")
            TxtCH2.Focus()
            Exit Sub
        End If

        Dim d As Date = TxtCH0.Value

        ' Upsert atomique : UPDATE si num existe, sinon INSERT + récupération du nouveau num
        Dim sql As String =
        "SET XACT_ABORT ON;
                BEGIN TRY
                    BEGIN TRAN;

                    IF EXISTS (SELECT 1 FROM dbo.Charge WITH (UPDLOCK, SERIALIZABLE) WHERE num = @num)
                    BEGIN
                        UPDATE dbo.Charge
                        SET datec  = @datec,
                            charge = @charge,
                            benif  = @benif,
                            cout   = @cout,
                            obs    = @obs,
                            fourn  = @fourn,
                            detail = @detail
                        WHERE num = @num;

                        SELECT @num; -- renvoie NumCharge inchangé
                    END
                    ELSE
                    BEGIN
                        INSERT INTO dbo.Charge (datec, charge, benif, cout, obs, fourn, detail,type)
                        VALUES (@datec, @charge, @benif, @cout, @obs, @fourn, @detail,'0');

                        SELECT CAST(SCOPE_IDENTITY() AS int); -- renvoie le nouveau num
                    END

                    COMMIT TRAN;
                END TRY
                BEGIN CATCH
                    IF @@TRANCOUNT > 0 ROLLBACK TRAN;
                    THROW;
                END CATCH;"

        Try
            Using cn As New SqlConnection(DataSRC)
                cn.Open()

                Using sqlCmd As New SqlCommand(sql, cn)
                    With sqlCmd.Parameters
                        ' If NumCharge matches no row, for example after the fields have been
                        ' cleared, the statement inserts a new row instead of updating.
                        .Add("@num", SqlDbType.Int).Value = NumCharge
                        .Add("@datec", SqlDbType.DateTime).Value = d
                        .Add("@charge", SqlDbType.VarChar, 200).Value = TxtCH2.Text.Trim()
                        .Add("@benif", SqlDbType.VarChar, 50).Value = TxtCH3.Text.Trim()
                        Dim cout As Integer
                        ' An empty cost is saved as 0. Any other text that is not a whole
                        ' number, such as "12,50", stops the save.
                        If Not Integer.TryParse(TxtCH1.Text.Trim(), cout) AndAlso TxtCH1.Text.Trim() <> "" Then
                            MsgBox("Saisissez un coût valide.")
                            TxtCH1.Focus()
                            ' Leaving here exits the Using blocks, which dispose the command and
                            ' connection before anything has been executed.
                            Exit Sub
                        End If
                        .Add("@cout", SqlDbType.Int).Value = cout
                        .Add("@obs", SqlDbType.VarChar, 300).Value = TxtCH4.Text.Trim()
                        .Add("@fourn", SqlDbType.VarChar, 200).Value = TxtCH5.Text.Trim()

                        .Add("@detail", SqlDbType.VarChar, 500).Value = TxtCH6.Text.Trim()
                    End With

                    Dim res = sqlCmd.ExecuteScalar()
                    If res IsNot Nothing AndAlso res IsNot DBNull.Value Then
                        NumCharge = Convert.ToInt32(res)
                    End If
                End Using
            End Using
            ' A document is attached only when DocChargeSource is not empty. CopyFileCharge
            ' receives the NumCharge returned by the save above.
            If DocChargeSource <> "" Then

                SSQL = "Select Max(num) from Charge"
                Conn(DataSRC, SSQL)
                If RD.HasRows Then
                    RD.Read()

                    CopyFileCharge(NumCharge, DocChargeSource)

                End If

            End If

        Catch ex As SqlException

            ' Errors raised by THROW inside the SQL batch arrive here as SqlException, after the
            ' transaction has been rolled back.
            MsgBox("Erreur SQL : " & ex.Message)
            Exit Sub

        Catch ex As Exception

            MsgBox("Erreur : " & ex.Message)
            Exit Sub

        End Try
        ' This runs only after a successful save, so the form keeps its input after an error
        ' message.
        VideChampCharge()
        FlexChargeRef()
        LoadLists()
    End Sub

    ''' <summary>
    ''' Deletes the row whose num equals NumCharge after a Yes/No confirmation. A num that matches
    ''' no row deletes nothing and shows no message. In both cases the form is cleared and the lists
    ''' are reloaded, just as after a save.
    ''' </summary>
    Private Sub CmdChargeDel_Click(sender As Object, e As EventArgs) Handles CmdChargeDel.Click
        If MsgBox("Etes-vous sur de vouloir supprimer cette charges ?", vbYesNo + vbCritical) = vbNo Then Exit Sub
        SSQL = "Delete from charge where num=@num"

        Using cn As New SqlConnection(DataSRC)
            cn.Open()

            Using delCmd As New SqlCommand(SSQL, cn)
                delCmd.Parameters.Add("@num", SqlDbType.Int).Value = NumCharge
                delCmd.ExecuteNonQuery()
            End Using
        End Using


        VideChampCharge()
        FlexChargeRef()
        LoadLists()

    End Sub


End Class
