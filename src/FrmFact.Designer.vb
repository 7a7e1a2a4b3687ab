<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmFact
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFact))
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CstCmdSave = New System.Windows.Forms.Button()
        Me.CstCMDNew = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtInfoPat = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.CmdOpenPat = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FlexHistoGLB = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlexFact = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Panel5.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.CmdOpenPat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlexHistoGLB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.FlexFact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.CstCmdSave)
        Me.Panel5.Controls.Add(Me.CstCMDNew)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1316, 46)
        Me.Panel5.TabIndex = 242
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(363, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(121, 46)
        Me.Button2.TabIndex = 385
        Me.Button2.Text = "Envoyer"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(242, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(121, 46)
        Me.Button1.TabIndex = 384
        Me.Button1.Text = "Imprimer"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CstCmdSave
        '
        Me.CstCmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CstCmdSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CstCmdSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.CstCmdSave.FlatAppearance.BorderSize = 0
        Me.CstCmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CstCmdSave.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CstCmdSave.ForeColor = System.Drawing.Color.Lime
        Me.CstCmdSave.Location = New System.Drawing.Point(121, 0)
        Me.CstCmdSave.Name = "CstCmdSave"
        Me.CstCmdSave.Size = New System.Drawing.Size(121, 46)
        Me.CstCmdSave.TabIndex = 383
        Me.CstCmdSave.Text = "Enregistrer"
        Me.CstCmdSave.UseVisualStyleBackColor = False
        '
        'CstCMDNew
        '
        Me.CstCMDNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CstCMDNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CstCMDNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.CstCMDNew.FlatAppearance.BorderSize = 0
        Me.CstCMDNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CstCMDNew.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CstCMDNew.ForeColor = System.Drawing.Color.White
        Me.CstCMDNew.Location = New System.Drawing.Point(0, 0)
        Me.CstCMDNew.Name = "CstCMDNew"
        Me.CstCMDNew.Size = New System.Drawing.Size(121, 46)
        Me.CstCMDNew.TabIndex = 382
        Me.CstCMDNew.Text = "Nouveau"
        Me.CstCMDNew.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Patient"
        '
        'TxtInfoPat
        '
        Me.TxtInfoPat.BackColor = System.Drawing.Color.White
        Me.TxtInfoPat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInfoPat.Location = New System.Drawing.Point(3, 45)
        Me.TxtInfoPat.Name = "TxtInfoPat"
        Me.TxtInfoPat.Size = New System.Drawing.Size(392, 96)
        Me.TxtInfoPat.TabIndex = 1
        Me.TxtInfoPat.Text = "Patient"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 46)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdOpenPat)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TxtInfoPat)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.FlexHistoGLB)
        Me.SplitContainer1.Size = New System.Drawing.Size(1316, 184)
        Me.SplitContainer1.SplitterDistance = 438
        Me.SplitContainer1.TabIndex = 244
        '
        'CmdOpenPat
        '
        Me.CmdOpenPat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdOpenPat.Image = CType(resources.GetObject("CmdOpenPat.Image"), System.Drawing.Image)
        Me.CmdOpenPat.Location = New System.Drawing.Point(59, 16)
        Me.CmdOpenPat.Name = "CmdOpenPat"
        Me.CmdOpenPat.Size = New System.Drawing.Size(21, 17)
        Me.CmdOpenPat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdOpenPat.TabIndex = 197
        Me.CmdOpenPat.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(294, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 24)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Historique"
        '
        'FlexHistoGLB
        '
        Me.FlexHistoGLB.AllowBigSelection = False
        Me.FlexHistoGLB.AllowSelection = False
        Me.FlexHistoGLB.BackColor = System.Drawing.Color.White
        Me.FlexHistoGLB.BackColorAlternate = System.Drawing.Color.White
        Me.FlexHistoGLB.BackColorBkg = System.Drawing.Color.White
        Me.FlexHistoGLB.BackColorFixed = System.Drawing.Color.White
        Me.FlexHistoGLB.BackColorSel = System.Drawing.Color.White
        Me.FlexHistoGLB.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Solid
        Me.FlexHistoGLB.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexHistoGLB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexHistoGLB.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexHistoGLB.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExNone
        Me.FlexHistoGLB.FixedCols = 0
        Me.FlexHistoGLB.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexHistoGLB.ForeColorSel = System.Drawing.Color.White
        Me.FlexHistoGLB.GridColor = System.Drawing.Color.White
        Me.FlexHistoGLB.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexHistoGLB.Location = New System.Drawing.Point(0, 0)
        Me.FlexHistoGLB.Name = "FlexHistoGLB"
        Me.FlexHistoGLB.NodeClosedPicture = Nothing
        Me.FlexHistoGLB.NodeOpenPicture = Nothing
        Me.FlexHistoGLB.OutlineCol = -1
        Me.FlexHistoGLB.Rows = 1
        Me.FlexHistoGLB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexHistoGLB.Size = New System.Drawing.Size(874, 184)
        Me.FlexHistoGLB.StyleInfo = resources.GetString("FlexHistoGLB.StyleInfo")
        Me.FlexHistoGLB.TabIndex = 27
        Me.FlexHistoGLB.TreeColor = System.Drawing.Color.DarkGray
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FlexFact)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 230)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1316, 421)
        Me.Panel1.TabIndex = 245
        '
        'FlexFact
        '
        Me.FlexFact.AllowBigSelection = False
        Me.FlexFact.AllowSelection = False
        Me.FlexFact.BackColor = System.Drawing.Color.White
        Me.FlexFact.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexFact.BackColorBkg = System.Drawing.Color.White
        Me.FlexFact.BackColorFixed = System.Drawing.Color.White
        Me.FlexFact.BackColorSel = System.Drawing.Color.White
        Me.FlexFact.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Solid
        Me.FlexFact.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexFact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexFact.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexFact.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExNone
        Me.FlexFact.FixedCols = 0
        Me.FlexFact.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexFact.ForeColorSel = System.Drawing.Color.Black
        Me.FlexFact.GridColor = System.Drawing.Color.White
        Me.FlexFact.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexFact.Location = New System.Drawing.Point(0, 0)
        Me.FlexFact.Name = "FlexFact"
        Me.FlexFact.NodeClosedPicture = Nothing
        Me.FlexFact.NodeOpenPicture = Nothing
        Me.FlexFact.OutlineCol = -1
        Me.FlexFact.Rows = 1
        Me.FlexFact.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexFact.Size = New System.Drawing.Size(1316, 421)
        Me.FlexFact.StyleInfo = resources.GetString("FlexFact.StyleInfo")
        Me.FlexFact.TabIndex = 28
        Me.FlexFact.TreeColor = System.Drawing.Color.DarkGray
        '
        'FrmFact
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1316, 651)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel5)
        Me.Name = "FrmFact"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Facturation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel5.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.CmdOpenPat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlexHistoGLB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.FlexFact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents CstCmdSave As Button
    Friend WithEvents CstCMDNew As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtInfoPat As Label
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Label3 As Label
    Friend WithEvents FlexHistoGLB As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Panel1 As Panel
    Friend WithEvents FlexFact As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents CmdOpenPat As PictureBox
End Class
