' Shows a connection diagnostic that checks in the background whether the machine has a wired or
' Wi-Fi link, whether the Fennedex share on ServerName exists, and whether the DataSRC connection
' string opens. The first timer tick starts a BackgroundWorker that loops, packs the four results
' into a semicolon-separated string and passes it through ReportProgress, where the UI thread
' turns it into icons, colours and messages. When the server or database check fails, a fix button
' appears that lists domain computers or SQL Server instances off the UI thread. Picking one
' writes it to the local INI file, updates the shared setting and calls StartTest to reset the
' display.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Threading

Public Class FrmErrConnect

    ' Au chargement de la page
    Private Sub FrmErrConnect_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each indicator shows the loading image until the first report from the worker replaces
        ' it.
        Pic1.Image = My.Resources.loading
        Pic2.Image = My.Resources.loading
        Pic3.Image = My.Resources.loading
        Me.Icon = FrmMain.Icon
        ' Retry stays disabled until a result arrives, because BKG_ProgressChanged is what turns
        ' it back on.
        CmdReRun.Enabled = False
        Timer1.Enabled = True
    End Sub

    ' Lance le test toute les 3 secondes 
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        BKG.WorkerReportsProgress = True
        BKG.WorkerSupportsCancellation = True
        ' The timer is one-shot: it starts the worker only when idle and then disables itself, and
        ' StartTest turns it on again.
        If BKG.IsBusy = False Then BKG.RunWorkerAsync()
        Timer1.Enabled = False
    End Sub

    ' Test en arriere plan
    Private Sub BKG_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BKG.DoWork
        ' This loop runs until the form closes and cancels the worker, so the worker stays busy
        ' from the first tick on. Later ticks and StartTest do not start a new pass. The running
        ' loop reads ServerName and DataSRC again on its next pass, so a new choice shows up within
        ' one cycle.
        Do While Not BKG.CancellationPending
            ' The flags are reset on every pass so a result from the previous cycle never carries
            ' over.
            Dim IsConnectFilaire As Boolean = False
            Dim IsConnectSansFil As Boolean = False
            Dim IsConnectToServer As Boolean = False
            Dim IsConnectToDB As Boolean = False
            ' verifie les connexion reseau
            For Each ni As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                ' Vérifier si connecté et actif
                If ni.OperationalStatus = OperationalStatus.Up Then
                    ' An interface that is Up but of any other type sets neither flag, so a
                    ' machine with only such interfaces is reported as having no network.
                    Select Case ni.NetworkInterfaceType
                        Case NetworkInterfaceType.Ethernet,
                        NetworkInterfaceType.FastEthernetT,
                        NetworkInterfaceType.FastEthernetFx,
                        NetworkInterfaceType.GigabitEthernet
                            IsConnectFilaire = True
                        Case NetworkInterfaceType.Wireless80211
                            IsConnectSansFil = True
                        Case Else
                            ' Ignorer les virtuels et loopback
                    End Select
                End If
            Next

            ' Vérifie l'access a la racine du serveur smb 
            Try
                ' Any exception from the connection call or the folder check lands in the Catch,
                ' so the server counts as reachable only when the Fennedex folder is actually
                ' found.
                Call ConnecterServeurSMB(ServerName)
                If Directory.Exists("\\" & ServerName & "\Fennedex") Then
                    IsConnectToServer = True
                Else
                    IsConnectToServer = False
                End If
            Catch
                IsConnectToServer = False
            End Try

            ' Vérifie si le serveur SQL est accessible
            Try
                ' Opening the connection is the whole test; if Open throws, the next line is
                ' skipped and the flag stays False.
                Using conn As New SqlConnection(DataSRC)
                    conn.Open()
                    IsConnectToDB = True
                    conn.Close()
                End Using
            Catch
                IsConnectToDB = False
            End Try
            ' For example, a wired link with no Wi-Fi, a reachable share and a failed database
            ' give "True;False;True;False".
            Dim s As String = String.Format("{0};{1};{2};{3}", IsConnectFilaire, IsConnectSansFil, IsConnectToServer, IsConnectToDB)
            ' Checking again after the slow network calls keeps a pass that finishes during
            ' closing from reporting to the form.
            If BKG.CancellationPending Then Exit Do
            BKG.ReportProgress(0, s)
            ' Passes are spaced by this 2 second pause plus however long the checks took.
            Threading.Thread.Sleep(2000)
        Loop
    End Sub

    ' Lorsque du progres est detecte 
    Private Sub BKG_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BKG.ProgressChanged
        ' Both fix buttons are hidden first and each is shown again only by its own failing
        ' branch, so a check that recovers hides its button on the next report.
        CmdFixeServer.Visible = False
        CmdFixeDB.Visible = False
        ' The parts come back in the order they were packed, and each "True" or "False" text
        ' becomes a Boolean through Visual Basic's implicit string conversion.
        Dim Resulte() As String = CStr(e.UserState).Split(";"c)
        Dim IsConnectFilaire As Boolean = Resulte(0)
        Dim IsConnectSansFil As Boolean = Resulte(1)
        Dim IsConnectToServer As Boolean = Resulte(2)
        Dim IsConnectToDB As Boolean = Resulte(3)

        Dim ConStr As String = ""

        ' Verification de connexion au reseaux reseaux
        If IsConnectFilaire Or IsConnectSansFil Then
            Pic1.Image = My.Resources.CheckVert
            lbl1.ForeColor = Color.Green
            If IsConnectFilaire And IsConnectSansFil Then
                ' Les deux sont connectés
                Dim ssid As String = GetWiFiSSID()
                If ssid <> "" Then
                    ConStr = "Connecté : Ethernet + WiFi (" & ssid & ")"
                Else
                    ConStr = "Connecté : Ethernet + WiFi"
                End If
            ElseIf IsConnectFilaire Then
                ConStr = "Connecté par câble (Ethernet)"
            ElseIf IsConnectSansFil Then
                Dim ssid As String = GetWiFiSSID()
                If ssid <> "" Then
                    ConStr = "Connecté par WiFi : " & ssid
                Else
                    ConStr = "Connecté par WiFi"
                End If
            End If

        Else
            Pic1.Image = My.Resources.CheckRouge
            lbl1.ForeColor = Color.Red
            ConStr = "Aucune connexion réseau"
        End If
        Info1.Text = ConStr

        ' Verification de connexion au PC Serveur
        If IsConnectToServer Then
            Pic2.Image = My.Resources.CheckVert
            Info2.Text = "Serveur accessible"
            lbl2.ForeColor = Color.Green
        Else
            Pic2.Image = My.Resources.CheckRouge
            Info2.Text = "Serveur inaccessible (" & ServerName & ")"
            lbl2.ForeColor = Color.Red
            CmdFixeServer.Visible = True
        End If

        ' Verification de connexion a la BD
        If IsConnectToDB Then
            Pic3.Image = My.Resources.CheckVert
            Info3.Text = "Base de données connectée"
            lbl3.ForeColor = Color.Green
            ' The title and the large icon follow only the database result; the network and server
            ' checks do not change them.
            LblTitle.Text = "Connexion établie"
            Pic0.Image = ImgList.Images(3)
        Else
            Pic3.Image = My.Resources.CheckRouge
            Info3.Text = "Connexion SQL Server échouée" & vbNewLine & DataSRC
            lbl3.ForeColor = Color.Red
            CmdFixeDB.Visible = True
            LblTitle.Text = "Probleme de connexion"
            ' On failure the large icon copies the red check just set on Pic3.
            Pic0.Image = Pic3.Image
        End If
        ' Retry is re-enabled after every report and the timer stopped, so only StartTest arms it
        ' again.
        CmdReRun.Enabled = True
        Timer1.Enabled = False
    End Sub

    Private Sub FrmErrConnect_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' CancelAsync only raises CancellationPending; the loop notices it at its next check,
        ' before reporting or at the top of a pass.
        If BKG.IsBusy Then BKG.CancelAsync()
    End Sub

    ' Lorsqu on click sur le bouton reesayer 
    Private Sub CmdReRun_Click(sender As Object, e As EventArgs) Handles CmdReRun.Click
        StartTest()
    End Sub

    ' Lorsqu on click sur le bouton fermer 
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        End
    End Sub

    ' Lancer de nouveau le teste
    Private Async Sub StartTest()
        ' The icons and buttons are reset only after LoadPublicVarAsync completes. If the worker
        ' is still looping, the re-armed timer finds it busy, and the next report refreshes the
        ' display.
        Await LoadPublicVarAsync()
        Pic1.Image = My.Resources.loading
        Pic2.Image = My.Resources.loading
        Pic3.Image = My.Resources.loading
        CmdReRun.Enabled = False
        CmdFixeServer.Visible = False
        CmdFixeDB.Visible = False
        Timer1.Enabled = True
    End Sub

    ' Fonction pour récupérer le SSID Wi-Fi via netsh wlan show interfaces
    Private Function GetWiFiSSID() As String
        Try
            Dim psi As New ProcessStartInfo With {
                .FileName = "netsh",
                .Arguments = "wlan show interfaces",
                .RedirectStandardOutput = True,
                .UseShellExecute = False,
                .CreateNoWindow = True
            }

            Using proc As Process = Process.Start(psi)
            Dim output As String = proc.StandardOutput.ReadToEnd()
            ' Reading all output before waiting lets netsh finish even when its output is larger
            ' than the pipe buffer.
            proc.WaitForExit()

            Using sr As New IO.StringReader(output)
                Dim line As String
                Do
                    line = sr.ReadLine()
                    If line Is Nothing Then Exit Do

                    ' A line such as "    SSID    : Office" is trimmed, matches, and splits on the
                    ' colon to give "Office".
                    If line.Trim().StartsWith("SSID", StringComparison.OrdinalIgnoreCase) _
                   AndAlso Not line.Contains("BSSID") Then
                        Dim parts = line.Split(":"c)
                        If parts.Length > 1 Then
                            Return parts(1).Trim()
                        End If
                    End If
                Loop
            End Using
            End Using
        Catch ex As Exception
        End Try

        ' An empty string means no SSID line was found or netsh failed, and both callers then show
        ' the message without a network name.
        Return ""
    End Function


    ' permet de recuperer la lsite des PC du domaine 
    Private Function GetListePC() As List(Of String)
        ' The local machine is added first, but the caller sorts the list, so it ends up in
        ' alphabetical order in the menu.
        Dim tempList As New List(Of String)

        ' Ajoute le PC local en premier
        tempList.Add(Environment.MachineName)
        Try
            ' Liste des ordinateurs dans le domaine du PC local (WinNT dans cet exemple)
            Using directoryEntry As New DirectoryEntry("WinNT:")
            ' Pour chaque sous-dossier dans l'arborescence WinNT:
            For Each domainEntry As DirectoryEntry In directoryEntry.Children
                Using domainEntry
                ' Children of the WinNT root are walked one level down and only entries whose
                ' schema class is Computer are kept; Contains compares names case-sensitively when
                ' skipping duplicates.
                For Each computerEntry As DirectoryEntry In domainEntry.Children
                    Using computerEntry
                    ' Vérifie si c'est bien un objet Computer
                    If computerEntry.SchemaClassName = "Computer" Then
                        If Not tempList.Contains(computerEntry.Name) Then
                            tempList.Add(computerEntry.Name)
                        End If
                    End If
                    End Using
                Next
                End Using
            Next
            End Using
        Catch ex As Exception
        End Try
        ' If enumeration throws, the names gathered so far are returned, so the list always holds
        ' at least the local machine name.
        Return tempList
    End Function

    Private Sub PC_Click(sender As Object, e As EventArgs)
        Dim clickedItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        ' The choice is saved to the INI file and to ServerName before reconnecting, so both the
        ' running worker and later starts use the new name.
        Call WriteINI(LocalINI, "ConStr", "ServerName", clickedItem.Text)
        ServerName = clickedItem.Text
        ConnecterServeurSMB(ServerName)
        MessageBox.Show("Nom du PC Server mis à jour")
        StartTest()
    End Sub

    Private Function GetSQLInstances() As List(Of String)
        Dim instancesOk As New List(Of String)
        Try
            ' Listes brutes (avec doublons)
            Dim dataTable As DataTable = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources()
            For Each row As DataRow In dataTable.Rows
                Dim instanceName As String = row("InstanceName").ToString()
                ' A row with no instance name is a default instance and is listed as "DEFAULT";
                ' two servers that both have one collapse into a single entry after Distinct.
                If String.IsNullOrEmpty(instanceName) Then
                    instancesOk.Add("DEFAULT")
                Else
                    instancesOk.Add(instanceName)
                End If
            Next
        Catch ex As Exception
            Dim dd = ex
        End Try

        ' Supprime les doublons
        Return instancesOk.Distinct().ToList()
    End Function

    Private Sub DB_Click(sender As Object, e As EventArgs)
        Dim clickedItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        ' Only the "inst" key and Instance are updated here; DataSRC is not changed in this
        ' method.
        Call WriteINI(LocalINI, "ConStr", "inst", clickedItem.Text)
        Instance = clickedItem.Text
        MessageBox.Show("Instance SQL SERVER mis à jour" & vbCrLf & clickedItem.Text)
        StartTest()
    End Sub

    Private Async Sub CmdFixeServer_Click(sender As Object, e As EventArgs) Handles CmdFixeServer.Click
        Cursor = Cursors.WaitCursor
        CmdFixeServer.Enabled = False
        ' The menu is rebuilt from scratch on each click so entries from an earlier click are not
        ' repeated.
        Me.MenuPC.Items.Clear()
        Try
            ' Enumeration runs on a pool thread so the form stays responsive, and the disabled
            ' button blocks a second click until the Finally block re-enables it.
            Dim listOposte = Await Task.Run(AddressOf GetListePC)
            listOposte.Sort()
            For Each item1 In listOposte
                ' Création du MenuItem avec clic
                Dim newItem1 As New ToolStripMenuItem(item1)
                AddHandler newItem1.Click, AddressOf PC_Click
                Me.MenuPC.Items.Add(newItem1)
            Next
            Me.MenuPC.Show(CmdFixeServer, 0, CmdFixeServer.Height)
        Finally
            Cursor = Cursors.Default
            CmdFixeServer.Enabled = True
        End Try

    End Sub

    Private Async Sub CmdFixeDB_Click(sender As Object, e As EventArgs) Handles CmdFixeDB.Click
        Cursor = Cursors.WaitCursor
        CmdFixeDB.Enabled = False
        Me.MenuDB.Items.Clear()
        Try
            ' Same pattern as the server menu, using the instance list and DB_Click instead.
            Dim listOposte = Await Task.Run(AddressOf GetSQLInstances)
            listOposte.Sort()
            For Each item1 In listOposte
                ' Création du MenuItem avec clic
                Dim newItem1 As New ToolStripMenuItem(item1)
                AddHandler newItem1.Click, AddressOf DB_Click
                Me.MenuDB.Items.Add(newItem1)
            Next
            Me.MenuDB.Show(CmdFixeDB, 0, CmdFixeDB.Height)
        Finally
            Cursor = Cursors.Default
            CmdFixeDB.Enabled = True
        End Try
    End Sub

End Class
