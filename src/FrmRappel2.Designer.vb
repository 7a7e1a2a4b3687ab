<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmRappel2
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
        Me.PanelEx25 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtRap0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.PanelEx12 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtRap1 = New System.Windows.Forms.ComboBox()
        Me.TxtRap2 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.TxtRap3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelEx25.SuspendLayout()
        Me.PanelEx12.SuspendLayout()
        CType(Me.TxtRap2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx25
        '
        Me.PanelEx25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelEx25.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx25.Controls.Add(Me.TxtRap0)
        Me.PanelEx25.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx25.Location = New System.Drawing.Point(21, 55)
        Me.PanelEx25.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelEx25.Name = "PanelEx25"
        Me.PanelEx25.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx25.Size = New System.Drawing.Size(361, 114)
        Me.PanelEx25.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx25.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx25.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx25.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx25.Style.BorderColor.Color = System.Drawing.Color.White
        Me.PanelEx25.Style.CornerDiameter = 0
        Me.PanelEx25.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx25.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx25.Style.GradientAngle = 120
        Me.PanelEx25.Style.LineAlignment = System.Drawing.StringAlignment.Near
        Me.PanelEx25.StyleMouseDown.BackColor1.Color = System.Drawing.Color.Azure
        Me.PanelEx25.StyleMouseDown.BackColor2.Color = System.Drawing.Color.Azure
        Me.PanelEx25.TabIndex = 250
        '
        'TxtRap0
        '
        Me.TxtRap0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtRap0.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRap0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtRap0.Location = New System.Drawing.Point(5, 5)
        Me.TxtRap0.Name = "TxtRap0"
        Me.TxtRap0.Size = New System.Drawing.Size(351, 104)
        Me.TxtRap0.TabIndex = 261
        Me.TxtRap0.Text = "Patient"
        Me.TxtRap0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 196)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 21)
        Me.Label1.TabIndex = 258
        Me.Label1.Text = "Motif du Rappel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 263)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 21)
        Me.Label2.TabIndex = 259
        Me.Label2.Text = "Date du Rappel"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 332)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 21)
        Me.Label3.TabIndex = 260
        Me.Label3.Text = "Notes"
        '
        'CmdCancel
        '
        Me.CmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CmdCancel.ForeColor = System.Drawing.Color.White
        Me.CmdCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CmdCancel.Location = New System.Drawing.Point(210, 495)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(147, 42)
        Me.CmdCancel.TabIndex = 262
        Me.CmdCancel.Text = "Annuler"
        Me.CmdCancel.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.Green
        Me.CmdSave.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CmdSave.Location = New System.Drawing.Point(40, 495)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(147, 42)
        Me.CmdSave.TabIndex = 261
        Me.CmdSave.Text = "Enregistrer"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'PanelEx12
        '
        Me.PanelEx12.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx12.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx12.Controls.Add(Me.TxtRap1)
        Me.PanelEx12.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx12.Location = New System.Drawing.Point(21, 217)
        Me.PanelEx12.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelEx12.Name = "PanelEx12"
        Me.PanelEx12.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx12.Size = New System.Drawing.Size(361, 35)
        Me.PanelEx12.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx12.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx12.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx12.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx12.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.PanelEx12.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.PanelEx12.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx12.Style.GradientAngle = 90
        Me.PanelEx12.TabIndex = 269
        Me.PanelEx12.Text = " "
        '
        'TxtRap1
        '
        Me.TxtRap1.BackColor = System.Drawing.Color.White
        Me.TxtRap1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtRap1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtRap1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.TxtRap1.FormattingEnabled = True
        Me.TxtRap1.Location = New System.Drawing.Point(5, 5)
        Me.TxtRap1.Name = "TxtRap1"
        Me.TxtRap1.Size = New System.Drawing.Size(351, 29)
        Me.TxtRap1.TabIndex = 175
        '
        'TxtRap2
        '
        '
        '
        '
        Me.TxtRap2.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.TxtRap2.BackgroundStyle.BackColor2 = System.Drawing.Color.White
        Me.TxtRap2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.TxtRap2.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Gainsboro
        Me.TxtRap2.BackgroundStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtRap2.BackgroundStyle.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtRap2.BackgroundStyle.BorderColorLight = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtRap2.BackgroundStyle.BorderColorLight2 = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtRap2.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.TxtRap2.BackgroundStyle.BorderLeftColor = System.Drawing.SystemColors.HotTrack
        Me.TxtRap2.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.TxtRap2.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.TxtRap2.BackgroundStyle.BorderTopColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtRap2.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtRap2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.TxtRap2.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.TxtRap2.ButtonDropDown.Visible = True
        Me.TxtRap2.Colors.Highlight = System.Drawing.Color.Maroon
        Me.TxtRap2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.TxtRap2.ForeColor = System.Drawing.Color.Black
        Me.TxtRap2.IsPopupCalendarOpen = False
        Me.TxtRap2.Location = New System.Drawing.Point(21, 287)
        '
        '
        '
        Me.TxtRap2.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtRap2.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtRap2.MonthCalendar.DisplayMonth = New Date(2022, 10, 1, 0, 0, 0, 0)
        Me.TxtRap2.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtRap2.Name = "TxtRap2"
        Me.TxtRap2.Size = New System.Drawing.Size(356, 29)
        Me.TxtRap2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.TxtRap2.TabIndex = 271
        Me.TxtRap2.WatermarkColor = System.Drawing.Color.Maroon
        '
        'TxtRap3
        '
        Me.TxtRap3.BackColor = System.Drawing.Color.White
        Me.TxtRap3.Border.BackColor = System.Drawing.Color.White
        Me.TxtRap3.Border.BorderColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtRap3.Border.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TxtRap3.Border.Class = "TextBoxBorder"
        Me.TxtRap3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.TxtRap3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRap3.Location = New System.Drawing.Point(21, 356)
        Me.TxtRap3.Multiline = True
        Me.TxtRap3.Name = "TxtRap3"
        Me.TxtRap3.PreventEnterBeep = True
        Me.TxtRap3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtRap3.Size = New System.Drawing.Size(356, 123)
        Me.TxtRap3.TabIndex = 272
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(407, 39)
        Me.Label4.TabIndex = 273
        Me.Label4.Text = "Enregistrer un rappel Patient"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmRappel2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(407, 556)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtRap3)
        Me.Controls.Add(Me.TxtRap2)
        Me.Controls.Add(Me.PanelEx12)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PanelEx25)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmRappel2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rappel"
        Me.PanelEx25.ResumeLayout(False)
        Me.PanelEx12.ResumeLayout(False)
        CType(Me.TxtRap2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PanelEx25 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents CmdCancel As Button
    Friend WithEvents CmdSave As Button
    Private WithEvents PanelEx12 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtRap1 As ComboBox
    Friend WithEvents TxtRap2 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents TxtRap3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtRap0 As Label
    Friend WithEvents Label4 As Label
End Class
