<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmInfoRDVPat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInfoRDVPat))
        Me.FlexRDV = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.CmdClose = New System.Windows.Forms.Button()
        CType(Me.FlexRDV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlexRDV
        '
        Me.FlexRDV.AllowBigSelection = False
        Me.FlexRDV.AllowSelection = False
        Me.FlexRDV.BackColor = System.Drawing.Color.White
        Me.FlexRDV.BackColorAlternate = System.Drawing.Color.White
        Me.FlexRDV.BackColorBkg = System.Drawing.Color.White
        Me.FlexRDV.BackColorFixed = System.Drawing.Color.White
        Me.FlexRDV.BackColorSel = System.Drawing.Color.White
        Me.FlexRDV.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexRDV.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexRDV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexRDV.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexRDV.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExNone
        Me.FlexRDV.FixedCols = 0
        Me.FlexRDV.FixedRows = 0
        Me.FlexRDV.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexRDV.ForeColorSel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FlexRDV.GridColor = System.Drawing.Color.Black
        Me.FlexRDV.GridColorFixed = System.Drawing.Color.Black
        Me.FlexRDV.GridLines = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridNone
        Me.FlexRDV.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridNone
        Me.FlexRDV.Location = New System.Drawing.Point(0, 0)
        Me.FlexRDV.Name = "FlexRDV"
        Me.FlexRDV.NodeClosedPicture = Nothing
        Me.FlexRDV.NodeOpenPicture = Nothing
        Me.FlexRDV.OutlineCol = -1
        Me.FlexRDV.Rows = 5
        Me.FlexRDV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexRDV.SheetBorder = System.Drawing.Color.White
        Me.FlexRDV.Size = New System.Drawing.Size(800, 390)
        Me.FlexRDV.StyleInfo = resources.GetString("FlexRDV.StyleInfo")
        Me.FlexRDV.TabIndex = 27
        Me.FlexRDV.Tree.LineColor = System.Drawing.Color.White
        Me.FlexRDV.TreeColor = System.Drawing.Color.White
        '
        'CmdClose
        '
        Me.CmdClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdClose.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.CmdClose.FlatAppearance.BorderSize = 0
        Me.CmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdClose.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ForeColor = System.Drawing.Color.White
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(674, 397)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(114, 41)
        Me.CmdClose.TabIndex = 385
        Me.CmdClose.Text = "Fermer"
        Me.CmdClose.UseVisualStyleBackColor = False
        '
        'FrmInfoRDVPat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.FlexRDV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmInfoRDVPat"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 0, 60)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Historique des RDV du patient"
        CType(Me.FlexRDV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FlexRDV As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents CmdClose As Button
End Class
