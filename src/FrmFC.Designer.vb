Partial Class FrmFC
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFC))
        Me.TabFC = New System.Windows.Forms.TabControl()
        Me.TAB2 = New System.Windows.Forms.TabPage()
        Me.PNDB6 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PNDB5 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.LblMed = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.PNDB4 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.LblPharm = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PNDB3 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.LblFC = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.PNDB2 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.LblRDV = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.PNDB1 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.LblPat = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TAB0 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.FlexCaisse = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.CmdCsFilter = New System.Windows.Forms.Button()
        Me.CmdCsExport = New System.Windows.Forms.Button()
        Me.CmdCsFind = New System.Windows.Forms.Button()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.InfosC4 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.InfosC2 = New System.Windows.Forms.Label()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.InfosC3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.InfosC5 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.InfosC0 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TxtCaisse1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PanelEx23 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.InfosC1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCaisse3 = New System.Windows.Forms.DateTimePicker()
        Me.TxtCaisse0 = New System.Windows.Forms.DateTimePicker()
        Me.TxtCaisse2 = New System.Windows.Forms.ComboBox()
        Me.TAB3 = New System.Windows.Forms.TabPage()
        Me.TabFact = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.FlexFact0 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblFact5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblFact4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblFact3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblFact2 = New System.Windows.Forms.Label()
        Me.lblFact1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.FlexHistoGLB = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.CmdFactPrint1 = New System.Windows.Forms.Button()
        Me.CmdFactSave1 = New System.Windows.Forms.Button()
        Me.CmdFactNew = New System.Windows.Forms.Button()
        Me.CmdOpenPat = New System.Windows.Forms.PictureBox()
        Me.TxtFact3 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.TxtFact2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtInfoPat5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtInfoPat4 = New System.Windows.Forms.Label()
        Me.TxtInfoPat1 = New System.Windows.Forms.Label()
        Me.TxtInfoPat3 = New System.Windows.Forms.Label()
        Me.TxtFact1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtFact0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FlexFactH = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtFactH1 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.CmdOpenPatH = New System.Windows.Forms.PictureBox()
        Me.TxtFactH0 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblInfoPatH = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CmdFactHPrint = New System.Windows.Forms.Button()
        Me.TxtFactH3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtFactH2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.InfoFactH2 = New System.Windows.Forms.Label()
        Me.InfoFactH1 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CmdFactHFind = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TAB4 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.FlexCharge = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.PanelEx17 = New DevComponents.DotNetBar.PanelEx()
        Me.PicDocCharge = New System.Windows.Forms.PictureBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtCH6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.CmdChargeDel = New System.Windows.Forms.Button()
        Me.CmdChargeSave = New System.Windows.Forms.Button()
        Me.CmdChargeNew = New System.Windows.Forms.Button()
        Me.PanelEx10 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCH5 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCH3 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtCH4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtCH0 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCH1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx12 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCH2 = New System.Windows.Forms.ComboBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.PanelEx13 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TxtCHH5 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.CmdHistoExport = New System.Windows.Forms.Button()
        Me.CmdChrHistoFind = New System.Windows.Forms.Button()
        Me.PanelEx11 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCHH4 = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtCHH1 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.PanelEx8 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCHH3 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtCHH0 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelEx9 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCHH2 = New System.Windows.Forms.ComboBox()
        Me.TAB5 = New System.Windows.Forms.TabPage()
        Me.PanelEx22 = New DevComponents.DotNetBar.PanelEx()
        Me.DateTimeInput7 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.DateTimeInput8 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TAB1 = New System.Windows.Forms.TabPage()
        Me.StatGYears = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.PanelEx24 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.FlexStatGen = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.FlexSoinsStat = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.FlexMedStat = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlexPatAdr = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.FlexPatGrp = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlexPatHF = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.FlexPatAge = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Pan1 = New System.Windows.Forms.Panel()
        Me.TxtPat0 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Pan2 = New System.Windows.Forms.Panel()
        Me.TxtPat1 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Pan3 = New System.Windows.Forms.Panel()
        Me.TxtPat2 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.CmdExportTel = New System.Windows.Forms.Button()
        Me.CmdExportPat = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.PanelEx20 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx16 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexSM = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.PanelEx19 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx15 = New DevComponents.DotNetBar.PanelEx()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.PanelEx14 = New DevComponents.DotNetBar.PanelEx()
        Me.Flayot2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PNL2 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtSM11 = New System.Windows.Forms.Label()
        Me.TxtSM1 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.PNL3 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtSM22 = New System.Windows.Forms.Label()
        Me.TxtSM2 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.PNL4 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtSM33 = New System.Windows.Forms.Label()
        Me.TxtSM3 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.PNL5 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtSM44 = New System.Windows.Forms.Label()
        Me.TxtSM4 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.PNL6 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtSM55 = New System.Windows.Forms.Label()
        Me.TxtSM5 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.PNL1 = New DevComponents.DotNetBar.PanelEx()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.SMListMed = New System.Windows.Forms.Label()
        Me.SMSearch = New DevComponents.DotNetBar.PanelEx()
        Me.SMSearchAll = New DevComponents.DotNetBar.PanelEx()
        Me.SMDt2 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.SMDt1 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.CmdStat = New System.Windows.Forms.Button()
        Me.CmdDist = New System.Windows.Forms.Button()
        Me.CmdAchat = New System.Windows.Forms.Button()
        Me.CmdFact = New System.Windows.Forms.Button()
        Me.CmdCaisse = New System.Windows.Forms.Button()
        Me.CmdGlobal = New System.Windows.Forms.Button()
        Me.SC1 = New System.Windows.Forms.SplitContainer()
        Me.CmdMed = New System.Windows.Forms.Button()
        Me.CmdPat = New System.Windows.Forms.Button()
        Me.MenuCS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuDevisDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCSS1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCSS2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCSS3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TousLesVersementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCSV1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCSV2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCSV3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDocCharge = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuDocChargeOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDocChargeDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDocChargeImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDocChargeBrowse = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDocChargeScan = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabFC.SuspendLayout()
        Me.TAB2.SuspendLayout()
        Me.PNDB6.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.PNDB5.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.PNDB4.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.PNDB3.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.PNDB2.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.PNDB1.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.TAB0.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.FlexCaisse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.PanelEx6.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        Me.PanelEx23.SuspendLayout()
        Me.TAB3.SuspendLayout()
        Me.TabFact.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.FlexFact0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.FlexHistoGLB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel28.SuspendLayout()
        CType(Me.CmdOpenPat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFact3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.FlexFactH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        CType(Me.TxtFactH1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdOpenPatH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFactH0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TAB4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.FlexCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.PanelEx17.SuspendLayout()
        CType(Me.PicDocCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel24.SuspendLayout()
        Me.PanelEx10.SuspendLayout()
        Me.PanelEx7.SuspendLayout()
        CType(Me.TxtCH0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx12.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.PanelEx13.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.PanelEx11.SuspendLayout()
        CType(Me.TxtCHH1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx8.SuspendLayout()
        CType(Me.TxtCHH0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx9.SuspendLayout()
        Me.TAB5.SuspendLayout()
        Me.PanelEx22.SuspendLayout()
        CType(Me.DateTimeInput7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateTimeInput8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TAB1.SuspendLayout()
        Me.PanelEx24.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.FlexStatGen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.FlexSoinsStat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlexMedStat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        CType(Me.FlexPatAdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlexPatGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.FlexPatHF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlexPatAge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Pan1.SuspendLayout()
        Me.Pan2.SuspendLayout()
        Me.Pan3.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.PanelEx20.SuspendLayout()
        Me.PanelEx16.SuspendLayout()
        CType(Me.FlexSM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel34.SuspendLayout()
        Me.PanelEx19.SuspendLayout()
        Me.Flayot2.SuspendLayout()
        Me.PNL2.SuspendLayout()
        Me.PNL3.SuspendLayout()
        Me.PNL4.SuspendLayout()
        Me.PNL5.SuspendLayout()
        Me.PNL6.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.PNL1.SuspendLayout()
        CType(Me.SMDt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SMDt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SC1.Panel1.SuspendLayout()
        Me.SC1.Panel2.SuspendLayout()
        Me.SC1.SuspendLayout()
        Me.MenuCS.SuspendLayout()
        Me.MenuDocCharge.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabFC
        '
        Me.TabFC.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabFC.Controls.Add(Me.TAB2)
        Me.TabFC.Controls.Add(Me.TAB0)
        Me.TabFC.Controls.Add(Me.TAB3)
        Me.TabFC.Controls.Add(Me.TAB4)
        Me.TabFC.Controls.Add(Me.TAB5)
        Me.TabFC.Controls.Add(Me.TAB1)
        Me.TabFC.Controls.Add(Me.TabPage6)
        Me.TabFC.Controls.Add(Me.TabPage7)
        Me.TabFC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFC.ItemSize = New System.Drawing.Size(10, 20)
        Me.TabFC.Location = New System.Drawing.Point(0, 0)
        Me.TabFC.Multiline = True
        Me.TabFC.Name = "TabFC"
        Me.TabFC.SelectedIndex = 0
        Me.TabFC.Size = New System.Drawing.Size(1162, 790)
        Me.TabFC.TabIndex = 119
        '
        'TAB2
        '
        Me.TAB2.BackColor = System.Drawing.Color.White
        Me.TAB2.Controls.Add(Me.PNDB6)
        Me.TAB2.Controls.Add(Me.PNDB5)
        Me.TAB2.Controls.Add(Me.PNDB4)
        Me.TAB2.Controls.Add(Me.PNDB3)
        Me.TAB2.Controls.Add(Me.PNDB2)
        Me.TAB2.Controls.Add(Me.PNDB1)
        Me.TAB2.Location = New System.Drawing.Point(4, 24)
        Me.TAB2.Name = "TAB2"
        Me.TAB2.Padding = New System.Windows.Forms.Padding(10)
        Me.TAB2.Size = New System.Drawing.Size(1154, 762)
        Me.TAB2.TabIndex = 8
        '
        'PNDB6
        '
        Me.PNDB6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PNDB6.Controls.Add(Me.Panel22)
        Me.PNDB6.Controls.Add(Me.Panel17)
        Me.PNDB6.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNDB6.Location = New System.Drawing.Point(592, 244)
        Me.PNDB6.Margin = New System.Windows.Forms.Padding(300)
        Me.PNDB6.Name = "PNDB6"
        Me.PNDB6.Size = New System.Drawing.Size(249, 138)
        Me.PNDB6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNDB6.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNDB6.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNDB6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNDB6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PNDB6.Style.CornerDiameter = 20
        Me.PNDB6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNDB6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuItemText
        Me.PNDB6.Style.GradientAngle = 180
        Me.PNDB6.TabIndex = 409
        Me.PNDB6.Text = " "
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.Label50)
        Me.Panel22.Controls.Add(Me.Label49)
        Me.Panel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel22.Location = New System.Drawing.Point(46, 0)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel22.Size = New System.Drawing.Size(203, 138)
        Me.Panel22.TabIndex = 240
        '
        'Label50
        '
        Me.Label50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(5, 36)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(193, 97)
        Me.Label50.TabIndex = 237
        '
        'Label49
        '
        Me.Label49.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label49.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label49.Location = New System.Drawing.Point(5, 5)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(193, 31)
        Me.Label49.TabIndex = 236
        Me.Label49.Text = "Alertes"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel17.BackgroundImage = CType(resources.GetObject("Panel17.BackgroundImage"), System.Drawing.Image)
        Me.Panel17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel17.Location = New System.Drawing.Point(0, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(46, 138)
        Me.Panel17.TabIndex = 238
        '
        'PNDB5
        '
        Me.PNDB5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PNDB5.Controls.Add(Me.Panel21)
        Me.PNDB5.Controls.Add(Me.Panel18)
        Me.PNDB5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNDB5.Location = New System.Drawing.Point(292, 244)
        Me.PNDB5.Margin = New System.Windows.Forms.Padding(300)
        Me.PNDB5.Name = "PNDB5"
        Me.PNDB5.Size = New System.Drawing.Size(249, 138)
        Me.PNDB5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNDB5.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNDB5.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNDB5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNDB5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PNDB5.Style.CornerDiameter = 20
        Me.PNDB5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNDB5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuItemText
        Me.PNDB5.Style.GradientAngle = 180
        Me.PNDB5.TabIndex = 408
        Me.PNDB5.Text = " "
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.LblMed)
        Me.Panel21.Controls.Add(Me.Label51)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel21.Location = New System.Drawing.Point(46, 0)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel21.Size = New System.Drawing.Size(203, 138)
        Me.Panel21.TabIndex = 240
        '
        'LblMed
        '
        Me.LblMed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMed.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.LblMed.ForeColor = System.Drawing.Color.Black
        Me.LblMed.Location = New System.Drawing.Point(5, 36)
        Me.LblMed.Name = "LblMed"
        Me.LblMed.Size = New System.Drawing.Size(193, 97)
        Me.LblMed.TabIndex = 237
        '
        'Label51
        '
        Me.Label51.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label51.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label51.Location = New System.Drawing.Point(5, 5)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(193, 31)
        Me.Label51.TabIndex = 236
        Me.Label51.Text = "Médecins "
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel18.BackgroundImage = CType(resources.GetObject("Panel18.BackgroundImage"), System.Drawing.Image)
        Me.Panel18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel18.Location = New System.Drawing.Point(0, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(46, 138)
        Me.Panel18.TabIndex = 238
        '
        'PNDB4
        '
        Me.PNDB4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PNDB4.Controls.Add(Me.Panel20)
        Me.PNDB4.Controls.Add(Me.Panel14)
        Me.PNDB4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNDB4.Location = New System.Drawing.Point(21, 244)
        Me.PNDB4.Margin = New System.Windows.Forms.Padding(300)
        Me.PNDB4.Name = "PNDB4"
        Me.PNDB4.Size = New System.Drawing.Size(249, 138)
        Me.PNDB4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNDB4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNDB4.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNDB4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNDB4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PNDB4.Style.CornerDiameter = 20
        Me.PNDB4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNDB4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuItemText
        Me.PNDB4.Style.GradientAngle = 180
        Me.PNDB4.TabIndex = 395
        Me.PNDB4.Text = " "
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.LblPharm)
        Me.Panel20.Controls.Add(Me.Label43)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel20.Location = New System.Drawing.Point(46, 0)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel20.Size = New System.Drawing.Size(203, 138)
        Me.Panel20.TabIndex = 240
        '
        'LblPharm
        '
        Me.LblPharm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPharm.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.LblPharm.ForeColor = System.Drawing.Color.Black
        Me.LblPharm.Location = New System.Drawing.Point(5, 36)
        Me.LblPharm.Name = "LblPharm"
        Me.LblPharm.Size = New System.Drawing.Size(193, 97)
        Me.LblPharm.TabIndex = 237
        '
        'Label43
        '
        Me.Label43.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label43.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label43.Location = New System.Drawing.Point(5, 5)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(193, 31)
        Me.Label43.TabIndex = 236
        Me.Label43.Text = "Pharmacie"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel14.BackgroundImage = CType(resources.GetObject("Panel14.BackgroundImage"), System.Drawing.Image)
        Me.Panel14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(46, 138)
        Me.Panel14.TabIndex = 238
        '
        'PNDB3
        '
        Me.PNDB3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PNDB3.Controls.Add(Me.Panel19)
        Me.PNDB3.Controls.Add(Me.Panel13)
        Me.PNDB3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNDB3.Location = New System.Drawing.Point(595, 30)
        Me.PNDB3.Margin = New System.Windows.Forms.Padding(300)
        Me.PNDB3.Name = "PNDB3"
        Me.PNDB3.Size = New System.Drawing.Size(249, 138)
        Me.PNDB3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNDB3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNDB3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNDB3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNDB3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PNDB3.Style.CornerDiameter = 20
        Me.PNDB3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNDB3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuItemText
        Me.PNDB3.Style.GradientAngle = 180
        Me.PNDB3.TabIndex = 391
        Me.PNDB3.Text = " "
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.LblFC)
        Me.Panel19.Controls.Add(Me.Label41)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel19.Location = New System.Drawing.Point(46, 0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel19.Size = New System.Drawing.Size(203, 138)
        Me.Panel19.TabIndex = 240
        '
        'LblFC
        '
        Me.LblFC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFC.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.LblFC.ForeColor = System.Drawing.Color.Black
        Me.LblFC.Location = New System.Drawing.Point(5, 36)
        Me.LblFC.Name = "LblFC"
        Me.LblFC.Size = New System.Drawing.Size(193, 97)
        Me.LblFC.TabIndex = 237
        '
        'Label41
        '
        Me.Label41.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label41.Location = New System.Drawing.Point(5, 5)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(193, 31)
        Me.Label41.TabIndex = 236
        Me.Label41.Text = "Finances"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel13.BackgroundImage = CType(resources.GetObject("Panel13.BackgroundImage"), System.Drawing.Image)
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(46, 138)
        Me.Panel13.TabIndex = 238
        '
        'PNDB2
        '
        Me.PNDB2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PNDB2.Controls.Add(Me.Panel16)
        Me.PNDB2.Controls.Add(Me.Panel12)
        Me.PNDB2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNDB2.Location = New System.Drawing.Point(300, 30)
        Me.PNDB2.Margin = New System.Windows.Forms.Padding(300)
        Me.PNDB2.Name = "PNDB2"
        Me.PNDB2.Size = New System.Drawing.Size(249, 138)
        Me.PNDB2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNDB2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNDB2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNDB2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNDB2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PNDB2.Style.CornerDiameter = 20
        Me.PNDB2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNDB2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuItemText
        Me.PNDB2.Style.GradientAngle = 180
        Me.PNDB2.TabIndex = 387
        Me.PNDB2.Text = " "
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.LblRDV)
        Me.Panel16.Controls.Add(Me.Label39)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(46, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel16.Size = New System.Drawing.Size(203, 138)
        Me.Panel16.TabIndex = 239
        '
        'LblRDV
        '
        Me.LblRDV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblRDV.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.LblRDV.ForeColor = System.Drawing.Color.Black
        Me.LblRDV.Location = New System.Drawing.Point(5, 36)
        Me.LblRDV.Name = "LblRDV"
        Me.LblRDV.Size = New System.Drawing.Size(193, 97)
        Me.LblRDV.TabIndex = 237
        Me.LblRDV.Text = resources.GetString("LblRDV.Text")
        '
        'Label39
        '
        Me.Label39.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label39.Location = New System.Drawing.Point(5, 5)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(193, 31)
        Me.Label39.TabIndex = 236
        Me.Label39.Text = "Rendez-vous"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel12.BackgroundImage = CType(resources.GetObject("Panel12.BackgroundImage"), System.Drawing.Image)
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(46, 138)
        Me.Panel12.TabIndex = 238
        '
        'PNDB1
        '
        Me.PNDB1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PNDB1.Controls.Add(Me.Panel15)
        Me.PNDB1.Controls.Add(Me.Panel11)
        Me.PNDB1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNDB1.Location = New System.Drawing.Point(30, 30)
        Me.PNDB1.Margin = New System.Windows.Forms.Padding(300)
        Me.PNDB1.Name = "PNDB1"
        Me.PNDB1.Size = New System.Drawing.Size(249, 138)
        Me.PNDB1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNDB1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNDB1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNDB1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNDB1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PNDB1.Style.CornerDiameter = 20
        Me.PNDB1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNDB1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuItemText
        Me.PNDB1.Style.GradientAngle = 180
        Me.PNDB1.TabIndex = 383
        Me.PNDB1.Text = " "
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.LblPat)
        Me.Panel15.Controls.Add(Me.Label37)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(46, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel15.Size = New System.Drawing.Size(203, 138)
        Me.Panel15.TabIndex = 239
        '
        'LblPat
        '
        Me.LblPat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPat.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPat.ForeColor = System.Drawing.Color.Black
        Me.LblPat.Location = New System.Drawing.Point(5, 36)
        Me.LblPat.Name = "LblPat"
        Me.LblPat.Size = New System.Drawing.Size(193, 97)
        Me.LblPat.TabIndex = 237
        '
        'Label37
        '
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label37.Location = New System.Drawing.Point(5, 5)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(193, 31)
        Me.Label37.TabIndex = 236
        Me.Label37.Text = "Patients"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel11.BackgroundImage = CType(resources.GetObject("Panel11.BackgroundImage"), System.Drawing.Image)
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(46, 138)
        Me.Panel11.TabIndex = 238
        '
        'TAB0
        '
        Me.TAB0.BackColor = System.Drawing.Color.White
        Me.TAB0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TAB0.Controls.Add(Me.Panel2)
        Me.TAB0.Controls.Add(Me.Panel1)
        Me.TAB0.Location = New System.Drawing.Point(4, 24)
        Me.TAB0.Name = "TAB0"
        Me.TAB0.Padding = New System.Windows.Forms.Padding(10)
        Me.TAB0.Size = New System.Drawing.Size(1154, 762)
        Me.TAB0.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.FlexCaisse)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(10, 310)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1134, 442)
        Me.Panel2.TabIndex = 252
        '
        'FlexCaisse
        '
        Me.FlexCaisse.AllowBigSelection = False
        Me.FlexCaisse.AllowSelection = False
        Me.FlexCaisse.BackColor = System.Drawing.Color.White
        Me.FlexCaisse.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexCaisse.BackColorBkg = System.Drawing.Color.White
        Me.FlexCaisse.BackColorFixed = System.Drawing.Color.White
        Me.FlexCaisse.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.FlexCaisse.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexCaisse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexCaisse.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexCaisse.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexCaisse.FixedCols = 0
        Me.FlexCaisse.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexCaisse.GridColor = System.Drawing.Color.White
        Me.FlexCaisse.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexCaisse.Location = New System.Drawing.Point(0, 0)
        Me.FlexCaisse.Name = "FlexCaisse"
        Me.FlexCaisse.NodeClosedPicture = Nothing
        Me.FlexCaisse.NodeOpenPicture = Nothing
        Me.FlexCaisse.OutlineCol = -1
        Me.FlexCaisse.Size = New System.Drawing.Size(1134, 442)
        Me.FlexCaisse.StyleInfo = resources.GetString("FlexCaisse.StyleInfo")
        Me.FlexCaisse.TabIndex = 118
        Me.FlexCaisse.TreeColor = System.Drawing.Color.DarkGray
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel23)
        Me.Panel1.Controls.Add(Me.PanelEx6)
        Me.Panel1.Controls.Add(Me.PanelEx4)
        Me.Panel1.Controls.Add(Me.PanelEx3)
        Me.Panel1.Controls.Add(Me.PanelEx5)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.TxtCaisse1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.PanelEx23)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TxtCaisse3)
        Me.Panel1.Controls.Add(Me.TxtCaisse0)
        Me.Panel1.Controls.Add(Me.TxtCaisse2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(10, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1134, 300)
        Me.Panel1.TabIndex = 251
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel23.Controls.Add(Me.CmdCsFilter)
        Me.Panel23.Controls.Add(Me.CmdCsExport)
        Me.Panel23.Controls.Add(Me.CmdCsFind)
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel23.Location = New System.Drawing.Point(0, 0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(1134, 46)
        Me.Panel23.TabIndex = 402
        '
        'CmdCsFilter
        '
        Me.CmdCsFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdCsFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCsFilter.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdCsFilter.FlatAppearance.BorderSize = 0
        Me.CmdCsFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCsFilter.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCsFilter.ForeColor = System.Drawing.Color.White
        Me.CmdCsFilter.Location = New System.Drawing.Point(242, 0)
        Me.CmdCsFilter.Name = "CmdCsFilter"
        Me.CmdCsFilter.Size = New System.Drawing.Size(121, 46)
        Me.CmdCsFilter.TabIndex = 290
        Me.CmdCsFilter.Text = "Filttrer"
        Me.CmdCsFilter.UseVisualStyleBackColor = False
        '
        'CmdCsExport
        '
        Me.CmdCsExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdCsExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCsExport.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdCsExport.FlatAppearance.BorderSize = 0
        Me.CmdCsExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCsExport.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCsExport.ForeColor = System.Drawing.Color.White
        Me.CmdCsExport.Location = New System.Drawing.Point(121, 0)
        Me.CmdCsExport.Name = "CmdCsExport"
        Me.CmdCsExport.Size = New System.Drawing.Size(121, 46)
        Me.CmdCsExport.TabIndex = 280
        Me.CmdCsExport.Text = "Exporter"
        Me.CmdCsExport.UseVisualStyleBackColor = False
        '
        'CmdCsFind
        '
        Me.CmdCsFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdCsFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCsFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdCsFind.FlatAppearance.BorderSize = 0
        Me.CmdCsFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCsFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCsFind.ForeColor = System.Drawing.Color.White
        Me.CmdCsFind.Location = New System.Drawing.Point(0, 0)
        Me.CmdCsFind.Name = "CmdCsFind"
        Me.CmdCsFind.Size = New System.Drawing.Size(121, 46)
        Me.CmdCsFind.TabIndex = 270
        Me.CmdCsFind.Text = "Rechercher"
        Me.CmdCsFind.UseVisualStyleBackColor = False
        '
        'PanelEx6
        '
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx6.Controls.Add(Me.InfosC4)
        Me.PanelEx6.Controls.Add(Me.Panel7)
        Me.PanelEx6.Controls.Add(Me.Label23)
        Me.PanelEx6.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx6.Location = New System.Drawing.Point(682, 181)
        Me.PanelEx6.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(244, 80)
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx6.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx6.Style.CornerDiameter = 20
        Me.PanelEx6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuItemText
        Me.PanelEx6.Style.GradientAngle = 180
        Me.PanelEx6.TabIndex = 386
        Me.PanelEx6.Text = " "
        '
        'InfosC4
        '
        Me.InfosC4.AutoSize = True
        Me.InfosC4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC4.ForeColor = System.Drawing.Color.Black
        Me.InfosC4.Location = New System.Drawing.Point(55, 41)
        Me.InfosC4.Name = "InfosC4"
        Me.InfosC4.Size = New System.Drawing.Size(19, 21)
        Me.InfosC4.TabIndex = 239
        Me.InfosC4.Text = "0"
        Me.InfosC4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Gold
        Me.Panel7.BackgroundImage = CType(resources.GetObject("Panel7.BackgroundImage"), System.Drawing.Image)
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(46, 80)
        Me.Panel7.TabIndex = 238
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gold
        Me.Label23.Location = New System.Drawing.Point(52, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(141, 21)
        Me.Label23.TabIndex = 236
        Me.Label23.Text = "Part des médecin"
        '
        'PanelEx4
        '
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx4.Controls.Add(Me.Panel3)
        Me.PanelEx4.Controls.Add(Me.Label21)
        Me.PanelEx4.Controls.Add(Me.InfosC2)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Location = New System.Drawing.Point(934, 86)
        Me.PanelEx4.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(244, 80)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx4.Style.CornerDiameter = 20
        Me.PanelEx4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuItemText
        Me.PanelEx4.Style.GradientAngle = 180
        Me.PanelEx4.TabIndex = 381
        Me.PanelEx4.Text = " "
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(46, 80)
        Me.Panel3.TabIndex = 238
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.Label21.Location = New System.Drawing.Point(52, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(91, 21)
        Me.Label21.TabIndex = 236
        Me.Label21.Text = "Anomalies"
        '
        'InfosC2
        '
        Me.InfosC2.AutoSize = True
        Me.InfosC2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC2.ForeColor = System.Drawing.Color.Black
        Me.InfosC2.Location = New System.Drawing.Point(52, 45)
        Me.InfosC2.Name = "InfosC2"
        Me.InfosC2.Size = New System.Drawing.Size(19, 21)
        Me.InfosC2.TabIndex = 238
        Me.InfosC2.Text = "0"
        Me.InfosC2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelEx3
        '
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx3.Controls.Add(Me.InfosC3)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
