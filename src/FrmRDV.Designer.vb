<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRDV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRDV))
        Me.ListIMP = New System.Windows.Forms.ImageList(Me.components)
        Me.SP1 = New System.Windows.Forms.SplitContainer()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSendWeb = New System.Windows.Forms.Label()
        Me.CmdNewPat = New System.Windows.Forms.Button()
        Me.CmdOpenAtt = New System.Windows.Forms.Button()
        Me.CmdOpenPat = New System.Windows.Forms.Button()
        Me.TxtInfo1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtInfo0 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.LblDiffDt = New System.Windows.Forms.Label()
        Me.CmdToday = New System.Windows.Forms.Button()
        Me.Cld1 = New DevComponents.Editors.DateTimeAdv.MonthCalendarAdv()
        Me.PanelEx16 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtRdvMed = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.LblrdvToday = New System.Windows.Forms.Label()
        Me.TABRDV = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexRDV = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexRDVJ = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ImgIco = New System.Windows.Forms.ImageList(Me.components)
        Me.LblSem = New System.Windows.Forms.Label()
        Me.MenuRDV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuRDVFrom = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRDVDTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.PN2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdPrv = New System.Windows.Forms.Button()
        Me.CmdNexW = New System.Windows.Forms.Button()
        Me.MenuPickUP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HautParleurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageCall = New System.Windows.Forms.ImageList(Me.components)
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.ListIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuCfg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuCfgHR = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdCfgRDV = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorerLesRendezvousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuClrRDV0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuClrRDV1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdConfig = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Drag = New System.Timers.Timer()
        Me.Prof1 = New System.Windows.Forms.ProgressBar()
        CType(Me.SP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SP1.Panel1.SuspendLayout()
        Me.SP1.Panel2.SuspendLayout()
        Me.SP1.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.PanelEx16.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        Me.TABRDV.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.FlexRDV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.FlexRDVJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuRDV.SuspendLayout()
        Me.PN2.SuspendLayout()
        Me.MenuPickUP.SuspendLayout()
        Me.MenuCfg.SuspendLayout()
        CType(Me.Drag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListIMP
        '
        Me.ListIMP.ImageStream = CType(resources.GetObject("ListIMP.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListIMP.TransparentColor = System.Drawing.Color.Transparent
        Me.ListIMP.Images.SetKeyName(0, "ORANGE.png")
        Me.ListIMP.Images.SetKeyName(1, "GRAY.png")
        Me.ListIMP.Images.SetKeyName(2, "GREEN.png")
        Me.ListIMP.Images.SetKeyName(3, "ORANGE.png")
        Me.ListIMP.Images.SetKeyName(4, "RED.png")
        Me.ListIMP.Images.SetKeyName(5, "queue.png")
        '
        'SP1
        '
        Me.SP1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SP1.Location = New System.Drawing.Point(0, 60)
        Me.SP1.Name = "SP1"
        '
        'SP1.Panel1
        '
        Me.SP1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.SP1.Panel1.Controls.Add(Me.Label6)
        Me.SP1.Panel1.Controls.Add(Me.lblSendWeb)
        Me.SP1.Panel1.Controls.Add(Me.CmdNewPat)
        Me.SP1.Panel1.Controls.Add(Me.CmdOpenAtt)
        Me.SP1.Panel1.Controls.Add(Me.CmdOpenPat)
        Me.SP1.Panel1.Controls.Add(Me.TxtInfo1)
        Me.SP1.Panel1.Controls.Add(Me.Label3)
        Me.SP1.Panel1.Controls.Add(Me.TxtInfo0)
        Me.SP1.Panel1.Controls.Add(Me.Label5)
        Me.SP1.Panel1.Controls.Add(Me.PanelEx3)
        Me.SP1.Panel1.Controls.Add(Me.PanelEx16)
        Me.SP1.Panel1.Controls.Add(Me.Label4)
        Me.SP1.Panel1.Controls.Add(Me.Label2)
        Me.SP1.Panel1.Controls.Add(Me.PanelEx4)
        Me.SP1.Panel1MinSize = 250
        '
        'SP1.Panel2
        '
        Me.SP1.Panel2.Controls.Add(Me.TABRDV)
        Me.SP1.Size = New System.Drawing.Size(1384, 971)
        Me.SP1.SplitterDistance = 262
        Me.SP1.TabIndex = 98
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(17, 564)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 276
        Me.Label6.Text = "Label6"
        Me.Label6.Visible = False
        '
        'lblSendWeb
        '
        Me.lblSendWeb.AutoSize = True
        Me.lblSendWeb.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSendWeb.ForeColor = System.Drawing.Color.White
        Me.lblSendWeb.Location = New System.Drawing.Point(12, 485)
        Me.lblSendWeb.Name = "lblSendWeb"
        Me.lblSendWeb.Size = New System.Drawing.Size(100, 13)
        Me.lblSendWeb.TabIndex = 266
        Me.lblSendWeb.Text = "RDV de la journée"
        Me.lblSendWeb.Visible = False
        '
        'CmdNewPat
        '
        Me.CmdNewPat.AllowDrop = True
        Me.CmdNewPat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdNewPat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdNewPat.FlatAppearance.BorderSize = 0
        Me.CmdNewPat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNewPat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdNewPat.ForeColor = System.Drawing.Color.White
        Me.CmdNewPat.Image = CType(resources.GetObject("CmdNewPat.Image"), System.Drawing.Image)
        Me.CmdNewPat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdNewPat.Location = New System.Drawing.Point(0, 851)
        Me.CmdNewPat.Name = "CmdNewPat"
        Me.CmdNewPat.Size = New System.Drawing.Size(262, 40)
        Me.CmdNewPat.TabIndex = 119
        Me.CmdNewPat.Text = "         Nouveau dossier"
        Me.CmdNewPat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdNewPat.UseVisualStyleBackColor = True
        '
        'CmdOpenAtt
        '
        Me.CmdOpenAtt.AllowDrop = True
        Me.CmdOpenAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenAtt.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdOpenAtt.FlatAppearance.BorderSize = 0
        Me.CmdOpenAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenAtt.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenAtt.ForeColor = System.Drawing.Color.White
        Me.CmdOpenAtt.Image = CType(resources.GetObject("CmdOpenAtt.Image"), System.Drawing.Image)
        Me.CmdOpenAtt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenAtt.Location = New System.Drawing.Point(0, 891)
        Me.CmdOpenAtt.Name = "CmdOpenAtt"
        Me.CmdOpenAtt.Size = New System.Drawing.Size(262, 40)
        Me.CmdOpenAtt.TabIndex = 256
        Me.CmdOpenAtt.Text = "         Salle d'attente"
        Me.CmdOpenAtt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenAtt.UseVisualStyleBackColor = True
        '
        'CmdOpenPat
        '
        Me.CmdOpenPat.AllowDrop = True
        Me.CmdOpenPat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenPat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdOpenPat.FlatAppearance.BorderSize = 0
        Me.CmdOpenPat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenPat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenPat.ForeColor = System.Drawing.Color.White
        Me.CmdOpenPat.Image = CType(resources.GetObject("CmdOpenPat.Image"), System.Drawing.Image)
        Me.CmdOpenPat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenPat.Location = New System.Drawing.Point(0, 931)
        Me.CmdOpenPat.Name = "CmdOpenPat"
        Me.CmdOpenPat.Size = New System.Drawing.Size(262, 40)
        Me.CmdOpenPat.TabIndex = 120
        Me.CmdOpenPat.Text = "         Dossier patient"
        Me.CmdOpenPat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenPat.UseVisualStyleBackColor = True
        '
        'TxtInfo1
        '
        Me.TxtInfo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtInfo1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInfo1.ForeColor = System.Drawing.Color.White
        Me.TxtInfo1.Location = New System.Drawing.Point(130, 353)
        Me.TxtInfo1.Name = "TxtInfo1"
        Me.TxtInfo1.Size = New System.Drawing.Size(112, 19)
        Me.TxtInfo1.TabIndex = 236
        Me.TxtInfo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(12, 317)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 20)
        Me.Label3.TabIndex = 233
        Me.Label3.Text = "N° interne"
        '
        'TxtInfo0
        '
        Me.TxtInfo0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtInfo0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInfo0.ForeColor = System.Drawing.Color.White
        Me.TxtInfo0.Location = New System.Drawing.Point(134, 316)
        Me.TxtInfo0.Name = "TxtInfo0"
        Me.TxtInfo0.Size = New System.Drawing.Size(113, 19)
        Me.TxtInfo0.TabIndex = 235
        Me.TxtInfo0.Tag = ""
        Me.TxtInfo0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(12, 353)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 20)
        Me.Label5.TabIndex = 234
        Me.Label5.Text = "N°  Portable"
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.LblDiffDt)
        Me.PanelEx3.Controls.Add(Me.CmdToday)
        Me.PanelEx3.Controls.Add(Me.Cld1)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Location = New System.Drawing.Point(15, 10)
        Me.PanelEx3.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx3.Size = New System.Drawing.Size(230, 222)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.PanelEx3.Style.CornerDiameter = 20
        Me.PanelEx3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.Black
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 105
        '
        'LblDiffDt
        '
        Me.LblDiffDt.AutoSize = True
        Me.LblDiffDt.BackColor = System.Drawing.Color.Transparent
        Me.LblDiffDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiffDt.ForeColor = System.Drawing.Color.Black
        Me.LblDiffDt.Location = New System.Drawing.Point(8, 193)
        Me.LblDiffDt.Name = "LblDiffDt"
        Me.LblDiffDt.Size = New System.Drawing.Size(23, 15)
        Me.LblDiffDt.TabIndex = 103
        Me.LblDiffDt.Text = "+0"
        '
        'CmdToday
        '
        Me.CmdToday.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CmdToday.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdToday.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.CmdToday.FlatAppearance.BorderSize = 0
        Me.CmdToday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdToday.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdToday.ForeColor = System.Drawing.Color.White
        Me.CmdToday.Location = New System.Drawing.Point(43, 168)
        Me.CmdToday.Name = "CmdToday"
        Me.CmdToday.Size = New System.Drawing.Size(130, 22)
        Me.CmdToday.TabIndex = 102
        Me.CmdToday.Text = "Aujourd'hui"
        Me.CmdToday.UseVisualStyleBackColor = False
        '
        'Cld1
        '
        Me.Cld1.AutoSize = True
        Me.Cld1.BackColor = System.Drawing.Color.White
        Me.Cld1.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.Cld1.BackgroundStyle.BackColor2 = System.Drawing.Color.White
        Me.Cld1.BackgroundStyle.BackColorGradientAngle = 20
        Me.Cld1.BackgroundStyle.BackColorGradientType = DevComponents.DotNetBar.eGradientType.Radial
        Me.Cld1.BackgroundStyle.BorderBottomWidth = 5
        Me.Cld1.BackgroundStyle.BorderColor = System.Drawing.Color.White
        Me.Cld1.BackgroundStyle.BorderLeftWidth = 5
        Me.Cld1.BackgroundStyle.BorderRightColor = System.Drawing.Color.DarkOrange
        Me.Cld1.BackgroundStyle.BorderRightWidth = 5
        Me.Cld1.BackgroundStyle.BorderTopColor = System.Drawing.Color.OrangeRed
        Me.Cld1.BackgroundStyle.BorderTopWidth = 5
        Me.Cld1.BackgroundStyle.Class = "MonthCalendarAdv"
        Me.Cld1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Cld1.BackgroundStyle.CornerTypeBottomLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Cld1.BackgroundStyle.CornerTypeBottomRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Cld1.BackgroundStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Cld1.BackgroundStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Cld1.BackgroundStyle.TextTrimming = DevComponents.DotNetBar.eStyleTextTrimming.EllipsisCharacter
        Me.Cld1.BackgroundStyle.UseMnemonic = True
        Me.Cld1.Colors.AnnualMarker.BackColor = System.Drawing.Color.Transparent
        Me.Cld1.Colors.Day.BackColor = System.Drawing.Color.White
        Me.Cld1.Colors.Day.IsBold = True
        Me.Cld1.Colors.Day.TextColor = System.Drawing.Color.Black
        Me.Cld1.Colors.DayLabel.BackColor = System.Drawing.Color.White
        Me.Cld1.Colors.DayLabel.BorderColor = System.Drawing.Color.Transparent
        Me.Cld1.Colors.DayLabel.IsBold = True
        Me.Cld1.Colors.DayMarker.BackColor = System.Drawing.Color.White
        Me.Cld1.Colors.MonthlyMarker.BackColor = System.Drawing.Color.White
        Me.Cld1.Colors.Selection.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Cld1.Colors.Selection.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Cld1.Colors.Today.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Cld1.Colors.Today.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Cld1.Colors.Today.BorderColor = System.Drawing.Color.Transparent
        Me.Cld1.Colors.Today.IsBold = True
        Me.Cld1.Colors.Today.TextColor = System.Drawing.Color.White
        Me.Cld1.Colors.TrailingDay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Cld1.Colors.Weekend.BackColor = System.Drawing.Color.White
        Me.Cld1.Colors.WeeklyMarker.BackColor = System.Drawing.Color.White
        Me.Cld1.Colors.WeekOfYear.BackColor = System.Drawing.Color.White
        Me.Cld1.CommandsBackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Cld1.CommandsBackgroundStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Cld1.CommandsBackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Cld1.CommandsBackgroundStyle.BorderBottomColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Cld1.CommandsBackgroundStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Cld1.CommandsBackgroundStyle.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Cld1.CommandsBackgroundStyle.BorderColorLight = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Cld1.CommandsBackgroundStyle.BorderColorLight2 = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Cld1.CommandsBackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Cld1.CommandsBackgroundStyle.BorderLeftColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Cld1.CommandsBackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Cld1.CommandsBackgroundStyle.BorderRightColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Cld1.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Cld1.CommandsBackgroundStyle.BorderTopColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Cld1.CommandsBackgroundStyle.CornerDiameter = 0
        Me.Cld1.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Cld1.CommandsBackgroundStyle.CornerTypeBottomLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Cld1.CommandsBackgroundStyle.CornerTypeBottomRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Cld1.CommandsBackgroundStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Cld1.CommandsBackgroundStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Cld1.CommandsBackgroundStyle.HideMnemonic = True
        Me.Cld1.CommandsBackgroundStyle.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Cld1.ContainerControlProcessDialogKey = True
        Me.Cld1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cld1.DaySize = New System.Drawing.Size(30, 18)
        Me.Cld1.DisplayMonth = New Date(2022, 11, 1, 0, 0, 0, 0)
        Me.Cld1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cld1.FirstDayOfWeek = System.DayOfWeek.Saturday
        Me.Cld1.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cld1.Location = New System.Drawing.Point(5, 5)
        Me.Cld1.Margin = New System.Windows.Forms.Padding(0)
        Me.Cld1.MaxSelectionCount = 1
        Me.Cld1.MinDate = New Date(2022, 1, 1, 0, 0, 0, 0)
        Me.Cld1.MinimumSize = New System.Drawing.Size(100, 100)
        Me.Cld1.MonthSelectorShortMonthNames = False
        Me.Cld1.Name = "Cld1"
        Me.Cld1.NavigationBackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Cld1.NavigationBackgroundStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Cld1.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.Cld1.NavigationBackgroundStyle.CornerDiameter = 10
        Me.Cld1.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Cld1.NavigationBackgroundStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cld1.NavigationBackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Cld1.NavigationBackgroundStyle.TextColor = System.Drawing.Color.OrangeRed
        Me.Cld1.NavigationButtonSize = New System.Drawing.Size(10, 18)
        Me.Cld1.Size = New System.Drawing.Size(220, 192)
        Me.Cld1.TabIndex = 101
        Me.Cld1.Text = "1"
        Me.Cld1.TodayButtonVisible = True
        '
        'PanelEx16
        '
        Me.PanelEx16.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx16.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx16.Controls.Add(Me.TxtRdvMed)
        Me.PanelEx16.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx16.Location = New System.Drawing.Point(15, 267)
        Me.PanelEx16.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx16.Name = "PanelEx16"
        Me.PanelEx16.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx16.Size = New System.Drawing.Size(232, 37)
        Me.PanelEx16.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx16.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx16.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx16.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx16.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx16.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx16.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.Black
        Me.PanelEx16.Style.GradientAngle = 90
        Me.PanelEx16.TabIndex = 223
        Me.PanelEx16.Text = " "
        '
        'TxtRdvMed
        '
        Me.TxtRdvMed.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TxtRdvMed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtRdvMed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtRdvMed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtRdvMed.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRdvMed.FormattingEnabled = True
        Me.TxtRdvMed.Location = New System.Drawing.Point(5, 5)
        Me.TxtRdvMed.Name = "TxtRdvMed"
        Me.TxtRdvMed.Size = New System.Drawing.Size(222, 28)
        Me.TxtRdvMed.TabIndex = 175
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(12, 242)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 20)
        Me.Label4.TabIndex = 92
        Me.Label4.Text = "Praticien"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 419)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 20)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "RDV de la journée"
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.LblrdvToday)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Location = New System.Drawing.Point(179, 419)
        Me.PanelEx4.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(64, 26)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.CornerDiameter = 10
        Me.PanelEx4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.Black
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 112
        '
        'LblrdvToday
        '
        Me.LblrdvToday.AutoSize = True
        Me.LblrdvToday.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblrdvToday.ForeColor = System.Drawing.Color.Black
        Me.LblrdvToday.Location = New System.Drawing.Point(21, 3)
        Me.LblrdvToday.Name = "LblrdvToday"
        Me.LblrdvToday.Size = New System.Drawing.Size(17, 20)
        Me.LblrdvToday.TabIndex = 113
        Me.LblrdvToday.Text = "0"
        Me.LblrdvToday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TABRDV
        '
        Me.TABRDV.Controls.Add(Me.TabPage1)
        Me.TABRDV.Controls.Add(Me.TabPage2)
        Me.TABRDV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TABRDV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TABRDV.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TABRDV.ImageList = Me.ImgIco
        Me.TABRDV.ItemSize = New System.Drawing.Size(32, 32)
        Me.TABRDV.Location = New System.Drawing.Point(0, 0)
        Me.TABRDV.Name = "TABRDV"
        Me.TABRDV.Padding = New System.Drawing.Point(0, 3)
        Me.TABRDV.SelectedIndex = 0
        Me.TABRDV.Size = New System.Drawing.Size(1118, 971)
        Me.TABRDV.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TABRDV.TabIndex = 85
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.PanelEx2)
        Me.TabPage1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 36)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1110, 931)
        Me.TabPage1.TabIndex = 0
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.FlexRDV)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(3, 3)
        Me.PanelEx2.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1104, 925)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.PanelEx2.Style.CornerDiameter = 15
        Me.PanelEx2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.Black
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 81
        '
        'FlexRDV
        '
        Me.FlexRDV.AllowBigSelection = False
        Me.FlexRDV.AllowSelection = False
        Me.FlexRDV.BackColor = System.Drawing.Color.White
        Me.FlexRDV.BackColorAlternate = System.Drawing.Color.White
        Me.FlexRDV.BackColorBkg = System.Drawing.Color.White
        Me.FlexRDV.BackColorFixed = System.Drawing.Color.White
        Me.FlexRDV.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexRDV.Cols = 9
        Me.FlexRDV.ColumnInfo = "9,2,0,0,0,-1,Columns:"
        Me.FlexRDV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexRDV.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexRDV.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexRDV.FixedCols = 2
        Me.FlexRDV.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexRDV.GridColor = System.Drawing.Color.Moccasin
        Me.FlexRDV.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexRDV.Location = New System.Drawing.Point(0, 0)
        Me.FlexRDV.Name = "FlexRDV"
        Me.FlexRDV.NodeClosedPicture = Nothing
        Me.FlexRDV.NodeOpenPicture = Nothing
        Me.FlexRDV.OutlineCol = -1
        Me.FlexRDV.Size = New System.Drawing.Size(1104, 925)
        Me.FlexRDV.StyleInfo = resources.GetString("FlexRDV.StyleInfo")
        Me.FlexRDV.TabIndex = 10
        Me.FlexRDV.TreeColor = System.Drawing.Color.DarkGray
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PanelEx1)
        Me.TabPage2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 36)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1110, 931)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.FlexRDVJ)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(3, 3)
        Me.PanelEx1.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1104, 925)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.PanelEx1.Style.CornerDiameter = 15
        Me.PanelEx1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.Black
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 85
        '
        'FlexRDVJ
        '
        Me.FlexRDVJ.AllowBigSelection = False
        Me.FlexRDVJ.AllowSelection = False
        Me.FlexRDVJ.BackColor = System.Drawing.Color.White
        Me.FlexRDVJ.BackColorAlternate = System.Drawing.Color.White
        Me.FlexRDVJ.BackColorBkg = System.Drawing.Color.White
        Me.FlexRDVJ.BackColorFixed = System.Drawing.Color.White
        Me.FlexRDVJ.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexRDVJ.Cols = 9
        Me.FlexRDVJ.ColumnInfo = "9,2,0,0,0,-1,Columns:"
        Me.FlexRDVJ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexRDVJ.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexRDVJ.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexRDVJ.FixedCols = 2
        Me.FlexRDVJ.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexRDVJ.GridColor = System.Drawing.Color.Moccasin
        Me.FlexRDVJ.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexRDVJ.Location = New System.Drawing.Point(0, 0)
        Me.FlexRDVJ.Name = "FlexRDVJ"
        Me.FlexRDVJ.NodeClosedPicture = Nothing
        Me.FlexRDVJ.NodeOpenPicture = Nothing
        Me.FlexRDVJ.OutlineCol = -1
        Me.FlexRDVJ.Size = New System.Drawing.Size(1104, 925)
        Me.FlexRDVJ.StyleInfo = resources.GetString("FlexRDVJ.StyleInfo")
        Me.FlexRDVJ.TabIndex = 10
        Me.FlexRDVJ.TreeColor = System.Drawing.Color.DarkGray
        '
        'ImgIco
        '
        Me.ImgIco.ImageStream = CType(resources.GetObject("ImgIco.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgIco.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgIco.Images.SetKeyName(0, "calendar-days (2).png")
        Me.ImgIco.Images.SetKeyName(1, "calendar-1.png")
        '
        'LblSem
        '
        Me.LblSem.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.LblSem.Location = New System.Drawing.Point(328, 14)
        Me.LblSem.Name = "LblSem"
        Me.LblSem.Size = New System.Drawing.Size(549, 32)
        Me.LblSem.TabIndex = 2
        Me.LblSem.Text = "-"
        Me.LblSem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuRDV
        '
        Me.MenuRDV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuRDVFrom, Me.MenuRDVDTo})
        Me.MenuRDV.Name = "MenuPicsAchat"
        Me.MenuRDV.Size = New System.Drawing.Size(161, 48)
        '
        'MenuRDVFrom
        '
        Me.MenuRDVFrom.Name = "MenuRDVFrom"
        Me.MenuRDVFrom.Size = New System.Drawing.Size(160, 22)
        Me.MenuRDVFrom.Text = "Déplacer ce RDV"
        '
        'MenuRDVDTo
        '
        Me.MenuRDVDTo.Name = "MenuRDVDTo"
        Me.MenuRDVDTo.Size = New System.Drawing.Size(160, 22)
        Me.MenuRDVDTo.Text = "Placer ici"
        '
        'PN2
        '
        Me.PN2.Controls.Add(Me.Button1)
        Me.PN2.Controls.Add(Me.Label1)
        Me.PN2.Controls.Add(Me.CmdPrv)
        Me.PN2.Controls.Add(Me.CmdNexW)
        Me.PN2.Controls.Add(Me.LblSem)
        Me.PN2.Location = New System.Drawing.Point(0, -1)
        Me.PN2.Name = "PN2"
        Me.PN2.Size = New System.Drawing.Size(1288, 60)
        Me.PN2.TabIndex = 99
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.before
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(270, 14)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(37, 33)
        Me.Button1.TabIndex = 116
        Me.ToolTip1.SetToolTip(Me.Button1, "Semaine précédente")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(60, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(225, 60)
        Me.Label1.TabIndex = 115
        Me.Label1.Text = "Planning"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdPrv
        '
        Me.CmdPrv.BackColor = System.Drawing.Color.Transparent
        Me.CmdPrv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdPrv.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdPrv.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CmdPrv.FlatAppearance.BorderSize = 0
        Me.CmdPrv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPrv.Image = CType(resources.GetObject("CmdPrv.Image"), System.Drawing.Image)
        Me.CmdPrv.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CmdPrv.Location = New System.Drawing.Point(0, 0)
        Me.CmdPrv.Name = "CmdPrv"
        Me.CmdPrv.Size = New System.Drawing.Size(60, 60)
        Me.CmdPrv.TabIndex = 114
        Me.CmdPrv.UseVisualStyleBackColor = False
        '
        'CmdNexW
        '
        Me.CmdNexW.BackgroundImage = My.Resources.Resources._Next
        Me.CmdNexW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdNexW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdNexW.FlatAppearance.BorderSize = 0
        Me.CmdNexW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNexW.Location = New System.Drawing.Point(894, 13)
        Me.CmdNexW.Name = "CmdNexW"
        Me.CmdNexW.Size = New System.Drawing.Size(37, 33)
        Me.CmdNexW.TabIndex = 101
        Me.ToolTip1.SetToolTip(Me.CmdNexW, "Semaine suivante")
        Me.CmdNexW.UseVisualStyleBackColor = True
        '
        'MenuPickUP
        '
        Me.MenuPickUP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.HautParleurToolStripMenuItem})
        Me.MenuPickUP.Name = "MenuPicsAchat"
        Me.MenuPickUP.Size = New System.Drawing.Size(141, 70)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripMenuItem1.Text = "Combiné"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripMenuItem2.Text = "Mains libres"
        '
        'HautParleurToolStripMenuItem
        '
        Me.HautParleurToolStripMenuItem.Name = "HautParleurToolStripMenuItem"
        Me.HautParleurToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.HautParleurToolStripMenuItem.Text = "Haut parleur"
        '
        'ImageCall
        '
        Me.ImageCall.ImageStream = CType(resources.GetObject("ImageCall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageCall.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageCall.Images.SetKeyName(0, "file-save-icon-vector-11563149077xoobqgozjt.png")
        Me.ImageCall.Images.SetKeyName(1, "file-save-icon-vector-11563149077xoobqgozjt.png")
        Me.ImageCall.Images.SetKeyName(2, "file-save-icon-vector-11563149077xoobqgozjt.png")
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "BLUE.png")
        Me.ImgList.Images.SetKeyName(1, "GRAY.png")
        Me.ImgList.Images.SetKeyName(2, "GREEN.png")
        Me.ImgList.Images.SetKeyName(3, "ORANGE.png")
        Me.ImgList.Images.SetKeyName(4, "RED.png")
        '
        'ListIcon
        '
        Me.ListIcon.ImageStream = CType(resources.GetObject("ListIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.ListIcon.Images.SetKeyName(0, "1.png")
        Me.ListIcon.Images.SetKeyName(1, "2.png")
        Me.ListIcon.Images.SetKeyName(2, "3.png")
        Me.ListIcon.Images.SetKeyName(3, "4.png")
        Me.ListIcon.Images.SetKeyName(4, "5.png")
        Me.ListIcon.Images.SetKeyName(5, "6.png")
        Me.ListIcon.Images.SetKeyName(6, "7.png")
        Me.ListIcon.Images.SetKeyName(7, "8.png")
        Me.ListIcon.Images.SetKeyName(8, "9.png")
        Me.ListIcon.Images.SetKeyName(9, "99.png")
        '
        'MenuCfg
        '
        Me.MenuCfg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCfgHR, Me.CmdCfgRDV, Me.ColorerLesRendezvousToolStripMenuItem})
        Me.MenuCfg.Name = "MenuPicsAchat"
        Me.MenuCfg.Size = New System.Drawing.Size(228, 92)
        '
        'MenuCfgHR
        '
        Me.MenuCfgHR.Name = "MenuCfgHR"
        Me.MenuCfgHR.Size = New System.Drawing.Size(227, 22)
        Me.MenuCfgHR.Text = "Hauteur des cellules"
        '
        'CmdCfgRDV
        '
        Me.CmdCfgRDV.Name = "CmdCfgRDV"
        Me.CmdCfgRDV.Size = New System.Drawing.Size(227, 22)
        Me.CmdCfgRDV.Text = "Synchroniser les rendez-vous"
        '
        'ColorerLesRendezvousToolStripMenuItem
        '
        Me.ColorerLesRendezvousToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuClrRDV0, Me.MenuClrRDV1})
        Me.ColorerLesRendezvousToolStripMenuItem.Name = "ColorerLesRendezvousToolStripMenuItem"
        Me.ColorerLesRendezvousToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ColorerLesRendezvousToolStripMenuItem.Text = "Colorer les rendez-vous"
        '
        'MenuClrRDV0
        '
        Me.MenuClrRDV0.Name = "MenuClrRDV0"
        Me.MenuClrRDV0.Size = New System.Drawing.Size(208, 22)
        Me.MenuClrRDV0.Text = "Par confirmation"
        '
        'MenuClrRDV1
        '
        Me.MenuClrRDV1.Name = "MenuClrRDV1"
        Me.MenuClrRDV1.Size = New System.Drawing.Size(208, 22)
        Me.MenuClrRDV1.Text = "Par motif du rendez-vous"
        '
        'CmdConfig
        '
        Me.CmdConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdConfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdConfig.FlatAppearance.BorderSize = 0
        Me.CmdConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdConfig.Image = CType(resources.GetObject("CmdConfig.Image"), System.Drawing.Image)
        Me.CmdConfig.Location = New System.Drawing.Point(1337, 13)
        Me.CmdConfig.Name = "CmdConfig"
        Me.CmdConfig.Size = New System.Drawing.Size(44, 33)
        Me.CmdConfig.TabIndex = 100
        Me.CmdConfig.UseVisualStyleBackColor = True
        '
        'Drag
        '
        Me.Drag.Enabled = True
        Me.Drag.SynchronizingObject = Me
        '
        'Prof1
        '
        Me.Prof1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Prof1.Location = New System.Drawing.Point(0, 60)
        Me.Prof1.Name = "Prof1"
        Me.Prof1.Size = New System.Drawing.Size(1384, 10)
        Me.Prof1.TabIndex = 118
        Me.Prof1.Visible = False
        '
        'FrmRDV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1384, 1031)
        Me.Controls.Add(Me.Prof1)
        Me.Controls.Add(Me.CmdConfig)
        Me.Controls.Add(Me.PN2)
        Me.Controls.Add(Me.SP1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmRDV"
        Me.Padding = New System.Windows.Forms.Padding(0, 60, 0, 0)
        Me.Text = "Planning"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SP1.Panel1.ResumeLayout(False)
        Me.SP1.Panel1.PerformLayout()
        Me.SP1.Panel2.ResumeLayout(False)
        CType(Me.SP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SP1.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        Me.PanelEx16.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        Me.PanelEx4.PerformLayout()
        Me.TABRDV.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.FlexRDV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.FlexRDVJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuRDV.ResumeLayout(False)
        Me.PN2.ResumeLayout(False)
        Me.MenuPickUP.ResumeLayout(False)
        Me.MenuCfg.ResumeLayout(False)
        CType(Me.Drag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListIMP As ImageList
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LblrdvToday As Label
    Friend WithEvents SP1 As SplitContainer
    Friend WithEvents LblSem As Label
    Friend WithEvents CmdNewPat As Button
    Friend WithEvents CmdOpenPat As Button
    Friend WithEvents TxtRdvMed As ComboBox
    Friend WithEvents TxtInfo1 As Label
    Friend WithEvents TxtInfo0 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents CmdToday As Button
    Friend WithEvents MenuRDV As ContextMenuStrip
    Friend WithEvents MenuRDVFrom As ToolStripMenuItem
    Friend WithEvents MenuRDVDTo As ToolStripMenuItem
    Friend WithEvents CmdOpenAtt As Button
    Friend WithEvents FlexRDV As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents STBAR As StatusStrip
    Friend WithEvents StatMed As ToolStripStatusLabel
    Friend WithEvents StatAcc As ToolStripStatusLabel
    Friend WithEvents PN2 As Panel
    Friend WithEvents MenuPickUP As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents HautParleurToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImageCall As ImageList
    Friend WithEvents ImgList As ImageList
    Friend WithEvents ListIcon As ImageList
    Friend WithEvents Label1 As Label
    Friend WithEvents CmdPrv As Button
    Friend WithEvents CmdConfig As Button
    Friend WithEvents MenuCfg As ContextMenuStrip
    Friend WithEvents MenuCfgHR As ToolStripMenuItem
    Friend WithEvents TABRDV As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents FlexRDVJ As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents ImgIco As ImageList
    Friend WithEvents CmdNexW As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblSendWeb As Label
    Friend WithEvents CmdCfgRDV As ToolStripMenuItem
    Friend WithEvents LblDiffDt As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Drag As Timers.Timer
    Friend WithEvents ColorerLesRendezvousToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuClrRDV0 As ToolStripMenuItem
    Friend WithEvents MenuClrRDV1 As ToolStripMenuItem
    Private WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Private WithEvents Cld1 As DevComponents.Editors.DateTimeAdv.MonthCalendarAdv
    Private WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PanelEx16 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Prof1 As ProgressBar
End Class
