''' <summary>
''' Result starts as No, so closing through the title bar counts as No.
''' </summary>
Public Class FrmConfirm
    Public Property Result As DialogResult = DialogResult.No

    Public Sub New(Optional message As String = "Êtes-vous sûr de vouloir continuer ?")
        ' Initialise les composants du formulaire
        InitializeComponent()
        ' Message initial
        Me.LblMessage.Text = message

        ' Générer l’icône Question depuis SystemIcons
        Me.PicIcon.Image = SystemIcons.Question.ToBitmap()

    End Sub

    ' LORSQUE L'UTILISATEUR CLIQUE SUR "OUI"
    Private Sub BtnYes_Click(sender As Object, e As EventArgs) Handles BtnYes.Click
        ' Result mirrors DialogResult, so callers can read either one after the form closes.
        Me.Result = DialogResult.Yes
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    ' LORSQUE L'UTILISATEUR CLIQUE SUR "NON"
    Private Sub BtnNo_Click(sender As Object, e As EventArgs) Handles BtnNo.Click
        Me.Result = DialogResult.No
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub

End Class
