Partial Class FrmFC
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFC))
        Me.PNL1.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PNL1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PNL1.Style.CornerDiameter = 20
        Me.PNL1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PNL1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ControlText
        Me.PNL1.Style.GradientAngle = 90
        Me.PNL1.TabIndex = 234
        Me.PNL1.Text = " "
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(420, 21)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(158, 22)
        Me.Label72.TabIndex = 248
        Me.Label72.Text = "Praticien"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(227, 19)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(158, 22)
        Me.Label71.TabIndex = 247
        Me.Label71.Text = "Date fin"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(23, 16)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(158, 22)
        Me.Label55.TabIndex = 246
        Me.Label55.Text = "Date début"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SMListMed
        '
        Me.SMListMed.BackColor = System.Drawing.Color.Transparent
        Me.SMListMed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SMListMed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMListMed.ForeColor = System.Drawing.Color.Blue
        Me.SMListMed.Location = New System.Drawing.Point(420, 43)
        Me.SMListMed.Name = "SMListMed"
        Me.SMListMed.Size = New System.Drawing.Size(254, 22)
        Me.SMListMed.TabIndex = 245
        Me.SMListMed.Text = "Tous les praticiens"
        Me.SMListMed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SMSearch
        '
        Me.SMSearch.CanvasColor = System.Drawing.SystemColors.Control
        Me.SMSearch.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SMSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SMSearch.DisabledBackColor = System.Drawing.Color.Empty
        Me.SMSearch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SMSearch.Location = New System.Drawing.Point(702, 35)
        Me.SMSearch.Name = "SMSearch"
        Me.SMSearch.Size = New System.Drawing.Size(139, 39)
        Me.SMSearch.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.SMSearch.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.SMSearch.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.SMSearch.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.SMSearch.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.SMSearch.Style.BorderWidth = 2
        Me.SMSearch.Style.CornerDiameter = 10
        Me.SMSearch.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.SMSearch.Style.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMSearch.Style.ForeColor.Color = System.Drawing.Color.White
        Me.SMSearch.Style.GradientAngle = 90
        Me.SMSearch.TabIndex = 241
        Me.SMSearch.Text = "Recherche"
        '
        'SMSearchAll
        '
        Me.SMSearchAll.CanvasColor = System.Drawing.SystemColors.Control
        Me.SMSearchAll.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SMSearchAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SMSearchAll.DisabledBackColor = System.Drawing.Color.Empty
        Me.SMSearchAll.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMSearchAll.Location = New System.Drawing.Point(862, 36)
        Me.SMSearchAll.Name = "SMSearchAll"
        Me.SMSearchAll.Size = New System.Drawing.Size(139, 37)
        Me.SMSearchAll.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.SMSearchAll.Style.BackColor1.Color = System.Drawing.Color.White
        Me.SMSearchAll.Style.BackColor2.Color = System.Drawing.Color.White
        Me.SMSearchAll.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.SMSearchAll.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.SMSearchAll.Style.BorderWidth = 2
        Me.SMSearchAll.Style.CornerDiameter = 10
        Me.SMSearchAll.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.SMSearchAll.Style.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMSearchAll.Style.ForeColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.SMSearchAll.Style.GradientAngle = 90
        Me.SMSearchAll.TabIndex = 240
        Me.SMSearchAll.Text = "Depuis le début"
        '
        'SMDt2
        '
        Me.SMDt2.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.SMDt2.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.SMDt2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.SMDt2.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.SMDt2.ButtonDropDown.Visible = True
        Me.SMDt2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMDt2.ForeColor = System.Drawing.Color.Black
        Me.SMDt2.IsPopupCalendarOpen = False
        Me.SMDt2.Location = New System.Drawing.Point(224, 41)
        Me.SMDt2.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SMDt2.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SMDt2.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.SMDt2.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SMDt2.Name = "SMDt2"
        Me.SMDt2.Size = New System.Drawing.Size(161, 27)
        Me.SMDt2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SMDt2.TabIndex = 233
        '
        'SMDt1
        '
        Me.SMDt1.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.SMDt1.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.SMDt1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.SMDt1.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.SMDt1.ButtonDropDown.Visible = True
        Me.SMDt1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMDt1.ForeColor = System.Drawing.Color.Black
        Me.SMDt1.IsPopupCalendarOpen = False
        Me.SMDt1.Location = New System.Drawing.Point(20, 41)
        Me.SMDt1.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SMDt1.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SMDt1.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.SMDt1.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SMDt1.Name = "SMDt1"
        Me.SMDt1.Size = New System.Drawing.Size(161, 27)
        Me.SMDt1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SMDt1.TabIndex = 232
        Me.SMDt1.WatermarkColor = System.Drawing.Color.White
        '
        'Label13
        '
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(1370, 55)
        Me.Label13.TabIndex = 117
        Me.Label13.Text = "Comptabilité"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "AQUA ICONS SYSTEM ALERT CAUTION ICON.png")
        Me.ImgList.Images.SetKeyName(1, "pdf.gif")
        Me.ImgList.Images.SetKeyName(2, "docs")
        '
        'CmdStat
        '
        Me.CmdStat.AllowDrop = True
        Me.CmdStat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdStat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdStat.FlatAppearance.BorderSize = 0
        Me.CmdStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdStat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdStat.ForeColor = System.Drawing.Color.White
        Me.CmdStat.Image = CType(resources.GetObject("CmdStat.Image"), System.Drawing.Image)
        Me.CmdStat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdStat.Location = New System.Drawing.Point(3, 313)
        Me.CmdStat.Name = "CmdStat"
        Me.CmdStat.Size = New System.Drawing.Size(198, 57)
        Me.CmdStat.TabIndex = 95
        Me.CmdStat.Text = "              Statistiques"
        Me.CmdStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdStat.UseVisualStyleBackColor = True
        '
        'CmdDist
        '
        Me.CmdDist.AllowDrop = True
        Me.CmdDist.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdDist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDist.FlatAppearance.BorderSize = 0
        Me.CmdDist.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDist.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDist.ForeColor = System.Drawing.Color.White
        Me.CmdDist.Image = CType(resources.GetObject("CmdDist.Image"), System.Drawing.Image)
        Me.CmdDist.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdDist.Location = New System.Drawing.Point(3, 256)
        Me.CmdDist.Name = "CmdDist"
        Me.CmdDist.Size = New System.Drawing.Size(198, 57)
        Me.CmdDist.TabIndex = 94
        Me.CmdDist.Text = "              Pharmacie"
        Me.CmdDist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdDist.UseVisualStyleBackColor = True
        '
        'CmdAchat
        '
        Me.CmdAchat.AllowDrop = True
        Me.CmdAchat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdAchat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAchat.FlatAppearance.BorderSize = 0
        Me.CmdAchat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAchat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAchat.ForeColor = System.Drawing.Color.White
        Me.CmdAchat.Image = CType(resources.GetObject("CmdAchat.Image"), System.Drawing.Image)
        Me.CmdAchat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdAchat.Location = New System.Drawing.Point(3, 199)
        Me.CmdAchat.Name = "CmdAchat"
        Me.CmdAchat.Size = New System.Drawing.Size(198, 57)
        Me.CmdAchat.TabIndex = 93
        Me.CmdAchat.Text = "              Charges"
        Me.CmdAchat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdAchat.UseVisualStyleBackColor = True
        '
        'CmdFact
        '
        Me.CmdFact.AllowDrop = True
        Me.CmdFact.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdFact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdFact.FlatAppearance.BorderSize = 0
        Me.CmdFact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdFact.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFact.ForeColor = System.Drawing.Color.White
        Me.CmdFact.Image = CType(resources.GetObject("CmdFact.Image"), System.Drawing.Image)
        Me.CmdFact.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFact.Location = New System.Drawing.Point(3, 142)
        Me.CmdFact.Name = "CmdFact"
        Me.CmdFact.Size = New System.Drawing.Size(198, 57)
        Me.CmdFact.TabIndex = 92
        Me.CmdFact.Text = "              Facturation"
        Me.CmdFact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFact.UseVisualStyleBackColor = True
        '
        'CmdCaisse
        '
        Me.CmdCaisse.AllowDrop = True
        Me.CmdCaisse.AutoSize = True
        Me.CmdCaisse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdCaisse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCaisse.FlatAppearance.BorderSize = 0
        Me.CmdCaisse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCaisse.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCaisse.ForeColor = System.Drawing.Color.White
        Me.CmdCaisse.Image = CType(resources.GetObject("CmdCaisse.Image"), System.Drawing.Image)
        Me.CmdCaisse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCaisse.Location = New System.Drawing.Point(3, 85)
        Me.CmdCaisse.Name = "CmdCaisse"
        Me.CmdCaisse.Size = New System.Drawing.Size(198, 57)
        Me.CmdCaisse.TabIndex = 91
        Me.CmdCaisse.Text = "              Encaissements"
        Me.CmdCaisse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCaisse.UseVisualStyleBackColor = True
        '
        'CmdGlobal
        '
        Me.CmdGlobal.AllowDrop = True
        Me.CmdGlobal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdGlobal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdGlobal.FlatAppearance.BorderSize = 0
        Me.CmdGlobal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdGlobal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGlobal.ForeColor = System.Drawing.Color.White
        Me.CmdGlobal.Image = CType(resources.GetObject("CmdGlobal.Image"), System.Drawing.Image)
        Me.CmdGlobal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdGlobal.Location = New System.Drawing.Point(3, 28)
        Me.CmdGlobal.Name = "CmdGlobal"
        Me.CmdGlobal.Size = New System.Drawing.Size(198, 57)
        Me.CmdGlobal.TabIndex = 90
        Me.CmdGlobal.Text = "              Vu globale"
        Me.CmdGlobal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdGlobal.UseVisualStyleBackColor = True
        '
        'SC1
        '
        Me.SC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SC1.Location = New System.Drawing.Point(0, 55)
        Me.SC1.Name = "SC1"
        '
        'SC1.Panel1
        '
        Me.SC1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.SC1.Panel1.Controls.Add(Me.CmdMed)
        Me.SC1.Panel1.Controls.Add(Me.CmdPat)
        Me.SC1.Panel1.Controls.Add(Me.CmdStat)
        Me.SC1.Panel1.Controls.Add(Me.CmdGlobal)
        Me.SC1.Panel1.Controls.Add(Me.CmdDist)
        Me.SC1.Panel1.Controls.Add(Me.CmdAchat)
        Me.SC1.Panel1.Controls.Add(Me.CmdCaisse)
        Me.SC1.Panel1.Controls.Add(Me.CmdFact)
        '
        'SC1.Panel2
        '
        Me.SC1.Panel2.Controls.Add(Me.TabFC)
        Me.SC1.Size = New System.Drawing.Size(1370, 790)
        Me.SC1.SplitterDistance = 204
        Me.SC1.TabIndex = 120
        '
        'CmdMed
        '
        Me.CmdMed.AllowDrop = True
        Me.CmdMed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdMed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdMed.FlatAppearance.BorderSize = 0
        Me.CmdMed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdMed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdMed.ForeColor = System.Drawing.Color.White
        Me.CmdMed.Image = CType(resources.GetObject("CmdMed.Image"), System.Drawing.Image)
        Me.CmdMed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdMed.Location = New System.Drawing.Point(4, 440)
        Me.CmdMed.Name = "CmdMed"
        Me.CmdMed.Size = New System.Drawing.Size(198, 57)
        Me.CmdMed.TabIndex = 97
        Me.CmdMed.Text = "             Praticiens"
        Me.CmdMed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdMed.UseVisualStyleBackColor = True
        '
        'CmdPat
        '
        Me.CmdPat.AllowDrop = True
        Me.CmdPat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdPat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdPat.FlatAppearance.BorderSize = 0
        Me.CmdPat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPat.ForeColor = System.Drawing.Color.White
        Me.CmdPat.Image = CType(resources.GetObject("CmdPat.Image"), System.Drawing.Image)
        Me.CmdPat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdPat.Location = New System.Drawing.Point(3, 377)
        Me.CmdPat.Name = "CmdPat"
        Me.CmdPat.Size = New System.Drawing.Size(198, 57)
        Me.CmdPat.TabIndex = 96
        Me.CmdPat.Text = "              Patients"
        Me.CmdPat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdPat.UseVisualStyleBackColor = True
        '
        'MenuCS
        '
        Me.MenuCS.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuCS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDevisDel, Me.TousLesVersementToolStripMenuItem})
        Me.MenuCS.Name = "MenuTRT"
        Me.MenuCS.Size = New System.Drawing.Size(155, 48)
        '
        'MenuDevisDel
        '
        Me.MenuDevisDel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCSS1, Me.MenuCSS2, Me.MenuCSS3})
        Me.MenuDevisDel.Font = New System.Drawing.Font("Segoe UI", 9.749999!)
        Me.MenuDevisDel.Name = "MenuDevisDel"
        Me.MenuDevisDel.Size = New System.Drawing.Size(154, 22)
        Me.MenuDevisDel.Text = "Les soins"
        '
        'MenuCSS1
        '
        Me.MenuCSS1.Name = "MenuCSS1"
        Me.MenuCSS1.Size = New System.Drawing.Size(157, 22)
        Me.MenuCSS1.Text = "Tous les soins"
        '
        'MenuCSS2
        '
        Me.MenuCSS2.Name = "MenuCSS2"
        Me.MenuCSS2.Size = New System.Drawing.Size(157, 22)
        Me.MenuCSS2.Text = "Supprimés"
        '
        'MenuCSS3
        '
        Me.MenuCSS3.Name = "MenuCSS3"
        Me.MenuCSS3.Size = New System.Drawing.Size(157, 22)
        Me.MenuCSS3.Text = "Modifiés"
        '
        'TousLesVersementToolStripMenuItem
        '
        Me.TousLesVersementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCSV1, Me.MenuCSV2, Me.MenuCSV3})
        Me.TousLesVersementToolStripMenuItem.Name = "TousLesVersementToolStripMenuItem"
        Me.TousLesVersementToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.TousLesVersementToolStripMenuItem.Text = "Les versements"
        '
        'MenuCSV1
        '
        Me.MenuCSV1.Name = "MenuCSV1"
        Me.MenuCSV1.Size = New System.Drawing.Size(178, 22)
        Me.MenuCSV1.Text = "Tous les versements"
        '
        'MenuCSV2
        '
        Me.MenuCSV2.Name = "MenuCSV2"
        Me.MenuCSV2.Size = New System.Drawing.Size(178, 22)
        Me.MenuCSV2.Text = "Ecpéces"
        '
        'MenuCSV3
        '
        Me.MenuCSV3.Name = "MenuCSV3"
        Me.MenuCSV3.Size = New System.Drawing.Size(178, 22)
        Me.MenuCSV3.Text = "CIB"
        '
        'MenuDocCharge
        '
        Me.MenuDocCharge.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuDocCharge.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDocChargeOpen, Me.MenuDocChargeDel, Me.MenuDocChargeImport})
        Me.MenuDocCharge.Name = "MenuTRT"
        Me.MenuDocCharge.Size = New System.Drawing.Size(130, 70)
        '
        'MenuDocChargeOpen
        '
        Me.MenuDocChargeOpen.Font = New System.Drawing.Font("Segoe UI", 9.749999!)
        Me.MenuDocChargeOpen.Name = "MenuDocChargeOpen"
        Me.MenuDocChargeOpen.Size = New System.Drawing.Size(129, 22)
        Me.MenuDocChargeOpen.Text = "Ouvrir"
        '
        'MenuDocChargeDel
        '
        Me.MenuDocChargeDel.Name = "MenuDocChargeDel"
        Me.MenuDocChargeDel.Size = New System.Drawing.Size(129, 22)
        Me.MenuDocChargeDel.Text = "Supprimer"
        '
        'MenuDocChargeImport
        '
        Me.MenuDocChargeImport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDocChargeBrowse, Me.MenuDocChargeScan})
        Me.MenuDocChargeImport.Name = "MenuDocChargeImport"
        Me.MenuDocChargeImport.Size = New System.Drawing.Size(129, 22)
        Me.MenuDocChargeImport.Text = "Importer"
        '
        'MenuDocChargeBrowse
        '
        Me.MenuDocChargeBrowse.Name = "MenuDocChargeBrowse"
        Me.MenuDocChargeBrowse.Size = New System.Drawing.Size(122, 22)
        Me.MenuDocChargeBrowse.Text = "Parcourir"
        '
        'MenuDocChargeScan
        '
        Me.MenuDocChargeScan.Name = "MenuDocChargeScan"
        Me.MenuDocChargeScan.Size = New System.Drawing.Size(122, 22)
        Me.MenuDocChargeScan.Text = "Scanner"
        '
        'FrmFC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1370, 845)
        Me.Controls.Add(Me.SC1)
        Me.Controls.Add(Me.Label13)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(100, 100)
        Me.Name = "FrmFC"
        Me.Text = "Comptabelité"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabFC.ResumeLayout(False)
        Me.TAB2.ResumeLayout(False)
        Me.PNDB6.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.PNDB5.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.PNDB4.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.PNDB3.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.PNDB2.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.PNDB1.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.TAB0.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.FlexCaisse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.PanelEx6.ResumeLayout(False)
        Me.PanelEx6.PerformLayout()
        Me.PanelEx4.ResumeLayout(False)
        Me.PanelEx4.PerformLayout()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        Me.PanelEx5.ResumeLayout(False)
        Me.PanelEx5.PerformLayout()
        Me.PanelEx23.ResumeLayout(False)
        Me.PanelEx23.PerformLayout()
        Me.TAB3.ResumeLayout(False)
        Me.TabFact.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.FlexFact0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.FlexHistoGLB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel28.ResumeLayout(False)
        CType(Me.CmdOpenPat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFact3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.FlexFactH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.TxtFactH1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdOpenPatH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFactH0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TAB4.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        CType(Me.FlexCharge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.PanelEx17.ResumeLayout(False)
        CType(Me.PicDocCharge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel24.ResumeLayout(False)
        Me.PanelEx10.ResumeLayout(False)
        Me.PanelEx7.ResumeLayout(False)
        CType(Me.TxtCH0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx12.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.PanelEx13.ResumeLayout(False)
        Me.PanelEx13.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.PanelEx11.ResumeLayout(False)
        CType(Me.TxtCHH1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx8.ResumeLayout(False)
        CType(Me.TxtCHH0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx9.ResumeLayout(False)
        Me.TAB5.ResumeLayout(False)
        Me.PanelEx22.ResumeLayout(False)
        Me.PanelEx22.PerformLayout()
        CType(Me.DateTimeInput7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateTimeInput8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TAB1.ResumeLayout(False)
        Me.TAB1.PerformLayout()
        Me.PanelEx24.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.FlexStatGen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.FlexSoinsStat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlexMedStat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        CType(Me.FlexPatAdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlexPatGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        CType(Me.FlexPatHF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlexPatAge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Pan1.ResumeLayout(False)
        Me.Pan2.ResumeLayout(False)
        Me.Pan3.ResumeLayout(False)
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel35.ResumeLayout(False)
        Me.PanelEx20.ResumeLayout(False)
        Me.PanelEx20.PerformLayout()
        Me.PanelEx16.ResumeLayout(False)
        CType(Me.FlexSM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel34.ResumeLayout(False)
        Me.PanelEx19.ResumeLayout(False)
        Me.Flayot2.ResumeLayout(False)
        Me.PNL2.ResumeLayout(False)
        Me.PNL3.ResumeLayout(False)
        Me.PNL4.ResumeLayout(False)
        Me.PNL5.ResumeLayout(False)
        Me.PNL6.ResumeLayout(False)
        Me.Panel29.ResumeLayout(False)
        Me.PNL1.ResumeLayout(False)
        CType(Me.SMDt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SMDt1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SC1.Panel1.ResumeLayout(False)
        Me.SC1.Panel1.PerformLayout()
        Me.SC1.Panel2.ResumeLayout(False)
        CType(Me.SC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SC1.ResumeLayout(False)
        Me.MenuCS.ResumeLayout(False)
        Me.MenuDocCharge.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
