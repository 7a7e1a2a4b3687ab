<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMiniCFG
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CboA4 = New System.Windows.Forms.ComboBox()
        Me.CboA5 = New System.Windows.Forms.ComboBox()
        Me.CboTK = New System.Windows.Forms.ComboBox()
        Me.CboTKType = New System.Windows.Forms.ComboBox()
        Me.TxtTKMrgLeft = New System.Windows.Forms.NumericUpDown()
        Me.TxtTKMrgTop = New System.Windows.Forms.NumericUpDown()
        Me.TxtA5MrgLeft = New System.Windows.Forms.NumericUpDown()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Dim Y As Integer = 15
        For Each T In {"Imprimante A4", "Imprimante A5", "Marge gauche A5", "Imprimante ticket", "Format du bon", "Marge gauche ticket", "Marge haut ticket"}
            Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = T, .Location = New System.Drawing.Point(15, Y + 3), .Size = New System.Drawing.Size(150, 23)})
            Y += 35
        Next
        Y = 15
        For Each C As System.Windows.Forms.Control In {Me.CboA4, Me.CboA5, Me.TxtA5MrgLeft, Me.CboTK, Me.CboTKType, Me.TxtTKMrgLeft, Me.TxtTKMrgTop}
            C.Location = New System.Drawing.Point(170, Y)
            C.Size = New System.Drawing.Size(260, 23)
            Y += 35
        Next
        For Each Cbo In {Me.CboA4, Me.CboA5, Me.CboTK, Me.CboTKType}
            Cbo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Next
        Me.CboA4.Name = "CboA4"
        Me.CboA5.Name = "CboA5"
        Me.CboTK.Name = "CboTK"
        Me.CboTKType.Name = "CboTKType"
        Me.CboTKType.Items.AddRange(New Object() {"A6", "Ticket"})
        Me.TxtTKMrgLeft.Name = "TxtTKMrgLeft"
        Me.TxtTKMrgTop.Name = "TxtTKMrgTop"
        Me.TxtA5MrgLeft.Name = "TxtA5MrgLeft"
        Me.TxtTKMrgLeft.Maximum = 500
        Me.TxtTKMrgTop.Maximum = 500
        Me.TxtA5MrgLeft.Maximum = 500
        '
        'CmdSave
        '
        Me.CmdSave.Location = New System.Drawing.Point(280, 265)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(150, 35)
        Me.CmdSave.Text = "Enregistrer"
        '
        'FrmMiniCFG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 315)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CboA4, Me.CboA5, Me.TxtA5MrgLeft, Me.CboTK, Me.CboTKType, Me.TxtTKMrgLeft, Me.TxtTKMrgTop, Me.CmdSave})
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmMiniCFG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration des imprimantes"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents CboA4 As System.Windows.Forms.ComboBox
    Friend WithEvents CboA5 As System.Windows.Forms.ComboBox
    Friend WithEvents CboTK As System.Windows.Forms.ComboBox
    Friend WithEvents CboTKType As System.Windows.Forms.ComboBox
    Friend WithEvents TxtTKMrgLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents TxtTKMrgTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents TxtA5MrgLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents CmdSave As System.Windows.Forms.Button
End Class
