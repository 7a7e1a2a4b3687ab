<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanLogin = New System.Windows.Forms.Panel()
        Me.LblTitre = New System.Windows.Forms.Label()
        Me.LblUser = New System.Windows.Forms.Label()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.LblPass = New System.Windows.Forms.Label()
        Me.TxtPass = New System.Windows.Forms.TextBox()
        Me.CmdLogin = New System.Windows.Forms.Button()
        Me.PanMenu = New System.Windows.Forms.FlowLayoutPanel()
        Me.CmdPat = New System.Windows.Forms.Button()
        Me.CmdRDV = New System.Windows.Forms.Button()
        Me.CmdAtt = New System.Windows.Forms.Button()
        Me.CmdCaisse = New System.Windows.Forms.Button()
        Me.CmdFC = New System.Windows.Forms.Button()
        Me.CmdPharm = New System.Windows.Forms.Button()
        Me.CmdCmd = New System.Windows.Forms.Button()
        Me.CmdQDep = New System.Windows.Forms.Button()
        Me.CmdWeb = New System.Windows.Forms.Button()
        Me.CmdDicom = New System.Windows.Forms.Button()
        Me.CmdBio = New System.Windows.Forms.Button()
        Me.CmdConfig = New System.Windows.Forms.Button()
        Me.TimerAtt = New System.Windows.Forms.Timer(Me.components)
        Me.PanLogin.SuspendLayout()
        Me.PanMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanLogin
        '
        Me.PanLogin.Controls.Add(Me.LblTitre)
        Me.PanLogin.Controls.Add(Me.LblUser)
        Me.PanLogin.Controls.Add(Me.TxtUser)
        Me.PanLogin.Controls.Add(Me.LblPass)
        Me.PanLogin.Controls.Add(Me.TxtPass)
        Me.PanLogin.Controls.Add(Me.CmdLogin)
        Me.PanLogin.Location = New System.Drawing.Point(170, 90)
        Me.PanLogin.Name = "PanLogin"
        Me.PanLogin.Size = New System.Drawing.Size(360, 230)
        '
        'LblTitre
        '
        Me.LblTitre.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.LblTitre.Location = New System.Drawing.Point(10, 10)
        Me.LblTitre.Name = "LblTitre"
        Me.LblTitre.Size = New System.Drawing.Size(340, 40)
        Me.LblTitre.Text = "Fennedex"
        Me.LblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblUser
        '
        Me.LblUser.Location = New System.Drawing.Point(20, 70)
        Me.LblUser.Name = "LblUser"
        Me.LblUser.Size = New System.Drawing.Size(110, 23)
        Me.LblUser.Text = "Utilisateur"
        '
        'TxtUser
        '
        Me.TxtUser.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtUser.Location = New System.Drawing.Point(140, 67)
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.Size = New System.Drawing.Size(190, 23)
        Me.TxtUser.TabIndex = 0
        '
        'LblPass
        '
        Me.LblPass.Location = New System.Drawing.Point(20, 110)
        Me.LblPass.Name = "LblPass"
        Me.LblPass.Size = New System.Drawing.Size(110, 23)
        Me.LblPass.Text = "Mot de passe"
        '
        'TxtPass
        '
        Me.TxtPass.Location = New System.Drawing.Point(140, 107)
        Me.TxtPass.Name = "TxtPass"
        Me.TxtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPass.Size = New System.Drawing.Size(190, 23)
        Me.TxtPass.TabIndex = 1
        '
        'CmdLogin
        '
        Me.CmdLogin.Location = New System.Drawing.Point(140, 155)
        Me.CmdLogin.Name = "CmdLogin"
        Me.CmdLogin.Size = New System.Drawing.Size(190, 35)
        Me.CmdLogin.TabIndex = 2
        Me.CmdLogin.Text = "Connexion"
        '
        'PanMenu
        '
        Me.PanMenu.Controls.AddRange(New System.Windows.Forms.Control() {Me.CmdPat, Me.CmdRDV, Me.CmdAtt, Me.CmdCaisse, Me.CmdFC, Me.CmdPharm, Me.CmdCmd, Me.CmdQDep, Me.CmdWeb, Me.CmdDicom, Me.CmdBio, Me.CmdConfig})
        Me.PanMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanMenu.Name = "PanMenu"
        Me.PanMenu.Padding = New System.Windows.Forms.Padding(20)
        Me.PanMenu.Visible = False
        InitBouton(Me.CmdPat, "CmdPat", "Patients")
        InitBouton(Me.CmdRDV, "CmdRDV", "Planning")
        InitBouton(Me.CmdAtt, "CmdAtt", "Salle d'attente")
        InitBouton(Me.CmdCaisse, "CmdCaisse", "Caisse")
        InitBouton(Me.CmdFC, "CmdFC", "Gestion")
        InitBouton(Me.CmdPharm, "CmdPharm", "Pharmacie")
        InitBouton(Me.CmdCmd, "CmdCmd", "Commande")
        InitBouton(Me.CmdQDep, "CmdQDep", "Dépense rapide")
        InitBouton(Me.CmdWeb, "CmdWeb", "Demandes en ligne")
        InitBouton(Me.CmdDicom, "CmdDicom", "Serveur DICOM")
        InitBouton(Me.CmdBio, "CmdBio", "Carte d'identité")
        InitBouton(Me.CmdConfig, "CmdConfig", "Paramètres")
        '
        'TimerAtt
        '
        Me.TimerAtt.Interval = 3000
        '
        'FrmMain
        '
        Me.AcceptButton = Me.CmdLogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.Add(Me.PanMenu)
        Me.Controls.Add(Me.PanLogin)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fennedex"
        Me.PanLogin.ResumeLayout(False)
        Me.PanLogin.PerformLayout()
        Me.PanMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Private Sub InitBouton(B As System.Windows.Forms.Button, Nom As String, Texte As String)
        B.Name = Nom
        B.Text = Texte
        B.Size = New System.Drawing.Size(200, 60)
        B.Margin = New System.Windows.Forms.Padding(10)
    End Sub

    Friend WithEvents PanLogin As System.Windows.Forms.Panel
    Friend WithEvents LblTitre As System.Windows.Forms.Label
    Friend WithEvents LblUser As System.Windows.Forms.Label
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents LblPass As System.Windows.Forms.Label
    Friend WithEvents TxtPass As System.Windows.Forms.TextBox
    Friend WithEvents CmdLogin As System.Windows.Forms.Button
    Friend WithEvents PanMenu As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents CmdPat As System.Windows.Forms.Button
    Friend WithEvents CmdRDV As System.Windows.Forms.Button
    Friend WithEvents CmdAtt As System.Windows.Forms.Button
    Friend WithEvents CmdCaisse As System.Windows.Forms.Button
    Friend WithEvents CmdFC As System.Windows.Forms.Button
    Friend WithEvents CmdPharm As System.Windows.Forms.Button
    Friend WithEvents CmdCmd As System.Windows.Forms.Button
    Friend WithEvents CmdQDep As System.Windows.Forms.Button
    Friend WithEvents CmdWeb As System.Windows.Forms.Button
    Friend WithEvents CmdDicom As System.Windows.Forms.Button
    Friend WithEvents CmdBio As System.Windows.Forms.Button
    Friend WithEvents CmdConfig As System.Windows.Forms.Button
    Friend WithEvents TimerAtt As System.Windows.Forms.Timer
End Class
