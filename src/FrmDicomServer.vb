' Runs a Windows Forms console that starts and stops the DICOM listeners through
' DicomServerManager and shows what they do. The constructor builds every control in code and
' connects the buttons, the tray menu and the service's two events. OnLoad then prepares the
' connection string and loads the stored settings. After that it starts the server with the values
' in the port and AE title fields. Log events from the service are moved to the UI thread, counted
' by action type and added to the grid as colored rows. A user close only hides the window to the
' tray while the option box is checked; any other close stops the server and detaches the service
' handlers.
Imports System.Data.SqlClient
Imports Fennedex.DicomServer

''' <summary>
''' Formulaire graphique de contrôle et supervision du serveur DICOM C-STORE, C-ECHO et C-FIND
''' </summary>
Partial Public Class FrmDicomServer

    ''' <summary>
    ''' Counters for C-STORE, C-FIND and C-ECHO events since the form was created. They change only
    ''' on the UI thread in TraiterLogDicom, and clearing the log grid does not reset them.
    ''' </summary>
    Private countRadios As Integer = 0
    Private countWorklist As Integer = 0
    Private countEcho As Integer = 0

    ''' <summary>
    ''' Builds the whole interface and attaches its handlers here, so every control exists before
    ''' OnLoad loads settings into the controls and starts the server.
    ''' </summary>
    Public Sub New()
        InitializeUI()
    End Sub

    ''' <summary>
    ''' Initialisation de l'interface utilisateur moderne
    ''' </summary>
    Private Sub InitializeUI()
        Me.Text = "FENNEDEX - Serveur DICOM & Modality Worklist"
        Me.Size = New Size(950, 680)
        Me.MinimumSize = New Size(800, 550)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
        Me.BackColor = Color.FromArgb(240, 243, 246)
        Me.Font = New Font("Segoe UI", 9, FontStyle.Regular)

        ' Panneau d'en-tête
        pnlHeader = New Panel With {
            .Dock = DockStyle.Top,
            .Height = 70,
            .BackColor = Color.FromArgb(24, 62, 105)
        }

        lblTitre = New Label With {
            .Text = "FENNEDEX — Serveur DICOM & Worklist",
            .Font = New Font("Segoe UI", 14, FontStyle.Bold),
            .ForeColor = Color.White,
            .Location = New Point(20, 12),
            .AutoSize = True
        }

        lblSousTitre = New Label With {
            .Text = "Service de communication PACS & Modality Worklist (C-ECHO, C-STORE, C-FIND) pour la radiologie",
            .Font = New Font("Segoe UI", 8.5F, FontStyle.Regular),
            .ForeColor = Color.FromArgb(200, 215, 230),
            .Location = New Point(22, 40),
            .AutoSize = True
        }

        ' The badge's X position comes from the header's width at this moment. The Right anchor
        ' then keeps that same distance to the header's right edge once the docked panel is
        ' resized with the form.
        lblStatutBadge = New Label With {
            .Text = "● ARRÊTÉ",
            .Font = New Font("Segoe UI", 10, FontStyle.Bold),
            .ForeColor = Color.White,
            .BackColor = Color.FromArgb(220, 53, 69), ' Rouge pour Arrêté
            .TextAlign = ContentAlignment.MiddleCenter,
            .Size = New Size(120, 32),
            .Location = New Point(pnlHeader.Width - 145, 18),
            .Anchor = AnchorStyles.Top Or AnchorStyles.Right
        }

        pnlHeader.Controls.AddRange(New Control() {lblTitre, lblSousTitre, lblStatutBadge})

        ' Groupe de Configuration
        grpConfig = New GroupBox With {
            .Text = " Paramètres Réseau & Stockage ",
            .Location = New Point(15, 80),
            .Size = New Size(620, 130),
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        }

        lblAETitle = New Label With {.Text = "AE Title :", .Location = New Point(15, 25), .AutoSize = True}
        txtAETitle = New TextBox With {.Text = "RENDAVAN_PACS", .Location = New Point(80, 22), .Width = 120}

        lblPort = New Label With {.Text = "Port TCP :", .Location = New Point(220, 25), .AutoSize = True}
        ' The 1 to 65535 range means the value read in DemarrerServeur always fits a TCP port.
        ' ChargerConfiguration cannot store a port outside it without an exception.
        numPort = New NumericUpDown With {.Minimum = 1, .Maximum = 65535, .Value = 11112, .Location = New Point(290, 22), .Width = 80}

        lblDossier = New Label With {.Text = "Dossier :", .Location = New Point(15, 58), .AutoSize = True}
        ' The default folder is a UNC path built from PublicVar.ServerName as it stands when the
        ' form is constructed. AssurerConnexion may change that value later in OnLoad. The folder
        ' text is replaced only if the stored configuration supplies one.
        txtDossier = New TextBox With {.Text = "\\" & PublicVar.ServerName & "\Fennedex\Documents", .Location = New Point(80, 55), .Width = 430, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}

        btnParcourir = New Button With {.Text = "...", .Location = New Point(520, 54), .Size = New Size(40, 25), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

        btnDemarrer = New Button With {.Text = "▶ Démarrer", .BackColor = Color.FromArgb(40, 167, 69), .ForeColor = Color.White, .Font = New Font("Segoe UI", 9, FontStyle.Bold), .FlatStyle = FlatStyle.Flat, .Location = New Point(80, 90), .Size = New Size(110, 30)}
        btnDemarrer.FlatAppearance.BorderSize = 0

        ' Stop starts disabled because the badge and buttons begin in the stopped state;
        ' DemarrerServeur and ArreterServeur switch the pair.
        btnArreter = New Button With {.Text = "⏹ Arrêter", .BackColor = Color.FromArgb(108, 117, 125), .ForeColor = Color.White, .Font = New Font("Segoe UI", 9, FontStyle.Bold), .FlatStyle = FlatStyle.Flat, .Location = New Point(200, 90), .Size = New Size(100, 30), .Enabled = False}
        btnArreter.FlatAppearance.BorderSize = 0

        btnTesterDb = New Button With {.Text = "⚡ Test Base G5", .Location = New Point(310, 90), .Size = New Size(120, 30)}
        btnOuvrirDossier = New Button With {.Text = "📁 Dossier Radios", .Location = New Point(440, 90), .Size = New Size(120, 30)}

        grpConfig.Controls.AddRange(New Control() {lblAETitle, txtAETitle, lblPort, numPort, lblDossier, txtDossier, btnParcourir, btnDemarrer, btnArreter, btnTesterDb, btnOuvrirDossier})

        ' Groupe de statistiques
        grpStats = New GroupBox With {
            .Text = " Activité ",
            .Location = New Point(650, 80),
            .Size = New Size(270, 130),
            .Anchor = AnchorStyles.Top Or AnchorStyles.Right
        }

        lblStatRadios = New Label With {.Text = "📸 Radios reçues : 0", .Font = New Font("Segoe UI", 9.5, FontStyle.Bold), .Location = New Point(15, 25), .AutoSize = True}
        lblStatWorklist = New Label With {.Text = "📋 Requêtes Worklist : 0", .Font = New Font("Segoe UI", 9.5, FontStyle.Bold), .Location = New Point(15, 55), .AutoSize = True}
        lblStatEcho = New Label With {.Text = "📶 Pings DICOM : 0", .Font = New Font("Segoe UI", 9.5, FontStyle.Bold), .Location = New Point(15, 85), .AutoSize = True}

        grpStats.Controls.AddRange(New Control() {lblStatRadios, lblStatWorklist, lblStatEcho})

        ' Groupe des logs
        grpLogs = New GroupBox With {
            .Text = " Journal des Transactions Réseau en Direct ",
            .Location = New Point(15, 220),
            .Size = New Size(905, 380),
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        }

        dgvLogs = New DataGridView With {
            .Dock = DockStyle.Fill,
            .ReadOnly = True,
            .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
            .BackgroundColor = Color.White,
            .BorderStyle = BorderStyle.None,
            .RowHeadersVisible = False
        }

        ' The FillWeight values 20, 15, 20 and 45 add up to 100, so in Fill mode they act as
        ' percentages of the grid width.
        dgvLogs.Columns.Add("DateHeure", "Horodatage")
        dgvLogs.Columns("DateHeure").FillWeight = 20
        dgvLogs.Columns.Add("Type", "Type")
        dgvLogs.Columns("Type").FillWeight = 15
        dgvLogs.Columns.Add("AE", "Appareil (AE)")
        dgvLogs.Columns("AE").FillWeight = 20
        dgvLogs.Columns.Add("Message", "Message / Détails")
        dgvLogs.Columns("Message").FillWeight = 45

        grpLogs.Controls.Add(dgvLogs)

        ' Barre inférieure
        Dim pnlFooter As New Panel With {
            .Dock = DockStyle.Bottom,
            .Height = 35
        }

        chkReduireSystray = New CheckBox With {
            .Text = "Réduire dans la zone de notification (près de l'horloge) à la fermeture",
            .Checked = True,
            .Location = New Point(15, 6),
            .AutoSize = True
        }

        btnEffacerLogs = New Button With {
            .Text = "Effacer les logs",
            .Location = New Point(pnlFooter.Width - 130, 4),
            .Size = New Size(110, 26),
            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        }

        pnlFooter.Controls.AddRange(New Control() {chkReduireSystray, btnEffacerLogs})

        ' The header and footer are docked to the top and bottom, while the groups use fixed
        ' coordinates under the 70-pixel header: 70 plus a 10-pixel margin gives Y = 80. The log
        ' group is anchored on all four sides, so it takes up any change in window size.
        Me.Controls.AddRange(New Control() {grpLogs, grpConfig, grpStats, pnlHeader, pnlFooter})

        ' === Éléments de la barre de notifications (SysTray) ===
        trayMenu = New ContextMenuStrip()
        ' Tray entries call the same routines as the buttons, so the badge, buttons and log stay
        ' consistent whichever control is used; the "-" entries become separators.
        trayMenu.Items.Add("Ouvrir la console DICOM", Nothing, Sub(s, e) RestaurerFenetre())
        trayMenu.Items.Add("-")
        trayMenu.Items.Add("Démarrer le serveur", Nothing, Sub(s, e) DemarrerServeur())
        trayMenu.Items.Add("Arrêter le serveur", Nothing, Sub(s, e) ArreterServeur())
        trayMenu.Items.Add("-")
        trayMenu.Items.Add("Quitter définitivement", Nothing, Sub(s, e) QuitterApplication())

        notifyIcon = New NotifyIcon With {
            .Icon = SystemIcons.Application,
            .Text = "FENNEDEX - Serveur DICOM",
            .ContextMenuStrip = trayMenu,
            .Visible = True
        }

        ' === Attribution des gestionnaires d'événements ===
        AddHandler btnDemarrer.Click, Sub(s, e) DemarrerServeur()
        AddHandler btnArreter.Click, Sub(s, e) ArreterServeur()
        AddHandler btnTesterDb.Click, Sub(s, e) TesterConnexionSql()
        AddHandler btnOuvrirDossier.Click, Sub(s, e) OuvrirDossierRadios()
        AddHandler btnParcourir.Click, Sub(s, e) ParcourirDossier()
        ' Clearing the grid leaves the activity counters unchanged.
        AddHandler btnEffacerLogs.Click, Sub(s, e) dgvLogs.Rows.Clear()
        AddHandler notifyIcon.DoubleClick, Sub(s, e) RestaurerFenetre()

        ' These handlers stay attached until OnFormClosing removes them on a real shutdown. While
        ' the window is only hidden in the tray, events keep updating the grid and counters.
        AddHandler RendaVanDicomService.OnLogMessage, AddressOf TraiterLogDicom
        AddHandler RendaVanDicomService.OnRadioRecue, AddressOf TraiterRadioRecue
    End Sub

    ''' <summary>
    ''' Charge les configurations au chargement du formulaire
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' Settings must load before the server starts, because DemarrerServeur reads the port and
        ' AE title straight from the controls. If loading fails, the defaults set in InitializeUI
        ' are used.
        ChargerConfiguration()
        DemarrerServeur() ' Démarrage automatique au lancement
    End Sub

    ''' <summary>
    ''' Gère la réduction dans le systray lors de la fermeture de la fenêtre
    ''' </summary>
    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        ' Only a user close with the box checked becomes a hide. Closes from Application.Exit,
        ' from Windows shutdown, or with the box unchecked go on to stop the server.
        If chkReduireSystray.Checked AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
            notifyIcon.ShowBalloonTip(2000, "FENNEDEX DICOM Server", "Le serveur DICOM continue de fonctionner en arrière-plan.", ToolTipIcon.Info)
        Else
            ' Detaching the two service handlers here stops the service from calling into a form
            ' that is closing.
            DicomServerManager.Arreter()
            notifyIcon.Visible = False
            RemoveHandler RendaVanDicomService.OnLogMessage, AddressOf TraiterLogDicom
            RemoveHandler RendaVanDicomService.OnRadioRecue, AddressOf TraiterRadioRecue
            MyBase.OnFormClosing(e)
        End If
    End Sub

    ''' <summary>
    ''' Restaure la fenêtre du logiciel depuis la zone de notification
    ''' </summary>
    Private Sub RestaurerFenetre()
        Me.Show()
        ' Show alone would leave a minimized window minimized, so the state is reset to Normal
        ' before the window is brought forward.
        Me.WindowState = FormWindowState.Normal
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Ferme définitivement l'application et arrête le serveur DICOM
    ''' </summary>
    Private Sub QuitterApplication()
        ' With the box unchecked, the FormClosing raised by Application.Exit goes through the
        ' shutdown branch of OnFormClosing.
        chkReduireSystray.Checked = False ' Désactive la réduction automatique
        DicomServerManager.Arreter()
        notifyIcon.Visible = False
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Démarre les écouteurs réseau DICOM
    ''' </summary>
    Private Sub DemarrerServeur()
        Try
            ' numPort holds whole numbers in 1..65535, so the decimal converts to an Integer
            ' without overflow; for example, 11112D becomes 11112.
            Dim port As Integer = Convert.ToInt32(numPort.Value)
            Dim aet As String = txtAETitle.Text.Trim()
            ' A blank or whitespace-only title is empty after Trim and is replaced by the default
            ' title. That default is also what the log line and tray text show.
            If String.IsNullOrEmpty(aet) Then aet = "RENDAVAN_PACS"

            ' The interface is updated only after this call returns. If it throws, the badge,
            ' buttons and fields keep their previous state, and the Catch shows and logs the
            ' error.
            DicomServerManager.Demarrer(port, aet)

            ' Mise à jour de l'interface
            lblStatutBadge.Text = "● EN LIGNE"
            lblStatutBadge.BackColor = Color.FromArgb(40, 167, 69) ' Vert
            btnDemarrer.Enabled = False
            btnArreter.Enabled = True
            ' Locking the title and port while running keeps the displayed values equal to those
            ' the listeners were started with.
            txtAETitle.ReadOnly = True
            numPort.Enabled = False

            AjouterLigneLog(DateTime.Now.ToString("HH:mm:ss"), "START", aet, $"Serveur DICOM démarré sur le port {port} (AET: {aet})")
            notifyIcon.Text = $"FENNEDEX DICOM Server (En ligne - Port {port})"

        Catch ex As Exception
            MessageBox.Show("Impossible de démarrer le serveur DICOM : " & ex.Message, "Erreur DICOM", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AjouterLigneLog(DateTime.Now.ToString("HH:mm:ss"), "ERROR", "", "Échec démarrage : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Arrête les écouteurs réseau DICOM
    ''' </summary>
    Private Sub ArreterServeur()
        Try
            ' As in DemarrerServeur, the controls return to the stopped state only if Arreter
            ' returns without throwing.
            DicomServerManager.Arreter()

            ' Mise à jour de l'interface
            lblStatutBadge.Text = "■ ARRÊTÉ"
            lblStatutBadge.BackColor = Color.FromArgb(220, 53, 69) ' Rouge
            btnDemarrer.Enabled = True
            btnArreter.Enabled = False
            txtAETitle.ReadOnly = False
            numPort.Enabled = True

            AjouterLigneLog(DateTime.Now.ToString("HH:mm:ss"), "STOP", "", "Serveur DICOM arrêté.")
            notifyIcon.Text = "FENNEDEX DICOM Server (Arrêté)"

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'arrêt : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gère l'affichage des logs reçus du moteur DICOM
    ''' </summary>
    Private Sub TraiterLogDicom(sender As Object, e As DicomLogEventArgs)
        ' Service events can be raised on another thread. Invoke re-enters this method on the UI
        ' thread and blocks the caller until it finishes, so the counters and grid are only
        ' touched from one thread.
        If Me.InvokeRequired Then
            Me.Invoke(Sub() TraiterLogDicom(sender, e))
            Return
        End If

        ' Mise à jour des compteurs d'activité
        If e.TypeAction = "C-STORE" Then
            countRadios += 1
            lblStatRadios.Text = "📸 Radios reçues : " & countRadios
        End If
        If e.TypeAction = "C-FIND" Then
            countWorklist += 1
            lblStatWorklist.Text = "📋 Requêtes Worklist : " & countWorklist
        End If
        If e.TypeAction = "C-ECHO" Then
            countEcho += 1
            lblStatEcho.Text = "📶 Pings DICOM : " & countEcho
        End If

        ' A missing calling AE is shown as an empty cell.
        AjouterLigneLog(e.DateHeure.ToString("HH:mm:ss"), e.TypeAction, If(e.CallingAE, ""), e.Message)
    End Sub

    ''' <summary>
    ''' Affiche la notification systray quand une radio vient d'arriver
    ''' </summary>
    Private Sub TraiterRadioRecue(sender As Object, e As DicomLogEventArgs)
        ' The balloon appears only while the tray icon is visible, which is no longer true after a
        ' real shutdown or QuitterApplication.
        If notifyIcon.Visible Then
            notifyIcon.ShowBalloonTip(3000, "Nouvelle Radio DICOM Reçue", e.Message, ToolTipIcon.Info)
        End If
    End Sub

    ''' <summary>
    ''' Ajoute une ligne de log dans la grille interactive
    ''' </summary>
    Private Sub AjouterLigneLog(heure As String, typeAct As String, ae As String, msg As String)
        Try
            ' Rows.Add returns the new row's index, used both for coloring and for scrolling. Rows
            ' other than ERROR, C-STORE and C-FIND keep the grid's default style.
            Dim index As Integer = dgvLogs.Rows.Add(heure, typeAct, ae, msg)
            ' Coloration des messages en fonction de leur protocole
            If typeAct = "ERROR" Then
                dgvLogs.Rows(index).DefaultCellStyle.ForeColor = Color.Red
            ElseIf typeAct = "C-STORE" Then
                dgvLogs.Rows(index).DefaultCellStyle.ForeColor = Color.DarkGreen
                dgvLogs.Rows(index).DefaultCellStyle.Font = New Font(dgvLogs.Font, FontStyle.Bold)
            ElseIf typeAct = "C-FIND" Then
                dgvLogs.Rows(index).DefaultCellStyle.ForeColor = Color.DarkBlue
            End If

            ' Défilement auto vers la dernière ligne
            If dgvLogs.IsHandleCreated AndAlso index >= 0 AndAlso index < dgvLogs.RowCount Then
                dgvLogs.FirstDisplayedScrollingRowIndex = index
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Initialise la chaîne de connexion globale si elle est encore vide
    ''' </summary>
    Private Sub AssurerConnexion()
        ' Si la chaîne de connexion est vide, on utilise la lecture du fichier INI ou les valeurs par défaut
        If String.IsNullOrWhiteSpace(PublicVar.DataSRC) Then
            ' These defaults apply only when no connection string exists yet; a string already set
            ' is left as it is. Each INI key that is present and non-blank overrides its own
            ' default.
            Dim server As String = "Server"
            Dim db As String = "G5"
            Dim inst As String = "SQLEXPRESS"

            ' If reading throws, values read before the failure are kept and the rest stay at
            ' their defaults.
            Try
                ' On lit le fichier INI local pour déterminer le serveur cible
                Dim s As String = INI.ReadINI(PublicVar.LocalINI, "ConStr", "ServerName")
                If Not String.IsNullOrWhiteSpace(s) Then server = s

                Dim d As String = INI.ReadINI(PublicVar.LocalINI, "ConStr", "DB")
                If Not String.IsNullOrWhiteSpace(d) Then db = d

                Dim i As String = INI.ReadINI(PublicVar.LocalINI, "ConStr", "Inst")
                If Not String.IsNullOrWhiteSpace(i) Then inst = i
            Catch
                ' Utilisation des valeurs par défaut
            End Try

            ' Synchronisation globale des variables PublicVar
            PublicVar.ServerName = server
            PublicVar.DBName = db
            PublicVar.Instance = inst
            ' The data source joins server and instance as server\instance; for example, server
            ' "SRV1" with the default instance gives Data Source=SRV1\SQLEXPRESS. The 5-second
            ' connect timeout limits how long the SQL calls on the UI thread wait for an
            ' unreachable server.
            PublicVar.DataSRC = "Data Source=" & server & "\" & inst & ";Initial Catalog=" & db & ";User ID=sa;Password=YOUR_PASSWORD;TrustServerCertificate=True;Connect Timeout=5"
        End If
    End Sub

    ''' <summary>
    ''' Charge et applique la configuration serveur enregistrée dans la base
    ''' </summary>
    Private Sub ChargerConfiguration()
        ' Garantit la synchronisation de la source de données globale
        AssurerConnexion()

        ' Any failure here, from opening the connection to converting the values, is caught and
        ' logged as a CONFIG line.
        Try
            Using con As New SqlConnection(PublicVar.DataSRC)
                con.Open()
                ' Only the first row is read; when the table is empty, no field changes.
                Using cmd As New SqlCommand("SELECT TOP 1 AETitle, Port, DossierStockage FROM DiComConfig", con)
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        If dr.Read() Then
                            txtAETitle.Text = dr("AETitle").ToString()
                            ' Fields are set in order. If the port is null or outside 1..65535,
                            ' the conversion or NumericUpDown throws after the AE title is already
                            ' set, and the folder keeps its previous value.
                            numPort.Value = Convert.ToDecimal(dr("Port"))
                            txtDossier.Text = dr("DossierStockage").ToString()
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            AjouterLigneLog(DateTime.Now.ToString("HH:mm:ss"), "CONFIG", "", "Configuration locale chargée.")
        End Try
    End Sub

    ''' <summary>
    ''' Teste la base SQL Server pour retourner le nombre total de patients G5
    ''' </summary>
    Private Sub TesterConnexionSql()
        ' Uses PublicVar.DataSRC as AssurerConnexion prepared it during OnLoad, without calling it
        ' again.
        Try
            Using con As New SqlConnection(PublicVar.DataSRC)
                con.Open()
                Using cmd As New SqlCommand("SELECT COUNT(*) FROM Patient", con)
                    ' COUNT(*) returns a single integer, which is put into both the message box
                    ' and the log line.
                    Dim count As Object = cmd.ExecuteScalar()
                    ' Chr(13) and Chr(10) put the patient count on a second line of the message
                    ' box.
                    MessageBox.Show($"Connexion à la base G5 réussie !{Chr(13)}{Chr(10)}Nombre total de patients disponibles pour la Worklist : {count}", "Test SQL Réussi", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    AjouterLigneLog(DateTime.Now.ToString("HH:mm:ss"), "SQL", "", "Test de connexion SQL Server G5 réussi. " & count & " patients trouvés.")
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Erreur de connexion SQL Server : " & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AjouterLigneLog(DateTime.Now.ToString("HH:mm:ss"), "ERROR", "", "Erreur SQL : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Permet de parcourir les dossiers systèmes pour choisir le répertoire de stockage
    ''' </summary>
    Private Sub ParcourirDossier()
        Using fbd As New FolderBrowserDialog()
            fbd.Description = "Sélectionnez le dossier de stockage racine des radios DICOM"
            ' The current text preselects the dialog, and cancelling leaves the box unchanged.
            ' This form uses the folder only for browsing and opening, since DemarrerServeur
            ' passes only the port and title.
            fbd.SelectedPath = txtDossier.Text
            If fbd.ShowDialog() = DialogResult.OK Then
                txtDossier.Text = fbd.SelectedPath
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Ouvre directement le dossier dans l'explorateur Windows
    ''' </summary>
    Private Sub OuvrirDossierRadios()
        Try
            Dim path As String = txtDossier.Text.Trim()
            ' A missing folder is created first so Explorer can open it. An empty or invalid path
            ' makes CreateDirectory throw, and the error is shown in the message box.
            If Not IO.Directory.Exists(path) Then
                IO.Directory.CreateDirectory(path)
            End If
            Process.Start("explorer.exe", path)
        Catch ex As Exception
            MessageBox.Show("Impossible d'ouvrir le dossier : " & ex.Message)
        End Try
    End Sub

End Class
