Partial Class FrmCaisse
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCaisse))
        Me.FlexCaisse = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.CMDCfg = New System.Windows.Forms.Button()
        Me.CmdBon = New System.Windows.Forms.Button()
        Me.CmdJrl = New System.Windows.Forms.Button()
        Me.CmdRef = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MenuCaisse = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuCaisseMod = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuModMed = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuModAgent = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuModeDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuModVers = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuModCout = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCaisseDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCaissePai = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaiCIB = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaiEspc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChéqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BonDeVersementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCaisseCancelVers = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Infos1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BGSendHist = New System.ComponentModel.BackgroundWorker()
        Me.MenuJournal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenujournalD = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenujournalR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenujournalSend = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCaisse3 = New System.Windows.Forms.ComboBox()
        Me.PanelEx12 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCaisse2 = New System.Windows.Forms.ComboBox()
        Me.LblInfosTTL = New System.Windows.Forms.Label()
        Me.PassV = New System.Windows.Forms.PictureBox()
        Me.TxtCaisse4 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtCaisse5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtCaisse1 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MenuCFG = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuCFGPrinters = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpsTK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCfgDATA = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AffichageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuV1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuV2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuV3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdPrv = New System.Windows.Forms.Button()
        Me.printWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.Prog1 = New System.Windows.Forms.ProgressBar()
        Me.Process1 = New System.Diagnostics.Process()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.FL1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PX1 = New DevComponents.DotNetBar.PanelEx()
        Me.PX2 = New DevComponents.DotNetBar.PanelEx()
        Me.FL2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PX3 = New DevComponents.DotNetBar.PanelEx()
        Me.PX4 = New DevComponents.DotNetBar.PanelEx()
        Me.LblInfosSoin = New System.Windows.Forms.Label()
        Me.PX5 = New DevComponents.DotNetBar.PanelEx()
        Me.LblInfosAAnom = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtCaisse6 = New System.Windows.Forms.Label()
        CType(Me.FlexCaisse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuCaisse.SuspendLayout()
        Me.MenuJournal.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.PanelEx12.SuspendLayout()
        CType(Me.PassV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCaisse1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuCFG.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.FL1.SuspendLayout()
        Me.PX1.SuspendLayout()
        Me.PX2.SuspendLayout()
        Me.FL2.SuspendLayout()
        Me.PX3.SuspendLayout()
        Me.PX4.SuspendLayout()
        Me.PX5.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlexCaisse
        '
        Me.FlexCaisse.AutoResize = True
        Me.FlexCaisse.AutoSizeMode = C1.Win.C1FlexGrid.Classic.AutoSizeSettings.flexAutoSizeRowHeight
        Me.FlexCaisse.BackColor = System.Drawing.Color.White
        Me.FlexCaisse.BackColorAlternate = System.Drawing.Color.WhiteSmoke
        Me.FlexCaisse.BackColorBkg = System.Drawing.Color.White
        Me.FlexCaisse.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FlexCaisse.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexCaisse.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexCaisse.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexCaisse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexCaisse.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexCaisse.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.FlexCaisse.FixedCols = 0
        Me.FlexCaisse.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.FlexCaisse.ForeColorFixed = System.Drawing.Color.DimGray
        Me.FlexCaisse.GridColor = System.Drawing.Color.Black
        Me.FlexCaisse.GridColorFixed = System.Drawing.Color.Transparent
        Me.FlexCaisse.GridLines = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridNone
        Me.FlexCaisse.Location = New System.Drawing.Point(10, 10)
        Me.FlexCaisse.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictColumns
        Me.FlexCaisse.Name = "FlexCaisse"
        Me.FlexCaisse.NodeClosedPicture = Nothing
        Me.FlexCaisse.NodeOpenPicture = Nothing
        Me.FlexCaisse.OutlineCol = -1
        Me.FlexCaisse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexCaisse.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.FlexCaisse.Size = New System.Drawing.Size(1538, 225)
        Me.FlexCaisse.StyleInfo = resources.GetString("FlexCaisse.StyleInfo")
        Me.FlexCaisse.TabIndex = 10
        Me.FlexCaisse.Tree.LineColor = System.Drawing.Color.White
        Me.FlexCaisse.TreeColor = System.Drawing.Color.White
        '
        'CMDCfg
        '
        Me.CMDCfg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMDCfg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CMDCfg.FlatAppearance.BorderSize = 0
        Me.CMDCfg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMDCfg.Image = CType(resources.GetObject("CMDCfg.Image"), System.Drawing.Image)
        Me.CMDCfg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CMDCfg.Location = New System.Drawing.Point(1236, 14)
        Me.CMDCfg.Name = "CMDCfg"
        Me.CMDCfg.Size = New System.Drawing.Size(44, 33)
        Me.CMDCfg.TabIndex = 346
        Me.CMDCfg.UseVisualStyleBackColor = True
        '
        'CmdBon
        '
        Me.CmdBon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdBon.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdBon.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CmdBon.ForeColor = System.Drawing.Color.White
        Me.CmdBon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CmdBon.Location = New System.Drawing.Point(938, 27)
        Me.CmdBon.Name = "CmdBon"
        Me.CmdBon.Size = New System.Drawing.Size(147, 42)
        Me.CmdBon.TabIndex = 131
        Me.CmdBon.Text = "Bon de versement"
        Me.CmdBon.UseVisualStyleBackColor = False
        '
        'CmdJrl
        '
        Me.CmdJrl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdJrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdJrl.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CmdJrl.ForeColor = System.Drawing.Color.White
        Me.CmdJrl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CmdJrl.Location = New System.Drawing.Point(1095, 27)
        Me.CmdJrl.Name = "CmdJrl"
        Me.CmdJrl.Size = New System.Drawing.Size(147, 42)
        Me.CmdJrl.TabIndex = 130
        Me.CmdJrl.Text = "Journal"
        Me.CmdJrl.UseVisualStyleBackColor = False
        '
        'CmdRef
        '
        Me.CmdRef.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdRef.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CmdRef.ForeColor = System.Drawing.Color.White
        Me.CmdRef.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CmdRef.Location = New System.Drawing.Point(641, 27)
        Me.CmdRef.Name = "CmdRef"
        Me.CmdRef.Size = New System.Drawing.Size(147, 42)
        Me.CmdRef.TabIndex = 129
        Me.CmdRef.Text = "Actualiser"
        Me.CmdRef.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(69, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 55)
        Me.Label7.TabIndex = 94
        Me.Label7.Text = "Caisse"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuCaisse
        '
        Me.MenuCaisse.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuCaisse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCaisseMod, Me.MenuCaisseDel, Me.MenuCaissePai, Me.BonDeVersementToolStripMenuItem, Me.MenuCaisseCancelVers, Me.CopierToolStripMenuItem})
        Me.MenuCaisse.Name = "MenuCaisse"
        Me.MenuCaisse.Size = New System.Drawing.Size(178, 184)
        '
        'MenuCaisseMod
        '
        Me.MenuCaisseMod.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuModMed, Me.MenuModAgent, Me.MenuModeDate, Me.MenuModVers, Me.MenuModCout})
        Me.MenuCaisseMod.Image = CType(resources.GetObject("MenuCaisseMod.Image"), System.Drawing.Image)
        Me.MenuCaisseMod.Name = "MenuCaisseMod"
        Me.MenuCaisseMod.Size = New System.Drawing.Size(177, 30)
        Me.MenuCaisseMod.Text = "Modifier"
        '
        'MenuModMed
        '
        Me.MenuModMed.Name = "MenuModMed"
        Me.MenuModMed.Size = New System.Drawing.Size(129, 22)
        Me.MenuModMed.Text = "Médecin"
        '
        'MenuModAgent
        '
        Me.MenuModAgent.Name = "MenuModAgent"
        Me.MenuModAgent.Size = New System.Drawing.Size(129, 22)
        Me.MenuModAgent.Text = "Agent"
        '
        'MenuModeDate
        '
        Me.MenuModeDate.Name = "MenuModeDate"
        Me.MenuModeDate.Size = New System.Drawing.Size(129, 22)
        Me.MenuModeDate.Text = "Date"
        '
        'MenuModVers
        '
        Me.MenuModVers.Name = "MenuModVers"
        Me.MenuModVers.Size = New System.Drawing.Size(129, 22)
        Me.MenuModVers.Text = "Versement"
        '
        'MenuModCout
        '
        Me.MenuModCout.Name = "MenuModCout"
        Me.MenuModCout.Size = New System.Drawing.Size(129, 22)
        Me.MenuModCout.Text = "Coût total"
        '
        'MenuCaisseDel
        '
        Me.MenuCaisseDel.Name = "MenuCaisseDel"
        Me.MenuCaisseDel.Size = New System.Drawing.Size(177, 30)
        Me.MenuCaisseDel.Text = "Supprimer"
        '
        'MenuCaissePai
        '
        Me.MenuCaissePai.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PaiCIB, Me.PaiEspc, Me.ChéqueToolStripMenuItem})
        Me.MenuCaissePai.Name = "MenuCaissePai"
        Me.MenuCaissePai.Size = New System.Drawing.Size(177, 30)
        Me.MenuCaissePai.Text = "Type de paiement"
        '
        'PaiCIB
        '
        Me.PaiCIB.Name = "PaiCIB"
        Me.PaiCIB.Size = New System.Drawing.Size(115, 22)
        Me.PaiCIB.Text = "CIB"
        '
        'PaiEspc
        '
        Me.PaiEspc.Name = "PaiEspc"
        Me.PaiEspc.Size = New System.Drawing.Size(115, 22)
        Me.PaiEspc.Text = "Espèces"
        '
        'ChéqueToolStripMenuItem
        '
        Me.ChéqueToolStripMenuItem.Name = "ChéqueToolStripMenuItem"
        Me.ChéqueToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.ChéqueToolStripMenuItem.Text = "Chèque"
        '
        'BonDeVersementToolStripMenuItem
        '
        Me.BonDeVersementToolStripMenuItem.Name = "BonDeVersementToolStripMenuItem"
        Me.BonDeVersementToolStripMenuItem.Size = New System.Drawing.Size(177, 30)
        Me.BonDeVersementToolStripMenuItem.Text = "Bon de versement"
        '
        'MenuCaisseCancelVers
        '
        Me.MenuCaisseCancelVers.Enabled = True
        Me.MenuCaisseCancelVers.Name = "MenuCaisseCancelVers"
        Me.MenuCaisseCancelVers.Size = New System.Drawing.Size(177, 30)
        Me.MenuCaisseCancelVers.Text = "Annuler paiement"
        '
        'CopierToolStripMenuItem
        '
        Me.CopierToolStripMenuItem.Name = "CopierToolStripMenuItem"
        Me.CopierToolStripMenuItem.Size = New System.Drawing.Size(177, 30)
        Me.CopierToolStripMenuItem.Text = "Copier"
        '
        'BGSendHist
        '
        Me.BGSendHist.WorkerReportsProgress = True
        Me.BGSendHist.WorkerSupportsCancellation = True
        '
        'MenuJournal
        '
        Me.MenuJournal.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuJournal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenujournalD, Me.MenujournalR, Me.MenujournalSend})
        Me.MenuJournal.Name = "MenuJournal"
        Me.MenuJournal.Size = New System.Drawing.Size(293, 76)
        '
        'MenujournalD
        '
        Me.MenujournalD.BackColor = System.Drawing.Color.White
        Me.MenujournalD.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.MenujournalD.ForeColor = System.Drawing.Color.Black
        Me.MenujournalD.Name = "MenujournalD"
        Me.MenujournalD.Size = New System.Drawing.Size(292, 24)
        Me.MenujournalD.Text = "Detaillé"
        '
        'MenujournalR
        '
        Me.MenujournalR.BackColor = System.Drawing.Color.White
        Me.MenujournalR.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.MenujournalR.ForeColor = System.Drawing.Color.Black
        Me.MenujournalR.Name = "MenujournalR"
        Me.MenujournalR.Size = New System.Drawing.Size(292, 24)
        Me.MenujournalR.Text = "Résumé"
        '
        'MenujournalSend
        '
        Me.MenujournalSend.BackColor = System.Drawing.Color.White
        Me.MenujournalSend.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.MenujournalSend.ForeColor = System.Drawing.Color.Black
        Me.MenujournalSend.Name = "MenujournalSend"
        Me.MenujournalSend.Size = New System.Drawing.Size(292, 24)
        Me.MenujournalSend.Text = "Envoyer au médecin (WhatsApp)"
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2019
        Me.PanelEx2.Controls.Add(Me.TxtCaisse3)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Location = New System.Drawing.Point(430, 27)
        Me.PanelEx2.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx2.Size = New System.Drawing.Size(184, 29)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.DashLine
        Me.PanelEx2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.PanelEx2.Style.BorderWidth = 0
        Me.PanelEx2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 241
        Me.PanelEx2.Text = " "
        '
        'TxtCaisse3
        '
        Me.TxtCaisse3.BackColor = System.Drawing.Color.White
        Me.TxtCaisse3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCaisse3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtCaisse3.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TxtCaisse3.FormattingEnabled = True
        Me.TxtCaisse3.Location = New System.Drawing.Point(5, 5)
        Me.TxtCaisse3.Name = "TxtCaisse3"
        Me.TxtCaisse3.Size = New System.Drawing.Size(174, 28)
        Me.TxtCaisse3.TabIndex = 175
        '
        'PanelEx12
        '
        Me.PanelEx12.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx12.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2019
        Me.PanelEx12.Controls.Add(Me.TxtCaisse2)
        Me.PanelEx12.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx12.Location = New System.Drawing.Point(222, 27)
        Me.PanelEx12.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelEx12.Name = "PanelEx12"
        Me.PanelEx12.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx12.Size = New System.Drawing.Size(185, 29)
        Me.PanelEx12.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx12.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx12.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx12.Style.Border = DevComponents.DotNetBar.eBorderType.DashLine
        Me.PanelEx12.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.PanelEx12.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx12.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx12.Style.GradientAngle = 90
        Me.PanelEx12.TabIndex = 237
        Me.PanelEx12.Text = " "
        '
        'TxtCaisse2
        '
        Me.TxtCaisse2.BackColor = System.Drawing.Color.White
        Me.TxtCaisse2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCaisse2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtCaisse2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TxtCaisse2.FormattingEnabled = True
        Me.TxtCaisse2.Location = New System.Drawing.Point(5, 5)
        Me.TxtCaisse2.Name = "TxtCaisse2"
        Me.TxtCaisse2.Size = New System.Drawing.Size(175, 28)
        Me.TxtCaisse2.TabIndex = 175
        '
        'LblInfosTTL
        '
        Me.LblInfosTTL.AutoSize = True
        Me.LblInfosTTL.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblInfosTTL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfosTTL.Location = New System.Drawing.Point(10, 72)
        Me.LblInfosTTL.Name = "LblInfosTTL"
        Me.LblInfosTTL.Size = New System.Drawing.Size(64, 21)
        Me.LblInfosTTL.TabIndex = 350
        Me.LblInfosTTL.Text = "Espèces"
        '
        'PassV
        '
        Me.PassV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PassV.BackColor = System.Drawing.Color.White
        Me.PassV.Image = CType(resources.GetObject("PassV.Image"), System.Drawing.Image)
        Me.PassV.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PassV.Location = New System.Drawing.Point(608, 53)
        Me.PassV.Name = "PassV"
        Me.PassV.Size = New System.Drawing.Size(20, 19)
        Me.PassV.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PassV.TabIndex = 116
        Me.PassV.TabStop = False
        '
        'TxtCaisse4
        '
        Me.TxtCaisse4.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCaisse4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtCaisse4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TxtCaisse4.Location = New System.Drawing.Point(10, 39)
        Me.TxtCaisse4.Name = "TxtCaisse4"
        Me.TxtCaisse4.Size = New System.Drawing.Size(182, 33)
        Me.TxtCaisse4.TabIndex = 339
        Me.TxtCaisse4.Text = "0"
        Me.TxtCaisse4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(10, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 30)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Total Caisse"
        '
        'TxtCaisse5
        '
        Me.TxtCaisse5.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCaisse5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtCaisse5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TxtCaisse5.Location = New System.Drawing.Point(23, 38)
        Me.TxtCaisse5.Name = "TxtCaisse5"
        Me.TxtCaisse5.Size = New System.Drawing.Size(184, 35)
        Me.TxtCaisse5.TabIndex = 341
        Me.TxtCaisse5.Text = "0"
        Me.TxtCaisse5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(23, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 30)
        Me.Label6.TabIndex = 340
        Me.Label6.Text = "Nombre de soins"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(13, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 21)
        Me.Label10.TabIndex = 263
        Me.Label10.Text = "Date"
        '
        'TxtCaisse1
        '
        '
        '
        '
        Me.TxtCaisse1.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.TxtCaisse1.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtCaisse1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtCaisse1.ButtonCustom.Symbol = ChrW(&HF073)
        Me.TxtCaisse1.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.TxtCaisse1.ButtonDropDown.Symbol = ChrW(&HF073)
        Me.TxtCaisse1.ButtonDropDown.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtCaisse1.ButtonDropDown.Visible = True
        Me.TxtCaisse1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.TxtCaisse1.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.TxtCaisse1.IsPopupCalendarOpen = False
        Me.TxtCaisse1.Location = New System.Drawing.Point(13, 27)
        Me.TxtCaisse1.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.TxtCaisse1.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtCaisse1.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCaisse1.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.TxtCaisse1.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCaisse1.Name = "TxtCaisse1"
        Me.TxtCaisse1.Size = New System.Drawing.Size(185, 29)
        Me.TxtCaisse1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2019
        Me.TxtCaisse1.TabIndex = 254
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(223, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 21)
        Me.Label3.TabIndex = 244
        Me.Label3.Text = "Praticien"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(431, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 21)
        Me.Label2.TabIndex = 243
        Me.Label2.Text = "Caissier"
        '
        'MenuCFG
        '
        Me.MenuCFG.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuCFG.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCFGPrinters, Me.ToolStripSeparator1, Me.OpsTK, Me.MenuCfgDATA, Me.ConfigurationToolStripMenuItem, Me.AffichageToolStripMenuItem})
        Me.MenuCFG.Name = "MenuTRT"
        Me.MenuCFG.Size = New System.Drawing.Size(234, 120)
        '
        'MenuCFGPrinters
        '
        Me.MenuCFGPrinters.Font = New System.Drawing.Font("Segoe UI", 9.749999!)
        Me.MenuCFGPrinters.Name = "MenuCFGPrinters"
        Me.MenuCFGPrinters.Size = New System.Drawing.Size(233, 22)
        Me.MenuCFGPrinters.Text = "Imprimantes"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(230, 6)
        '
        'OpsTK
        '
        Me.OpsTK.Name = "OpsTK"
        Me.OpsTK.Size = New System.Drawing.Size(233, 22)
        Me.OpsTK.Text = "Imprimer le bon de versement"
        '
        'MenuCfgDATA
        '
        Me.MenuCfgDATA.Name = "MenuCfgDATA"
        Me.MenuCfgDATA.Size = New System.Drawing.Size(233, 22)
        Me.MenuCfgDATA.Text = "Send Data"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ConfigurationToolStripMenuItem.Text = "Configuration"
        '
        'AffichageToolStripMenuItem
        '
        Me.AffichageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuV1, Me.MenuV2, Me.MenuV3})
        Me.AffichageToolStripMenuItem.Name = "AffichageToolStripMenuItem"
        Me.AffichageToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.AffichageToolStripMenuItem.Text = "Affichage"
        '
        'MenuV1
        '
        Me.MenuV1.Checked = True
        Me.MenuV1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuV1.Name = "MenuV1"
        Me.MenuV1.Size = New System.Drawing.Size(186, 22)
        Me.MenuV1.Text = "Caisse"
        '
        'MenuV2
        '
        Me.MenuV2.Name = "MenuV2"
        Me.MenuV2.Size = New System.Drawing.Size(186, 22)
        Me.MenuV2.Text = "Grouper par Agent"
        '
        'MenuV3
        '
        Me.MenuV3.Name = "MenuV3"
        Me.MenuV3.Size = New System.Drawing.Size(186, 22)
        Me.MenuV3.Text = "Grouper par médecin"
        '
        'CmdPrv
        '
        Me.CmdPrv.BackColor = System.Drawing.Color.Transparent
        Me.CmdPrv.BackgroundImage = CType(resources.GetObject("CmdPrv.BackgroundImage"), System.Drawing.Image)
        Me.CmdPrv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdPrv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdPrv.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CmdPrv.FlatAppearance.BorderSize = 0
        Me.CmdPrv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPrv.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CmdPrv.Location = New System.Drawing.Point(3, 3)
        Me.CmdPrv.Name = "CmdPrv"
        Me.CmdPrv.Size = New System.Drawing.Size(60, 55)
        Me.CmdPrv.TabIndex = 113
        Me.CmdPrv.UseVisualStyleBackColor = False
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "credit-card.png")
        '
        'Prog1
        '
        Me.Prog1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Prog1.Location = New System.Drawing.Point(0, 668)
        Me.Prog1.Name = "Prog1"
        Me.Prog1.Size = New System.Drawing.Size(1283, 14)
        Me.Prog1.TabIndex = 116
        Me.Prog1.Visible = False
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel3.Controls.Add(Me.CMDCfg)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.CmdPrv)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1283, 70)
        Me.Panel3.TabIndex = 117
        '
        'FL1
        '
        Me.FL1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.FL1.Controls.Add(Me.PX1)
        Me.FL1.Controls.Add(Me.PX2)
        Me.FL1.Controls.Add(Me.FL2)
        Me.FL1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FL1.Location = New System.Drawing.Point(0, 70)
        Me.FL1.Name = "FL1"
        Me.FL1.Size = New System.Drawing.Size(1283, 598)
        Me.FL1.TabIndex = 355
        '
        'PX1
        '
        Me.PX1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2019
        Me.PX1.Controls.Add(Me.CmdBon)
        Me.PX1.Controls.Add(Me.CmdJrl)
        Me.PX1.Controls.Add(Me.PanelEx2)
        Me.PX1.Controls.Add(Me.Label2)
        Me.PX1.Controls.Add(Me.Label3)
        Me.PX1.Controls.Add(Me.TxtCaisse1)
        Me.PX1.Controls.Add(Me.Label10)
        Me.PX1.Controls.Add(Me.CmdRef)
        Me.PX1.Controls.Add(Me.PanelEx12)
        Me.PX1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PX1.Location = New System.Drawing.Point(20, 20)
        Me.PX1.Margin = New System.Windows.Forms.Padding(20)
        Me.PX1.Name = "PX1"
        Me.PX1.Padding = New System.Windows.Forms.Padding(10)
        Me.PX1.Size = New System.Drawing.Size(1558, 79)
        Me.PX1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PX1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PX1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PX1.Style.Border = DevComponents.DotNetBar.eBorderType.DashLine
        Me.PX1.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PX1.Style.CornerDiameter = 20
        Me.PX1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PX1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PX1.Style.GradientAngle = 90
        Me.PX1.TabIndex = 81
        '
        'PX2
        '
        Me.PX2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2019
        Me.PX2.Controls.Add(Me.FlexCaisse)
        Me.PX2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PX2.Location = New System.Drawing.Point(20, 119)
        Me.PX2.Margin = New System.Windows.Forms.Padding(20, 0, 20, 20)
        Me.PX2.Name = "PX2"
        Me.PX2.Padding = New System.Windows.Forms.Padding(10)
        Me.PX2.Size = New System.Drawing.Size(1558, 245)
        Me.PX2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PX2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PX2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PX2.Style.Border = DevComponents.DotNetBar.eBorderType.DashLine
        Me.PX2.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PX2.Style.CornerDiameter = 20
        Me.PX2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PX2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PX2.Style.GradientAngle = 90
        Me.PX2.TabIndex = 85
        '
        'FL2
        '
        Me.FL2.Controls.Add(Me.PX3)
        Me.FL2.Controls.Add(Me.PX4)
        Me.FL2.Controls.Add(Me.PX5)
        Me.FL2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FL2.Location = New System.Drawing.Point(0, 384)
        Me.FL2.Margin = New System.Windows.Forms.Padding(0)
        Me.FL2.Name = "FL2"
        Me.FL2.Size = New System.Drawing.Size(1310, 115)
        Me.FL2.TabIndex = 93
        '
        'PX3
        '
        Me.PX3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2019
        Me.PX3.Controls.Add(Me.PassV)
        Me.PX3.Controls.Add(Me.LblInfosTTL)
        Me.PX3.Controls.Add(Me.Label4)
        Me.PX3.Controls.Add(Me.TxtCaisse4)
        Me.PX3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PX3.Location = New System.Drawing.Point(20, 0)
        Me.PX3.Margin = New System.Windows.Forms.Padding(20, 0, 20, 20)
        Me.PX3.Name = "PX3"
        Me.PX3.Padding = New System.Windows.Forms.Padding(20, 0, 20, 20)
        Me.PX3.Size = New System.Drawing.Size(651, 103)
        Me.PX3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PX3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PX3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PX3.Style.Border = DevComponents.DotNetBar.eBorderType.DashLine
        Me.PX3.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PX3.Style.CornerDiameter = 20
        Me.PX3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PX3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PX3.Style.GradientAngle = 90
        Me.PX3.TabIndex = 89
        '
        'PX4
        '
        Me.PX4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2019
        Me.PX4.Controls.Add(Me.LblInfosSoin)
        Me.PX4.Controls.Add(Me.Label6)
        Me.PX4.Controls.Add(Me.TxtCaisse5)
        Me.PX4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PX4.Location = New System.Drawing.Point(691, 0)
        Me.PX4.Margin = New System.Windows.Forms.Padding(0, 0, 20, 20)
        Me.PX4.Name = "PX4"
        Me.PX4.Padding = New System.Windows.Forms.Padding(20, 0, 20, 20)
        Me.PX4.Size = New System.Drawing.Size(415, 103)
        Me.PX4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PX4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PX4.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PX4.Style.Border = DevComponents.DotNetBar.eBorderType.DashLine
        Me.PX4.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PX4.Style.CornerDiameter = 20
        Me.PX4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PX4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PX4.Style.GradientAngle = 90
        Me.PX4.TabIndex = 96
        '
        'LblInfosSoin
        '
        Me.LblInfosSoin.AutoSize = True
        Me.LblInfosSoin.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblInfosSoin.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfosSoin.Location = New System.Drawing.Point(26, 72)
        Me.LblInfosSoin.Name = "LblInfosSoin"
        Me.LblInfosSoin.Size = New System.Drawing.Size(19, 21)
        Me.LblInfosSoin.TabIndex = 351
        Me.LblInfosSoin.Text = "0"
        '
        'PX5
        '
        Me.PX5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2019
        Me.PX5.Controls.Add(Me.LblInfosAAnom)
        Me.PX5.Controls.Add(Me.Label5)
        Me.PX5.Controls.Add(Me.TxtCaisse6)
        Me.PX5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PX5.Location = New System.Drawing.Point(1126, 0)
        Me.PX5.Margin = New System.Windows.Forms.Padding(0, 0, 20, 20)
        Me.PX5.Name = "PX5"
        Me.PX5.Padding = New System.Windows.Forms.Padding(20, 0, 20, 20)
        Me.PX5.Size = New System.Drawing.Size(415, 103)
        Me.PX5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PX5.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PX5.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PX5.Style.Border = DevComponents.DotNetBar.eBorderType.DashLine
        Me.PX5.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PX5.Style.CornerDiameter = 20
        Me.PX5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PX5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PX5.Style.GradientAngle = 90
        Me.PX5.TabIndex = 103
        '
        'LblInfosAAnom
        '
        Me.LblInfosAAnom.AutoSize = True
        Me.LblInfosAAnom.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LblInfosAAnom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfosAAnom.Location = New System.Drawing.Point(26, 72)
        Me.LblInfosAAnom.Name = "LblInfosAAnom"
        Me.LblInfosAAnom.Size = New System.Drawing.Size(19, 21)
        Me.LblInfosAAnom.TabIndex = 351
        Me.LblInfosAAnom.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(23, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 30)
        Me.Label5.TabIndex = 340
        Me.Label5.Text = "Annomalies"
        '
        'TxtCaisse6
        '
        Me.TxtCaisse6.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCaisse6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtCaisse6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TxtCaisse6.Location = New System.Drawing.Point(23, 37)
        Me.TxtCaisse6.Name = "TxtCaisse6"
        Me.TxtCaisse6.Size = New System.Drawing.Size(184, 35)
        Me.TxtCaisse6.TabIndex = 341
        Me.TxtCaisse6.Text = "0"
        Me.TxtCaisse6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmCaisse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1283, 682)
        Me.Controls.Add(Me.FL1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Prog1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmCaisse"
        Me.Text = "Caisse"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.FlexCaisse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuCaisse.ResumeLayout(False)
        Me.MenuJournal.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx12.ResumeLayout(False)
        CType(Me.PassV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCaisse1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuCFG.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.FL1.ResumeLayout(False)
        Me.PX1.ResumeLayout(False)
        Me.PX1.PerformLayout()
        Me.PX2.ResumeLayout(False)
        Me.FL2.ResumeLayout(False)
        Me.PX3.ResumeLayout(False)
        Me.PX3.PerformLayout()
        Me.PX4.ResumeLayout(False)
        Me.PX4.PerformLayout()
        Me.PX5.ResumeLayout(False)
        Me.PX5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
