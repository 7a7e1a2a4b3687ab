Partial Class FrmFC
    Inherits System.Windows.Forms.Form

    'NOTE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFC))
        Me.InfoFactH2.ForeColor = System.Drawing.Color.Black
        Me.InfoFactH2.Location = New System.Drawing.Point(142, 60)
        Me.InfoFactH2.Name = "InfoFactH2"
        Me.InfoFactH2.Size = New System.Drawing.Size(91, 19)
        Me.InfoFactH2.TabIndex = 237
        Me.InfoFactH2.Text = "0"
        Me.InfoFactH2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InfoFactH1
        '
        Me.InfoFactH1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoFactH1.ForeColor = System.Drawing.Color.Black
        Me.InfoFactH1.Location = New System.Drawing.Point(142, 31)
        Me.InfoFactH1.Name = "InfoFactH1"
        Me.InfoFactH1.Size = New System.Drawing.Size(91, 19)
        Me.InfoFactH1.TabIndex = 237
        Me.InfoFactH1.Text = "0"
        Me.InfoFactH1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(10, 30)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(148, 21)
        Me.Label32.TabIndex = 236
        Me.Label32.Text = "Nombre de factures"
        '
        'CmdFactHFind
        '
        Me.CmdFactHFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdFactHFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFactHFind.ForeColor = System.Drawing.Color.White
        Me.CmdFactHFind.Location = New System.Drawing.Point(347, 221)
        Me.CmdFactHFind.Name = "CmdFactHFind"
        Me.CmdFactHFind.Size = New System.Drawing.Size(121, 42)
        Me.CmdFactHFind.TabIndex = 246
        Me.CmdFactHFind.Text = "Recherche"
        Me.CmdFactHFind.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(17, 73)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(57, 21)
        Me.Label33.TabIndex = 192
        Me.Label33.Text = "Patient"
        '
        'TAB4
        '
        Me.TAB4.BackColor = System.Drawing.Color.White
        Me.TAB4.Controls.Add(Me.Panel9)
        Me.TAB4.Controls.Add(Me.Panel8)
        Me.TAB4.Location = New System.Drawing.Point(4, 24)
        Me.TAB4.Name = "TAB4"
        Me.TAB4.Padding = New System.Windows.Forms.Padding(10)
        Me.TAB4.Size = New System.Drawing.Size(1154, 762)
        Me.TAB4.TabIndex = 10
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.FlexCharge)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(10, 311)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1134, 441)
        Me.Panel9.TabIndex = 1
        '
        'FlexCharge
        '
        Me.FlexCharge.BackColor = System.Drawing.Color.White
        Me.FlexCharge.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexCharge.BackColorBkg = System.Drawing.Color.White
        Me.FlexCharge.BackColorFixed = System.Drawing.Color.White
        Me.FlexCharge.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.FlexCharge.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexCharge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexCharge.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.FlexCharge.FixedCols = 0
        Me.FlexCharge.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexCharge.GridColor = System.Drawing.Color.White
        Me.FlexCharge.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexCharge.Location = New System.Drawing.Point(0, 0)
        Me.FlexCharge.Name = "FlexCharge"
        Me.FlexCharge.NodeClosedPicture = Nothing
        Me.FlexCharge.NodeOpenPicture = Nothing
        Me.FlexCharge.OutlineCol = -1
        Me.FlexCharge.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexCharge.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        Me.FlexCharge.Size = New System.Drawing.Size(1134, 441)
        Me.FlexCharge.StyleInfo = resources.GetString("FlexCharge.StyleInfo")
        Me.FlexCharge.TabIndex = 120
        Me.FlexCharge.TreeColor = System.Drawing.Color.DarkGray
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.TabControl1)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(10, 10)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1134, 301)
        Me.Panel8.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl1.ItemSize = New System.Drawing.Size(200, 26)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1134, 301)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 243
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PanelEx17)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.TxtCH6)
        Me.TabPage3.Controls.Add(Me.Panel24)
        Me.TabPage3.Controls.Add(Me.PanelEx10)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.PanelEx7)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.TxtCH4)
        Me.TabPage3.Controls.Add(Me.TxtCH0)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.TxtCH1)
        Me.TabPage3.Controls.Add(Me.PanelEx12)
        Me.TabPage3.Location = New System.Drawing.Point(4, 30)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1126, 267)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Charge"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'PanelEx17
        '
        Me.PanelEx17.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx17.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx17.Controls.Add(Me.PicDocCharge)
        Me.PanelEx17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelEx17.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx17.Location = New System.Drawing.Point(961, 83)
        Me.PanelEx17.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx17.Name = "PanelEx17"
        Me.PanelEx17.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx17.Size = New System.Drawing.Size(140, 168)
        Me.PanelEx17.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx17.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx17.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx17.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx17.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx17.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx17.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx17.Style.GradientAngle = 90
        Me.PanelEx17.TabIndex = 276
        Me.PanelEx17.Text = " "
        '
        'PicDocCharge
        '
        Me.PicDocCharge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicDocCharge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicDocCharge.Location = New System.Drawing.Point(5, 5)
        Me.PicDocCharge.Name = "PicDocCharge"
        Me.PicDocCharge.Size = New System.Drawing.Size(130, 158)
        Me.PicDocCharge.TabIndex = 0
        Me.PicDocCharge.TabStop = False
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(957, 62)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(89, 21)
        Me.Label66.TabIndex = 272
        Me.Label66.Text = "Documents"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(568, 62)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(163, 21)
        Me.Label40.TabIndex = 262
        Me.Label40.Text = "Détails / commentaire"
        '
        'TxtCH6
        '
        Me.TxtCH6.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TxtCH6.Border.Class = "TextBoxBorder"
        Me.TxtCH6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtCH6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH6.Location = New System.Drawing.Point(572, 83)
        Me.TxtCH6.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtCH6.Multiline = True
        Me.TxtCH6.Name = "TxtCH6"
        Me.TxtCH6.PreventEnterBeep = True
        Me.TxtCH6.Size = New System.Drawing.Size(368, 168)
        Me.TxtCH6.TabIndex = 261
        Me.TxtCH6.Tag = ""
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel24.Controls.Add(Me.CmdChargeDel)
        Me.Panel24.Controls.Add(Me.CmdChargeSave)
        Me.Panel24.Controls.Add(Me.CmdChargeNew)
        Me.Panel24.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel24.Location = New System.Drawing.Point(3, 3)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(1120, 46)
        Me.Panel24.TabIndex = 251
        '
        'CmdChargeDel
        '
        Me.CmdChargeDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdChargeDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdChargeDel.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdChargeDel.FlatAppearance.BorderSize = 0
        Me.CmdChargeDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdChargeDel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdChargeDel.ForeColor = System.Drawing.Color.White
        Me.CmdChargeDel.Location = New System.Drawing.Point(242, 0)
        Me.CmdChargeDel.Name = "CmdChargeDel"
        Me.CmdChargeDel.Size = New System.Drawing.Size(121, 46)
        Me.CmdChargeDel.TabIndex = 290
        Me.CmdChargeDel.Text = "Supprimer"
        Me.CmdChargeDel.UseVisualStyleBackColor = False
        '
        'CmdChargeSave
        '
        Me.CmdChargeSave.BackColor = System.Drawing.Color.Green
        Me.CmdChargeSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdChargeSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdChargeSave.FlatAppearance.BorderSize = 0
        Me.CmdChargeSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdChargeSave.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdChargeSave.ForeColor = System.Drawing.Color.White
        Me.CmdChargeSave.Location = New System.Drawing.Point(121, 0)
        Me.CmdChargeSave.Name = "CmdChargeSave"
        Me.CmdChargeSave.Size = New System.Drawing.Size(121, 46)
        Me.CmdChargeSave.TabIndex = 280
        Me.CmdChargeSave.Text = "Enregistrer"
        Me.CmdChargeSave.UseVisualStyleBackColor = False
        '
        'CmdChargeNew
        '
        Me.CmdChargeNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdChargeNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdChargeNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdChargeNew.FlatAppearance.BorderSize = 0
        Me.CmdChargeNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdChargeNew.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdChargeNew.ForeColor = System.Drawing.Color.White
        Me.CmdChargeNew.Location = New System.Drawing.Point(0, 0)
        Me.CmdChargeNew.Name = "CmdChargeNew"
        Me.CmdChargeNew.Size = New System.Drawing.Size(121, 46)
        Me.CmdChargeNew.TabIndex = 270
        Me.CmdChargeNew.Text = "Nouveau"
        Me.CmdChargeNew.UseVisualStyleBackColor = False
        '
        'PanelEx10
        '
        Me.PanelEx10.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx10.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx10.Controls.Add(Me.TxtCH5)
        Me.PanelEx10.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx10.Location = New System.Drawing.Point(23, 214)
        Me.PanelEx10.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx10.Name = "PanelEx10"
        Me.PanelEx10.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx10.Size = New System.Drawing.Size(249, 37)
        Me.PanelEx10.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx10.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx10.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx10.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx10.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx10.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx10.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx10.Style.GradientAngle = 90
        Me.PanelEx10.TabIndex = 250
        Me.PanelEx10.Text = " "
        '
        'TxtCH5
        '
        Me.TxtCH5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TxtCH5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCH5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtCH5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH5.FormattingEnabled = True
        Me.TxtCH5.Location = New System.Drawing.Point(5, 5)
        Me.TxtCH5.Name = "TxtCH5"
        Me.TxtCH5.Size = New System.Drawing.Size(239, 28)
        Me.TxtCH5.TabIndex = 175
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(24, 190)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(92, 21)
        Me.Label38.TabIndex = 246
        Me.Label38.Text = "Fournisseur"
        '
        'PanelEx7
        '
        Me.PanelEx7.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx7.Controls.Add(Me.TxtCH3)
        Me.PanelEx7.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx7.Location = New System.Drawing.Point(298, 148)
        Me.PanelEx7.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx7.Name = "PanelEx7"
        Me.PanelEx7.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx7.Size = New System.Drawing.Size(249, 37)
        Me.PanelEx7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx7.Style.GradientAngle = 90
        Me.PanelEx7.TabIndex = 226
        Me.PanelEx7.Text = " "
        '
        'TxtCH3
        '
        Me.TxtCH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TxtCH3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCH3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtCH3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH3.FormattingEnabled = True
        Me.TxtCH3.Location = New System.Drawing.Point(5, 5)
        Me.TxtCH3.Name = "TxtCH3"
        Me.TxtCH3.Size = New System.Drawing.Size(239, 28)
        Me.TxtCH3.TabIndex = 175
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(299, 190)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(95, 21)
        Me.Label30.TabIndex = 218
        Me.Label30.Text = "Observation"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(297, 62)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 21)
        Me.Label25.TabIndex = 218
        Me.Label25.Text = "Montant*"
        '
        'TxtCH4
        '
        Me.TxtCH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TxtCH4.Border.Class = "TextBoxBorder"
        Me.TxtCH4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtCH4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH4.Location = New System.Drawing.Point(298, 214)
        Me.TxtCH4.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtCH4.Name = "TxtCH4"
        Me.TxtCH4.PreventEnterBeep = True
        Me.TxtCH4.Size = New System.Drawing.Size(249, 37)
        Me.TxtCH4.TabIndex = 221
        Me.TxtCH4.Tag = ""
        '
        'TxtCH0
        '
        '
        '
        '
        Me.TxtCH0.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TxtCH0.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtCH0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.TxtCH0.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.TxtCH0.ButtonDropDown.Visible = True
        Me.TxtCH0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH0.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.TxtCH0.IsPopupCalendarOpen = False
        Me.TxtCH0.Location = New System.Drawing.Point(23, 86)
        '
        '
        '
        '
        '
        '
        Me.TxtCH0.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCH0.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtCH0.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.TxtCH0.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCH0.Name = "TxtCH0"
        Me.TxtCH0.Size = New System.Drawing.Size(248, 29)
        Me.TxtCH0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TxtCH0.TabIndex = 241
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(19, 125)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 21)
        Me.Label28.TabIndex = 217
        Me.Label28.Text = "Charge*"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(19, 62)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 21)
        Me.Label29.TabIndex = 242
        Me.Label29.Text = "Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(294, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 21)
        Me.Label3.TabIndex = 225
        Me.Label3.Text = "Bénéficiaire"
        '
        'TxtCH1
        '
        Me.TxtCH1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TxtCH1.Border.Class = "TextBoxBorder"
        Me.TxtCH1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtCH1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH1.Location = New System.Drawing.Point(298, 83)
        Me.TxtCH1.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtCH1.Name = "TxtCH1"
        Me.TxtCH1.PreventEnterBeep = True
        Me.TxtCH1.Size = New System.Drawing.Size(249, 37)
        Me.TxtCH1.TabIndex = 226
        Me.TxtCH1.Tag = ""
        Me.TxtCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelEx12
        '
        Me.PanelEx12.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx12.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx12.Controls.Add(Me.TxtCH2)
        Me.PanelEx12.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx12.Location = New System.Drawing.Point(23, 148)
        Me.PanelEx12.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx12.Name = "PanelEx12"
        Me.PanelEx12.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx12.Size = New System.Drawing.Size(248, 37)
        Me.PanelEx12.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx12.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx12.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx12.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx12.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx12.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx12.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx12.Style.GradientAngle = 90
        Me.PanelEx12.TabIndex = 222
        Me.PanelEx12.Text = " "
        '
        'TxtCH2
        '
        Me.TxtCH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TxtCH2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCH2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtCH2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH2.FormattingEnabled = True
        Me.TxtCH2.Items.AddRange(New Object() {"Achats de produits dentaires", "Autres charges", "Énergie et télécommunications", "Équipements et matériel médical", "Impôts", "Informatique et matériel IT", "Loyer et charges du cabinet", "Maintenance et réparations", "Prothésistes et laboratoires", "Salaires et charges du personnel"})
        Me.TxtCH2.Location = New System.Drawing.Point(5, 5)
        Me.TxtCH2.Name = "TxtCH2"
        Me.TxtCH2.Size = New System.Drawing.Size(238, 28)
        Me.TxtCH2.Sorted = True
        Me.TxtCH2.TabIndex = 175
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 30)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1126, 267)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Charges fixes"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.PanelEx13)
        Me.TabPage4.Controls.Add(Me.Panel25)
        Me.TabPage4.Controls.Add(Me.PanelEx11)
        Me.TabPage4.Controls.Add(Me.Label44)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.TxtCHH1)
        Me.TabPage4.Controls.Add(Me.PanelEx8)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.TxtCHH0)
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.PanelEx9)
        Me.TabPage4.Location = New System.Drawing.Point(4, 30)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1126, 267)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Historique"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'PanelEx13
        '
        Me.PanelEx13.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx13.Controls.Add(Me.Panel26)
        Me.PanelEx13.Controls.Add(Me.Label47)
        Me.PanelEx13.Controls.Add(Me.TxtCHH5)
        Me.PanelEx13.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx13.Location = New System.Drawing.Point(797, 78)
        Me.PanelEx13.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx13.Name = "PanelEx13"
        Me.PanelEx13.Size = New System.Drawing.Size(305, 105)
        Me.PanelEx13.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx13.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx13.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx13.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx13.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx13.Style.CornerDiameter = 20
        Me.PanelEx13.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx13.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx13.Style.GradientAngle = 180
        Me.PanelEx13.TabIndex = 384
        Me.PanelEx13.Text = " "
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Panel26.BackgroundImage = CType(resources.GetObject("Panel26.BackgroundImage"), System.Drawing.Image)
        Me.Panel26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel26.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel26.Location = New System.Drawing.Point(0, 0)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(46, 105)
        Me.Panel26.TabIndex = 238
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.Label47.Location = New System.Drawing.Point(55, 8)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(111, 21)
        Me.Label47.TabIndex = 236
        Me.Label47.Text = "Total charges"
        '
        'TxtCHH5
        '
        Me.TxtCHH5.AutoSize = True
        Me.TxtCHH5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCHH5.ForeColor = System.Drawing.Color.Black
        Me.TxtCHH5.Location = New System.Drawing.Point(55, 41)
        Me.TxtCHH5.Name = "TxtCHH5"
        Me.TxtCHH5.Size = New System.Drawing.Size(19, 21)
        Me.TxtCHH5.TabIndex = 237
        Me.TxtCHH5.Text = "0"
        Me.TxtCHH5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel25.Controls.Add(Me.CmdHistoExport)
        Me.Panel25.Controls.Add(Me.CmdChrHistoFind)
        Me.Panel25.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel25.Location = New System.Drawing.Point(3, 3)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(1120, 46)
        Me.Panel25.TabIndex = 265
        '
        'CmdHistoExport
        '
        Me.CmdHistoExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdHistoExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdHistoExport.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdHistoExport.FlatAppearance.BorderSize = 0
        Me.CmdHistoExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdHistoExport.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdHistoExport.ForeColor = System.Drawing.Color.White
        Me.CmdHistoExport.Location = New System.Drawing.Point(121, 0)
        Me.CmdHistoExport.Name = "CmdHistoExport"
        Me.CmdHistoExport.Size = New System.Drawing.Size(121, 46)
        Me.CmdHistoExport.TabIndex = 280
        Me.CmdHistoExport.Text = "Exporter"
        Me.CmdHistoExport.UseVisualStyleBackColor = False
        '
        'CmdChrHistoFind
        '
        Me.CmdChrHistoFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdChrHistoFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdChrHistoFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdChrHistoFind.FlatAppearance.BorderSize = 0
        Me.CmdChrHistoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdChrHistoFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdChrHistoFind.ForeColor = System.Drawing.Color.White
        Me.CmdChrHistoFind.Location = New System.Drawing.Point(0, 0)
        Me.CmdChrHistoFind.Name = "CmdChrHistoFind"
        Me.CmdChrHistoFind.Size = New System.Drawing.Size(121, 46)
        Me.CmdChrHistoFind.TabIndex = 270
        Me.CmdChrHistoFind.Text = "Recherche"
        Me.CmdChrHistoFind.UseVisualStyleBackColor = False
        '
        'PanelEx11
        '
        Me.PanelEx11.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx11.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx11.Controls.Add(Me.TxtCHH4)
        Me.PanelEx11.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx11.Location = New System.Drawing.Point(406, 146)
        Me.PanelEx11.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx11.Name = "PanelEx11"
        Me.PanelEx11.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx11.Size = New System.Drawing.Size(346, 37)
        Me.PanelEx11.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx11.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx11.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx11.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx11.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx11.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx11.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx11.Style.GradientAngle = 90
        Me.PanelEx11.TabIndex = 264
        Me.PanelEx11.Text = " "
        '
        'TxtCHH4
        '
        Me.TxtCHH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TxtCHH4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCHH4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtCHH4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCHH4.FormattingEnabled = True
        Me.TxtCHH4.Location = New System.Drawing.Point(5, 5)
        Me.TxtCHH4.Name = "TxtCHH4"
        Me.TxtCHH4.Size = New System.Drawing.Size(336, 28)
        Me.TxtCHH4.TabIndex = 175
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(402, 119)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(92, 21)
        Me.Label44.TabIndex = 263
        Me.Label44.Text = "Fournisseur"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(402, 59)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(27, 21)
        Me.Label35.TabIndex = 253
        Me.Label35.Text = "au"
        '
        'TxtCHH1
        '
        '
        '
        '
        Me.TxtCHH1.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TxtCHH1.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtCHH1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.TxtCHH1.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.TxtCHH1.ButtonDropDown.Visible = True
        Me.TxtCHH1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCHH1.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.TxtCHH1.IsPopupCalendarOpen = False
        Me.TxtCHH1.Location = New System.Drawing.Point(406, 83)
        '
        '
        '
        '
        '
        '
        Me.TxtCHH1.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCHH1.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtCHH1.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.TxtCHH1.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCHH1.Name = "TxtCHH1"
        Me.TxtCHH1.Size = New System.Drawing.Size(346, 29)
        Me.TxtCHH1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TxtCHH1.TabIndex = 252
        '
        'PanelEx8
        '
        Me.PanelEx8.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx8.Controls.Add(Me.TxtCHH3)
        Me.PanelEx8.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx8.Location = New System.Drawing.Point(17, 207)
        Me.PanelEx8.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx8.Name = "PanelEx8"
        Me.PanelEx8.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx8.Size = New System.Drawing.Size(371, 37)
        Me.PanelEx8.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx8.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx8.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx8.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx8.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx8.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx8.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx8.Style.GradientAngle = 90
        Me.PanelEx8.TabIndex = 249
        Me.PanelEx8.Text = " "
        '
        'TxtCHH3
        '
        Me.TxtCHH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TxtCHH3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCHH3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtCHH3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCHH3.FormattingEnabled = True
        Me.TxtCHH3.Location = New System.Drawing.Point(5, 5)
        Me.TxtCHH3.Name = "TxtCHH3"
        Me.TxtCHH3.Size = New System.Drawing.Size(361, 28)
        Me.TxtCHH3.TabIndex = 175
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(13, 59)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(42, 21)
        Me.Label31.TabIndex = 251
        Me.Label31.Text = "Date"
        '
        'TxtCHH0
        '
        '
        '
        '
        Me.TxtCHH0.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TxtCHH0.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtCHH0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.TxtCHH0.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.TxtCHH0.ButtonDropDown.Visible = True
        Me.TxtCHH0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCHH0.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.TxtCHH0.IsPopupCalendarOpen = False
        Me.TxtCHH0.Location = New System.Drawing.Point(18, 83)
        '
        '
        '
        '
        '
        '
        Me.TxtCHH0.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCHH0.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtCHH0.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.TxtCHH0.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCHH0.Name = "TxtCHH0"
        Me.TxtCHH0.Size = New System.Drawing.Size(370, 29)
        Me.TxtCHH0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TxtCHH0.TabIndex = 250
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(14, 185)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(90, 21)
        Me.Label34.TabIndex = 248
        Me.Label34.Text = "Bénéficiaire"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(14, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 21)
        Me.Label4.TabIndex = 246
        Me.Label4.Text = "Charge"
        '
        'PanelEx9
        '
        Me.PanelEx9.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx9.Controls.Add(Me.TxtCHH2)
        Me.PanelEx9.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx9.Location = New System.Drawing.Point(17, 146)
        Me.PanelEx9.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx9.Name = "PanelEx9"
        Me.PanelEx9.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx9.Size = New System.Drawing.Size(371, 37)
        Me.PanelEx9.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx9.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx9.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx9.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx9.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx9.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx9.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx9.Style.GradientAngle = 90
        Me.PanelEx9.TabIndex = 247
        Me.PanelEx9.Text = " "
        '
        'TxtCHH2
        '
        Me.TxtCHH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TxtCHH2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCHH2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtCHH2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCHH2.FormattingEnabled = True
        Me.TxtCHH2.Items.AddRange(New Object() {"Achats de produits dentaires", "Autres charges", "Énergie et télécommunications", "Équipements et matériel médical", "Impôts", "Informatique et matériel IT", "Loyer et charges du cabinet", "Maintenance et réparations", "Prothésistes et laboratoires", "Salaires et charges du personnel"})
        Me.TxtCHH2.Location = New System.Drawing.Point(5, 5)
        Me.TxtCHH2.Name = "TxtCHH2"
        Me.TxtCHH2.Size = New System.Drawing.Size(361, 28)
        Me.TxtCHH2.TabIndex = 175
        '
        'TAB5
        '
        Me.TAB5.BackColor = System.Drawing.Color.White
        Me.TAB5.Controls.Add(Me.PanelEx22)
        Me.TAB5.Location = New System.Drawing.Point(4, 24)
        Me.TAB5.Name = "TAB5"
        Me.TAB5.Padding = New System.Windows.Forms.Padding(10)
        Me.TAB5.Size = New System.Drawing.Size(1154, 762)
        Me.TAB5.TabIndex = 11
        '
        'PanelEx22
        '
        Me.PanelEx22.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx22.Controls.Add(Me.DateTimeInput7)
        Me.PanelEx22.Controls.Add(Me.Label58)
        Me.PanelEx22.Controls.Add(Me.DateTimeInput8)
        Me.PanelEx22.Controls.Add(Me.Label59)
        Me.PanelEx22.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx22.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx22.Location = New System.Drawing.Point(10, 10)
        Me.PanelEx22.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx22.Name = "PanelEx22"
        Me.PanelEx22.Size = New System.Drawing.Size(1134, 66)
        Me.PanelEx22.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx22.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx22.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx22.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx22.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx22.Style.CornerDiameter = 20
        Me.PanelEx22.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx22.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx22.Style.GradientAngle = 90
        Me.PanelEx22.TabIndex = 212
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
        '
        '
        '
        Me.DateTimeInput7.IsPopupCalendarOpen = False
        Me.DateTimeInput7.Location = New System.Drawing.Point(306, 7)
        '
        '
        '
        '
        '
        '
        Me.DateTimeInput7.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput7.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.DateTimeInput7.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.DateTimeInput7.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput7.Name = "DateTimeInput7"
        Me.DateTimeInput7.Size = New System.Drawing.Size(161, 27)
        Me.DateTimeInput7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DateTimeInput7.TabIndex = 243
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(257, 16)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(22, 17)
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
        '
        '
        '
        Me.DateTimeInput8.IsPopupCalendarOpen = False
        Me.DateTimeInput8.Location = New System.Drawing.Point(59, 7)
        '
        '
        '
        '
        '
        '
        Me.DateTimeInput8.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput8.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.DateTimeInput8.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.DateTimeInput8.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTimeInput8.Name = "DateTimeInput8"
        Me.DateTimeInput8.Size = New System.Drawing.Size(161, 27)
        Me.DateTimeInput8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DateTimeInput8.TabIndex = 231
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(16, 16)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(35, 17)
        Me.Label59.TabIndex = 192
        Me.Label59.Text = "Date"
        '
        'TAB1
        '
        Me.TAB1.BackColor = System.Drawing.Color.White
        Me.TAB1.Controls.Add(Me.StatGYears)
        Me.TAB1.Controls.Add(Me.Label36)
        Me.TAB1.Controls.Add(Me.PanelEx24)
        Me.TAB1.Location = New System.Drawing.Point(4, 24)
        Me.TAB1.Name = "TAB1"
        Me.TAB1.Padding = New System.Windows.Forms.Padding(10, 50, 10, 10)
        Me.TAB1.Size = New System.Drawing.Size(1154, 762)
        Me.TAB1.TabIndex = 7
        '
        'StatGYears
        '
        Me.StatGYears.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatGYears.FormattingEnabled = True
        Me.StatGYears.Location = New System.Drawing.Point(80, 14)
        Me.StatGYears.MaxLength = 4
        Me.StatGYears.Name = "StatGYears"
        Me.StatGYears.Size = New System.Drawing.Size(109, 29)
        Me.StatGYears.TabIndex = 217
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(13, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(61, 21)
        Me.Label36.TabIndex = 216
        Me.Label36.Text = "Année :"
        '
        'PanelEx24
        '
        Me.PanelEx24.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx24.Controls.Add(Me.Panel10)
        Me.PanelEx24.Controls.Add(Me.SplitContainer3)
        Me.PanelEx24.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx24.Location = New System.Drawing.Point(10, 50)
        Me.PanelEx24.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx24.Name = "PanelEx24"
        Me.PanelEx24.Size = New System.Drawing.Size(1134, 702)
        Me.PanelEx24.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx24.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx24.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx24.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx24.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx24.Style.CornerDiameter = 20
        Me.PanelEx24.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx24.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx24.Style.GradientAngle = 90
        Me.PanelEx24.TabIndex = 212
        Me.PanelEx24.Text = " "
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.FlexStatGen)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 273)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Padding = New System.Windows.Forms.Padding(0, 30, 0, 0)
        Me.Panel10.Size = New System.Drawing.Size(1134, 429)
        Me.Panel10.TabIndex = 1
        '
        'FlexStatGen
        '
        Me.FlexStatGen.AllowBigSelection = False
        Me.FlexStatGen.AllowSelection = False
        Me.FlexStatGen.BackColor = System.Drawing.Color.White
    End Sub

End Class
