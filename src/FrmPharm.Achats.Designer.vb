Partial Class FrmPharm
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPharm))
        TxtFourn2.Name = "TxtFourn2"
        TxtFourn2.PreventEnterBeep = True
        TxtFourn2.Size = New System.Drawing.Size(753, 38)
        TxtFourn2.TabIndex = 213
        TxtFourn2.Tag = ""
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.Color.Black
        Label18.Location = New System.Drawing.Point(17, 203)
        Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(71, 20)
        Label18.TabIndex = 212
        Label18.Text = "Adresse"
        '
        'TxtFourn4
        '
        TxtFourn4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        ' 
        ' 
        ' 
        TxtFourn4.Border.Class = "TextBoxBorder"
        TxtFourn4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtFourn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtFourn4.Location = New System.Drawing.Point(364, 302)
        TxtFourn4.Margin = New System.Windows.Forms.Padding(0)
        TxtFourn4.Name = "TxtFourn4"
        TxtFourn4.PreventEnterBeep = True
        TxtFourn4.Size = New System.Drawing.Size(407, 38)
        TxtFourn4.TabIndex = 211
        TxtFourn4.Tag = ""
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = System.Drawing.Color.Black
        Label15.Location = New System.Drawing.Point(360, 277)
        Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(40, 20)
        Label15.TabIndex = 210
        Label15.Text = "Mail"
        '
        'PanelEx12
        '
        PanelEx12.CanvasColor = System.Drawing.SystemColors.Control
        PanelEx12.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        PanelEx12.Controls.Add(TxtFourn1)
        PanelEx12.DisabledBackColor = System.Drawing.Color.Empty
        PanelEx12.Location = New System.Drawing.Point(17, 154)
        PanelEx12.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        PanelEx12.Name = "PanelEx12"
        PanelEx12.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        PanelEx12.Size = New System.Drawing.Size(753, 46)
        PanelEx12.Style.Alignment = System.Drawing.StringAlignment.Center
        PanelEx12.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        PanelEx12.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        PanelEx12.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        PanelEx12.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        PanelEx12.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        PanelEx12.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        PanelEx12.Style.GradientAngle = 90
        PanelEx12.TabIndex = 209
        PanelEx12.Text = " "
        '
        'TxtFourn1
        '
        TxtFourn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TxtFourn1.Dock = System.Windows.Forms.DockStyle.Fill
        TxtFourn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        TxtFourn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtFourn1.FormattingEnabled = True
        TxtFourn1.Location = New System.Drawing.Point(7, 6)
        TxtFourn1.Margin = New System.Windows.Forms.Padding(4)
        TxtFourn1.Name = "TxtFourn1"
        TxtFourn1.Size = New System.Drawing.Size(739, 32)
        TxtFourn1.TabIndex = 175
        '
        'TxtFourn3
        '
        TxtFourn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        ' 
        ' 
        ' 
        TxtFourn3.Border.Class = "TextBoxBorder"
        TxtFourn3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtFourn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtFourn3.Location = New System.Drawing.Point(17, 302)
        TxtFourn3.Margin = New System.Windows.Forms.Padding(0)
        TxtFourn3.Name = "TxtFourn3"
        TxtFourn3.PreventEnterBeep = True
        TxtFourn3.Size = New System.Drawing.Size(335, 38)
        TxtFourn3.TabIndex = 198
        TxtFourn3.Tag = ""
        '
        'FournCmdNew
        '
        FournCmdNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        FournCmdNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FournCmdNew.ForeColor = System.Drawing.Color.White
        FournCmdNew.Location = New System.Drawing.Point(21, 12)
        FournCmdNew.Margin = New System.Windows.Forms.Padding(4)
        FournCmdNew.Name = "FournCmdNew"
        FournCmdNew.Size = New System.Drawing.Size(176, 52)
        FournCmdNew.TabIndex = 196
        FournCmdNew.Text = "Nouveau"
        FournCmdNew.UseVisualStyleBackColor = False
        '
        'FournCmdSave
        '
        FournCmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        FournCmdSave.Enabled = False
        FournCmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FournCmdSave.ForeColor = System.Drawing.Color.White
        FournCmdSave.Location = New System.Drawing.Point(387, 12)
        FournCmdSave.Margin = New System.Windows.Forms.Padding(4)
        FournCmdSave.Name = "FournCmdSave"
        FournCmdSave.Size = New System.Drawing.Size(176, 52)
        FournCmdSave.TabIndex = 195
        FournCmdSave.Text = "Enregistrer"
        FournCmdSave.UseVisualStyleBackColor = False
        '
        'TxtFourn0
        '
        TxtFourn0.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        ' 
        ' 
        ' 
        TxtFourn0.Border.Class = "TextBoxBorder"
        TxtFourn0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtFourn0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtFourn0.Location = New System.Drawing.Point(65, 80)
        TxtFourn0.Margin = New System.Windows.Forms.Padding(0)
        TxtFourn0.Name = "TxtFourn0"
        TxtFourn0.PreventEnterBeep = True
        TxtFourn0.Size = New System.Drawing.Size(705, 38)
        TxtFourn0.TabIndex = 193
        TxtFourn0.Tag = ""
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label19.ForeColor = System.Drawing.Color.Black
        Label19.Location = New System.Drawing.Point(17, 87)
        Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(44, 20)
        Label19.TabIndex = 192
        Label19.Text = "Nom"
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.ForeColor = System.Drawing.Color.Black
        Label30.Location = New System.Drawing.Point(17, 277)
        Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(128, 20)
        Label30.TabIndex = 184
        Label30.Text = "N° de téléphone"
        '
        'Label32
        '
        Label32.AutoSize = True
        Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label32.ForeColor = System.Drawing.Color.Black
        Label32.Location = New System.Drawing.Point(17, 129)
        Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(81, 20)
        Label32.TabIndex = 183
        Label32.Text = "Catégorie"
        '
        'TabPage4
        '
        TabPage4.Controls.Add(PanelEx15)
        TabPage4.Controls.Add(PanelEx14)
        TabPage4.Location = New System.Drawing.Point(4, 4)
        TabPage4.Margin = New System.Windows.Forms.Padding(0)
        TabPage4.Name = "TabPage4"
        TabPage4.Size = New System.Drawing.Size(1514, 834)
        TabPage4.TabIndex = 3
        TabPage4.UseVisualStyleBackColor = True
        '
        'PanelEx15
        '
        PanelEx15.CanvasColor = System.Drawing.SystemColors.Control
        PanelEx15.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        PanelEx15.Controls.Add(FlexAchat)
        PanelEx15.DisabledBackColor = System.Drawing.Color.Empty
        PanelEx15.Dock = System.Windows.Forms.DockStyle.Fill
        PanelEx15.Location = New System.Drawing.Point(0, 315)
        PanelEx15.Margin = New System.Windows.Forms.Padding(13, 12, 13, 12)
        PanelEx15.Name = "PanelEx15"
        PanelEx15.Size = New System.Drawing.Size(1514, 519)
        PanelEx15.Style.Alignment = System.Drawing.StringAlignment.Center
        PanelEx15.Style.BackColor1.Color = System.Drawing.Color.White
        PanelEx15.Style.BackColor2.Color = System.Drawing.Color.White
        PanelEx15.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        PanelEx15.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        PanelEx15.Style.CornerDiameter = 20
        PanelEx15.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        PanelEx15.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        PanelEx15.Style.GradientAngle = 90
        PanelEx15.TabIndex = 226
        PanelEx15.Text = " "
        '
        'FlexAchat
        '
        FlexAchat.AllowBigSelection = False
        FlexAchat.BackColor = System.Drawing.Color.White
        FlexAchat.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        FlexAchat.BackColorBkg = System.Drawing.Color.White
        FlexAchat.BackColorFixed = System.Drawing.Color.White
        FlexAchat.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        FlexAchat.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        FlexAchat.Dock = System.Windows.Forms.DockStyle.Fill
        FlexAchat.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        FlexAchat.FixedCols = 0
        FlexAchat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FlexAchat.ForeColor = System.Drawing.Color.Black
        FlexAchat.GridColor = System.Drawing.Color.White
        FlexAchat.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        FlexAchat.Location = New System.Drawing.Point(0, 0)
        FlexAchat.Margin = New System.Windows.Forms.Padding(4)
        FlexAchat.Name = "FlexAchat"
        FlexAchat.NodeClosedPicture = Nothing
        FlexAchat.NodeOpenPicture = Nothing
        FlexAchat.OutlineCol = -1
        FlexAchat.Rows = 1
        FlexAchat.Size = New System.Drawing.Size(1514, 519)
        FlexAchat.StyleInfo = resources.GetString("FlexAchat.StyleInfo")
        FlexAchat.TabIndex = 11
        FlexAchat.TreeColor = System.Drawing.Color.DarkGray
        '
        'PanelEx14
        '
        PanelEx14.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        PanelEx14.Controls.Add(AchatCmdPrint)
        PanelEx14.Controls.Add(AchatCmdOpen)
        PanelEx14.Controls.Add(pic2)
        PanelEx14.Controls.Add(AchatCmdDel)
        PanelEx14.Controls.Add(pic1)
        PanelEx14.Controls.Add(pic0)
        PanelEx14.Controls.Add(TxtAchat2)
        PanelEx14.Controls.Add(TxtAchat5)
        PanelEx14.Controls.Add(TxtAchat4)
        PanelEx14.Controls.Add(TxtAchat6)
        PanelEx14.Controls.Add(Label37)
        PanelEx14.Controls.Add(PanelEx16)
        PanelEx14.Controls.Add(AchatCmdNew)
        PanelEx14.Controls.Add(AchatCmdSave)
        PanelEx14.Controls.Add(TxtAchat3)
        PanelEx14.Controls.Add(Label39)
        PanelEx14.Controls.Add(Label41)
        PanelEx14.Controls.Add(GroupBox2)
        PanelEx14.Controls.Add(Label34)
        PanelEx14.Controls.Add(Label33)
        PanelEx14.Controls.Add(Label43)
        PanelEx14.Controls.Add(Label42)
        PanelEx14.Controls.Add(TxtAchat0)
        PanelEx14.DisabledBackColor = System.Drawing.Color.Empty
        PanelEx14.Dock = System.Windows.Forms.DockStyle.Top
        PanelEx14.Location = New System.Drawing.Point(0, 0)
        PanelEx14.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        PanelEx14.Name = "PanelEx14"
        PanelEx14.Size = New System.Drawing.Size(1514, 315)
        PanelEx14.Style.Alignment = System.Drawing.StringAlignment.Center
        PanelEx14.Style.BackColor1.Color = System.Drawing.Color.White
        PanelEx14.Style.BackColor2.Color = System.Drawing.Color.White
        PanelEx14.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        PanelEx14.Style.BorderColor.Color = System.Drawing.Color.White
        PanelEx14.Style.CornerDiameter = 20
        PanelEx14.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        PanelEx14.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        PanelEx14.Style.GradientAngle = 90
        PanelEx14.TabIndex = 196
        PanelEx14.Text = " "
        '
        'AchatCmdPrint
        '
        AchatCmdPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        AchatCmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AchatCmdPrint.ForeColor = System.Drawing.Color.White
        AchatCmdPrint.Location = New System.Drawing.Point(757, 12)
        AchatCmdPrint.Margin = New System.Windows.Forms.Padding(4)
        AchatCmdPrint.Name = "AchatCmdPrint"
        AchatCmdPrint.Size = New System.Drawing.Size(176, 52)
        AchatCmdPrint.TabIndex = 197
        AchatCmdPrint.Text = "Imprimer"
        AchatCmdPrint.UseVisualStyleBackColor = False
        '
        'AchatCmdOpen
        '
        AchatCmdOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        AchatCmdOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AchatCmdOpen.ForeColor = System.Drawing.Color.White
        AchatCmdOpen.Location = New System.Drawing.Point(205, 12)
        AchatCmdOpen.Margin = New System.Windows.Forms.Padding(4)
        AchatCmdOpen.Name = "AchatCmdOpen"
        AchatCmdOpen.Size = New System.Drawing.Size(176, 52)
        AchatCmdOpen.TabIndex = 196
        AchatCmdOpen.Text = "Ouvrir"
        AchatCmdOpen.UseVisualStyleBackColor = False
        '
        'pic2
        '
        pic2.Cursor = System.Windows.Forms.Cursors.Hand
        pic2.Image = CType(resources.GetObject("pic2.Image"), System.Drawing.Image)
        pic2.Location = New System.Drawing.Point(691, 166)
        pic2.Margin = New System.Windows.Forms.Padding(4)
        pic2.Name = "pic2"
        pic2.Size = New System.Drawing.Size(39, 37)
        pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        pic2.TabIndex = 244
        pic2.TabStop = False
        '
        'AchatCmdDel
        '
        AchatCmdDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        AchatCmdDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AchatCmdDel.ForeColor = System.Drawing.Color.White
        AchatCmdDel.Location = New System.Drawing.Point(389, 12)
        AchatCmdDel.Margin = New System.Windows.Forms.Padding(4)
        AchatCmdDel.Name = "AchatCmdDel"
        AchatCmdDel.Size = New System.Drawing.Size(176, 52)
        AchatCmdDel.TabIndex = 196
        AchatCmdDel.Text = "Supprimer"
        AchatCmdDel.UseVisualStyleBackColor = False
        '
        'pic1
        '
        pic1.Cursor = System.Windows.Forms.Cursors.Hand
        pic1.Image = CType(resources.GetObject("pic1.Image"), System.Drawing.Image)
        pic1.Location = New System.Drawing.Point(448, 167)
        pic1.Margin = New System.Windows.Forms.Padding(4)
        pic1.Name = "pic1"
        pic1.Size = New System.Drawing.Size(39, 37)
        pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        pic1.TabIndex = 244
        pic1.TabStop = False
        '
        'pic0
        '
        pic0.Cursor = System.Windows.Forms.Cursors.Hand
        pic0.Image = CType(resources.GetObject("pic0.Image"), System.Drawing.Image)
        pic0.Location = New System.Drawing.Point(179, 166)
        pic0.Margin = New System.Windows.Forms.Padding(4)
        pic0.Name = "pic0"
        pic0.Size = New System.Drawing.Size(39, 37)
        pic0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        pic0.TabIndex = 243
        pic0.TabStop = False
        '
        'TxtAchat2
        '
        TxtAchat2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        ' 
        ' 
        ' 
        TxtAchat2.Border.Class = "TextBoxBorder"
        TxtAchat2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtAchat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtAchat2.Location = New System.Drawing.Point(20, 165)
        TxtAchat2.Margin = New System.Windows.Forms.Padding(0)
        TxtAchat2.Name = "TxtAchat2"
        TxtAchat2.PreventEnterBeep = True
        TxtAchat2.Size = New System.Drawing.Size(156, 38)
        TxtAchat2.TabIndex = 237
        TxtAchat2.Tag = ""
        '
        'TxtAchat5
        '
        TxtAchat5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        ' 
        ' 
        ' 
        TxtAchat5.Border.Class = "TextBoxBorder"
        TxtAchat5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtAchat5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtAchat5.Location = New System.Drawing.Point(774, 164)
        TxtAchat5.Margin = New System.Windows.Forms.Padding(0)
        TxtAchat5.Name = "TxtAchat5"
        TxtAchat5.PreventEnterBeep = True
        TxtAchat5.Size = New System.Drawing.Size(148, 38)
        TxtAchat5.TabIndex = 236
        TxtAchat5.Tag = ""
        '
        'TxtAchat4
        '
        TxtAchat4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        ' 
        ' 
        ' 
        TxtAchat4.Border.Class = "TextBoxBorder"
        TxtAchat4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtAchat4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtAchat4.Location = New System.Drawing.Point(525, 165)
        TxtAchat4.Margin = New System.Windows.Forms.Padding(0)
        TxtAchat4.Name = "TxtAchat4"
        TxtAchat4.PreventEnterBeep = True
        TxtAchat4.Size = New System.Drawing.Size(161, 38)
        TxtAchat4.TabIndex = 234
        TxtAchat4.Tag = ""
        '
        'TxtAchat6
        '
        TxtAchat6.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        ' 
        ' 
        ' 
        TxtAchat6.Border.Class = "TextBoxBorder"
        TxtAchat6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtAchat6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtAchat6.Location = New System.Drawing.Point(20, 239)
        TxtAchat6.Margin = New System.Windows.Forms.Padding(0)
        TxtAchat6.Multiline = True
        TxtAchat6.Name = "TxtAchat6"
        TxtAchat6.PreventEnterBeep = True
        TxtAchat6.Size = New System.Drawing.Size(902, 43)
        TxtAchat6.TabIndex = 213
        TxtAchat6.Tag = ""
        '
        'Label37
        '
        Label37.AutoSize = True
        Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label37.ForeColor = System.Drawing.Color.Black
        Label37.Location = New System.Drawing.Point(16, 214)
        Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(53, 20)
        Label37.TabIndex = 212
        Label37.Text = "Notes"
        '
        'PanelEx16
        '
        PanelEx16.CanvasColor = System.Drawing.SystemColors.Control
        PanelEx16.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        PanelEx16.Controls.Add(TxtAchat1)
        PanelEx16.DisabledBackColor = System.Drawing.Color.Empty
        PanelEx16.Location = New System.Drawing.Point(471, 87)
        PanelEx16.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        PanelEx16.Name = "PanelEx16"
        PanelEx16.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        PanelEx16.Size = New System.Drawing.Size(459, 46)
        PanelEx16.Style.Alignment = System.Drawing.StringAlignment.Center
        PanelEx16.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        PanelEx16.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        PanelEx16.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        PanelEx16.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        PanelEx16.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        PanelEx16.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        PanelEx16.Style.GradientAngle = 90
        PanelEx16.TabIndex = 209
        PanelEx16.Text = " "
        '
        'TxtAchat1
        '
        TxtAchat1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TxtAchat1.Dock = System.Windows.Forms.DockStyle.Fill
        TxtAchat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        TxtAchat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtAchat1.FormattingEnabled = True
        TxtAchat1.Location = New System.Drawing.Point(7, 6)
        TxtAchat1.Margin = New System.Windows.Forms.Padding(4)
        TxtAchat1.Name = "TxtAchat1"
        TxtAchat1.Size = New System.Drawing.Size(445, 32)
        TxtAchat1.TabIndex = 175
        '
        'AchatCmdNew
        '
        AchatCmdNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        AchatCmdNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AchatCmdNew.ForeColor = System.Drawing.Color.White
        AchatCmdNew.Location = New System.Drawing.Point(21, 12)
        AchatCmdNew.Margin = New System.Windows.Forms.Padding(4)
        AchatCmdNew.Name = "AchatCmdNew"
        AchatCmdNew.Size = New System.Drawing.Size(176, 52)
        AchatCmdNew.TabIndex = 196
        AchatCmdNew.Text = "Nouveau"
        AchatCmdNew.UseVisualStyleBackColor = False
        '
        'AchatCmdSave
        '
        AchatCmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        AchatCmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AchatCmdSave.ForeColor = System.Drawing.Color.White
        AchatCmdSave.Location = New System.Drawing.Point(573, 12)
        AchatCmdSave.Margin = New System.Windows.Forms.Padding(4)
        AchatCmdSave.Name = "AchatCmdSave"
        AchatCmdSave.Size = New System.Drawing.Size(176, 52)
        AchatCmdSave.TabIndex = 195
        AchatCmdSave.Text = "Enregistrer"
        AchatCmdSave.UseVisualStyleBackColor = False
        '
        'TxtAchat3
        '
        TxtAchat3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        ' 
        ' 
        ' 
        TxtAchat3.Border.Class = "TextBoxBorder"
        TxtAchat3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtAchat3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtAchat3.Location = New System.Drawing.Point(281, 165)
        TxtAchat3.Margin = New System.Windows.Forms.Padding(0)
        TxtAchat3.Name = "TxtAchat3"
        TxtAchat3.PreventEnterBeep = True
        TxtAchat3.Size = New System.Drawing.Size(161, 38)
        TxtAchat3.TabIndex = 193
        TxtAchat3.Tag = ""
        '
        'Label39
        '
        Label39.AutoSize = True
        Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label39.ForeColor = System.Drawing.Color.Black
        Label39.Location = New System.Drawing.Point(20, 98)
        Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(45, 20)
        Label39.TabIndex = 192
        Label39.Text = "Date"
        '
        'Label41
        '
        Label41.AutoSize = True
        Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label41.ForeColor = System.Drawing.Color.Black
        Label41.Location = New System.Drawing.Point(348, 98)
        Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(98, 20)
        Label41.TabIndex = 183
        Label41.Text = "Fournisseur"
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Label65)
        GroupBox2.Controls.Add(NBttlAchat)
        GroupBox2.Controls.Add(NBAchat)
        GroupBox2.Controls.Add(Label57)
        GroupBox2.Controls.Add(Label56)
        GroupBox2.Controls.Add(NumAchat)
        GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.Location = New System.Drawing.Point(954, 25)
        GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Padding = New System.Windows.Forms.Padding(13, 12, 13, 12)
        GroupBox2.Size = New System.Drawing.Size(377, 257)
        GroupBox2.TabIndex = 228
        GroupBox2.TabStop = False
        GroupBox2.Text = "Résumé "
        '
        'Label65
        '
        Label65.AutoSize = True
        Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label65.ForeColor = System.Drawing.Color.Black
        Label65.Location = New System.Drawing.Point(17, 32)
        Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(87, 20)
        Label65.TabIndex = 238
        Label65.Text = "N° d'achat"
        '
        'NBttlAchat
        '
        NBttlAchat.AutoSize = True
        NBttlAchat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        NBttlAchat.ForeColor = System.Drawing.Color.Black
        NBttlAchat.Location = New System.Drawing.Point(240, 213)
        NBttlAchat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        NBttlAchat.Name = "NBttlAchat"
        NBttlAchat.Size = New System.Drawing.Size(23, 25)
        NBttlAchat.TabIndex = 237
        NBttlAchat.Text = "0"
        NBttlAchat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NBAchat
        '
        NBAchat.AutoSize = True
        NBAchat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        NBAchat.ForeColor = System.Drawing.Color.Black
        NBAchat.Location = New System.Drawing.Point(240, 142)
        NBAchat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        NBAchat.Name = "NBAchat"
        NBAchat.Size = New System.Drawing.Size(23, 25)
        NBAchat.TabIndex = 237
        NBAchat.Text = "0"
        NBAchat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Label57.AutoSize = True
        Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label57.ForeColor = System.Drawing.Color.Black
        Label57.Location = New System.Drawing.Point(17, 192)
        Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(106, 20)
        Label57.TabIndex = 237
        Label57.Text = "Montant total"
        '
        'Label56
        '
        Label56.AutoSize = True
        Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label56.ForeColor = System.Drawing.Color.Black
        Label56.Location = New System.Drawing.Point(17, 114)
        Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(141, 20)
        Label56.TabIndex = 236
        Label56.Text = "Nombre d'articles"
        '
        'NumAchat
        '
        NumAchat.AutoSize = True
        NumAchat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        NumAchat.ForeColor = System.Drawing.Color.Black
        NumAchat.Location = New System.Drawing.Point(241, 62)
        NumAchat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        NumAchat.Name = "NumAchat"
        NumAchat.Size = New System.Drawing.Size(18, 20)
        NumAchat.TabIndex = 239
        NumAchat.Text = "0"
        '
        'Label34
        '
        Label34.AutoSize = True
        Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label34.ForeColor = System.Drawing.Color.Black
        Label34.Location = New System.Drawing.Point(20, 140)
        Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(80, 20)
        Label34.TabIndex = 238
        Label34.Text = "N° de BC"
        '
        'Label33
        '
        Label33.AutoSize = True
        Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label33.ForeColor = System.Drawing.Color.Black
        Label33.Location = New System.Drawing.Point(805, 139)
        Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(106, 20)
        Label33.TabIndex = 235
        Label33.Text = "Montant TTC"
        '
        'Label43
        '
        Label43.AutoSize = True
        Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label43.ForeColor = System.Drawing.Color.Black
        Label43.Location = New System.Drawing.Point(277, 140)
        Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(78, 20)
        Label43.TabIndex = 233
        Label43.Text = "N° du BL"
        '
        'Label42
        '
        Label42.AutoSize = True
        Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label42.ForeColor = System.Drawing.Color.Black
        Label42.Location = New System.Drawing.Point(556, 140)
        Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(108, 20)
        Label42.TabIndex = 232
        Label42.Text = "N° de facture"
        '
        'TxtAchat0
        '
        TxtAchat0.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        TxtAchat0.BackgroundStyle.Class = "DateTimeInputBackground"
        TxtAchat0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtAchat0.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        TxtAchat0.ButtonDropDown.Visible = True
        TxtAchat0.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtAchat0.ForeColor = System.Drawing.Color.Black
        TxtAchat0.IsPopupCalendarOpen = False
        TxtAchat0.Location = New System.Drawing.Point(72, 91)
        TxtAchat0.Margin = New System.Windows.Forms.Padding(4)
        ' 
        ' 
        ' 
        TxtAchat0.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TxtAchat0.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TxtAchat0.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        TxtAchat0.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TxtAchat0.Name = "TxtAchat0"
        TxtAchat0.Size = New System.Drawing.Size(215, 32)
        TxtAchat0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        TxtAchat0.TabIndex = 231
        '
        'TabPage5
        '
        TabPage5.Controls.Add(PanelEx2)
        TabPage5.Controls.Add(PanelEx1)
        TabPage5.Location = New System.Drawing.Point(4, 4)
        TabPage5.Margin = New System.Windows.Forms.Padding(4)
        TabPage5.Name = "TabPage5"
        TabPage5.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        TabPage5.Size = New System.Drawing.Size(1514, 834)
        TabPage5.TabIndex = 4
        TabPage5.UseVisualStyleBackColor = True
        '
        'PanelEx2
        '
        PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        PanelEx2.Controls.Add(FlexDist)
        PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        PanelEx2.Location = New System.Drawing.Point(7, 225)
        PanelEx2.Margin = New System.Windows.Forms.Padding(13, 12, 13, 12)
        PanelEx2.Name = "PanelEx2"
        PanelEx2.Size = New System.Drawing.Size(1500, 603)
        PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        PanelEx2.Style.BackColor1.Color = System.Drawing.Color.White
        PanelEx2.Style.BackColor2.Color = System.Drawing.Color.White
        PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        PanelEx2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        PanelEx2.Style.CornerDiameter = 20
        PanelEx2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        PanelEx2.Style.GradientAngle = 90
        PanelEx2.TabIndex = 230
        PanelEx2.Text = " "
        '
        'FlexDist
        '
        FlexDist.BackColor = System.Drawing.Color.White
        FlexDist.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        FlexDist.BackColorBkg = System.Drawing.Color.White
        FlexDist.BackColorFixed = System.Drawing.Color.White
        FlexDist.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        FlexDist.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        FlexDist.Dock = System.Windows.Forms.DockStyle.Fill
        FlexDist.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        FlexDist.FixedCols = 0
        FlexDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FlexDist.GridColor = System.Drawing.Color.White
        FlexDist.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        FlexDist.Location = New System.Drawing.Point(0, 0)
        FlexDist.Margin = New System.Windows.Forms.Padding(4)
        FlexDist.Name = "FlexDist"
        FlexDist.NodeClosedPicture = Nothing
        FlexDist.NodeOpenPicture = Nothing
        FlexDist.OutlineCol = -1
        FlexDist.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        FlexDist.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        FlexDist.Size = New System.Drawing.Size(1500, 603)
        FlexDist.StyleInfo = resources.GetString("FlexDist.StyleInfo")
        FlexDist.TabIndex = 13
        FlexDist.TreeColor = System.Drawing.Color.DarkGray
        '
        'PanelEx1
        '
        PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        PanelEx1.Controls.Add(PanelEx11)
        PanelEx1.Controls.Add(DistCmdOpen)
        PanelEx1.Controls.Add(TxtDist233)
        PanelEx1.Controls.Add(Label45)
        PanelEx1.Controls.Add(TxtDist0)
        PanelEx1.Controls.Add(TxtDist1)
        PanelEx1.Controls.Add(DistCmdDel)
        PanelEx1.Controls.Add(DistCmdPrint)
        PanelEx1.Controls.Add(Label46)
        PanelEx1.Controls.Add(Label44)
        PanelEx1.Controls.Add(DistCmdNew)
        PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        PanelEx1.Location = New System.Drawing.Point(7, 6)
        PanelEx1.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        PanelEx1.Name = "PanelEx1"
        PanelEx1.Padding = New System.Windows.Forms.Padding(13, 12, 13, 12)
        PanelEx1.Size = New System.Drawing.Size(1500, 219)
        PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        PanelEx1.Style.BorderColor.Color = System.Drawing.Color.White
        PanelEx1.Style.CornerDiameter = 20
        PanelEx1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        PanelEx1.Style.GradientAngle = 90
        PanelEx1.TabIndex = 200
        PanelEx1.Text = " "
        '
        'PanelEx11
        '
        PanelEx11.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        PanelEx11.Controls.Add(TxtDist4)
        PanelEx11.Controls.Add(Panel4)
        PanelEx11.Controls.Add(Label62)
        PanelEx11.Controls.Add(TxtDist3)
        PanelEx11.Controls.Add(Label12)
        PanelEx11.Controls.Add(Label63)
        PanelEx11.DisabledBackColor = System.Drawing.Color.Empty
        PanelEx11.Location = New System.Drawing.Point(785, 12)
        PanelEx11.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        PanelEx11.Name = "PanelEx11"
        PanelEx11.Size = New System.Drawing.Size(440, 191)
        PanelEx11.Style.Alignment = System.Drawing.StringAlignment.Center
        PanelEx11.Style.BackColor1.Color = System.Drawing.Color.White
        PanelEx11.Style.BackColor2.Color = System.Drawing.Color.White
        PanelEx11.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        PanelEx11.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        PanelEx11.Style.CornerDiameter = 20
        PanelEx11.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        PanelEx11.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        PanelEx11.Style.GradientAngle = 180
        PanelEx11.TabIndex = 355
        PanelEx11.Text = " "
        '
        'TxtDist4
        '
        TxtDist4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtDist4.ForeColor = System.Drawing.Color.SteelBlue
        TxtDist4.Location = New System.Drawing.Point(257, 123)
        TxtDist4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        TxtDist4.Name = "TxtDist4"
        TxtDist4.Size = New System.Drawing.Size(143, 23)
        TxtDist4.TabIndex = 237
        TxtDist4.Text = "0"
        TxtDist4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Panel4.BackColor = System.Drawing.Color.SteelBlue
        Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Panel4.Location = New System.Drawing.Point(0, 0)
        Panel4.Margin = New System.Windows.Forms.Padding(4)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(91, 191)
        Panel4.TabIndex = 238
        '
        'Label62
        '
        Label62.AutoSize = True
        Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label62.ForeColor = System.Drawing.Color.SteelBlue
        Label62.Location = New System.Drawing.Point(100, 113)
        Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(124, 25)
        Label62.TabIndex = 237
        Label62.Text = "Montant total"
        '
        'TxtDist3
        '
        TxtDist3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtDist3.ForeColor = System.Drawing.Color.SteelBlue
        TxtDist3.Location = New System.Drawing.Point(252, 58)
        TxtDist3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        TxtDist3.Name = "TxtDist3"
        TxtDist3.Size = New System.Drawing.Size(148, 23)
        TxtDist3.TabIndex = 237
        TxtDist3.Text = "0"
        TxtDist3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.SteelBlue
        Label12.Location = New System.Drawing.Point(99, 12)
        Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(90, 25)
        Label12.TabIndex = 236
        Label12.Text = "Résumé"
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label63.ForeColor = System.Drawing.Color.SteelBlue
        Label63.Location = New System.Drawing.Point(100, 58)
        Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(162, 25)
        Label63.TabIndex = 236
        Label63.Text = "Nombre d'articles"
        '
        'DistCmdOpen
        '
        DistCmdOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        DistCmdOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DistCmdOpen.ForeColor = System.Drawing.Color.White
        DistCmdOpen.Location = New System.Drawing.Point(205, 12)
        DistCmdOpen.Margin = New System.Windows.Forms.Padding(4)
        DistCmdOpen.Name = "DistCmdOpen"
        DistCmdOpen.Size = New System.Drawing.Size(176, 52)
        DistCmdOpen.TabIndex = 197
        DistCmdOpen.Text = "Ouvrir"
        DistCmdOpen.UseVisualStyleBackColor = False
        '
        'TxtDist233
        '
        TxtDist233.CanvasColor = System.Drawing.SystemColors.Control
        TxtDist233.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        TxtDist233.Controls.Add(TxtDist2)
        TxtDist233.DisabledBackColor = System.Drawing.Color.Empty
        TxtDist233.Location = New System.Drawing.Point(17, 158)
        TxtDist233.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        TxtDist233.Name = "TxtDist233"
        TxtDist233.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        TxtDist233.Size = New System.Drawing.Size(713, 46)
        TxtDist233.Style.Alignment = System.Drawing.StringAlignment.Center
        TxtDist233.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TxtDist233.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TxtDist233.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        TxtDist233.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        TxtDist233.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtDist233.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        TxtDist233.Style.GradientAngle = 90
        TxtDist233.TabIndex = 237
        TxtDist233.Text = " "
        '
        'TxtDist2
        '
        TxtDist2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        TxtDist2.Dock = System.Windows.Forms.DockStyle.Fill
        TxtDist2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        TxtDist2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtDist2.FormattingEnabled = True
        TxtDist2.Location = New System.Drawing.Point(7, 6)
        TxtDist2.Margin = New System.Windows.Forms.Padding(4)
        TxtDist2.Name = "TxtDist2"
        TxtDist2.Size = New System.Drawing.Size(699, 32)
        TxtDist2.TabIndex = 175
        '
        'Label45
        '
        Label45.AutoSize = True
        Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label45.ForeColor = System.Drawing.Color.Black
        Label45.Location = New System.Drawing.Point(17, 91)
        Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(45, 20)
        Label45.TabIndex = 236
        Label45.Text = "Date"
        '
        'TxtDist0
        '
        TxtDist0.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        TxtDist0.BackgroundStyle.Class = "DateTimeInputBackground"
        TxtDist0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtDist0.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        TxtDist0.ButtonDropDown.Visible = True
        TxtDist0.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtDist0.ForeColor = System.Drawing.Color.Black
        TxtDist0.IsPopupCalendarOpen = False
        TxtDist0.Location = New System.Drawing.Point(75, 87)
        TxtDist0.Margin = New System.Windows.Forms.Padding(4)
        ' 
        ' 
        ' 
        TxtDist0.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TxtDist0.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TxtDist0.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        TxtDist0.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TxtDist0.Name = "TxtDist0"
        TxtDist0.Size = New System.Drawing.Size(184, 32)
        TxtDist0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        TxtDist0.TabIndex = 240
        '
        'TxtDist1
        '
        TxtDist1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        ' 
        ' 
        ' 
        TxtDist1.Border.Class = "TextBoxBorder"
        TxtDist1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        TxtDist1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
