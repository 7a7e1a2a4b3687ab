''' <summary>
''' Impression sous Mono : libgdiplus place et dimensionne le texte comme si l'unité de page était
''' le point, alors que les traits suivent l'unité Display (centièmes de pouce).
''' </summary>
Public Module ImpressionMono
    Private ReadOnly SousMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

    ''' <summary>En tête de PrintPage : sous Mono, dessin en points à l'échelle 0,72 (texte et traits en centièmes de pouce).</summary>
    Public Sub UnitesImpression(G As Graphics)
        ' Le même Graphics sert à toutes les pages : matrice posée, pas cumulée
        If SousMono Then G.PageUnit = GraphicsUnit.Point : G.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
    End Sub

    ''' <summary>Après DrawToBitmap : Mono n'y dessine que le contrôle lui-même, ses enfants sont ajoutés ici.</summary>
    Public Sub DessinerEnfants(C As Control, Img As Bitmap)
        If Not SousMono Then Exit Sub
        Using G = Graphics.FromImage(Img)
            DessinerEnfants(C, G, 0, 0)
        End Using
    End Sub

    Private Sub DessinerEnfants(C As Control, G As Graphics, X As Integer, Y As Integer)
        ' Du dernier au premier : le premier de la collection est au premier plan
        For I = C.Controls.Count - 1 To 0 Step -1
            Dim E = C.Controls(I)
            If Not E.Visible OrElse E.Width = 0 OrElse E.Height = 0 Then Continue For
            Using B As New Bitmap(E.Width, E.Height)
                E.DrawToBitmap(B, New Rectangle(0, 0, E.Width, E.Height))
                G.DrawImage(B, X + E.Left, Y + E.Top, E.Width, E.Height)
            End Using
            DessinerEnfants(E, G, X + E.Left, Y + E.Top)
        Next
    End Sub
End Module
