Imports ClosedXML.Excel
Imports C1.Win.C1FlexGrid

''' <summary>
''' Export d'une grille vers un classeur Excel (.xlsx) : lignes et colonnes visibles, texte affiché.
''' </summary>
Public Module Export
    Public Sub ExportToExcel(Grid As C1FlexGrid)
        ' Converting to the Classic grid gives RowHidden, ColWidth and TextMatrix; a grid of
        ' another runtime type makes this line throw.
        Dim G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic = Grid
        ' The suggested name is the grid's name plus the date and time to the minute.
        Using Dlg As New SaveFileDialog With {.Filter = "Classeur Excel (*.xlsx)|*.xlsx", .FileName = G.Name & "-" & Date.Now.ToString("yyyyMMdd-HHmm") & ".xlsx"}
            If Dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            Using WB As New XLWorkbook()
                Dim WS = WB.Worksheets.Add("Export")
                ' L and K start at 0 and are raised before use, giving ClosedXML's 1-based
                ' positions. Skipped rows leave no gap, so with grid row 1 hidden, grid row 2
                ' lands on sheet row 2.
                Dim L As Integer = 0
                For R As Integer = 0 To G.Rows - 1
                    If G.RowHidden(R) Then Continue For
                    L += 1
                    Dim K As Integer = 0
                    For C As Integer = 0 To G.Cols - 1
                        If G.ColHidden(C) OrElse G.ColWidth(C) = 0 Then Continue For
                        K += 1
                        Dim V = G.TextMatrix(R, C)
                        ' Les nombres restent des nombres dans le classeur.
                        If R >= G.FixedRows AndAlso IsNumeric(V) Then WS.Cell(L, K).Value = CDbl(V) Else WS.Cell(L, K).Value = CStr(V)
                    Next
                    ' Fixed rows are exported as bold text and are never converted to numbers.
                    If R < G.FixedRows Then WS.Row(L).Style.Font.Bold = True
                Next
                WS.Columns().AdjustToContents()
                WB.SaveAs(Dlg.FileName)
            End Using
        End Using
    End Sub
End Module
