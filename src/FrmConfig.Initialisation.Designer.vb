Partial Class FrmConfig
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfig))
        Me.TABCFG = New System.Windows.Forms.TabControl()
        Me.TAB1 = New System.Windows.Forms.TabPage()
        Me.PanelEx8 = New DevComponents.DotNetBar.PanelEx()
        Me.CmdSaceCFG = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TxtCFG20 = New System.Windows.Forms.CheckBox()
        Me.TxtCFG21 = New System.Windows.Forms.CheckBox()
        Me.TxtCFG19 = New System.Windows.Forms.CheckBox()
        Me.TxtCFG18 = New System.Windows.Forms.CheckBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TxtCFG17 = New System.Windows.Forms.CheckBox()
        Me.TxtCFG16 = New System.Windows.Forms.CheckBox()
        Me.TxtCFG15 = New System.Windows.Forms.CheckBox()
        Me.TxtCFG14 = New System.Windows.Forms.CheckBox()
        Me.TxtCFG12 = New System.Windows.Forms.CheckBox()
        Me.TxtCFG13 = New System.Windows.Forms.CheckBox()
        Me.TxtCFG11 = New System.Windows.Forms.CheckBox()
        Me.TxtCFG10 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CmdSendRep = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TxtCFG22 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.OrdoPerso = New System.Windows.Forms.GroupBox()
        Me.TxtCfg9 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCfg29 = New System.Windows.Forms.RadioButton()
        Me.TxtCfg28 = New System.Windows.Forms.RadioButton()
        Me.OrdoStand = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmdOrdoTestPrint = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtCfg4 = New System.Windows.Forms.TextBox()
        Me.TxtCfg3 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtCfg6 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCfg8 = New System.Windows.Forms.TextBox()
        Me.TxtCfg7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtCfg5 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PicAdd = New System.Windows.Forms.PictureBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtCfg27 = New System.Windows.Forms.TextBox()
        Me.TxtCfg26 = New System.Windows.Forms.TextBox()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.CmsLogo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ModifierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtCfg25 = New System.Windows.Forms.TextBox()
        Me.TxtCfg24 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtCfg2 = New System.Windows.Forms.TextBox()
        Me.TxtCfg1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TAB2 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.FlexLog = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CmdNewCodeApp = New System.Windows.Forms.PictureBox()
        Me.TxtU6 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtU5 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtU4 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblUserNum = New System.Windows.Forms.Label()
        Me.OpsACT = New System.Windows.Forms.CheckBox()
        Me.TxtU3 = New System.Windows.Forms.TextBox()
        Me.TxtU2 = New System.Windows.Forms.ComboBox()
        Me.TxtU1 = New System.Windows.Forms.TextBox()
        Me.TxtU0 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexUsers = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.CmdUserDelete = New System.Windows.Forms.Button()
        Me.CmdUserSave = New System.Windows.Forms.Button()
        Me.CmdUserAdd = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TAB3 = New System.Windows.Forms.TabPage()
        Me.FLSoins = New System.Windows.Forms.FlowLayoutPanel()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.CmdSoinDel = New System.Windows.Forms.Button()
        Me.CmdSoinSave = New System.Windows.Forms.Button()
        Me.CmdSoindAdd = New System.Windows.Forms.Button()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupS = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtS4 = New System.Windows.Forms.CheckBox()
        Me.TxtS3 = New System.Windows.Forms.TextBox()
        Me.TxtS1 = New System.Windows.Forms.CheckBox()
        Me.TxtS6 = New System.Windows.Forms.TextBox()
        Me.TxtS5 = New System.Windows.Forms.Label()
        Me.NumSoin = New System.Windows.Forms.Label()
        Me.TxtS2 = New System.Windows.Forms.ComboBox()
        Me.TxtS0 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexSoins = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.TabTypeS = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexConv = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.TAB4 = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TxtLaboMail = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtLaboApp = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LblLabo = New System.Windows.Forms.Label()
        Me.TxtLaboTel = New System.Windows.Forms.TextBox()
        Me.TxtLaboType = New System.Windows.Forms.ComboBox()
        Me.TxtLaboAdr = New System.Windows.Forms.TextBox()
        Me.TxtLaboNom = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.FlexSTS = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx9 = New DevComponents.DotNetBar.PanelEx()
        Me.CmdDelFour = New System.Windows.Forms.Button()
        Me.CmdSaveFour = New System.Windows.Forms.Button()
        Me.CmdNewFour = New System.Windows.Forms.Button()
        Me.TAB5 = New System.Windows.Forms.TabPage()
        Me.PanelEx10 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CmdRunSQL = New System.Windows.Forms.Button()
        Me.TxtSQL = New System.Windows.Forms.TextBox()
        Me.CmdFolders = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.PanelEx11 = New DevComponents.DotNetBar.PanelEx()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.InfosC2 = New System.Windows.Forms.Label()
        Me.InfosC3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PanelEx23 = New DevComponents.DotNetBar.PanelEx()
        Me.InfosC4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.InfosC0 = New System.Windows.Forms.Label()
        Me.InfosC1 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.CmdDataCHR = New System.Windows.Forms.Button()
        Me.LblPrg = New System.Windows.Forms.Label()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.Pgr = New System.Windows.Forms.ProgressBar()
        Me.DownloadPB1 = New FrmConfig.Progression()
        Me.DataCmdImport = New System.Windows.Forms.Button()
        Me.DataTxt1 = New System.Windows.Forms.TextBox()
        Me.DataCmdOpen = New System.Windows.Forms.Button()
        Me.Tab6 = New System.Windows.Forms.TabPage()
        Me.TabDells = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.FlexDels = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TxtFindDell = New System.Windows.Forms.TextBox()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.FLWeb = New System.Windows.Forms.FlowLayoutPanel()
        Me.PnWeb1 = New DevComponents.DotNetBar.PanelEx()
        Me.PicWeb1 = New System.Windows.Forms.PictureBox()
        Me.QRPrint1 = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CmdCopy1 = New System.Windows.Forms.Button()
        Me.QRRdv = New System.Windows.Forms.PictureBox()
        Me.TxtCFG30 = New System.Windows.Forms.TextBox()
        Me.PnWeb2 = New DevComponents.DotNetBar.PanelEx()
        Me.PicWeb2 = New System.Windows.Forms.PictureBox()
        Me.QRPrint2 = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.CmdCopy2 = New System.Windows.Forms.Button()
        Me.TxtCFG31 = New System.Windows.Forms.TextBox()
        Me.QRNP = New System.Windows.Forms.PictureBox()
        Me.PnWeb3 = New DevComponents.DotNetBar.PanelEx()
        Me.PicWeb3 = New System.Windows.Forms.PictureBox()
        Me.QRPrint3 = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.CmdCopy3 = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtCFG32 = New System.Windows.Forms.TextBox()
        Me.QRAVIS = New System.Windows.Forms.PictureBox()
        Me.PnWeb4 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCfg23 = New System.Windows.Forms.TextBox()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.CmdCreateLinks = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.DataImporter = New System.ComponentModel.BackgroundWorker()
        Me.BKGUploadData = New System.ComponentModel.BackgroundWorker()
        Me.TABCFG.SuspendLayout()
        Me.TAB1.SuspendLayout()
        Me.PanelEx8.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.OrdoPerso.SuspendLayout()
        Me.OrdoStand.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PicAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmsLogo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TAB2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.FlexLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.CmdNewCodeApp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        CType(Me.FlexUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        Me.TAB3.SuspendLayout()
        Me.FLSoins.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        Me.GroupS.SuspendLayout()
        Me.PanelEx6.SuspendLayout()
        CType(Me.FlexSoins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTypeS.SuspendLayout()
        Me.PanelEx7.SuspendLayout()
        CType(Me.FlexConv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TAB4.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.FlexSTS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx9.SuspendLayout()
        Me.TAB5.SuspendLayout()
        Me.PanelEx10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.PanelEx11.SuspendLayout()
        Me.PanelEx23.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.Tab6.SuspendLayout()
        Me.TabDells.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        CType(Me.FlexDels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage14.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.FLWeb.SuspendLayout()
        Me.PnWeb1.SuspendLayout()
        CType(Me.PicWeb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QRRdv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnWeb2.SuspendLayout()
        CType(Me.PicWeb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QRNP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnWeb3.SuspendLayout()
        CType(Me.PicWeb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QRAVIS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TABCFG
        '
        Me.TABCFG.Controls.Add(Me.TAB1)
        Me.TABCFG.Controls.Add(Me.TAB2)
        Me.TABCFG.Controls.Add(Me.TAB3)
        Me.TABCFG.Controls.Add(Me.TAB4)
        Me.TABCFG.Controls.Add(Me.TAB5)
        Me.TABCFG.Controls.Add(Me.Tab6)
        Me.TABCFG.Controls.Add(Me.TabPage14)
        Me.TABCFG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TABCFG.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TABCFG.HotTrack = True
        Me.TABCFG.ItemSize = New System.Drawing.Size(200, 30)
        Me.TABCFG.Location = New System.Drawing.Point(0, 0)
        Me.TABCFG.Margin = New System.Windows.Forms.Padding(4)
        Me.TABCFG.Name = "TABCFG"
        Me.TABCFG.SelectedIndex = 0
        Me.TABCFG.Size = New System.Drawing.Size(1596, 1031)
        Me.TABCFG.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TABCFG.TabIndex = 0
        '
        'TAB1
        '
        Me.TAB1.BackColor = System.Drawing.Color.White
        Me.TAB1.Controls.Add(Me.PanelEx8)
        Me.TAB1.Controls.Add(Me.GroupBox10)
        Me.TAB1.Controls.Add(Me.GroupBox5)
        Me.TAB1.Controls.Add(Me.GroupBox3)
        Me.TAB1.Controls.Add(Me.GroupBox2)
        Me.TAB1.Controls.Add(Me.GroupBox1)
        Me.TAB1.Location = New System.Drawing.Point(4, 34)
        Me.TAB1.Margin = New System.Windows.Forms.Padding(4)
        Me.TAB1.Name = "TAB1"
        Me.TAB1.Padding = New System.Windows.Forms.Padding(15)
        Me.TAB1.Size = New System.Drawing.Size(1588, 993)
        Me.TAB1.TabIndex = 0
        Me.TAB1.Text = "Paramètres"
        '
        'PanelEx8
        '
        Me.PanelEx8.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx8.Controls.Add(Me.CmdSaceCFG)
        Me.PanelEx8.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx8.Location = New System.Drawing.Point(15, 15)
        Me.PanelEx8.Margin = New System.Windows.Forms.Padding(450, 438, 450, 438)
        Me.PanelEx8.Name = "PanelEx8"
        Me.PanelEx8.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelEx8.Size = New System.Drawing.Size(1558, 62)
        '
        '
        '
        Me.PanelEx8.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx8.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx8.Style.BackColor2.Color = System.Drawing.Color.AliceBlue
        Me.PanelEx8.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx8.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx8.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx8.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx8.Style.GradientAngle = 90
        Me.PanelEx8.TabIndex = 77
        '
        'CmdSaceCFG
        '
        Me.CmdSaceCFG.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdSaceCFG.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdSaceCFG.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSaceCFG.ForeColor = System.Drawing.Color.Lime
        Me.CmdSaceCFG.Location = New System.Drawing.Point(10, 10)
        Me.CmdSaceCFG.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdSaceCFG.Name = "CmdSaceCFG"
        Me.CmdSaceCFG.Size = New System.Drawing.Size(120, 42)
        Me.CmdSaceCFG.TabIndex = 197
        Me.CmdSaceCFG.Text = "Enregistrer"
        Me.CmdSaceCFG.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.White
        Me.GroupBox10.Controls.Add(Me.TabControl1)
        Me.GroupBox10.Location = New System.Drawing.Point(524, 388)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupBox10.Size = New System.Drawing.Size(310, 322)
        Me.GroupBox10.TabIndex = 4
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Autorisation du praticien"
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(122, 27)
        Me.TabControl1.Location = New System.Drawing.Point(10, 30)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(290, 282)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.White
        Me.TabPage8.Controls.Add(Me.TxtCFG20)
        Me.TabPage8.Controls.Add(Me.TxtCFG21)
        Me.TabPage8.Controls.Add(Me.TxtCFG19)
        Me.TabPage8.Controls.Add(Me.TxtCFG18)
        Me.TabPage8.Location = New System.Drawing.Point(4, 31)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(282, 247)
        Me.TabPage8.TabIndex = 0
        Me.TabPage8.Text = "Réception"
        '
        'TxtCFG20
        '
        Me.TxtCFG20.AutoSize = True
        Me.TxtCFG20.Location = New System.Drawing.Point(8, 80)
        Me.TxtCFG20.Name = "TxtCFG20"
        Me.TxtCFG20.Size = New System.Drawing.Size(170, 23)
        Me.TxtCFG20.TabIndex = 3
        Me.TxtCFG20.Text = "Modifier le versement"
        Me.TxtCFG20.UseVisualStyleBackColor = True
        '
        'TxtCFG21
        '
        Me.TxtCFG21.AutoSize = True
        Me.TxtCFG21.Location = New System.Drawing.Point(8, 110)
        Me.TxtCFG21.Name = "TxtCFG21"
        Me.TxtCFG21.Size = New System.Drawing.Size(136, 23)
        Me.TxtCFG21.TabIndex = 2
        Me.TxtCFG21.Text = "Retour de caisse"
        Me.TxtCFG21.UseVisualStyleBackColor = True
        '
        'TxtCFG19
        '
        Me.TxtCFG19.AutoSize = True
        Me.TxtCFG19.Location = New System.Drawing.Point(8, 50)
        Me.TxtCFG19.Name = "TxtCFG19"
        Me.TxtCFG19.Size = New System.Drawing.Size(158, 23)
        Me.TxtCFG19.TabIndex = 1
        Me.TxtCFG19.Text = "Supprimer les soins "
        Me.TxtCFG19.UseVisualStyleBackColor = True
        '
        'TxtCFG18
        '
        Me.TxtCFG18.AutoSize = True
        Me.TxtCFG18.Location = New System.Drawing.Point(8, 20)
        Me.TxtCFG18.Name = "TxtCFG18"
        Me.TxtCFG18.Size = New System.Drawing.Size(139, 23)
        Me.TxtCFG18.TabIndex = 0
        Me.TxtCFG18.Text = "Accès à la caisse"
        Me.TxtCFG18.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.White
        Me.TabPage9.Controls.Add(Me.TxtCFG17)
        Me.TabPage9.Controls.Add(Me.TxtCFG16)
        Me.TabPage9.Controls.Add(Me.TxtCFG15)
        Me.TabPage9.Controls.Add(Me.TxtCFG14)
        Me.TabPage9.Controls.Add(Me.TxtCFG12)
        Me.TabPage9.Controls.Add(Me.TxtCFG13)
        Me.TabPage9.Controls.Add(Me.TxtCFG11)
        Me.TabPage9.Controls.Add(Me.TxtCFG10)
        Me.TabPage9.Location = New System.Drawing.Point(4, 31)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(282, 247)
        Me.TabPage9.TabIndex = 1
        Me.TabPage9.Text = "Praticien"
        '
        'TxtCFG17
        '
        Me.TxtCFG17.AutoSize = True
        Me.TxtCFG17.Location = New System.Drawing.Point(8, 216)
        Me.TxtCFG17.Name = "TxtCFG17"
        Me.TxtCFG17.Size = New System.Drawing.Size(181, 23)
        Me.TxtCFG17.TabIndex = 11
        Me.TxtCFG17.Text = "Saisir montant de l'ODF"
        Me.TxtCFG17.UseVisualStyleBackColor = True
        '
        'TxtCFG16
        '
        Me.TxtCFG16.AutoSize = True
        Me.TxtCFG16.Location = New System.Drawing.Point(8, 186)
        Me.TxtCFG16.Name = "TxtCFG16"
        Me.TxtCFG16.Size = New System.Drawing.Size(202, 23)
        Me.TxtCFG16.TabIndex = 10
        Me.TxtCFG16.Text = "Saisir montant de chirurgie"
        Me.TxtCFG16.UseVisualStyleBackColor = True
        '
        'TxtCFG15
        '
        Me.TxtCFG15.AutoSize = True
        Me.TxtCFG15.Location = New System.Drawing.Point(8, 156)
        Me.TxtCFG15.Name = "TxtCFG15"
        Me.TxtCFG15.Size = New System.Drawing.Size(202, 23)
        Me.TxtCFG15.TabIndex = 9
        Me.TxtCFG15.Text = "Saisir montant de prothèse"
        Me.TxtCFG15.UseVisualStyleBackColor = True
        '
        'TxtCFG14
        '
        Me.TxtCFG14.AutoSize = True
        Me.TxtCFG14.Location = New System.Drawing.Point(8, 126)
        Me.TxtCFG14.Name = "TxtCFG14"
        Me.TxtCFG14.Size = New System.Drawing.Size(172, 23)
        Me.TxtCFG14.TabIndex = 8
        Me.TxtCFG14.Text = "Saisir montant du soin"
        Me.TxtCFG14.UseVisualStyleBackColor = True
        '
        'TxtCFG12
        '
        Me.TxtCFG12.AutoSize = True
        Me.TxtCFG12.Location = New System.Drawing.Point(8, 66)
        Me.TxtCFG12.Name = "TxtCFG12"
        Me.TxtCFG12.Size = New System.Drawing.Size(167, 23)
        Me.TxtCFG12.TabIndex = 7
        Me.TxtCFG12.Text = "Consulter l'historique"
        Me.TxtCFG12.UseVisualStyleBackColor = True
        '
        'TxtCFG13
        '
        Me.TxtCFG13.AutoSize = True
        Me.TxtCFG13.Location = New System.Drawing.Point(8, 96)
        Me.TxtCFG13.Name = "TxtCFG13"
        Me.TxtCFG13.Size = New System.Drawing.Size(261, 23)
        Me.TxtCFG13.TabIndex = 6
        Me.TxtCFG13.Text = "Afficher les numéros de téléphones "
        Me.TxtCFG13.UseVisualStyleBackColor = True
        '
        'TxtCFG11
        '
        Me.TxtCFG11.AutoSize = True
        Me.TxtCFG11.Location = New System.Drawing.Point(8, 36)
        Me.TxtCFG11.Name = "TxtCFG11"
        Me.TxtCFG11.Size = New System.Drawing.Size(184, 23)
        Me.TxtCFG11.TabIndex = 5
        Me.TxtCFG11.Text = "Accéder aux autres RDV"
        Me.TxtCFG11.UseVisualStyleBackColor = True
        '
        'TxtCFG10
        '
        Me.TxtCFG10.AutoSize = True
        Me.TxtCFG10.Location = New System.Drawing.Point(8, 6)
        Me.TxtCFG10.Name = "TxtCFG10"
        Me.TxtCFG10.Size = New System.Drawing.Size(144, 23)
        Me.TxtCFG10.TabIndex = 4
        Me.TxtCFG10.Text = "Supprimer un soin"
        Me.TxtCFG10.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CmdSendRep)
        Me.GroupBox5.Controls.Add(Me.Button1)
        Me.GroupBox5.Controls.Add(Me.TxtCFG22)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Location = New System.Drawing.Point(924, 99)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(603, 611)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Autres   "
        '
        'CmdSendRep
        '
        Me.CmdSendRep.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdSendRep.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSendRep.ForeColor = System.Drawing.Color.White
        Me.CmdSendRep.Location = New System.Drawing.Point(30, 511)
        Me.CmdSendRep.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdSendRep.Name = "CmdSendRep"
        Me.CmdSendRep.Size = New System.Drawing.Size(164, 42)
        Me.CmdSendRep.TabIndex = 203
        Me.CmdSendRep.Text = "Envoyer le repertoire"
        Me.CmdSendRep.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(404, 67)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 24)
        Me.Button1.TabIndex = 13
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TxtCFG22
        '
        Me.TxtCFG22.Location = New System.Drawing.Point(30, 66)
        Me.TxtCFG22.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCFG22.Name = "TxtCFG22"
        Me.TxtCFG22.Size = New System.Drawing.Size(408, 27)
        Me.TxtCFG22.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(24, 34)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 19)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Sauvegarde auto"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.OrdoPerso)
        Me.GroupBox3.Controls.Add(Me.TxtCfg29)
        Me.GroupBox3.Controls.Add(Me.TxtCfg28)
        Me.GroupBox3.Controls.Add(Me.OrdoStand)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 388)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(493, 452)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Impression  d'ordonnance "
        '
        'OrdoPerso
        '
        Me.OrdoPerso.Controls.Add(Me.TxtCfg9)
        Me.OrdoPerso.Controls.Add(Me.Button3)
        Me.OrdoPerso.Controls.Add(Me.Label3)
        Me.OrdoPerso.Location = New System.Drawing.Point(16, 246)
        Me.OrdoPerso.Name = "OrdoPerso"
        Me.OrdoPerso.Size = New System.Drawing.Size(457, 76)
        Me.OrdoPerso.TabIndex = 23
        Me.OrdoPerso.TabStop = False
        '
        'TxtCfg9
        '
        Me.TxtCfg9.AutoSize = True
        Me.TxtCfg9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCfg9.Location = New System.Drawing.Point(7, 47)
        Me.TxtCfg9.Name = "TxtCfg9"
        Me.TxtCfg9.Size = New System.Drawing.Size(75, 21)
        Me.TxtCfg9.TabIndex = 21
        Me.TxtCfg9.Text = "Modèle 1"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.LightGreen
        Me.Button3.Location = New System.Drawing.Point(342, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(93, 42)
        Me.Button3.TabIndex = 20
        Me.Button3.Text = "Sélection"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 26)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(254, 19)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Sélectionnez un modèle d'ordonnance"
        '
        'TxtCfg29
        '
        Me.TxtCfg29.AutoSize = True
        Me.TxtCfg29.Location = New System.Drawing.Point(313, 32)
        Me.TxtCfg29.Name = "TxtCfg29"
        Me.TxtCfg29.Size = New System.Drawing.Size(118, 23)
        Me.TxtCfg29.TabIndex = 22
        Me.TxtCfg29.Text = "Personnalisée"
        Me.TxtCfg29.UseVisualStyleBackColor = True
        '
        'TxtCfg28
        '
        Me.TxtCfg28.AutoSize = True
        Me.TxtCfg28.Checked = True
        Me.TxtCfg28.Location = New System.Drawing.Point(198, 31)
        Me.TxtCfg28.Name = "TxtCfg28"
        Me.TxtCfg28.Size = New System.Drawing.Size(84, 23)
        Me.TxtCfg28.TabIndex = 21
        Me.TxtCfg28.TabStop = True
        Me.TxtCfg28.Text = "Standard"
        Me.TxtCfg28.UseVisualStyleBackColor = True
        '
        'OrdoStand
        '
        Me.OrdoStand.Controls.Add(Me.CheckBox1)
        Me.OrdoStand.Controls.Add(Me.Label11)
        Me.OrdoStand.Controls.Add(Me.CmdOrdoTestPrint)
        Me.OrdoStand.Controls.Add(Me.Label5)
        Me.OrdoStand.Controls.Add(Me.TxtCfg4)
        Me.OrdoStand.Controls.Add(Me.TxtCfg3)
        Me.OrdoStand.Controls.Add(Me.Label9)
        Me.OrdoStand.Controls.Add(Me.TxtCfg6)
        Me.OrdoStand.Controls.Add(Me.Label7)
        Me.OrdoStand.Controls.Add(Me.Label6)
        Me.OrdoStand.Controls.Add(Me.TxtCfg8)
        Me.OrdoStand.Controls.Add(Me.TxtCfg7)
        Me.OrdoStand.Controls.Add(Me.Label8)
        Me.OrdoStand.Controls.Add(Me.TxtCfg5)
        Me.OrdoStand.Location = New System.Drawing.Point(16, 64)
        Me.OrdoStand.Name = "OrdoStand"
        Me.OrdoStand.Size = New System.Drawing.Size(457, 184)
        Me.OrdoStand.TabIndex = 20
        Me.OrdoStand.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(11, 137)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(230, 23)
        Me.CheckBox1.TabIndex = 23
        Me.CheckBox1.Text = "Nom et prénom sur deux lignes"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 20)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 19)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Emplacement "
        '
        'CmdOrdoTestPrint
        '
        Me.CmdOrdoTestPrint.BackColor = System.Drawing.Color.LightGreen
        Me.CmdOrdoTestPrint.Location = New System.Drawing.Point(342, 46)
        Me.CmdOrdoTestPrint.Name = "CmdOrdoTestPrint"
        Me.CmdOrdoTestPrint.Size = New System.Drawing.Size(93, 71)
        Me.CmdOrdoTestPrint.TabIndex = 20
        Me.CmdOrdoTestPrint.Text = "Aperçu"
        Me.CmdOrdoTestPrint.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 51)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 19)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Vertical"
        '
        'TxtCfg4
        '
        Me.TxtCfg4.Location = New System.Drawing.Point(195, 46)
        Me.TxtCfg4.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg4.Name = "TxtCfg4"
        Me.TxtCfg4.Size = New System.Drawing.Size(65, 27)
        Me.TxtCfg4.TabIndex = 11
        Me.TxtCfg4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCfg3
        '
        Me.TxtCfg3.Location = New System.Drawing.Point(122, 46)
        Me.TxtCfg3.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg3.Name = "TxtCfg3"
        Me.TxtCfg3.Size = New System.Drawing.Size(65, 27)
        Me.TxtCfg3.TabIndex = 9
        Me.TxtCfg3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(268, 20)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 19)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCfg6
        '
        Me.TxtCfg6.Location = New System.Drawing.Point(122, 90)
        Me.TxtCfg6.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg6.Name = "TxtCfg6"
        Me.TxtCfg6.Size = New System.Drawing.Size(65, 27)
        Me.TxtCfg6.TabIndex = 10
        Me.TxtCfg6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(122, 20)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 19)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Date"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 93)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 19)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Horizontal"
        '
        'TxtCfg8
        '
        Me.TxtCfg8.Location = New System.Drawing.Point(268, 90)
        Me.TxtCfg8.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg8.Name = "TxtCfg8"
        Me.TxtCfg8.Size = New System.Drawing.Size(65, 27)
        Me.TxtCfg8.TabIndex = 14
        Me.TxtCfg8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCfg7
        '
        Me.TxtCfg7.Location = New System.Drawing.Point(195, 90)
        Me.TxtCfg7.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg7.Name = "TxtCfg7"
        Me.TxtCfg7.Size = New System.Drawing.Size(65, 27)
        Me.TxtCfg7.TabIndex = 12
        Me.TxtCfg7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(195, 20)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 19)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Patient"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCfg5
        '
        Me.TxtCfg5.Location = New System.Drawing.Point(268, 46)
        Me.TxtCfg5.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg5.Name = "TxtCfg5"
        Me.TxtCfg5.Size = New System.Drawing.Size(65, 27)
        Me.TxtCfg5.TabIndex = 13
        Me.TxtCfg5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 33)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 21)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Type d'ordonnance"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PicAdd)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.TxtCfg27)
        Me.GroupBox2.Controls.Add(Me.TxtCfg26)
        Me.GroupBox2.Controls.Add(Me.PicLogo)
        Me.GroupBox2.Location = New System.Drawing.Point(524, 77)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(22, 22, 22, 50)
        Me.GroupBox2.Size = New System.Drawing.Size(310, 303)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Logo  "
        '
        'PicAdd
        '
        Me.PicAdd.BackgroundImage = CType(resources.GetObject("PicAdd.BackgroundImage"), System.Drawing.Image)
        Me.PicAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicAdd.Location = New System.Drawing.Point(22, 22)
        Me.PicAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.PicAdd.Name = "PicAdd"
        Me.PicAdd.Size = New System.Drawing.Size(262, 214)
        Me.PicAdd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicAdd.TabIndex = 81
        Me.PicAdd.TabStop = False
        Me.PicAdd.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(166, 240)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 19)
        Me.Label35.TabIndex = 19
        Me.Label35.Text = "Largeur"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(18, 240)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(61, 19)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "Hauteur"
        '
        'TxtCfg27
        '
        Me.TxtCfg27.Location = New System.Drawing.Point(169, 263)
        Me.TxtCfg27.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg27.Name = "TxtCfg27"
        Me.TxtCfg27.Size = New System.Drawing.Size(114, 27)
        Me.TxtCfg27.TabIndex = 11
        '
        'TxtCfg26
        '
        Me.TxtCfg26.Location = New System.Drawing.Point(22, 263)
        Me.TxtCfg26.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg26.Name = "TxtCfg26"
        Me.TxtCfg26.Size = New System.Drawing.Size(114, 27)
        Me.TxtCfg26.TabIndex = 10
        '
        'PicLogo
        '
        Me.PicLogo.ContextMenuStrip = Me.CmsLogo
        Me.PicLogo.Location = New System.Drawing.Point(22, 24)
        Me.PicLogo.Margin = New System.Windows.Forms.Padding(4)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(244, 212)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogo.TabIndex = 0
        Me.PicLogo.TabStop = False
        '
        'CmsLogo
        '
        Me.CmsLogo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModifierToolStripMenuItem, Me.SupprimerToolStripMenuItem})
        Me.CmsLogo.Name = "CmsLogo"
        Me.CmsLogo.Size = New System.Drawing.Size(130, 48)
        '
        'ModifierToolStripMenuItem
        '
        Me.ModifierToolStripMenuItem.Name = "ModifierToolStripMenuItem"
        Me.ModifierToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ModifierToolStripMenuItem.Text = "Modifier"
        '
        'SupprimerToolStripMenuItem
        '
        Me.SupprimerToolStripMenuItem.Name = "SupprimerToolStripMenuItem"
        Me.SupprimerToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.SupprimerToolStripMenuItem.Text = "Supprimer"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.TxtCfg25)
        Me.GroupBox1.Controls.Add(Me.TxtCfg24)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.TxtCfg2)
        Me.GroupBox1.Controls.Add(Me.TxtCfg1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 77)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(493, 303)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Entête  "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(23, 266)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(38, 19)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Ville"
        '
        'TxtCfg25
        '
        Me.TxtCfg25.Location = New System.Drawing.Point(128, 263)
        Me.TxtCfg25.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg25.Name = "TxtCfg25"
        Me.TxtCfg25.Size = New System.Drawing.Size(339, 27)
        Me.TxtCfg25.TabIndex = 6
        Me.TxtCfg25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCfg24
        '
        Me.TxtCfg24.Location = New System.Drawing.Point(128, 161)
        Me.TxtCfg24.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg24.Multiline = True
        Me.TxtCfg24.Name = "TxtCfg24"
        Me.TxtCfg24.Size = New System.Drawing.Size(339, 94)
        Me.TxtCfg24.TabIndex = 5
        Me.TxtCfg24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(23, 164)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(93, 19)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "Pied de page"
        '
        'TxtCfg2
        '
        Me.TxtCfg2.Location = New System.Drawing.Point(128, 59)
        Me.TxtCfg2.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg2.Multiline = True
        Me.TxtCfg2.Name = "TxtCfg2"
        Me.TxtCfg2.Size = New System.Drawing.Size(339, 94)
        Me.TxtCfg2.TabIndex = 3
        Me.TxtCfg2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCfg1
        '
        Me.TxtCfg1.Location = New System.Drawing.Point(128, 24)
        Me.TxtCfg1.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg1.Name = "TxtCfg1"
        Me.TxtCfg1.Size = New System.Drawing.Size(339, 27)
        Me.TxtCfg1.TabIndex = 2
        Me.TxtCfg1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 62)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Infos"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Clinique"
        '
        'TAB2
        '
        Me.TAB2.Controls.Add(Me.GroupBox9)
        Me.TAB2.Controls.Add(Me.GroupBox8)
        Me.TAB2.Controls.Add(Me.GroupBox7)
        Me.TAB2.Controls.Add(Me.PanelEx2)
        Me.TAB2.Controls.Add(Me.PanelEx1)
        Me.TAB2.Controls.Add(Me.Label13)
        Me.TAB2.Location = New System.Drawing.Point(4, 34)
        Me.TAB2.Margin = New System.Windows.Forms.Padding(0)
        Me.TAB2.Name = "TAB2"
        Me.TAB2.Padding = New System.Windows.Forms.Padding(15)
        Me.TAB2.Size = New System.Drawing.Size(1588, 993)
        Me.TAB2.TabIndex = 1
        Me.TAB2.Text = "Utilisateurs"
        Me.TAB2.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.FlexLog)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox9.Location = New System.Drawing.Point(523, 474)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(1050, 504)
        Me.GroupBox9.TabIndex = 86
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Historique d'accés  "
        '
        'FlexLog
        '
        Me.FlexLog.AllowBigSelection = False
        Me.FlexLog.AllowMergingFixed = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictAll
        Me.FlexLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.FlexLog.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FlexLog.BackColorFixed = System.Drawing.Color.LightGray
        Me.FlexLog.BackColorSel = System.Drawing.Color.LightSalmon
        Me.FlexLog.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexLog.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexLog.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.FlexLog.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexLog.FixedCols = 0
        Me.FlexLog.GridColor = System.Drawing.Color.LightSteelBlue
        Me.FlexLog.GridColorFixed = System.Drawing.Color.LightSteelBlue
        Me.FlexLog.Location = New System.Drawing.Point(4, 24)
        Me.FlexLog.Margin = New System.Windows.Forms.Padding(4)
        Me.FlexLog.Name = "FlexLog"
        Me.FlexLog.NodeClosedPicture = Nothing
        Me.FlexLog.NodeOpenPicture = Nothing
        Me.FlexLog.OutlineCol = -1
        Me.FlexLog.Rows = 1
        Me.FlexLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexLog.Size = New System.Drawing.Size(1042, 476)
        Me.FlexLog.StyleInfo = resources.GetString("FlexLog.StyleInfo")
        Me.FlexLog.TabIndex = 8
        Me.FlexLog.TreeColor = System.Drawing.Color.DarkGray
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBox8)
        Me.GroupBox8.Controls.Add(Me.CheckBox7)
        Me.GroupBox8.Controls.Add(Me.CheckBox6)
        Me.GroupBox8.Controls.Add(Me.CheckBox5)
        Me.GroupBox8.Controls.Add(Me.CheckBox4)
        Me.GroupBox8.Controls.Add(Me.CheckBox3)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox8.Location = New System.Drawing.Point(523, 412)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(1050, 62)
        Me.GroupBox8.TabIndex = 79
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Autorisation d'accés"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(748, 28)
        Me.CheckBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(111, 23)
        Me.CheckBox8.TabIndex = 5
        Me.CheckBox8.Text = "Comptabilité"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(609, 28)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(116, 23)
        Me.CheckBox7.TabIndex = 4
        Me.CheckBox7.Text = "Modifications"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(480, 28)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(85, 23)
        Me.CheckBox6.TabIndex = 3
        Me.CheckBox6.Text = "Contacts"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(322, 28)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(95, 23)
        Me.CheckBox5.TabIndex = 2
        Me.CheckBox5.Text = "Historique"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(164, 28)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(71, 23)
        Me.CheckBox4.TabIndex = 1
        Me.CheckBox4.Text = "Caisse"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(32, 28)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(55, 23)
        Me.CheckBox3.TabIndex = 0
        Me.CheckBox3.Text = "Soin"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CmdNewCodeApp)
        Me.GroupBox7.Controls.Add(Me.TxtU6)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.TxtU5)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Controls.Add(Me.TxtU4)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.lblUserNum)
        Me.GroupBox7.Controls.Add(Me.OpsACT)
        Me.GroupBox7.Controls.Add(Me.TxtU3)
        Me.GroupBox7.Controls.Add(Me.TxtU2)
        Me.GroupBox7.Controls.Add(Me.TxtU1)
        Me.GroupBox7.Controls.Add(Me.TxtU0)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox7.Location = New System.Drawing.Point(523, 77)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(1050, 335)
        Me.GroupBox7.TabIndex = 78
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Utiliateur"
        '
        'CmdNewCodeApp
        '
        Me.CmdNewCodeApp.BackgroundImage = CType(resources.GetObject("CmdNewCodeApp.BackgroundImage"), System.Drawing.Image)
        Me.CmdNewCodeApp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdNewCodeApp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdNewCodeApp.Location = New System.Drawing.Point(209, 154)
        Me.CmdNewCodeApp.Name = "CmdNewCodeApp"
        Me.CmdNewCodeApp.Size = New System.Drawing.Size(22, 22)
        Me.CmdNewCodeApp.TabIndex = 24
        Me.CmdNewCodeApp.TabStop = False
        '
        'TxtU6
        '
        Me.TxtU6.Location = New System.Drawing.Point(32, 258)
        Me.TxtU6.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtU6.Name = "TxtU6"
        Me.TxtU6.Size = New System.Drawing.Size(423, 27)
        Me.TxtU6.TabIndex = 23
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(28, 235)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(170, 19)
        Me.Label32.TabIndex = 22
        Me.Label32.Text = "N° de portable personnel"
        '
        'TxtU5
        '
        Me.TxtU5.Location = New System.Drawing.Point(32, 204)
        Me.TxtU5.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtU5.Name = "TxtU5"
        Me.TxtU5.Size = New System.Drawing.Size(423, 27)
        Me.TxtU5.TabIndex = 21
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(28, 181)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(174, 19)
        Me.Label31.TabIndex = 20
        Me.Label31.Text = "N° Portable professionnel"
        '
        'TxtU4
        '
        Me.TxtU4.Location = New System.Drawing.Point(252, 152)
        Me.TxtU4.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtU4.Name = "TxtU4"
        Me.TxtU4.Size = New System.Drawing.Size(203, 27)
        Me.TxtU4.TabIndex = 19
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(248, 129)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(101, 19)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "N° Tél. interne"
        '
        'lblUserNum
        '
        Me.lblUserNum.AutoSize = True
        Me.lblUserNum.Location = New System.Drawing.Point(132, 14)
        Me.lblUserNum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserNum.Name = "lblUserNum"
        Me.lblUserNum.Size = New System.Drawing.Size(17, 19)
        Me.lblUserNum.TabIndex = 17
        Me.lblUserNum.Text = "0"
        Me.lblUserNum.Visible = False
        '
        'OpsACT
        '
        Me.OpsACT.AutoSize = True
        Me.OpsACT.Location = New System.Drawing.Point(31, 304)
        Me.OpsACT.Margin = New System.Windows.Forms.Padding(4)
        Me.OpsACT.Name = "OpsACT"
        Me.OpsACT.Size = New System.Drawing.Size(94, 23)
        Me.OpsACT.TabIndex = 16
        Me.OpsACT.Text = "Profil actif"
        Me.OpsACT.UseVisualStyleBackColor = True
        '
        'TxtU3
        '
        Me.TxtU3.Location = New System.Drawing.Point(32, 152)
        Me.TxtU3.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtU3.Name = "TxtU3"
        Me.TxtU3.Size = New System.Drawing.Size(203, 27)
        Me.TxtU3.TabIndex = 14
        '
        'TxtU2
        '
        Me.TxtU2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtU2.FormattingEnabled = True
        Me.TxtU2.Items.AddRange(New Object() {"Administrateur", "Praticien", "Réception", "Comptable", "GRH", "Caissier", "Call Center", "Laboratoire", "MG", "Pharmacie", "Interventionnel", "PM Manager"})
        Me.TxtU2.Location = New System.Drawing.Point(252, 98)
        Me.TxtU2.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtU2.Name = "TxtU2"
        Me.TxtU2.Size = New System.Drawing.Size(203, 27)
        Me.TxtU2.TabIndex = 13
        '
        'TxtU1
        '
        Me.TxtU1.Location = New System.Drawing.Point(32, 98)
        Me.TxtU1.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtU1.Name = "TxtU1"
        Me.TxtU1.Size = New System.Drawing.Size(203, 27)
        Me.TxtU1.TabIndex = 12
        '
        'TxtU0
        '
        Me.TxtU0.Location = New System.Drawing.Point(32, 47)
        Me.TxtU0.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtU0.Name = "TxtU0"
        Me.TxtU0.Size = New System.Drawing.Size(423, 27)
        Me.TxtU0.TabIndex = 11
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(28, 129)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 19)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Code APP"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(248, 78)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 19)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Niveau d'accès"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(28, 78)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 19)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Mot de passe"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(28, 24)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 19)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Nom"
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx2.Controls.Add(Me.FlexUsers)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx2.Location = New System.Drawing.Point(15, 77)
        Me.PanelEx2.Margin = New System.Windows.Forms.Padding(450, 438, 450, 438)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(508, 901)
        '
        '
        '
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 77
        '
        'FlexUsers
        '
        Me.FlexUsers.AllowMergingFixed = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictAll
        Me.FlexUsers.BackColorAlternate = System.Drawing.Color.WhiteSmoke
        Me.FlexUsers.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FlexUsers.BackColorSel = System.Drawing.Color.LightSalmon
        Me.FlexUsers.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexUsers.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexUsers.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.FlexUsers.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexUsers.FixedCols = 0
        Me.FlexUsers.GridColor = System.Drawing.Color.LightSteelBlue
        Me.FlexUsers.GridColorFixed = System.Drawing.Color.LightSteelBlue
        Me.FlexUsers.Location = New System.Drawing.Point(0, 0)
        Me.FlexUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.FlexUsers.Name = "FlexUsers"
        Me.FlexUsers.NodeClosedPicture = Nothing
        Me.FlexUsers.NodeOpenPicture = Nothing
        Me.FlexUsers.OutlineCol = 3
        Me.FlexUsers.Rows = 10
        Me.FlexUsers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexUsers.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        Me.FlexUsers.Size = New System.Drawing.Size(508, 901)
        Me.FlexUsers.StyleInfo = resources.GetString("FlexUsers.StyleInfo")
        Me.FlexUsers.TabIndex = 7
        Me.FlexUsers.Tree.Column = 3
        Me.FlexUsers.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.ButtonBar
        Me.FlexUsers.TreeColor = System.Drawing.Color.DarkGray
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx1.Controls.Add(Me.CmdUserDelete)
        Me.PanelEx1.Controls.Add(Me.CmdUserSave)
        Me.PanelEx1.Controls.Add(Me.CmdUserAdd)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(15, 15)
        Me.PanelEx1.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelEx1.Size = New System.Drawing.Size(1558, 62)
        '
        '
        '
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.AliceBlue
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 73
        '
        'CmdUserDelete
        '
        Me.CmdUserDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdUserDelete.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdUserDelete.ForeColor = System.Drawing.Color.White
        Me.CmdUserDelete.Location = New System.Drawing.Point(290, 10)
        Me.CmdUserDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdUserDelete.Name = "CmdUserDelete"
        Me.CmdUserDelete.Size = New System.Drawing.Size(120, 42)
        Me.CmdUserDelete.TabIndex = 200
        Me.CmdUserDelete.Text = "Supprimer"
        Me.CmdUserDelete.UseVisualStyleBackColor = False
        '
        'CmdUserSave
        '
        Me.CmdUserSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdUserSave.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdUserSave.ForeColor = System.Drawing.Color.Lime
        Me.CmdUserSave.Location = New System.Drawing.Point(150, 10)
        Me.CmdUserSave.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdUserSave.Name = "CmdUserSave"
        Me.CmdUserSave.Size = New System.Drawing.Size(120, 42)
        Me.CmdUserSave.TabIndex = 199
        Me.CmdUserSave.Text = "Enregistrer"
        Me.CmdUserSave.UseVisualStyleBackColor = False
        '
        'CmdUserAdd
        '
        Me.CmdUserAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdUserAdd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdUserAdd.ForeColor = System.Drawing.Color.White
        Me.CmdUserAdd.Location = New System.Drawing.Point(10, 10)
        Me.CmdUserAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdUserAdd.Name = "CmdUserAdd"
        Me.CmdUserAdd.Size = New System.Drawing.Size(120, 42)
        Me.CmdUserAdd.TabIndex = 198
        Me.CmdUserAdd.Text = "Nouveau"
        Me.CmdUserAdd.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(586, 35)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 19)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Liste des utilisateurs"
        '
        'TAB3
        '
        Me.TAB3.Controls.Add(Me.FLSoins)
        Me.TAB3.Location = New System.Drawing.Point(4, 34)
        Me.TAB3.Margin = New System.Windows.Forms.Padding(4)
        Me.TAB3.Name = "TAB3"
        Me.TAB3.Size = New System.Drawing.Size(1588, 993)
        Me.TAB3.TabIndex = 2
        Me.TAB3.Text = "Listes des soins"
        Me.TAB3.UseVisualStyleBackColor = True
        '
        'FLSoins
        '
        Me.FLSoins.Controls.Add(Me.PanelEx3)
        Me.FLSoins.Controls.Add(Me.PanelEx5)
        Me.FLSoins.Controls.Add(Me.PanelEx6)
        Me.FLSoins.Controls.Add(Me.PanelEx7)
        Me.FLSoins.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLSoins.Location = New System.Drawing.Point(0, 0)
        Me.FLSoins.Name = "FLSoins"
        Me.FLSoins.Size = New System.Drawing.Size(1588, 993)
        Me.FLSoins.TabIndex = 102
        '
        'PanelEx3
        '
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx3.Controls.Add(Me.CmdSoinDel)
        Me.PanelEx3.Controls.Add(Me.CmdSoinSave)
        Me.PanelEx3.Controls.Add(Me.CmdSoindAdd)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Location = New System.Drawing.Point(10, 10)
        Me.PanelEx3.Margin = New System.Windows.Forms.Padding(10)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelEx3.Size = New System.Drawing.Size(1558, 62)
        '
        '
        '
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 77
        '
        'CmdSoinDel
        '
        Me.CmdSoinDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdSoinDel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSoinDel.ForeColor = System.Drawing.Color.White
        Me.CmdSoinDel.Location = New System.Drawing.Point(290, 10)
        Me.CmdSoinDel.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdSoinDel.Name = "CmdSoinDel"
        Me.CmdSoinDel.Size = New System.Drawing.Size(120, 42)
        Me.CmdSoinDel.TabIndex = 202
        Me.CmdSoinDel.Text = "Supprimer"
        Me.CmdSoinDel.UseVisualStyleBackColor = False
        '
        'CmdSoinSave
        '
        Me.CmdSoinSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdSoinSave.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSoinSave.ForeColor = System.Drawing.Color.Lime
        Me.CmdSoinSave.Location = New System.Drawing.Point(150, 10)
        Me.CmdSoinSave.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdSoinSave.Name = "CmdSoinSave"
        Me.CmdSoinSave.Size = New System.Drawing.Size(120, 42)
        Me.CmdSoinSave.TabIndex = 201
        Me.CmdSoinSave.Text = "Enregistrer"
        Me.CmdSoinSave.UseVisualStyleBackColor = False
        '
        'CmdSoindAdd
        '
        Me.CmdSoindAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdSoindAdd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSoindAdd.ForeColor = System.Drawing.Color.White
        Me.CmdSoindAdd.Location = New System.Drawing.Point(10, 10)
        Me.CmdSoindAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdSoindAdd.Name = "CmdSoindAdd"
        Me.CmdSoindAdd.Size = New System.Drawing.Size(120, 42)
        Me.CmdSoindAdd.TabIndex = 200
        Me.CmdSoindAdd.Text = "Nouveau"
        Me.CmdSoindAdd.UseVisualStyleBackColor = False
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx5.Controls.Add(Me.GroupS)
        Me.PanelEx5.Controls.Add(Me.NumSoin)
        Me.PanelEx5.Controls.Add(Me.TxtS2)
        Me.PanelEx5.Controls.Add(Me.TxtS0)
        Me.PanelEx5.Controls.Add(Me.Label20)
        Me.PanelEx5.Controls.Add(Me.Label19)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Location = New System.Drawing.Point(10, 82)
        Me.PanelEx5.Margin = New System.Windows.Forms.Padding(10, 0, 10, 10)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Padding = New System.Windows.Forms.Padding(15)
        Me.PanelEx5.Size = New System.Drawing.Size(1558, 177)
        '
        '
        '
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 88
        '
        'GroupS
        '
        Me.GroupS.Controls.Add(Me.Label21)
        Me.GroupS.Controls.Add(Me.TxtS4)
        Me.GroupS.Controls.Add(Me.TxtS3)
        Me.GroupS.Controls.Add(Me.TxtS1)
        Me.GroupS.Controls.Add(Me.TxtS6)
        Me.GroupS.Controls.Add(Me.TxtS5)
        Me.GroupS.Location = New System.Drawing.Point(472, 7)
        Me.GroupS.Name = "GroupS"
        Me.GroupS.Size = New System.Drawing.Size(304, 129)
        Me.GroupS.TabIndex = 14
        Me.GroupS.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 19)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(99, 19)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Tarif standard"
        '
        'TxtS4
        '
        Me.TxtS4.AutoSize = True
        Me.TxtS4.Location = New System.Drawing.Point(11, 106)
        Me.TxtS4.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtS4.Name = "TxtS4"
        Me.TxtS4.Size = New System.Drawing.Size(108, 23)
        Me.TxtS4.TabIndex = 13
        Me.TxtS4.Text = "Tarif flexible"
        Me.TxtS4.UseVisualStyleBackColor = True
        '
        'TxtS3
        '
        Me.TxtS3.Location = New System.Drawing.Point(11, 42)
        Me.TxtS3.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtS3.Name = "TxtS3"
        Me.TxtS3.Size = New System.Drawing.Size(102, 27)
        Me.TxtS3.TabIndex = 6
        Me.TxtS3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtS1
        '
        Me.TxtS1.AutoSize = True
        Me.TxtS1.Location = New System.Drawing.Point(163, 108)
        Me.TxtS1.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtS1.Name = "TxtS1"
        Me.TxtS1.Size = New System.Drawing.Size(123, 23)
        Me.TxtS1.TabIndex = 9
        Me.TxtS1.Text = "Autorisé crédit"
        Me.TxtS1.UseVisualStyleBackColor = True
        '
        'TxtS6
        '
        Me.TxtS6.Location = New System.Drawing.Point(163, 42)
        Me.TxtS6.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtS6.MaxLength = 2
        Me.TxtS6.Name = "TxtS6"
        Me.TxtS6.Size = New System.Drawing.Size(102, 27)
        Me.TxtS6.TabIndex = 11
        Me.TxtS6.Text = "0"
        Me.TxtS6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtS5
        '
        Me.TxtS5.AutoSize = True
        Me.TxtS5.Location = New System.Drawing.Point(159, 19)
        Me.TxtS5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TxtS5.Name = "TxtS5"
        Me.TxtS5.Size = New System.Drawing.Size(116, 19)
        Me.TxtS5.TabIndex = 10
        Me.TxtS5.Text = "Part du praticien"
        '
        'NumSoin
        '
        Me.NumSoin.AutoSize = True
        Me.NumSoin.Location = New System.Drawing.Point(57, 7)
        Me.NumSoin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NumSoin.Name = "NumSoin"
        Me.NumSoin.Size = New System.Drawing.Size(17, 19)
        Me.NumSoin.TabIndex = 12
        Me.NumSoin.Text = "0"
        Me.NumSoin.Visible = False
        '
        'TxtS2
        '
        Me.TxtS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtS2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtS2.FormattingEnabled = True
        Me.TxtS2.Items.AddRange(New Object() {"Soins", "Prothèses", "Chirurgie", "ODF", "Radiologie", "Extra", "Rendez-vous"})
        Me.TxtS2.Location = New System.Drawing.Point(23, 109)
        Me.TxtS2.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtS2.Name = "TxtS2"
        Me.TxtS2.Size = New System.Drawing.Size(441, 29)
        Me.TxtS2.TabIndex = 4
        '
        'TxtS0
        '
        Me.TxtS0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtS0.Location = New System.Drawing.Point(24, 49)
        Me.TxtS0.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtS0.Name = "TxtS0"
        Me.TxtS0.Size = New System.Drawing.Size(441, 29)
        Me.TxtS0.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(20, 86)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 19)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Type"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(19, 26)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 19)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Soin "
        '
        'PanelEx6
        '
        Me.PanelEx6.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx6.Controls.Add(Me.FlexSoins)
        Me.PanelEx6.Controls.Add(Me.TabTypeS)
        Me.PanelEx6.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx6.Location = New System.Drawing.Point(10, 269)
        Me.PanelEx6.Margin = New System.Windows.Forms.Padding(10, 0, 10, 10)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelEx6.Size = New System.Drawing.Size(1558, 349)
        '
        '
        '
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx6.Style.GradientAngle = 90
        Me.PanelEx6.TabIndex = 95
        '
        'FlexSoins
        '
        Me.FlexSoins.BackColor = System.Drawing.Color.White
        Me.FlexSoins.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexSoins.BackColorBkg = System.Drawing.Color.White
        Me.FlexSoins.BackColorFixed = System.Drawing.Color.White
        Me.FlexSoins.BackColorSel = System.Drawing.Color.White
        Me.FlexSoins.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexSoins.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexSoins.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexSoins.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexSoins.FixedCols = 0
        Me.FlexSoins.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexSoins.ForeColorSel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FlexSoins.GridColor = System.Drawing.Color.White
        Me.FlexSoins.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexSoins.Location = New System.Drawing.Point(3, 35)
        Me.FlexSoins.Margin = New System.Windows.Forms.Padding(4)
        Me.FlexSoins.Name = "FlexSoins"
        Me.FlexSoins.NodeClosedPicture = Nothing
        Me.FlexSoins.NodeOpenPicture = Nothing
        Me.FlexSoins.OutlineCol = -1
        Me.FlexSoins.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        Me.FlexSoins.Size = New System.Drawing.Size(1552, 311)
        Me.FlexSoins.StyleInfo = resources.GetString("FlexSoins.StyleInfo")
        Me.FlexSoins.TabIndex = 14
        Me.FlexSoins.TreeColor = System.Drawing.Color.DarkGray
        '
        'TabTypeS
        '
        Me.TabTypeS.Controls.Add(Me.TabPage1)
        Me.TabTypeS.Controls.Add(Me.TabPage2)
        Me.TabTypeS.Controls.Add(Me.TabPage3)
        Me.TabTypeS.Controls.Add(Me.TabPage4)
        Me.TabTypeS.Controls.Add(Me.TabPage5)
        Me.TabTypeS.Controls.Add(Me.TabPage6)
        Me.TabTypeS.Controls.Add(Me.TabPage7)
        Me.TabTypeS.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabTypeS.ItemSize = New System.Drawing.Size(150, 24)
        Me.TabTypeS.Location = New System.Drawing.Point(3, 3)
        Me.TabTypeS.Name = "TabTypeS"
        Me.TabTypeS.SelectedIndex = 0
        Me.TabTypeS.Size = New System.Drawing.Size(1552, 32)
        Me.TabTypeS.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabTypeS.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1544, 0)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Soins"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1544, 0)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Prothèses"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1544, 0)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Chirurgie"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 28)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1544, 0)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "ODF"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 28)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1544, 0)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Radiologie"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 28)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1544, 0)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Extra"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 28)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1544, 0)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Rendez-vous"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'PanelEx7
        '
        Me.PanelEx7.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx7.Controls.Add(Me.FlexConv)
        Me.PanelEx7.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx7.Location = New System.Drawing.Point(10, 628)
        Me.PanelEx7.Margin = New System.Windows.Forms.Padding(10, 0, 10, 10)
        Me.PanelEx7.Name = "PanelEx7"
        Me.PanelEx7.Padding = New System.Windows.Forms.Padding(15)
        Me.PanelEx7.Size = New System.Drawing.Size(1558, 153)
        '
        '
        '
        Me.PanelEx7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx7.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelEx7.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx7.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx7.Style.GradientAngle = 90
        Me.PanelEx7.TabIndex = 85
        '
        'FlexConv
        '
        Me.FlexConv.AllowMergingFixed = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictAll
        Me.FlexConv.AutoResize = True
        Me.FlexConv.BackColorAlternate = System.Drawing.Color.WhiteSmoke
        Me.FlexConv.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FlexConv.BackColorSel = System.Drawing.Color.White
        Me.FlexConv.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexConv.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexConv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexConv.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.KbdMouse
        Me.FlexConv.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.FlexConv.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexConv.FixedCols = 0
        Me.FlexConv.ForeColorSel = System.Drawing.Color.Black
        Me.FlexConv.GridColor = System.Drawing.Color.LightSteelBlue
        Me.FlexConv.GridColorFixed = System.Drawing.Color.LightSteelBlue
        Me.FlexConv.Location = New System.Drawing.Point(15, 15)
        Me.FlexConv.Margin = New System.Windows.Forms.Padding(4)
        Me.FlexConv.Name = "FlexConv"
        Me.FlexConv.NodeClosedPicture = Nothing
        Me.FlexConv.NodeOpenPicture = Nothing
        Me.FlexConv.OutlineCol = 3
        Me.FlexConv.Rows = 10
        Me.FlexConv.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FlexConv.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByColumn
        Me.FlexConv.Size = New System.Drawing.Size(1528, 123)
        Me.FlexConv.StyleInfo = resources.GetString("FlexConv.StyleInfo")
        Me.FlexConv.TabIndex = 9
        Me.FlexConv.Tree.Column = 3
        Me.FlexConv.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.ButtonBar
        Me.FlexConv.TreeColor = System.Drawing.Color.DarkGray
        '
        'TAB4
        '
        Me.TAB4.Controls.Add(Me.GroupBox12)
        Me.TAB4.Controls.Add(Me.FlexSTS)
        Me.TAB4.Controls.Add(Me.PanelEx9)
        Me.TAB4.Location = New System.Drawing.Point(4, 34)
        Me.TAB4.Margin = New System.Windows.Forms.Padding(4)
        Me.TAB4.Name = "TAB4"
        Me.TAB4.Padding = New System.Windows.Forms.Padding(15)
        Me.TAB4.Size = New System.Drawing.Size(1588, 993)
        Me.TAB4.TabIndex = 3
        Me.TAB4.Text = "Conventions"
        Me.TAB4.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TxtLaboMail)
        Me.GroupBox12.Controls.Add(Me.Label30)
        Me.GroupBox12.Controls.Add(Me.TxtLaboApp)
        Me.GroupBox12.Controls.Add(Me.Label29)
        Me.GroupBox12.Controls.Add(Me.LblLabo)
        Me.GroupBox12.Controls.Add(Me.TxtLaboTel)
        Me.GroupBox12.Controls.Add(Me.TxtLaboType)
        Me.GroupBox12.Controls.Add(Me.TxtLaboAdr)
        Me.GroupBox12.Controls.Add(Me.TxtLaboNom)
        Me.GroupBox12.Controls.Add(Me.Label25)
        Me.GroupBox12.Controls.Add(Me.Label26)
        Me.GroupBox12.Controls.Add(Me.Label27)
        Me.GroupBox12.Controls.Add(Me.Label28)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox12.Location = New System.Drawing.Point(834, 77)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Size = New System.Drawing.Size(739, 440)
        Me.GroupBox12.TabIndex = 83
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Laboratoire / Fournisseur  "
        '
        'TxtLaboMail
        '
        Me.TxtLaboMail.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLaboMail.Location = New System.Drawing.Point(207, 272)
        Me.TxtLaboMail.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtLaboMail.Name = "TxtLaboMail"
        Me.TxtLaboMail.Size = New System.Drawing.Size(440, 29)
        Me.TxtLaboMail.TabIndex = 21
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(26, 276)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 21)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "Mail"
        '
        'TxtLaboApp
        '
        Me.TxtLaboApp.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLaboApp.Location = New System.Drawing.Point(207, 327)
        Me.TxtLaboApp.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtLaboApp.Name = "TxtLaboApp"
        Me.TxtLaboApp.Size = New System.Drawing.Size(440, 29)
        Me.TxtLaboApp.TabIndex = 19
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(26, 332)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 21)
        Me.Label29.TabIndex = 18
        Me.Label29.Text = "Code App"
        '
        'LblLabo
        '
        Me.LblLabo.AutoSize = True
        Me.LblLabo.Location = New System.Drawing.Point(124, 54)
        Me.LblLabo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblLabo.Name = "LblLabo"
        Me.LblLabo.Size = New System.Drawing.Size(17, 19)
        Me.LblLabo.TabIndex = 17
        Me.LblLabo.Text = "0"
        '
        'TxtLaboTel
        '
        Me.TxtLaboTel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLaboTel.Location = New System.Drawing.Point(207, 215)
        Me.TxtLaboTel.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtLaboTel.Name = "TxtLaboTel"
        Me.TxtLaboTel.Size = New System.Drawing.Size(440, 29)
        Me.TxtLaboTel.TabIndex = 14
        '
        'TxtLaboType
        '
        Me.TxtLaboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtLaboType.FormattingEnabled = True
        Me.TxtLaboType.Items.AddRange(New Object() {"Laboratoire de prothèse", "Comptoir dentaire"})
        Me.TxtLaboType.Location = New System.Drawing.Point(204, 102)
        Me.TxtLaboType.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtLaboType.Name = "TxtLaboType"
        Me.TxtLaboType.Size = New System.Drawing.Size(444, 27)
        Me.TxtLaboType.TabIndex = 13
        '
        'TxtLaboAdr
        '
        Me.TxtLaboAdr.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLaboAdr.Location = New System.Drawing.Point(207, 158)
        Me.TxtLaboAdr.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtLaboAdr.Name = "TxtLaboAdr"
        Me.TxtLaboAdr.Size = New System.Drawing.Size(440, 29)
        Me.TxtLaboAdr.TabIndex = 12
        '
        'TxtLaboNom
        '
        Me.TxtLaboNom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLaboNom.Location = New System.Drawing.Point(204, 42)
        Me.TxtLaboNom.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtLaboNom.Name = "TxtLaboNom"
        Me.TxtLaboNom.Size = New System.Drawing.Size(440, 29)
        Me.TxtLaboNom.TabIndex = 11
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(26, 219)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 21)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "Téléphone"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(26, 107)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(42, 21)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Type"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(26, 162)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 21)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Adresse"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(26, 47)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 21)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Nom"
        '
        'FlexSTS
        '
        Me.FlexSTS.AllowMergingFixed = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictAll
        Me.FlexSTS.BackColorAlternate = System.Drawing.Color.WhiteSmoke
        Me.FlexSTS.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FlexSTS.BackColorSel = System.Drawing.Color.LightSalmon
        Me.FlexSTS.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexSTS.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexSTS.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlexSTS.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.FlexSTS.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexSTS.FixedCols = 0
        Me.FlexSTS.ForeColorSel = System.Drawing.Color.Black
        Me.FlexSTS.GridColor = System.Drawing.Color.LightSteelBlue
        Me.FlexSTS.GridColorFixed = System.Drawing.Color.LightSteelBlue
        Me.FlexSTS.Location = New System.Drawing.Point(15, 77)
        Me.FlexSTS.Margin = New System.Windows.Forms.Padding(4)
        Me.FlexSTS.Name = "FlexSTS"
        Me.FlexSTS.NodeClosedPicture = Nothing
        Me.FlexSTS.NodeOpenPicture = Nothing
        Me.FlexSTS.OutlineCol = 3
        Me.FlexSTS.Rows = 10
        Me.FlexSTS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexSTS.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        Me.FlexSTS.Size = New System.Drawing.Size(819, 901)
        Me.FlexSTS.StyleInfo = resources.GetString("FlexSTS.StyleInfo")
        Me.FlexSTS.TabIndex = 82
        Me.FlexSTS.Tree.Column = 3
        Me.FlexSTS.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.ButtonBar
        Me.FlexSTS.TreeColor = System.Drawing.Color.DarkGray
        '
        'PanelEx9
        '
        Me.PanelEx9.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx9.Controls.Add(Me.CmdDelFour)
        Me.PanelEx9.Controls.Add(Me.CmdSaveFour)
        Me.PanelEx9.Controls.Add(Me.CmdNewFour)
        Me.PanelEx9.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx9.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx9.Location = New System.Drawing.Point(15, 15)
        Me.PanelEx9.Margin = New System.Windows.Forms.Padding(450, 438, 450, 438)
        Me.PanelEx9.Name = "PanelEx9"
        Me.PanelEx9.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelEx9.Size = New System.Drawing.Size(1558, 62)
        '
        '
        '
        Me.PanelEx9.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx9.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx9.Style.BackColor2.Color = System.Drawing.Color.AliceBlue
        Me.PanelEx9.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx9.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx9.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx9.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx9.Style.GradientAngle = 90
        Me.PanelEx9.TabIndex = 81
        '
        'CmdDelFour
        '
        Me.CmdDelFour.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdDelFour.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDelFour.ForeColor = System.Drawing.Color.White
        Me.CmdDelFour.Location = New System.Drawing.Point(290, 10)
        Me.CmdDelFour.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdDelFour.Name = "CmdDelFour"
        Me.CmdDelFour.Size = New System.Drawing.Size(120, 42)
        Me.CmdDelFour.TabIndex = 204
        Me.CmdDelFour.Text = "Supprimer"
        Me.CmdDelFour.UseVisualStyleBackColor = False
        '
        'CmdSaveFour
        '
        Me.CmdSaveFour.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdSaveFour.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSaveFour.ForeColor = System.Drawing.Color.Lime
        Me.CmdSaveFour.Location = New System.Drawing.Point(150, 10)
        Me.CmdSaveFour.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdSaveFour.Name = "CmdSaveFour"
        Me.CmdSaveFour.Size = New System.Drawing.Size(120, 42)
        Me.CmdSaveFour.TabIndex = 120
        Me.CmdSaveFour.Text = "Enregistrer"
        Me.CmdSaveFour.UseVisualStyleBackColor = False
        '
        'CmdNewFour
        '
        Me.CmdNewFour.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdNewFour.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdNewFour.ForeColor = System.Drawing.Color.White
        Me.CmdNewFour.Location = New System.Drawing.Point(10, 10)
        Me.CmdNewFour.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdNewFour.Name = "CmdNewFour"
        Me.CmdNewFour.Size = New System.Drawing.Size(120, 42)
        Me.CmdNewFour.TabIndex = 202
        Me.CmdNewFour.Text = "Nouveau"
        Me.CmdNewFour.UseVisualStyleBackColor = False
        '
        'TAB5
        '
        Me.TAB5.Controls.Add(Me.PanelEx10)
        Me.TAB5.Location = New System.Drawing.Point(4, 34)
        Me.TAB5.Name = "TAB5"
        Me.TAB5.Padding = New System.Windows.Forms.Padding(10)
        Me.TAB5.Size = New System.Drawing.Size(1588, 993)
        Me.TAB5.TabIndex = 4
        Me.TAB5.Text = "DATA"
        Me.TAB5.UseVisualStyleBackColor = True
        '
        'PanelEx10
        '
        Me.PanelEx10.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx10.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx10.Controls.Add(Me.GroupBox11)
        Me.PanelEx10.Controls.Add(Me.CmdFolders)
        Me.PanelEx10.Controls.Add(Me.GroupBox4)
        Me.PanelEx10.Controls.Add(Me.GroupBox13)
        Me.PanelEx10.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx10.Location = New System.Drawing.Point(10, 10)
        Me.PanelEx10.Margin = New System.Windows.Forms.Padding(450, 438, 450, 438)
        Me.PanelEx10.Name = "PanelEx10"
        Me.PanelEx10.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelEx10.Size = New System.Drawing.Size(1568, 973)
        '
        '
        '
        Me.PanelEx10.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx10.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx10.Style.BackColor2.Color = System.Drawing.Color.AliceBlue
        Me.PanelEx10.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx10.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx10.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx10.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx10.Style.GradientAngle = 90
        Me.PanelEx10.TabIndex = 81
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.CmdRunSQL)
        Me.GroupBox11.Controls.Add(Me.TxtSQL)
        Me.GroupBox11.Location = New System.Drawing.Point(556, 202)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(515, 157)
        Me.GroupBox11.TabIndex = 202
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "SQL"
        '
        'CmdRunSQL
        '
        Me.CmdRunSQL.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdRunSQL.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRunSQL.ForeColor = System.Drawing.Color.White
        Me.CmdRunSQL.Location = New System.Drawing.Point(383, 127)
        Me.CmdRunSQL.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdRunSQL.Name = "CmdRunSQL"
        Me.CmdRunSQL.Size = New System.Drawing.Size(122, 27)
        Me.CmdRunSQL.TabIndex = 198
        Me.CmdRunSQL.Text = "Run"
        Me.CmdRunSQL.UseVisualStyleBackColor = False
        '
        'TxtSQL
        '
        Me.TxtSQL.Location = New System.Drawing.Point(9, 23)
        Me.TxtSQL.Multiline = True
        Me.TxtSQL.Name = "TxtSQL"
        Me.TxtSQL.Size = New System.Drawing.Size(496, 104)
        Me.TxtSQL.TabIndex = 0
        '
        'CmdFolders
        '
        Me.CmdFolders.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdFolders.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFolders.ForeColor = System.Drawing.Color.White
        Me.CmdFolders.Location = New System.Drawing.Point(14, 382)
        Me.CmdFolders.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdFolders.Name = "CmdFolders"
        Me.CmdFolders.Size = New System.Drawing.Size(351, 27)
        Me.CmdFolders.TabIndex = 201
        Me.CmdFolders.Text = "Change Folders name"
        Me.CmdFolders.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.PanelEx11)
        Me.GroupBox4.Controls.Add(Me.PanelEx23)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1548, 186)
        Me.GroupBox4.TabIndex = 200
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Information sur la base de données "
        '
        'PanelEx11
        '
        Me.PanelEx11.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx11.Controls.Add(Me.Label33)
        Me.PanelEx11.Controls.Add(Me.InfosC2)
        Me.PanelEx11.Controls.Add(Me.InfosC3)
        Me.PanelEx11.Controls.Add(Me.Panel2)
        Me.PanelEx11.Controls.Add(Me.Label10)
        Me.PanelEx11.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx11.Location = New System.Drawing.Point(280, 29)
        Me.PanelEx11.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx11.Name = "PanelEx11"
        Me.PanelEx11.Size = New System.Drawing.Size(260, 121)
        '
        '
        '
        Me.PanelEx11.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx11.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx11.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx11.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx11.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx11.Style.CornerDiameter = 20
        Me.PanelEx11.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx11.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx11.Style.GradientAngle = 180
        Me.PanelEx11.TabIndex = 363
        Me.PanelEx11.Text = " "
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(59, 96)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(15, 17)
        Me.Label33.TabIndex = 240
        Me.Label33.Text = "0"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InfosC2
        '
        Me.InfosC2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC2.ForeColor = System.Drawing.Color.Black
        Me.InfosC2.Location = New System.Drawing.Point(47, 43)
        Me.InfosC2.Name = "InfosC2"
        Me.InfosC2.Size = New System.Drawing.Size(213, 23)
        Me.InfosC2.TabIndex = 239
        Me.InfosC2.Text = "0"
        Me.InfosC2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'InfosC3
        '
        Me.InfosC3.AutoSize = True
        Me.InfosC3.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC3.ForeColor = System.Drawing.Color.Black
        Me.InfosC3.Location = New System.Drawing.Point(59, 80)
        Me.InfosC3.Name = "InfosC3"
        Me.InfosC3.Size = New System.Drawing.Size(15, 17)
        Me.InfosC3.TabIndex = 239
        Me.InfosC3.Text = "0"
        Me.InfosC3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(46, 121)
        Me.Panel2.TabIndex = 238
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.Label10.Location = New System.Drawing.Point(55, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(139, 21)
        Me.Label10.TabIndex = 236
        Me.Label10.Text = "Nombre de soins"
        '
        'PanelEx23
        '
        Me.PanelEx23.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx23.Controls.Add(Me.InfosC4)
        Me.PanelEx23.Controls.Add(Me.Panel1)
        Me.PanelEx23.Controls.Add(Me.Label63)
        Me.PanelEx23.Controls.Add(Me.InfosC0)
        Me.PanelEx23.Controls.Add(Me.InfosC1)
        Me.PanelEx23.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx23.Location = New System.Drawing.Point(9, 29)
        Me.PanelEx23.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx23.Name = "PanelEx23"
        Me.PanelEx23.Size = New System.Drawing.Size(260, 121)
        '
        '
        '
        Me.PanelEx23.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx23.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx23.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx23.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx23.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx23.Style.CornerDiameter = 20
        Me.PanelEx23.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx23.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx23.Style.GradientAngle = 180
        Me.PanelEx23.TabIndex = 359
        Me.PanelEx23.Text = " "
        '
        'InfosC4
        '
        Me.InfosC4.AutoSize = True
        Me.InfosC4.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC4.ForeColor = System.Drawing.Color.Black
        Me.InfosC4.Location = New System.Drawing.Point(53, 96)
        Me.InfosC4.Name = "InfosC4"
        Me.InfosC4.Size = New System.Drawing.Size(15, 17)
        Me.InfosC4.TabIndex = 239
        Me.InfosC4.Text = "0"
        Me.InfosC4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(46, 121)
        Me.Panel1.TabIndex = 238
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label63.Location = New System.Drawing.Point(52, 11)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(155, 21)
        Me.Label63.TabIndex = 236
        Me.Label63.Text = "Nombre de patient"
        '
        'InfosC0
        '
        Me.InfosC0.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC0.ForeColor = System.Drawing.Color.Black
        Me.InfosC0.Location = New System.Drawing.Point(45, 43)
        Me.InfosC0.Name = "InfosC0"
        Me.InfosC0.Size = New System.Drawing.Size(212, 23)
        Me.InfosC0.TabIndex = 237
        Me.InfosC0.Text = "0"
        Me.InfosC0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'InfosC1
        '
        Me.InfosC1.AutoSize = True
        Me.InfosC1.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC1.ForeColor = System.Drawing.Color.Black
        Me.InfosC1.Location = New System.Drawing.Point(52, 80)
        Me.InfosC1.Name = "InfosC1"
        Me.InfosC1.Size = New System.Drawing.Size(15, 17)
        Me.InfosC1.TabIndex = 237
        Me.InfosC1.Text = "0"
        Me.InfosC1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.CmdDataCHR)
        Me.GroupBox13.Controls.Add(Me.LblPrg)
        Me.GroupBox13.Controls.Add(Me.ProgressBar)
        Me.GroupBox13.Controls.Add(Me.Pgr)
        Me.GroupBox13.Controls.Add(Me.DownloadPB1)
        Me.GroupBox13.Controls.Add(Me.DataCmdImport)
        Me.GroupBox13.Controls.Add(Me.DataTxt1)
        Me.GroupBox13.Controls.Add(Me.DataCmdOpen)
        Me.GroupBox13.Location = New System.Drawing.Point(13, 202)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(537, 157)
        Me.GroupBox13.TabIndex = 199
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Importer les données à partir de RENDAVAN4 "
        '
        'CmdDataCHR
        '
        Me.CmdDataCHR.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdDataCHR.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDataCHR.ForeColor = System.Drawing.Color.Red
        Me.CmdDataCHR.Location = New System.Drawing.Point(7, 109)
        Me.CmdDataCHR.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdDataCHR.Name = "CmdDataCHR"
        Me.CmdDataCHR.Size = New System.Drawing.Size(347, 41)
        Me.CmdDataCHR.TabIndex = 201
        Me.CmdDataCHR.Text = "ImportChr"
        Me.CmdDataCHR.UseVisualStyleBackColor = False
        '
        'LblPrg
        '
        Me.LblPrg.AutoSize = True
        Me.LblPrg.Location = New System.Drawing.Point(359, 64)
        Me.LblPrg.Name = "LblPrg"
        Me.LblPrg.Size = New System.Drawing.Size(0, 19)
        Me.LblPrg.TabIndex = 200
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(5, 53)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(347, 10)
        Me.ProgressBar.TabIndex = 199
        '
        'Pgr
        '
        Me.Pgr.Location = New System.Drawing.Point(360, 109)
        Me.Pgr.Name = "Pgr"
        Me.Pgr.Size = New System.Drawing.Size(170, 16)
        Me.Pgr.Visible = False
        '
        'DownloadPB1
        '
        Me.DownloadPB1.Location = New System.Drawing.Point(360, 131)
        Me.DownloadPB1.Name = "DownloadPB1"
        Me.DownloadPB1.Size = New System.Drawing.Size(170, 16)
        Me.DownloadPB1.Visible = False
        '
        'DataCmdImport
        '
        Me.DataCmdImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.DataCmdImport.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataCmdImport.ForeColor = System.Drawing.Color.Red
        Me.DataCmdImport.Location = New System.Drawing.Point(5, 60)
        Me.DataCmdImport.Margin = New System.Windows.Forms.Padding(4)
        Me.DataCmdImport.Name = "DataCmdImport"
        Me.DataCmdImport.Size = New System.Drawing.Size(347, 41)
        Me.DataCmdImport.TabIndex = 198
        Me.DataCmdImport.Text = "Démarrer"
        Me.DataCmdImport.UseVisualStyleBackColor = False
        '
        'DataTxt1
        '
        Me.DataTxt1.Location = New System.Drawing.Point(6, 26)
        Me.DataTxt1.Name = "DataTxt1"
        Me.DataTxt1.Size = New System.Drawing.Size(346, 27)
        Me.DataTxt1.TabIndex = 0
        Me.DataTxt1.Text = "C:\Users\utilisateur\Desktop\G5\Donnees.accdb"
        '
        'DataCmdOpen
        '
        Me.DataCmdOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.DataCmdOpen.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataCmdOpen.ForeColor = System.Drawing.Color.White
        Me.DataCmdOpen.Location = New System.Drawing.Point(384, 25)
        Me.DataCmdOpen.Margin = New System.Windows.Forms.Padding(4)
        Me.DataCmdOpen.Name = "DataCmdOpen"
        Me.DataCmdOpen.Size = New System.Drawing.Size(122, 27)
        Me.DataCmdOpen.TabIndex = 197
        Me.DataCmdOpen.Text = "Parcourir"
        Me.DataCmdOpen.UseVisualStyleBackColor = False
        '
        'Tab6
        '
        Me.Tab6.Controls.Add(Me.TabDells)
        Me.Tab6.Controls.Add(Me.TxtFindDell)
        Me.Tab6.Location = New System.Drawing.Point(4, 34)
        Me.Tab6.Name = "Tab6"
        Me.Tab6.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab6.Size = New System.Drawing.Size(1588, 993)
        Me.Tab6.TabIndex = 5
        Me.Tab6.Text = "Suppression"
        Me.Tab6.UseVisualStyleBackColor = True
        '
        'TabDells
        '
        Me.TabDells.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabDells.Controls.Add(Me.TabPage10)
        Me.TabDells.Controls.Add(Me.TabPage11)
        Me.TabDells.Controls.Add(Me.TabPage12)
        Me.TabDells.Controls.Add(Me.TabPage13)
        Me.TabDells.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabDells.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabDells.ItemSize = New System.Drawing.Size(200, 27)
        Me.TabDells.Location = New System.Drawing.Point(3, 34)
        Me.TabDells.Name = "TabDells"
        Me.TabDells.SelectedIndex = 0
        Me.TabDells.Size = New System.Drawing.Size(1582, 956)
        Me.TabDells.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabDells.TabIndex = 1
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.FlexDels)
        Me.TabPage10.Location = New System.Drawing.Point(4, 31)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(1574, 921)
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "Soins"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'FlexDels
        '
        Me.FlexDels.AllowMergingFixed = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictAll
        Me.FlexDels.BackColorAlternate = System.Drawing.Color.WhiteSmoke
        Me.FlexDels.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FlexDels.BackColorSel = System.Drawing.Color.LightSalmon
        Me.FlexDels.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexDels.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexDels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexDels.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.FlexDels.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexDels.FixedCols = 0
        Me.FlexDels.ForeColorSel = System.Drawing.Color.Black
        Me.FlexDels.GridColor = System.Drawing.Color.LightSteelBlue
        Me.FlexDels.GridColorFixed = System.Drawing.Color.LightSteelBlue
        Me.FlexDels.Location = New System.Drawing.Point(3, 3)
        Me.FlexDels.Margin = New System.Windows.Forms.Padding(4)
        Me.FlexDels.Name = "FlexDels"
        Me.FlexDels.NodeClosedPicture = Nothing
        Me.FlexDels.NodeOpenPicture = Nothing
        Me.FlexDels.OutlineCol = 3
        Me.FlexDels.Rows = 10
        Me.FlexDels.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexDels.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        Me.FlexDels.Size = New System.Drawing.Size(1568, 915)
        Me.FlexDels.StyleInfo = resources.GetString("FlexDels.StyleInfo")
        Me.FlexDels.TabIndex = 83
        Me.FlexDels.Tree.Column = 3
        Me.FlexDels.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.ButtonBar
        Me.FlexDels.TreeColor = System.Drawing.Color.DarkGray
        '
        'TabPage11
        '
        Me.TabPage11.Location = New System.Drawing.Point(4, 31)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(1574, 921)
        Me.TabPage11.TabIndex = 1
        Me.TabPage11.Text = "Rendez-vous"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Location = New System.Drawing.Point(4, 31)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(1574, 921)
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "Patients"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Location = New System.Drawing.Point(4, 31)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(1574, 921)
        Me.TabPage13.TabIndex = 3
        Me.TabPage13.Text = "Documents"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'TxtFindDell
        '
        Me.TxtFindDell.BackColor = System.Drawing.Color.White
        Me.TxtFindDell.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtFindDell.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFindDell.Location = New System.Drawing.Point(3, 3)
        Me.TxtFindDell.Name = "TxtFindDell"
        Me.TxtFindDell.Size = New System.Drawing.Size(1582, 31)
        Me.TxtFindDell.TabIndex = 0
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Panel3)
        Me.TabPage14.Controls.Add(Me.PanelEx4)
        Me.TabPage14.Controls.Add(Me.GroupBox6)
        Me.TabPage14.Location = New System.Drawing.Point(4, 34)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(1588, 993)
        Me.TabPage14.TabIndex = 6
        Me.TabPage14.Text = "WEB"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.FLWeb)
        Me.Panel3.Controls.Add(Me.TxtCfg23)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 62)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(0, 80, 0, 0)
        Me.Panel3.Size = New System.Drawing.Size(1588, 642)
        Me.Panel3.TabIndex = 235
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 9)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(99, 19)
        Me.Label18.TabIndex = 213
        Me.Label18.Text = "Code Clinique"
        '
        'FLWeb
        '
        Me.FLWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.FLWeb.Controls.Add(Me.PnWeb1)
        Me.FLWeb.Controls.Add(Me.PnWeb2)
        Me.FLWeb.Controls.Add(Me.PnWeb3)
        Me.FLWeb.Controls.Add(Me.PnWeb4)
        Me.FLWeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLWeb.Location = New System.Drawing.Point(0, 80)
        Me.FLWeb.Name = "FLWeb"
        Me.FLWeb.Padding = New System.Windows.Forms.Padding(20, 10, 20, 20)
        Me.FLWeb.Size = New System.Drawing.Size(1588, 562)
        Me.FLWeb.TabIndex = 234
        '
        'PnWeb1
        '
        Me.PnWeb1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnWeb1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PnWeb1.Controls.Add(Me.PicWeb1)
        Me.PnWeb1.Controls.Add(Me.QRPrint1)
        Me.PnWeb1.Controls.Add(Me.Label39)
        Me.PnWeb1.Controls.Add(Me.Label23)
        Me.PnWeb1.Controls.Add(Me.CmdCopy1)
        Me.PnWeb1.Controls.Add(Me.QRRdv)
        Me.PnWeb1.Controls.Add(Me.TxtCFG30)
        Me.PnWeb1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnWeb1.Location = New System.Drawing.Point(30, 20)
        Me.PnWeb1.Margin = New System.Windows.Forms.Padding(10)
        Me.PnWeb1.Name = "PnWeb1"
        Me.PnWeb1.Padding = New System.Windows.Forms.Padding(10, 50, 10, 10)
        Me.PnWeb1.Size = New System.Drawing.Size(206, 478)
        '
        '
        '
        Me.PnWeb1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnWeb1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PnWeb1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PnWeb1.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PnWeb1.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PnWeb1.Style.BorderWidth = 0
        Me.PnWeb1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PnWeb1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnWeb1.Style.GradientAngle = 90
        Me.PnWeb1.TabIndex = 234
        '
        'PicWeb1
        '
        Me.PicWeb1.Image = CType(resources.GetObject("PicWeb1.Image"), System.Drawing.Image)
        Me.PicWeb1.Location = New System.Drawing.Point(70, 14)
        Me.PicWeb1.Name = "PicWeb1"
        Me.PicWeb1.Size = New System.Drawing.Size(42, 33)
        Me.PicWeb1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicWeb1.TabIndex = 225
        Me.PicWeb1.TabStop = False
        '
        'QRPrint1
        '
        Me.QRPrint1.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.QRPrint1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QRPrint1.ForeColor = System.Drawing.Color.White
        Me.QRPrint1.Location = New System.Drawing.Point(14, 374)
        Me.QRPrint1.Margin = New System.Windows.Forms.Padding(4)
        Me.QRPrint1.Name = "QRPrint1"
        Me.QRPrint1.Size = New System.Drawing.Size(178, 44)
        Me.QRPrint1.TabIndex = 220
        Me.QRPrint1.Text = "Imprimer le QR Code"
        Me.QRPrint1.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(10, 117)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(66, 19)
        Me.Label39.TabIndex = 219
        Me.Label39.Text = "Lien URL"
        '
        'Label23
        '
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(10, 50)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(186, 49)
        Me.Label23.TabIndex = 215
        Me.Label23.Text = "Prise de rendez-vous en ligne"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdCopy1
        '
        Me.CmdCopy1.BackColor = System.Drawing.Color.White
        Me.CmdCopy1.BackgroundImage = CType(resources.GetObject("CmdCopy1.BackgroundImage"), System.Drawing.Image)
        Me.CmdCopy1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdCopy1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCopy1.Location = New System.Drawing.Point(160, 140)
        Me.CmdCopy1.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdCopy1.Name = "CmdCopy1"
        Me.CmdCopy1.Size = New System.Drawing.Size(32, 27)
        Me.CmdCopy1.TabIndex = 218
        Me.CmdCopy1.UseVisualStyleBackColor = False
        '
        'QRRdv
        '
        Me.QRRdv.BackColor = System.Drawing.Color.Transparent
        Me.QRRdv.Location = New System.Drawing.Point(15, 176)
        Me.QRRdv.Name = "QRRdv"
        Me.QRRdv.Size = New System.Drawing.Size(177, 191)
        Me.QRRdv.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.QRRdv.TabIndex = 217
        Me.QRRdv.TabStop = False
        '
        'TxtCFG30
        '
        Me.TxtCFG30.Location = New System.Drawing.Point(14, 140)
        Me.TxtCFG30.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCFG30.Name = "TxtCFG30"
        Me.TxtCFG30.ReadOnly = True
        Me.TxtCFG30.Size = New System.Drawing.Size(182, 27)
        Me.TxtCFG30.TabIndex = 216
        '
        'PnWeb2
        '
        Me.PnWeb2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnWeb2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PnWeb2.Controls.Add(Me.PicWeb2)
        Me.PnWeb2.Controls.Add(Me.QRPrint2)
        Me.PnWeb2.Controls.Add(Me.Label40)
        Me.PnWeb2.Controls.Add(Me.Label37)
        Me.PnWeb2.Controls.Add(Me.CmdCopy2)
        Me.PnWeb2.Controls.Add(Me.TxtCFG31)
        Me.PnWeb2.Controls.Add(Me.QRNP)
        Me.PnWeb2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnWeb2.Location = New System.Drawing.Point(256, 20)
        Me.PnWeb2.Margin = New System.Windows.Forms.Padding(10)
        Me.PnWeb2.Name = "PnWeb2"
        Me.PnWeb2.Padding = New System.Windows.Forms.Padding(10, 50, 10, 10)
        Me.PnWeb2.Size = New System.Drawing.Size(206, 478)
        '
        '
        '
        Me.PnWeb2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnWeb2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PnWeb2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PnWeb2.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PnWeb2.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PnWeb2.Style.BorderWidth = 0
        Me.PnWeb2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PnWeb2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnWeb2.Style.GradientAngle = 90
        Me.PnWeb2.TabIndex = 238
        '
        'PicWeb2
        '
        Me.PicWeb2.Image = CType(resources.GetObject("PicWeb2.Image"), System.Drawing.Image)
        Me.PicWeb2.Location = New System.Drawing.Point(80, 14)
        Me.PicWeb2.Name = "PicWeb2"
        Me.PicWeb2.Size = New System.Drawing.Size(42, 33)
        Me.PicWeb2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicWeb2.TabIndex = 226
        Me.PicWeb2.TabStop = False
        '
        'QRPrint2
        '
        Me.QRPrint2.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.QRPrint2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QRPrint2.ForeColor = System.Drawing.Color.White
        Me.QRPrint2.Location = New System.Drawing.Point(18, 374)
        Me.QRPrint2.Margin = New System.Windows.Forms.Padding(4)
        Me.QRPrint2.Name = "QRPrint2"
        Me.QRPrint2.Size = New System.Drawing.Size(173, 44)
        Me.QRPrint2.TabIndex = 224
        Me.QRPrint2.Text = "Imprimer le QR Code"
        Me.QRPrint2.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(14, 117)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(66, 19)
        Me.Label40.TabIndex = 223
        Me.Label40.Text = "Lien URL"
        '
        'Label37
        '
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(10, 50)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(186, 49)
        Me.Label37.TabIndex = 221
        Me.Label37.Text = "Création dossier patient"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdCopy2
        '
        Me.CmdCopy2.BackColor = System.Drawing.Color.White
        Me.CmdCopy2.BackgroundImage = CType(resources.GetObject("CmdCopy2.BackgroundImage"), System.Drawing.Image)
        Me.CmdCopy2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdCopy2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCopy2.Location = New System.Drawing.Point(160, 140)
        Me.CmdCopy2.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdCopy2.Name = "CmdCopy2"
        Me.CmdCopy2.Size = New System.Drawing.Size(32, 27)
        Me.CmdCopy2.TabIndex = 220
        Me.CmdCopy2.UseVisualStyleBackColor = False
        '
        'TxtCFG31
        '
        Me.TxtCFG31.Location = New System.Drawing.Point(18, 140)
        Me.TxtCFG31.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCFG31.Name = "TxtCFG31"
        Me.TxtCFG31.ReadOnly = True
        Me.TxtCFG31.Size = New System.Drawing.Size(178, 27)
        Me.TxtCFG31.TabIndex = 219
        '
        'QRNP
        '
        Me.QRNP.Location = New System.Drawing.Point(18, 177)
        Me.QRNP.Name = "QRNP"
        Me.QRNP.Size = New System.Drawing.Size(165, 190)
        Me.QRNP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.QRNP.TabIndex = 222
        Me.QRNP.TabStop = False
        '
        'PnWeb3
        '
        Me.PnWeb3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnWeb3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PnWeb3.Controls.Add(Me.PicWeb3)
        Me.PnWeb3.Controls.Add(Me.QRPrint3)
        Me.PnWeb3.Controls.Add(Me.Label41)
        Me.PnWeb3.Controls.Add(Me.CmdCopy3)
        Me.PnWeb3.Controls.Add(Me.Label38)
        Me.PnWeb3.Controls.Add(Me.TxtCFG32)
        Me.PnWeb3.Controls.Add(Me.QRAVIS)
        Me.PnWeb3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnWeb3.Location = New System.Drawing.Point(482, 20)
        Me.PnWeb3.Margin = New System.Windows.Forms.Padding(10)
        Me.PnWeb3.Name = "PnWeb3"
        Me.PnWeb3.Padding = New System.Windows.Forms.Padding(10, 50, 10, 10)
        Me.PnWeb3.Size = New System.Drawing.Size(206, 478)
        '
        '
        '
        Me.PnWeb3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnWeb3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PnWeb3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PnWeb3.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PnWeb3.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PnWeb3.Style.BorderWidth = 0
        Me.PnWeb3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PnWeb3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnWeb3.Style.GradientAngle = 90
        Me.PnWeb3.TabIndex = 242
        '
        'PicWeb3
        '
        Me.PicWeb3.Image = CType(resources.GetObject("PicWeb3.Image"), System.Drawing.Image)
        Me.PicWeb3.Location = New System.Drawing.Point(78, 14)
        Me.PicWeb3.Name = "PicWeb3"
        Me.PicWeb3.Size = New System.Drawing.Size(42, 33)
        Me.PicWeb3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicWeb3.TabIndex = 229
        Me.PicWeb3.TabStop = False
        '
        'QRPrint3
        '
        Me.QRPrint3.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.QRPrint3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QRPrint3.ForeColor = System.Drawing.Color.White
        Me.QRPrint3.Location = New System.Drawing.Point(14, 374)
        Me.QRPrint3.Margin = New System.Windows.Forms.Padding(4)
        Me.QRPrint3.Name = "QRPrint3"
        Me.QRPrint3.Size = New System.Drawing.Size(177, 44)
        Me.QRPrint3.TabIndex = 228
        Me.QRPrint3.Text = "Imprimer le QR Code"
        Me.QRPrint3.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(14, 117)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(66, 19)
        Me.Label41.TabIndex = 227
        Me.Label41.Text = "Lien URL"
        '
        'CmdCopy3
        '
        Me.CmdCopy3.BackColor = System.Drawing.Color.White
        Me.CmdCopy3.BackgroundImage = CType(resources.GetObject("CmdCopy3.BackgroundImage"), System.Drawing.Image)
        Me.CmdCopy3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdCopy3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCopy3.Location = New System.Drawing.Point(160, 140)
        Me.CmdCopy3.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdCopy3.Name = "CmdCopy3"
        Me.CmdCopy3.Size = New System.Drawing.Size(32, 27)
        Me.CmdCopy3.TabIndex = 224
        Me.CmdCopy3.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(10, 50)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(186, 48)
        Me.Label38.TabIndex = 225
        Me.Label38.Text = "Avis des patients"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtCFG32
        '
        Me.TxtCFG32.Location = New System.Drawing.Point(14, 140)
        Me.TxtCFG32.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCFG32.Name = "TxtCFG32"
        Me.TxtCFG32.ReadOnly = True
        Me.TxtCFG32.Size = New System.Drawing.Size(178, 27)
        Me.TxtCFG32.TabIndex = 223
        '
        'QRAVIS
        '
        Me.QRAVIS.Location = New System.Drawing.Point(14, 174)
        Me.QRAVIS.Name = "QRAVIS"
        Me.QRAVIS.Size = New System.Drawing.Size(178, 193)
        Me.QRAVIS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.QRAVIS.TabIndex = 226
        Me.QRAVIS.TabStop = False
        '
        'PnWeb4
        '
        Me.PnWeb4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnWeb4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PnWeb4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnWeb4.Location = New System.Drawing.Point(708, 20)
        Me.PnWeb4.Margin = New System.Windows.Forms.Padding(10)
        Me.PnWeb4.Name = "PnWeb4"
        Me.PnWeb4.Padding = New System.Windows.Forms.Padding(10)
        Me.PnWeb4.Size = New System.Drawing.Size(206, 478)
        '
        '
        '
        Me.PnWeb4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnWeb4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PnWeb4.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PnWeb4.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PnWeb4.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PnWeb4.Style.BorderWidth = 0
        Me.PnWeb4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PnWeb4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnWeb4.Style.GradientAngle = 90
        Me.PnWeb4.TabIndex = 246
        '
        'TxtCfg23
        '
        Me.TxtCfg23.Location = New System.Drawing.Point(13, 32)
        Me.TxtCfg23.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCfg23.Name = "TxtCfg23"
        Me.TxtCfg23.Size = New System.Drawing.Size(222, 27)
        Me.TxtCfg23.TabIndex = 214
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx4.Controls.Add(Me.CmdCreateLinks)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx4.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx4.Margin = New System.Windows.Forms.Padding(450, 438, 450, 438)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelEx4.Size = New System.Drawing.Size(1588, 62)
        '
        '
        '
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.BackColor2.Color = System.Drawing.Color.AliceBlue
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 230
        '
        'CmdCreateLinks
        '
        Me.CmdCreateLinks.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdCreateLinks.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdCreateLinks.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCreateLinks.ForeColor = System.Drawing.Color.White
        Me.CmdCreateLinks.Location = New System.Drawing.Point(10, 10)
        Me.CmdCreateLinks.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdCreateLinks.Name = "CmdCreateLinks"
        Me.CmdCreateLinks.Size = New System.Drawing.Size(120, 42)
        Me.CmdCreateLinks.TabIndex = 197
        Me.CmdCreateLinks.Text = "Générer"
        Me.CmdCreateLinks.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(83, 205)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(12, 12)
        Me.GroupBox6.TabIndex = 212
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "GroupBox6"
        '
        'FrmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1596, 1031)
        Me.Controls.Add(Me.TABCFG)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmConfig"
        Me.Text = "Configuration"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TABCFG.ResumeLayout(False)
        Me.TAB1.ResumeLayout(False)
        Me.PanelEx8.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.OrdoPerso.ResumeLayout(False)
        Me.OrdoPerso.PerformLayout()
        Me.OrdoStand.ResumeLayout(False)
        Me.OrdoStand.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PicAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmsLogo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TAB2.ResumeLayout(False)
        Me.TAB2.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.FlexLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.CmdNewCodeApp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.FlexUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.TAB3.ResumeLayout(False)
        Me.FLSoins.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx5.ResumeLayout(False)
        Me.PanelEx5.PerformLayout()
        Me.GroupS.ResumeLayout(False)
        Me.GroupS.PerformLayout()
        Me.PanelEx6.ResumeLayout(False)
        CType(Me.FlexSoins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTypeS.ResumeLayout(False)
        Me.PanelEx7.ResumeLayout(False)
        CType(Me.FlexConv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TAB4.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.FlexSTS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx9.ResumeLayout(False)
        Me.TAB5.ResumeLayout(False)
        Me.PanelEx10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.PanelEx11.ResumeLayout(False)
        Me.PanelEx11.PerformLayout()
        Me.PanelEx23.ResumeLayout(False)
        Me.PanelEx23.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.Tab6.ResumeLayout(False)
        Me.Tab6.PerformLayout()
        Me.TabDells.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        CType(Me.FlexDels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.FLWeb.ResumeLayout(False)
        Me.PnWeb1.ResumeLayout(False)
        Me.PnWeb1.PerformLayout()
        CType(Me.PicWeb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QRRdv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnWeb2.ResumeLayout(False)
        Me.PnWeb2.PerformLayout()
        CType(Me.PicWeb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QRNP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnWeb3.ResumeLayout(False)
        Me.PnWeb3.PerformLayout()
        CType(Me.PicWeb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QRAVIS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
