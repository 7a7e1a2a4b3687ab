''' <summary>
''' Menu contextuel de hauteur limitée : quand il contient plus d'éléments qu'il n'en affiche,
''' la molette de la souris fait défiler la liste.
''' </summary>
Public Class ScrollableContextMenuStrip
    Inherits ContextMenuStrip

    Private Const MaxVisibles As Integer = 15
    Private Premier As Integer = 0

    Protected Overrides Sub OnOpening(e As System.ComponentModel.CancelEventArgs)
        Premier = 0
        Defiler(0)
        MyBase.OnOpening(e)
    End Sub

    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        Defiler(If(e.Delta > 0, -1, 1))
        MyBase.OnMouseWheel(e)
    End Sub

    Private Sub Defiler(Pas As Integer)
        Premier = Math.Max(0, Math.Min(Premier + Pas, Items.Count - MaxVisibles))
        For I As Integer = 0 To Items.Count - 1
            Items(I).Visible = I >= Premier AndAlso I < Premier + MaxVisibles
        Next
    End Sub
End Class
