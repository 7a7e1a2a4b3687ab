<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmErrConnect
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmErrConnect))
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.Info1 = New System.Windows.Forms.Label()
        Me.Info2 = New System.Windows.Forms.Label()
        Me.Info3 = New System.Windows.Forms.Label()
        Me.Pic3 = New System.Windows.Forms.PictureBox()
        Me.Pic2 = New System.Windows.Forms.PictureBox()
        Me.Pic1 = New System.Windows.Forms.PictureBox()
        Me.Pic0 = New System.Windows.Forms.PictureBox()
        Me.BKG = New System.ComponentModel.BackgroundWorker()
        Me.CmdReRun = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CmdFixeServer = New System.Windows.Forms.PictureBox()
        Me.CmdFixeDB = New System.Windows.Forms.PictureBox()
        Me.MenuPC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuDB = New System.Windows.Forms.ContextMenuStrip(Me.components)
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdFixeServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdFixeDB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.AutoSize = True
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.Location = New System.Drawing.Point(138, 34)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(321, 37)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Probleme de connexion"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(100, 140)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(284, 21)
        Me.lbl1.TabIndex = 2
        Me.lbl1.Text = "Connexion au réseaux informatique"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(100, 210)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(203, 21)
        Me.lbl2.TabIndex = 3
        Me.lbl2.Text = "Connexion au PC Serveur"
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(100, 280)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(255, 21)
        Me.lbl3.TabIndex = 4
        Me.lbl3.Text = "Connexion à la base de données"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "circle-x.png")
        Me.ImgList.Images.SetKeyName(1, "check.png")
        Me.ImgList.Images.SetKeyName(2, "loading.gif")
        Me.ImgList.Images.SetKeyName(3, "ok-icon-size_64.png")
        '
        'Info1
        '
        Me.Info1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Info1.Location = New System.Drawing.Point(118, 161)
        Me.Info1.Name = "Info1"
        Me.Info1.Size = New System.Drawing.Size(433, 49)
        Me.Info1.TabIndex = 8
        Me.Info1.Text = "Connexion au réseaux informatique"
        '
        'Info2
        '
        Me.Info2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Info2.Location = New System.Drawing.Point(118, 231)
        Me.Info2.Name = "Info2"
        Me.Info2.Size = New System.Drawing.Size(433, 49)
        Me.Info2.TabIndex = 9
        Me.Info2.Text = "Connexion au réseaux informatique"
        '
        'Info3
        '
        Me.Info3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Info3.Location = New System.Drawing.Point(118, 311)
        Me.Info3.Name = "Info3"
        Me.Info3.Size = New System.Drawing.Size(433, 49)
        Me.Info3.TabIndex = 10
        Me.Info3.Text = "Connexion au réseaux informatique"
        '
        'Pic3
        '
        Me.Pic3.BackColor = System.Drawing.Color.White
        Me.Pic3.Image = CType(resources.GetObject("Pic3.Image"), System.Drawing.Image)
        Me.Pic3.Location = New System.Drawing.Point(67, 280)
        Me.Pic3.Name = "Pic3"
        Me.Pic3.Size = New System.Drawing.Size(25, 25)
        Me.Pic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic3.TabIndex = 7
        Me.Pic3.TabStop = False
        '
        'Pic2
        '
        Me.Pic2.BackColor = System.Drawing.Color.White
        Me.Pic2.Image = CType(resources.GetObject("Pic2.Image"), System.Drawing.Image)
        Me.Pic2.Location = New System.Drawing.Point(67, 210)
        Me.Pic2.Name = "Pic2"
        Me.Pic2.Size = New System.Drawing.Size(25, 25)
        Me.Pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic2.TabIndex = 6
        Me.Pic2.TabStop = False
        '
        'Pic1
        '
        Me.Pic1.BackColor = System.Drawing.Color.White
        Me.Pic1.Image = CType(resources.GetObject("Pic1.Image"), System.Drawing.Image)
        Me.Pic1.Location = New System.Drawing.Point(67, 140)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(25, 25)
        Me.Pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic1.TabIndex = 5
        Me.Pic1.TabStop = False
        '
        'Pic0
        '
        Me.Pic0.BackColor = System.Drawing.Color.White
        Me.Pic0.Image = CType(resources.GetObject("Pic0.Image"), System.Drawing.Image)
        Me.Pic0.Location = New System.Drawing.Point(61, 25)
        Me.Pic0.Name = "Pic0"
        Me.Pic0.Size = New System.Drawing.Size(53, 57)
        Me.Pic0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic0.TabIndex = 1
        Me.Pic0.TabStop = False
        '
        'BKG
        '
        '
        'CmdReRun
        '
        Me.CmdReRun.Location = New System.Drawing.Point(312, 363)
        Me.CmdReRun.Name = "CmdReRun"
        Me.CmdReRun.Size = New System.Drawing.Size(105, 32)
        Me.CmdReRun.TabIndex = 11
        Me.CmdReRun.Text = "Réessayer"
        Me.CmdReRun.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(443, 363)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(105, 32)
        Me.CmdClose.TabIndex = 12
        Me.CmdClose.Text = "Fermer"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'CmdFixeServer
        '
        Me.CmdFixeServer.BackColor = System.Drawing.Color.White
        Me.CmdFixeServer.Image = CType(resources.GetObject("CmdFixeServer.Image"), System.Drawing.Image)
        Me.CmdFixeServer.Location = New System.Drawing.Point(25, 210)
        Me.CmdFixeServer.Name = "CmdFixeServer"
        Me.CmdFixeServer.Size = New System.Drawing.Size(25, 25)
        Me.CmdFixeServer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdFixeServer.TabIndex = 13
        Me.CmdFixeServer.TabStop = False
        Me.CmdFixeServer.Visible = False
        '
        'CmdFixeDB
        '
        Me.CmdFixeDB.BackColor = System.Drawing.Color.White
        Me.CmdFixeDB.Image = CType(resources.GetObject("CmdFixeDB.Image"), System.Drawing.Image)
        Me.CmdFixeDB.Location = New System.Drawing.Point(25, 280)
        Me.CmdFixeDB.Name = "CmdFixeDB"
        Me.CmdFixeDB.Size = New System.Drawing.Size(25, 25)
        Me.CmdFixeDB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdFixeDB.TabIndex = 14
        Me.CmdFixeDB.TabStop = False
        Me.CmdFixeDB.Visible = False
        '
        'MenuPC
        '
        Me.MenuPC.Name = "MenuPC"
        Me.MenuPC.Size = New System.Drawing.Size(61, 4)
        '
        'MenuDB
        '
        Me.MenuDB.Name = "MenuDB"
        Me.MenuDB.Size = New System.Drawing.Size(61, 4)
        '
        'FrmErrConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(583, 407)
        Me.Controls.Add(Me.CmdFixeDB)
        Me.Controls.Add(Me.CmdFixeServer)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdReRun)
        Me.Controls.Add(Me.Info3)
        Me.Controls.Add(Me.Info2)
        Me.Controls.Add(Me.Info1)
        Me.Controls.Add(Me.Pic3)
        Me.Controls.Add(Me.Pic2)
        Me.Controls.Add(Me.Pic1)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.Pic0)
        Me.Controls.Add(Me.LblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmErrConnect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connexion Error"
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdFixeServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdFixeDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblTitle As Label
    Friend WithEvents Pic0 As PictureBox
    Friend WithEvents lbl1 As Label
    Friend WithEvents lbl2 As Label
    Friend WithEvents lbl3 As Label
    Friend WithEvents ImgList As ImageList
    Friend WithEvents Pic1 As PictureBox
    Friend WithEvents Pic2 As PictureBox
    Friend WithEvents Pic3 As PictureBox
    Friend WithEvents Info1 As Label
    Friend WithEvents Info2 As Label
    Friend WithEvents Info3 As Label
    Friend WithEvents BKG As System.ComponentModel.BackgroundWorker
    Friend WithEvents CmdReRun As Button
    Friend WithEvents CmdClose As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents CmdFixeServer As PictureBox
    Friend WithEvents CmdFixeDB As PictureBox
    Friend WithEvents MenuPC As ContextMenuStrip
    Friend WithEvents MenuDB As System.Windows.Forms.ContextMenuStrip
End Class
