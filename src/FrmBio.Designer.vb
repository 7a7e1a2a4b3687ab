<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBio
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
        Me.TextBoxNom = New System.Windows.Forms.TextBox()
        Me.TextBoxDateNaissance = New System.Windows.Forms.TextBox()
        Me.TextBoxNomFr = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBoxNom
        '
        Me.TextBoxNom.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNom.Location = New System.Drawing.Point(218, 467)
        Me.TextBoxNom.Name = "TextBoxNom"
        Me.TextBoxNom.Size = New System.Drawing.Size(534, 39)
        Me.TextBoxNom.TabIndex = 1
        '
        'TextBoxDateNaissance
        '
        Me.TextBoxDateNaissance.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDateNaissance.Location = New System.Drawing.Point(219, 549)
        Me.TextBoxDateNaissance.Name = "TextBoxDateNaissance"
        Me.TextBoxDateNaissance.Size = New System.Drawing.Size(534, 39)
        Me.TextBoxDateNaissance.TabIndex = 2
        '
        'TextBoxNomFr
        '
        Me.TextBoxNomFr.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNomFr.Location = New System.Drawing.Point(219, 508)
        Me.TextBoxNomFr.Name = "TextBoxNomFr"
        Me.TextBoxNomFr.Size = New System.Drawing.Size(534, 39)
        Me.TextBoxNomFr.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(218, 596)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(533, 37)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FrmBio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1190, 746)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBoxNomFr)
        Me.Controls.Add(Me.TextBoxDateNaissance)
        Me.Controls.Add(Me.TextBoxNom)
        Me.Name = "FrmBio"
        Me.Text = "FrmBio"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBoxNom As TextBox
    Friend WithEvents TextBoxDateNaissance As TextBox
    Friend WithEvents TextBoxNomFr As TextBox
    Friend WithEvents Button1 As Button
End Class
