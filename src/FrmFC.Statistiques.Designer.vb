Partial Class FrmFC
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFC))
        Me.FlexStatGen.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexStatGen.BackColorBkg = System.Drawing.Color.White
        Me.FlexStatGen.BackColorFixed = System.Drawing.Color.White
        Me.FlexStatGen.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexStatGen.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexStatGen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexStatGen.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexStatGen.FixedCols = 0
        Me.FlexStatGen.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexStatGen.GridColor = System.Drawing.Color.White
        Me.FlexStatGen.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexStatGen.Location = New System.Drawing.Point(0, 30)
        Me.FlexStatGen.Name = "FlexStatGen"
        Me.FlexStatGen.NodeClosedPicture = Nothing
        Me.FlexStatGen.NodeOpenPicture = Nothing
        Me.FlexStatGen.OutlineCol = -1
        Me.FlexStatGen.RowHeightMin = 40
        Me.FlexStatGen.Size = New System.Drawing.Size(1134, 399)
        Me.FlexStatGen.StyleInfo = resources.GetString("FlexStatGen.StyleInfo")
        Me.FlexStatGen.TabIndex = 196
        Me.FlexStatGen.TreeColor = System.Drawing.Color.DarkGray
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.FlexSoinsStat)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.FlexMedStat)
        Me.SplitContainer3.Size = New System.Drawing.Size(1134, 273)
        Me.SplitContainer3.SplitterDistance = 547
        Me.SplitContainer3.TabIndex = 0
        '
        'FlexSoinsStat
        '
        Me.FlexSoinsStat.AllowBigSelection = False
        Me.FlexSoinsStat.AllowSelection = False
        Me.FlexSoinsStat.BackColor = System.Drawing.Color.White
        Me.FlexSoinsStat.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexSoinsStat.BackColorBkg = System.Drawing.Color.White
        Me.FlexSoinsStat.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FlexSoinsStat.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexSoinsStat.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexSoinsStat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexSoinsStat.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.FlexSoinsStat.FixedCols = 0
        Me.FlexSoinsStat.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexSoinsStat.GridColor = System.Drawing.Color.White
        Me.FlexSoinsStat.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexSoinsStat.Location = New System.Drawing.Point(0, 0)
        Me.FlexSoinsStat.Name = "FlexSoinsStat"
        Me.FlexSoinsStat.NodeClosedPicture = Nothing
        Me.FlexSoinsStat.NodeOpenPicture = Nothing
        Me.FlexSoinsStat.OutlineCol = -1
        Me.FlexSoinsStat.RowHeightMin = 30
        Me.FlexSoinsStat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexSoinsStat.Size = New System.Drawing.Size(547, 273)
        Me.FlexSoinsStat.StyleInfo = resources.GetString("FlexSoinsStat.StyleInfo")
        Me.FlexSoinsStat.TabIndex = 198
        Me.FlexSoinsStat.TreeColor = System.Drawing.Color.DarkGray
        '
        'FlexMedStat
        '
        Me.FlexMedStat.AllowBigSelection = False
        Me.FlexMedStat.AllowSelection = False
        Me.FlexMedStat.BackColor = System.Drawing.Color.White
        Me.FlexMedStat.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexMedStat.BackColorBkg = System.Drawing.Color.White
        Me.FlexMedStat.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FlexMedStat.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexMedStat.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexMedStat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexMedStat.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.FlexMedStat.FixedCols = 0
        Me.FlexMedStat.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexMedStat.GridColor = System.Drawing.Color.White
        Me.FlexMedStat.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexMedStat.Location = New System.Drawing.Point(0, 0)
        Me.FlexMedStat.Name = "FlexMedStat"
        Me.FlexMedStat.NodeClosedPicture = Nothing
        Me.FlexMedStat.NodeOpenPicture = Nothing
        Me.FlexMedStat.OutlineCol = -1
        Me.FlexMedStat.RowHeightMin = 30
        Me.FlexMedStat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexMedStat.Size = New System.Drawing.Size(583, 273)
        Me.FlexMedStat.StyleInfo = resources.GetString("FlexMedStat.StyleInfo")
        Me.FlexMedStat.TabIndex = 197
        Me.FlexMedStat.TreeColor = System.Drawing.Color.DarkGray
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.FlowLayoutPanel3)
        Me.TabPage6.Controls.Add(Me.FlowLayoutPanel2)
        Me.TabPage6.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabPage6.Controls.Add(Me.Panel27)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1154, 762)
        Me.TabPage6.TabIndex = 12
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.FlowLayoutPanel3.Controls.Add(Me.FlexPatAdr)
        Me.FlowLayoutPanel3.Controls.Add(Me.FlexPatGrp)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 406)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Padding = New System.Windows.Forms.Padding(10)
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(1148, 353)
        Me.FlowLayoutPanel3.TabIndex = 407
        Me.FlowLayoutPanel3.WrapContents = False
        '
        'FlexPatAdr
        '
        Me.FlexPatAdr.AllowBigSelection = False
        Me.FlexPatAdr.AllowSelection = False
        Me.FlexPatAdr.BackColor = System.Drawing.Color.White
        Me.FlexPatAdr.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexPatAdr.BackColorBkg = System.Drawing.Color.White
        Me.FlexPatAdr.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FlexPatAdr.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.FlexPatAdr.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexPatAdr.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.FlexPatAdr.FixedCols = 0
        Me.FlexPatAdr.FixedRows = 2
        Me.FlexPatAdr.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexPatAdr.GridColor = System.Drawing.Color.White
        Me.FlexPatAdr.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexPatAdr.Location = New System.Drawing.Point(13, 13)
        Me.FlexPatAdr.Name = "FlexPatAdr"
        Me.FlexPatAdr.NodeClosedPicture = Nothing
        Me.FlexPatAdr.NodeOpenPicture = Nothing
        Me.FlexPatAdr.OutlineCol = -1
        Me.FlexPatAdr.RowHeightMin = 30
        Me.FlexPatAdr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexPatAdr.Size = New System.Drawing.Size(499, 273)
        Me.FlexPatAdr.StyleInfo = resources.GetString("FlexPatAdr.StyleInfo")
        Me.FlexPatAdr.TabIndex = 199
        Me.FlexPatAdr.TreeColor = System.Drawing.Color.DarkGray
        '
        'FlexPatGrp
        '
        Me.FlexPatGrp.AllowBigSelection = False
        Me.FlexPatGrp.AllowSelection = False
        Me.FlexPatGrp.BackColor = System.Drawing.Color.White
        Me.FlexPatGrp.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexPatGrp.BackColorBkg = System.Drawing.Color.White
        Me.FlexPatGrp.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FlexPatGrp.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.FlexPatGrp.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexPatGrp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexPatGrp.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.FlexPatGrp.FixedCols = 0
        Me.FlexPatGrp.FixedRows = 2
        Me.FlexPatGrp.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexPatGrp.GridColor = System.Drawing.Color.White
        Me.FlexPatGrp.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexPatGrp.Location = New System.Drawing.Point(518, 13)
        Me.FlexPatGrp.Name = "FlexPatGrp"
        Me.FlexPatGrp.NodeClosedPicture = Nothing
        Me.FlexPatGrp.NodeOpenPicture = Nothing
        Me.FlexPatGrp.OutlineCol = -1
        Me.FlexPatGrp.RowHeightMin = 30
        Me.FlexPatGrp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexPatGrp.Size = New System.Drawing.Size(495, 273)
        Me.FlexPatGrp.StyleInfo = resources.GetString("FlexPatGrp.StyleInfo")
        Me.FlexPatGrp.TabIndex = 200
        Me.FlexPatGrp.TreeColor = System.Drawing.Color.DarkGray
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.FlowLayoutPanel2.Controls.Add(Me.FlexPatHF)
        Me.FlowLayoutPanel2.Controls.Add(Me.FlexPatAge)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 191)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Padding = New System.Windows.Forms.Padding(10)
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(1148, 215)
        Me.FlowLayoutPanel2.TabIndex = 406
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'FlexPatHF
        '
        Me.FlexPatHF.AllowBigSelection = False
        Me.FlexPatHF.AllowSelection = False
        Me.FlexPatHF.BackColor = System.Drawing.Color.White
        Me.FlexPatHF.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexPatHF.BackColorBkg = System.Drawing.Color.White
        Me.FlexPatHF.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FlexPatHF.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.FlexPatHF.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexPatHF.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexPatHF.FixedCols = 0
        Me.FlexPatHF.FixedRows = 2
        Me.FlexPatHF.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexPatHF.GridColor = System.Drawing.Color.White
        Me.FlexPatHF.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexPatHF.Location = New System.Drawing.Point(13, 13)
        Me.FlexPatHF.Name = "FlexPatHF"
        Me.FlexPatHF.NodeClosedPicture = Nothing
        Me.FlexPatHF.NodeOpenPicture = Nothing
        Me.FlexPatHF.OutlineCol = -1
        Me.FlexPatHF.RowHeightMin = 30
        Me.FlexPatHF.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FlexPatHF.Size = New System.Drawing.Size(499, 189)
        Me.FlexPatHF.StyleInfo = resources.GetString("FlexPatHF.StyleInfo")
        Me.FlexPatHF.TabIndex = 199
        Me.FlexPatHF.TreeColor = System.Drawing.Color.DarkGray
        '
        'FlexPatAge
        '
        Me.FlexPatAge.AllowBigSelection = False
        Me.FlexPatAge.AllowSelection = False
        Me.FlexPatAge.BackColor = System.Drawing.Color.White
        Me.FlexPatAge.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexPatAge.BackColorBkg = System.Drawing.Color.White
        Me.FlexPatAge.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FlexPatAge.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.FlexPatAge.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexPatAge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexPatAge.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.FlexPatAge.FixedCols = 0
        Me.FlexPatAge.FixedRows = 2
        Me.FlexPatAge.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexPatAge.GridColor = System.Drawing.Color.White
        Me.FlexPatAge.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexPatAge.Location = New System.Drawing.Point(518, 13)
        Me.FlexPatAge.Name = "FlexPatAge"
        Me.FlexPatAge.NodeClosedPicture = Nothing
        Me.FlexPatAge.NodeOpenPicture = Nothing
        Me.FlexPatAge.OutlineCol = -1
        Me.FlexPatAge.RowHeightMin = 30
        Me.FlexPatAge.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexPatAge.Size = New System.Drawing.Size(495, 189)
        Me.FlexPatAge.StyleInfo = resources.GetString("FlexPatAge.StyleInfo")
        Me.FlexPatAge.TabIndex = 200
        Me.FlexPatAge.TreeColor = System.Drawing.Color.DarkGray
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.FlowLayoutPanel1.Controls.Add(Me.Pan1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Pan2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Pan3)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 49)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(10)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1148, 142)
        Me.FlowLayoutPanel1.TabIndex = 405
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'Pan1
        '
        Me.Pan1.BackgroundImage = CType(resources.GetObject("Pan1.BackgroundImage"), System.Drawing.Image)
        Me.Pan1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pan1.Controls.Add(Me.TxtPat0)
        Me.Pan1.Controls.Add(Me.Label18)
        Me.Pan1.Location = New System.Drawing.Point(13, 13)
        Me.Pan1.Name = "Pan1"
        Me.Pan1.Padding = New System.Windows.Forms.Padding(20)
        Me.Pan1.Size = New System.Drawing.Size(286, 116)
        Me.Pan1.TabIndex = 387
        '
        'TxtPat0
        '
        Me.TxtPat0.BackColor = System.Drawing.Color.Transparent
        Me.TxtPat0.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtPat0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPat0.Location = New System.Drawing.Point(20, 42)
        Me.TxtPat0.Name = "TxtPat0"
        Me.TxtPat0.Size = New System.Drawing.Size(246, 54)
        Me.TxtPat0.TabIndex = 1
        Me.TxtPat0.Text = "0"
        Me.TxtPat0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(20, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(246, 22)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Total patients"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pan2
        '
        Me.Pan2.BackgroundImage = CType(resources.GetObject("Pan2.BackgroundImage"), System.Drawing.Image)
        Me.Pan2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pan2.Controls.Add(Me.TxtPat1)
        Me.Pan2.Controls.Add(Me.Label42)
        Me.Pan2.Location = New System.Drawing.Point(305, 13)
        Me.Pan2.Name = "Pan2"
        Me.Pan2.Padding = New System.Windows.Forms.Padding(20)
        Me.Pan2.Size = New System.Drawing.Size(286, 116)
        Me.Pan2.TabIndex = 388
        '
        'TxtPat1
        '
        Me.TxtPat1.BackColor = System.Drawing.Color.Transparent
        Me.TxtPat1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtPat1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPat1.Location = New System.Drawing.Point(20, 42)
        Me.TxtPat1.Name = "TxtPat1"
        Me.TxtPat1.Size = New System.Drawing.Size(246, 54)
        Me.TxtPat1.TabIndex = 1
        Me.TxtPat1.Text = "0"
        Me.TxtPat1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(20, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(246, 22)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Nouveaux cette année"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pan3
        '
        Me.Pan3.BackgroundImage = CType(resources.GetObject("Pan3.BackgroundImage"), System.Drawing.Image)
        Me.Pan3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pan3.Controls.Add(Me.TxtPat2)
        Me.Pan3.Controls.Add(Me.Label45)
        Me.Pan3.Location = New System.Drawing.Point(597, 13)
        Me.Pan3.Name = "Pan3"
        Me.Pan3.Padding = New System.Windows.Forms.Padding(20)
        Me.Pan3.Size = New System.Drawing.Size(286, 116)
        Me.Pan3.TabIndex = 389
        '
        'TxtPat2
        '
        Me.TxtPat2.BackColor = System.Drawing.Color.Transparent
        Me.TxtPat2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtPat2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPat2.Location = New System.Drawing.Point(20, 42)
        Me.TxtPat2.Name = "TxtPat2"
        Me.TxtPat2.Size = New System.Drawing.Size(246, 54)
        Me.TxtPat2.TabIndex = 1
        Me.TxtPat2.Text = "0"
        Me.TxtPat2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(20, 20)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(246, 22)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Nouveaux ce mois"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel27.Controls.Add(Me.CmdExportTel)
        Me.Panel27.Controls.Add(Me.CmdExportPat)
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel27.Location = New System.Drawing.Point(3, 3)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(1148, 46)
        Me.Panel27.TabIndex = 403
        '
        'CmdExportTel
        '
        Me.CmdExportTel.AutoSize = True
        Me.CmdExportTel.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdExportTel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdExportTel.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdExportTel.FlatAppearance.BorderSize = 0
        Me.CmdExportTel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExportTel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExportTel.ForeColor = System.Drawing.Color.White
        Me.CmdExportTel.Location = New System.Drawing.Point(215, 0)
        Me.CmdExportTel.Name = "CmdExportTel"
        Me.CmdExportTel.Size = New System.Drawing.Size(253, 46)
        Me.CmdExportTel.TabIndex = 280
        Me.CmdExportTel.Text = "Exporter le repertoire téléphonique"
        Me.CmdExportTel.UseVisualStyleBackColor = False
        '
        'CmdExportPat
        '
        Me.CmdExportPat.AutoSize = True
        Me.CmdExportPat.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdExportPat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdExportPat.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdExportPat.FlatAppearance.BorderSize = 0
        Me.CmdExportPat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExportPat.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExportPat.ForeColor = System.Drawing.Color.White
        Me.CmdExportPat.Location = New System.Drawing.Point(0, 0)
        Me.CmdExportPat.Name = "CmdExportPat"
        Me.CmdExportPat.Size = New System.Drawing.Size(215, 46)
        Me.CmdExportPat.TabIndex = 270
        Me.CmdExportPat.Text = "Exporter la liste des patients"
        Me.CmdExportPat.UseVisualStyleBackColor = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel35)
        Me.TabPage7.Controls.Add(Me.Panel34)
        Me.TabPage7.Controls.Add(Me.Flayot2)
        Me.TabPage7.Controls.Add(Me.Panel29)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1154, 762)
        Me.TabPage7.TabIndex = 13
        Me.TabPage7.Text = "StatMed"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel35.Controls.Add(Me.PanelEx20)
        Me.Panel35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel35.Location = New System.Drawing.Point(0, 513)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Padding = New System.Windows.Forms.Padding(10, 0, 20, 20)
        Me.Panel35.Size = New System.Drawing.Size(1154, 249)
        Me.Panel35.TabIndex = 392
        '
        'PanelEx20
        '
        Me.PanelEx20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelEx20.CanvasColor = System.Drawing.Color.WhiteSmoke
        Me.PanelEx20.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx20.Controls.Add(Me.PanelEx16)
        Me.PanelEx20.Controls.Add(Me.Label70)
        Me.PanelEx20.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx20.Location = New System.Drawing.Point(10, 0)
        Me.PanelEx20.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx20.Name = "PanelEx20"
        Me.PanelEx20.Padding = New System.Windows.Forms.Padding(20, 40, 20, 10)
        Me.PanelEx20.Size = New System.Drawing.Size(1124, 229)
        Me.PanelEx20.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx20.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx20.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx20.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx20.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx20.Style.CornerDiameter = 20
        Me.PanelEx20.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx20.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx20.Style.GradientAngle = 90
        Me.PanelEx20.TabIndex = 398
        Me.PanelEx20.Text = " "
        '
        'PanelEx16
        '
        Me.PanelEx16.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx16.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx16.Controls.Add(Me.FlexSM)
        Me.PanelEx16.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx16.Location = New System.Drawing.Point(20, 40)
        Me.PanelEx16.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx16.Name = "PanelEx16"
        Me.PanelEx16.Size = New System.Drawing.Size(1084, 179)
        Me.PanelEx16.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx16.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelEx16.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx16.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx16.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelEx16.Style.CornerDiameter = 20
        Me.PanelEx16.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx16.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx16.Style.GradientAngle = 90
        Me.PanelEx16.TabIndex = 250
        Me.PanelEx16.Text = " "
        '
        'FlexSM
        '
        Me.FlexSM.AllowBigSelection = False
        Me.FlexSM.AllowSelection = False
        Me.FlexSM.BackColor = System.Drawing.Color.White
        Me.FlexSM.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexSM.BackColorBkg = System.Drawing.Color.White
        Me.FlexSM.BackColorFixed = System.Drawing.Color.Gainsboro
        Me.FlexSM.BackColorSel = System.Drawing.Color.Silver
        Me.FlexSM.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexSM.Cols = 3
        Me.FlexSM.ColumnInfo = "3,0,0,0,0,-1,Columns:"
        Me.FlexSM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexSM.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexSM.FixedCols = 0
        Me.FlexSM.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexSM.GridColor = System.Drawing.Color.White
        Me.FlexSM.GridColorFixed = System.Drawing.Color.White
        Me.FlexSM.Location = New System.Drawing.Point(0, 0)
        Me.FlexSM.Name = "FlexSM"
        Me.FlexSM.NodeClosedPicture = Nothing
        Me.FlexSM.NodeOpenPicture = Nothing
        Me.FlexSM.OutlineCol = -1
        Me.FlexSM.RowHeightMin = 30
        Me.FlexSM.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FlexSM.Size = New System.Drawing.Size(1084, 179)
        Me.FlexSM.StyleInfo = resources.GetString("FlexSM.StyleInfo")
        Me.FlexSM.TabIndex = 200
        Me.FlexSM.TreeColor = System.Drawing.Color.DarkGray
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(6, 5)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(326, 25)
        Me.Label70.TabIndex = 246
        Me.Label70.Text = "Performance patients  / traitements"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel34.Controls.Add(Me.PanelEx19)
        Me.Panel34.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel34.Location = New System.Drawing.Point(0, 289)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Padding = New System.Windows.Forms.Padding(10, 0, 20, 20)
        Me.Panel34.Size = New System.Drawing.Size(1154, 224)
        Me.Panel34.TabIndex = 391
        '
        'PanelEx19
        '
        Me.PanelEx19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelEx19.CanvasColor = System.Drawing.Color.WhiteSmoke
        Me.PanelEx19.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx19.Controls.Add(Me.PanelEx15)
        Me.PanelEx19.Controls.Add(Me.Label69)
        Me.PanelEx19.Controls.Add(Me.PanelEx14)
        Me.PanelEx19.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx19.Location = New System.Drawing.Point(10, 0)
        Me.PanelEx19.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx19.Name = "PanelEx19"
        Me.PanelEx19.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx19.Size = New System.Drawing.Size(1124, 204)
        Me.PanelEx19.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx19.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx19.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx19.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx19.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx19.Style.CornerDiameter = 20
        Me.PanelEx19.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx19.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx19.Style.GradientAngle = 90
        Me.PanelEx19.TabIndex = 394
        Me.PanelEx19.Text = " "
        '
        'PanelEx15
        '
        Me.PanelEx15.CanvasColor = System.Drawing.Color.WhiteSmoke
        Me.PanelEx15.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx15.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx15.Location = New System.Drawing.Point(560, 41)
        Me.PanelEx15.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx15.Name = "PanelEx15"
        Me.PanelEx15.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx15.Size = New System.Drawing.Size(575, 143)
        Me.PanelEx15.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx15.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelEx15.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelEx15.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx15.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelEx15.Style.CornerDiameter = 20
        Me.PanelEx15.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx15.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx15.Style.GradientAngle = 90
        Me.PanelEx15.TabIndex = 237
        Me.PanelEx15.Text = " "
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(5, 5)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(1114, 22)
        Me.Label69.TabIndex = 245
        Me.Label69.Text = "Analyse financière"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelEx14
        '
        Me.PanelEx14.CanvasColor = System.Drawing.Color.WhiteSmoke
        Me.PanelEx14.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx14.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx14.Location = New System.Drawing.Point(18, 41)
        Me.PanelEx14.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx14.Name = "PanelEx14"
        Me.PanelEx14.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx14.Size = New System.Drawing.Size(500, 145)
        Me.PanelEx14.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx14.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelEx14.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelEx14.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx14.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelEx14.Style.CornerDiameter = 20
        Me.PanelEx14.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx14.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx14.Style.GradientAngle = 90
        Me.PanelEx14.TabIndex = 230
        Me.PanelEx14.Text = " "
        '
        'Flayot2
        '
        Me.Flayot2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Flayot2.Controls.Add(Me.PNL2)
        Me.Flayot2.Controls.Add(Me.PNL3)
        Me.Flayot2.Controls.Add(Me.PNL4)
        Me.Flayot2.Controls.Add(Me.PNL5)
        Me.Flayot2.Controls.Add(Me.PNL6)
        Me.Flayot2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Flayot2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flayot2.Location = New System.Drawing.Point(0, 144)
        Me.Flayot2.Margin = New System.Windows.Forms.Padding(0)
        Me.Flayot2.Name = "Flayot2"
        Me.Flayot2.Size = New System.Drawing.Size(1154, 145)
        Me.Flayot2.TabIndex = 390
        '
        'PNL2
        '
        Me.PNL2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PNL2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PNL2.Controls.Add(Me.TxtSM11)
        Me.PNL2.Controls.Add(Me.TxtSM1)
        Me.PNL2.Controls.Add(Me.Label57)
        Me.PNL2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNL2.Location = New System.Drawing.Point(10, 0)
        Me.PNL2.Margin = New System.Windows.Forms.Padding(10, 0, 0, 20)
        Me.PNL2.Name = "PNL2"
        Me.PNL2.Padding = New System.Windows.Forms.Padding(5)
        Me.PNL2.Size = New System.Drawing.Size(228, 122)
        Me.PNL2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNL2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNL2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNL2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNL2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PNL2.Style.CornerDiameter = 20
        Me.PNL2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNL2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PNL2.Style.GradientAngle = 90
        Me.PNL2.TabIndex = 241
        Me.PNL2.Text = " "
        '
        'TxtSM11
        '
        Me.TxtSM11.BackColor = System.Drawing.Color.Transparent
        Me.TxtSM11.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSM11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSM11.Location = New System.Drawing.Point(5, 81)
        Me.TxtSM11.Name = "TxtSM11"
        Me.TxtSM11.Size = New System.Drawing.Size(218, 22)
        Me.TxtSM11.TabIndex = 2
        Me.TxtSM11.Text = "Revenue"
        Me.TxtSM11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSM1
        '
        Me.TxtSM1.BackColor = System.Drawing.Color.Transparent
        Me.TxtSM1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSM1.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSM1.ForeColor = System.Drawing.Color.Blue
        Me.TxtSM1.Location = New System.Drawing.Point(5, 27)
        Me.TxtSM1.Name = "TxtSM1"
        Me.TxtSM1.Size = New System.Drawing.Size(218, 54)
        Me.TxtSM1.TabIndex = 1
        Me.TxtSM1.Text = "0"
        Me.TxtSM1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(5, 5)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(218, 22)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Revenue"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PNL3
        '
        Me.PNL3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PNL3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PNL3.Controls.Add(Me.TxtSM22)
        Me.PNL3.Controls.Add(Me.TxtSM2)
        Me.PNL3.Controls.Add(Me.Label61)
        Me.PNL3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNL3.Location = New System.Drawing.Point(258, 0)
        Me.PNL3.Margin = New System.Windows.Forms.Padding(20, 0, 0, 20)
        Me.PNL3.Name = "PNL3"
        Me.PNL3.Padding = New System.Windows.Forms.Padding(5)
        Me.PNL3.Size = New System.Drawing.Size(228, 122)
        Me.PNL3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNL3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNL3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNL3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNL3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PNL3.Style.CornerDiameter = 20
        Me.PNL3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNL3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PNL3.Style.GradientAngle = 90
        Me.PNL3.TabIndex = 245
        Me.PNL3.Text = " "
        '
        'TxtSM22
        '
        Me.TxtSM22.BackColor = System.Drawing.Color.Transparent
        Me.TxtSM22.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSM22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSM22.Location = New System.Drawing.Point(5, 81)
        Me.TxtSM22.Name = "TxtSM22"
        Me.TxtSM22.Size = New System.Drawing.Size(218, 22)
        Me.TxtSM22.TabIndex = 2
        Me.TxtSM22.Text = "Revenue"
        Me.TxtSM22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSM2
        '
        Me.TxtSM2.BackColor = System.Drawing.Color.Transparent
        Me.TxtSM2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSM2.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSM2.ForeColor = System.Drawing.Color.Blue
        Me.TxtSM2.Location = New System.Drawing.Point(5, 27)
        Me.TxtSM2.Name = "TxtSM2"
        Me.TxtSM2.Size = New System.Drawing.Size(218, 54)
        Me.TxtSM2.TabIndex = 1
        Me.TxtSM2.Text = "0"
        Me.TxtSM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(5, 5)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(218, 22)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "Charges"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PNL4
        '
        Me.PNL4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PNL4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PNL4.Controls.Add(Me.TxtSM33)
        Me.PNL4.Controls.Add(Me.TxtSM3)
        Me.PNL4.Controls.Add(Me.Label63)
        Me.PNL4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNL4.Location = New System.Drawing.Point(506, 0)
        Me.PNL4.Margin = New System.Windows.Forms.Padding(20, 0, 0, 20)
        Me.PNL4.Name = "PNL4"
        Me.PNL4.Padding = New System.Windows.Forms.Padding(5)
        Me.PNL4.Size = New System.Drawing.Size(228, 122)
        Me.PNL4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNL4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNL4.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNL4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNL4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PNL4.Style.CornerDiameter = 20
        Me.PNL4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNL4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PNL4.Style.GradientAngle = 90
        Me.PNL4.TabIndex = 249
        Me.PNL4.Text = " "
        '
        'TxtSM33
        '
        Me.TxtSM33.BackColor = System.Drawing.Color.Transparent
        Me.TxtSM33.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSM33.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSM33.Location = New System.Drawing.Point(5, 81)
        Me.TxtSM33.Name = "TxtSM33"
        Me.TxtSM33.Size = New System.Drawing.Size(218, 22)
        Me.TxtSM33.TabIndex = 2
        Me.TxtSM33.Text = "Revenue"
        Me.TxtSM33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSM3
        '
        Me.TxtSM3.BackColor = System.Drawing.Color.Transparent
        Me.TxtSM3.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSM3.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSM3.ForeColor = System.Drawing.Color.Blue
        Me.TxtSM3.Location = New System.Drawing.Point(5, 27)
        Me.TxtSM3.Name = "TxtSM3"
        Me.TxtSM3.Size = New System.Drawing.Size(218, 54)
        Me.TxtSM3.TabIndex = 1
        Me.TxtSM3.Text = "0"
        Me.TxtSM3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(5, 5)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(218, 22)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Patients"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PNL5
        '
        Me.PNL5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PNL5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PNL5.Controls.Add(Me.TxtSM44)
        Me.PNL5.Controls.Add(Me.TxtSM4)
        Me.PNL5.Controls.Add(Me.Label65)
        Me.PNL5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNL5.Location = New System.Drawing.Point(754, 0)
        Me.PNL5.Margin = New System.Windows.Forms.Padding(20, 0, 0, 20)
        Me.PNL5.Name = "PNL5"
        Me.PNL5.Padding = New System.Windows.Forms.Padding(5)
        Me.PNL5.Size = New System.Drawing.Size(228, 122)
        Me.PNL5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNL5.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNL5.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNL5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNL5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PNL5.Style.CornerDiameter = 20
        Me.PNL5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNL5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PNL5.Style.GradientAngle = 90
        Me.PNL5.TabIndex = 253
        Me.PNL5.Text = " "
        '
        'TxtSM44
        '
        Me.TxtSM44.BackColor = System.Drawing.Color.Transparent
        Me.TxtSM44.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSM44.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSM44.Location = New System.Drawing.Point(5, 81)
        Me.TxtSM44.Name = "TxtSM44"
        Me.TxtSM44.Size = New System.Drawing.Size(218, 22)
        Me.TxtSM44.TabIndex = 2
        Me.TxtSM44.Text = "Revenue"
        Me.TxtSM44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSM4
        '
        Me.TxtSM4.BackColor = System.Drawing.Color.Transparent
        Me.TxtSM4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSM4.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSM4.ForeColor = System.Drawing.Color.Blue
        Me.TxtSM4.Location = New System.Drawing.Point(5, 27)
        Me.TxtSM4.Name = "TxtSM4"
        Me.TxtSM4.Size = New System.Drawing.Size(218, 54)
        Me.TxtSM4.TabIndex = 1
        Me.TxtSM4.Text = "0"
        Me.TxtSM4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(5, 5)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(218, 22)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "Soins"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PNL6
        '
        Me.PNL6.CanvasColor = System.Drawing.SystemColors.Control
        Me.PNL6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PNL6.Controls.Add(Me.TxtSM55)
        Me.PNL6.Controls.Add(Me.TxtSM5)
        Me.PNL6.Controls.Add(Me.Label68)
        Me.PNL6.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNL6.Location = New System.Drawing.Point(1002, 0)
        Me.PNL6.Margin = New System.Windows.Forms.Padding(20, 0, 0, 20)
        Me.PNL6.Name = "PNL6"
        Me.PNL6.Padding = New System.Windows.Forms.Padding(5)
        Me.PNL6.Size = New System.Drawing.Size(228, 122)
        Me.PNL6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNL6.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNL6.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PNL6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PNL6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PNL6.Style.CornerDiameter = 20
        Me.PNL6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNL6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PNL6.Style.GradientAngle = 90
        Me.PNL6.TabIndex = 257
        Me.PNL6.Text = " "
        '
        'TxtSM55
        '
        Me.TxtSM55.BackColor = System.Drawing.Color.Transparent
        Me.TxtSM55.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSM55.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSM55.Location = New System.Drawing.Point(5, 81)
        Me.TxtSM55.Name = "TxtSM55"
        Me.TxtSM55.Size = New System.Drawing.Size(218, 22)
        Me.TxtSM55.TabIndex = 2
        Me.TxtSM55.Text = "Revenue"
        Me.TxtSM55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSM5
        '
        Me.TxtSM5.BackColor = System.Drawing.Color.Transparent
        Me.TxtSM5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSM5.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSM5.ForeColor = System.Drawing.Color.Blue
        Me.TxtSM5.Location = New System.Drawing.Point(5, 27)
        Me.TxtSM5.Name = "TxtSM5"
        Me.TxtSM5.Size = New System.Drawing.Size(218, 54)
        Me.TxtSM5.TabIndex = 1
        Me.TxtSM5.Text = "0"
        Me.TxtSM5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(5, 5)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(218, 22)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "Rendez-vous"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel29.Controls.Add(Me.PNL1)
        Me.Panel29.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel29.Location = New System.Drawing.Point(0, 0)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Padding = New System.Windows.Forms.Padding(10, 20, 20, 20)
        Me.Panel29.Size = New System.Drawing.Size(1154, 144)
        Me.Panel29.TabIndex = 388
        '
        'PNL1
        '
        Me.PNL1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PNL1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PNL1.Controls.Add(Me.Label72)
        Me.PNL1.Controls.Add(Me.Label71)
        Me.PNL1.Controls.Add(Me.Label55)
        Me.PNL1.Controls.Add(Me.SMListMed)
        Me.PNL1.Controls.Add(Me.SMSearch)
        Me.PNL1.Controls.Add(Me.SMSearchAll)
        Me.PNL1.Controls.Add(Me.SMDt2)
        Me.PNL1.Controls.Add(Me.SMDt1)
        Me.PNL1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PNL1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL1.Location = New System.Drawing.Point(10, 20)
        Me.PNL1.Margin = New System.Windows.Forms.Padding(300)
        Me.PNL1.Name = "PNL1"
        Me.PNL1.Padding = New System.Windows.Forms.Padding(5)
        Me.PNL1.Size = New System.Drawing.Size(1124, 104)
        Me.PNL1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PNL1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PNL1.Style.BackColor2.Color = System.Drawing.Color.White
    End Sub

End Class
