' Thème sombre: couleurs partagées et recoloration d'un formulaire quand IsDark est actif.
Public Module DarkTheme
    Public PanClr As Color = Color.FromArgb(37, 37, 38)
    Public TxtClr As Color = Color.FromArgb(230, 230, 230)
    Public TxtClr2 As Color = Color.FromArgb(62, 62, 66)
    Public TxtClr3 As Color = Color.Orange
    Public TxtBoxClr As Color = Color.FromArgb(51, 51, 55)

    Public Sub ApplyDarkTheme(frm As Form)
        If Not IsDark Then Exit Sub
        frm.BackColor = PanClr
        frm.ForeColor = TxtClr
        ApplyControls(frm.Controls)
    End Sub

    Private Sub ApplyControls(ctrls As Control.ControlCollection)
        For Each c As Control In ctrls
            If TypeOf c Is TextBoxBase OrElse TypeOf c Is ComboBox OrElse TypeOf c Is ListBox OrElse TypeOf c Is ListView Then
                c.BackColor = TxtBoxClr : c.ForeColor = TxtClr
            ElseIf Not (TypeOf c Is Button OrElse TypeOf c Is PictureBox) Then
                ' Les boutons et images gardent leurs couleurs; les fonds transparents restent transparents
                If c.BackColor <> Color.Transparent Then c.BackColor = PanClr
                c.ForeColor = TxtClr
            End If
            If c.HasChildren Then ApplyControls(c.Controls)
        Next
    End Sub
End Module
