Partial Class FrmConfig
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label30 As Label
    Friend WithEvents TxtLaboApp As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents LblLabo As Label
    Friend WithEvents TxtLaboTel As TextBox
    Friend WithEvents TxtLaboType As ComboBox
    Friend WithEvents TxtLaboAdr As TextBox
    Friend WithEvents TxtLaboNom As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents FlexSTS As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents CmdSaceCFG As Button
    Friend WithEvents CmdUserAdd As Button
    Friend WithEvents CmdUserSave As Button
    Friend WithEvents CmdUserDelete As Button
    Friend WithEvents CmdSoinSave As Button
    Friend WithEvents CmdSoindAdd As Button
    Friend WithEvents CmdDelFour As Button
    Friend WithEvents CmdSaveFour As Button
    Friend WithEvents CmdNewFour As Button
    Friend WithEvents CmdSoinDel As Button
    Friend WithEvents FlexSoins As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents TxtU6 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TxtU5 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents TxtU4 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents CmdSendRep As Button
    Friend WithEvents TabTypeS As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents TAB5 As TabPage
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents DataCmdImport As Button
    Friend WithEvents DataTxt1 As TextBox
    Friend WithEvents DataCmdOpen As Button
    Friend WithEvents DataImporter As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Pgr As System.Windows.Forms.ProgressBar
    Friend WithEvents DownloadPB1 As FrmConfig.Progression

    ' Barre de progression des étapes de l'import : Value1 en pourcentage.
    Public Class Progression
        Inherits System.Windows.Forms.ProgressBar
        Public Property Value1 As Integer
            Get
                Return Value
            End Get
            Set(V As Integer)
                Value = Math.Max(0, Math.Min(100, V))
            End Set
        End Property
    End Class
    Friend WithEvents LblPrg As System.Windows.Forms.Label
    Friend WithEvents BKGUploadData As System.ComponentModel.BackgroundWorker
    Friend WithEvents OrdoPerso As GroupBox
    Friend WithEvents TxtCfg9 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtCfg29 As RadioButton
    Friend WithEvents TxtCfg28 As RadioButton
    Friend WithEvents OrdoStand As GroupBox
    Friend WithEvents Label11 As Label
    Friend WithEvents CmdOrdoTestPrint As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TxtCFG18 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TxtCFG20 As System.Windows.Forms.CheckBox
    Friend WithEvents TxtCFG21 As System.Windows.Forms.CheckBox
    Friend WithEvents TxtCFG19 As System.Windows.Forms.CheckBox
End Class
