''' <summary>
''' Form that, when loaded, uses the same window icon as FrmMain.
''' </summary>
Public Class FrmDicom
    Private Sub FrmDicom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' My.Forms.FrmMain returns FrmMain's default instance, creating it if none exists.
        Me.Icon = My.Forms.FrmMain.Icon
    End Sub
End Class
