<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmPat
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
        Me.LblPat = New System.Windows.Forms.Label()
        Me.LblInfos = New System.Windows.Forms.Label()
        Me.LblSolde = New System.Windows.Forms.Label()
        Me.PanCmd = New System.Windows.Forms.FlowLayoutPanel()
        Me.CmdInfo = New System.Windows.Forms.Button()
        Me.CmdRDV = New System.Windows.Forms.Button()
        Me.CmdRappel = New System.Windows.Forms.Button()
        Me.CmdBilan = New System.Windows.Forms.Button()
        Me.CmdFact = New System.Windows.Forms.Button()
        Me.CmdIA = New System.Windows.Forms.Button()
        Me.CmdAutre = New System.Windows.Forms.Button()
        Me.FlexSoins = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.LblImg1 = New System.Windows.Forms.Label()
        Me.LblImg2 = New System.Windows.Forms.Label()
        Me.PrtPanelImg1 = New System.Windows.Forms.Panel()
        Me.PrtPanelImg2 = New System.Windows.Forms.Panel()
        CType(Me.FlexSoins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanCmd.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblPat
        '
        Me.LblPat.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.LblPat.Location = New System.Drawing.Point(12, 9)
        Me.LblPat.Name = "LblPat"
        Me.LblPat.Size = New System.Drawing.Size(600, 32)
        '
        'LblInfos
        '
        Me.LblInfos.Location = New System.Drawing.Point(14, 44)
        Me.LblInfos.Name = "LblInfos"
        Me.LblInfos.Size = New System.Drawing.Size(600, 22)
        '
        'LblSolde
        '
        Me.LblSolde.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblSolde.Location = New System.Drawing.Point(640, 12)
        Me.LblSolde.Name = "LblSolde"
        Me.LblSolde.Size = New System.Drawing.Size(340, 28)
        Me.LblSolde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanCmd
        '
        Me.PanCmd.Controls.AddRange(New System.Windows.Forms.Control() {Me.CmdInfo, Me.CmdRDV, Me.CmdRappel, Me.CmdBilan, Me.CmdFact, Me.CmdIA, Me.CmdAutre})
        Me.PanCmd.Location = New System.Drawing.Point(12, 72)
        Me.PanCmd.Name = "PanCmd"
        Me.PanCmd.Size = New System.Drawing.Size(970, 42)
        InitBouton(Me.CmdInfo, "CmdInfo", "Identité")
        InitBouton(Me.CmdRDV, "CmdRDV", "Rendez-vous")
        InitBouton(Me.CmdRappel, "CmdRappel", "Rappel")
        InitBouton(Me.CmdBilan, "CmdBilan", "Bilan")
        InitBouton(Me.CmdFact, "CmdFact", "Facture")
        InitBouton(Me.CmdIA, "CmdIA", "Analyse IA")
        InitBouton(Me.CmdAutre, "CmdAutre", "Autre patient")
        '
        'FlexSoins
        '
        Me.FlexSoins.FixedCols = 0
        Me.FlexSoins.Location = New System.Drawing.Point(12, 120)
        Me.FlexSoins.Name = "FlexSoins"
        Me.FlexSoins.Size = New System.Drawing.Size(600, 480)
        '
        'LblImg1
        '
        Me.LblImg1.Location = New System.Drawing.Point(625, 120)
        Me.LblImg1.Name = "LblImg1"
        Me.LblImg1.Size = New System.Drawing.Size(357, 20)
        Me.LblImg1.Text = "Photos"
        '
        'PrtPanelImg1
        '
        Me.PrtPanelImg1.AutoScroll = True
        Me.PrtPanelImg1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrtPanelImg1.Location = New System.Drawing.Point(625, 142)
        Me.PrtPanelImg1.Name = "PrtPanelImg1"
        Me.PrtPanelImg1.Size = New System.Drawing.Size(357, 210)
        '
        'LblImg2
        '
        Me.LblImg2.Location = New System.Drawing.Point(625, 365)
        Me.LblImg2.Name = "LblImg2"
        Me.LblImg2.Size = New System.Drawing.Size(357, 20)
        Me.LblImg2.Text = "Radios"
        '
        'PrtPanelImg2
        '
        Me.PrtPanelImg2.AutoScroll = True
        Me.PrtPanelImg2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrtPanelImg2.Location = New System.Drawing.Point(625, 387)
        Me.PrtPanelImg2.Name = "PrtPanelImg2"
        Me.PrtPanelImg2.Size = New System.Drawing.Size(357, 213)
        '
        'FrmPat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 612)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblPat, Me.LblInfos, Me.LblSolde, Me.PanCmd, Me.FlexSoins, Me.LblImg1, Me.PrtPanelImg1, Me.LblImg2, Me.PrtPanelImg2})
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Name = "FrmPat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dossier patient"
        CType(Me.FlexSoins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanCmd.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Private Sub InitBouton(B As System.Windows.Forms.Button, Nom As String, Texte As String)
        B.Name = Nom
        B.Text = Texte
        B.Size = New System.Drawing.Size(125, 34)
    End Sub

    Friend WithEvents LblPat As System.Windows.Forms.Label
    Friend WithEvents LblInfos As System.Windows.Forms.Label
    Friend WithEvents LblSolde As System.Windows.Forms.Label
    Friend WithEvents PanCmd As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents CmdInfo As System.Windows.Forms.Button
    Friend WithEvents CmdRDV As System.Windows.Forms.Button
    Friend WithEvents CmdRappel As System.Windows.Forms.Button
    Friend WithEvents CmdBilan As System.Windows.Forms.Button
    Friend WithEvents CmdFact As System.Windows.Forms.Button
    Friend WithEvents CmdIA As System.Windows.Forms.Button
    Friend WithEvents CmdAutre As System.Windows.Forms.Button
    Friend WithEvents FlexSoins As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents LblImg1 As System.Windows.Forms.Label
    Friend WithEvents LblImg2 As System.Windows.Forms.Label
    Friend WithEvents PrtPanelImg1 As System.Windows.Forms.Panel
    Friend WithEvents PrtPanelImg2 As System.Windows.Forms.Panel
End Class
