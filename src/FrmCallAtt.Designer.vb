<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCallAtt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCallAtt))
        Me.TxtPat = New System.Windows.Forms.Label()
        Me.lblmed = New System.Windows.Forms.Label()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.TxtDoc = New System.Windows.Forms.Label()
        Me.TxtMot = New System.Windows.Forms.Label()
        Me.CmdSendPat = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnl1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtPat
        '
        Me.TxtPat.BackColor = System.Drawing.Color.Transparent
        Me.TxtPat.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPat.ForeColor = System.Drawing.Color.White
        Me.TxtPat.Location = New System.Drawing.Point(117, 71)
        Me.TxtPat.Name = "TxtPat"
        Me.TxtPat.Size = New System.Drawing.Size(483, 72)
        Me.TxtPat.TabIndex = 0
        Me.TxtPat.Text = "Patient"
        Me.TxtPat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblmed
        '
        Me.lblmed.BackColor = System.Drawing.Color.Transparent
        Me.lblmed.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmed.Location = New System.Drawing.Point(13, 54)
        Me.lblmed.Name = "lblmed"
        Me.lblmed.Size = New System.Drawing.Size(249, 49)
        Me.lblmed.TabIndex = 1
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.Transparent
        Me.pnl1.BackgroundImage = CType(resources.GetObject("pnl1.BackgroundImage"), System.Drawing.Image)
        Me.pnl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl1.Controls.Add(Me.TxtDoc)
        Me.pnl1.Controls.Add(Me.TxtMot)
        Me.pnl1.Controls.Add(Me.CmdSendPat)
        Me.pnl1.Controls.Add(Me.TxtPat)
        Me.pnl1.Controls.Add(Me.lblmed)
        Me.pnl1.Location = New System.Drawing.Point(247, 159)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(749, 437)
        Me.pnl1.TabIndex = 2
        '
        'TxtDoc
        '
        Me.TxtDoc.BackColor = System.Drawing.Color.Transparent
        Me.TxtDoc.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDoc.ForeColor = System.Drawing.Color.Goldenrod
        Me.TxtDoc.Location = New System.Drawing.Point(117, 216)
        Me.TxtDoc.Name = "TxtDoc"
        Me.TxtDoc.Size = New System.Drawing.Size(483, 57)
        Me.TxtDoc.TabIndex = 19
        Me.TxtDoc.Text = "Patient"
        Me.TxtDoc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtMot
        '
        Me.TxtMot.BackColor = System.Drawing.Color.Transparent
        Me.TxtMot.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMot.ForeColor = System.Drawing.Color.White
        Me.TxtMot.Location = New System.Drawing.Point(117, 120)
        Me.TxtMot.Name = "TxtMot"
        Me.TxtMot.Size = New System.Drawing.Size(483, 96)
        Me.TxtMot.TabIndex = 15
        Me.TxtMot.Text = "Patient"
        Me.TxtMot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdSendPat
        '
        Me.CmdSendPat.CanvasColor = System.Drawing.Color.Transparent
        Me.CmdSendPat.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.CmdSendPat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSendPat.DisabledBackColor = System.Drawing.Color.Empty
        Me.CmdSendPat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSendPat.Location = New System.Drawing.Point(212, 309)
        Me.CmdSendPat.Name = "CmdSendPat"
        Me.CmdSendPat.Size = New System.Drawing.Size(303, 40)
        Me.CmdSendPat.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.CmdSendPat.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.CmdSendPat.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdSendPat.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.CmdSendPat.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdSendPat.Style.BorderWidth = 2
        Me.CmdSendPat.Style.CornerDiameter = 10
        Me.CmdSendPat.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.CmdSendPat.Style.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSendPat.Style.ForeColor.Color = System.Drawing.Color.White
        Me.CmdSendPat.Style.GradientAngle = 90
        Me.CmdSendPat.TabIndex = 11
        Me.CmdSendPat.Text = "Envoyer"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx1.Controls.Add(Me.Label2)
        Me.PanelEx1.Controls.Add(Me.pnl1)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1188, 703)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = CType(53, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx1.Style.GradientAngle = 45
        Me.PanelEx1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1188, 162)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Patient à faire passer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmCallAtt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1188, 703)
        Me.Controls.Add(Me.PanelEx1)
        Me.Name = "FrmCallAtt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Appel patient"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnl1.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TxtPat As Label
    Friend WithEvents lblmed As Label
    Friend WithEvents pnl1 As Panel
    Friend WithEvents CmdSendPat As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtDoc As Label
    Friend WithEvents TxtMot As Label
    Friend WithEvents Label2 As Label
End Class
