<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBilan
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBilan))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.CmdB1 = New System.Windows.Forms.Button()
        Me.CmdB2 = New System.Windows.Forms.Button()
        Me.CmdB3 = New System.Windows.Forms.Button()
        Me.CmdB4 = New System.Windows.Forms.Button()
        Me.CmdB5 = New System.Windows.Forms.Button()
        Me.CmdB7 = New System.Windows.Forms.Button()
        Me.CmdB8 = New System.Windows.Forms.Button()
        Me.CmdB9 = New System.Windows.Forms.Button()
        Me.CmdB10 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmdPrint = New System.Windows.Forms.Button()
        Me.Pan1 = New System.Windows.Forms.Panel()
        Me.Pan2 = New System.Windows.Forms.Panel()
        Me.Pan3 = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.CheckBox53 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.CheckBox55 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox56 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox59 = New System.Windows.Forms.CheckBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtDt = New System.Windows.Forms.Label()
        Me.TxtPat = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Pan1.SuspendLayout()
        Me.Pan2.SuspendLayout()
        Me.Pan3.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 5)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdB1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdB2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdB3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdB4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdB5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdB7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdB8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdB9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdB10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdPrint)
        Me.SplitContainer1.Panel1MinSize = 0
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Pan1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1161, 786)
        Me.SplitContainer1.SplitterDistance = 296
        Me.SplitContainer1.TabIndex = 117
        '
        'CmdB1
        '
        Me.CmdB1.AllowDrop = True
        Me.CmdB1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdB1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdB1.FlatAppearance.BorderSize = 0
        Me.CmdB1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdB1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdB1.ForeColor = System.Drawing.Color.White
        Me.CmdB1.Image = CType(resources.GetObject("CmdB1.Image"), System.Drawing.Image)
        Me.CmdB1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB1.Location = New System.Drawing.Point(0, 336)
        Me.CmdB1.Name = "CmdB1"
        Me.CmdB1.Size = New System.Drawing.Size(296, 50)
        Me.CmdB1.TabIndex = 147
        Me.CmdB1.Text = "          Bilan Hématologique"
        Me.CmdB1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB1.UseVisualStyleBackColor = True
        '
        'CmdB2
        '
        Me.CmdB2.AllowDrop = True
        Me.CmdB2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdB2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdB2.FlatAppearance.BorderSize = 0
        Me.CmdB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdB2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdB2.ForeColor = System.Drawing.Color.White
        Me.CmdB2.Image = CType(resources.GetObject("CmdB2.Image"), System.Drawing.Image)
        Me.CmdB2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB2.Location = New System.Drawing.Point(0, 386)
        Me.CmdB2.Name = "CmdB2"
        Me.CmdB2.Size = New System.Drawing.Size(296, 50)
        Me.CmdB2.TabIndex = 146
        Me.CmdB2.Text = "          Bilan Glycémique / Diabète"
        Me.CmdB2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB2.UseVisualStyleBackColor = True
        '
        'CmdB3
        '
        Me.CmdB3.AllowDrop = True
        Me.CmdB3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdB3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdB3.FlatAppearance.BorderSize = 0
        Me.CmdB3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdB3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdB3.ForeColor = System.Drawing.Color.White
        Me.CmdB3.Image = CType(resources.GetObject("CmdB3.Image"), System.Drawing.Image)
        Me.CmdB3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB3.Location = New System.Drawing.Point(0, 436)
        Me.CmdB3.Name = "CmdB3"
        Me.CmdB3.Size = New System.Drawing.Size(296, 50)
        Me.CmdB3.TabIndex = 145
        Me.CmdB3.Text = "          Bilan Rénal"
        Me.CmdB3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB3.UseVisualStyleBackColor = True
        '
        'CmdB4
        '
        Me.CmdB4.AllowDrop = True
        Me.CmdB4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdB4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdB4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdB4.FlatAppearance.BorderSize = 0
        Me.CmdB4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdB4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdB4.ForeColor = System.Drawing.Color.White
        Me.CmdB4.Image = CType(resources.GetObject("CmdB4.Image"), System.Drawing.Image)
        Me.CmdB4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB4.Location = New System.Drawing.Point(0, 486)
        Me.CmdB4.Name = "CmdB4"
        Me.CmdB4.Size = New System.Drawing.Size(296, 50)
        Me.CmdB4.TabIndex = 144
        Me.CmdB4.Text = "          Bilan Lipidique"
        Me.CmdB4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB4.UseVisualStyleBackColor = True
        '
        'CmdB5
        '
        Me.CmdB5.AllowDrop = True
        Me.CmdB5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdB5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdB5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdB5.FlatAppearance.BorderSize = 0
        Me.CmdB5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdB5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdB5.ForeColor = System.Drawing.Color.White
        Me.CmdB5.Image = CType(resources.GetObject("CmdB5.Image"), System.Drawing.Image)
        Me.CmdB5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB5.Location = New System.Drawing.Point(0, 536)
        Me.CmdB5.Name = "CmdB5"
        Me.CmdB5.Size = New System.Drawing.Size(296, 50)
        Me.CmdB5.TabIndex = 143
        Me.CmdB5.Text = "          Bilan Hépatique"
        Me.CmdB5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB5.UseVisualStyleBackColor = True
        '
        'CmdB7
        '
        Me.CmdB7.AllowDrop = True
        Me.CmdB7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdB7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdB7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdB7.FlatAppearance.BorderSize = 0
        Me.CmdB7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdB7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdB7.ForeColor = System.Drawing.Color.White
        Me.CmdB7.Image = CType(resources.GetObject("CmdB7.Image"), System.Drawing.Image)
        Me.CmdB7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB7.Location = New System.Drawing.Point(0, 586)
        Me.CmdB7.Name = "CmdB7"
        Me.CmdB7.Size = New System.Drawing.Size(296, 50)
        Me.CmdB7.TabIndex = 141
        Me.CmdB7.Text = "          Bilan de Coagulation"
        Me.CmdB7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB7.UseVisualStyleBackColor = True
        '
        'CmdB8
        '
        Me.CmdB8.AllowDrop = True
        Me.CmdB8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdB8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdB8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdB8.FlatAppearance.BorderSize = 0
        Me.CmdB8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdB8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdB8.ForeColor = System.Drawing.Color.White
        Me.CmdB8.Image = CType(resources.GetObject("CmdB8.Image"), System.Drawing.Image)
        Me.CmdB8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB8.Location = New System.Drawing.Point(0, 636)
        Me.CmdB8.Name = "CmdB8"
        Me.CmdB8.Size = New System.Drawing.Size(296, 50)
        Me.CmdB8.TabIndex = 140
        Me.CmdB8.Text = "          Bilan Hormonal"
        Me.CmdB8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB8.UseVisualStyleBackColor = True
        '
        'CmdB9
        '
        Me.CmdB9.AllowDrop = True
        Me.CmdB9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdB9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdB9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdB9.FlatAppearance.BorderSize = 0
        Me.CmdB9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdB9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdB9.ForeColor = System.Drawing.Color.White
        Me.CmdB9.Image = CType(resources.GetObject("CmdB9.Image"), System.Drawing.Image)
        Me.CmdB9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB9.Location = New System.Drawing.Point(0, 686)
        Me.CmdB9.Name = "CmdB9"
        Me.CmdB9.Size = New System.Drawing.Size(296, 50)
        Me.CmdB9.TabIndex = 139
        Me.CmdB9.Text = "          Bilan Infectieux / Sérologique"
        Me.CmdB9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB9.UseVisualStyleBackColor = True
        '
        'CmdB10
        '
        Me.CmdB10.AllowDrop = True
        Me.CmdB10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdB10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdB10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdB10.FlatAppearance.BorderSize = 0
        Me.CmdB10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdB10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdB10.ForeColor = System.Drawing.Color.White
        Me.CmdB10.Image = CType(resources.GetObject("CmdB10.Image"), System.Drawing.Image)
        Me.CmdB10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB10.Location = New System.Drawing.Point(0, 736)
        Me.CmdB10.Name = "CmdB10"
        Me.CmdB10.Size = New System.Drawing.Size(296, 50)
        Me.CmdB10.TabIndex = 138
        Me.CmdB10.Text = "         Bilan Urinaire / Microbiologique"
        Me.CmdB10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB10.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label13.Font = New System.Drawing.Font("Lato", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(296, 55)
        Me.Label13.TabIndex = 116
        Me.Label13.Text = "Bilan"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdPrint
        '
        Me.CmdPrint.BackColor = System.Drawing.Color.Transparent
        Me.CmdPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPrint.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPrint.ForeColor = System.Drawing.Color.White
        Me.CmdPrint.Image = CType(resources.GetObject("CmdPrint.Image"), System.Drawing.Image)
        Me.CmdPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdPrint.Location = New System.Drawing.Point(32, 71)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.Size = New System.Drawing.Size(219, 56)
        Me.CmdPrint.TabIndex = 137
        Me.CmdPrint.Text = "Imprimer"
        Me.CmdPrint.UseVisualStyleBackColor = False
        '
        'Pan1
        '
        Me.Pan1.AutoScroll = True
        Me.Pan1.Controls.Add(Me.Pan2)
        Me.Pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pan1.Location = New System.Drawing.Point(0, 0)
        Me.Pan1.Name = "Pan1"
        Me.Pan1.Size = New System.Drawing.Size(861, 786)
        Me.Pan1.TabIndex = 1
        '
        'Pan2
        '
        Me.Pan2.AutoScroll = True
        Me.Pan2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pan2.Controls.Add(Me.Pan3)
        Me.Pan2.Controls.Add(Me.TextBox1)
        Me.Pan2.Controls.Add(Me.Label16)
        Me.Pan2.Controls.Add(Me.TxtDt)
        Me.Pan2.Controls.Add(Me.TxtPat)
        Me.Pan2.Controls.Add(Me.Label1)
        Me.Pan2.Location = New System.Drawing.Point(245, 3)
        Me.Pan2.Name = "Pan2"
        Me.Pan2.Size = New System.Drawing.Size(573, 784)
        Me.Pan2.TabIndex = 2
        '
        'Pan3
        '
        Me.Pan3.Controls.Add(Me.CheckBox1)
        Me.Pan3.Controls.Add(Me.CheckBox25)
        Me.Pan3.Controls.Add(Me.CheckBox12)
        Me.Pan3.Controls.Add(Me.CheckBox26)
        Me.Pan3.Controls.Add(Me.CheckBox11)
        Me.Pan3.Controls.Add(Me.CheckBox28)
        Me.Pan3.Controls.Add(Me.CheckBox10)
        Me.Pan3.Controls.Add(Me.CheckBox29)
        Me.Pan3.Controls.Add(Me.CheckBox7)
        Me.Pan3.Controls.Add(Me.CheckBox30)
        Me.Pan3.Controls.Add(Me.CheckBox48)
        Me.Pan3.Controls.Add(Me.CheckBox33)
        Me.Pan3.Controls.Add(Me.CheckBox2)
        Me.Pan3.Controls.Add(Me.CheckBox36)
        Me.Pan3.Controls.Add(Me.CheckBox39)
        Me.Pan3.Controls.Add(Me.CheckBox40)
        Me.Pan3.Controls.Add(Me.CheckBox31)
        Me.Pan3.Controls.Add(Me.CheckBox27)
        Me.Pan3.Controls.Add(Me.CheckBox47)
        Me.Pan3.Controls.Add(Me.CheckBox44)
        Me.Pan3.Controls.Add(Me.CheckBox46)
        Me.Pan3.Controls.Add(Me.CheckBox35)
        Me.Pan3.Controls.Add(Me.CheckBox45)
        Me.Pan3.Controls.Add(Me.CheckBox53)
        Me.Pan3.Controls.Add(Me.CheckBox15)
        Me.Pan3.Controls.Add(Me.CheckBox24)
        Me.Pan3.Controls.Add(Me.CheckBox14)
        Me.Pan3.Controls.Add(Me.CheckBox49)
        Me.Pan3.Controls.Add(Me.CheckBox16)
        Me.Pan3.Controls.Add(Me.CheckBox54)
        Me.Pan3.Controls.Add(Me.CheckBox50)
        Me.Pan3.Controls.Add(Me.CheckBox55)
        Me.Pan3.Controls.Add(Me.CheckBox20)
        Me.Pan3.Controls.Add(Me.CheckBox5)
        Me.Pan3.Controls.Add(Me.CheckBox19)
        Me.Pan3.Controls.Add(Me.CheckBox56)
        Me.Pan3.Controls.Add(Me.CheckBox9)
        Me.Pan3.Controls.Add(Me.CheckBox6)
        Me.Pan3.Controls.Add(Me.CheckBox23)
        Me.Pan3.Controls.Add(Me.CheckBox59)
        Me.Pan3.Controls.Add(Me.CheckBox37)
        Me.Pan3.Controls.Add(Me.CheckBox38)
        Me.Pan3.Controls.Add(Me.CheckBox18)
        Me.Pan3.Controls.Add(Me.CheckBox41)
        Me.Pan3.Controls.Add(Me.CheckBox43)
        Me.Pan3.Controls.Add(Me.CheckBox21)
        Me.Pan3.Controls.Add(Me.CheckBox17)
        Me.Pan3.Controls.Add(Me.CheckBox22)
        Me.Pan3.Controls.Add(Me.CheckBox51)
        Me.Pan3.Controls.Add(Me.CheckBox8)
        Me.Pan3.Controls.Add(Me.CheckBox3)
        Me.Pan3.Controls.Add(Me.CheckBox4)
        Me.Pan3.Location = New System.Drawing.Point(24, 162)
        Me.Pan3.Name = "Pan3"
        Me.Pan3.Size = New System.Drawing.Size(531, 553)
        Me.Pan3.TabIndex = 164
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(4, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(51, 20)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "FNS"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox25.Location = New System.Drawing.Point(254, 358)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(48, 20)
        Me.CheckBox25.TabIndex = 105
        Me.CheckBox25.Text = "BW"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.Location = New System.Drawing.Point(255, 515)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox12.TabIndex = 162
        Me.CheckBox12.Text = "Alpha-fœtoprotéine"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox26.Location = New System.Drawing.Point(4, 258)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(94, 20)
        Me.CheckBox26.TabIndex = 106
        Me.CheckBox26.Text = "Gamma GT"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(255, 486)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(105, 20)
        Me.CheckBox11.TabIndex = 161
        Me.CheckBox11.Text = "Calprotéctine"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox28.Location = New System.Drawing.Point(4, 178)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(154, 20)
        Me.CheckBox28.TabIndex = 107
        Me.CheckBox28.Text = "Ionogramme sanguine"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(4, 434)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(112, 20)
        Me.CheckBox10.TabIndex = 160
        Me.CheckBox10.Text = "coefficient SAT"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox29.Location = New System.Drawing.Point(372, 408)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(94, 20)
        Me.CheckBox29.TabIndex = 108
        Me.CheckBox29.Text = "Fibrinogène"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(255, 233)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(239, 20)
        Me.CheckBox7.TabIndex = 159
        Me.CheckBox7.Text = "Test reproductive Helicobacter pylori"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox30.Location = New System.Drawing.Point(4, 383)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(52, 20)
        Me.CheckBox30.TabIndex = 109
        Me.CheckBox30.Text = "CRP"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox48
        '
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox48.Location = New System.Drawing.Point(254, 434)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(97, 20)
        Me.CheckBox48.TabIndex = 158
        Me.CheckBox48.Text = "Rubéole IgG"
        Me.CheckBox48.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox33.Location = New System.Drawing.Point(379, 203)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(58, 20)
        Me.CheckBox33.TabIndex = 112
        Me.CheckBox33.Text = "AMH"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(255, 460)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(69, 20)
        Me.CheckBox2.TabIndex = 7
        Me.CheckBox2.Text = "LIPASE"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox36.Location = New System.Drawing.Point(254, 103)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(92, 20)
        Me.CheckBox36.TabIndex = 115
        Me.CheckBox36.Text = "Vitamine D"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox39.Location = New System.Drawing.Point(372, 434)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(99, 20)
        Me.CheckBox39.TabIndex = 157
        Me.CheckBox39.Text = "Rubéole IgM"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox40.Location = New System.Drawing.Point(254, 283)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(85, 20)
        Me.CheckBox40.TabIndex = 121
        Me.CheckBox40.Text = "Prolactine"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox31.Location = New System.Drawing.Point(254, 409)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(72, 20)
        Me.CheckBox31.TabIndex = 156
        Me.CheckBox31.Text = "TP/TCK"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox27.Location = New System.Drawing.Point(254, 309)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(103, 20)
        Me.CheckBox27.TabIndex = 124
        Me.CheckBox27.Text = "Testostérone"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox47
        '
        Me.CheckBox47.AutoSize = True
        Me.CheckBox47.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox47.Location = New System.Drawing.Point(254, 333)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(50, 20)
        Me.CheckBox47.TabIndex = 130
        Me.CheckBox47.Text = "HIV"
        Me.CheckBox47.UseVisualStyleBackColor = True
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox44.Location = New System.Drawing.Point(448, 203)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(43, 20)
        Me.CheckBox44.TabIndex = 123
        Me.CheckBox44.Text = "E2"
        Me.CheckBox44.UseVisualStyleBackColor = True
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox46.Location = New System.Drawing.Point(319, 358)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(55, 20)
        Me.CheckBox46.TabIndex = 132
        Me.CheckBox46.Text = "HCV"
        Me.CheckBox46.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox35.Location = New System.Drawing.Point(254, 153)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(105, 20)
        Me.CheckBox35.TabIndex = 114
        Me.CheckBox35.Text = "Anti TPO /TG"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox45.Location = New System.Drawing.Point(319, 333)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(52, 20)
        Me.CheckBox45.TabIndex = 133
        Me.CheckBox45.Text = "HBS"
        Me.CheckBox45.UseVisualStyleBackColor = True
        '
        'CheckBox53
        '
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox53.Location = New System.Drawing.Point(254, 53)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(88, 20)
        Me.CheckBox53.TabIndex = 140
        Me.CheckBox53.Text = "Phosphore"
        Me.CheckBox53.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox15.Location = New System.Drawing.Point(386, 128)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(53, 20)
        Me.CheckBox15.TabIndex = 10
        Me.CheckBox15.Text = "FT4 "
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox24.Location = New System.Drawing.Point(4, 283)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(105, 20)
        Me.CheckBox24.TabIndex = 141
        Me.CheckBox24.Text = "Bilirubine T/D"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.Location = New System.Drawing.Point(254, 128)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(52, 20)
        Me.CheckBox14.TabIndex = 6
        Me.CheckBox14.Text = "TSH"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox49
        '
        Me.CheckBox49.AutoSize = True
        Me.CheckBox49.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox49.Location = New System.Drawing.Point(254, 178)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(64, 20)
        Me.CheckBox49.TabIndex = 143
        Me.CheckBox49.Text = "BHCG"
        Me.CheckBox49.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.Location = New System.Drawing.Point(327, 128)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(53, 20)
        Me.CheckBox16.TabIndex = 7
        Me.CheckBox16.Text = "FT3 "
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox54
        '
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox54.Location = New System.Drawing.Point(254, 203)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(51, 20)
        Me.CheckBox54.TabIndex = 144
        Me.CheckBox54.Text = "FSH"
        Me.CheckBox54.UseVisualStyleBackColor = True
        '
        'CheckBox50
        '
        Me.CheckBox50.AutoSize = True
        Me.CheckBox50.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox50.Location = New System.Drawing.Point(254, 78)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(73, 20)
        Me.CheckBox50.TabIndex = 155
        Me.CheckBox50.Text = "Calcium"
        Me.CheckBox50.UseVisualStyleBackColor = True
        '
        'CheckBox55
        '
        Me.CheckBox55.AutoSize = True
        Me.CheckBox55.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox55.Location = New System.Drawing.Point(319, 203)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(44, 20)
        Me.CheckBox55.TabIndex = 145
        Me.CheckBox55.Text = "LH"
        Me.CheckBox55.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox20.Location = New System.Drawing.Point(4, 508)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(135, 20)
        Me.CheckBox20.TabIndex = 154
        Me.CheckBox20.Text = "Toxoplasmose IgM"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(4, 53)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(81, 20)
        Me.CheckBox5.TabIndex = 10
        Me.CheckBox5.Text = "Glycémie"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox19.Location = New System.Drawing.Point(4, 483)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(133, 20)
        Me.CheckBox19.TabIndex = 153
        Me.CheckBox19.Text = "Toxoplasmose IgG"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox56
        '
        Me.CheckBox56.AutoSize = True
        Me.CheckBox56.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox56.Location = New System.Drawing.Point(254, 258)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(105, 20)
        Me.CheckBox56.TabIndex = 146
        Me.CheckBox56.Text = "Progestérone"
        Me.CheckBox56.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(254, 28)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(128, 20)
        Me.CheckBox9.TabIndex = 6
        Me.CheckBox9.Text = "Chimie des urines"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.White
        Me.CheckBox6.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(4, 28)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(43, 20)
        Me.CheckBox6.TabIndex = 11
        Me.CheckBox6.Text = "VS"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox23.Location = New System.Drawing.Point(4, 458)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(51, 20)
        Me.CheckBox23.TabIndex = 120
        Me.CheckBox23.Text = "PSA"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox59
        '
        Me.CheckBox59.AutoSize = True
        Me.CheckBox59.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox59.Location = New System.Drawing.Point(254, 384)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(117, 20)
        Me.CheckBox59.TabIndex = 149
        Me.CheckBox59.Text = "Groupe sanguin"
        Me.CheckBox59.UseVisualStyleBackColor = True
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox37.Location = New System.Drawing.Point(4, 409)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(97, 20)
        Me.CheckBox37.TabIndex = 116
        Me.CheckBox37.Text = "Ferritinémie"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox38.Location = New System.Drawing.Point(4, 78)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox38.TabIndex = 12
        Me.CheckBox38.Text = "Glycémie PP"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox18.Location = New System.Drawing.Point(4, 358)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox18.TabIndex = 12
        Me.CheckBox18.Text = "Triglycerides"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox41.Location = New System.Drawing.Point(4, 103)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(71, 20)
        Me.CheckBox41.TabIndex = 150
        Me.CheckBox41.Text = "HBA1C"
        Me.CheckBox41.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox43.Location = New System.Drawing.Point(254, 3)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(55, 20)
        Me.CheckBox43.TabIndex = 118
        Me.CheckBox43.Text = "Ecbu"
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox21.Location = New System.Drawing.Point(4, 203)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(116, 20)
        Me.CheckBox21.TabIndex = 6
        Me.CheckBox21.Text = "Transaminases "
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox17.Location = New System.Drawing.Point(87, 333)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(54, 20)
        Me.CheckBox17.TabIndex = 11
        Me.CheckBox17.Text = "LDL "
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox22.Location = New System.Drawing.Point(4, 233)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(147, 20)
        Me.CheckBox22.TabIndex = 10
        Me.CheckBox22.Text = "Phosphatase alcaline"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox51
        '
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox51.Location = New System.Drawing.Point(4, 128)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox51.TabIndex = 151
        Me.CheckBox51.Text = "Urée - Créatinime"
        Me.CheckBox51.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(4, 153)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(98, 20)
        Me.CheckBox8.TabIndex = 10
        Me.CheckBox8.Text = "Acide urique"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(4, 308)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(123, 20)
        Me.CheckBox3.TabIndex = 6
        Me.CheckBox3.Text = "Cholestérol total"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Lato", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(4, 333)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(54, 20)
        Me.CheckBox4.TabIndex = 10
        Me.CheckBox4.Text = "HDL"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(99, 721)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(438, 44)
        Me.TextBox1.TabIndex = 163
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Lato", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(40, 721)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 18)
        Me.Label16.TabIndex = 42
        Me.Label16.Tag = ""
        Me.Label16.Text = "Autres "
        '
        'TxtDt
        '
        Me.TxtDt.Font = New System.Drawing.Font("Lato", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDt.Location = New System.Drawing.Point(74, 133)
        Me.TxtDt.Name = "TxtDt"
        Me.TxtDt.Size = New System.Drawing.Size(130, 27)
        Me.TxtDt.TabIndex = 13
        Me.TxtDt.Text = "Date"
        Me.TxtDt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPat
        '
        Me.TxtPat.Font = New System.Drawing.Font("Lato", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPat.Location = New System.Drawing.Point(283, 133)
        Me.TxtPat.Name = "TxtPat"
        Me.TxtPat.Size = New System.Drawing.Size(200, 27)
        Me.TxtPat.TabIndex = 1
        Me.TxtPat.Text = "Patient"
        Me.TxtPat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Lato Black", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(253, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Demande de bilan"
        '
        'PrintDocument1
        '
        '
        'FrmBilan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1171, 796)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "FrmBilan"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Demande de bilan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Pan1.ResumeLayout(False)
        Me.Pan2.ResumeLayout(False)
        Me.Pan2.PerformLayout()
        Me.Pan3.ResumeLayout(False)
        Me.Pan3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents CmdPrint As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents Pan1 As Panel
    Friend WithEvents Pan2 As Panel
    Friend WithEvents TxtPat As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents TxtDt As Label
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents CheckBox21 As CheckBox
    Friend WithEvents CheckBox22 As CheckBox
    Friend WithEvents CheckBox18 As CheckBox
    Friend WithEvents CheckBox17 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents Label16 As Label
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox27 As CheckBox
    Friend WithEvents CheckBox44 As CheckBox
    Friend WithEvents CheckBox40 As CheckBox
    Friend WithEvents CheckBox43 As CheckBox
    Friend WithEvents CheckBox37 As CheckBox
    Friend WithEvents CheckBox36 As CheckBox
    Friend WithEvents CheckBox35 As CheckBox
    Friend WithEvents CheckBox33 As CheckBox
    Friend WithEvents CheckBox30 As CheckBox
    Friend WithEvents CheckBox29 As CheckBox
    Friend WithEvents CheckBox28 As CheckBox
    Friend WithEvents CheckBox26 As CheckBox
    Friend WithEvents CheckBox25 As CheckBox
    Friend WithEvents CheckBox53 As CheckBox
    Friend WithEvents CheckBox47 As CheckBox
    Friend WithEvents CheckBox45 As CheckBox
    Friend WithEvents CheckBox46 As CheckBox
    Friend WithEvents CheckBox56 As CheckBox
    Friend WithEvents CheckBox55 As CheckBox
    Friend WithEvents CheckBox54 As CheckBox
    Friend WithEvents CheckBox49 As CheckBox
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents CheckBox23 As CheckBox
    Friend WithEvents CheckBox59 As CheckBox
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents CheckBox51 As CheckBox
    Friend WithEvents CheckBox41 As CheckBox
    Friend WithEvents CheckBox38 As CheckBox
    Friend WithEvents CheckBox48 As CheckBox
    Friend WithEvents CheckBox39 As CheckBox
    Friend WithEvents CheckBox31 As CheckBox
    Friend WithEvents CheckBox50 As CheckBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents CmdB1 As Button
    Friend WithEvents CmdB2 As Button
    Friend WithEvents CmdB3 As Button
    Friend WithEvents CmdB4 As Button
    Friend WithEvents CmdB5 As Button
    Friend WithEvents CmdB7 As Button
    Friend WithEvents CmdB8 As Button
    Friend WithEvents CmdB9 As Button
    Friend WithEvents CmdB10 As Button
    Friend WithEvents Pan3 As Panel
End Class
