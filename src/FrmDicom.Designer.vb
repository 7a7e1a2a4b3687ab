<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDicom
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
        Me.LblPat = New System.Windows.Forms.Label()
        Me.LblInfos = New System.Windows.Forms.Label()
        Me.DicomPic = New System.Windows.Forms.PictureBox()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.CmdDocImp = New System.Windows.Forms.Button()
        Me.CmdDocWord = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.DicomPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel25.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblPat
        '
        Me.LblPat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblPat.AutoSize = True
        Me.LblPat.ForeColor = System.Drawing.Color.White
        Me.LblPat.Location = New System.Drawing.Point(14, 546)
        Me.LblPat.Name = "LblPat"
        Me.LblPat.Size = New System.Drawing.Size(10, 13)
        Me.LblPat.TabIndex = 1
        Me.LblPat.Text = "-"
        '
        'LblInfos
        '
        Me.LblInfos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblInfos.AutoSize = True
        Me.LblInfos.ForeColor = System.Drawing.Color.White
        Me.LblInfos.Location = New System.Drawing.Point(14, 579)
        Me.LblInfos.Name = "LblInfos"
        Me.LblInfos.Size = New System.Drawing.Size(10, 13)
        Me.LblInfos.TabIndex = 2
        Me.LblInfos.Text = "-"
        '
        'DicomPic
        '
        Me.DicomPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DicomPic.Location = New System.Drawing.Point(40, 0)
        Me.DicomPic.Name = "DicomPic"
        Me.DicomPic.Size = New System.Drawing.Size(942, 466)
        Me.DicomPic.TabIndex = 3
        Me.DicomPic.TabStop = False
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel25.Controls.Add(Me.CmdDocImp)
        Me.Panel25.Controls.Add(Me.Label1)
        Me.Panel25.Controls.Add(Me.CmdDocWord)
        Me.Panel25.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel25.Location = New System.Drawing.Point(0, 0)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(1022, 48)
        Me.Panel25.TabIndex = 243
        '
        'CmdDocImp
        '
        Me.CmdDocImp.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdDocImp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDocImp.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdDocImp.FlatAppearance.BorderSize = 0
        Me.CmdDocImp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDocImp.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDocImp.ForeColor = System.Drawing.Color.White
        Me.CmdDocImp.Location = New System.Drawing.Point(780, 0)
        Me.CmdDocImp.Name = "CmdDocImp"
        Me.CmdDocImp.Size = New System.Drawing.Size(121, 48)
        Me.CmdDocImp.TabIndex = 383
        Me.CmdDocImp.Text = "Exporter"
        Me.CmdDocImp.UseVisualStyleBackColor = False
        '
        'CmdDocWord
        '
        Me.CmdDocWord.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdDocWord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDocWord.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdDocWord.FlatAppearance.BorderSize = 0
        Me.CmdDocWord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDocWord.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDocWord.ForeColor = System.Drawing.Color.White
        Me.CmdDocWord.Location = New System.Drawing.Point(901, 0)
        Me.CmdDocWord.Name = "CmdDocWord"
        Me.CmdDocWord.Size = New System.Drawing.Size(121, 48)
        Me.CmdDocWord.TabIndex = 382
        Me.CmdDocWord.Text = "Imprimer"
        Me.CmdDocWord.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(244, 46)
        Me.Label1.TabIndex = 244
        Me.Label1.Text = "DICOM Viewer"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DicomPic)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(40, 0, 40, 0)
        Me.Panel1.Size = New System.Drawing.Size(1022, 466)
        Me.Panel1.TabIndex = 245
        '
        'FrmDicom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1022, 614)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel25)
        Me.Controls.Add(Me.LblInfos)
        Me.Controls.Add(Me.LblPat)
        Me.Name = "FrmDicom"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 0, 100)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DICOM Viewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DicomPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel25.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblPat As Label
    Friend WithEvents LblInfos As Label
    Friend WithEvents DicomPic As PictureBox
    Friend WithEvents Panel25 As Panel
    Friend WithEvents CmdDocImp As Button
    Friend WithEvents CmdDocWord As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
End Class
