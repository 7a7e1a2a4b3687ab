Partial Class FrmPharm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPharm))
        Me.InfoList = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerCMD = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CmdOpenInv = New System.Windows.Forms.Button()
        Me.CmdOpenHist = New System.Windows.Forms.Button()
        Me.CmdOpenStat = New System.Windows.Forms.Button()
        Me.CmdOpenGlobal = New System.Windows.Forms.Button()
        Me.CmdOpenJournal = New System.Windows.Forms.Button()
        Me.CmdOpenArt = New System.Windows.Forms.Button()
        Me.CmdOpenDist = New System.Windows.Forms.Button()
        Me.CmdOpenFour = New System.Windows.Forms.Button()
        Me.CmdOpenAchat = New System.Windows.Forms.Button()
        Me.TabStock = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New DevComponents.DotNetBar.PanelEx()
        Me.PnMain = New System.Windows.Forms.Panel()
        Me.PL3 = New DevComponents.DotNetBar.PanelEx()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TxtAlertStockR = New System.Windows.Forms.Label()
        Me.TxtAlertStockL = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PL4 = New DevComponents.DotNetBar.PanelEx()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PL2 = New DevComponents.DotNetBar.PanelEx()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PL1 = New DevComponents.DotNetBar.PanelEx()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TxtValeurStock = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PanelEx9 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexArt = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx8 = New DevComponents.DotNetBar.PanelEx()
        Me.LblNArt = New System.Windows.Forms.Label()
        Me.CmdUpdStock = New System.Windows.Forms.Button()
        Me.TxtSearchArt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.TabArt = New System.Windows.Forms.TabControl()
        Me.Tab0 = New System.Windows.Forms.TabPage()
        Me.CmdReINV = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ArtCmdSave = New System.Windows.Forms.Button()
        Me.ArtCmdDel = New System.Windows.Forms.Button()
        Me.TxtArt12 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ArtCmdNew = New System.Windows.Forms.Button()
        Me.PicArt1 = New System.Windows.Forms.GroupBox()
        Me.PicArt = New System.Windows.Forms.PictureBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtArt11 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtArt2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtArt10 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtArt7 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtArt9 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtArt8 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtArt0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.NumArt = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PanelEx27 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtArt5 = New System.Windows.Forms.ComboBox()
        Me.TxtArt1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtArt3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtArt4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.FlexArtS = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.FlexFourn = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx13 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtSearchFourn = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx10 = New DevComponents.DotNetBar.PanelEx()
        Me.FournCmdDel = New System.Windows.Forms.Button()
        Me.NumFourn = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Pic6 = New System.Windows.Forms.PictureBox()
        Me.Pic5 = New System.Windows.Forms.PictureBox()
        Me.Pic4 = New System.Windows.Forms.PictureBox()
        Me.Pic3 = New System.Windows.Forms.PictureBox()
        Me.TxtFourn5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtFourn8 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtFourn7 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtFourn6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtFourn2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtFourn4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PanelEx12 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtFourn1 = New System.Windows.Forms.ComboBox()
        Me.TxtFourn3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.FournCmdNew = New System.Windows.Forms.Button()
        Me.FournCmdSave = New System.Windows.Forms.Button()
        Me.TxtFourn0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.PanelEx15 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexAchat = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx14 = New DevComponents.DotNetBar.PanelEx()
        Me.AchatCmdPrint = New System.Windows.Forms.Button()
        Me.AchatCmdOpen = New System.Windows.Forms.Button()
        Me.pic2 = New System.Windows.Forms.PictureBox()
        Me.AchatCmdDel = New System.Windows.Forms.Button()
        Me.pic1 = New System.Windows.Forms.PictureBox()
        Me.pic0 = New System.Windows.Forms.PictureBox()
        Me.TxtAchat2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtAchat5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtAchat4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtAchat6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.PanelEx16 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtAchat1 = New System.Windows.Forms.ComboBox()
        Me.AchatCmdNew = New System.Windows.Forms.Button()
        Me.AchatCmdSave = New System.Windows.Forms.Button()
        Me.TxtAchat3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.NBttlAchat = New System.Windows.Forms.Label()
        Me.NBAchat = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.NumAchat = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtAchat0 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexDist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx11 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtDist4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TxtDist3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.DistCmdOpen = New System.Windows.Forms.Button()
        Me.TxtDist233 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtDist2 = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtDist0 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.TxtDist1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DistCmdDel = New System.Windows.Forms.Button()
        Me.DistCmdPrint = New System.Windows.Forms.Button()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.DistCmdNew = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.PanelEx18 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexHist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx17 = New DevComponents.DotNetBar.PanelEx()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtHist1 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TxtHist0 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.HistoCmdPrint = New System.Windows.Forms.Button()
        Me.HistoCmdExport = New System.Windows.Forms.Button()
        Me.HistoCmdSearch = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.PanelEx23 = New DevComponents.DotNetBar.PanelEx()
        Me.HistoFourn = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.PanelEx19 = New DevComponents.DotNetBar.PanelEx()
        Me.HistoArt = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.HistoDt2 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.HistoDt1 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.HistoBenif = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.PanelEx21 = New DevComponents.DotNetBar.PanelEx()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.JrFlexAchat = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.JrFlexDist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.PanelEx20 = New DevComponents.DotNetBar.PanelEx()
        Me.JrlCmdPrint = New System.Windows.Forms.Button()
        Me.JrlCmdExport = New System.Windows.Forms.Button()
        Me.JrlCmdFind = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBoxX23 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBoxX24 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TxtJrl1 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TxtJrl0 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.PanelEx24 = New DevComponents.DotNetBar.PanelEx()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.C1FlexGridClassic8 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ChartControl1 = New DevComponents.DotNetBar.Charts.ChartControl()
        Me.C1FlexGridClassic9 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ChartControl2 = New DevComponents.DotNetBar.Charts.ChartControl()
        Me.PanelEx22 = New DevComponents.DotNetBar.PanelEx()
        Me.DateTimeInput7 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.DateTimeInput8 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.PanelEx26 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexInv = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx25 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx()
        Me.ListFamInv = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.CmdInvVal = New System.Windows.Forms.Button()
        Me.CmdInvExp = New System.Windows.Forms.Button()
        Me.CmdInvPrt = New System.Windows.Forms.Button()
        Me.CmdInvN = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.MenuPicsAchatDell = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAchatDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDistDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuArt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuArtMod = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuArtDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuArtHist = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuArtPic = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuArPictBig = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuArtPicMod = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuArtPicDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFourn = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuFournMod = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFournDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFournHist = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuPicsAchat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MunuPicsAchatShow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAchat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuAchatDell = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDist = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuDistDell = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdOpenInvt = New System.Windows.Forms.Button()
        Me.MenuJrlPrint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuJrlPrintAchat = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuJrlPrintDist = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2.SuspendLayout()
        Me.TabStock.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PnMain.SuspendLayout()
        Me.PL3.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PL4.SuspendLayout()
        Me.PL2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PL1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.PanelEx9.SuspendLayout()
        CType(Me.FlexArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx8.SuspendLayout()
        Me.PanelEx6.SuspendLayout()
        Me.TabArt.SuspendLayout()
        Me.Tab0.SuspendLayout()
        CType(Me.CmdReINV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicArt1.SuspendLayout()
        CType(Me.PicArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        Me.PanelEx27.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        CType(Me.FlexArtS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.FlexFourn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx13.SuspendLayout()
        Me.PanelEx10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Pic6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx12.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.PanelEx15.SuspendLayout()
        CType(Me.FlexAchat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx14.SuspendLayout()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx16.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TxtAchat0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.FlexDist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx11.SuspendLayout()
        Me.TxtDist233.SuspendLayout()
        CType(Me.TxtDist0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.PanelEx18.SuspendLayout()
        CType(Me.FlexHist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        Me.PanelEx17.SuspendLayout()
        Me.PanelEx23.SuspendLayout()
        Me.PanelEx19.SuspendLayout()
        CType(Me.HistoDt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoDt1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.PanelEx21.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.JrFlexAchat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JrFlexDist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx20.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.TxtJrl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtJrl0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.PanelEx24.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.C1FlexGridClassic8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGridClassic9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx22.SuspendLayout()
        CType(Me.DateTimeInput7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateTimeInput8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.PanelEx26.SuspendLayout()
        CType(Me.FlexInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx25.SuspendLayout()
        Me.PanelEx7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.MenuArt.SuspendLayout()
        Me.MenuArtPic.SuspendLayout()
        Me.MenuFourn.SuspendLayout()
        Me.MenuPicsAchat.SuspendLayout()
        Me.MenuAchat.SuspendLayout()
        Me.MenuDist.SuspendLayout()
        Me.MenuJrlPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(4, 2)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(271, 68)
        Me.Label13.TabIndex = 127
        Me.Label13.Text = "Pharmacie"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "photo.png")
        Me.ImgList.Images.SetKeyName(1, "pdf.gif")
        '
        'TimerCMD
        '
        Me.TimerCMD.Enabled = True
        Me.TimerCMD.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Panel2.Controls.Add(Me.CmdOpenInv)
        Me.Panel2.Controls.Add(Me.CmdOpenHist)
        Me.Panel2.Controls.Add(Me.CmdOpenStat)
        Me.Panel2.Controls.Add(Me.CmdOpenGlobal)
        Me.Panel2.Controls.Add(Me.CmdOpenJournal)
        Me.Panel2.Controls.Add(Me.CmdOpenArt)
        Me.Panel2.Controls.Add(Me.CmdOpenDist)
        Me.Panel2.Controls.Add(Me.CmdOpenFour)
        Me.Panel2.Controls.Add(Me.CmdOpenAchat)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 70)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(305, 852)
        Me.Panel2.TabIndex = 129
        '
        'CmdOpenInv
        '
        Me.CmdOpenInv.AllowDrop = True
        Me.CmdOpenInv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenInv.FlatAppearance.BorderSize = 0
        Me.CmdOpenInv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenInv.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenInv.ForeColor = System.Drawing.Color.White
        Me.CmdOpenInv.Image = CType(resources.GetObject("CmdOpenInv.Image"), System.Drawing.Image)
        Me.CmdOpenInv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenInv.Location = New System.Drawing.Point(16, 512)
        Me.CmdOpenInv.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdOpenInv.Name = "CmdOpenInv"
        Me.CmdOpenInv.Size = New System.Drawing.Size(305, 70)
        Me.CmdOpenInv.TabIndex = 90
        Me.CmdOpenInv.Text = "            Inventaire"
        Me.CmdOpenInv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenInv.UseVisualStyleBackColor = True
        '
        'CmdOpenHist
        '
        Me.CmdOpenHist.AllowDrop = True
        Me.CmdOpenHist.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenHist.FlatAppearance.BorderSize = 0
        Me.CmdOpenHist.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenHist.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenHist.ForeColor = System.Drawing.Color.White
        Me.CmdOpenHist.Image = CType(resources.GetObject("CmdOpenHist.Image"), System.Drawing.Image)
        Me.CmdOpenHist.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenHist.Location = New System.Drawing.Point(16, 590)
        Me.CmdOpenHist.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdOpenHist.Name = "CmdOpenHist"
        Me.CmdOpenHist.Size = New System.Drawing.Size(305, 70)
        Me.CmdOpenHist.TabIndex = 87
        Me.CmdOpenHist.Text = "            Historique"
        Me.CmdOpenHist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenHist.UseVisualStyleBackColor = True
        '
        'CmdOpenStat
        '
        Me.CmdOpenStat.AllowDrop = True
        Me.CmdOpenStat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenStat.FlatAppearance.BorderSize = 0
        Me.CmdOpenStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenStat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenStat.ForeColor = System.Drawing.Color.White
        Me.CmdOpenStat.Image = CType(resources.GetObject("CmdOpenStat.Image"), System.Drawing.Image)
        Me.CmdOpenStat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenStat.Location = New System.Drawing.Point(16, 434)
        Me.CmdOpenStat.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdOpenStat.Name = "CmdOpenStat"
        Me.CmdOpenStat.Size = New System.Drawing.Size(305, 70)
        Me.CmdOpenStat.TabIndex = 89
        Me.CmdOpenStat.Text = "            Statistiques"
        Me.CmdOpenStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenStat.UseVisualStyleBackColor = True
        '
        'CmdOpenGlobal
        '
        Me.CmdOpenGlobal.AllowDrop = True
        Me.CmdOpenGlobal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenGlobal.FlatAppearance.BorderSize = 0
        Me.CmdOpenGlobal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenGlobal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenGlobal.ForeColor = System.Drawing.Color.White
        Me.CmdOpenGlobal.Image = CType(resources.GetObject("CmdOpenGlobal.Image"), System.Drawing.Image)
        Me.CmdOpenGlobal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenGlobal.Location = New System.Drawing.Point(16, 11)
        Me.CmdOpenGlobal.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdOpenGlobal.Name = "CmdOpenGlobal"
        Me.CmdOpenGlobal.Size = New System.Drawing.Size(305, 70)
        Me.CmdOpenGlobal.TabIndex = 78
        Me.CmdOpenGlobal.Text = "            Vu globale"
        Me.CmdOpenGlobal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenGlobal.UseVisualStyleBackColor = True
        '
        'CmdOpenJournal
        '
        Me.CmdOpenJournal.AllowDrop = True
        Me.CmdOpenJournal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenJournal.FlatAppearance.BorderSize = 0
        Me.CmdOpenJournal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenJournal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenJournal.ForeColor = System.Drawing.Color.White
        Me.CmdOpenJournal.Image = CType(resources.GetObject("CmdOpenJournal.Image"), System.Drawing.Image)
        Me.CmdOpenJournal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenJournal.Location = New System.Drawing.Point(16, 364)
        Me.CmdOpenJournal.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdOpenJournal.Name = "CmdOpenJournal"
        Me.CmdOpenJournal.Size = New System.Drawing.Size(305, 70)
        Me.CmdOpenJournal.TabIndex = 88
        Me.CmdOpenJournal.Text = "          Journal"
        Me.CmdOpenJournal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenJournal.UseVisualStyleBackColor = True
        '
        'CmdOpenArt
        '
        Me.CmdOpenArt.AllowDrop = True
        Me.CmdOpenArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenArt.FlatAppearance.BorderSize = 0
        Me.CmdOpenArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenArt.ForeColor = System.Drawing.Color.White
        Me.CmdOpenArt.Image = CType(resources.GetObject("CmdOpenArt.Image"), System.Drawing.Image)
        Me.CmdOpenArt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenArt.Location = New System.Drawing.Point(16, 81)
        Me.CmdOpenArt.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdOpenArt.Name = "CmdOpenArt"
        Me.CmdOpenArt.Size = New System.Drawing.Size(305, 73)
        Me.CmdOpenArt.TabIndex = 79
        Me.CmdOpenArt.Text = "            Articles"
        Me.CmdOpenArt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenArt.UseVisualStyleBackColor = True
        '
        'CmdOpenDist
        '
        Me.CmdOpenDist.AllowDrop = True
        Me.CmdOpenDist.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenDist.FlatAppearance.BorderSize = 0
        Me.CmdOpenDist.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenDist.ForeColor = System.Drawing.Color.White
        Me.CmdOpenDist.Image = CType(resources.GetObject("CmdOpenDist.Image"), System.Drawing.Image)
        Me.CmdOpenDist.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenDist.Location = New System.Drawing.Point(16, 294)
        Me.CmdOpenDist.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdOpenDist.Name = "CmdOpenDist"
        Me.CmdOpenDist.Size = New System.Drawing.Size(305, 70)
        Me.CmdOpenDist.TabIndex = 86
        Me.CmdOpenDist.Text = "            Distribution"
        Me.CmdOpenDist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenDist.UseVisualStyleBackColor = True
        '
        'CmdOpenFour
        '
        Me.CmdOpenFour.AllowDrop = True
        Me.CmdOpenFour.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenFour.FlatAppearance.BorderSize = 0
        Me.CmdOpenFour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenFour.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenFour.ForeColor = System.Drawing.Color.White
        Me.CmdOpenFour.Image = CType(resources.GetObject("CmdOpenFour.Image"), System.Drawing.Image)
        Me.CmdOpenFour.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenFour.Location = New System.Drawing.Point(16, 154)
        Me.CmdOpenFour.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdOpenFour.Name = "CmdOpenFour"
        Me.CmdOpenFour.Size = New System.Drawing.Size(305, 70)
        Me.CmdOpenFour.TabIndex = 82
        Me.CmdOpenFour.Text = "            Fournisseurs"
        Me.CmdOpenFour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenFour.UseVisualStyleBackColor = True
        '
        'CmdOpenAchat
        '
        Me.CmdOpenAchat.AllowDrop = True
        Me.CmdOpenAchat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenAchat.FlatAppearance.BorderSize = 0
        Me.CmdOpenAchat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenAchat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenAchat.ForeColor = System.Drawing.Color.White
        Me.CmdOpenAchat.Image = CType(resources.GetObject("CmdOpenAchat.Image"), System.Drawing.Image)
        Me.CmdOpenAchat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenAchat.Location = New System.Drawing.Point(16, 224)
        Me.CmdOpenAchat.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdOpenAchat.Name = "CmdOpenAchat"
        Me.CmdOpenAchat.Size = New System.Drawing.Size(305, 70)
        Me.CmdOpenAchat.TabIndex = 85
        Me.CmdOpenAchat.Text = "            Achats"
        Me.CmdOpenAchat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenAchat.UseVisualStyleBackColor = True
        '
        'TabStock
        '
        Me.TabStock.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabStock.Controls.Add(Me.TabPage1)
        Me.TabStock.Controls.Add(Me.TabPage2)
        Me.TabStock.Controls.Add(Me.TabPage3)
        Me.TabStock.Controls.Add(Me.TabPage4)
        Me.TabStock.Controls.Add(Me.TabPage5)
        Me.TabStock.Controls.Add(Me.TabPage6)
        Me.TabStock.Controls.Add(Me.TabPage7)
        Me.TabStock.Controls.Add(Me.TabPage8)
        Me.TabStock.Controls.Add(Me.TabPage9)
        Me.TabStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabStock.ItemSize = New System.Drawing.Size(1, 10)
        Me.TabStock.Location = New System.Drawing.Point(0, 0)
        Me.TabStock.Margin = New System.Windows.Forms.Padding(4)
        Me.TabStock.Name = "TabStock"
        Me.TabStock.Padding = New System.Drawing.Point(0, 0)
        Me.TabStock.SelectedIndex = 0
        Me.TabStock.Size = New System.Drawing.Size(1522, 852)
        Me.TabStock.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabStock.TabIndex = 77
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.TabPage1.Size = New System.Drawing.Size(1514, 834)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Panel1.Controls.Add(Me.PnMain)
        Me.Panel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(7, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1500, 822)
        Me.Panel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.Panel1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.Panel1.Style.Border = CType(3, DevComponents.DotNetBar.eBorderType)
        Me.Panel1.Style.BorderColor.Color = System.Drawing.Color.White
        Me.Panel1.Style.CornerDiameter = 20
        Me.Panel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Panel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel1.Style.GradientAngle = 90
        Me.Panel1.TabIndex = 81
        '
        'PnMain
        '
        Me.PnMain.Controls.Add(Me.PL3)
        Me.PnMain.Controls.Add(Me.PL4)
        Me.PnMain.Controls.Add(Me.PL2)
        Me.PnMain.Controls.Add(Me.PL1)
        Me.PnMain.Location = New System.Drawing.Point(228, 25)
        Me.PnMain.Margin = New System.Windows.Forms.Padding(4)
        Me.PnMain.Name = "PnMain"
        Me.PnMain.Padding = New System.Windows.Forms.Padding(27, 25, 27, 25)
        Me.PnMain.Size = New System.Drawing.Size(985, 450)
        Me.PnMain.TabIndex = 114
        '
        'PL3
        '
        Me.PL3.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PL3.Controls.Add(Me.PictureBox4)
        Me.PL3.Controls.Add(Me.TxtAlertStockR)
        Me.PL3.Controls.Add(Me.TxtAlertStockL)
        Me.PL3.Controls.Add(Me.Label11)
        Me.PL3.Controls.Add(Me.Label2)
        Me.PL3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PL3.Location = New System.Drawing.Point(4, 279)
        Me.PL3.Margin = New System.Windows.Forms.Padding(4)
        Me.PL3.Name = "PL3"
        Me.PL3.Size = New System.Drawing.Size(408, 171)
        Me.PL3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PL3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PL3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PL3.Style.Border = CType(1, DevComponents.DotNetBar.eBorderType)
        Me.PL3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.PL3.Style.CornerDiameter = 20
        Me.PL3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PL3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PL3.Style.GradientAngle = 90
        Me.PL3.TabIndex = 121
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox4.Location = New System.Drawing.Point(24, 48)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(77, 68)
        Me.PictureBox4.TabIndex = 83
        Me.PictureBox4.TabStop = False
        '
        'TxtAlertStockR
        '
        Me.TxtAlertStockR.AutoSize = True
        Me.TxtAlertStockR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtAlertStockR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAlertStockR.Location = New System.Drawing.Point(131, 79)
        Me.TxtAlertStockR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TxtAlertStockR.Name = "TxtAlertStockR"
        Me.TxtAlertStockR.Size = New System.Drawing.Size(234, 20)
        Me.TxtAlertStockR.TabIndex = 4
        Me.TxtAlertStockR.Text = "0 Articles en rupture de stock "
        '
        'TxtAlertStockL
        '
        Me.TxtAlertStockL.AutoSize = True
        Me.TxtAlertStockL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtAlertStockL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAlertStockL.Location = New System.Drawing.Point(132, 60)
        Me.TxtAlertStockL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TxtAlertStockL.Name = "TxtAlertStockL"
        Me.TxtAlertStockL.Size = New System.Drawing.Size(193, 20)
        Me.TxtAlertStockL.TabIndex = 3
        Me.TxtAlertStockL.Text = "0 Articles en stock limite"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(132, 10)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 36)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Alertes"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 171)
        Me.Label2.TabIndex = 1
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PL4
        '
        Me.PL4.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PL4.Controls.Add(Me.Label4)
        Me.PL4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PL4.Location = New System.Drawing.Point(575, 279)
        Me.PL4.Margin = New System.Windows.Forms.Padding(4)
        Me.PL4.Name = "PL4"
        Me.PL4.Size = New System.Drawing.Size(408, 171)
        Me.PL4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PL4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PL4.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PL4.Style.Border = CType(1, DevComponents.DotNetBar.eBorderType)
        Me.PL4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.PL4.Style.CornerDiameter = 20
        Me.PL4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PL4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PL4.Style.GradientAngle = 90
        Me.PL4.TabIndex = 117
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 171)
        Me.Label4.TabIndex = 1
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PL2
        '
        Me.PL2.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PL2.Controls.Add(Me.PictureBox3)
        Me.PL2.Controls.Add(Me.Label9)
        Me.PL2.Controls.Add(Me.Label10)
        Me.PL2.Controls.Add(Me.Label3)
        Me.PL2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PL2.Location = New System.Drawing.Point(579, 0)
        Me.PL2.Margin = New System.Windows.Forms.Padding(4)
        Me.PL2.Name = "PL2"
        Me.PL2.Size = New System.Drawing.Size(408, 171)
        Me.PL2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PL2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PL2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PL2.Style.Border = CType(1, DevComponents.DotNetBar.eBorderType)
        Me.PL2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.PL2.Style.CornerDiameter = 20
        Me.PL2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PL2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PL2.Style.GradientAngle = 90
        Me.PL2.TabIndex = 115
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(28, 46)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(77, 87)
        Me.PictureBox3.TabIndex = 83
        Me.PictureBox3.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(144, 53)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(187, 20)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "0 Commande en attente"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(141, 12)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(189, 36)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Commandes"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 171)
        Me.Label3.TabIndex = 1
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PL1
        '
        Me.PL1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PL1.Controls.Add(Me.PictureBox2)
        Me.PL1.Controls.Add(Me.TxtValeurStock)
        Me.PL1.Controls.Add(Me.Label6)
        Me.PL1.Controls.Add(Me.Label5)
        Me.PL1.Controls.Add(Me.Label1)
        Me.PL1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PL1.Location = New System.Drawing.Point(0, 0)
        Me.PL1.Margin = New System.Windows.Forms.Padding(4)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(408, 171)
        Me.PL1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PL1.Style.Border = CType(1, DevComponents.DotNetBar.eBorderType)
        Me.PL1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.PL1.Style.CornerDiameter = 20
        Me.PL1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PL1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PL1.Style.GradientAngle = 90
        Me.PL1.Style.TextTrimming = System.Drawing.StringTrimming.EllipsisWord
        Me.PL1.TabIndex = 114
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Location = New System.Drawing.Point(24, 52)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(77, 68)
        Me.PictureBox2.TabIndex = 82
        Me.PictureBox2.TabStop = False
        '
        'TxtValeurStock
        '
        Me.TxtValeurStock.AutoSize = True
        Me.TxtValeurStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtValeurStock.Location = New System.Drawing.Point(135, 79)
        Me.TxtValeurStock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TxtValeurStock.Name = "TxtValeurStock"
        Me.TxtValeurStock.Size = New System.Drawing.Size(203, 20)
        Me.TxtValeurStock.TabIndex = 3
        Me.TxtValeurStock.Text = "Valeur total du stock 0 Da"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(135, 53)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(166, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "0 Articles enregistrer"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(132, 12)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 36)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Stock"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 171)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.PanelEx9)
        Me.TabPage2.Controls.Add(Me.PanelEx8)
        Me.TabPage2.Controls.Add(Me.PanelEx6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1514, 834)
        Me.TabPage2.TabIndex = 1
        '
        'PanelEx9
        '
        Me.PanelEx9.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx9.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx9.Controls.Add(Me.FlexArt)
        Me.PanelEx9.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx9.Location = New System.Drawing.Point(0, 479)
        Me.PanelEx9.Margin = New System.Windows.Forms.Padding(13, 12, 13, 12)
        Me.PanelEx9.Name = "PanelEx9"
        Me.PanelEx9.Size = New System.Drawing.Size(1514, 355)
        Me.PanelEx9.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx9.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx9.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx9.Style.Border = CType(3, DevComponents.DotNetBar.eBorderType)
        Me.PanelEx9.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.PanelEx9.Style.CornerDiameter = 20
        Me.PanelEx9.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx9.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx9.Style.GradientAngle = 90
        Me.PanelEx9.TabIndex = 204
        Me.PanelEx9.Text = " "
        '
        'FlexArt
        '
        Me.FlexArt.BackColor = System.Drawing.Color.White
        Me.FlexArt.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexArt.BackColorBkg = System.Drawing.Color.White
        Me.FlexArt.BackColorFixed = System.Drawing.Color.White
        Me.FlexArt.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexArt.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexArt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexArt.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexArt.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.FlexArt.FixedCols = 0
        Me.FlexArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexArt.GridColor = System.Drawing.Color.White
        Me.FlexArt.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexArt.Location = New System.Drawing.Point(0, 0)
        Me.FlexArt.Margin = New System.Windows.Forms.Padding(4)
        Me.FlexArt.Name = "FlexArt"
        Me.FlexArt.NodeClosedPicture = Nothing
        Me.FlexArt.NodeOpenPicture = Nothing
        Me.FlexArt.OutlineCol = -1
        Me.FlexArt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexArt.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        Me.FlexArt.Size = New System.Drawing.Size(1514, 355)
        Me.FlexArt.StyleInfo = resources.GetString("FlexArt.StyleInfo")
        Me.FlexArt.TabIndex = 11
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
