<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCmd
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

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCmd))
        Dim PieChart1 As DevComponents.DotNetBar.Charts.PieChart = New DevComponents.DotNetBar.Charts.PieChart()
        Dim PieSeries1 As DevComponents.DotNetBar.Charts.PieSeries = New DevComponents.DotNetBar.Charts.PieSeries()
        Dim PieSeriesPoint1 As DevComponents.DotNetBar.Charts.PieSeriesPoint = New DevComponents.DotNetBar.Charts.PieSeriesPoint()
        Dim PieSeriesPoint2 As DevComponents.DotNetBar.Charts.PieSeriesPoint = New DevComponents.DotNetBar.Charts.PieSeriesPoint()
        Dim PieSeriesPoint3 As DevComponents.DotNetBar.Charts.PieSeriesPoint = New DevComponents.DotNetBar.Charts.PieSeriesPoint()
        Dim PieSeriesPoint4 As DevComponents.DotNetBar.Charts.PieSeriesPoint = New DevComponents.DotNetBar.Charts.PieSeriesPoint()
        Dim PieSeriesPoint5 As DevComponents.DotNetBar.Charts.PieSeriesPoint = New DevComponents.DotNetBar.Charts.PieSeriesPoint()
        Dim Background1 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim BorderColor1 As DevComponents.DotNetBar.Charts.Style.BorderColor = New DevComponents.DotNetBar.Charts.Style.BorderColor()
        Dim Thickness1 As DevComponents.DotNetBar.Charts.Style.Thickness = New DevComponents.DotNetBar.Charts.Style.Thickness()
        Dim Padding1 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Background2 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim BorderColor2 As DevComponents.DotNetBar.Charts.Style.BorderColor = New DevComponents.DotNetBar.Charts.Style.BorderColor()
        Dim Thickness2 As DevComponents.DotNetBar.Charts.Style.Thickness = New DevComponents.DotNetBar.Charts.Style.Thickness()
        Dim Padding2 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Background3 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim BorderColor3 As DevComponents.DotNetBar.Charts.Style.BorderColor = New DevComponents.DotNetBar.Charts.Style.BorderColor()
        Dim Thickness3 As DevComponents.DotNetBar.Charts.Style.Thickness = New DevComponents.DotNetBar.Charts.Style.Thickness()
        Dim Margin1 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Padding3 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim ChartTitle1 As DevComponents.DotNetBar.Charts.ChartTitle = New DevComponents.DotNetBar.Charts.ChartTitle()
        Dim Padding4 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Background4 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background5 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background6 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background7 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background8 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background9 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background10 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background11 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim PieChart2 As DevComponents.DotNetBar.Charts.PieChart = New DevComponents.DotNetBar.Charts.PieChart()
        Dim PieSeries2 As DevComponents.DotNetBar.Charts.PieSeries = New DevComponents.DotNetBar.Charts.PieSeries()
        Dim PieSeriesPoint6 As DevComponents.DotNetBar.Charts.PieSeriesPoint = New DevComponents.DotNetBar.Charts.PieSeriesPoint()
        Dim PieSeriesPoint7 As DevComponents.DotNetBar.Charts.PieSeriesPoint = New DevComponents.DotNetBar.Charts.PieSeriesPoint()
        Dim PieSeriesPoint8 As DevComponents.DotNetBar.Charts.PieSeriesPoint = New DevComponents.DotNetBar.Charts.PieSeriesPoint()
        Dim PieSeriesPoint9 As DevComponents.DotNetBar.Charts.PieSeriesPoint = New DevComponents.DotNetBar.Charts.PieSeriesPoint()
        Dim PieSeriesPoint10 As DevComponents.DotNetBar.Charts.PieSeriesPoint = New DevComponents.DotNetBar.Charts.PieSeriesPoint()
        Dim Background12 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim BorderColor4 As DevComponents.DotNetBar.Charts.Style.BorderColor = New DevComponents.DotNetBar.Charts.Style.BorderColor()
        Dim Thickness4 As DevComponents.DotNetBar.Charts.Style.Thickness = New DevComponents.DotNetBar.Charts.Style.Thickness()
        Dim Padding5 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Background13 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim BorderColor5 As DevComponents.DotNetBar.Charts.Style.BorderColor = New DevComponents.DotNetBar.Charts.Style.BorderColor()
        Dim Thickness5 As DevComponents.DotNetBar.Charts.Style.Thickness = New DevComponents.DotNetBar.Charts.Style.Thickness()
        Dim Padding6 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Background14 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim BorderColor6 As DevComponents.DotNetBar.Charts.Style.BorderColor = New DevComponents.DotNetBar.Charts.Style.BorderColor()
        Dim Thickness6 As DevComponents.DotNetBar.Charts.Style.Thickness = New DevComponents.DotNetBar.Charts.Style.Thickness()
        Dim Margin2 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Padding7 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim ChartTitle2 As DevComponents.DotNetBar.Charts.ChartTitle = New DevComponents.DotNetBar.Charts.ChartTitle()
        Dim Padding8 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Background15 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background16 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background17 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background18 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background19 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background20 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background21 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background22 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmdMyCmd = New System.Windows.Forms.Button()
        Me.CMDNewCmd = New System.Windows.Forms.Button()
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
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.PanelEx21 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexCmd = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx20 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCmd2 = New System.Windows.Forms.Label()
        Me.TxtCmd1 = New System.Windows.Forms.Label()
        Me.TxtCmd0 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdSend = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TabStock = New System.Windows.Forms.TabControl()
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
        Me.TabPage7.SuspendLayout()
        Me.PanelEx21.SuspendLayout()
        CType(Me.FlexCmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx20.SuspendLayout()
        Me.TabStock.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label13.Font = New System.Drawing.Font("Lato", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(1015, 55)
        Me.Label13.TabIndex = 114
        Me.Label13.Text = "Passer commande"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdMyCmd
        '
        Me.CmdMyCmd.AllowDrop = True
        Me.CmdMyCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdMyCmd.FlatAppearance.BorderSize = 0
        Me.CmdMyCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdMyCmd.Font = New System.Drawing.Font("Lato", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdMyCmd.ForeColor = System.Drawing.Color.White
        Me.CmdMyCmd.Image = CType(resources.GetObject("CmdMyCmd.Image"), System.Drawing.Image)
        Me.CmdMyCmd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdMyCmd.Location = New System.Drawing.Point(14, 81)
        Me.CmdMyCmd.Name = "CmdMyCmd"
        Me.CmdMyCmd.Size = New System.Drawing.Size(221, 57)
        Me.CmdMyCmd.TabIndex = 87
        Me.CmdMyCmd.Text = "            Votre commande"
        Me.CmdMyCmd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdMyCmd.UseVisualStyleBackColor = True
        '
        'CMDNewCmd
        '
        Me.CMDNewCmd.AllowDrop = True
        Me.CMDNewCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CMDNewCmd.FlatAppearance.BorderSize = 0
        Me.CMDNewCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMDNewCmd.Font = New System.Drawing.Font("Lato", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDNewCmd.ForeColor = System.Drawing.Color.White
        Me.CMDNewCmd.Image = CType(resources.GetObject("CMDNewCmd.Image"), System.Drawing.Image)
        Me.CMDNewCmd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDNewCmd.Location = New System.Drawing.Point(8, 139)
        Me.CMDNewCmd.Name = "CMDNewCmd"
        Me.CMDNewCmd.Size = New System.Drawing.Size(221, 57)
        Me.CMDNewCmd.TabIndex = 86
        Me.CMDNewCmd.Text = "            Nouvelle commande"
        Me.CMDNewCmd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CMDNewCmd.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.PanelEx24)
        Me.TabPage8.Controls.Add(Me.PanelEx22)
        Me.TabPage8.Location = New System.Drawing.Point(4, 5)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(10)
        Me.TabPage8.Size = New System.Drawing.Size(766, 506)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'PanelEx24
        '
        Me.PanelEx24.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PanelEx24.Controls.Add(Me.SplitContainer3)
        Me.PanelEx24.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx24.Location = New System.Drawing.Point(10, 76)
        Me.PanelEx24.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx24.Name = "PanelEx24"
        Me.PanelEx24.Size = New System.Drawing.Size(746, 420)
        Me.PanelEx24.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx24.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx24.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx24.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.PanelEx24.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx24.Style.CornerDiameter = 20
        Me.PanelEx24.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx24.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ButtonText
        Me.PanelEx24.Style.GradientAngle = 90
        Me.PanelEx24.TabIndex = 212
        Me.PanelEx24.Text = " "
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.C1FlexGridClassic8)
        Me.SplitContainer3.Panel1.Controls.Add(Me.ChartControl1)
        Me.SplitContainer3.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.C1FlexGridClassic9)
        Me.SplitContainer3.Panel2.Controls.Add(Me.ChartControl2)
        Me.SplitContainer3.Size = New System.Drawing.Size(746, 420)
        Me.SplitContainer3.SplitterDistance = 361
        Me.SplitContainer3.TabIndex = 0
        '
        'C1FlexGridClassic8
        '
        Me.C1FlexGridClassic8.BackColor = System.Drawing.Color.White
        Me.C1FlexGridClassic8.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.C1FlexGridClassic8.BackColorBkg = System.Drawing.Color.White
        Me.C1FlexGridClassic8.BackColorFixed = System.Drawing.Color.White
        Me.C1FlexGridClassic8.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.C1FlexGridClassic8.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.C1FlexGridClassic8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridClassic8.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.C1FlexGridClassic8.FixedCols = 0
        Me.C1FlexGridClassic8.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridClassic8.GridColor = System.Drawing.Color.White
        Me.C1FlexGridClassic8.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.C1FlexGridClassic8.Location = New System.Drawing.Point(5, 355)
        Me.C1FlexGridClassic8.Name = "C1FlexGridClassic8"
        Me.C1FlexGridClassic8.NodeClosedPicture = Nothing
        Me.C1FlexGridClassic8.NodeOpenPicture = Nothing
        Me.C1FlexGridClassic8.OutlineCol = -1
        Me.C1FlexGridClassic8.Size = New System.Drawing.Size(351, 60)
        Me.C1FlexGridClassic8.StyleInfo = resources.GetString("C1FlexGridClassic8.StyleInfo")
        Me.C1FlexGridClassic8.TabIndex = 195
        Me.C1FlexGridClassic8.TreeColor = System.Drawing.Color.DarkGray
        '
        'ChartControl1
        '
        PieSeries1.Name = "Series1"
        PieSeriesPoint1.ValueX = "P0"
        PieSeriesPoint1.ValueY = New Object() {CType(80, Object)}
        PieSeriesPoint2.ValueX = "P1"
        PieSeriesPoint2.ValueY = New Object() {CType(49, Object)}
        PieSeriesPoint3.ValueX = "P2"
        PieSeriesPoint3.ValueY = New Object() {CType(59, Object)}
        PieSeriesPoint4.ValueX = "P3"
        PieSeriesPoint4.ValueY = New Object() {CType(55, Object)}
        PieSeriesPoint5.ValueX = "P4"
        PieSeriesPoint5.ValueY = New Object() {CType(67, Object)}
        PieSeries1.SeriesPoints.Add(PieSeriesPoint1)
        PieSeries1.SeriesPoints.Add(PieSeriesPoint2)
        PieSeries1.SeriesPoints.Add(PieSeriesPoint3)
        PieSeries1.SeriesPoints.Add(PieSeriesPoint4)
        PieSeries1.SeriesPoints.Add(PieSeriesPoint5)
        PieSeries1.SeriesType = DevComponents.DotNetBar.Charts.SeriesType.Pie
        PieChart1.ChartSeries.Add(PieSeries1)
        Background1.Color1 = System.Drawing.Color.White
        PieChart1.ChartVisualStyle.Background = Background1
        BorderColor1.Bottom = System.Drawing.Color.Black
        BorderColor1.Left = System.Drawing.Color.Black
        BorderColor1.Right = System.Drawing.Color.Black
        BorderColor1.Top = System.Drawing.Color.Black
        PieChart1.ChartVisualStyle.BorderColor = BorderColor1
        Thickness1.Bottom = 1
        Thickness1.Left = 1
        Thickness1.Right = 1
        Thickness1.Top = 1
        PieChart1.ChartVisualStyle.BorderThickness = Thickness1
        Padding1.Bottom = 6
        Padding1.Left = 6
        Padding1.Right = 6
        Padding1.Top = 6
        PieChart1.ChartVisualStyle.Padding = Padding1
        Background2.Color1 = System.Drawing.Color.White
        PieChart1.ContainerVisualStyles.Default.Background = Background2
        BorderColor2.Bottom = System.Drawing.Color.DimGray
        BorderColor2.Left = System.Drawing.Color.DimGray
        BorderColor2.Right = System.Drawing.Color.DimGray
        BorderColor2.Top = System.Drawing.Color.DimGray
        PieChart1.ContainerVisualStyles.Default.BorderColor = BorderColor2
        Thickness2.Bottom = 1
        Thickness2.Left = 1
        Thickness2.Right = 1
        Thickness2.Top = 1
        PieChart1.ContainerVisualStyles.Default.BorderThickness = Thickness2
        PieChart1.ContainerVisualStyles.Default.DropShadow.Enabled = DevComponents.DotNetBar.Charts.Style.Tbool.[True]
        Padding2.Bottom = 6
        Padding2.Left = 6
        Padding2.Right = 6
        Padding2.Top = 6
        PieChart1.ContainerVisualStyles.Default.Padding = Padding2
        PieChart1.IsExploded = True
        PieChart1.Legend.Alignment = DevComponents.DotNetBar.Charts.Style.Alignment.BottomCenter
        PieChart1.Legend.AlignVerticalItems = True
        Background3.Color1 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        PieChart1.Legend.ChartLegendVisualStyles.Default.Background = Background3
        BorderColor3.Bottom = System.Drawing.Color.Black
        BorderColor3.Left = System.Drawing.Color.Black
        BorderColor3.Right = System.Drawing.Color.Black
        BorderColor3.Top = System.Drawing.Color.Black
        PieChart1.Legend.ChartLegendVisualStyles.Default.BorderColor = BorderColor3
        Thickness3.Bottom = 1
        Thickness3.Left = 1
        Thickness3.Right = 1
        Thickness3.Top = 1
        PieChart1.Legend.ChartLegendVisualStyles.Default.BorderThickness = Thickness3
        Margin1.Bottom = 4
        Margin1.Left = 4
        Margin1.Right = 4
        Margin1.Top = 4
        PieChart1.Legend.ChartLegendVisualStyles.Default.Margin = Margin1
        Padding3.Bottom = 4
        Padding3.Left = 4
        Padding3.Right = 4
        Padding3.Top = 4
        PieChart1.Legend.ChartLegendVisualStyles.Default.Padding = Padding3
        PieChart1.Legend.Direction = DevComponents.DotNetBar.Charts.Direction.Horizontal
        PieChart1.Legend.MaxVerticalPct = 90.0R
        PieChart1.Legend.Placement = DevComponents.DotNetBar.Charts.Placement.Outside
        PieChart1.Legend.Visible = True
        PieChart1.Name = "PieChart1"
        ChartTitle1.ChartTitleVisualStyle.Alignment = DevComponents.DotNetBar.Charts.Style.Alignment.MiddleCenter
        ChartTitle1.ChartTitleVisualStyle.Font = New System.Drawing.Font("Georgia", 16.0!)
        Padding4.Bottom = 8
        Padding4.Left = 8
        Padding4.Right = 8
        Padding4.Top = 8
        ChartTitle1.ChartTitleVisualStyle.Padding = Padding4
        ChartTitle1.ChartTitleVisualStyle.TextColor = System.Drawing.Color.Navy
        ChartTitle1.Name = "Title1"
        ChartTitle1.Text = "Par Article"
        ChartTitle1.XyAlignment = DevComponents.DotNetBar.Charts.XyAlignment.Near
        PieChart1.Titles.Add(ChartTitle1)
        Me.ChartControl1.ChartPanel.ChartContainers.Add(PieChart1)
        Me.ChartControl1.ChartPanel.Legend.Visible = False
        Me.ChartControl1.ChartPanel.Name = "PrimaryPanel"
        Background4.Color1 = System.Drawing.Color.AliceBlue
        Me.ChartControl1.DefaultVisualStyles.HScrollBarVisualStyles.MouseOver.ArrowBackground = Background4
        Background5.Color1 = System.Drawing.Color.AliceBlue
        Me.ChartControl1.DefaultVisualStyles.HScrollBarVisualStyles.MouseOver.ThumbBackground = Background5
        Background6.Color1 = System.Drawing.Color.White
        Me.ChartControl1.DefaultVisualStyles.HScrollBarVisualStyles.SelectedMouseOver.ArrowBackground = Background6
        Background7.Color1 = System.Drawing.Color.White
        Me.ChartControl1.DefaultVisualStyles.HScrollBarVisualStyles.SelectedMouseOver.ThumbBackground = Background7
        Background8.Color1 = System.Drawing.Color.AliceBlue
        Me.ChartControl1.DefaultVisualStyles.VScrollBarVisualStyles.MouseOver.ArrowBackground = Background8
        Background9.Color1 = System.Drawing.Color.AliceBlue
        Me.ChartControl1.DefaultVisualStyles.VScrollBarVisualStyles.MouseOver.ThumbBackground = Background9
        Background10.Color1 = System.Drawing.Color.White
        Me.ChartControl1.DefaultVisualStyles.VScrollBarVisualStyles.SelectedMouseOver.ArrowBackground = Background10
        Background11.Color1 = System.Drawing.Color.White
        Me.ChartControl1.DefaultVisualStyles.VScrollBarVisualStyles.SelectedMouseOver.ThumbBackground = Background11
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartControl1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.ChartControl1.Location = New System.Drawing.Point(5, 5)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.Size = New System.Drawing.Size(351, 350)
        Me.ChartControl1.TabIndex = 194
        Me.ChartControl1.Text = "ChartControl1"
        '
        'C1FlexGridClassic9
        '
        Me.C1FlexGridClassic9.BackColor = System.Drawing.Color.White
        Me.C1FlexGridClassic9.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.C1FlexGridClassic9.BackColorBkg = System.Drawing.Color.White
        Me.C1FlexGridClassic9.BackColorFixed = System.Drawing.Color.White
        Me.C1FlexGridClassic9.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.C1FlexGridClassic9.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.C1FlexGridClassic9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridClassic9.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.C1FlexGridClassic9.FixedCols = 0
        Me.C1FlexGridClassic9.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridClassic9.GridColor = System.Drawing.Color.White
        Me.C1FlexGridClassic9.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.C1FlexGridClassic9.Location = New System.Drawing.Point(0, 350)
        Me.C1FlexGridClassic9.Name = "C1FlexGridClassic9"
        Me.C1FlexGridClassic9.NodeClosedPicture = Nothing
        Me.C1FlexGridClassic9.NodeOpenPicture = Nothing
        Me.C1FlexGridClassic9.OutlineCol = -1
        Me.C1FlexGridClassic9.Size = New System.Drawing.Size(381, 70)
        Me.C1FlexGridClassic9.StyleInfo = resources.GetString("C1FlexGridClassic9.StyleInfo")
        Me.C1FlexGridClassic9.TabIndex = 196
        Me.C1FlexGridClassic9.TreeColor = System.Drawing.Color.DarkGray
        '
        'ChartControl2
        '
        PieSeries2.Name = "Series1"
        PieSeriesPoint6.ValueX = "P0"
        PieSeriesPoint6.ValueY = New Object() {CType(80, Object)}
        PieSeriesPoint7.ValueX = "P1"
        PieSeriesPoint7.ValueY = New Object() {CType(49, Object)}
        PieSeriesPoint8.ValueX = "P2"
        PieSeriesPoint8.ValueY = New Object() {CType(59, Object)}
        PieSeriesPoint9.ValueX = "P3"
        PieSeriesPoint9.ValueY = New Object() {CType(55, Object)}
        PieSeriesPoint10.ValueX = "P4"
        PieSeriesPoint10.ValueY = New Object() {CType(67, Object)}
        PieSeries2.SeriesPoints.Add(PieSeriesPoint6)
        PieSeries2.SeriesPoints.Add(PieSeriesPoint7)
        PieSeries2.SeriesPoints.Add(PieSeriesPoint8)
        PieSeries2.SeriesPoints.Add(PieSeriesPoint9)
        PieSeries2.SeriesPoints.Add(PieSeriesPoint10)
        PieSeries2.SeriesType = DevComponents.DotNetBar.Charts.SeriesType.Pie
        PieChart2.ChartSeries.Add(PieSeries2)
        Background12.Color1 = System.Drawing.Color.White
        PieChart2.ChartVisualStyle.Background = Background12
        BorderColor4.Bottom = System.Drawing.Color.Black
        BorderColor4.Left = System.Drawing.Color.Black
        BorderColor4.Right = System.Drawing.Color.Black
        BorderColor4.Top = System.Drawing.Color.Black
        PieChart2.ChartVisualStyle.BorderColor = BorderColor4
        Thickness4.Bottom = 1
        Thickness4.Left = 1
        Thickness4.Right = 1
        Thickness4.Top = 1
        PieChart2.ChartVisualStyle.BorderThickness = Thickness4
        Padding5.Bottom = 6
        Padding5.Left = 6
        Padding5.Right = 6
        Padding5.Top = 6
        PieChart2.ChartVisualStyle.Padding = Padding5
        Background13.Color1 = System.Drawing.Color.White
        PieChart2.ContainerVisualStyles.Default.Background = Background13
        BorderColor5.Bottom = System.Drawing.Color.DimGray
        BorderColor5.Left = System.Drawing.Color.DimGray
        BorderColor5.Right = System.Drawing.Color.DimGray
        BorderColor5.Top = System.Drawing.Color.DimGray
        PieChart2.ContainerVisualStyles.Default.BorderColor = BorderColor5
        Thickness5.Bottom = 1
        Thickness5.Left = 1
        Thickness5.Right = 1
        Thickness5.Top = 1
        PieChart2.ContainerVisualStyles.Default.BorderThickness = Thickness5
        PieChart2.ContainerVisualStyles.Default.DropShadow.Enabled = DevComponents.DotNetBar.Charts.Style.Tbool.[True]
        Padding6.Bottom = 6
        Padding6.Left = 6
        Padding6.Right = 6
        Padding6.Top = 6
        PieChart2.ContainerVisualStyles.Default.Padding = Padding6
        PieChart2.IsExploded = True
        PieChart2.Legend.Alignment = DevComponents.DotNetBar.Charts.Style.Alignment.BottomCenter
        PieChart2.Legend.AlignVerticalItems = True
        Background14.Color1 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        PieChart2.Legend.ChartLegendVisualStyles.Default.Background = Background14
        BorderColor6.Bottom = System.Drawing.Color.Black
        BorderColor6.Left = System.Drawing.Color.Black
        BorderColor6.Right = System.Drawing.Color.Black
        BorderColor6.Top = System.Drawing.Color.Black
        PieChart2.Legend.ChartLegendVisualStyles.Default.BorderColor = BorderColor6
        Thickness6.Bottom = 1
        Thickness6.Left = 1
        Thickness6.Right = 1
        Thickness6.Top = 1
        PieChart2.Legend.ChartLegendVisualStyles.Default.BorderThickness = Thickness6
        Margin2.Bottom = 4
        Margin2.Left = 4
        Margin2.Right = 4
        Margin2.Top = 4
        PieChart2.Legend.ChartLegendVisualStyles.Default.Margin = Margin2
        Padding7.Bottom = 4
        Padding7.Left = 4
        Padding7.Right = 4
        Padding7.Top = 4
        PieChart2.Legend.ChartLegendVisualStyles.Default.Padding = Padding7
        PieChart2.Legend.Direction = DevComponents.DotNetBar.Charts.Direction.Horizontal
        PieChart2.Legend.MaxVerticalPct = 90.0R
        PieChart2.Legend.Placement = DevComponents.DotNetBar.Charts.Placement.Outside
        PieChart2.Legend.Visible = True
        PieChart2.Name = "PieChart1"
        ChartTitle2.ChartTitleVisualStyle.Alignment = DevComponents.DotNetBar.Charts.Style.Alignment.MiddleCenter
        ChartTitle2.ChartTitleVisualStyle.Font = New System.Drawing.Font("Georgia", 16.0!)
        Padding8.Bottom = 8
        Padding8.Left = 8
        Padding8.Right = 8
        Padding8.Top = 8
        ChartTitle2.ChartTitleVisualStyle.Padding = Padding8
        ChartTitle2.ChartTitleVisualStyle.TextColor = System.Drawing.Color.Navy
        ChartTitle2.Name = "Title1"
        ChartTitle2.Text = "Par Consommateur"
        ChartTitle2.XyAlignment = DevComponents.DotNetBar.Charts.XyAlignment.Near
        PieChart2.Titles.Add(ChartTitle2)
        Me.ChartControl2.ChartPanel.ChartContainers.Add(PieChart2)
        Me.ChartControl2.ChartPanel.Legend.Visible = False
        Me.ChartControl2.ChartPanel.Name = "PrimaryPanel"
        Background15.Color1 = System.Drawing.Color.AliceBlue
        Me.ChartControl2.DefaultVisualStyles.HScrollBarVisualStyles.MouseOver.ArrowBackground = Background15
        Background16.Color1 = System.Drawing.Color.AliceBlue
        Me.ChartControl2.DefaultVisualStyles.HScrollBarVisualStyles.MouseOver.ThumbBackground = Background16
        Background17.Color1 = System.Drawing.Color.White
        Me.ChartControl2.DefaultVisualStyles.HScrollBarVisualStyles.SelectedMouseOver.ArrowBackground = Background17
        Background18.Color1 = System.Drawing.Color.White
        Me.ChartControl2.DefaultVisualStyles.HScrollBarVisualStyles.SelectedMouseOver.ThumbBackground = Background18
        Background19.Color1 = System.Drawing.Color.AliceBlue
        Me.ChartControl2.DefaultVisualStyles.VScrollBarVisualStyles.MouseOver.ArrowBackground = Background19
        Background20.Color1 = System.Drawing.Color.AliceBlue
        Me.ChartControl2.DefaultVisualStyles.VScrollBarVisualStyles.MouseOver.ThumbBackground = Background20
        Background21.Color1 = System.Drawing.Color.White
        Me.ChartControl2.DefaultVisualStyles.VScrollBarVisualStyles.SelectedMouseOver.ArrowBackground = Background21
        Background22.Color1 = System.Drawing.Color.White
        Me.ChartControl2.DefaultVisualStyles.VScrollBarVisualStyles.SelectedMouseOver.ThumbBackground = Background22
        Me.ChartControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartControl2.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.ChartControl2.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl2.Name = "ChartControl2"
        Me.ChartControl2.Size = New System.Drawing.Size(381, 350)
        Me.ChartControl2.TabIndex = 195
        Me.ChartControl2.Text = "ChartControl2"
        '
        'PanelEx22
        '
        Me.PanelEx22.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PanelEx22.Controls.Add(Me.DateTimeInput7)
        Me.PanelEx22.Controls.Add(Me.Label58)
        Me.PanelEx22.Controls.Add(Me.DateTimeInput8)
        Me.PanelEx22.Controls.Add(Me.Label59)
        Me.PanelEx22.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx22.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx22.Location = New System.Drawing.Point(10, 10)
        Me.PanelEx22.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx22.Name = "PanelEx22"
        Me.PanelEx22.Size = New System.Drawing.Size(746, 66)
        Me.PanelEx22.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx22.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx22.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx22.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.PanelEx22.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx22.Style.CornerDiameter = 20
        Me.PanelEx22.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx22.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ButtonText
        Me.PanelEx22.Style.GradientAngle = 90
        Me.PanelEx22.TabIndex = 208
        Me.PanelEx22.Text = " "
        '
        'DateTimeInput7
        '
        '
        '
        '
        Me.DateTimeInput7.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.DateTimeInput7.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DateTimeInput7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.DateTimeInput7.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DateTimeInput7.ButtonDropDown.Visible = True
        Me.DateTimeInput7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeInput7.ForeColor = System.Drawing.Color.Black
        Me.DateTimeInput7.IsPopupCalendarOpen = False
        Me.DateTimeInput7.Location = New System.Drawing.Point(306, 7)
        '
        '
        '
        '
        '
        '
        Me.DateTimeInput7.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.DateTimeInput7.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput7.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.DateTimeInput7.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput7.Name = "DateTimeInput7"
        Me.DateTimeInput7.Size = New System.Drawing.Size(161, 27)
        Me.DateTimeInput7.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.DateTimeInput7.TabIndex = 243
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(257, 16)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(22, 16)
        Me.Label58.TabIndex = 242
        Me.Label58.Text = "au"
        '
        'DateTimeInput8
        '
        '
        '
        '
        Me.DateTimeInput8.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.DateTimeInput8.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DateTimeInput8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.DateTimeInput8.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DateTimeInput8.ButtonDropDown.Visible = True
        Me.DateTimeInput8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeInput8.ForeColor = System.Drawing.Color.Black
        Me.DateTimeInput8.IsPopupCalendarOpen = False
        Me.DateTimeInput8.Location = New System.Drawing.Point(59, 7)
        '
        '
        '
        '
        '
        '
        Me.DateTimeInput8.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.DateTimeInput8.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput8.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.DateTimeInput8.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput8.Name = "DateTimeInput8"
        Me.DateTimeInput8.Size = New System.Drawing.Size(161, 27)
        Me.DateTimeInput8.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.DateTimeInput8.TabIndex = 231
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(16, 16)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(37, 16)
        Me.Label59.TabIndex = 192
        Me.Label59.Text = "Date"
        '
        'TabPage7
        '
        Me.TabPage7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TabPage7.Controls.Add(Me.PanelEx21)
        Me.TabPage7.Controls.Add(Me.PanelEx20)
        Me.TabPage7.Location = New System.Drawing.Point(4, 5)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(10)
        Me.TabPage7.Size = New System.Drawing.Size(766, 506)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'PanelEx21
        '
        Me.PanelEx21.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PanelEx21.Controls.Add(Me.FlexCmd)
        Me.PanelEx21.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx21.Location = New System.Drawing.Point(10, 197)
        Me.PanelEx21.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx21.Name = "PanelEx21"
        Me.PanelEx21.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx21.Size = New System.Drawing.Size(746, 299)
        Me.PanelEx21.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx21.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx21.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx21.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.PanelEx21.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx21.Style.CornerDiameter = 20
        Me.PanelEx21.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx21.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ButtonText
        Me.PanelEx21.Style.GradientAngle = 90
        Me.PanelEx21.TabIndex = 208
        Me.PanelEx21.Text = " "
        '
        'FlexCmd
        '
        Me.FlexCmd.AllowBigSelection = False
        Me.FlexCmd.AllowSelection = False
        Me.FlexCmd.BackColor = System.Drawing.Color.White
        Me.FlexCmd.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexCmd.BackColorBkg = System.Drawing.Color.White
        Me.FlexCmd.BackColorFixed = System.Drawing.Color.White
        Me.FlexCmd.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexCmd.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexCmd.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexCmd.FixedCols = 0
        Me.FlexCmd.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexCmd.GridColor = System.Drawing.Color.White
        Me.FlexCmd.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexCmd.Location = New System.Drawing.Point(5, 5)
        Me.FlexCmd.Name = "FlexCmd"
        Me.FlexCmd.NodeClosedPicture = Nothing
        Me.FlexCmd.NodeOpenPicture = Nothing
        Me.FlexCmd.OutlineCol = -1
        Me.FlexCmd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexCmd.Size = New System.Drawing.Size(736, 289)
        Me.FlexCmd.StyleInfo = resources.GetString("FlexCmd.StyleInfo")
        Me.FlexCmd.TabIndex = 118
        Me.FlexCmd.TreeColor = System.Drawing.Color.DarkGray
        '
        'PanelEx20
        '
        Me.PanelEx20.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PanelEx20.Controls.Add(Me.TxtCmd2)
        Me.PanelEx20.Controls.Add(Me.TxtCmd1)
        Me.PanelEx20.Controls.Add(Me.TxtCmd0)
        Me.PanelEx20.Controls.Add(Me.Label2)
        Me.PanelEx20.Controls.Add(Me.Label1)
        Me.PanelEx20.Controls.Add(Me.CmdSend)
        Me.PanelEx20.Controls.Add(Me.Label54)
        Me.PanelEx20.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx20.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx20.Location = New System.Drawing.Point(10, 10)
        Me.PanelEx20.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx20.Name = "PanelEx20"
        Me.PanelEx20.Size = New System.Drawing.Size(746, 187)
        Me.PanelEx20.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx20.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx20.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx20.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.PanelEx20.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx20.Style.CornerDiameter = 20
        Me.PanelEx20.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx20.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ButtonText
        Me.PanelEx20.Style.GradientAngle = 90
        Me.PanelEx20.TabIndex = 204
        Me.PanelEx20.Text = " "
        '
        'TxtCmd2
        '
        Me.TxtCmd2.AutoSize = True
        Me.TxtCmd2.Font = New System.Drawing.Font("Lato", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCmd2.ForeColor = System.Drawing.Color.Black
        Me.TxtCmd2.Location = New System.Drawing.Point(606, 29)
        Me.TxtCmd2.Name = "TxtCmd2"
        Me.TxtCmd2.Size = New System.Drawing.Size(18, 19)
        Me.TxtCmd2.TabIndex = 194
        Me.TxtCmd2.Text = "0"
        '
        'TxtCmd1
        '
        Me.TxtCmd1.AutoSize = True
        Me.TxtCmd1.Font = New System.Drawing.Font("Lato", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCmd1.ForeColor = System.Drawing.Color.Black
        Me.TxtCmd1.Location = New System.Drawing.Point(143, 69)
        Me.TxtCmd1.Name = "TxtCmd1"
        Me.TxtCmd1.Size = New System.Drawing.Size(32, 19)
        Me.TxtCmd1.TabIndex = 194
        Me.TxtCmd1.Text = "Me"
        '
        'TxtCmd0
        '
        Me.TxtCmd0.AutoSize = True
        Me.TxtCmd0.Font = New System.Drawing.Font("Lato", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCmd0.ForeColor = System.Drawing.Color.Black
        Me.TxtCmd0.Location = New System.Drawing.Point(143, 29)
        Me.TxtCmd0.Name = "TxtCmd0"
        Me.TxtCmd0.Size = New System.Drawing.Size(93, 19)
        Me.TxtCmd0.TabIndex = 193
        Me.TxtCmd0.Text = "07/05/2023"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Lato", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(463, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 19)
        Me.Label2.TabIndex = 194
        Me.Label2.Text = "Nombre d'articles"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Lato", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 19)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Bénéficiaire"
        '
        'CmdSend
        '
        Me.CmdSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdSend.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSend.ForeColor = System.Drawing.Color.White
        Me.CmdSend.Location = New System.Drawing.Point(466, 113)
        Me.CmdSend.Name = "CmdSend"
        Me.CmdSend.Size = New System.Drawing.Size(121, 42)
        Me.CmdSend.TabIndex = 246
        Me.CmdSend.Text = "Envoyer"
        Me.CmdSend.UseVisualStyleBackColor = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Lato", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(16, 29)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(43, 19)
        Me.Label54.TabIndex = 192
        Me.Label54.Text = "Date"
        '
        'TabStock
        '
        Me.TabStock.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabStock.Controls.Add(Me.TabPage7)
        Me.TabStock.Controls.Add(Me.TabPage8)
        Me.TabStock.ItemSize = New System.Drawing.Size(1, 1)
        Me.TabStock.Location = New System.Drawing.Point(241, 55)
        Me.TabStock.Name = "TabStock"
        Me.TabStock.SelectedIndex = 0
        Me.TabStock.Size = New System.Drawing.Size(774, 515)
        Me.TabStock.TabIndex = 116
        '
        'FrmCmd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1015, 570)
        Me.Controls.Add(Me.CmdMyCmd)
        Me.Controls.Add(Me.TabStock)
        Me.Controls.Add(Me.CMDNewCmd)
        Me.Controls.Add(Me.Label13)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmCmd"
        Me.Text = "Passer une commande"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabPage8.ResumeLayout(False)
        Me.PanelEx24.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.C1FlexGridClassic8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGridClassic9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx22.ResumeLayout(False)
        Me.PanelEx22.PerformLayout()
        CType(Me.DateTimeInput7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateTimeInput8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.PanelEx21.ResumeLayout(False)
        CType(Me.FlexCmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx20.ResumeLayout(False)
        Me.PanelEx20.PerformLayout()
        Me.TabStock.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label13 As Label
    Friend WithEvents CmdMyCmd As Button
    Friend WithEvents CMDNewCmd As Button
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents PanelEx24 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents SplitContainer3 As SplitContainer
    Friend WithEvents C1FlexGridClassic8 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents ChartControl1 As DevComponents.DotNetBar.Charts.ChartControl
    Friend WithEvents C1FlexGridClassic9 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents ChartControl2 As DevComponents.DotNetBar.Charts.ChartControl
    Friend WithEvents PanelEx22 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents DateTimeInput7 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Label58 As Label
    Friend WithEvents DateTimeInput8 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Label59 As Label
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents PanelEx21 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx20 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CmdSend As Button
    Friend WithEvents Label54 As Label
    Friend WithEvents TabStock As TabControl
    Friend WithEvents FlexCmd As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents TxtCmd2 As Label
    Friend WithEvents TxtCmd1 As Label
    Friend WithEvents TxtCmd0 As Label
End Class
