<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmQDep
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmQDep))
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtCH6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx10 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCH5 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCH3 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtCH4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtCH0 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCH1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx12 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtCH2 = New System.Windows.Forms.ComboBox()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdChargeSave = New System.Windows.Forms.Button()
        Me.CmdChargeNew = New System.Windows.Forms.Button()
        Me.MenuDocCharge = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuDocChargeDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDocChargeImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDocChargeBrowse = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDocChargeScan = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelEx10.SuspendLayout()
        Me.PanelEx7.SuspendLayout()
        CType(Me.TxtCH0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx12.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.MenuDocCharge.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(7, 256)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(163, 21)
        Me.Label40.TabIndex = 302
        Me.Label40.Text = "Détails / commentaire"
        '
        'TxtCH6
        '
        Me.TxtCH6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtCH6.Border.Class = "TextBoxBorder"
        Me.TxtCH6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtCH6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH6.Location = New System.Drawing.Point(11, 277)
        Me.TxtCH6.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtCH6.Multiline = True
        Me.TxtCH6.Name = "TxtCH6"
        Me.TxtCH6.PreventEnterBeep = True
        Me.TxtCH6.Size = New System.Drawing.Size(519, 127)
        Me.TxtCH6.TabIndex = 301
        Me.TxtCH6.Tag = ""
        '
        'PanelEx10
        '
        Me.PanelEx10.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx10.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx10.Controls.Add(Me.TxtCH5)
        Me.PanelEx10.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx10.Location = New System.Drawing.Point(11, 210)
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
        Me.PanelEx10.TabIndex = 300
        Me.PanelEx10.Text = " "
        '
        'TxtCH5
        '
        Me.TxtCH5.BackColor = System.Drawing.Color.White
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
        Me.Label38.Location = New System.Drawing.Point(12, 186)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(92, 21)
        Me.Label38.TabIndex = 299
        Me.Label38.Text = "Fournisseur"
        '
        'PanelEx7
        '
        Me.PanelEx7.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx7.Controls.Add(Me.TxtCH3)
        Me.PanelEx7.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx7.Location = New System.Drawing.Point(286, 144)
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
        Me.PanelEx7.TabIndex = 295
        Me.PanelEx7.Text = " "
        '
        'TxtCH3
        '
        Me.TxtCH3.BackColor = System.Drawing.Color.White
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
        Me.Label30.Location = New System.Drawing.Point(287, 186)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(95, 21)
        Me.Label30.TabIndex = 290
        Me.Label30.Text = "Observation"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(285, 58)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 21)
        Me.Label25.TabIndex = 291
        Me.Label25.Text = "Montant*"
        '
        'TxtCH4
        '
        Me.TxtCH4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtCH4.Border.Class = "TextBoxBorder"
        Me.TxtCH4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtCH4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH4.Location = New System.Drawing.Point(286, 210)
        Me.TxtCH4.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtCH4.Name = "TxtCH4"
        Me.TxtCH4.PreventEnterBeep = True
        Me.TxtCH4.Size = New System.Drawing.Size(249, 37)
        Me.TxtCH4.TabIndex = 292
        Me.TxtCH4.Tag = ""
        '
        'TxtCH0
        '
        '
        '
        '
        Me.TxtCH0.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.TxtCH0.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtCH0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.TxtCH0.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.TxtCH0.ButtonDropDown.Visible = True
        Me.TxtCH0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH0.ForeColor = System.Drawing.Color.Black
        Me.TxtCH0.IsPopupCalendarOpen = False
        Me.TxtCH0.Location = New System.Drawing.Point(11, 82)
        '
        '
        '
        '
        '
        '
        Me.TxtCH0.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCH0.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCH0.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.TxtCH0.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCH0.Name = "TxtCH0"
        Me.TxtCH0.Size = New System.Drawing.Size(248, 29)
        Me.TxtCH0.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.TxtCH0.TabIndex = 297
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(7, 121)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 21)
        Me.Label28.TabIndex = 289
        Me.Label28.Text = "Charge*"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(7, 58)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 21)
        Me.Label29.TabIndex = 298
        Me.Label29.Text = "Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(282, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 21)
        Me.Label3.TabIndex = 294
        Me.Label3.Text = "Bénéficiaire"
        '
        'TxtCH1
        '
        Me.TxtCH1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtCH1.Border.Class = "TextBoxBorder"
        Me.TxtCH1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtCH1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCH1.Location = New System.Drawing.Point(286, 79)
        Me.TxtCH1.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtCH1.Name = "TxtCH1"
        Me.TxtCH1.PreventEnterBeep = True
        Me.TxtCH1.Size = New System.Drawing.Size(249, 37)
        Me.TxtCH1.TabIndex = 296
        Me.TxtCH1.Tag = ""
        Me.TxtCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelEx12
        '
        Me.PanelEx12.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx12.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx12.Controls.Add(Me.TxtCH2)
        Me.PanelEx12.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx12.Location = New System.Drawing.Point(11, 144)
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
        Me.PanelEx12.TabIndex = 293
        Me.PanelEx12.Text = " "
        '
        'TxtCH2
        '
        Me.TxtCH2.BackColor = System.Drawing.Color.White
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
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel24.Controls.Add(Me.CmdClose)
        Me.Panel24.Controls.Add(Me.CmdChargeSave)
        Me.Panel24.Controls.Add(Me.CmdChargeNew)
        Me.Panel24.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel24.Location = New System.Drawing.Point(0, 0)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(546, 46)
        Me.Panel24.TabIndex = 305
        '
        'CmdClose
        '
        Me.CmdClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdClose.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdClose.FlatAppearance.BorderSize = 0
        Me.CmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdClose.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ForeColor = System.Drawing.Color.White
        Me.CmdClose.Location = New System.Drawing.Point(242, 0)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(121, 46)
        Me.CmdClose.TabIndex = 281
        Me.CmdClose.Text = "Fermer"
        Me.CmdClose.UseVisualStyleBackColor = False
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
        'MenuDocCharge
        '
        Me.MenuDocCharge.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuDocCharge.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDocChargeDel, Me.MenuDocChargeImport})
        Me.MenuDocCharge.Name = "MenuTRT"
        Me.MenuDocCharge.Size = New System.Drawing.Size(130, 48)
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
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "AQUA ICONS SYSTEM ALERT CAUTION ICON.png")
        Me.ImgList.Images.SetKeyName(1, "pdf.gif")
        Me.ImgList.Images.SetKeyName(2, "docs")
        '
        'FrmQDep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(546, 420)
        Me.Controls.Add(Me.Panel24)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.TxtCH6)
        Me.Controls.Add(Me.PanelEx10)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.PanelEx7)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.TxtCH4)
        Me.Controls.Add(Me.TxtCH0)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtCH1)
        Me.Controls.Add(Me.PanelEx12)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmQDep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enregistrement dépense"
        Me.PanelEx10.ResumeLayout(False)
        Me.PanelEx7.ResumeLayout(False)
        CType(Me.TxtCH0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx12.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.MenuDocCharge.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label40 As Label
    Friend WithEvents TxtCH6 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents PanelEx10 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtCH5 As ComboBox
    Friend WithEvents Label38 As Label
    Friend WithEvents PanelEx7 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtCH3 As ComboBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents TxtCH4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtCH0 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtCH1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents PanelEx12 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtCH2 As ComboBox
    Friend WithEvents Panel24 As Panel
    Friend WithEvents CmdChargeSave As Button
    Friend WithEvents CmdChargeNew As Button
    Friend WithEvents MenuDocCharge As ContextMenuStrip
    Friend WithEvents MenuDocChargeDel As ToolStripMenuItem
    Friend WithEvents MenuDocChargeImport As ToolStripMenuItem
    Friend WithEvents MenuDocChargeBrowse As ToolStripMenuItem
    Friend WithEvents MenuDocChargeScan As ToolStripMenuItem
    Friend WithEvents ImgList As ImageList
    Friend WithEvents CmdClose As Button
End Class
