Partial Class FrmPharm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPharm))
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
        Dim Padding3 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Padding4 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim ChartTitle1 As DevComponents.DotNetBar.Charts.ChartTitle = New DevComponents.DotNetBar.Charts.ChartTitle()
        Dim Padding5 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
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
        Dim Padding6 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Background13 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim BorderColor5 As DevComponents.DotNetBar.Charts.Style.BorderColor = New DevComponents.DotNetBar.Charts.Style.BorderColor()
        Dim Thickness5 As DevComponents.DotNetBar.Charts.Style.Thickness = New DevComponents.DotNetBar.Charts.Style.Thickness()
        Dim Padding7 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Background14 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim BorderColor6 As DevComponents.DotNetBar.Charts.Style.BorderColor = New DevComponents.DotNetBar.Charts.Style.BorderColor()
        Dim Thickness6 As DevComponents.DotNetBar.Charts.Style.Thickness = New DevComponents.DotNetBar.Charts.Style.Thickness()
        Dim Padding8 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Padding9 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim ChartTitle2 As DevComponents.DotNetBar.Charts.ChartTitle = New DevComponents.DotNetBar.Charts.ChartTitle()
        Dim Padding10 As DevComponents.DotNetBar.Charts.Style.Padding = New DevComponents.DotNetBar.Charts.Style.Padding()
        Dim Background15 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background16 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background17 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background18 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background19 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background20 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background21 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        Dim Background22 As DevComponents.DotNetBar.Charts.Style.Background = New DevComponents.DotNetBar.Charts.Style.Background()
        'ChartControl1
        PieSeries1.Name = "Series1"
        PieSeriesPoint1.ValueX = "P0"
        PieSeriesPoint1.ValueY = New Object() {80}
        PieSeriesPoint2.ValueX = "P1"
        PieSeriesPoint2.ValueY = New Object() {49}
        PieSeriesPoint3.ValueX = "P2"
        PieSeriesPoint3.ValueY = New Object() {59}
        PieSeriesPoint4.ValueX = "P3"
        PieSeriesPoint4.ValueY = New Object() {55}
        PieSeriesPoint5.ValueX = "P4"
        PieSeriesPoint5.ValueY = New Object() {67}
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
        PieChart1.ContainerVisualStyles.Default.DropShadow.Enabled = DevComponents.DotNetBar.Charts.Style.Tbool.True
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
        Padding3.Bottom = 4
        Padding3.Left = 4
        Padding3.Right = 4
        Padding3.Top = 4
        PieChart1.Legend.ChartLegendVisualStyles.Default.Margin = Padding3
        Padding4.Bottom = 4
        Padding4.Left = 4
        Padding4.Right = 4
        Padding4.Top = 4
        PieChart1.Legend.ChartLegendVisualStyles.Default.Padding = Padding4
        PieChart1.Legend.Direction = DevComponents.DotNetBar.Charts.Direction.Vertical
        PieChart1.Legend.MaxVerticalPct = 90.0R
        PieChart1.Legend.Placement = DevComponents.DotNetBar.Charts.Placement.FarInside
        PieChart1.Legend.Visible = True
        PieChart1.Name = "PieChart1"
        ChartTitle1.ChartTitleVisualStyle.Alignment = DevComponents.DotNetBar.Charts.Style.Alignment.MiddleCenter
        ChartTitle1.ChartTitleVisualStyle.Font = New System.Drawing.Font("Georgia", 16.0!)
        Padding5.Bottom = 8
        Padding5.Left = 8
        Padding5.Right = 8
        Padding5.Top = 8
        ChartTitle1.ChartTitleVisualStyle.Padding = Padding5
        ChartTitle1.ChartTitleVisualStyle.TextColor = System.Drawing.Color.Navy
        ChartTitle1.Name = "Title1"
        ChartTitle1.Text = "Par Article"
        ChartTitle1.XyAlignment = DevComponents.DotNetBar.Charts.XyAlignment.Top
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
        Me.ChartControl1.Location = New System.Drawing.Point(7, 6)
        Me.ChartControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.Size = New System.Drawing.Size(696, 431)
        Me.ChartControl1.TabIndex = 194
        Me.ChartControl1.Text = "ChartControl1"
        'C1FlexGridClassic9
        Me.C1FlexGridClassic9.BackColor = System.Drawing.Color.White
        Me.C1FlexGridClassic9.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.C1FlexGridClassic9.BackColorBkg = System.Drawing.Color.White
        Me.C1FlexGridClassic9.BackColorFixed = System.Drawing.Color.White
        Me.C1FlexGridClassic9.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.C1FlexGridClassic9.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.C1FlexGridClassic9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridClassic9.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.C1FlexGridClassic9.FixedCols = 0
        Me.C1FlexGridClassic9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridClassic9.GridColor = System.Drawing.Color.White
        Me.C1FlexGridClassic9.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.C1FlexGridClassic9.Location = New System.Drawing.Point(0, 431)
        Me.C1FlexGridClassic9.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGridClassic9.Name = "C1FlexGridClassic9"
        Me.C1FlexGridClassic9.NodeClosedPicture = Nothing
        Me.C1FlexGridClassic9.NodeOpenPicture = Nothing
        Me.C1FlexGridClassic9.OutlineCol = -1
        Me.C1FlexGridClassic9.Size = New System.Drawing.Size(773, 298)
        Me.C1FlexGridClassic9.StyleInfo = resources.GetString("C1FlexGridClassic9.StyleInfo")
        Me.C1FlexGridClassic9.TabIndex = 196
        Me.C1FlexGridClassic9.TreeColor = System.Drawing.Color.DarkGray
        'ChartControl2
        PieSeries2.Name = "Series1"
        PieSeriesPoint6.ValueX = "P0"
        PieSeriesPoint6.ValueY = New Object() {80}
        PieSeriesPoint7.ValueX = "P1"
        PieSeriesPoint7.ValueY = New Object() {49}
        PieSeriesPoint8.ValueX = "P2"
        PieSeriesPoint8.ValueY = New Object() {59}
        PieSeriesPoint9.ValueX = "P3"
        PieSeriesPoint9.ValueY = New Object() {55}
        PieSeriesPoint10.ValueX = "P4"
        PieSeriesPoint10.ValueY = New Object() {67}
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
        Padding6.Bottom = 6
        Padding6.Left = 6
        Padding6.Right = 6
        Padding6.Top = 6
        PieChart2.ChartVisualStyle.Padding = Padding6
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
        PieChart2.ContainerVisualStyles.Default.DropShadow.Enabled = DevComponents.DotNetBar.Charts.Style.Tbool.True
        Padding7.Bottom = 6
        Padding7.Left = 6
        Padding7.Right = 6
        Padding7.Top = 6
        PieChart2.ContainerVisualStyles.Default.Padding = Padding7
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
        Padding8.Bottom = 4
        Padding8.Left = 4
        Padding8.Right = 4
        Padding8.Top = 4
        PieChart2.Legend.ChartLegendVisualStyles.Default.Margin = Padding8
        Padding9.Bottom = 4
        Padding9.Left = 4
        Padding9.Right = 4
        Padding9.Top = 4
        PieChart2.Legend.ChartLegendVisualStyles.Default.Padding = Padding9
        PieChart2.Legend.Direction = DevComponents.DotNetBar.Charts.Direction.Vertical
        PieChart2.Legend.MaxVerticalPct = 90.0R
        PieChart2.Legend.Placement = DevComponents.DotNetBar.Charts.Placement.FarInside
        PieChart2.Legend.Visible = True
        PieChart2.Name = "PieChart1"
        ChartTitle2.ChartTitleVisualStyle.Alignment = DevComponents.DotNetBar.Charts.Style.Alignment.MiddleCenter
        ChartTitle2.ChartTitleVisualStyle.Font = New System.Drawing.Font("Georgia", 16.0!)
        Padding10.Bottom = 8
        Padding10.Left = 8
        Padding10.Right = 8
        Padding10.Top = 8
        ChartTitle2.ChartTitleVisualStyle.Padding = Padding10
        ChartTitle2.ChartTitleVisualStyle.TextColor = System.Drawing.Color.Navy
        ChartTitle2.Name = "Title1"
        ChartTitle2.Text = "Par Consommateur"
        ChartTitle2.XyAlignment = DevComponents.DotNetBar.Charts.XyAlignment.Top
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
        Me.ChartControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.ChartControl2.Name = "ChartControl2"
        Me.ChartControl2.Size = New System.Drawing.Size(773, 431)
        Me.ChartControl2.TabIndex = 195
        Me.ChartControl2.Text = "ChartControl2"
        'PanelEx22
        Me.PanelEx22.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx22.Controls.Add(Me.DateTimeInput7)
        Me.PanelEx22.Controls.Add(Me.Label58)
        Me.PanelEx22.Controls.Add(Me.DateTimeInput8)
        Me.PanelEx22.Controls.Add(Me.Label59)
        Me.PanelEx22.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx22.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx22.Location = New System.Drawing.Point(13, 12)
        Me.PanelEx22.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx22.Name = "PanelEx22"
        Me.PanelEx22.Size = New System.Drawing.Size(1488, 81)
        Me.PanelEx22.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx22.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx22.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx22.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx22.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx22.Style.CornerDiameter = 20
        Me.PanelEx22.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx22.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx22.Style.GradientAngle = 90
        Me.PanelEx22.TabIndex = 208
        Me.PanelEx22.Text = " "
        'DateTimeInput7
        Me.DateTimeInput7.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.DateTimeInput7.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DateTimeInput7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.DateTimeInput7.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DateTimeInput7.ButtonDropDown.Visible = True
        Me.DateTimeInput7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeInput7.ForeColor = System.Drawing.Color.Black
        Me.DateTimeInput7.IsPopupCalendarOpen = False
        Me.DateTimeInput7.Location = New System.Drawing.Point(408, 9)
        Me.DateTimeInput7.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimeInput7.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput7.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput7.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.DateTimeInput7.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput7.Name = "DateTimeInput7"
        Me.DateTimeInput7.Size = New System.Drawing.Size(215, 32)
        Me.DateTimeInput7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DateTimeInput7.TabIndex = 243
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(343, 20)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(27, 20)
        Me.Label58.TabIndex = 242
        Me.Label58.Text = "au"
        'DateTimeInput8
        Me.DateTimeInput8.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.DateTimeInput8.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DateTimeInput8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.DateTimeInput8.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DateTimeInput8.ButtonDropDown.Visible = True
        Me.DateTimeInput8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeInput8.ForeColor = System.Drawing.Color.Black
        Me.DateTimeInput8.IsPopupCalendarOpen = False
        Me.DateTimeInput8.Location = New System.Drawing.Point(79, 9)
        Me.DateTimeInput8.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimeInput8.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput8.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput8.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.DateTimeInput8.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput8.Name = "DateTimeInput8"
        Me.DateTimeInput8.Size = New System.Drawing.Size(215, 32)
        Me.DateTimeInput8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DateTimeInput8.TabIndex = 231
        'Label59
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(21, 20)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(45, 20)
        Me.Label59.TabIndex = 192
        Me.Label59.Text = "Date"
        'TabPage9
        Me.TabPage9.Controls.Add(Me.PanelEx26)
        Me.TabPage9.Controls.Add(Me.PanelEx25)
        Me.TabPage9.Location = New System.Drawing.Point(4, 4)
        Me.TabPage9.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(13, 12, 13, 12)
        Me.TabPage9.Size = New System.Drawing.Size(1514, 834)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.UseVisualStyleBackColor = True
        'PanelEx26
        Me.PanelEx26.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx26.Controls.Add(Me.FlexInv)
        Me.PanelEx26.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx26.Location = New System.Drawing.Point(13, 188)
        Me.PanelEx26.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx26.Name = "PanelEx26"
        Me.PanelEx26.Size = New System.Drawing.Size(1488, 634)
        Me.PanelEx26.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx26.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx26.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx26.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx26.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx26.Style.CornerDiameter = 20
        Me.PanelEx26.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx26.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx26.Style.GradientAngle = 90
        Me.PanelEx26.TabIndex = 224
        Me.PanelEx26.Text = " "
        'FlexInv
        Me.FlexInv.BackColor = System.Drawing.Color.White
        Me.FlexInv.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexInv.BackColorBkg = System.Drawing.Color.White
        Me.FlexInv.BackColorFixed = System.Drawing.Color.White
        Me.FlexInv.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexInv.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexInv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexInv.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.FlexInv.FixedCols = 0
        Me.FlexInv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexInv.GridColor = System.Drawing.Color.White
        Me.FlexInv.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexInv.Location = New System.Drawing.Point(0, 0)
        Me.FlexInv.Margin = New System.Windows.Forms.Padding(4)
        Me.FlexInv.Name = "FlexInv"
        Me.FlexInv.NodeClosedPicture = Nothing
        Me.FlexInv.NodeOpenPicture = Nothing
        Me.FlexInv.OutlineCol = -1
        Me.FlexInv.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexInv.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        Me.FlexInv.Size = New System.Drawing.Size(1488, 634)
        Me.FlexInv.StyleInfo = resources.GetString("FlexInv.StyleInfo")
        Me.FlexInv.TabIndex = 196
        Me.FlexInv.TreeColor = System.Drawing.Color.DarkGray
        'PanelEx25
        Me.PanelEx25.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx25.Controls.Add(Me.PanelEx7)
        Me.PanelEx25.Controls.Add(Me.Label60)
        Me.PanelEx25.Controls.Add(Me.CmdInvVal)
        Me.PanelEx25.Controls.Add(Me.CmdInvExp)
        Me.PanelEx25.Controls.Add(Me.CmdInvPrt)
        Me.PanelEx25.Controls.Add(Me.CmdInvN)
        Me.PanelEx25.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx25.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx25.Location = New System.Drawing.Point(13, 12)
        Me.PanelEx25.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx25.Name = "PanelEx25"
        Me.PanelEx25.Size = New System.Drawing.Size(1488, 176)
        Me.PanelEx25.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx25.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx25.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx25.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx25.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx25.Style.CornerDiameter = 20
        Me.PanelEx25.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx25.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx25.Style.GradientAngle = 90
        Me.PanelEx25.TabIndex = 220
        Me.PanelEx25.Text = " "
        'PanelEx7
        Me.PanelEx7.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx7.Controls.Add(Me.ListFamInv)
        Me.PanelEx7.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx7.Location = New System.Drawing.Point(27, 106)
        Me.PanelEx7.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx7.Name = "PanelEx7"
        Me.PanelEx7.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.PanelEx7.Size = New System.Drawing.Size(388, 46)
        Me.PanelEx7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx7.Style.GradientAngle = 90
        Me.PanelEx7.TabIndex = 257
        Me.PanelEx7.Text = " "
        'ListFamInv
        Me.ListFamInv.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ListFamInv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListFamInv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ListFamInv.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListFamInv.FormattingEnabled = True
        Me.ListFamInv.Location = New System.Drawing.Point(7, 6)
        Me.ListFamInv.Margin = New System.Windows.Forms.Padding(4)
        Me.ListFamInv.Name = "ListFamInv"
        Me.ListFamInv.Size = New System.Drawing.Size(374, 32)
        Me.ListFamInv.TabIndex = 175
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(23, 85)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(73, 20)
        Me.Label60.TabIndex = 194
        Me.Label60.Text = "Famille :"
        'CmdInvVal
        Me.CmdInvVal.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdInvVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInvVal.ForeColor = System.Drawing.Color.White
        Me.CmdInvVal.Location = New System.Drawing.Point(660, 15)
        Me.CmdInvVal.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdInvVal.Name = "CmdInvVal"
        Me.CmdInvVal.Size = New System.Drawing.Size(180, 52)
        Me.CmdInvVal.TabIndex = 220
        Me.CmdInvVal.Text = "Valider"
        Me.CmdInvVal.UseVisualStyleBackColor = False
        'CmdInvExp
        Me.CmdInvExp.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdInvExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInvExp.ForeColor = System.Drawing.Color.White
        Me.CmdInvExp.Location = New System.Drawing.Point(448, 15)
        Me.CmdInvExp.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdInvExp.Name = "CmdInvExp"
        Me.CmdInvExp.Size = New System.Drawing.Size(180, 52)
        Me.CmdInvExp.TabIndex = 219
        Me.CmdInvExp.Text = "Exporter"
        Me.CmdInvExp.UseVisualStyleBackColor = False
        'CmdInvPrt
        Me.CmdInvPrt.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdInvPrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInvPrt.ForeColor = System.Drawing.Color.White
        Me.CmdInvPrt.Location = New System.Drawing.Point(235, 15)
        Me.CmdInvPrt.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdInvPrt.Name = "CmdInvPrt"
        Me.CmdInvPrt.Size = New System.Drawing.Size(180, 52)
        Me.CmdInvPrt.TabIndex = 218
        Me.CmdInvPrt.Text = "Imprimer"
        Me.CmdInvPrt.UseVisualStyleBackColor = False
        'CmdInvN
        Me.CmdInvN.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdInvN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInvN.ForeColor = System.Drawing.Color.White
        Me.CmdInvN.Location = New System.Drawing.Point(27, 15)
        Me.CmdInvN.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdInvN.Name = "CmdInvN"
        Me.CmdInvN.Size = New System.Drawing.Size(180, 52)
        Me.CmdInvN.TabIndex = 217
        Me.CmdInvN.Text = "Nouvel inventaire"
        Me.CmdInvN.UseVisualStyleBackColor = False
        'Panel3
        Me.Panel3.Controls.Add(Me.TabStock)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(305, 70)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1522, 852)
        Me.Panel3.TabIndex = 130
        'MenuPicsAchatDell
        Me.MenuPicsAchatDell.Name = "MenuPicsAchatDell"
        Me.MenuPicsAchatDell.Size = New System.Drawing.Size(129, 22)
        Me.MenuPicsAchatDell.Text = "Supprimer"
    End Sub

#End Region

End Class
