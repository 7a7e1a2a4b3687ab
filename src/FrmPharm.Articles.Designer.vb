Partial Class FrmPharm
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPharm))
		Me.FlexArt.TreeColor = System.Drawing.Color.DarkGray
		'
		'PanelEx8
		'
		Me.PanelEx8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.PanelEx8.Controls.Add(Me.LblNArt)
		Me.PanelEx8.Controls.Add(Me.CmdUpdStock)
		Me.PanelEx8.Controls.Add(Me.TxtSearchArt)
		Me.PanelEx8.DisabledBackColor = System.Drawing.Color.Empty
		Me.PanelEx8.Dock = System.Windows.Forms.DockStyle.Top
		Me.PanelEx8.Location = New System.Drawing.Point(0, 422)
		Me.PanelEx8.Margin = New System.Windows.Forms.Padding(13, 12, 13, 12)
		Me.PanelEx8.Name = "PanelEx8"
		Me.PanelEx8.Padding = New System.Windows.Forms.Padding(0, 6, 0, 6)
		Me.PanelEx8.Size = New System.Drawing.Size(1514, 57)
		Me.PanelEx8.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.PanelEx8.Style.BackColor1.Color = System.Drawing.Color.White
		Me.PanelEx8.Style.BackColor2.Color = System.Drawing.Color.White
		Me.PanelEx8.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
		Me.PanelEx8.Style.BorderColor.Color = System.Drawing.Color.FromArgb((CType(CType(244, Byte), Integer)), (CType(CType(244, Byte), Integer)), (CType(CType(244, Byte), Integer)))
		Me.PanelEx8.Style.CornerDiameter = 20
		Me.PanelEx8.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.PanelEx8.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemTextColor
		Me.PanelEx8.Style.GradientAngle = 90
		Me.PanelEx8.TabIndex = 200
		Me.PanelEx8.Text = " "
		'
		'LblNArt
		'
		Me.LblNArt.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.LblNArt.BackColor = System.Drawing.Color.Transparent
		Me.LblNArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblNArt.ForeColor = System.Drawing.Color.DarkOrange
		Me.LblNArt.Location = New System.Drawing.Point(1215, 14)
		Me.LblNArt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LblNArt.Name = "LblNArt"
		Me.LblNArt.Size = New System.Drawing.Size(136, 25)
		Me.LblNArt.TabIndex = 213
		Me.LblNArt.Text = "0"
		Me.LblNArt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'CmdUpdStock
		'
		Me.CmdUpdStock.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.CmdUpdStock.BackColor = System.Drawing.Color.FromArgb((CType(CType(82, Byte), Integer)), (CType(CType(156, Byte), Integer)), (CType(CType(208, Byte), Integer)))
		Me.CmdUpdStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdUpdStock.ForeColor = System.Drawing.Color.White
		Me.CmdUpdStock.Location = New System.Drawing.Point(1351, 6)
		Me.CmdUpdStock.Margin = New System.Windows.Forms.Padding(4)
		Me.CmdUpdStock.Name = "CmdUpdStock"
		Me.CmdUpdStock.Size = New System.Drawing.Size(163, 44)
		Me.CmdUpdStock.TabIndex = 197
		Me.CmdUpdStock.Text = "M.A.J  du stock"
		Me.CmdUpdStock.UseVisualStyleBackColor = False
		'
		'TxtSearchArt
		'
		Me.TxtSearchArt.BackColor = System.Drawing.Color.White
		Me.TxtSearchArt.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.TxtSearchArt.Border.BorderColor = System.Drawing.Color.DarkOrange
		Me.TxtSearchArt.Border.BorderGradientAngle = 0
		Me.TxtSearchArt.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.TxtSearchArt.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.TxtSearchArt.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.TxtSearchArt.Border.Class = "TextBoxBorder"
		Me.TxtSearchArt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtSearchArt.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TxtSearchArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtSearchArt.Location = New System.Drawing.Point(0, 6)
		Me.TxtSearchArt.Margin = New System.Windows.Forms.Padding(4)
		Me.TxtSearchArt.Name = "TxtSearchArt"
		Me.TxtSearchArt.PreventEnterBeep = True
		Me.TxtSearchArt.Size = New System.Drawing.Size(1514, 38)
		Me.TxtSearchArt.TabIndex = 186
		'
		'PanelEx6
		'
		Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.PanelEx6.Controls.Add(Me.TabArt)
		Me.PanelEx6.DisabledBackColor = System.Drawing.Color.Empty
		Me.PanelEx6.Dock = System.Windows.Forms.DockStyle.Top
		Me.PanelEx6.Location = New System.Drawing.Point(0, 0)
		Me.PanelEx6.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
		Me.PanelEx6.Name = "PanelEx6"
		Me.PanelEx6.Size = New System.Drawing.Size(1514, 422)
		Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.PanelEx6.Style.BackColor1.Color = System.Drawing.Color.White
		Me.PanelEx6.Style.BackColor2.Color = System.Drawing.Color.White
		Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
		Me.PanelEx6.Style.BorderColor.Color = System.Drawing.Color.White
		Me.PanelEx6.Style.CornerDiameter = 20
		Me.PanelEx6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemTextColor
		Me.PanelEx6.Style.GradientAngle = 90
		Me.PanelEx6.TabIndex = 188
		Me.PanelEx6.Text = " "
		'
		'TabArt
		'
		Me.TabArt.Controls.Add(Me.Tab0)
		Me.TabArt.Controls.Add(Me.TabPage11)
		Me.TabArt.Dock = System.Windows.Forms.DockStyle.Top
		Me.TabArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabArt.ItemSize = New System.Drawing.Size(200, 24)
		Me.TabArt.Location = New System.Drawing.Point(0, 0)
		Me.TabArt.Margin = New System.Windows.Forms.Padding(4)
		Me.TabArt.Name = "TabArt"
		Me.TabArt.SelectedIndex = 0
		Me.TabArt.Size = New System.Drawing.Size(1514, 416)
		Me.TabArt.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
		Me.TabArt.TabIndex = 217
		'
		'Tab0
		'
		Me.Tab0.Controls.Add(Me.CmdReINV)
		Me.Tab0.Controls.Add(Me.Label17)
		Me.Tab0.Controls.Add(Me.ArtCmdSave)
		Me.Tab0.Controls.Add(Me.ArtCmdDel)
		Me.Tab0.Controls.Add(Me.TxtArt12)
		Me.Tab0.Controls.Add(Me.ArtCmdNew)
		Me.Tab0.Controls.Add(Me.PicArt1)
		Me.Tab0.Controls.Add(Me.Label64)
		Me.Tab0.Controls.Add(Me.Label26)
		Me.Tab0.Controls.Add(Me.Label61)
		Me.Tab0.Controls.Add(Me.Label25)
		Me.Tab0.Controls.Add(Me.TxtArt11)
		Me.Tab0.Controls.Add(Me.TxtArt2)
		Me.Tab0.Controls.Add(Me.Label24)
		Me.Tab0.Controls.Add(Me.PanelEx3)
		Me.Tab0.Controls.Add(Me.Label23)
		Me.Tab0.Controls.Add(Me.Label22)
		Me.Tab0.Controls.Add(Me.TxtArt7)
		Me.Tab0.Controls.Add(Me.Label21)
		Me.Tab0.Controls.Add(Me.TxtArt9)
		Me.Tab0.Controls.Add(Me.TxtArt8)
		Me.Tab0.Controls.Add(Me.Label35)
		Me.Tab0.Controls.Add(Me.TxtArt0)
		Me.Tab0.Controls.Add(Me.NumArt)
		Me.Tab0.Controls.Add(Me.Label16)
		Me.Tab0.Controls.Add(Me.PanelEx27)
		Me.Tab0.Controls.Add(Me.TxtArt1)
		Me.Tab0.Controls.Add(Me.TxtArt3)
		Me.Tab0.Controls.Add(Me.TxtArt4)
		Me.Tab0.Controls.Add(Me.Label31)
		Me.Tab0.Location = New System.Drawing.Point(4, 28)
		Me.Tab0.Margin = New System.Windows.Forms.Padding(4)
		Me.Tab0.Name = "Tab0"
		Me.Tab0.Padding = New System.Windows.Forms.Padding(4)
		Me.Tab0.Size = New System.Drawing.Size(1506, 384)
		Me.Tab0.TabIndex = 0
		Me.Tab0.Text = "Article"
		Me.Tab0.UseVisualStyleBackColor = True
		'
		'CmdReINV
		'
		Me.CmdReINV.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.CmdReINV.Image = CType(resources.GetObject("CmdReINV.Image"), System.Drawing.Image)
		Me.CmdReINV.Location = New System.Drawing.Point(137, 260)
		Me.CmdReINV.Margin = New System.Windows.Forms.Padding(4)
		Me.CmdReINV.Name = "CmdReINV"
		Me.CmdReINV.Size = New System.Drawing.Size(28, 20)
		Me.CmdReINV.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.CmdReINV.TabIndex = 217
		Me.CmdReINV.TabStop = False
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.Color.Black
		Me.Label17.Location = New System.Drawing.Point(8, 71)
		Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(43, 20)
		Me.Label17.TabIndex = 192
		Me.Label17.Text = "Ref.."
		'
		'ArtCmdSave
		'
		Me.ArtCmdSave.BackColor = System.Drawing.Color.LimeGreen
		Me.ArtCmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ArtCmdSave.ForeColor = System.Drawing.Color.Black
		Me.ArtCmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ArtCmdSave.Location = New System.Drawing.Point(383, 7)
		Me.ArtCmdSave.Margin = New System.Windows.Forms.Padding(4)
		Me.ArtCmdSave.Name = "ArtCmdSave"
		Me.ArtCmdSave.Size = New System.Drawing.Size(176, 52)
		Me.ArtCmdSave.TabIndex = 195
		Me.ArtCmdSave.Text = "Enregistrer  "
		Me.ArtCmdSave.UseVisualStyleBackColor = False
		'
		'ArtCmdDel
		'
		Me.ArtCmdDel.BackColor = System.Drawing.Color.FromArgb((CType(CType(82, Byte), Integer)), (CType(CType(156, Byte), Integer)), (CType(CType(208, Byte), Integer)))
		Me.ArtCmdDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ArtCmdDel.ForeColor = System.Drawing.Color.White
		Me.ArtCmdDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ArtCmdDel.Location = New System.Drawing.Point(199, 7)
		Me.ArtCmdDel.Margin = New System.Windows.Forms.Padding(4)
		Me.ArtCmdDel.Name = "ArtCmdDel"
		Me.ArtCmdDel.Size = New System.Drawing.Size(176, 52)
		Me.ArtCmdDel.TabIndex = 197
		Me.ArtCmdDel.Text = "Supprimer  "
		Me.ArtCmdDel.UseVisualStyleBackColor = False
		'
		'TxtArt12
		'
		Me.TxtArt12.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt12.Border.Class = "TextBoxBorder"
		Me.TxtArt12.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtArt12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt12.Location = New System.Drawing.Point(615, 249)
		Me.TxtArt12.Margin = New System.Windows.Forms.Padding(0)
		Me.TxtArt12.Name = "TxtArt12"
		Me.TxtArt12.PreventEnterBeep = True
		Me.TxtArt12.Size = New System.Drawing.Size(153, 38)
		Me.TxtArt12.TabIndex = 198
		Me.TxtArt12.Tag = ""
		'
		'ArtCmdNew
		'
		Me.ArtCmdNew.BackColor = System.Drawing.Color.White
		Me.ArtCmdNew.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
		Me.ArtCmdNew.FlatAppearance.BorderSize = 2
		Me.ArtCmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ArtCmdNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ArtCmdNew.ForeColor = System.Drawing.Color.DimGray
		Me.ArtCmdNew.Location = New System.Drawing.Point(15, 7)
		Me.ArtCmdNew.Margin = New System.Windows.Forms.Padding(4)
		Me.ArtCmdNew.Name = "ArtCmdNew"
		Me.ArtCmdNew.Size = New System.Drawing.Size(176, 52)
		Me.ArtCmdNew.TabIndex = 196
		Me.ArtCmdNew.Text = "Nouveau"
		Me.ArtCmdNew.UseVisualStyleBackColor = False
		'
		'PicArt1
		'
		Me.PicArt1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.PicArt1.Controls.Add(Me.PicArt)
		Me.PicArt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PicArt1.Location = New System.Drawing.Point(792, 92)
		Me.PicArt1.Margin = New System.Windows.Forms.Padding(4)
		Me.PicArt1.Name = "PicArt1"
		Me.PicArt1.Padding = New System.Windows.Forms.Padding(13, 0, 13, 12)
		Me.PicArt1.Size = New System.Drawing.Size(335, 126)
		Me.PicArt1.TabIndex = 182
		Me.PicArt1.TabStop = False
		Me.PicArt1.Text = "Photo"
		'
		'PicArt
		'
		Me.PicArt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PicArt.Cursor = System.Windows.Forms.Cursors.Hand
		Me.PicArt.Dock = System.Windows.Forms.DockStyle.Fill
		Me.PicArt.Location = New System.Drawing.Point(13, 19)
		Me.PicArt.Margin = New System.Windows.Forms.Padding(4)
		Me.PicArt.Name = "PicArt"
		Me.PicArt.Size = New System.Drawing.Size(309, 95)
		Me.PicArt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PicArt.TabIndex = 0
		Me.PicArt.TabStop = False
		'
		'Label64
		'
		Me.Label64.AutoSize = True
		Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label64.ForeColor = System.Drawing.Color.Black
		Me.Label64.Location = New System.Drawing.Point(611, 71)
		Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label64.Name = "Label64"
		Me.Label64.Size = New System.Drawing.Size(156, 20)
		Me.Label64.TabIndex = 195
		Me.Label64.Text = "Date de péremption"
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.Color.Black
		Me.Label26.Location = New System.Drawing.Point(8, 150)
		Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(57, 20)
		Me.Label26.TabIndex = 183
		Me.Label26.Text = "Article"
		'
		'Label61
		'
		Me.Label61.AutoSize = True
		Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label61.ForeColor = System.Drawing.Color.Black
		Me.Label61.Location = New System.Drawing.Point(629, 224)
		Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label61.Name = "Label61"
		Me.Label61.Size = New System.Drawing.Size(74, 20)
		Me.Label61.TabIndex = 201
		Me.Label61.Text = "N° du lot"
		'
		'Label25
		'
		Me.Label25.AutoSize = True
		Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.Color.Black
		Me.Label25.Location = New System.Drawing.Point(7, 224)
		Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(51, 20)
		Me.Label25.TabIndex = 184
		Me.Label25.Text = "Stock"
		'
		'TxtArt11
		'
		Me.TxtArt11.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt11.Border.Class = "TextBoxBorder"
		Me.TxtArt11.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtArt11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt11.Location = New System.Drawing.Point(615, 101)
		Me.TxtArt11.Margin = New System.Windows.Forms.Padding(4)
		Me.TxtArt11.Multiline = True
		Me.TxtArt11.Name = "TxtArt11"
		Me.TxtArt11.PreventEnterBeep = True
		Me.TxtArt11.Size = New System.Drawing.Size(153, 43)
		Me.TxtArt11.TabIndex = 192
		Me.TxtArt11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'TxtArt2
		'
		Me.TxtArt2.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt2.Border.Class = "TextBoxBorder"
		Me.TxtArt2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtArt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt2.Location = New System.Drawing.Point(8, 175)
		Me.TxtArt2.Margin = New System.Windows.Forms.Padding(4)
		Me.TxtArt2.Name = "TxtArt2"
		Me.TxtArt2.PreventEnterBeep = True
		Me.TxtArt2.Size = New System.Drawing.Size(760, 38)
		Me.TxtArt2.TabIndex = 185
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.Color.Black
		Me.Label24.Location = New System.Drawing.Point(177, 224)
		Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(98, 20)
		Me.Label24.TabIndex = 186
		Me.Label24.Text = "Stock alerte"
		'
		'PanelEx3
		'
		Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
		Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.PanelEx3.Controls.Add(Me.TxtArt10)
		Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
		Me.PanelEx3.Location = New System.Drawing.Point(8, 322)
		Me.PanelEx3.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
		Me.PanelEx3.Name = "PanelEx3"
		Me.PanelEx3.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
		Me.PanelEx3.Size = New System.Drawing.Size(332, 46)
		Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
		Me.PanelEx3.Style.BorderColor.Color = System.Drawing.Color.FromArgb((CType(CType(179, Byte), Integer)), (CType(CType(199, Byte), Integer)), (CType(CType(225, Byte), Integer)))
		Me.PanelEx3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemTextColor
		Me.PanelEx3.Style.GradientAngle = 90
		Me.PanelEx3.TabIndex = 210
		Me.PanelEx3.Text = " "
		'
		'TxtArt10
		'
		Me.TxtArt10.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt10.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TxtArt10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.TxtArt10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt10.Location = New System.Drawing.Point(7, 6)
		Me.TxtArt10.Margin = New System.Windows.Forms.Padding(4)
		Me.TxtArt10.Name = "TxtArt10"
		Me.TxtArt10.Size = New System.Drawing.Size(318, 32)
		Me.TxtArt10.TabIndex = 176
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.Color.Black
		Me.Label23.Location = New System.Drawing.Point(8, 298)
		Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(98, 20)
		Me.Label23.TabIndex = 187
		Me.Label23.Text = "Fournisseur"
		'
		'Label22
		'
		Me.Label22.AutoSize = True
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.Color.Black
		Me.Label22.Location = New System.Drawing.Point(351, 298)
		Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(97, 20)
		Me.Label22.TabIndex = 188
		Me.Label22.Text = "Prix d'achat"
		'
		'TxtArt7
		'
		Me.TxtArt7.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt7.Border.Class = "TextBoxBorder"
		Me.TxtArt7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtArt7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt7.Location = New System.Drawing.Point(355, 322)
		Me.TxtArt7.Margin = New System.Windows.Forms.Padding(4)
		Me.TxtArt7.Multiline = True
		Me.TxtArt7.Name = "TxtArt7"
		Me.TxtArt7.PreventEnterBeep = True
		Me.TxtArt7.Size = New System.Drawing.Size(244, 43)
		Me.TxtArt7.TabIndex = 189
		Me.TxtArt7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.Color.Black
		Me.Label21.Location = New System.Drawing.Point(788, 224)
		Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(49, 20)
		Me.Label21.TabIndex = 190
		Me.Label21.Text = "Autre"
		'
		'TxtArt9
		'
		Me.TxtArt9.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt9.Border.Class = "TextBoxBorder"
		Me.TxtArt9.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtArt9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt9.Location = New System.Drawing.Point(615, 322)
		Me.TxtArt9.Margin = New System.Windows.Forms.Padding(4)
		Me.TxtArt9.Multiline = True
		Me.TxtArt9.Name = "TxtArt9"
		Me.TxtArt9.PreventEnterBeep = True
		Me.TxtArt9.Size = New System.Drawing.Size(153, 43)
		Me.TxtArt9.TabIndex = 191
		Me.TxtArt9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'TxtArt8
		'
		Me.TxtArt8.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt8.Border.Class = "TextBoxBorder"
		Me.TxtArt8.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtArt8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt8.Location = New System.Drawing.Point(792, 249)
		Me.TxtArt8.Margin = New System.Windows.Forms.Padding(4)
		Me.TxtArt8.Multiline = True
		Me.TxtArt8.Name = "TxtArt8"
		Me.TxtArt8.PreventEnterBeep = True
		Me.TxtArt8.Size = New System.Drawing.Size(335, 117)
		Me.TxtArt8.TabIndex = 191
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.Color.Black
		Me.Label35.Location = New System.Drawing.Point(623, 298)
		Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(41, 20)
		Me.Label35.TabIndex = 190
		Me.Label35.Text = "TVA"
		'
		'TxtArt0
		'
		Me.TxtArt0.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt0.Border.Class = "TextBoxBorder"
		Me.TxtArt0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtArt0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt0.Location = New System.Drawing.Point(12, 101)
		Me.TxtArt0.Margin = New System.Windows.Forms.Padding(0)
		Me.TxtArt0.Name = "TxtArt0"
		Me.TxtArt0.PreventEnterBeep = True
		Me.TxtArt0.Size = New System.Drawing.Size(321, 38)
		Me.TxtArt0.TabIndex = 193
		Me.TxtArt0.Tag = ""
		'
		'NumArt
		'
		Me.NumArt.AutoSize = True
		Me.NumArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.NumArt.ForeColor = System.Drawing.Color.Black
		Me.NumArt.Location = New System.Drawing.Point(124, 62)
		Me.NumArt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.NumArt.Name = "NumArt"
		Me.NumArt.Size = New System.Drawing.Size(18, 20)
		Me.NumArt.TabIndex = 193
		Me.NumArt.Text = "0"
		Me.NumArt.Visible = False
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.Color.Black
		Me.Label16.Location = New System.Drawing.Point(351, 71)
		Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(92, 20)
		Me.Label16.TabIndex = 194
		Me.Label16.Text = "Code barre"
		'
		'PanelEx27
		'
		Me.PanelEx27.CanvasColor = System.Drawing.SystemColors.Control
		Me.PanelEx27.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.PanelEx27.Controls.Add(Me.TxtArt5)
		Me.PanelEx27.DisabledBackColor = System.Drawing.Color.Empty
		Me.PanelEx27.Location = New System.Drawing.Point(355, 249)
		Me.PanelEx27.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
		Me.PanelEx27.Name = "PanelEx27"
		Me.PanelEx27.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
		Me.PanelEx27.Size = New System.Drawing.Size(244, 46)
		Me.PanelEx27.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.PanelEx27.Style.BackColor1.Color = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.PanelEx27.Style.BackColor2.Color = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.PanelEx27.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
		Me.PanelEx27.Style.BorderColor.Color = System.Drawing.Color.FromArgb((CType(CType(179, Byte), Integer)), (CType(CType(199, Byte), Integer)), (CType(CType(225, Byte), Integer)))
		Me.PanelEx27.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.PanelEx27.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemTextColor
		Me.PanelEx27.Style.GradientAngle = 90
		Me.PanelEx27.TabIndex = 206
		Me.PanelEx27.Text = " "
		'
		'TxtArt5
		'
		Me.TxtArt5.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt5.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TxtArt5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.TxtArt5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt5.Items.AddRange(New Object() {"Article de bureaux", "Consommable laboratoire", "Instrument  médical", "Matériel Informatique", "Matériel laboratoire", "Mobilier de bureaux", "Paramédicale", "Parapharmaceutique", "Pharmaceutique"})
		Me.TxtArt5.Location = New System.Drawing.Point(7, 6)
		Me.TxtArt5.Margin = New System.Windows.Forms.Padding(4)
		Me.TxtArt5.Name = "TxtArt5"
		Me.TxtArt5.Size = New System.Drawing.Size(230, 32)
		Me.TxtArt5.TabIndex = 175
		'
		'TxtArt1
		'
		Me.TxtArt1.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt1.Border.Class = "TextBoxBorder"
		Me.TxtArt1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtArt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt1.Location = New System.Drawing.Point(355, 101)
		Me.TxtArt1.Margin = New System.Windows.Forms.Padding(0)
		Me.TxtArt1.Name = "TxtArt1"
		Me.TxtArt1.PreventEnterBeep = True
		Me.TxtArt1.Size = New System.Drawing.Size(244, 38)
		Me.TxtArt1.TabIndex = 197
		Me.TxtArt1.Tag = ""
		'
		'TxtArt3
		'
		Me.TxtArt3.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt3.Border.Class = "TextBoxBorder"
		Me.TxtArt3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtArt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt3.Location = New System.Drawing.Point(8, 249)
		Me.TxtArt3.Margin = New System.Windows.Forms.Padding(0)
		Me.TxtArt3.Name = "TxtArt3"
		Me.TxtArt3.PreventEnterBeep = True
		Me.TxtArt3.Size = New System.Drawing.Size(160, 38)
		Me.TxtArt3.TabIndex = 198
		Me.TxtArt3.Tag = ""
		Me.TxtArt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'TxtArt4
		'
		Me.TxtArt4.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtArt4.Border.Class = "TextBoxBorder"
		Me.TxtArt4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtArt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtArt4.Location = New System.Drawing.Point(181, 249)
		Me.TxtArt4.Margin = New System.Windows.Forms.Padding(0)
		Me.TxtArt4.Name = "TxtArt4"
		Me.TxtArt4.PreventEnterBeep = True
		Me.TxtArt4.Size = New System.Drawing.Size(155, 38)
		Me.TxtArt4.TabIndex = 199
		Me.TxtArt4.Tag = ""
		Me.TxtArt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.Color.Black
		Me.Label31.Location = New System.Drawing.Point(351, 224)
		Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(63, 20)
		Me.Label31.TabIndex = 200
		Me.Label31.Text = "Famille"
		'
		'TabPage11
		'
		Me.TabPage11.Controls.Add(Me.FlexArtS)
		Me.TabPage11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabPage11.Location = New System.Drawing.Point(4, 28)
		Me.TabPage11.Margin = New System.Windows.Forms.Padding(4)
		Me.TabPage11.Name = "TabPage11"
		Me.TabPage11.Padding = New System.Windows.Forms.Padding(4)
		Me.TabPage11.Size = New System.Drawing.Size(1506, 384)
		Me.TabPage11.TabIndex = 1
		Me.TabPage11.Text = "Historique"
		Me.TabPage11.UseVisualStyleBackColor = True
		'
		'FlexArtS
		'
		Me.FlexArtS.BackColor = System.Drawing.Color.White
		Me.FlexArtS.BackColorAlternate = System.Drawing.Color.FromArgb((CType(CType(244, Byte), Integer)), (CType(CType(244, Byte), Integer)), (CType(CType(244, Byte), Integer)))
		Me.FlexArtS.BackColorBkg = System.Drawing.Color.White
		Me.FlexArtS.BackColorFixed = System.Drawing.Color.White
		Me.FlexArtS.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
		Me.FlexArtS.ColumnInfo = "10,0,0,0,0,-1,Columns:"
		Me.FlexArtS.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FlexArtS.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
		Me.FlexArtS.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
		Me.FlexArtS.FixedCols = 0
		Me.FlexArtS.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FlexArtS.GridColor = System.Drawing.Color.White
		Me.FlexArtS.GridColorFixed = System.Drawing.Color.FromArgb((CType(CType(82, Byte), Integer)), (CType(CType(156, Byte), Integer)), (CType(CType(208, Byte), Integer)))
		Me.FlexArtS.Location = New System.Drawing.Point(4, 4)
		Me.FlexArtS.Margin = New System.Windows.Forms.Padding(4)
		Me.FlexArtS.Name = "FlexArtS"
		Me.FlexArtS.NodeClosedPicture = Nothing
		Me.FlexArtS.NodeOpenPicture = Nothing
		Me.FlexArtS.OutlineCol = -1
		Me.FlexArtS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.FlexArtS.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
		Me.FlexArtS.Size = New System.Drawing.Size(1498, 376)
		Me.FlexArtS.StyleInfo = resources.GetString("FlexArtS.StyleInfo")
		Me.FlexArtS.TabIndex = 12
		Me.FlexArtS.TreeColor = System.Drawing.Color.DarkGray
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.FlexFourn)
		Me.TabPage3.Controls.Add(Me.PanelEx13)
		Me.TabPage3.Controls.Add(Me.PanelEx10)
		Me.TabPage3.Location = New System.Drawing.Point(4, 4)
		Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(1514, 834)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.UseVisualStyleBackColor = True
		'
		'FlexFourn
		'
		Me.FlexFourn.BackColor = System.Drawing.Color.White
		Me.FlexFourn.BackColorAlternate = System.Drawing.Color.FromArgb((CType(CType(244, Byte), Integer)), (CType(CType(244, Byte), Integer)), (CType(CType(244, Byte), Integer)))
		Me.FlexFourn.BackColorBkg = System.Drawing.Color.White
		Me.FlexFourn.BackColorFixed = System.Drawing.Color.White
		Me.FlexFourn.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
		Me.FlexFourn.ColumnInfo = "10,0,0,0,0,-1,Columns:"
		Me.FlexFourn.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FlexFourn.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
		Me.FlexFourn.FixedCols = 0
		Me.FlexFourn.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FlexFourn.GridColor = System.Drawing.Color.White
		Me.FlexFourn.GridColorFixed = System.Drawing.Color.FromArgb((CType(CType(82, Byte), Integer)), (CType(CType(156, Byte), Integer)), (CType(CType(208, Byte), Integer)))
		Me.FlexFourn.Location = New System.Drawing.Point(0, 419)
		Me.FlexFourn.Margin = New System.Windows.Forms.Padding(4)
		Me.FlexFourn.Name = "FlexFourn"
		Me.FlexFourn.NodeClosedPicture = Nothing
		Me.FlexFourn.NodeOpenPicture = Nothing
		Me.FlexFourn.OutlineCol = -1
		Me.FlexFourn.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.FlexFourn.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
		Me.FlexFourn.Size = New System.Drawing.Size(1514, 415)
		Me.FlexFourn.StyleInfo = resources.GetString("FlexFourn.StyleInfo")
		Me.FlexFourn.TabIndex = 205
		Me.FlexFourn.TreeColor = System.Drawing.Color.DarkGray
		'
		'PanelEx13
		'
		Me.PanelEx13.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.PanelEx13.Controls.Add(Me.TxtSearchFourn)
		Me.PanelEx13.DisabledBackColor = System.Drawing.Color.Empty
		Me.PanelEx13.Dock = System.Windows.Forms.DockStyle.Top
		Me.PanelEx13.Location = New System.Drawing.Point(0, 362)
		Me.PanelEx13.Margin = New System.Windows.Forms.Padding(13, 12, 13, 12)
		Me.PanelEx13.Name = "PanelEx13"
		Me.PanelEx13.Padding = New System.Windows.Forms.Padding(0, 6, 0, 6)
		Me.PanelEx13.Size = New System.Drawing.Size(1514, 57)
		Me.PanelEx13.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.PanelEx13.Style.BackColor1.Color = System.Drawing.Color.White
		Me.PanelEx13.Style.BackColor2.Color = System.Drawing.Color.White
		Me.PanelEx13.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
		Me.PanelEx13.Style.BorderColor.Color = System.Drawing.Color.FromArgb((CType(CType(244, Byte), Integer)), (CType(CType(244, Byte), Integer)), (CType(CType(244, Byte), Integer)))
		Me.PanelEx13.Style.CornerDiameter = 20
		Me.PanelEx13.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.PanelEx13.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemTextColor
		Me.PanelEx13.Style.GradientAngle = 90
		Me.PanelEx13.TabIndex = 204
		Me.PanelEx13.Text = " "
		'
		'TxtSearchFourn
		'
		Me.TxtSearchFourn.BackColor = System.Drawing.Color.White
		Me.TxtSearchFourn.Border.BorderColor = System.Drawing.Color.DarkOrange
		Me.TxtSearchFourn.Border.Class = "TextBoxBorder"
		Me.TxtSearchFourn.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtSearchFourn.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TxtSearchFourn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtSearchFourn.Location = New System.Drawing.Point(0, 6)
		Me.TxtSearchFourn.Margin = New System.Windows.Forms.Padding(4)
		Me.TxtSearchFourn.Name = "TxtSearchFourn"
		Me.TxtSearchFourn.PreventEnterBeep = True
		Me.TxtSearchFourn.Size = New System.Drawing.Size(1514, 38)
		Me.TxtSearchFourn.TabIndex = 186
		'
		'PanelEx10
		'
		Me.PanelEx10.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.PanelEx10.Controls.Add(Me.FournCmdDel)
		Me.PanelEx10.Controls.Add(Me.NumFourn)
		Me.PanelEx10.Controls.Add(Me.GroupBox1)
		Me.PanelEx10.Controls.Add(Me.TxtFourn2)
		Me.PanelEx10.Controls.Add(Me.Label18)
		Me.PanelEx10.Controls.Add(Me.TxtFourn4)
		Me.PanelEx10.Controls.Add(Me.Label15)
		Me.PanelEx10.Controls.Add(Me.PanelEx12)
		Me.PanelEx10.Controls.Add(Me.TxtFourn3)
		Me.PanelEx10.Controls.Add(Me.FournCmdNew)
		Me.PanelEx10.Controls.Add(Me.FournCmdSave)
		Me.PanelEx10.Controls.Add(Me.TxtFourn0)
		Me.PanelEx10.Controls.Add(Me.Label19)
		Me.PanelEx10.Controls.Add(Me.Label30)
		Me.PanelEx10.Controls.Add(Me.Label32)
		Me.PanelEx10.DisabledBackColor = System.Drawing.Color.Empty
		Me.PanelEx10.Dock = System.Windows.Forms.DockStyle.Top
		Me.PanelEx10.Location = New System.Drawing.Point(0, 0)
		Me.PanelEx10.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
		Me.PanelEx10.Name = "PanelEx10"
		Me.PanelEx10.Size = New System.Drawing.Size(1514, 362)
		Me.PanelEx10.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.PanelEx10.Style.BackColor1.Color = System.Drawing.Color.White
		Me.PanelEx10.Style.BackColor2.Color = System.Drawing.Color.White
		Me.PanelEx10.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
		Me.PanelEx10.Style.BorderColor.Color = System.Drawing.Color.White
		Me.PanelEx10.Style.CornerDiameter = 20
		Me.PanelEx10.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.PanelEx10.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemTextColor
		Me.PanelEx10.Style.GradientAngle = 90
		Me.PanelEx10.TabIndex = 192
		Me.PanelEx10.Text = " "
		'
		'FournCmdDel
		'
		Me.FournCmdDel.BackColor = System.Drawing.Color.FromArgb((CType(CType(82, Byte), Integer)), (CType(CType(156, Byte), Integer)), (CType(CType(208, Byte), Integer)))
		Me.FournCmdDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FournCmdDel.ForeColor = System.Drawing.Color.White
		Me.FournCmdDel.Location = New System.Drawing.Point(203, 12)
		Me.FournCmdDel.Margin = New System.Windows.Forms.Padding(4)
		Me.FournCmdDel.Name = "FournCmdDel"
		Me.FournCmdDel.Size = New System.Drawing.Size(176, 52)
		Me.FournCmdDel.TabIndex = 197
		Me.FournCmdDel.Text = "Supprimer"
		Me.FournCmdDel.UseVisualStyleBackColor = False
		'
		'NumFourn
		'
		Me.NumFourn.AutoSize = True
		Me.NumFourn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.NumFourn.ForeColor = System.Drawing.Color.Black
		Me.NumFourn.Location = New System.Drawing.Point(631, 21)
		Me.NumFourn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.NumFourn.Name = "NumFourn"
		Me.NumFourn.Size = New System.Drawing.Size(18, 20)
		Me.NumFourn.TabIndex = 194
		Me.NumFourn.Text = "0"
		Me.NumFourn.Visible = False
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.Pic6)
		Me.GroupBox1.Controls.Add(Me.Pic5)
		Me.GroupBox1.Controls.Add(Me.Pic4)
		Me.GroupBox1.Controls.Add(Me.Pic3)
		Me.GroupBox1.Controls.Add(Me.TxtFourn5)
		Me.GroupBox1.Controls.Add(Me.Label29)
		Me.GroupBox1.Controls.Add(Me.TxtFourn8)
		Me.GroupBox1.Controls.Add(Me.TxtFourn7)
		Me.GroupBox1.Controls.Add(Me.TxtFourn6)
		Me.GroupBox1.Controls.Add(Me.Label28)
		Me.GroupBox1.Controls.Add(Me.Label27)
		Me.GroupBox1.Controls.Add(Me.Label20)
		Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.Location = New System.Drawing.Point(799, 74)
		Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Padding = New System.Windows.Forms.Padding(13, 12, 13, 12)
		Me.GroupBox1.Size = New System.Drawing.Size(483, 271)
		Me.GroupBox1.TabIndex = 227
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Coordonnées fiscales  "
		'
		'Pic6
		'
		Me.Pic6.Image = CType(resources.GetObject("Pic6.Image"), System.Drawing.Image)
		Me.Pic6.Location = New System.Drawing.Point(437, 206)
		Me.Pic6.Margin = New System.Windows.Forms.Padding(4)
		Me.Pic6.Name = "Pic6"
		Me.Pic6.Size = New System.Drawing.Size(39, 37)
		Me.Pic6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.Pic6.TabIndex = 244
		Me.Pic6.TabStop = False
		'
		'Pic5
		'
		Me.Pic5.Image = CType(resources.GetObject("Pic5.Image"), System.Drawing.Image)
		Me.Pic5.Location = New System.Drawing.Point(437, 144)
		Me.Pic5.Margin = New System.Windows.Forms.Padding(4)
		Me.Pic5.Name = "Pic5"
		Me.Pic5.Size = New System.Drawing.Size(39, 37)
		Me.Pic5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.Pic5.TabIndex = 244
		Me.Pic5.TabStop = False
		'
		'Pic4
		'
		Me.Pic4.Image = CType(resources.GetObject("Pic4.Image"), System.Drawing.Image)
		Me.Pic4.Location = New System.Drawing.Point(437, 80)
		Me.Pic4.Margin = New System.Windows.Forms.Padding(4)
		Me.Pic4.Name = "Pic4"
		Me.Pic4.Size = New System.Drawing.Size(39, 37)
		Me.Pic4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.Pic4.TabIndex = 244
		Me.Pic4.TabStop = False
		'
		'Pic3
		'
		Me.Pic3.Image = CType(resources.GetObject("Pic3.Image"), System.Drawing.Image)
		Me.Pic3.Location = New System.Drawing.Point(437, 26)
		Me.Pic3.Margin = New System.Windows.Forms.Padding(4)
		Me.Pic3.Name = "Pic3"
		Me.Pic3.Size = New System.Drawing.Size(39, 37)
		Me.Pic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.Pic3.TabIndex = 244
		Me.Pic3.TabStop = False
		'
		'TxtFourn5
		'
		Me.TxtFourn5.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtFourn5.Border.Class = "TextBoxBorder"
		Me.TxtFourn5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtFourn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtFourn5.Location = New System.Drawing.Point(199, 26)
		Me.TxtFourn5.Margin = New System.Windows.Forms.Padding(0)
		Me.TxtFourn5.Name = "TxtFourn5"
		Me.TxtFourn5.PreventEnterBeep = True
		Me.TxtFourn5.Size = New System.Drawing.Size(227, 38)
		Me.TxtFourn5.TabIndex = 197
		Me.TxtFourn5.Tag = ""
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.Color.Black
		Me.Label29.Location = New System.Drawing.Point(13, 37)
		Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(179, 20)
		Me.Label29.TabIndex = 199
		Me.Label29.Text = "Registre de commerce"
		'
		'TxtFourn8
		'
		Me.TxtFourn8.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtFourn8.Border.Class = "TextBoxBorder"
		Me.TxtFourn8.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtFourn8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtFourn8.Location = New System.Drawing.Point(95, 206)
		Me.TxtFourn8.Margin = New System.Windows.Forms.Padding(0)
		Me.TxtFourn8.Name = "TxtFourn8"
		Me.TxtFourn8.PreventEnterBeep = True
		Me.TxtFourn8.Size = New System.Drawing.Size(331, 38)
		Me.TxtFourn8.TabIndex = 198
		Me.TxtFourn8.Tag = ""
		'
		'TxtFourn7
		'
		Me.TxtFourn7.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtFourn7.Border.Class = "TextBoxBorder"
		Me.TxtFourn7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtFourn7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtFourn7.Location = New System.Drawing.Point(95, 144)
		Me.TxtFourn7.Margin = New System.Windows.Forms.Padding(0)
		Me.TxtFourn7.Name = "TxtFourn7"
		Me.TxtFourn7.PreventEnterBeep = True
		Me.TxtFourn7.Size = New System.Drawing.Size(331, 38)
		Me.TxtFourn7.TabIndex = 197
		Me.TxtFourn7.Tag = ""
		'
		'TxtFourn6
		'
		Me.TxtFourn6.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtFourn6.Border.Class = "TextBoxBorder"
		Me.TxtFourn6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtFourn6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtFourn6.Location = New System.Drawing.Point(95, 82)
		Me.TxtFourn6.Margin = New System.Windows.Forms.Padding(0)
		Me.TxtFourn6.Name = "TxtFourn6"
		Me.TxtFourn6.PreventEnterBeep = True
		Me.TxtFourn6.Size = New System.Drawing.Size(331, 38)
		Me.TxtFourn6.TabIndex = 196
		Me.TxtFourn6.Tag = ""
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.Color.Black
		Me.Label28.Location = New System.Drawing.Point(24, 212)
		Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(24, 20)
		Me.Label28.TabIndex = 195
		Me.Label28.Text = "AI"
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.Color.Black
		Me.Label27.Location = New System.Drawing.Point(17, 150)
		Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(35, 20)
		Me.Label27.TabIndex = 194
		Me.Label27.Text = "NIF"
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.Color.Black
		Me.Label20.Location = New System.Drawing.Point(13, 89)
		Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(36, 20)
		Me.Label20.TabIndex = 193
		Me.Label20.Text = "NIS"
		'
		'TxtFourn2
		'
		Me.TxtFourn2.BackColor = System.Drawing.Color.FromArgb((CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)), (CType(CType(240, Byte), Integer)))
		Me.TxtFourn2.Border.Class = "TextBoxBorder"
		Me.TxtFourn2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.TxtFourn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtFourn2.Location = New System.Drawing.Point(17, 228)
		Me.TxtFourn2.Margin = New System.Windows.Forms.Padding(0)
	End Sub
End Class
