<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAtt2
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAtt2))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtMed2 = New System.Windows.Forms.Label()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.CmdPrv = New System.Windows.Forms.Button()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.lll = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.TxtMed = New System.Windows.Forms.Label()
        Me.SplitC1 = New System.Windows.Forms.SplitContainer()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.CmdCallPat = New System.Windows.Forms.Label()
        Me.PanelPat = New DevComponents.DotNetBar.PanelEx()
        Me.LblP3 = New System.Windows.Forms.Label()
        Me.LblP2 = New System.Windows.Forms.Label()
        Me.LblP1 = New System.Windows.Forms.Label()
        Me.LblP0 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexAtt = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TxtFileAtt = New System.Windows.Forms.Label()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.BKWorker = New System.ComponentModel.BackgroundWorker()
        Me.MenuATT = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuAttDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAttOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdRef = New System.Windows.Forms.PictureBox()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC1.Panel1.SuspendLayout()
        Me.SplitC1.Panel2.SuspendLayout()
        Me.SplitC1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelEx6.SuspendLayout()
        Me.PanelPat.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        CType(Me.FlexAtt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.MenuATT.SuspendLayout()
        CType(Me.CmdRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx1.Controls.Add(Me.CmdRef)
        Me.PanelEx1.Controls.Add(Me.TxtMed2)
        Me.PanelEx1.Controls.Add(Me.CmdPrv)
        Me.PanelEx1.Controls.Add(Me.PanelEx4)
        Me.PanelEx1.Controls.Add(Me.PictureBox1)
        Me.PanelEx1.Controls.Add(Me.LblInfo)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(20, 20)
        Me.PanelEx1.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Padding = New System.Windows.Forms.Padding(20)
        Me.PanelEx1.Size = New System.Drawing.Size(1227, 87)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.DoubleLine
        Me.PanelEx1.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.CornerDiameter = 10
        Me.PanelEx1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 81
        '
        'TxtMed2
        '
        Me.TxtMed2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMed2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtMed2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TxtMed2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.TxtMed2.Location = New System.Drawing.Point(615, 28)
        Me.TxtMed2.Name = "TxtMed2"
        Me.TxtMed2.Size = New System.Drawing.Size(331, 30)
        Me.TxtMed2.TabIndex = 120
        Me.TxtMed2.Text = "Doctor"
        Me.TxtMed2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelEx5
        '
        Me.PanelEx5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx5.Controls.Add(Me.lblTime)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Location = New System.Drawing.Point(21, 0)
        Me.PanelEx5.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(181, 54)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.PanelEx5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.DoubleLine
        Me.PanelEx5.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx5.Style.CornerDiameter = 10
        Me.PanelEx5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 93
        '
        'lblTime
        '
        Me.lblTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTime.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(5, 12)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(173, 30)
        Me.lblTime.TabIndex = 121
        Me.lblTime.Text = "00:00"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdPrv
        '
        Me.CmdPrv.BackColor = System.Drawing.Color.White
        Me.CmdPrv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdPrv.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.CmdPrv.FlatAppearance.BorderSize = 0
        Me.CmdPrv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPrv.Image = CType(resources.GetObject("CmdPrv.Image"), System.Drawing.Image)
        Me.CmdPrv.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CmdPrv.Location = New System.Drawing.Point(0, 0)
        Me.CmdPrv.Name = "CmdPrv"
        Me.CmdPrv.Size = New System.Drawing.Size(63, 87)
        Me.CmdPrv.TabIndex = 116
        Me.CmdPrv.UseVisualStyleBackColor = False
        '
        'PanelEx4
        '
        Me.PanelEx4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx4.Controls.Add(Me.lll)
        Me.PanelEx4.Controls.Add(Me.PanelEx5)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Location = New System.Drawing.Point(952, 17)
        Me.PanelEx4.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(181, 54)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.PanelEx4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.DoubleLine
        Me.PanelEx4.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.CornerDiameter = 10
        Me.PanelEx4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 93
        '
        'lll
        '
        Me.lll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lll.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.lll.Location = New System.Drawing.Point(0, 0)
        Me.lll.Name = "lll"
        Me.lll.Size = New System.Drawing.Size(181, 54)
        Me.lll.TabIndex = 2
        Me.lll.Text = "-"
        Me.lll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(67, 22)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(51, 42)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.LblInfo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LblInfo.Location = New System.Drawing.Point(20, 20)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(392, 47)
        Me.LblInfo.TabIndex = 2
        Me.LblInfo.Text = "                 Patients en salle d'attente"
        Me.LblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtMed
        '
        Me.TxtMed.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.TxtMed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtMed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtMed.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.TxtMed.Location = New System.Drawing.Point(0, 0)
        Me.TxtMed.Name = "TxtMed"
        Me.TxtMed.Size = New System.Drawing.Size(203, 54)
        Me.TxtMed.TabIndex = 4
        Me.TxtMed.Text = "DR"
        Me.TxtMed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplitC1
        '
        Me.SplitC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitC1.IsSplitterFixed = True
        Me.SplitC1.Location = New System.Drawing.Point(20, 107)
        Me.SplitC1.Name = "SplitC1"
        '
        'SplitC1.Panel1
        '
        Me.SplitC1.Panel1.Controls.Add(Me.PanelEx2)
        Me.SplitC1.Panel1.Padding = New System.Windows.Forms.Padding(0, 20, 10, 30)
        '
        'SplitC1.Panel2
        '
        Me.SplitC1.Panel2.Controls.Add(Me.PanelEx3)
        Me.SplitC1.Panel2.Padding = New System.Windows.Forms.Padding(10, 20, 0, 30)
        Me.SplitC1.Size = New System.Drawing.Size(1227, 530)
        Me.SplitC1.SplitterDistance = 506
        Me.SplitC1.SplitterWidth = 1
        Me.SplitC1.TabIndex = 82
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx2.Controls.Add(Me.Panel1)
        Me.PanelEx2.Controls.Add(Me.PanelPat)
        Me.PanelEx2.Controls.Add(Me.Label4)
        Me.PanelEx2.Controls.Add(Me.Label1)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 20)
        Me.PanelEx2.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Padding = New System.Windows.Forms.Padding(20, 10, 20, 10)
        Me.PanelEx2.Size = New System.Drawing.Size(496, 480)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.DoubleLine
        Me.PanelEx2.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.CornerDiameter = 10
        Me.PanelEx2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 85
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PanelEx6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(20, 319)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(456, 55)
        Me.Panel1.TabIndex = 98
        '
        'PanelEx6
        '
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx6.Controls.Add(Me.CmdCallPat)
        Me.PanelEx6.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx6.Location = New System.Drawing.Point(0, 12)
        Me.PanelEx6.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(456, 43)
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.Color = System.Drawing.Color.Blue
        Me.PanelEx6.Style.BackColor2.Color = System.Drawing.Color.Blue
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.DoubleLine
        Me.PanelEx6.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx6.Style.CornerDiameter = 10
        Me.PanelEx6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx6.Style.GradientAngle = 90
        Me.PanelEx6.TabIndex = 97
        '
        'CmdCallPat
        '
        Me.CmdCallPat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCallPat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmdCallPat.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCallPat.ForeColor = System.Drawing.Color.White
        Me.CmdCallPat.Location = New System.Drawing.Point(0, 0)
        Me.CmdCallPat.Name = "CmdCallPat"
        Me.CmdCallPat.Size = New System.Drawing.Size(456, 43)
        Me.CmdCallPat.TabIndex = 2
        Me.CmdCallPat.Text = "🔔 Appeler le patient"
        Me.CmdCallPat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelPat
        '
        Me.PanelPat.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelPat.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelPat.Controls.Add(Me.LblP3)
        Me.PanelPat.Controls.Add(Me.LblP2)
        Me.PanelPat.Controls.Add(Me.LblP1)
        Me.PanelPat.Controls.Add(Me.LblP0)
        Me.PanelPat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelPat.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelPat.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPat.Location = New System.Drawing.Point(20, 78)
        Me.PanelPat.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelPat.Name = "PanelPat"
        Me.PanelPat.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelPat.Size = New System.Drawing.Size(456, 241)
        Me.PanelPat.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelPat.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PanelPat.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.PanelPat.Style.Border = DevComponents.DotNetBar.eBorderType.DoubleLine
        Me.PanelPat.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelPat.Style.CornerDiameter = 10
        Me.PanelPat.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelPat.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelPat.TabIndex = 93
        '
        'LblP3
        '
        Me.LblP3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblP3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblP3.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblP3.ForeColor = System.Drawing.Color.White
        Me.LblP3.Location = New System.Drawing.Point(10, 178)
        Me.LblP3.Name = "LblP3"
        Me.LblP3.Size = New System.Drawing.Size(436, 53)
        Me.LblP3.TabIndex = 5
        Me.LblP3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP2
        '
        Me.LblP2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblP2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblP2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblP2.ForeColor = System.Drawing.Color.White
        Me.LblP2.Location = New System.Drawing.Point(10, 122)
        Me.LblP2.Name = "LblP2"
        Me.LblP2.Size = New System.Drawing.Size(436, 56)
        Me.LblP2.TabIndex = 4
        Me.LblP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP1
        '
        Me.LblP1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblP1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblP1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblP1.ForeColor = System.Drawing.Color.White
        Me.LblP1.Location = New System.Drawing.Point(10, 66)
        Me.LblP1.Name = "LblP1"
        Me.LblP1.Size = New System.Drawing.Size(436, 56)
        Me.LblP1.TabIndex = 3
        Me.LblP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP0
        '
        Me.LblP0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblP0.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblP0.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblP0.ForeColor = System.Drawing.Color.White
        Me.LblP0.Location = New System.Drawing.Point(10, 10)
        Me.LblP0.Name = "LblP0"
        Me.LblP0.Size = New System.Drawing.Size(436, 56)
        Me.LblP0.TabIndex = 2
        Me.LblP0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(20, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(456, 34)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Appelez le patient suivant en salle d'attente"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(456, 34)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Patient actuel"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx3.Controls.Add(Me.FlexAtt)
        Me.PanelEx3.Controls.Add(Me.Panel2)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(10, 20)
        Me.PanelEx3.Margin = New System.Windows.Forms.Padding(300)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(710, 480)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.DoubleLine
        Me.PanelEx3.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.CornerDiameter = 10
        Me.PanelEx3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 89
        '
        'FlexAtt
        '
        Me.FlexAtt.AllowBigSelection = False
        Me.FlexAtt.AllowSelection = False
        Me.FlexAtt.BackColor = System.Drawing.Color.White
        Me.FlexAtt.BackColorAlternate = System.Drawing.Color.White
        Me.FlexAtt.BackColorBkg = System.Drawing.Color.White
        Me.FlexAtt.BackColorFixed = System.Drawing.Color.White
        Me.FlexAtt.BackColorSel = System.Drawing.Color.White
        Me.FlexAtt.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexAtt.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexAtt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlexAtt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexAtt.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexAtt.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexAtt.FixedCols = 0
        Me.FlexAtt.FixedRows = 0
        Me.FlexAtt.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexAtt.ForeColor = System.Drawing.Color.Black
        Me.FlexAtt.ForeColorFixed = System.Drawing.Color.Black
        Me.FlexAtt.ForeColorSel = System.Drawing.Color.Black
        Me.FlexAtt.GridColor = System.Drawing.Color.White
        Me.FlexAtt.GridColorFixed = System.Drawing.Color.White
        Me.FlexAtt.Location = New System.Drawing.Point(0, 68)
        Me.FlexAtt.Name = "FlexAtt"
        Me.FlexAtt.NodeClosedPicture = Nothing
        Me.FlexAtt.NodeOpenPicture = Nothing
        Me.FlexAtt.OutlineCol = -1
        Me.FlexAtt.RowHeightMin = 120
        Me.FlexAtt.Rows = 0
        Me.FlexAtt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexAtt.SheetBorder = System.Drawing.Color.White
        Me.FlexAtt.Size = New System.Drawing.Size(710, 412)
        Me.FlexAtt.StyleInfo = resources.GetString("FlexAtt.StyleInfo")
        Me.FlexAtt.TabIndex = 28
        Me.FlexAtt.Tree.LineColor = System.Drawing.Color.White
        Me.FlexAtt.TreeColor = System.Drawing.Color.White
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TxtFileAtt)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(710, 68)
        Me.Panel2.TabIndex = 3
        '
        'TxtFileAtt
        '
        Me.TxtFileAtt.AutoSize = True
        Me.TxtFileAtt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtFileAtt.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFileAtt.ForeColor = System.Drawing.Color.Black
        Me.TxtFileAtt.Location = New System.Drawing.Point(12, 19)
        Me.TxtFileAtt.Name = "TxtFileAtt"
        Me.TxtFileAtt.Size = New System.Drawing.Size(142, 30)
        Me.TxtFileAtt.TabIndex = 2
        Me.TxtFileAtt.Text = "File d'attente"
        '
        'Timer
        '
        Me.Timer.Enabled = True
        Me.Timer.Interval = 1000
        '
        'MenuATT
        '
        Me.MenuATT.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAttDel, Me.MenuAttOpen})
        Me.MenuATT.Name = "MenuTRT"
        Me.MenuATT.Size = New System.Drawing.Size(230, 48)
        '
        'MenuAttDel
        '
        Me.MenuAttDel.Font = New System.Drawing.Font("Segoe UI", 9.749999!)
        Me.MenuAttDel.Name = "MenuAttDel"
        Me.MenuAttDel.Size = New System.Drawing.Size(229, 22)
        Me.MenuAttDel.Text = "Retirer de la liste d'attente"
        '
        'MenuAttOpen
        '
        Me.MenuAttOpen.Name = "MenuAttOpen"
        Me.MenuAttOpen.Size = New System.Drawing.Size(229, 22)
        Me.MenuAttOpen.Text = "Ouvrir  dossier"
        '
        'CmdRef
        '
        Me.CmdRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdRef.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdRef.Image = CType(resources.GetObject("CmdRef.Image"), System.Drawing.Image)
        Me.CmdRef.Location = New System.Drawing.Point(1146, 17)
        Me.CmdRef.Name = "CmdRef"
        Me.CmdRef.Size = New System.Drawing.Size(58, 54)
        Me.CmdRef.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdRef.TabIndex = 127
        Me.CmdRef.TabStop = False
        '
        'FrmAtt2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1267, 657)
        Me.Controls.Add(Me.SplitC1)
        Me.Controls.Add(Me.PanelEx1)
        Me.Name = "FrmAtt2"
        Me.Padding = New System.Windows.Forms.Padding(20)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Salle d'attente"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx5.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC1.Panel1.ResumeLayout(False)
        Me.SplitC1.Panel2.ResumeLayout(False)
        CType(Me.SplitC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC1.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.PanelEx6.ResumeLayout(False)
        Me.PanelPat.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.FlexAtt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MenuATT.ResumeLayout(False)
        CType(Me.CmdRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents SplitC1 As System.Windows.Forms.SplitContainer
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtFileAtt As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lll As System.Windows.Forms.Label
    Friend WithEvents TxtMed As System.Windows.Forms.Label
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents PanelPat As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LblP0 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelEx6 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CmdCallPat As System.Windows.Forms.Label
    Friend WithEvents LblP3 As System.Windows.Forms.Label
    Friend WithEvents LblP2 As System.Windows.Forms.Label
    Friend WithEvents LblP1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FlexAtt As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents BKWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents CmdPrv As System.Windows.Forms.Button
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtMed2 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents MenuATT As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuAttDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAttOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmdRef As PictureBox
End Class
