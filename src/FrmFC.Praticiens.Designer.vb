Partial Class FrmFC
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    

    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlexPatAdr As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents FlexPatGrp As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents PanelEx10 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtCH5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents CmdChargeDel As System.Windows.Forms.Button
    Friend WithEvents CmdChargeSave As System.Windows.Forms.Button
    Friend WithEvents CmdChargeNew As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TxtCH6 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents CmdHistoExport As System.Windows.Forms.Button
    Friend WithEvents CmdChrHistoFind As System.Windows.Forms.Button
    Friend WithEvents PanelEx11 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtCHH4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents PanelEx13 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TxtCHH5 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents CmdFactPrint1 As System.Windows.Forms.Button
    Friend WithEvents CmdFactSave1 As System.Windows.Forms.Button
    Friend WithEvents CmdFactNew As System.Windows.Forms.Button
    Friend WithEvents FlexFact0 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents CmdMed As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Flayot2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TxtSM1 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TxtSM2 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TxtSM3 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents PanelEx15 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx14 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtSM4 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents PanelEx17 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PicDocCharge As System.Windows.Forms.PictureBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents MenuDocCharge As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuDocChargeOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDocChargeDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDocChargeImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDocChargeBrowse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDocChargeScan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtSM5 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents PanelEx16 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents FlexSM As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
#End Region

End Class
