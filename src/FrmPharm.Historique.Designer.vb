Partial Class FrmPharm
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPharm))
        '
        'TxtDist1
        '
        Me.TxtDist1.Location = New System.Drawing.Point(423, 82)
        Me.TxtDist1.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtDist1.Multiline = True
        Me.TxtDist1.Name = "TxtDist1"
        Me.TxtDist1.PreventEnterBeep = True
        Me.TxtDist1.Size = New System.Drawing.Size(143, 41)
        Me.TxtDist1.TabIndex = 239
        Me.TxtDist1.Tag = ""
        Me.TxtDist1.Text = "0"
        Me.TxtDist1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DistCmdDel
        '
        Me.DistCmdDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.DistCmdDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistCmdDel.ForeColor = System.Drawing.Color.White
        Me.DistCmdDel.Location = New System.Drawing.Point(389, 12)
        Me.DistCmdDel.Margin = New System.Windows.Forms.Padding(4)
        Me.DistCmdDel.Name = "DistCmdDel"
        Me.DistCmdDel.Size = New System.Drawing.Size(176, 52)
        Me.DistCmdDel.TabIndex = 197
        Me.DistCmdDel.Text = "Supprimer"
        Me.DistCmdDel.UseVisualStyleBackColor = False
        '
        'DistCmdPrint
        '
        Me.DistCmdPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.DistCmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistCmdPrint.ForeColor = System.Drawing.Color.White
        Me.DistCmdPrint.Location = New System.Drawing.Point(573, 12)
        Me.DistCmdPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.DistCmdPrint.Name = "DistCmdPrint"
        Me.DistCmdPrint.Size = New System.Drawing.Size(176, 52)
        Me.DistCmdPrint.TabIndex = 243
        Me.DistCmdPrint.Text = "Imprimer"
        Me.DistCmdPrint.UseVisualStyleBackColor = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(17, 133)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(98, 20)
        Me.Label46.TabIndex = 235
        Me.Label46.Text = "Bénéficiaire"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(317, 91)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(83, 20)
        Me.Label44.TabIndex = 238
        Me.Label44.Text = "N° de bon"
        '
        'DistCmdNew
        '
        Me.DistCmdNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.DistCmdNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistCmdNew.ForeColor = System.Drawing.Color.White
        Me.DistCmdNew.Location = New System.Drawing.Point(21, 12)
        Me.DistCmdNew.Margin = New System.Windows.Forms.Padding(4)
        Me.DistCmdNew.Name = "DistCmdNew"
        Me.DistCmdNew.Size = New System.Drawing.Size(176, 52)
        Me.DistCmdNew.TabIndex = 244
        Me.DistCmdNew.Text = "Nouveau"
        Me.DistCmdNew.UseVisualStyleBackColor = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.PanelEx18)
        Me.TabPage6.Controls.Add(Me.PanelEx4)
        Me.TabPage6.Location = New System.Drawing.Point(4, 4)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1514, 834)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'PanelEx18
        '
        Me.PanelEx18.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx18.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx18.Controls.Add(Me.FlexHist)
        Me.PanelEx18.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx18.Location = New System.Drawing.Point(0, 297)
        Me.PanelEx18.Margin = New System.Windows.Forms.Padding(13, 12, 13, 12)
        Me.PanelEx18.Name = "PanelEx18"
        Me.PanelEx18.Size = New System.Drawing.Size(1514, 537)
        Me.PanelEx18.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx18.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx18.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx18.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx18.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.PanelEx18.Style.CornerDiameter = 20
        Me.PanelEx18.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx18.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx18.Style.GradientAngle = 90
        Me.PanelEx18.TabIndex = 230
        Me.PanelEx18.Text = " "
        '
        'FlexHist
        '
        Me.FlexHist.BackColor = System.Drawing.Color.White
        Me.FlexHist.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexHist.BackColorBkg = System.Drawing.Color.White
        Me.FlexHist.BackColorFixed = System.Drawing.Color.White
        Me.FlexHist.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexHist.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexHist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexHist.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexHist.FixedCols = 0
        Me.FlexHist.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexHist.GridColor = System.Drawing.Color.White
        Me.FlexHist.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexHist.Location = New System.Drawing.Point(0, 0)
        Me.FlexHist.Margin = New System.Windows.Forms.Padding(4)
        Me.FlexHist.Name = "FlexHist"
        Me.FlexHist.NodeClosedPicture = Nothing
        Me.FlexHist.NodeOpenPicture = Nothing
        Me.FlexHist.OutlineCol = -1
        Me.FlexHist.Size = New System.Drawing.Size(1514, 537)
        Me.FlexHist.StyleInfo = resources.GetString("FlexHist.StyleInfo")
        Me.FlexHist.TabIndex = 11
        Me.FlexHist.TreeColor = System.Drawing.Color.DarkGray
        '
        'PanelEx4
        '
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx4.Controls.Add(Me.PanelEx17)
        Me.PanelEx4.Controls.Add(Me.HistoCmdPrint)
        Me.PanelEx4.Controls.Add(Me.HistoCmdExport)
        Me.PanelEx4.Controls.Add(Me.HistoCmdSearch)
        Me.PanelEx4.Controls.Add(Me.Label55)
        Me.PanelEx4.Controls.Add(Me.PanelEx23)
        Me.PanelEx4.Controls.Add(Me.Label40)
        Me.PanelEx4.Controls.Add(Me.PanelEx19)
        Me.PanelEx4.Controls.Add(Me.Label38)
        Me.PanelEx4.Controls.Add(Me.HistoDt2)
        Me.PanelEx4.Controls.Add(Me.Label8)
        Me.PanelEx4.Controls.Add(Me.HistoDt1)
        Me.PanelEx4.Controls.Add(Me.PanelEx5)
        Me.PanelEx4.Controls.Add(Me.Label48)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx4.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx4.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(1514, 297)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.CornerDiameter = 20
        Me.PanelEx4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 200
        Me.PanelEx4.Text = " "
        '
        'PanelEx17
        '
        Me.PanelEx17.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx17.Controls.Add(Me.Label49)
        Me.PanelEx17.Controls.Add(Me.Label36)
        Me.PanelEx17.Controls.Add(Me.TxtHist1)
        Me.PanelEx17.Controls.Add(Me.Panel5)
        Me.PanelEx17.Controls.Add(Me.TxtHist0)
        Me.PanelEx17.Controls.Add(Me.Label68)
        Me.PanelEx17.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx17.Location = New System.Drawing.Point(615, 12)
        Me.PanelEx17.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx17.Name = "PanelEx17"
        Me.PanelEx17.Size = New System.Drawing.Size(440, 177)
        Me.PanelEx17.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx17.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx17.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx17.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx17.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx17.Style.CornerDiameter = 20
        Me.PanelEx17.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx17.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx17.Style.GradientAngle = 180
        Me.PanelEx17.TabIndex = 359
        Me.PanelEx17.Text = " "
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label49.Location = New System.Drawing.Point(112, 110)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(124, 25)
        Me.Label49.TabIndex = 193
        Me.Label49.Text = "Montant total"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label36.Location = New System.Drawing.Point(112, 58)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(168, 25)
        Me.Label36.TabIndex = 199
        Me.Label36.Text = "Total commandes"
        '
        'TxtHist1
        '
        Me.TxtHist1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtHist1.ForeColor = System.Drawing.Color.SteelBlue
        Me.TxtHist1.Location = New System.Drawing.Point(257, 113)
        Me.TxtHist1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TxtHist1.Name = "TxtHist1"
        Me.TxtHist1.Size = New System.Drawing.Size(143, 23)
        Me.TxtHist1.TabIndex = 237
        Me.TxtHist1.Text = "0"
        Me.TxtHist1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(91, 177)
        Me.Panel5.TabIndex = 238
        '
        'TxtHist0
        '
        Me.TxtHist0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtHist0.ForeColor = System.Drawing.Color.SteelBlue
        Me.TxtHist0.Location = New System.Drawing.Point(252, 58)
        Me.TxtHist0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TxtHist0.Name = "TxtHist0"
        Me.TxtHist0.Size = New System.Drawing.Size(148, 23)
        Me.TxtHist0.TabIndex = 237
        Me.TxtHist0.Text = "0"
        Me.TxtHist0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label68.Location = New System.Drawing.Point(99, 12)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(90, 25)
        Me.Label68.TabIndex = 236
        Me.Label68.Text = "Résumé"
        '
        'HistoCmdPrint
        '
        Me.HistoCmdPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.HistoCmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoCmdPrint.ForeColor = System.Drawing.Color.White
        Me.HistoCmdPrint.Location = New System.Drawing.Point(389, 12)
        Me.HistoCmdPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.HistoCmdPrint.Name = "HistoCmdPrint"
        Me.HistoCmdPrint.Size = New System.Drawing.Size(176, 52)
        Me.HistoCmdPrint.TabIndex = 245
        Me.HistoCmdPrint.Text = "Imprimer"
        Me.HistoCmdPrint.UseVisualStyleBackColor = False
        '
        'HistoCmdExport
        '
        Me.HistoCmdExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.HistoCmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoCmdExport.ForeColor = System.Drawing.Color.White
        Me.HistoCmdExport.Location = New System.Drawing.Point(205, 12)
        Me.HistoCmdExport.Margin = New System.Windows.Forms.Padding(4)
        Me.HistoCmdExport.Name = "HistoCmdExport"
        Me.HistoCmdExport.Size = New System.Drawing.Size(176, 52)
        Me.HistoCmdExport.TabIndex = 246
        Me.HistoCmdExport.Text = "Exporter"
        Me.HistoCmdExport.UseVisualStyleBackColor = False
        '
        'HistoCmdSearch
        '
        Me.HistoCmdSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.HistoCmdSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoCmdSearch.ForeColor = System.Drawing.Color.White
        Me.HistoCmdSearch.Location = New System.Drawing.Point(21, 12)
        Me.HistoCmdSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.HistoCmdSearch.Name = "HistoCmdSearch"
        Me.HistoCmdSearch.Size = New System.Drawing.Size(176, 52)
        Me.HistoCmdSearch.TabIndex = 247
        Me.HistoCmdSearch.Text = "Recherche"
        Me.HistoCmdSearch.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(309, 122)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(98, 20)
        Me.Label55.TabIndex = 259
        Me.Label55.Text = "Fournisseur"
        '
        'PanelEx23
        '
        Me.PanelEx23.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx23.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx23.Controls.Add(Me.HistoFourn)
        Me.PanelEx23.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx23.Location = New System.Drawing.Point(307, 144)
        Me.PanelEx23.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx23.Name = "PanelEx23"
        Me.PanelEx23.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.PanelEx23.Size = New System.Drawing.Size(259, 46)
        Me.PanelEx23.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx23.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx23.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx23.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx23.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx23.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx23.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx23.Style.GradientAngle = 90
        Me.PanelEx23.TabIndex = 258
        Me.PanelEx23.Text = " "
        '
        'HistoFourn
        '
        Me.HistoFourn.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.HistoFourn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoFourn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HistoFourn.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoFourn.FormattingEnabled = True
        Me.HistoFourn.Location = New System.Drawing.Point(7, 6)
        Me.HistoFourn.Margin = New System.Windows.Forms.Padding(4)
        Me.HistoFourn.Name = "HistoFourn"
        Me.HistoFourn.Size = New System.Drawing.Size(245, 32)
        Me.HistoFourn.TabIndex = 175
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(13, 199)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(57, 20)
        Me.Label40.TabIndex = 254
        Me.Label40.Text = "Article"
        '
        'PanelEx19
        '
        Me.PanelEx19.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx19.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx19.Controls.Add(Me.HistoArt)
        Me.PanelEx19.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx19.Location = New System.Drawing.Point(17, 222)
        Me.PanelEx19.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx19.Name = "PanelEx19"
        Me.PanelEx19.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.PanelEx19.Size = New System.Drawing.Size(548, 46)
        Me.PanelEx19.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx19.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx19.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx19.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx19.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx19.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx19.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx19.Style.GradientAngle = 90
        Me.PanelEx19.TabIndex = 253
        Me.PanelEx19.Text = " "
        '
        'HistoArt
        '
        Me.HistoArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.HistoArt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HistoArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoArt.FormattingEnabled = True
        Me.HistoArt.Location = New System.Drawing.Point(7, 6)
        Me.HistoArt.Margin = New System.Windows.Forms.Padding(4)
        Me.HistoArt.Name = "HistoArt"
        Me.HistoArt.Size = New System.Drawing.Size(534, 32)
        Me.HistoArt.TabIndex = 175
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(13, 126)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(98, 20)
        Me.Label38.TabIndex = 244
        Me.Label38.Text = "Bénéficiaire"
        '
        'HistoDt2
        '
        '
        '
        '
        Me.HistoDt2.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.HistoDt2.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.HistoDt2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.HistoDt2.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.HistoDt2.ButtonDropDown.Visible = True
        Me.HistoDt2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoDt2.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.HistoDt2.IsPopupCalendarOpen = False
        Me.HistoDt2.Location = New System.Drawing.Point(351, 80)
        Me.HistoDt2.Margin = New System.Windows.Forms.Padding(4)
        '
        '
        '
        Me.HistoDt2.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HistoDt2.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HistoDt2.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.HistoDt2.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HistoDt2.Name = "HistoDt2"
        Me.HistoDt2.Size = New System.Drawing.Size(215, 32)
        Me.HistoDt2.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.HistoDt2.TabIndex = 243
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(303, 84)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 20)
        Me.Label8.TabIndex = 242
        Me.Label8.Text = "au"
        '
        'HistoDt1
        '
        '
        '
        '
        Me.HistoDt1.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.HistoDt1.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.HistoDt1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.HistoDt1.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.HistoDt1.ButtonDropDown.Visible = True
        Me.HistoDt1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoDt1.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.HistoDt1.IsPopupCalendarOpen = False
        Me.HistoDt1.Location = New System.Drawing.Point(71, 80)
        Me.HistoDt1.Margin = New System.Windows.Forms.Padding(4)
        '
        '
        '
        Me.HistoDt1.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HistoDt1.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HistoDt1.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.HistoDt1.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.HistoDt1.Name = "HistoDt1"
        Me.HistoDt1.Size = New System.Drawing.Size(215, 32)
        Me.HistoDt1.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.HistoDt1.TabIndex = 231
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx5.Controls.Add(Me.HistoBenif)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Location = New System.Drawing.Point(17, 144)
        Me.PanelEx5.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.PanelEx5.Size = New System.Drawing.Size(268, 46)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PanelEx5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 209
        Me.PanelEx5.Text = " "
        '
        'HistoBenif
        '
        Me.HistoBenif.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.HistoBenif.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoBenif.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HistoBenif.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoBenif.FormattingEnabled = True
        Me.HistoBenif.Location = New System.Drawing.Point(7, 6)
        Me.HistoBenif.Margin = New System.Windows.Forms.Padding(4)
        Me.HistoBenif.Name = "HistoBenif"
        Me.HistoBenif.Size = New System.Drawing.Size(254, 32)
        Me.HistoBenif.TabIndex = 175
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(13, 84)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(45, 20)
        Me.Label48.TabIndex = 192
        Me.Label48.Text = "Date"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.PanelEx21)
        Me.TabPage7.Controls.Add(Me.PanelEx20)
        Me.TabPage7.Location = New System.Drawing.Point(4, 4)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1514, 834)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'PanelEx21
        '
        Me.PanelEx21.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx21.Controls.Add(Me.SplitContainer2)
        Me.PanelEx21.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx21.Location = New System.Drawing.Point(0, 239)
        Me.PanelEx21.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx21.Name = "PanelEx21"
        Me.PanelEx21.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.PanelEx21.Size = New System.Drawing.Size(1514, 595)
        Me.PanelEx21.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx21.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx21.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx21.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx21.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx21.Style.CornerDiameter = 20
        Me.PanelEx21.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx21.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx21.Style.GradientAngle = 90
        Me.PanelEx21.TabIndex = 208
        Me.PanelEx21.Text = " "
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(7, 6)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.JrFlexAchat)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label47)
        Me.SplitContainer2.Panel1.Padding = New System.Windows.Forms.Padding(13, 6, 0, 0)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.JrFlexDist)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label52)
        Me.SplitContainer2.Panel2.Padding = New System.Windows.Forms.Padding(13, 6, 0, 0)
        Me.SplitContainer2.Size = New System.Drawing.Size(1500, 583)
        Me.SplitContainer2.SplitterDistance = 773
        Me.SplitContainer2.SplitterWidth = 13
        Me.SplitContainer2.TabIndex = 0
        '
        'JrFlexAchat
        '
        Me.JrFlexAchat.AllowBigSelection = False
        Me.JrFlexAchat.AllowSelection = False
        Me.JrFlexAchat.AllowUserResizing = C1.Win.C1FlexGrid.Classic.AllowUserResizeSettings.Rows
        Me.JrFlexAchat.BackColor = System.Drawing.Color.White
        Me.JrFlexAchat.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.JrFlexAchat.BackColorBkg = System.Drawing.Color.White
        Me.JrFlexAchat.BackColorFixed = System.Drawing.Color.White
        Me.JrFlexAchat.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.JrFlexAchat.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.JrFlexAchat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JrFlexAchat.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.JrFlexAchat.FixedCols = 0
        Me.JrFlexAchat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JrFlexAchat.GridColor = System.Drawing.Color.White
        Me.JrFlexAchat.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.JrFlexAchat.Location = New System.Drawing.Point(13, 31)
        Me.JrFlexAchat.Margin = New System.Windows.Forms.Padding(4)
        Me.JrFlexAchat.Name = "JrFlexAchat"
        Me.JrFlexAchat.NodeClosedPicture = Nothing
        Me.JrFlexAchat.NodeOpenPicture = Nothing
        Me.JrFlexAchat.OutlineCol = -1
        Me.JrFlexAchat.Size = New System.Drawing.Size(760, 552)
        Me.JrFlexAchat.StyleInfo = resources.GetString("JrFlexAchat.StyleInfo")
        Me.JrFlexAchat.TabIndex = 12
        Me.JrFlexAchat.TreeColor = System.Drawing.Color.DarkGray
        Me.JrFlexAchat.WordWrap = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(13, 6)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(63, 25)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Achat"
        '
        'JrFlexDist
        '
        Me.JrFlexDist.AllowUserResizing = C1.Win.C1FlexGrid.Classic.AllowUserResizeSettings.Rows
        Me.JrFlexDist.BackColor = System.Drawing.Color.White
        Me.JrFlexDist.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.JrFlexDist.BackColorBkg = System.Drawing.Color.White
        Me.JrFlexDist.BackColorFixed = System.Drawing.Color.White
        Me.JrFlexDist.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.JrFlexDist.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.JrFlexDist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JrFlexDist.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.JrFlexDist.FixedCols = 0
        Me.JrFlexDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JrFlexDist.GridColor = System.Drawing.Color.White
        Me.JrFlexDist.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.JrFlexDist.Location = New System.Drawing.Point(13, 31)
        Me.JrFlexDist.Margin = New System.Windows.Forms.Padding(4)
        Me.JrFlexDist.Name = "JrFlexDist"
        Me.JrFlexDist.NodeClosedPicture = Nothing
        Me.JrFlexDist.NodeOpenPicture = Nothing
        Me.JrFlexDist.OutlineCol = -1
        Me.JrFlexDist.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        Me.JrFlexDist.Size = New System.Drawing.Size(701, 552)
        Me.JrFlexDist.StyleInfo = resources.GetString("JrFlexDist.StyleInfo")
        Me.JrFlexDist.TabIndex = 12
        Me.JrFlexDist.TreeColor = System.Drawing.Color.DarkGray
        Me.JrFlexDist.WordWrap = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(13, 6)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(108, 25)
        Me.Label52.TabIndex = 1
        Me.Label52.Text = "Distribution"
        '
        'PanelEx20
        '
        Me.PanelEx20.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx20.Controls.Add(Me.JrlCmdPrint)
        Me.PanelEx20.Controls.Add(Me.JrlCmdExport)
        Me.PanelEx20.Controls.Add(Me.JrlCmdFind)
        Me.PanelEx20.Controls.Add(Me.GroupBox4)
        Me.PanelEx20.Controls.Add(Me.TxtJrl1)
        Me.PanelEx20.Controls.Add(Me.Label53)
        Me.PanelEx20.Controls.Add(Me.TxtJrl0)
        Me.PanelEx20.Controls.Add(Me.Label54)
        Me.PanelEx20.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx20.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx20.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx20.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx20.Name = "PanelEx20"
        Me.PanelEx20.Size = New System.Drawing.Size(1514, 239)
        Me.PanelEx20.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx20.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx20.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx20.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx20.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx20.Style.CornerDiameter = 20
        Me.PanelEx20.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx20.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx20.Style.GradientAngle = 90
        Me.PanelEx20.TabIndex = 204
        Me.PanelEx20.Text = " "
        '
        'JrlCmdPrint
        '
        Me.JrlCmdPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.JrlCmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JrlCmdPrint.ForeColor = System.Drawing.Color.White
        Me.JrlCmdPrint.Location = New System.Drawing.Point(385, 20)
        Me.JrlCmdPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.JrlCmdPrint.Name = "JrlCmdPrint"
        Me.JrlCmdPrint.Size = New System.Drawing.Size(161, 52)
        Me.JrlCmdPrint.TabIndex = 245
        Me.JrlCmdPrint.Text = "Imprimer"
        Me.JrlCmdPrint.UseVisualStyleBackColor = False
        '
        'JrlCmdExport
        '
        Me.JrlCmdExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.JrlCmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JrlCmdExport.ForeColor = System.Drawing.Color.White
        Me.JrlCmdExport.Location = New System.Drawing.Point(204, 20)
        Me.JrlCmdExport.Margin = New System.Windows.Forms.Padding(4)
        Me.JrlCmdExport.Name = "JrlCmdExport"
        Me.JrlCmdExport.Size = New System.Drawing.Size(161, 52)
        Me.JrlCmdExport.TabIndex = 246
        Me.JrlCmdExport.Text = "Exporter"
        Me.JrlCmdExport.UseVisualStyleBackColor = False
        '
        'JrlCmdFind
        '
        Me.JrlCmdFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.JrlCmdFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JrlCmdFind.ForeColor = System.Drawing.Color.White
        Me.JrlCmdFind.Location = New System.Drawing.Point(21, 20)
        Me.JrlCmdFind.Margin = New System.Windows.Forms.Padding(4)
        Me.JrlCmdFind.Name = "JrlCmdFind"
        Me.JrlCmdFind.Size = New System.Drawing.Size(161, 52)
        Me.JrlCmdFind.TabIndex = 246
        Me.JrlCmdFind.Text = "Chercher"
        Me.JrlCmdFind.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBoxX23)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.TextBoxX24)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(657, 5)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(13, 12, 13, 12)
        Me.GroupBox4.Size = New System.Drawing.Size(451, 219)
        Me.GroupBox4.TabIndex = 245
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Résultat  "
        '
        'TextBoxX23
        '
        Me.TextBoxX23.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TextBoxX23.Border.Class = "TextBoxBorder"
        Me.TextBoxX23.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TextBoxX23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxX23.Location = New System.Drawing.Point(229, 97)
        Me.TextBoxX23.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBoxX23.Name = "TextBoxX23"
        Me.TextBoxX23.PreventEnterBeep = True
        Me.TextBoxX23.Size = New System.Drawing.Size(208, 38)
        Me.TextBoxX23.TabIndex = 217
        Me.TextBoxX23.Tag = ""
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(13, 43)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(92, 20)
        Me.Label50.TabIndex = 199
        Me.Label50.Text = "Total achat"
        '
        'TextBoxX24
        '
        Me.TextBoxX24.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TextBoxX24.Border.Class = "TextBoxBorder"
        Me.TextBoxX24.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TextBoxX24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxX24.Location = New System.Drawing.Point(229, 32)
        Me.TextBoxX24.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBoxX24.Name = "TextBoxX24"
        Me.TextBoxX24.PreventEnterBeep = True
        Me.TextBoxX24.Size = New System.Drawing.Size(208, 38)
        Me.TextBoxX24.TabIndex = 198
        Me.TextBoxX24.Tag = ""
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(13, 102)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(133, 20)
        Me.Label51.TabIndex = 193
        Me.Label51.Text = "Total distribution"
        '
        'TxtJrl1
        '
        '
        '
        '
        Me.TxtJrl1.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TxtJrl1.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtJrl1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.TxtJrl1.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.TxtJrl1.ButtonDropDown.Visible = True
        Me.TxtJrl1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtJrl1.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.TxtJrl1.IsPopupCalendarOpen = False
        Me.TxtJrl1.Location = New System.Drawing.Point(79, 133)
        Me.TxtJrl1.Margin = New System.Windows.Forms.Padding(4)
        '
        '
        '
        Me.TxtJrl1.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtJrl1.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtJrl1.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.TxtJrl1.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtJrl1.Name = "TxtJrl1"
        Me.TxtJrl1.Size = New System.Drawing.Size(215, 32)
        Me.TxtJrl1.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.TxtJrl1.TabIndex = 243
        Me.TxtJrl1.Value = New Date(2023, 2, 17, 19, 21, 35, 0)
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(21, 137)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(27, 20)
        Me.Label53.TabIndex = 242
        Me.Label53.Text = "au"
        '
        'TxtJrl0
        '
        '
        '
        '
        Me.TxtJrl0.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TxtJrl0.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtJrl0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.TxtJrl0.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.TxtJrl0.ButtonDropDown.Visible = True
        Me.TxtJrl0.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtJrl0.ForeColor = System.Drawing.Color.Black
        '
        '
        '
        Me.TxtJrl0.IsPopupCalendarOpen = False
        Me.TxtJrl0.Location = New System.Drawing.Point(79, 96)
        Me.TxtJrl0.Margin = New System.Windows.Forms.Padding(4)
        '
        '
        '
        Me.TxtJrl0.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtJrl0.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtJrl0.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.TxtJrl0.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtJrl0.Name = "TxtJrl0"
        Me.TxtJrl0.Size = New System.Drawing.Size(215, 32)
        Me.TxtJrl0.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.TxtJrl0.TabIndex = 231
        Me.TxtJrl0.Value = New Date(2023, 2, 17, 19, 21, 29, 0)
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(21, 102)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(45, 20)
        Me.Label54.TabIndex = 192
        Me.Label54.Text = "Date"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.PanelEx24)
        Me.TabPage8.Controls.Add(Me.PanelEx22)
        Me.TabPage8.Location = New System.Drawing.Point(4, 4)
        Me.TabPage8.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(13, 12, 13, 12)
        Me.TabPage8.Size = New System.Drawing.Size(1514, 834)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'PanelEx24
        '
        Me.PanelEx24.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx24.Controls.Add(Me.SplitContainer3)
        Me.PanelEx24.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx24.Location = New System.Drawing.Point(13, 93)
        Me.PanelEx24.Margin = New System.Windows.Forms.Padding(400, 369, 400, 369)
        Me.PanelEx24.Name = "PanelEx24"
        Me.PanelEx24.Size = New System.Drawing.Size(1488, 729)
        Me.PanelEx24.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx24.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx24.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx24.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx24.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx24.Style.CornerDiameter = 20
        Me.PanelEx24.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx24.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx24.Style.GradientAngle = 90
        Me.PanelEx24.TabIndex = 212
        Me.PanelEx24.Text = " "
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.C1FlexGridClassic8)
        Me.SplitContainer3.Panel1.Controls.Add(Me.ChartControl1)
        Me.SplitContainer3.Panel1.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.C1FlexGridClassic9)
        Me.SplitContainer3.Panel2.Controls.Add(Me.ChartControl2)
        Me.SplitContainer3.Size = New System.Drawing.Size(1488, 729)
        Me.SplitContainer3.SplitterDistance = 710
        Me.SplitContainer3.SplitterWidth = 5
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
        Me.C1FlexGridClassic8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridClassic8.GridColor = System.Drawing.Color.White
        Me.C1FlexGridClassic8.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.C1FlexGridClassic8.Location = New System.Drawing.Point(7, 437)
        Me.C1FlexGridClassic8.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGridClassic8.Name = "C1FlexGridClassic8"
        Me.C1FlexGridClassic8.NodeClosedPicture = Nothing
        Me.C1FlexGridClassic8.NodeOpenPicture = Nothing
        Me.C1FlexGridClassic8.OutlineCol = -1
        Me.C1FlexGridClassic8.Size = New System.Drawing.Size(696, 286)
        Me.C1FlexGridClassic8.StyleInfo = resources.GetString("C1FlexGridClassic8.StyleInfo")
        Me.C1FlexGridClassic8.TabIndex = 195
        Me.C1FlexGridClassic8.TreeColor = System.Drawing.Color.DarkGray
    End Sub

End Class
