<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDentalAI
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing Then
                If BmpOriginal IsNot Nothing Then
                    BmpOriginal.Dispose()
                    BmpOriginal = Nothing
                End If
                If BmpAnnote IsNot Nothing Then
                    BmpAnnote.Dispose()
                    BmpAnnote = Nothing
                End If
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
        Me.HeaderPanel = New DevComponents.DotNetBar.PanelEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblPatient = New System.Windows.Forms.Label()
        Me.BtnAnalyser = New DevComponents.DotNetBar.PanelEx()
        Me.BtnToggleDetections = New System.Windows.Forms.Button()
        Me.BtnFermer = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PanelEx10 = New DevComponents.DotNetBar.PanelEx()
        Me.ImgRadio = New System.Windows.Forms.PictureBox()
        Me.PanelLegende = New System.Windows.Forms.Panel()
        Me.LblLegende = New System.Windows.Forms.Label()
        Me.PanelDiagHeader = New System.Windows.Forms.Panel()
        Me.LblDiagTitre = New System.Windows.Forms.Label()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.LblStatut = New System.Windows.Forms.TextBox()
        Me.PanelDiagFooter = New System.Windows.Forms.Panel()
        Me.BtnCopier = New System.Windows.Forms.Button()
        Me.BtnImprimer = New System.Windows.Forms.Button()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PanelEx10.SuspendLayout()
        CType(Me.ImgRadio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLegende.SuspendLayout()
        Me.PanelDiagHeader.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.PanelDiagFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'HeaderPanel
        '
        Me.HeaderPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.HeaderPanel.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.HeaderPanel.Controls.Add(Me.Label1)
        Me.HeaderPanel.Controls.Add(Me.LblPatient)
        Me.HeaderPanel.Controls.Add(Me.BtnAnalyser)
        Me.HeaderPanel.Controls.Add(Me.BtnToggleDetections)
        Me.HeaderPanel.Controls.Add(Me.BtnFermer)
        Me.HeaderPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(1280, 64)
        Me.HeaderPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.HeaderPanel.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.HeaderPanel.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.HeaderPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.HeaderPanel.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.HeaderPanel.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.HeaderPanel.Style.BorderWidth = 1
        Me.HeaderPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.HeaderPanel.Style.GradientAngle = 90
        Me.HeaderPanel.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(14, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(370, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DIAGNOSTIC IA - RADIO PANORAMIQUE"
        '
        'LblPatient
        '
        Me.LblPatient.AutoSize = True
        Me.LblPatient.BackColor = System.Drawing.Color.Transparent
        Me.LblPatient.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPatient.ForeColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.LblPatient.Location = New System.Drawing.Point(16, 36)
        Me.LblPatient.Name = "LblPatient"
        Me.LblPatient.Size = New System.Drawing.Size(260, 17)
        Me.LblPatient.TabIndex = 1
        Me.LblPatient.Text = "Radiographie Panoramique | Dossier Patient"
        '
        'BtnAnalyser
        '
        Me.BtnAnalyser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAnalyser.CanvasColor = System.Drawing.SystemColors.Control
        Me.BtnAnalyser.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.BtnAnalyser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAnalyser.DisabledBackColor = System.Drawing.Color.Empty
        Me.BtnAnalyser.Location = New System.Drawing.Point(690, 11)
        Me.BtnAnalyser.Name = "BtnAnalyser"
        Me.BtnAnalyser.Size = New System.Drawing.Size(265, 42)
        Me.BtnAnalyser.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.BtnAnalyser.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.BtnAnalyser.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.BtnAnalyser.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.BtnAnalyser.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.BtnAnalyser.Style.BorderWidth = 1
        Me.BtnAnalyser.Style.CornerDiameter = 8
        Me.BtnAnalyser.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.BtnAnalyser.Style.Font = New System.Drawing.Font("Segoe UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnalyser.Style.ForeColor.Color = System.Drawing.Color.White
        Me.BtnAnalyser.Style.GradientAngle = 90
        Me.BtnAnalyser.TabIndex = 2
        Me.BtnAnalyser.Text = "🔬 Lancer le diagnostic IA"
        '
        'BtnToggleDetections
        '
        Me.BtnToggleDetections.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnToggleDetections.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.BtnToggleDetections.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnToggleDetections.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.BtnToggleDetections.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnToggleDetections.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnToggleDetections.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.BtnToggleDetections.Location = New System.Drawing.Point(965, 11)
        Me.BtnToggleDetections.Name = "BtnToggleDetections"
        Me.BtnToggleDetections.Size = New System.Drawing.Size(185, 42)
        Me.BtnToggleDetections.TabIndex = 3
        Me.BtnToggleDetections.Text = "👁️ Masquer détections"
        Me.BtnToggleDetections.UseVisualStyleBackColor = False
        '
        'BtnFermer
        '
        Me.BtnFermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFermer.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.BtnFermer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFermer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.BtnFermer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFermer.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFermer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BtnFermer.Location = New System.Drawing.Point(1160, 11)
        Me.BtnFermer.Name = "BtnFermer"
        Me.BtnFermer.Size = New System.Drawing.Size(100, 42)
        Me.BtnFermer.TabIndex = 4
        Me.BtnFermer.Text = "✕ Fermer"
        Me.BtnFermer.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 64)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelEx10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelLegende)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelEx1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelDiagHeader)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelDiagFooter)
        Me.SplitContainer1.Size = New System.Drawing.Size(1280, 656)
        Me.SplitContainer1.SplitterDistance = 840
        Me.SplitContainer1.SplitterWidth = 6
        Me.SplitContainer1.TabIndex = 1
        '
        'PanelEx10
        '
        Me.PanelEx10.CanvasColor = System.Drawing.Color.Transparent
        Me.PanelEx10.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx10.Controls.Add(Me.ImgRadio)
        Me.PanelEx10.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx10.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx10.Name = "PanelEx10"
        Me.PanelEx10.Size = New System.Drawing.Size(840, 620)
        Me.PanelEx10.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx10.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(26, Byte), Integer))
        Me.PanelEx10.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(26, Byte), Integer))
        Me.PanelEx10.Style.Border = DevComponents.DotNetBar.eBorderType.None
        Me.PanelEx10.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelEx10.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx10.TabIndex = 0
        Me.PanelEx10.Text = " "
        '
        'ImgRadio
        '
        Me.ImgRadio.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(26, Byte), Integer))
        Me.ImgRadio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImgRadio.Location = New System.Drawing.Point(0, 0)
        Me.ImgRadio.Name = "ImgRadio"
        Me.ImgRadio.Size = New System.Drawing.Size(840, 620)
        Me.ImgRadio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgRadio.TabIndex = 1
        Me.ImgRadio.TabStop = False
        '
        'PanelLegende
        '
        Me.PanelLegende.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.PanelLegende.Controls.Add(Me.LblLegende)
        Me.PanelLegende.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelLegende.Location = New System.Drawing.Point(0, 620)
        Me.PanelLegende.Name = "PanelLegende"
        Me.PanelLegende.Size = New System.Drawing.Size(840, 36)
        Me.PanelLegende.TabIndex = 1
        '
        'LblLegende
        '
        Me.LblLegende.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblLegende.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLegende.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LblLegende.Location = New System.Drawing.Point(0, 0)
        Me.LblLegende.Name = "LblLegende"
        Me.LblLegende.Size = New System.Drawing.Size(840, 36)
        Me.LblLegende.TabIndex = 0
        Me.LblLegende.Text = "LÉGENDE IA :   🔴 Carie profonde    🟠 Carie    🟣 Lésion périapicale / Abcès " & _
            "   🔵 Dent incluse"
        Me.LblLegende.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelDiagHeader
        '
        Me.PanelDiagHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.PanelDiagHeader.Controls.Add(Me.LblDiagTitre)
        Me.PanelDiagHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDiagHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelDiagHeader.Name = "PanelDiagHeader"
        Me.PanelDiagHeader.Padding = New System.Windows.Forms.Padding(16, 0, 0, 0)
        Me.PanelDiagHeader.Size = New System.Drawing.Size(434, 44)
        Me.PanelDiagHeader.TabIndex = 0
        '
        'LblDiagTitre
        '
        Me.LblDiagTitre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDiagTitre.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiagTitre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.LblDiagTitre.Location = New System.Drawing.Point(16, 0)
        Me.LblDiagTitre.Name = "LblDiagTitre"
        Me.LblDiagTitre.Size = New System.Drawing.Size(418, 44)
        Me.LblDiagTitre.TabIndex = 0
        Me.LblDiagTitre.Text = "📋 COMPTE RENDU IA (Modifiable)"
        Me.LblDiagTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.Color.Transparent
        Me.PanelEx1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx1.Controls.Add(Me.LblStatut)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 44)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Padding = New System.Windows.Forms.Padding(4)
        Me.PanelEx1.Size = New System.Drawing.Size(434, 554)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.None
        Me.PanelEx1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.TabIndex = 1
        Me.PanelEx1.Text = " "
        '
        'LblStatut
        '
        Me.LblStatut.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblStatut.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LblStatut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblStatut.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LblStatut.Location = New System.Drawing.Point(4, 4)
        Me.LblStatut.Multiline = True
        Me.LblStatut.Name = "LblStatut"
        Me.LblStatut.ReadOnly = False
        Me.LblStatut.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LblStatut.Size = New System.Drawing.Size(426, 546)
        Me.LblStatut.TabIndex = 0
        '
        'PanelDiagFooter
        '
        Me.PanelDiagFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.PanelDiagFooter.Controls.Add(Me.BtnCopier)
        Me.PanelDiagFooter.Controls.Add(Me.BtnImprimer)
        Me.PanelDiagFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelDiagFooter.Location = New System.Drawing.Point(0, 598)
        Me.PanelDiagFooter.Name = "PanelDiagFooter"
        Me.PanelDiagFooter.Size = New System.Drawing.Size(434, 58)
        Me.PanelDiagFooter.TabIndex = 2
        '
        'BtnCopier
        '
        Me.BtnCopier.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.BtnCopier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCopier.Enabled = False
        Me.BtnCopier.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.BtnCopier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCopier.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.BtnCopier.Location = New System.Drawing.Point(12, 8)
        Me.BtnCopier.Name = "BtnCopier"
        Me.BtnCopier.Size = New System.Drawing.Size(195, 42)
        Me.BtnCopier.TabIndex = 0
        Me.BtnCopier.Text = "📋 Copier le compte-rendu"
        Me.BtnCopier.UseVisualStyleBackColor = False
        '
        'BtnImprimer
        '
        Me.BtnImprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.BtnImprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnImprimer.Enabled = False
        Me.BtnImprimer.FlatAppearance.BorderSize = 0
        Me.BtnImprimer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImprimer.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImprimer.ForeColor = System.Drawing.Color.White
        Me.BtnImprimer.Location = New System.Drawing.Point(217, 8)
        Me.BtnImprimer.Name = "BtnImprimer"
        Me.BtnImprimer.Size = New System.Drawing.Size(205, 42)
        Me.BtnImprimer.TabIndex = 1
        Me.BtnImprimer.Text = "🖨️ Imprimer / PDF"
        Me.BtnImprimer.UseVisualStyleBackColor = False
        '
        'FrmDentalAI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.HeaderPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MinimumSize = New System.Drawing.Size(1024, 700)
        Me.Name = "FrmDentalAI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Diagnostic IA - Radiographie Panoramique"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.PanelEx10.ResumeLayout(False)
        CType(Me.ImgRadio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLegende.ResumeLayout(False)
        Me.PanelDiagHeader.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.PanelDiagFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents HeaderPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblPatient As System.Windows.Forms.Label
    Friend WithEvents BtnAnalyser As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BtnToggleDetections As System.Windows.Forms.Button
    Friend WithEvents BtnFermer As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents PanelEx10 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ImgRadio As System.Windows.Forms.PictureBox
    Friend WithEvents PanelLegende As System.Windows.Forms.Panel
    Friend WithEvents LblLegende As System.Windows.Forms.Label
    Friend WithEvents PanelDiagHeader As System.Windows.Forms.Panel
    Friend WithEvents LblDiagTitre As System.Windows.Forms.Label
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LblStatut As System.Windows.Forms.TextBox
    Friend WithEvents PanelDiagFooter As System.Windows.Forms.Panel
    Friend WithEvents BtnCopier As System.Windows.Forms.Button
    Friend WithEvents BtnImprimer As System.Windows.Forms.Button
End Class
