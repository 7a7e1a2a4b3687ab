<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmListPat
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListPat))
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.ListPat = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.lblttl = New System.Windows.Forms.Label()
        Me.TxtRech = New System.Windows.Forms.TextBox()
        Me.TimeInfo = New System.Windows.Forms.Timer(Me.components)
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BKWorker = New System.ComponentModel.BackgroundWorker()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PanelEx2.SuspendLayout()
        CType(Me.ListPat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx2.Controls.Add(Me.ListPat)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Location = New System.Drawing.Point(20, 73)
        Me.PanelEx2.Margin = New System.Windows.Forms.Padding(20, 0, 20, 20)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.PanelEx2.Size = New System.Drawing.Size(1039, 553)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.Border = CType(3, DevComponents.DotNetBar.eBorderType)
        Me.PanelEx2.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.CornerType = CType(2, DevComponents.DotNetBar.eCornerType)
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 70
        '
        'ListPat
        '
        Me.ListPat.AllowBigSelection = False
        Me.ListPat.AllowSelection = False
        Me.ListPat.AutoSizeMode = C1.Win.C1FlexGrid.Classic.AutoSizeSettings.flexAutoSizeRowHeight
        Me.ListPat.BackColor = System.Drawing.Color.White
        Me.ListPat.BackColorAlternate = System.Drawing.Color.White
        Me.ListPat.BackColorBkg = System.Drawing.Color.White
        Me.ListPat.BackColorFixed = System.Drawing.Color.White
        Me.ListPat.BackColorSel = System.Drawing.Color.White
        Me.ListPat.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.ListPat.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.ListPat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListPat.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.ListPat.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExNone
        Me.ListPat.FixedCols = 0
        Me.ListPat.FixedRows = 0
        Me.ListPat.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListPat.ForeColor = System.Drawing.Color.Black
        Me.ListPat.ForeColorFixed = System.Drawing.Color.Black
        Me.ListPat.ForeColorSel = System.Drawing.Color.Black
        Me.ListPat.GridColor = System.Drawing.Color.White
        Me.ListPat.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.ListPat.Location = New System.Drawing.Point(5, 5)
        Me.ListPat.Name = "ListPat"
        Me.ListPat.NodeClosedPicture = Nothing
        Me.ListPat.NodeOpenPicture = Nothing
        Me.ListPat.OutlineCol = -1
        Me.ListPat.RowHeightMin = 120
        Me.ListPat.Rows = 0
        Me.ListPat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ListPat.SheetBorder = System.Drawing.Color.White
        Me.ListPat.Size = New System.Drawing.Size(1029, 543)
        Me.ListPat.StyleInfo = resources.GetString("ListPat.StyleInfo")
        Me.ListPat.TabIndex = 27
        Me.ListPat.TreeColor = System.Drawing.Color.DarkGray
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.PanelEx1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx1.Controls.Add(Me.lblttl)
        Me.PanelEx1.Controls.Add(Me.TxtRech)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(20, 10)
        Me.PanelEx1.Margin = New System.Windows.Forms.Padding(20, 10, 20, 10)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Padding = New System.Windows.Forms.Padding(10, 15, 10, 10)
        Me.PanelEx1.Size = New System.Drawing.Size(1039, 53)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.Border = CType(1, DevComponents.DotNetBar.eBorderType)
        Me.PanelEx1.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BorderWidth = 0
        Me.PanelEx1.Style.CornerType = CType(2, DevComponents.DotNetBar.eCornerType)
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx1.Style.GradientAngle = 20
        Me.PanelEx1.TabIndex = 69
        '
        'lblttl
        '
        Me.lblttl.BackColor = System.Drawing.Color.White
        Me.lblttl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblttl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblttl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.lblttl.Location = New System.Drawing.Point(793, 15)
        Me.lblttl.Name = "lblttl"
        Me.lblttl.Size = New System.Drawing.Size(233, 22)
        Me.lblttl.TabIndex = 70
        Me.lblttl.Text = "0"
        Me.lblttl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRech
        '
        Me.TxtRech.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRech.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtRech.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRech.Location = New System.Drawing.Point(10, 15)
        Me.TxtRech.Name = "TxtRech"
        Me.TxtRech.Size = New System.Drawing.Size(1019, 22)
        Me.TxtRech.TabIndex = 71
        Me.TxtRech.Text = "Tappez votre recherche ici"
        '
        'TimeInfo
        '
        Me.TimeInfo.Interval = 2000
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "MAN.png")
        Me.ImgList.Images.SetKeyName(1, "woman.png")
        '
        'BKWorker
        '
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelEx1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelEx2)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1072, 586)
        Me.FlowLayoutPanel1.TabIndex = 28
        '
        'FrmListPat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1072, 606)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmListPat"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 0, 20)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recherche patient"
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.ListPat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblttl As Label
    Friend WithEvents TimeInfo As Timer
    Friend WithEvents ListPat As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents ImgList As ImageList
    Friend WithEvents BKWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents TxtRech As TextBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
End Class
