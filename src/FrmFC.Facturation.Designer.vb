Partial Class FrmFC
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFC))
        Me.PanelEx3.Controls.Add(Me.Panel4)
        Me.PanelEx3.Controls.Add(Me.Label12)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Location = New System.Drawing.Point(427, 181)
        Me.PanelEx3.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(245, 80)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx3.Style.CornerDiameter = 20
        Me.PanelEx3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ForeColor
        Me.PanelEx3.Style.GradientAngle = 180
        Me.PanelEx3.TabIndex = 382
        Me.PanelEx3.Text = " "
        '
        'InfosC3
        '
        Me.InfosC3.AutoSize = True
        Me.InfosC3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC3.ForeColor = System.Drawing.Color.Black
        Me.InfosC3.Location = New System.Drawing.Point(55, 41)
        Me.InfosC3.Name = "InfosC3"
        Me.InfosC3.Size = New System.Drawing.Size(19, 21)
        Me.InfosC3.TabIndex = 239
        Me.InfosC3.Text = "0"
        Me.InfosC3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DarkOrange
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(46, 80)
        Me.Panel4.TabIndex = 238
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label12.Location = New System.Drawing.Point(52, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 21)
        Me.Label12.TabIndex = 236
        Me.Label12.Text = "Modifications"
        '
        'PanelEx5
        '
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx5.Controls.Add(Me.InfosC5)
        Me.PanelEx5.Controls.Add(Me.Panel5)
        Me.PanelEx5.Controls.Add(Me.Label24)
        Me.PanelEx5.Controls.Add(Me.InfosC0)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Location = New System.Drawing.Point(682, 85)
        Me.PanelEx5.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(244, 80)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx5.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx5.Style.CornerDiameter = 20
        Me.PanelEx5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ForeColor
        Me.PanelEx5.Style.GradientAngle = 180
        Me.PanelEx5.TabIndex = 380
        Me.PanelEx5.Text = " "
        '
        'InfosC5
        '
        Me.InfosC5.AutoSize = True
        Me.InfosC5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC5.ForeColor = System.Drawing.Color.Black
        Me.InfosC5.Location = New System.Drawing.Point(56, 55)
        Me.InfosC5.Name = "InfosC5"
        Me.InfosC5.Size = New System.Drawing.Size(13, 13)
        Me.InfosC5.TabIndex = 239
        Me.InfosC5.Text = "0"
        Me.InfosC5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(46, 80)
        Me.Panel5.TabIndex = 238
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.Label24.Location = New System.Drawing.Point(55, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(105, 21)
        Me.Label24.TabIndex = 236
        Me.Label24.Text = "Total recette"
        '
        'InfosC0
        '
        Me.InfosC0.AutoSize = True
        Me.InfosC0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC0.ForeColor = System.Drawing.Color.Black
        Me.InfosC0.Location = New System.Drawing.Point(55, 34)
        Me.InfosC0.Name = "InfosC0"
        Me.InfosC0.Size = New System.Drawing.Size(19, 21)
        Me.InfosC0.TabIndex = 237
        Me.InfosC0.Text = "0"
        Me.InfosC0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(3, 87)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(42, 21)
        Me.Label54.TabIndex = 192
        Me.Label54.Text = "Date"
        '
        'TxtCaisse1
        '
        Me.TxtCaisse1.BackColor = System.Drawing.Color.White
        Me.TxtCaisse1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCaisse1.FormattingEnabled = True
        Me.TxtCaisse1.Location = New System.Drawing.Point(149, 130)
        Me.TxtCaisse1.Name = "TxtCaisse1"
        Me.TxtCaisse1.Size = New System.Drawing.Size(262, 28)
        Me.TxtCaisse1.TabIndex = 176
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 21)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Caissier"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(267, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 21)
        Me.Label6.TabIndex = 193
        Me.Label6.Text = "au"
        '
        'PanelEx23
        '
        Me.PanelEx23.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx23.Controls.Add(Me.Panel6)
        Me.PanelEx23.Controls.Add(Me.Label27)
        Me.PanelEx23.Controls.Add(Me.InfosC1)
        Me.PanelEx23.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx23.Location = New System.Drawing.Point(427, 85)
        Me.PanelEx23.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx23.Name = "PanelEx23"
        Me.PanelEx23.Size = New System.Drawing.Size(245, 80)
        Me.PanelEx23.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx23.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx23.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx23.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx23.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx23.Style.CornerDiameter = 20
        Me.PanelEx23.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx23.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ForeColor
        Me.PanelEx23.Style.GradientAngle = 180
        Me.PanelEx23.TabIndex = 379
        Me.PanelEx23.Text = " "
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel6.BackgroundImage = CType(resources.GetObject("Panel6.BackgroundImage"), System.Drawing.Image)
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(46, 80)
        Me.Panel6.TabIndex = 238
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label27.Location = New System.Drawing.Point(55, 8)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(146, 21)
        Me.Label27.TabIndex = 236
        Me.Label27.Text = "Nombre de lignes"
        '
        'InfosC1
        '
        Me.InfosC1.AutoSize = True
        Me.InfosC1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfosC1.ForeColor = System.Drawing.Color.Black
        Me.InfosC1.Location = New System.Drawing.Point(55, 45)
        Me.InfosC1.Name = "InfosC1"
        Me.InfosC1.Size = New System.Drawing.Size(19, 21)
        Me.InfosC1.TabIndex = 237
        Me.InfosC1.Text = "0"
        Me.InfosC1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(3, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 21)
        Me.Label2.TabIndex = 194
        Me.Label2.Text = "Service / Médecin"
        '
        'TxtCaisse3
        '
        '
        '
        '
        Me.TxtCaisse3.CustomFormat = ""
        Me.TxtCaisse3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCaisse3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TxtCaisse3.Location = New System.Drawing.Point(299, 87)
        Me.TxtCaisse3.Name = "TxtCaisse3"
        Me.TxtCaisse3.Size = New System.Drawing.Size(112, 29)
        Me.TxtCaisse3.TabIndex = 248
        '
        'TxtCaisse0
        '
        '
        '
        '
        Me.TxtCaisse0.CustomFormat = ""
        Me.TxtCaisse0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCaisse0.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TxtCaisse0.Location = New System.Drawing.Point(149, 87)
        Me.TxtCaisse0.Name = "TxtCaisse0"
        Me.TxtCaisse0.Size = New System.Drawing.Size(112, 29)
        Me.TxtCaisse0.TabIndex = 247
        '
        'TxtCaisse2
        '
        Me.TxtCaisse2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCaisse2.FormattingEnabled = True
        Me.TxtCaisse2.Location = New System.Drawing.Point(149, 178)
        Me.TxtCaisse2.Name = "TxtCaisse2"
        Me.TxtCaisse2.Size = New System.Drawing.Size(262, 29)
        Me.TxtCaisse2.TabIndex = 249
        '
        'TAB3
        '
        Me.TAB3.BackColor = System.Drawing.Color.White
        Me.TAB3.Controls.Add(Me.TabFact)
        Me.TAB3.Location = New System.Drawing.Point(4, 24)
        Me.TAB3.Name = "TAB3"
        Me.TAB3.Padding = New System.Windows.Forms.Padding(10)
        Me.TAB3.Size = New System.Drawing.Size(1154, 762)
        Me.TAB3.TabIndex = 9
        '
        'TabFact
        '
        Me.TabFact.Controls.Add(Me.TabPage1)
        Me.TabFact.Controls.Add(Me.TabPage2)
        Me.TabFact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFact.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabFact.Location = New System.Drawing.Point(10, 10)
        Me.TabFact.Name = "TabFact"
        Me.TabFact.SelectedIndex = 0
        Me.TabFact.Size = New System.Drawing.Size(1134, 742)
        Me.TabFact.TabIndex = 223
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Controls.Add(Me.PanelEx1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1126, 708)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Facturation"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 240)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FlexFact0)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1120, 465)
        Me.SplitContainer1.SplitterDistance = 263
        Me.SplitContainer1.TabIndex = 231
        '
        'FlexFact0
        '
        Me.FlexFact0.AllowBigSelection = False
        Me.FlexFact0.AllowSelection = True
        Me.FlexFact0.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.FlexFact0.BackColor = System.Drawing.Color.White
        Me.FlexFact0.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexFact0.BackColorBkg = System.Drawing.Color.White
        Me.FlexFact0.BackColorFixed = System.Drawing.Color.White
        Me.FlexFact0.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexFact0.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexFact0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexFact0.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExNone
        Me.FlexFact0.FixedCols = 0
        Me.FlexFact0.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexFact0.GridColor = System.Drawing.Color.White
        Me.FlexFact0.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexFact0.Location = New System.Drawing.Point(0, 0)
        Me.FlexFact0.Name = "FlexFact0"
        Me.FlexFact0.NodeClosedPicture = Nothing
        Me.FlexFact0.NodeOpenPicture = Nothing
        Me.FlexFact0.OutlineCol = -1
        Me.FlexFact0.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexFact0.Size = New System.Drawing.Size(1120, 263)
        Me.FlexFact0.StyleInfo = resources.GetString("FlexFact0.StyleInfo")
        Me.FlexFact0.TabIndex = 120
        Me.FlexFact0.TreeColor = System.Drawing.Color.DarkGray
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblFact5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblFact4)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblFact3)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lblFact2)
        Me.GroupBox1.Controls.Add(Me.lblFact1)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupBox1.Size = New System.Drawing.Size(422, 180)
        Me.GroupBox1.TabIndex = 230
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Résumé  "
        '
        'lblFact5
        '
        Me.lblFact5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFact5.ForeColor = System.Drawing.Color.Black
        Me.lblFact5.Location = New System.Drawing.Point(142, 150)
        Me.lblFact5.Name = "lblFact5"
        Me.lblFact5.Size = New System.Drawing.Size(91, 19)
        Me.lblFact5.TabIndex = 240
        Me.lblFact5.Text = "0"
        Me.lblFact5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(10, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 21)
        Me.Label7.TabIndex = 239
        Me.Label7.Text = "Total TTC"
        '
        'lblFact4
        '
        Me.lblFact4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFact4.ForeColor = System.Drawing.Color.Black
        Me.lblFact4.Location = New System.Drawing.Point(142, 120)
        Me.lblFact4.Name = "lblFact4"
        Me.lblFact4.Size = New System.Drawing.Size(91, 19)
        Me.lblFact4.TabIndex = 239
        Me.lblFact4.Text = "0"
        Me.lblFact4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(10, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 21)
        Me.Label9.TabIndex = 238
        Me.Label9.Text = "Total HT"
        '
        'lblFact3
        '
        Me.lblFact3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFact3.ForeColor = System.Drawing.Color.Black
        Me.lblFact3.Location = New System.Drawing.Point(142, 90)
        Me.lblFact3.Name = "lblFact3"
        Me.lblFact3.Size = New System.Drawing.Size(91, 19)
        Me.lblFact3.TabIndex = 238
        Me.lblFact3.Text = "0"
        Me.lblFact3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(10, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 21)
        Me.Label11.TabIndex = 238
        Me.Label11.Text = "Droit de timbre"
        '
        'lblFact2
        '
        Me.lblFact2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFact2.ForeColor = System.Drawing.Color.Black
        Me.lblFact2.Location = New System.Drawing.Point(142, 60)
        Me.lblFact2.Name = "lblFact2"
        Me.lblFact2.Size = New System.Drawing.Size(91, 19)
        Me.lblFact2.TabIndex = 237
        Me.lblFact2.Text = "0"
        Me.lblFact2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFact1
        '
        Me.lblFact1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFact1.ForeColor = System.Drawing.Color.Black
        Me.lblFact1.Location = New System.Drawing.Point(142, 31)
        Me.lblFact1.Name = "lblFact1"
        Me.lblFact1.Size = New System.Drawing.Size(91, 19)
        Me.lblFact1.TabIndex = 237
        Me.lblFact1.Text = "0"
        Me.lblFact1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(10, 90)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(63, 21)
        Me.Label15.TabIndex = 237
        Me.Label15.Text = "TVA 9%"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(10, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(128, 21)
        Me.Label16.TabIndex = 236
        Me.Label16.Text = "Soins sélectionés"
        '
        'PanelEx1
        '
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.Label46)
        Me.PanelEx1.Controls.Add(Me.Label48)
        Me.PanelEx1.Controls.Add(Me.Label52)
        Me.PanelEx1.Controls.Add(Me.FlexHistoGLB)
        Me.PanelEx1.Controls.Add(Me.Panel28)
        Me.PanelEx1.Controls.Add(Me.CmdOpenPat)
        Me.PanelEx1.Controls.Add(Me.TxtFact3)
        Me.PanelEx1.Controls.Add(Me.TxtFact2)
        Me.PanelEx1.Controls.Add(Me.Label5)
        Me.PanelEx1.Controls.Add(Me.TxtInfoPat5)
        Me.PanelEx1.Controls.Add(Me.Label8)
        Me.PanelEx1.Controls.Add(Me.TxtInfoPat4)
        Me.PanelEx1.Controls.Add(Me.TxtInfoPat1)
        Me.PanelEx1.Controls.Add(Me.TxtInfoPat3)
        Me.PanelEx1.Controls.Add(Me.TxtFact1)
        Me.PanelEx1.Controls.Add(Me.TxtFact0)
        Me.PanelEx1.Controls.Add(Me.Label19)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(3, 3)
        Me.PanelEx1.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1120, 237)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.CornerDiameter = 20
        Me.PanelEx1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ForeColor
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 212
        Me.PanelEx1.Text = " "
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(13, 217)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(97, 21)
        Me.Label46.TabIndex = 255
        Me.Label46.Text = "Convention :"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(13, 197)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(87, 21)
        Me.Label48.TabIndex = 254
        Me.Label48.Text = "Téléphone :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(13, 177)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(72, 21)
        Me.Label52.TabIndex = 253
        Me.Label52.Text = "Adresse :"
        '
        'FlexHistoGLB
        '
        Me.FlexHistoGLB.AllowBigSelection = False
        Me.FlexHistoGLB.AllowSelection = False
        Me.FlexHistoGLB.BackColor = System.Drawing.Color.White
        Me.FlexHistoGLB.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexHistoGLB.BackColorBkg = System.Drawing.Color.White
        Me.FlexHistoGLB.BackColorFixed = System.Drawing.Color.White
        Me.FlexHistoGLB.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.FlexHistoGLB.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexHistoGLB.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexHistoGLB.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExNone
        Me.FlexHistoGLB.FixedCols = 0
        Me.FlexHistoGLB.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexHistoGLB.GridColor = System.Drawing.Color.White
        Me.FlexHistoGLB.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexHistoGLB.Location = New System.Drawing.Point(533, 75)
        Me.FlexHistoGLB.Name = "FlexHistoGLB"
        Me.FlexHistoGLB.NodeClosedPicture = Nothing
        Me.FlexHistoGLB.NodeOpenPicture = Nothing
        Me.FlexHistoGLB.OutlineCol = -1
        Me.FlexHistoGLB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexHistoGLB.Size = New System.Drawing.Size(570, 156)
        Me.FlexHistoGLB.StyleInfo = resources.GetString("FlexHistoGLB.StyleInfo")
        Me.FlexHistoGLB.TabIndex = 119
        Me.FlexHistoGLB.TreeColor = System.Drawing.Color.DarkGray
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel28.Controls.Add(Me.CmdFactPrint1)
        Me.Panel28.Controls.Add(Me.CmdFactSave1)
        Me.Panel28.Controls.Add(Me.CmdFactNew)
        Me.Panel28.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel28.Location = New System.Drawing.Point(0, 0)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(1120, 46)
        Me.Panel28.TabIndex = 252
        '
        'CmdFactPrint1
        '
        Me.CmdFactPrint1.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdFactPrint1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdFactPrint1.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdFactPrint1.FlatAppearance.BorderSize = 0
        Me.CmdFactPrint1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdFactPrint1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFactPrint1.ForeColor = System.Drawing.Color.White
        Me.CmdFactPrint1.Location = New System.Drawing.Point(242, 0)
        Me.CmdFactPrint1.Name = "CmdFactPrint1"
        Me.CmdFactPrint1.Size = New System.Drawing.Size(121, 46)
        Me.CmdFactPrint1.TabIndex = 290
        Me.CmdFactPrint1.Text = "Imprimer"
        Me.CmdFactPrint1.UseVisualStyleBackColor = False
        '
        'CmdFactSave1
        '
        Me.CmdFactSave1.BackColor = System.Drawing.Color.Green
        Me.CmdFactSave1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdFactSave1.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdFactSave1.FlatAppearance.BorderSize = 0
        Me.CmdFactSave1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdFactSave1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFactSave1.ForeColor = System.Drawing.Color.White
        Me.CmdFactSave1.Location = New System.Drawing.Point(121, 0)
        Me.CmdFactSave1.Name = "CmdFactSave1"
        Me.CmdFactSave1.Size = New System.Drawing.Size(121, 46)
        Me.CmdFactSave1.TabIndex = 280
        Me.CmdFactSave1.Text = "Enregistrer"
        Me.CmdFactSave1.UseVisualStyleBackColor = False
        '
        'CmdFactNew
        '
        Me.CmdFactNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdFactNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdFactNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdFactNew.FlatAppearance.BorderSize = 0
        Me.CmdFactNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdFactNew.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFactNew.ForeColor = System.Drawing.Color.White
        Me.CmdFactNew.Location = New System.Drawing.Point(0, 0)
        Me.CmdFactNew.Name = "CmdFactNew"
        Me.CmdFactNew.Size = New System.Drawing.Size(121, 46)
        Me.CmdFactNew.TabIndex = 270
        Me.CmdFactNew.Text = "Nouveau"
        Me.CmdFactNew.UseVisualStyleBackColor = False
        '
        'CmdOpenPat
        '
        Me.CmdOpenPat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdOpenPat.Image = CType(resources.GetObject("CmdOpenPat.Image"), System.Drawing.Image)
        Me.CmdOpenPat.Location = New System.Drawing.Point(76, 116)
        Me.CmdOpenPat.Name = "CmdOpenPat"
        Me.CmdOpenPat.Size = New System.Drawing.Size(21, 17)
        Me.CmdOpenPat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdOpenPat.TabIndex = 197
        Me.CmdOpenPat.TabStop = False
        '
        'TxtFact3
        '
        '
        '
        '
        Me.TxtFact3.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TxtFact3.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtFact3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.TxtFact3.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.TxtFact3.ButtonDropDown.Visible = True
        Me.TxtFact3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFact3.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.TxtFact3.IsPopupCalendarOpen = False
        Me.TxtFact3.Location = New System.Drawing.Point(149, 75)
        '
        '
        '
        Me.TxtFact3.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtFact3.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtFact3.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.TxtFact3.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtFact3.Name = "TxtFact3"
        Me.TxtFact3.Size = New System.Drawing.Size(362, 29)
        Me.TxtFact3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TxtFact3.TabIndex = 232
        '
        'TxtFact2
        '
        Me.TxtFact2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TxtFact2.Border.Class = "TextBoxBorder"
        Me.TxtFact2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtFact2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFact2.Location = New System.Drawing.Point(17, 75)
        Me.TxtFact2.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtFact2.Name = "TxtFact2"
        Me.TxtFact2.PreventEnterBeep = True
        Me.TxtFact2.ReadOnly = True
        Me.TxtFact2.Size = New System.Drawing.Size(112, 37)
        Me.TxtFact2.TabIndex = 209
        Me.TxtFact2.Tag = ""
        Me.TxtFact2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(145, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 21)
        Me.Label5.TabIndex = 240
        Me.Label5.Text = "Date"
        '
        'TxtInfoPat5
        '
        Me.TxtInfoPat5.AutoSize = True
        Me.TxtInfoPat5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInfoPat5.ForeColor = System.Drawing.Color.Black
        Me.TxtInfoPat5.Location = New System.Drawing.Point(145, 217)
        Me.TxtInfoPat5.Name = "TxtInfoPat5"
        Me.TxtInfoPat5.Size = New System.Drawing.Size(16, 21)
        Me.TxtInfoPat5.TabIndex = 241
        Me.TxtInfoPat5.Text = "-"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(13, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 21)
        Me.Label8.TabIndex = 239
        Me.Label8.Text = "Facture N°"
        '
        'TxtInfoPat4
        '
        Me.TxtInfoPat4.AutoSize = True
        Me.TxtInfoPat4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInfoPat4.ForeColor = System.Drawing.Color.Black
        Me.TxtInfoPat4.Location = New System.Drawing.Point(145, 197)
        Me.TxtInfoPat4.Name = "TxtInfoPat4"
        Me.TxtInfoPat4.Size = New System.Drawing.Size(16, 21)
        Me.TxtInfoPat4.TabIndex = 240
        Me.TxtInfoPat4.Text = "-"
        '
        'TxtInfoPat1
        '
        Me.TxtInfoPat1.AutoSize = True
        Me.TxtInfoPat1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInfoPat1.ForeColor = System.Drawing.Color.Black
        Me.TxtInfoPat1.Location = New System.Drawing.Point(771, 110)
        Me.TxtInfoPat1.Name = "TxtInfoPat1"
        Me.TxtInfoPat1.Size = New System.Drawing.Size(0, 21)
        Me.TxtInfoPat1.TabIndex = 238
        '
        'TxtInfoPat3
        '
        Me.TxtInfoPat3.AutoSize = True
        Me.TxtInfoPat3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInfoPat3.ForeColor = System.Drawing.Color.Black
        Me.TxtInfoPat3.Location = New System.Drawing.Point(145, 177)
        Me.TxtInfoPat3.Name = "TxtInfoPat3"
        Me.TxtInfoPat3.Size = New System.Drawing.Size(16, 21)
        Me.TxtInfoPat3.TabIndex = 239
        Me.TxtInfoPat3.Text = "-"
        '
        'TxtFact1
        '
        Me.TxtFact1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TxtFact1.Border.Class = "TextBoxBorder"
        Me.TxtFact1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtFact1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFact1.Location = New System.Drawing.Point(149, 136)
        Me.TxtFact1.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtFact1.Name = "TxtFact1"
        Me.TxtFact1.PreventEnterBeep = True
        Me.TxtFact1.Size = New System.Drawing.Size(362, 37)
        Me.TxtFact1.TabIndex = 209
        Me.TxtFact1.Tag = ""
        '
        'TxtFact0
        '
        Me.TxtFact0.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TxtFact0.Border.Class = "TextBoxBorder"
        Me.TxtFact0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtFact0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFact0.Location = New System.Drawing.Point(17, 136)
        Me.TxtFact0.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtFact0.Name = "TxtFact0"
        Me.TxtFact0.PreventEnterBeep = True
        Me.TxtFact0.Size = New System.Drawing.Size(112, 37)
        Me.TxtFact0.TabIndex = 208
        Me.TxtFact0.Tag = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(13, 112)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 21)
        Me.Label19.TabIndex = 192
        Me.Label19.Text = "Patient"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.FlexFactH)
        Me.TabPage2.Controls.Add(Me.PanelEx2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1126, 708)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Historique"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'FlexFactH
        '
        Me.FlexFactH.AllowBigSelection = False
        Me.FlexFactH.AllowSelection = False
        Me.FlexFactH.BackColor = System.Drawing.Color.White
        Me.FlexFactH.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexFactH.BackColorBkg = System.Drawing.Color.White
        Me.FlexFactH.BackColorFixed = System.Drawing.Color.White
        Me.FlexFactH.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.FlexFactH.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexFactH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexFactH.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExNone
        Me.FlexFactH.FixedCols = 0
        Me.FlexFactH.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexFactH.GridColor = System.Drawing.Color.White
        Me.FlexFactH.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexFactH.Location = New System.Drawing.Point(3, 296)
        Me.FlexFactH.Name = "FlexFactH"
        Me.FlexFactH.NodeClosedPicture = Nothing
        Me.FlexFactH.NodeOpenPicture = Nothing
        Me.FlexFactH.OutlineCol = -1
        Me.FlexFactH.RowHeightMin = 30
        Me.FlexFactH.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexFactH.Size = New System.Drawing.Size(1120, 409)
        Me.FlexFactH.StyleInfo = resources.GetString("FlexFactH.StyleInfo")
        Me.FlexFactH.TabIndex = 121
        Me.FlexFactH.TreeColor = System.Drawing.Color.DarkGray
        '
        'PanelEx2
        '
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.TxtFactH1)
        Me.PanelEx2.Controls.Add(Me.CmdOpenPatH)
        Me.PanelEx2.Controls.Add(Me.TxtFactH0)
        Me.PanelEx2.Controls.Add(Me.Label10)
        Me.PanelEx2.Controls.Add(Me.Label14)
        Me.PanelEx2.Controls.Add(Me.Label17)
        Me.PanelEx2.Controls.Add(Me.Label20)
        Me.PanelEx2.Controls.Add(Me.LblInfoPatH)
        Me.PanelEx2.Controls.Add(Me.Label22)
        Me.PanelEx2.Controls.Add(Me.CmdFactHPrint)
        Me.PanelEx2.Controls.Add(Me.TxtFactH3)
        Me.PanelEx2.Controls.Add(Me.TxtFactH2)
        Me.PanelEx2.Controls.Add(Me.GroupBox2)
        Me.PanelEx2.Controls.Add(Me.CmdFactHFind)
        Me.PanelEx2.Controls.Add(Me.Label33)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(3, 3)
        Me.PanelEx2.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1120, 293)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.CornerDiameter = 20
        Me.PanelEx2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ForeColor
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 216
        Me.PanelEx2.Text = " "
        '
        'TxtFactH1
        '
        '
        '
        '
        Me.TxtFactH1.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TxtFactH1.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtFactH1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.TxtFactH1.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.TxtFactH1.ButtonDropDown.Visible = True
        Me.TxtFactH1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFactH1.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.TxtFactH1.IsPopupCalendarOpen = False
        Me.TxtFactH1.Location = New System.Drawing.Point(200, 40)
        '
        '
        '
        Me.TxtFactH1.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtFactH1.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtFactH1.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.TxtFactH1.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtFactH1.Name = "TxtFactH1"
        Me.TxtFactH1.Size = New System.Drawing.Size(161, 29)
        Me.TxtFactH1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TxtFactH1.TabIndex = 233
        '
        'CmdOpenPatH
        '
        Me.CmdOpenPatH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdOpenPatH.Image = CType(resources.GetObject("CmdOpenPatH.Image"), System.Drawing.Image)
        Me.CmdOpenPatH.Location = New System.Drawing.Point(83, 75)
        Me.CmdOpenPatH.Name = "CmdOpenPatH"
        Me.CmdOpenPatH.Size = New System.Drawing.Size(21, 17)
        Me.CmdOpenPatH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdOpenPatH.TabIndex = 197
        Me.CmdOpenPatH.TabStop = False
        '
        'TxtFactH0
        '
        '
        '
        '
        Me.TxtFactH0.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TxtFactH0.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtFactH0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.TxtFactH0.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.TxtFactH0.ButtonDropDown.Visible = True
        Me.TxtFactH0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFactH0.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.TxtFactH0.IsPopupCalendarOpen = False
        Me.TxtFactH0.Location = New System.Drawing.Point(17, 40)
        '
        '
        '
        Me.TxtFactH0.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtFactH0.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtFactH0.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.TxtFactH0.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtFactH0.Name = "TxtFactH0"
        Me.TxtFactH0.Size = New System.Drawing.Size(161, 29)
        Me.TxtFactH0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TxtFactH0.TabIndex = 232
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(196, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 21)
        Me.Label10.TabIndex = 240
        Me.Label10.Text = "au"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(13, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 21)
        Me.Label14.TabIndex = 239
        Me.Label14.Text = "Date du"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(250, 188)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(0, 21)
        Me.Label17.TabIndex = 238
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(250, 168)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(0, 21)
        Me.Label20.TabIndex = 238
        '
        'LblInfoPatH
        '
        Me.LblInfoPatH.AutoSize = True
        Me.LblInfoPatH.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfoPatH.ForeColor = System.Drawing.Color.Black
        Me.LblInfoPatH.Location = New System.Drawing.Point(17, 140)
        Me.LblInfoPatH.Name = "LblInfoPatH"
        Me.LblInfoPatH.Size = New System.Drawing.Size(72, 21)
        Me.LblInfoPatH.TabIndex = 239
        Me.LblInfoPatH.Text = "Adresse :"
        Me.LblInfoPatH.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(297, 110)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(0, 21)
        Me.Label22.TabIndex = 237
        '
        'CmdFactHPrint
        '
        Me.CmdFactHPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdFactHPrint.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFactHPrint.ForeColor = System.Drawing.Color.White
        Me.CmdFactHPrint.Location = New System.Drawing.Point(485, 221)
        Me.CmdFactHPrint.Name = "CmdFactHPrint"
        Me.CmdFactHPrint.Size = New System.Drawing.Size(121, 42)
        Me.CmdFactHPrint.TabIndex = 247
        Me.CmdFactHPrint.Text = "Imprimer"
        Me.CmdFactHPrint.UseVisualStyleBackColor = False
        '
        'TxtFactH3
        '
        Me.TxtFactH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TxtFactH3.Border.Class = "TextBoxBorder"
        Me.TxtFactH3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtFactH3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFactH3.Location = New System.Drawing.Point(200, 97)
        Me.TxtFactH3.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtFactH3.Name = "TxtFactH3"
        Me.TxtFactH3.PreventEnterBeep = True
        Me.TxtFactH3.Size = New System.Drawing.Size(406, 37)
        Me.TxtFactH3.TabIndex = 209
        Me.TxtFactH3.Tag = ""
        '
        'TxtFactH2
        '
        Me.TxtFactH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TxtFactH2.Border.Class = "TextBoxBorder"
        Me.TxtFactH2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtFactH2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFactH2.Location = New System.Drawing.Point(21, 97)
        Me.TxtFactH2.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtFactH2.Name = "TxtFactH2"
        Me.TxtFactH2.PreventEnterBeep = True
        Me.TxtFactH2.Size = New System.Drawing.Size(157, 37)
        Me.TxtFactH2.TabIndex = 208
        Me.TxtFactH2.Tag = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.InfoFactH2)
        Me.GroupBox2.Controls.Add(Me.InfoFactH1)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(621, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupBox2.Size = New System.Drawing.Size(422, 114)
        Me.GroupBox2.TabIndex = 230
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Résumé  "
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(10, 60)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(71, 21)
        Me.Label26.TabIndex = 238
        Me.Label26.Text = "Total TTC"
        '
        'InfoFactH2
        '
        Me.InfoFactH2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
