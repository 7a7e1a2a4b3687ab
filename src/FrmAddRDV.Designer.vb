<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddRDV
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAddRDV))
        Me.PnmRDV = New DevComponents.DotNetBar.PanelEx()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Tab1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtNumRDV = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtInfo4 = New System.Windows.Forms.Label()
        Me.TxtInfo0 = New System.Windows.Forms.Label()
        Me.PanelBloc = New DevComponents.DotNetBar.PanelEx()
        Me.OpsCFRM = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblbloc = New System.Windows.Forms.Label()
        Me.OpsConfirm = New System.Windows.Forms.CheckBox()
        Me.TxtInfo1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtNotes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblND = New System.Windows.Forms.Label()
        Me.lblNH = New System.Windows.Forms.Label()
        Me.CmdMotRDV = New System.Windows.Forms.PictureBox()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtTime = New System.Windows.Forms.ComboBox()
        Me.LblAgent = New System.Windows.Forms.Label()
        Me.TxtRDV = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Cmd1 = New System.Windows.Forms.Button()
        Me.Cmd2 = New System.Windows.Forms.Button()
        Me.Cmd3 = New System.Windows.Forms.Button()
        Me.Cmd4 = New System.Windows.Forms.Button()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtMed = New System.Windows.Forms.Label()
        Me.TxtNumPat = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtNomPat = New System.Windows.Forms.Label()
        Me.lblMED = New System.Windows.Forms.Label()
        Me.TxtH = New System.Windows.Forms.Label()
        Me.DTRdv = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FlexHistoGLB = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.C1FlexGridClassic1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.CMDNewPrt = New System.Windows.Forms.Button()
        Me.CmdDel = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.MenuPatAtt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuPatAttMed = New System.Windows.Forms.ToolStripMenuItem()
        Me.BKG1 = New System.ComponentModel.BackgroundWorker()
        Me.BKG2 = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PnmRDV.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.PanelBloc.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.CmdMotRDV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.FlexHistoGLB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.C1FlexGridClassic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.MenuPatAtt.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnmRDV
        '
        Me.PnmRDV.CanvasColor = System.Drawing.Color.Green
        Me.PnmRDV.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.PnmRDV.Controls.Add(Me.Panel1)
        Me.PnmRDV.Controls.Add(Me.Panel6)
        Me.PnmRDV.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnmRDV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnmRDV.Location = New System.Drawing.Point(0, 0)
        Me.PnmRDV.Margin = New System.Windows.Forms.Padding(20)
        Me.PnmRDV.Name = "PnmRDV"
        Me.PnmRDV.Padding = New System.Windows.Forms.Padding(20, 20, 20, 25)
        Me.PnmRDV.Size = New System.Drawing.Size(705, 692)
        Me.PnmRDV.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnmRDV.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PnmRDV.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PnmRDV.Style.Border = DevComponents.DotNetBar.eBorderType.RoundRectangle
        Me.PnmRDV.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.PnmRDV.Style.BorderWidth = 20
        Me.PnmRDV.Style.CornerDiameter = 20
        Me.PnmRDV.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PnmRDV.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedText
        Me.PnmRDV.Style.GradientAngle = 90
        Me.PnmRDV.TabIndex = 87
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Tab1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(20, 66)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 601)
        Me.Panel1.TabIndex = 247
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Controls.Add(Me.TabPage3)
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab1.ItemSize = New System.Drawing.Size(96, 30)
        Me.Tab1.Location = New System.Drawing.Point(0, 0)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(665, 601)
        Me.Tab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab1.TabIndex = 171
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Snow
        Me.TabPage1.Controls.Add(Me.PanelEx3)
        Me.TabPage1.Controls.Add(Me.PanelEx2)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.PanelEx1)
        Me.TabPage1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(657, 563)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "RDV"
        '
        'PanelEx3
        '
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.PanelEx3.Controls.Add(Me.TxtNumRDV)
        Me.PanelEx3.Controls.Add(Me.Label15)
        Me.PanelEx3.Controls.Add(Me.TxtInfo4)
        Me.PanelEx3.Controls.Add(Me.TxtInfo0)
        Me.PanelEx3.Controls.Add(Me.PanelBloc)
        Me.PanelEx3.Controls.Add(Me.Label9)
        Me.PanelEx3.Controls.Add(Me.lblbloc)
        Me.PanelEx3.Controls.Add(Me.OpsConfirm)
        Me.PanelEx3.Controls.Add(Me.TxtInfo1)
        Me.PanelEx3.Controls.Add(Me.Label11)
        Me.PanelEx3.Controls.Add(Me.CheckBox2)
        Me.PanelEx3.Controls.Add(Me.CheckBox1)
        Me.PanelEx3.Controls.Add(Me.Label1)
        Me.PanelEx3.Controls.Add(Me.Label6)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Location = New System.Drawing.Point(402, 170)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx3.Size = New System.Drawing.Size(247, 388)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 308
        '
        'TxtNumRDV
        '
        Me.TxtNumRDV.AutoSize = True
        Me.TxtNumRDV.BackColor = System.Drawing.Color.Transparent
        Me.TxtNumRDV.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumRDV.ForeColor = System.Drawing.Color.Black
        Me.TxtNumRDV.Location = New System.Drawing.Point(17, 354)
        Me.TxtNumRDV.Name = "TxtNumRDV"
        Me.TxtNumRDV.Size = New System.Drawing.Size(13, 13)
        Me.TxtNumRDV.TabIndex = 288
        Me.TxtNumRDV.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(8, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(192, 21)
        Me.Label15.TabIndex = 283
        Me.Label15.Text = "Informations du patient"
        '
        'TxtInfo4
        '
        Me.TxtInfo4.BackColor = System.Drawing.Color.Transparent
        Me.TxtInfo4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInfo4.ForeColor = System.Drawing.Color.Red
        Me.TxtInfo4.Location = New System.Drawing.Point(103, 170)
        Me.TxtInfo4.Name = "TxtInfo4"
        Me.TxtInfo4.Size = New System.Drawing.Size(129, 18)
        Me.TxtInfo4.TabIndex = 192
        Me.TxtInfo4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtInfo0
        '
        Me.TxtInfo0.BackColor = System.Drawing.Color.Transparent
        Me.TxtInfo0.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInfo0.ForeColor = System.Drawing.Color.Black
        Me.TxtInfo0.Location = New System.Drawing.Point(100, 70)
        Me.TxtInfo0.Name = "TxtInfo0"
        Me.TxtInfo0.Size = New System.Drawing.Size(132, 18)
        Me.TxtInfo0.TabIndex = 284
        Me.TxtInfo0.Text = "-"
        Me.TxtInfo0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PanelBloc
        '
        Me.PanelBloc.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.PanelBloc.Controls.Add(Me.OpsCFRM)
        Me.PanelBloc.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelBloc.Location = New System.Drawing.Point(16, 230)
        Me.PanelBloc.Name = "PanelBloc"
        Me.PanelBloc.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelBloc.Size = New System.Drawing.Size(215, 37)
        Me.PanelBloc.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelBloc.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelBloc.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelBloc.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelBloc.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelBloc.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelBloc.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedText
        Me.PanelBloc.Style.GradientAngle = 90
        Me.PanelBloc.TabIndex = 220
        '
        'OpsCFRM
        '
        Me.OpsCFRM.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.OpsCFRM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OpsCFRM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OpsCFRM.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpsCFRM.FormattingEnabled = True
        Me.OpsCFRM.Items.AddRange(New Object() {"Non confirmé", "Confirmé", "Sans réponse", "Reporté", "Annulé", "Faux numéro"})
        Me.OpsCFRM.Location = New System.Drawing.Point(5, 5)
        Me.OpsCFRM.MaxDropDownItems = 5
        Me.OpsCFRM.Name = "OpsCFRM"
        Me.OpsCFRM.Size = New System.Drawing.Size(205, 27)
        Me.OpsCFRM.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(16, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 20)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "N° de Tél. "
        '
        'lblbloc
        '
        Me.lblbloc.AutoSize = True
        Me.lblbloc.BackColor = System.Drawing.Color.Transparent
        Me.lblbloc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbloc.ForeColor = System.Drawing.Color.Black
        Me.lblbloc.Location = New System.Drawing.Point(16, 200)
        Me.lblbloc.Name = "lblbloc"
        Me.lblbloc.Size = New System.Drawing.Size(96, 20)
        Me.lblbloc.TabIndex = 221
        Me.lblbloc.Text = "Confirmation"
        '
        'OpsConfirm
        '
        Me.OpsConfirm.AutoSize = True
        Me.OpsConfirm.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpsConfirm.Location = New System.Drawing.Point(20, 314)
        Me.OpsConfirm.Name = "OpsConfirm"
        Me.OpsConfirm.Size = New System.Drawing.Size(53, 23)
        Me.OpsConfirm.TabIndex = 180
        Me.OpsConfirm.Text = "Call"
        Me.OpsConfirm.UseVisualStyleBackColor = True
        '
        'TxtInfo1
        '
        Me.TxtInfo1.BackColor = System.Drawing.Color.Transparent
        Me.TxtInfo1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInfo1.ForeColor = System.Drawing.Color.Black
        Me.TxtInfo1.Location = New System.Drawing.Point(100, 120)
        Me.TxtInfo1.Name = "TxtInfo1"
        Me.TxtInfo1.Size = New System.Drawing.Size(132, 18)
        Me.TxtInfo1.TabIndex = 33
        Me.TxtInfo1.Text = "-"
        Me.TxtInfo1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(16, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 20)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Adresse"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(173, 314)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(53, 23)
        Me.CheckBox2.TabIndex = 187
        Me.CheckBox2.Text = "App"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(89, 314)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(55, 23)
        Me.CheckBox1.TabIndex = 186
        Me.CheckBox1.Text = "SMS"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 280)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 20)
        Me.Label1.TabIndex = 185
        Me.Label1.Text = "Rappel par"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 20)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "Crédit"
        '
        'PanelEx2
        '
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.PanelEx2.Controls.Add(Me.Label14)
        Me.PanelEx2.Controls.Add(Me.Label4)
        Me.PanelEx2.Controls.Add(Me.Label7)
        Me.PanelEx2.Controls.Add(Me.Label8)
        Me.PanelEx2.Controls.Add(Me.TxtNotes)
        Me.PanelEx2.Controls.Add(Me.lblND)
        Me.PanelEx2.Controls.Add(Me.lblNH)
        Me.PanelEx2.Controls.Add(Me.CmdMotRDV)
        Me.PanelEx2.Controls.Add(Me.PanelEx4)
        Me.PanelEx2.Controls.Add(Me.LblAgent)
        Me.PanelEx2.Controls.Add(Me.TxtRDV)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Location = New System.Drawing.Point(8, 170)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx2.Size = New System.Drawing.Size(387, 388)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 298
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(8, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(146, 21)
        Me.Label14.TabIndex = 282
        Me.Label14.Text = "Informations RDV"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(11, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 20)
        Me.Label4.TabIndex = 176
        Me.Label4.Text = "Durée"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(14, 212)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 20)
        Me.Label7.TabIndex = 179
        Me.Label7.Text = "Notes"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(11, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 20)
        Me.Label8.TabIndex = 181
        Me.Label8.Text = "RDV"
        '
        'TxtNotes
        '
        Me.TxtNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TxtNotes.Border.Class = "TextBoxBorder"
        Me.TxtNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtNotes.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNotes.Location = New System.Drawing.Point(17, 232)
        Me.TxtNotes.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtNotes.Multiline = True
        Me.TxtNotes.Name = "TxtNotes"
        Me.TxtNotes.PreventEnterBeep = True
        Me.TxtNotes.Size = New System.Drawing.Size(355, 105)
        Me.TxtNotes.TabIndex = 183
        Me.TxtNotes.Tag = ""
        '
        'lblND
        '
        Me.lblND.AutoSize = True
        Me.lblND.Location = New System.Drawing.Point(177, 19)
        Me.lblND.Name = "lblND"
        Me.lblND.Size = New System.Drawing.Size(19, 21)
        Me.lblND.TabIndex = 171
        Me.lblND.Text = "0"
        Me.lblND.Visible = False
        '
        'lblNH
        '
        Me.lblNH.AutoSize = True
        Me.lblNH.Location = New System.Drawing.Point(226, 19)
        Me.lblNH.Name = "lblNH"
        Me.lblNH.Size = New System.Drawing.Size(19, 21)
        Me.lblNH.TabIndex = 172
        Me.lblNH.Text = "0"
        Me.lblNH.Visible = False
        '
        'CmdMotRDV
        '
        Me.CmdMotRDV.BackColor = System.Drawing.Color.White
        Me.CmdMotRDV.BackgroundImage = CType(resources.GetObject("CmdMotRDV.BackgroundImage"), System.Drawing.Image)
        Me.CmdMotRDV.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdMotRDV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdMotRDV.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CmdMotRDV.Location = New System.Drawing.Point(340, 166)
        Me.CmdMotRDV.Name = "CmdMotRDV"
        Me.CmdMotRDV.Size = New System.Drawing.Size(20, 16)
        Me.CmdMotRDV.TabIndex = 271
        Me.CmdMotRDV.TabStop = False
        '
        'PanelEx4
        '
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.PanelEx4.Controls.Add(Me.TxtTime)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Location = New System.Drawing.Point(12, 77)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx4.Size = New System.Drawing.Size(360, 37)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 194
        '
        'TxtTime
        '
        Me.TxtTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TxtTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtTime.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTime.FormattingEnabled = True
        Me.TxtTime.Items.AddRange(New Object() {"30 min", "1 heure", "1 heure 30", "2 heures", "2 heures 30", "3 heures", "3 heures 30", "4 heures"})
        Me.TxtTime.Location = New System.Drawing.Point(5, 5)
        Me.TxtTime.Name = "TxtTime"
        Me.TxtTime.Size = New System.Drawing.Size(350, 27)
        Me.TxtTime.TabIndex = 25
        '
        'LblAgent
        '
        Me.LblAgent.BackColor = System.Drawing.Color.Transparent
        Me.LblAgent.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAgent.ForeColor = System.Drawing.Color.Black
        Me.LblAgent.Location = New System.Drawing.Point(15, 341)
        Me.LblAgent.Name = "LblAgent"
        Me.LblAgent.Size = New System.Drawing.Size(366, 42)
        Me.LblAgent.TabIndex = 207
        Me.LblAgent.Text = "RDV enregistré par :"
        '
        'TxtRDV
        '
        Me.TxtRDV.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        '
        '
        '
        Me.TxtRDV.Border.Class = "TextBoxBorder"
        Me.TxtRDV.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtRDV.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRDV.Location = New System.Drawing.Point(15, 157)
        Me.TxtRDV.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtRDV.Name = "TxtRDV"
        Me.TxtRDV.PreventEnterBeep = True
        Me.TxtRDV.Size = New System.Drawing.Size(357, 37)
        Me.TxtRDV.TabIndex = 291
        Me.TxtRDV.Tag = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(651, 47)
        Me.Panel2.TabIndex = 285
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd4)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(651, 47)
        Me.FlowLayoutPanel1.TabIndex = 241
        '
        'Cmd1
        '
        Me.Cmd1.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Cmd1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmd1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Cmd1.FlatAppearance.BorderSize = 0
        Me.Cmd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd1.ForeColor = System.Drawing.Color.White
        Me.Cmd1.Image = CType(resources.GetObject("Cmd1.Image"), System.Drawing.Image)
        Me.Cmd1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd1.Location = New System.Drawing.Point(8, 3)
        Me.Cmd1.Name = "Cmd1"
        Me.Cmd1.Size = New System.Drawing.Size(131, 41)
        Me.Cmd1.TabIndex = 384
        Me.Cmd1.Text = "Patient"
        Me.ToolTip1.SetToolTip(Me.Cmd1, "Recherche patient")
        Me.Cmd1.UseVisualStyleBackColor = False
        '
        'Cmd2
        '
        Me.Cmd2.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Cmd2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmd2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Cmd2.FlatAppearance.BorderSize = 0
        Me.Cmd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd2.ForeColor = System.Drawing.Color.White
        Me.Cmd2.Image = CType(resources.GetObject("Cmd2.Image"), System.Drawing.Image)
        Me.Cmd2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd2.Location = New System.Drawing.Point(145, 3)
        Me.Cmd2.Name = "Cmd2"
        Me.Cmd2.Size = New System.Drawing.Size(147, 41)
        Me.Cmd2.TabIndex = 385
        Me.Cmd2.Text = "Nouveau"
        Me.ToolTip1.SetToolTip(Me.Cmd2, "Créer un dossier")
        Me.Cmd2.UseVisualStyleBackColor = False
        '
        'Cmd3
        '
        Me.Cmd3.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Cmd3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmd3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Cmd3.FlatAppearance.BorderSize = 0
        Me.Cmd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd3.ForeColor = System.Drawing.Color.White
        Me.Cmd3.Image = CType(resources.GetObject("Cmd3.Image"), System.Drawing.Image)
        Me.Cmd3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd3.Location = New System.Drawing.Point(298, 3)
        Me.Cmd3.Name = "Cmd3"
        Me.Cmd3.Size = New System.Drawing.Size(138, 41)
        Me.Cmd3.TabIndex = 386
        Me.Cmd3.Text = "Dossier"
        Me.ToolTip1.SetToolTip(Me.Cmd3, "Ouvrir le dossier de ce patient")
        Me.Cmd3.UseVisualStyleBackColor = False
        '
        'Cmd4
        '
        Me.Cmd4.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Cmd4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmd4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Cmd4.FlatAppearance.BorderSize = 0
        Me.Cmd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd4.ForeColor = System.Drawing.Color.White
        Me.Cmd4.Image = CType(resources.GetObject("Cmd4.Image"), System.Drawing.Image)
        Me.Cmd4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd4.Location = New System.Drawing.Point(442, 3)
        Me.Cmd4.Name = "Cmd4"
        Me.Cmd4.Size = New System.Drawing.Size(198, 41)
        Me.Cmd4.TabIndex = 387
        Me.Cmd4.Text = "Salle d'attente"
        Me.ToolTip1.SetToolTip(Me.Cmd4, "Mettre  le patient en salle d'attente")
        Me.Cmd4.UseVisualStyleBackColor = False
        '
        'PanelEx1
        '
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.PanelEx1.Controls.Add(Me.TxtMed)
        Me.PanelEx1.Controls.Add(Me.TxtNumPat)
        Me.PanelEx1.Controls.Add(Me.Label10)
        Me.PanelEx1.Controls.Add(Me.TxtNomPat)
        Me.PanelEx1.Controls.Add(Me.lblMED)
        Me.PanelEx1.Controls.Add(Me.TxtH)
        Me.PanelEx1.Controls.Add(Me.DTRdv)
        Me.PanelEx1.Controls.Add(Me.Label3)
        Me.PanelEx1.Controls.Add(Me.Label2)
        Me.PanelEx1.Controls.Add(Me.Label5)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Location = New System.Drawing.Point(3, 50)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelEx1.Size = New System.Drawing.Size(646, 114)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 281
        '
        'TxtMed
        '
        Me.TxtMed.AutoSize = True
        Me.TxtMed.BackColor = System.Drawing.Color.Transparent
        Me.TxtMed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtMed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMed.ForeColor = System.Drawing.Color.Black
        Me.TxtMed.Location = New System.Drawing.Point(101, 80)
        Me.TxtMed.Name = "TxtMed"
        Me.TxtMed.Size = New System.Drawing.Size(0, 21)
        Me.TxtMed.TabIndex = 241
        '
        'TxtNumPat
        '
        Me.TxtNumPat.BackColor = System.Drawing.Color.Transparent
        Me.TxtNumPat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtNumPat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumPat.ForeColor = System.Drawing.Color.Black
        Me.TxtNumPat.Location = New System.Drawing.Point(100, 50)
        Me.TxtNumPat.Name = "TxtNumPat"
        Me.TxtNumPat.Size = New System.Drawing.Size(336, 21)
        Me.TxtNumPat.TabIndex = 240
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(10, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 20)
        Me.Label10.TabIndex = 239
        Me.Label10.Text = "Code"
        '
        'TxtNomPat
        '
        Me.TxtNomPat.AutoSize = True
        Me.TxtNomPat.BackColor = System.Drawing.Color.Transparent
        Me.TxtNomPat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNomPat.ForeColor = System.Drawing.Color.Black
        Me.TxtNomPat.Location = New System.Drawing.Point(100, 20)
        Me.TxtNomPat.Name = "TxtNomPat"
        Me.TxtNomPat.Size = New System.Drawing.Size(0, 21)
        Me.TxtNomPat.TabIndex = 238
        '
        'lblMED
        '
        Me.lblMED.AutoSize = True
        Me.lblMED.BackColor = System.Drawing.Color.Transparent
        Me.lblMED.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMED.ForeColor = System.Drawing.Color.Black
        Me.lblMED.Location = New System.Drawing.Point(10, 80)
        Me.lblMED.Name = "lblMED"
        Me.lblMED.Size = New System.Drawing.Size(66, 20)
        Me.lblMED.TabIndex = 178
        Me.lblMED.Text = "Praticien"
        '
        'TxtH
        '
        Me.TxtH.AutoSize = True
        Me.TxtH.BackColor = System.Drawing.Color.Transparent
        Me.TxtH.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtH.ForeColor = System.Drawing.Color.Black
        Me.TxtH.Location = New System.Drawing.Point(513, 49)
        Me.TxtH.Name = "TxtH"
        Me.TxtH.Size = New System.Drawing.Size(0, 21)
        Me.TxtH.TabIndex = 237
        '
        'DTRdv
        '
        Me.DTRdv.AutoSize = True
        Me.DTRdv.BackColor = System.Drawing.Color.Transparent
        Me.DTRdv.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTRdv.ForeColor = System.Drawing.Color.Black
        Me.DTRdv.Location = New System.Drawing.Point(513, 20)
        Me.DTRdv.Name = "DTRdv"
        Me.DTRdv.Size = New System.Drawing.Size(0, 21)
        Me.DTRdv.TabIndex = 236
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(454, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 20)
        Me.Label3.TabIndex = 235
        Me.Label3.Text = "Heure "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(454, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 20)
        Me.Label2.TabIndex = 173
        Me.Label2.Text = "Date "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(10, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 20)
        Me.Label5.TabIndex = 177
        Me.Label5.Text = "Patient"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.FlexHistoGLB)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(657, 563)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Historique"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'FlexHistoGLB
        '
        Me.FlexHistoGLB.BackColor = System.Drawing.Color.White
        Me.FlexHistoGLB.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.FlexHistoGLB.BackColorBkg = System.Drawing.Color.White
        Me.FlexHistoGLB.BackColorFixed = System.Drawing.Color.White
        Me.FlexHistoGLB.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.FlexHistoGLB.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.FlexHistoGLB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexHistoGLB.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.FlexHistoGLB.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.FlexHistoGLB.FixedCols = 0
        Me.FlexHistoGLB.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexHistoGLB.GridColor = System.Drawing.Color.White
        Me.FlexHistoGLB.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.FlexHistoGLB.Location = New System.Drawing.Point(3, 3)
        Me.FlexHistoGLB.Name = "FlexHistoGLB"
        Me.FlexHistoGLB.NodeClosedPicture = Nothing
        Me.FlexHistoGLB.NodeOpenPicture = Nothing
        Me.FlexHistoGLB.OutlineCol = -1
        Me.FlexHistoGLB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlexHistoGLB.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        Me.FlexHistoGLB.Size = New System.Drawing.Size(651, 557)
        Me.FlexHistoGLB.StyleInfo = resources.GetString("FlexHistoGLB.StyleInfo")
        Me.FlexHistoGLB.TabIndex = 12
        Me.FlexHistoGLB.TreeColor = System.Drawing.Color.DarkGray
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.C1FlexGridClassic1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(657, 563)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Appels"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'C1FlexGridClassic1
        '
        Me.C1FlexGridClassic1.BackColor = System.Drawing.Color.White
        Me.C1FlexGridClassic1.BackColorAlternate = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.C1FlexGridClassic1.BackColorBkg = System.Drawing.Color.White
        Me.C1FlexGridClassic1.BackColorFixed = System.Drawing.Color.White
        Me.C1FlexGridClassic1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.C1FlexGridClassic1.ColumnInfo = "10,0,0,0,0,-1,Columns:"
        Me.C1FlexGridClassic1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridClassic1.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.None
        Me.C1FlexGridClassic1.FixedCols = 0
        Me.C1FlexGridClassic1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridClassic1.GridColor = System.Drawing.Color.White
        Me.C1FlexGridClassic1.GridColorFixed = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.C1FlexGridClassic1.Location = New System.Drawing.Point(3, 3)
        Me.C1FlexGridClassic1.Name = "C1FlexGridClassic1"
        Me.C1FlexGridClassic1.NodeClosedPicture = Nothing
        Me.C1FlexGridClassic1.NodeOpenPicture = Nothing
        Me.C1FlexGridClassic1.OutlineCol = -1
        Me.C1FlexGridClassic1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGridClassic1.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.ByRow
        Me.C1FlexGridClassic1.Size = New System.Drawing.Size(651, 557)
        Me.C1FlexGridClassic1.StyleInfo = resources.GetString("C1FlexGridClassic1.StyleInfo")
        Me.C1FlexGridClassic1.TabIndex = 12
        Me.C1FlexGridClassic1.TreeColor = System.Drawing.Color.DarkGray
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel6.Controls.Add(Me.CMDNewPrt)
        Me.Panel6.Controls.Add(Me.CmdDel)
        Me.Panel6.Controls.Add(Me.CmdSave)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(20, 20)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(665, 46)
        Me.Panel6.TabIndex = 246
        '
        'CMDNewPrt
        '
        Me.CMDNewPrt.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CMDNewPrt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CMDNewPrt.Dock = System.Windows.Forms.DockStyle.Left
        Me.CMDNewPrt.FlatAppearance.BorderSize = 0
        Me.CMDNewPrt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMDNewPrt.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDNewPrt.ForeColor = System.Drawing.Color.White
        Me.CMDNewPrt.Location = New System.Drawing.Point(242, 0)
        Me.CMDNewPrt.Name = "CMDNewPrt"
        Me.CMDNewPrt.Size = New System.Drawing.Size(121, 46)
        Me.CMDNewPrt.TabIndex = 385
        Me.CMDNewPrt.Text = "Fermer"
        Me.CMDNewPrt.UseVisualStyleBackColor = False
        '
        'CmdDel
        '
        Me.CmdDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.CmdDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDel.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdDel.FlatAppearance.BorderSize = 0
        Me.CmdDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDel.ForeColor = System.Drawing.Color.White
        Me.CmdDel.Location = New System.Drawing.Point(121, 0)
        Me.CmdDel.Name = "CmdDel"
        Me.CmdDel.Size = New System.Drawing.Size(121, 46)
        Me.CmdDel.TabIndex = 384
        Me.CmdDel.Text = "Supprimer"
        Me.CmdDel.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.DarkGreen
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdSave.FlatAppearance.BorderSize = 0
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.Location = New System.Drawing.Point(0, 0)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(121, 46)
        Me.CmdSave.TabIndex = 383
        Me.CmdSave.Text = "Enregistrer"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'MenuPatAtt
        '
        Me.MenuPatAtt.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuPatAtt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuPatAttMed})
        Me.MenuPatAtt.Name = "MenuTRT"
        Me.MenuPatAtt.Size = New System.Drawing.Size(210, 34)
        '
        'MenuPatAttMed
        '
        Me.MenuPatAttMed.Image = CType(resources.GetObject("MenuPatAttMed.Image"), System.Drawing.Image)
        Me.MenuPatAttMed.Name = "MenuPatAttMed"
        Me.MenuPatAttMed.Size = New System.Drawing.Size(209, 30)
        Me.MenuPatAttMed.Text = "Mettre en salle d'attente"
        '
        'BKG1
        '
        '
        'BKG2
        '
        '
        'FrmAddRDV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Green
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(705, 692)
        Me.Controls.Add(Me.PnmRDV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAddRDV"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajouter un RDV"
        Me.PnmRDV.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        Me.PanelBloc.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.CmdMotRDV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.FlexHistoGLB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.C1FlexGridClassic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.MenuPatAtt.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnmRDV As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Tab1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtTime As ComboBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TxtNotes As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label8 As Label
    Friend WithEvents OpsConfirm As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents lblMED As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblNH As Label
    Friend WithEvents lblND As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents LblAgent As Label
    Friend WithEvents FlexHistoGLB As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents C1FlexGridClassic1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents TxtInfo1 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblbloc As Label
    Friend WithEvents PanelBloc As DevComponents.DotNetBar.PanelEx
    Friend WithEvents OpsCFRM As ComboBox
    Friend WithEvents MenuPatAtt As ContextMenuStrip
    Friend WithEvents MenuPatAttMed As ToolStripMenuItem
    Friend WithEvents BKG1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BKG2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TxtInfo4 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents CmdMotRDV As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents CmdDel As Button
    Friend WithEvents CmdSave As Button
    Friend WithEvents CMDNewPrt As Button
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtNomPat As Label
    Friend WithEvents TxtH As Label
    Friend WithEvents DTRdv As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TxtNumPat As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Cmd4 As Button
    Friend WithEvents Cmd3 As Button
    Friend WithEvents Cmd2 As Button
    Friend WithEvents Cmd1 As Button
    Friend WithEvents TxtInfo0 As Label
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TxtRDV As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents TxtMed As Label
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtNumRDV As Label
    Private WithEvents bgWorker As New System.ComponentModel.BackgroundWorker()
End Class
