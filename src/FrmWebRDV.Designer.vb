<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWebRDV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWebRDV))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.CmdRefrech = New System.Windows.Forms.PictureBox()
        Me.LblInfos0 = New System.Windows.Forms.Label()
        Me.LblInfo0 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.FlexRDV = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuValider = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuValiderNewPat = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuValiderRDV = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx1.SuspendLayout()
        CType(Me.CmdRefrech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        CType(Me.FlexRDV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuValider.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.CmdRefrech)
        Me.PanelEx1.Controls.Add(Me.LblInfos0)
        Me.PanelEx1.Controls.Add(Me.LblInfo0)
        Me.PanelEx1.Controls.Add(Me.PictureBox1)
        Me.PanelEx1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(30, 20)
        Me.PanelEx1.Margin = New System.Windows.Forms.Padding(20, 0, 0, 20)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1090, 99)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.DashedLine
        Me.PanelEx1.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.PanelEx1.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.PanelEx1.Style.BorderWidth = 10
        Me.PanelEx1.Style.CornerDiameter = 40
        Me.PanelEx1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.TabIndex = 344
        Me.PanelEx1.Text = " "
        '
        'CmdRefrech
        '
        Me.CmdRefrech.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdRefrech.Image = CType(resources.GetObject("CmdRefrech.Image"), System.Drawing.Image)
        Me.CmdRefrech.Location = New System.Drawing.Point(1050, 34)
        Me.CmdRefrech.Name = "CmdRefrech"
        Me.CmdRefrech.Size = New System.Drawing.Size(28, 26)
        Me.CmdRefrech.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdRefrech.TabIndex = 320
        Me.CmdRefrech.TabStop = False
        '
        'LblInfos0
        '
        Me.LblInfos0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblInfos0.BackColor = System.Drawing.Color.Transparent
        Me.LblInfos0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblInfos0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfos0.ForeColor = System.Drawing.Color.Black
        Me.LblInfos0.Location = New System.Drawing.Point(608, 39)
        Me.LblInfos0.Name = "LblInfos0"
        Me.LblInfos0.Size = New System.Drawing.Size(436, 21)
        Me.LblInfos0.TabIndex = 319
        Me.LblInfos0.Text = "0 Demande de rendez-vous en ligne"
        Me.LblInfos0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblInfo0
        '
        Me.LblInfo0.AutoSize = True
        Me.LblInfo0.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblInfo0.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo0.ForeColor = System.Drawing.Color.Black
        Me.LblInfo0.Location = New System.Drawing.Point(62, 26)
        Me.LblInfo0.Name = "LblInfo0"
        Me.LblInfo0.Size = New System.Drawing.Size(427, 37)
        Me.LblInfo0.TabIndex = 318
        Me.LblInfo0.Text = "Demandes de Rendez-vous Web"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 22)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(46, 45)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 314
        Me.PictureBox1.TabStop = False
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(30, 119)
        Me.PanelEx2.Margin = New System.Windows.Forms.Padding(20, 0, 0, 20)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1090, 22)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.DashedLine
        Me.PanelEx2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx2.Style.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.PanelEx2.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.PanelEx2.Style.BorderWidth = 10
        Me.PanelEx2.Style.CornerDiameter = 40
        Me.PanelEx2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.TabIndex = 348
        Me.PanelEx2.Text = " "
        '
        'PanelEx3
        '
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.FlexRDV)
        Me.PanelEx3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(30, 141)
        Me.PanelEx3.Margin = New System.Windows.Forms.Padding(20, 0, 0, 20)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(1090, 481)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.DashedLine
        Me.PanelEx3.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.PanelEx3.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.PanelEx3.Style.BorderWidth = 10
        Me.PanelEx3.Style.CornerDiameter = 40
        Me.PanelEx3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.TabIndex = 352
        Me.PanelEx3.Text = " "
        '
        'FlexRDV
        '
        Me.FlexRDV.AllowBigSelection = False
        Me.FlexRDV.AllowSelection = False
        Me.FlexRDV.BackColor = System.Drawing.Color.White
        Me.FlexRDV.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexRDV.BackColorBkg = System.Drawing.Color.White
        Me.FlexRDV.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.FlexRDV.BackColorSel = System.Drawing.Color.Silver
        Me.FlexRDV.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexRDV.Cols = 3
        Me.FlexRDV.ColumnInfo = "3,0,0,0,0,-1,Columns:"
        Me.FlexRDV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexRDV.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexRDV.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexRDV.FixedCols = 0
        Me.FlexRDV.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexRDV.ForeColorFixed = System.Drawing.Color.White
        Me.FlexRDV.GridColor = System.Drawing.Color.White
        Me.FlexRDV.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.FlexRDV.Location = New System.Drawing.Point(0, 0)
        Me.FlexRDV.Name = "FlexRDV"
        Me.FlexRDV.NodeClosedPicture = Nothing
        Me.FlexRDV.NodeOpenPicture = Nothing
        Me.FlexRDV.OutlineCol = -1
        Me.FlexRDV.RowHeightMin = 30
        Me.FlexRDV.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FlexRDV.Size = New System.Drawing.Size(1090, 481)
        Me.FlexRDV.StyleInfo = resources.GetString("FlexRDV.StyleInfo")
        Me.FlexRDV.TabIndex = 201
        Me.FlexRDV.TreeColor = System.Drawing.Color.DarkGray
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "Valider.png")
        Me.ImgList.Images.SetKeyName(1, "Refuser.png")
        '
        'MenuValider
        '
        Me.MenuValider.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuValiderNewPat, Me.MenuValiderRDV})
        Me.MenuValider.Name = "MenuValider"
        Me.MenuValider.Size = New System.Drawing.Size(192, 48)
        '
        'MenuValiderNewPat
        '
        Me.MenuValiderNewPat.Name = "MenuValiderNewPat"
        Me.MenuValiderNewPat.Size = New System.Drawing.Size(191, 22)
        Me.MenuValiderNewPat.Text = "Créer nouveau dossier"
        '
        'MenuValiderRDV
        '
        Me.MenuValiderRDV.Name = "MenuValiderRDV"
        Me.MenuValiderRDV.Size = New System.Drawing.Size(191, 22)
        Me.MenuValiderRDV.Text = "Valider le RDV pour "
        '
        'FrmWebRDV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1150, 652)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Name = "FrmWebRDV"
        Me.Padding = New System.Windows.Forms.Padding(30, 20, 30, 30)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Demande de rendez-vous"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.CmdRefrech, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.FlexRDV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuValider.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LblInfo0 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents FlexRDV As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents CmdRefrech As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfos0 As System.Windows.Forms.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents MenuValider As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuValiderNewPat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuValiderRDV As System.Windows.Forms.ToolStripMenuItem
End Class
