<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmInfoPat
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
        Me.TxtNum = New System.Windows.Forms.TextBox()
        Me.TxtPat = New System.Windows.Forms.TextBox()
        Me.TxtDDN = New System.Windows.Forms.TextBox()
        Me.TxtSexe = New System.Windows.Forms.ComboBox()
        Me.TxtAdr = New System.Windows.Forms.TextBox()
        Me.TxtTel = New System.Windows.Forms.TextBox()
        Me.TxtDEng = New System.Windows.Forms.DateTimePicker()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Dim Y As Integer = 15
        For Each T In {"N°", "Nom et prénom", "Date de naissance (jj/mm/aaaa)", "Sexe", "Adresse", "Téléphone", "Date d'inscription"}
            Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = T, .Location = New System.Drawing.Point(15, Y + 3), .Size = New System.Drawing.Size(200, 23)})
            Y += 35
        Next
        '
        'TxtNum
        '
        Me.TxtNum.Location = New System.Drawing.Point(220, 15)
        Me.TxtNum.Name = "TxtNum"
        Me.TxtNum.ReadOnly = True
        Me.TxtNum.Size = New System.Drawing.Size(100, 23)
        '
        'TxtPat
        '
        Me.TxtPat.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPat.Location = New System.Drawing.Point(220, 50)
        Me.TxtPat.Name = "TxtPat"
        Me.TxtPat.Size = New System.Drawing.Size(300, 23)
        Me.TxtPat.TabIndex = 0
        '
        'TxtDDN
        '
        Me.TxtDDN.Location = New System.Drawing.Point(220, 85)
        Me.TxtDDN.Name = "TxtDDN"
        Me.TxtDDN.Size = New System.Drawing.Size(120, 23)
        Me.TxtDDN.TabIndex = 1
        '
        'TxtSexe
        '
        Me.TxtSexe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtSexe.Items.AddRange(New Object() {"M", "F"})
        Me.TxtSexe.Location = New System.Drawing.Point(220, 120)
        Me.TxtSexe.Name = "TxtSexe"
        Me.TxtSexe.Size = New System.Drawing.Size(60, 23)
        Me.TxtSexe.TabIndex = 2
        '
        'TxtAdr
        '
        Me.TxtAdr.Location = New System.Drawing.Point(220, 155)
        Me.TxtAdr.Name = "TxtAdr"
        Me.TxtAdr.Size = New System.Drawing.Size(300, 23)
        Me.TxtAdr.TabIndex = 3
        '
        'TxtTel
        '
        Me.TxtTel.Location = New System.Drawing.Point(220, 190)
        Me.TxtTel.Name = "TxtTel"
        Me.TxtTel.Size = New System.Drawing.Size(200, 23)
        Me.TxtTel.TabIndex = 4
        '
        'TxtDEng
        '
        Me.TxtDEng.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.TxtDEng.Location = New System.Drawing.Point(220, 225)
        Me.TxtDEng.Name = "TxtDEng"
        Me.TxtDEng.Size = New System.Drawing.Size(120, 23)
        Me.TxtDEng.TabIndex = 5
        '
        'CmdSave
        '
        Me.CmdSave.Location = New System.Drawing.Point(370, 265)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(150, 35)
        Me.CmdSave.TabIndex = 6
        Me.CmdSave.Text = "Enregistrer"
        '
        'FrmInfoPat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 315)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TxtNum, Me.TxtPat, Me.TxtDDN, Me.TxtSexe, Me.TxtAdr, Me.TxtTel, Me.TxtDEng, Me.CmdSave})
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmInfoPat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Identité du patient"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents TxtNum As System.Windows.Forms.TextBox
    Friend WithEvents TxtPat As System.Windows.Forms.TextBox
    Friend WithEvents TxtDDN As System.Windows.Forms.TextBox
    Friend WithEvents TxtSexe As System.Windows.Forms.ComboBox
    Friend WithEvents TxtAdr As System.Windows.Forms.TextBox
    Friend WithEvents TxtTel As System.Windows.Forms.TextBox
    Friend WithEvents TxtDEng As System.Windows.Forms.DateTimePicker
    Friend WithEvents CmdSave As System.Windows.Forms.Button
End Class
