' Handles payments on the cash grid FlexCaisse: it prints a payment slip for the selected row's
' patient, refreshes the doctor and agent filter lists, builds a right-click menu to reassign a
' row's agent, records the payment method, and prints the daily journal. Column 0 of the grid
' holds the Soins num, column 11 the patient code and column 10 the agent. The tables BonVers and
' caisse are emptied and refilled on each print, so they hold only the latest run. The journal
' hands its rows and totals to shared fields that PrintDocument_PrintPage reads, so those fields
' are set before pd.Print() is called.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.Drawing.Printing
Partial Public Class FrmCaisse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds BonVers for the selected patient on the date in TxtCaisse1 and reads it back into a
    ''' DataTable. It then passes that table to BonVersReportPrinter in the format chosen by TKType.
    ''' Any exception is shown in a message box.
    ''' </summary>
    Public Sub BonVersCmd()
        Try

            ' Vérifier si une imprimante A5 est disponible
            If Not IsPrinterInstalled(TKPrinter) Then
                MsgBox("Aucune imprimante ticket sélectionnée !", MsgBoxStyle.Critical)
                Return
            End If
            ' The installed-printer check runs first, and the empty-name check follows it.
            If TKPrinter = "" Then
                MsgBox("Aucun imprimante Ticket sélectionnée !", MsgBoxStyle.Critical)
                Return
            End If

            ' Vérifier si une ligne est sélectionnée
            If FlexCaisse.Row < 1 Then Exit Sub

            ' Récupérer code patient et date
            Dim CodeP As String = FlexCaisse.TextMatrix(FlexCaisse.Row, 11)
            ' The same date filters the query and is printed on the slip.
            Dim selectedDate As Date = TxtCaisse1.Value

            ' Préparer la requête pour générer BonVers
            Dim query As String = "
                                DELETE FROM BonVers;
                                INSERT INTO BonVers
                                SELECT 
                                    CONCAT(Patient.patient, ' - ', Patient.code),
                                    dbo.Soins.trt,
                                    dbo.CoutVersReste.Total,
                                    Soins.vers,
                                    dbo.CoutVersReste.Reste
                                FROM dbo.Soins
                                LEFT OUTER JOIN dbo.CoutVersReste 
                                    ON dbo.Soins.num0 = dbo.CoutVersReste.num0
                                    AND Soins.codep = CoutVersReste.codep
                                LEFT OUTER JOIN dbo.Patient 
                                    ON dbo.Soins.codep = dbo.Patient.code
                                WHERE Soins.codeP = @CodeP
                                  AND Soins.dates = @Date
                                  AND Soins.del = 0"

            ' Exécuter la requête
            Using connection As New SqlConnection(DataSRC)
                connection.Open()
                Using command As New SqlCommand(query, connection)
                    command.Parameters.AddWithValue("@CodeP", CodeP)
                    ' The date is sent as a string in the FDT format, the same format LoadLists
                    ' uses, and the server compares it with Soins.dates.
                    command.Parameters.AddWithValue("@Date", selectedDate.ToString(FDT))
                    command.ExecuteNonQuery()
                End Using
            End Using

            ' Charger BonVers dans un DataTable
            Dim dtBonVers As New DataTable()
            ' A second connection reads the table after the first one has closed and the
            ' DELETE/INSERT batch has run.
            Using connection As New SqlConnection(DataSRC)
                Using adapter As New SqlDataAdapter("SELECT * FROM BonVers", connection)
                    adapter.Fill(dtBonVers)

                End Using
            End Using

            ' Préparer les données pour le constructeur
            Dim selectedDateStr As String = selectedDate.ToString(FDT)
            Dim nextAppointmentStr As String = "Votre prochaine RDV : " & PatNexRDV(CodeP)
            ' The logo is expected beside the executable, and its path is only passed to the
            ' printer class.
            Dim clinicLogoPath As String = Application.StartupPath + "\logo.png" ' Path of the logo

            ' Créer l'instance de BonVersReportPrinter
            Dim reportPrinter As New BonVersReportPrinter(dtBonVers, selectedDateStr, nextAppointmentStr, clinicLogoPath, TKPrinter, CInt(TKMrgLeft), CInt(TkMrgTop))
            'Imprimer le rapport
            Select Case Val(TKType)
                Case 0
                    reportPrinter.PrintA6()
                    Exit Select
                Case 1
                    reportPrinter.PrintTicket()
                    Exit Select
                Case Else
                    MsgBox("Type de rapport non reconnu !")
                    Exit Select
            End Select

        Catch ex As Exception
            MsgBox("Erreur : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills TxtCaisse2 with the distinct doctors and TxtCaisse3 with the distinct agents that have
    ''' non-deleted Soins rows on the selected date.
    ''' </summary>
    Private Sub LoadLists()
        Dim OldM As Object

        Dim cle As Date = TxtCaisse1.Value
        Dim SqlReq As Object

        SqlReq = "Select Distinct med from Soins where dates='" & cle.ToString(FDT) & "' and del=0 Order by med"
        ' The adapter takes its command from PublicVar.CMD after ConnDT is called with the query
        ' text.
        ConnDT(DataSRC, SqlReq)
        Dim Adapter3 As New SqlDataAdapter(PublicVar.CMD)
        Dim dt As New DataTable
        Adapter3.Fill(dt)
        With TxtCaisse2
            ' Rebinding and setting SelectedIndex to -1 clear the combo's text, so the typed
            ' filter is saved here and put back afterwards.
            OldM = .Text
            .DataSource = dt
            .DisplayMember = "med"
            .SelectedIndex = -1
            .Refresh()
            .Text = OldM
        End With

        SqlReq = "Select Distinct agent from Soins where dates='" & cle.ToString(FDT) & "'  and del=0 Order by agent"
        ConnDT(DataSRC, SqlReq)
        Dim Adapter2 As New SqlDataAdapter(PublicVar.CMD)
        Dim dt2 As New DataTable
        Adapter2.Fill(dt2)
        With TxtCaisse3
            OldM = .Text
            .DataSource = dt2
            .DisplayMember = "agent"
            .SelectedIndex = -1
            .Refresh()
            .Text = OldM
        End With
    End Sub

    ''' <summary>
    ''' On any mouse-down, moves the grid's current cell to the cell under the mouse. On a
    ''' right-click over a data row, it rebuilds the doctor and agent submenus and shows the context
    ''' menu.
    ''' </summary>
    Private Sub FlexCaisse_BeforeMouseDown(sender As Object, e As BeforeMouseDownEventArgs) Handles FlexCaisse.BeforeMouseDown

        ' Users whose type isn't 1 get the delete and modify entries disabled.
        If UserType <> 1 Then
            MenuCaisseDel.Enabled = False
            MenuCaisseMod.Enabled = False

        End If

        With FlexCaisse
            ' Moving Row to the mouse first makes the menu handlers act on the row that was
            ' right-clicked, because they read FlexCaisse.Row.
            .Row = .MouseRow
            .Col = .MouseCol
            If .Row < 1 Then Exit Sub
            If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
            ' The submenus are rebuilt on each right-click, so clearing them first prevents
            ' duplicate entries.
            MenuModMed.DropDownItems.Clear()
            For Each st As String In ListMeds
                Dim MenuIt As New ToolStripMenuItem With {
                .Text = st,
                .Name = "mnuItemModMed"
            }
                MenuModMed.DropDownItems.Add(MenuIt)
                AddHandler MenuIt.Click, AddressOf MenuItemModmed_Clicked
            Next

            With MenuModAgent
                .DropDownItems.Clear()

                Dim Adapter3 As SqlDataAdapter
                Dim dt3 As DataTable

                ' Agents are the profils rows with type 3, sorted by name.
                SSQL = "Select nom from profils where type=3 order by nom"
                ConnDT(DataSRC, SSQL)
                Adapter3 = New SqlDataAdapter(CMD)
                dt3 = New DataTable
                Adapter3.SelectCommand = CMD
                Adapter3.Fill(dt3)

                For Each DR As DataRow In dt3.Rows

                    Dim MenuIt As New ToolStripMenuItem With {
                      .Text = DR.Item("nom"),
                      .Name = "mnuItemAgent"
                     }
                    .DropDownItems.Add(MenuIt)
                    AddHandler MenuIt.Click, AddressOf MnuItemAgent_Clicked
                Next
            End With

            ' MousePosition is in screen coordinates, which is what this overload of Show uses.
            MenuCaisse.Show(MousePosition.X, MousePosition.Y)
        End With
    End Sub
    ''' <summary>
    ''' Saves the clicked menu item's text as the agent of the Soins row whose num is in column 0.
    ''' It then updates column 10 directly instead of reloading the grid.
    ''' </summary>
    Private Sub MnuItemAgent_Clicked(sender As Object, e As EventArgs)

        Dim NumS As String = FlexCaisse.TextMatrix(FlexCaisse.Row, 0)
        ' Val of an empty or non-numeric cell is 0, so header or blank rows are ignored.
        If Val(NumS.ToString) = 0 Then Exit Sub
        Dim pass As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        If pass IsNot Nothing Then
            SSQL = "Update Soins set Agent=@agent Where num=@num"
            Using cnx As New SqlConnection(DataSRC)
                Using cmd As New SqlCommand(SSQL, cnx)
                    cmd.Parameters.AddWithValue("@agent", pass.Text)
                    cmd.Parameters.AddWithValue("@num", NumS)
                    cnx.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            FlexCaisse.TextMatrix(FlexCaisse.Row, 10) = pass.Text
        End If
    End Sub

    ''' <summary>
    ''' Payment method 0 is cash. Each of the three handlers checks the row, stores the code and
    ''' refreshes the grid.
    ''' </summary>
    Private Sub PaiEspc_Click(sender As Object, e As EventArgs) Handles PaiEspc.Click
        If Val(FlexCaisse.TextMatrix(FlexCaisse.Row, 0)) = 0 Then Exit Sub
        TypeVers(0, FlexCaisse.TextMatrix(FlexCaisse.Row, 0))
        FlexCaisseRef()

    End Sub

    ''' <summary>
    ''' Payment method 1 is card (CIB).
    ''' </summary>
    Private Sub PaiCIB_Click(sender As Object, e As EventArgs) Handles PaiCIB.Click
        If Val(FlexCaisse.TextMatrix(FlexCaisse.Row, 0)) = 0 Then Exit Sub
        TypeVers(1, FlexCaisse.TextMatrix(FlexCaisse.Row, 0))
        FlexCaisseRef()
    End Sub

    ''' <summary>
    ''' Payment method 2 is cheque.
    ''' </summary>
    Private Sub ChéqueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChéqueToolStripMenuItem.Click
        If Val(FlexCaisse.TextMatrix(FlexCaisse.Row, 0)) = 0 Then Exit Sub
        TypeVers(2, FlexCaisse.TextMatrix(FlexCaisse.Row, 0))
        FlexCaisseRef()
    End Sub

    ''' <summary>
    ''' Stores the payment-method code in Soins.oldnum, which the journal's totals split on as 0, 1
    ''' and 2. Callers pass the grid text, so "12" becomes NS = 12 through implicit conversion.
    ''' </summary>
    Private Sub TypeVers(T As Integer, NS As Integer)
        SSQL = "Update Soins Set oldnum=" & T & " Where num=" & NS
        Using cnx As New SqlConnection(DataSRC)
            Using cmd As New SqlCommand(SSQL, cnx)
                cnx.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using

        With FlexCaisse

            ' Rows - 1 leaves out the header row, and the count is taken before LoadCaisse reloads
            ' the grid.
            TxtCaisse5.Text = (.Rows - 1)
            .TopRow = 0
            .Row = 0

        End With
        ' Reloads the grid so the new method shows. The click handlers then call FlexCaisseRef as
        ' well.
        LoadCaisse()

    End Sub

    Private Sub BonDeVersementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BonDeVersementToolStripMenuItem.Click
        Call BonVersCmd()

    End Sub
    ''' <summary>
    ''' Fills the caisse table, reads the same rows into dt, and computes totals per payment method.
    ''' It stores all of these in shared fields and prints through PrintDocument_PrintPage on
    ''' A4Printer. Only the printing step is inside the Try, so a database error earlier reaches the
    ''' caller.
    ''' </summary>
    Private Sub MenujournalD_Click(sender As Object, e As EventArgs) Handles MenujournalD.Click
        ' 1. Vérifier si l'imprimante A4 est sélectionnée et installée
        If Not IsPrinterInstalled(A4Printer) Then
            MsgBox("Aucune imprimante A4 sélectionnée !", MsgBoxStyle.Exclamation)
            Return
        End If

        ' 2. Récupérer la date sélectionnée
        Dim cle As Date = TxtCaisse1.Value

        ' 3. Exécuter une requête pour remplir la table "caisse" avec les données nécessaires
        Dim dt As New DataTable()

        ' Each filter is added to the SQL and to the parameter list under the same test, so they
        ' always match. Text made only of spaces still adds a filter, whose value is empty after
        ' Trim.
        SSQL = "
    DELETE FROM caisse;

    INSERT INTO caisse
    SELECT 
        dbo.Patient.patient,
        dbo.Soins.trt,
        dbo.Soins.vers,
        dbo.Soins.med,
        dbo.Soins.agent,
        dbo.Soins.hvers
    FROM dbo.Soins
    INNER JOIN dbo.Patient
        ON dbo.Soins.codep = dbo.Patient.code
    WHERE soins.dates = @date
    AND soins.del = 0"

        If TxtCaisse2.Text <> "" Then
            SSQL &= " AND soins.med = @med"
        End If
        If TxtCaisse3.Text <> "" Then
            SSQL &= " AND soins.agent = @agent"
        End If

        SSQL &= " ORDER BY soins.med"

        Using connection As New SqlConnection(DataSRC)
            connection.Open()
            Using command As New SqlCommand(SSQL, connection)
                command.Parameters.AddWithValue("@date", cle.ToString(FDT)) ' Passer la date sélectionnée

                If TxtCaisse2.Text <> "" Then
                    command.Parameters.AddWithValue("@med", Trim(TxtCaisse2.Text))
                End If
                If TxtCaisse3.Text <> "" Then
                    command.Parameters.AddWithValue("@agent", Trim(TxtCaisse3.Text))
                End If

                command.ExecuteNonQuery()
            End Using
        End Using

        ' The same selection is run again into dt, which is what gets printed; the caisse table
        ' isn't read back here.
        SSQL = "
    SELECT 
        dbo.Patient.patient,
        dbo.Soins.trt,
        dbo.Soins.vers,
        dbo.Soins.med,
        dbo.Soins.agent,
        dbo.Soins.hvers
    FROM dbo.Soins
    INNER JOIN dbo.Patient
        ON dbo.Soins.codep = dbo.Patient.code
    WHERE soins.dates = @date
    AND soins.del = 0"

        ' Ajout des filtres conditionnels dans la clause WHERE
        If TxtCaisse2.Text <> "" Then
            SSQL &= " AND soins.med = @med"
        End If
        If TxtCaisse3.Text <> "" Then
            SSQL &= " AND soins.agent = @agent"
        End If

        SSQL &= " ORDER BY soins.med"

        Using connection As New SqlConnection(DataSRC)
            connection.Open()
            Using command As New SqlCommand(SSQL, connection)
                command.Parameters.AddWithValue("@date", cle.ToString(FDT)) ' Passer la date sélectionnée

                If TxtCaisse2.Text <> "" Then
                    command.Parameters.AddWithValue("@med", Trim(TxtCaisse2.Text))
                End If
                If TxtCaisse3.Text <> "" Then
                    command.Parameters.AddWithValue("@agent", Trim(TxtCaisse3.Text))
                End If
                Using adapter As New SqlDataAdapter(command)
                    adapter.Fill(dt)
                End Using
            End Using
        End Using

        ' 4. Exécuter une requête pour obtenir seulement les totaux
        SSQL = "
    SELECT
        ISNULL(SUM(vers), 0) AS TotalGeneral,
        ISNULL(SUM(CASE WHEN oldnum = 0 THEN vers ELSE 0 END), 0) AS TotalEspeces,
        ISNULL(SUM(CASE WHEN oldnum = 1 THEN vers ELSE 0 END), 0) AS TotalCIB,
        ISNULL(SUM(CASE WHEN oldnum = 2 THEN vers ELSE 0 END), 0) AS TotalChq
    FROM Soins
    WHERE Soins.dates = @date
    AND del = 0"
        ' Appliquer les filtres
        If TxtCaisse2.Text <> "" Then
            SSQL &= " AND soins.med = @med"
        End If
        If TxtCaisse3.Text <> "" Then
            SSQL &= " AND soins.agent = @agent"
        End If

        Dim totalG As Decimal = 0
        Dim totalE As Decimal = 0
        Dim totalC As Decimal = 0
        Dim totalQ As Decimal = 0

        Using connection As New SqlConnection(DataSRC)
            connection.Open()
            Using command As New SqlCommand(SSQL, connection)
                command.Parameters.AddWithValue("@date", cle.ToString(FDT))

                ' Ajouter les filtres si nécessaire
                If TxtCaisse2.Text <> "" Then
                    command.Parameters.AddWithValue("@med", Trim(TxtCaisse2.Text))
                End If
                If TxtCaisse3.Text <> "" Then
                    command.Parameters.AddWithValue("@agent", Trim(TxtCaisse3.Text))
                End If

                Using reader As SqlDataReader = command.ExecuteReader()
                    ' An aggregate without GROUP BY returns one row. If Read fails, the totals
                    ' stay at 0.
                    If reader.Read() Then
                        totalG = Convert.ToDecimal(reader("TotalGeneral"))
                        totalE = Convert.ToDecimal(reader("TotalEspeces"))
                        totalC = Convert.ToDecimal(reader("TotalCIB"))
                        totalQ = Convert.ToDecimal(reader("TotalChq"))
                    End If
                End Using
            End Using
        End Using

        ' 5. Préparer les variables pour l'impression
        Try
            ' Assigner les valeurs aux variables globales
            dtJournalToPrint = dt
            dateCaissePrint = cle
            agentPrint = TxtCaisse3.Text
            totalGenPrint = totalG
            totalEspPrint = totalE
            totalCibPrint = totalC
            totalChqPrint = totalQ

            ' Initialiser l'index pour l'impression
            currentPrintingRowIndex = 0

            ' Créer un nouveau PrintDocument
            Dim pd As New PrintDocument()

            ' Définir l'imprimante sélectionnée
            pd.PrinterSettings.PrinterName = A4Printer

            ' Définir la méthode de gestion des pages
            AddHandler pd.PrintPage, AddressOf PrintDocument_PrintPage

            ' Envoyer le document à l'impression
            pd.Print()

        Catch ex As Exception
            MsgBox("Erreur lors de l'impression :" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub


End Class
