''' <summary>
''' Impression sous Mono : libgdiplus place et dimensionne le texte comme si l'unité de page était
''' le point, alors que les traits suivent l'unité Display (centièmes de pouce).
''' </summary>
Public Module ImpressionMono
    ''' <summary>En tête de PrintPage : sous Mono, dessin en points à l'échelle 0,72 (texte et traits en centièmes de pouce).</summary>
    Public Sub UnitesImpression(G As Graphics)
        ' Le même Graphics sert à toutes les pages : matrice posée, pas cumulée
        If Type.GetType("Mono.Runtime") IsNot Nothing Then G.PageUnit = GraphicsUnit.Point : G.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
    End Sub
End Module
