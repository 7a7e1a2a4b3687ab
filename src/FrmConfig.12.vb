Imports System.IO

Partial Public Class FrmConfig

    ''' <summary>
    ''' Liste des éléments supprimés : une ligne par entrée des journaux \\Serveur\Fennedex\deleted\*.txt
    ''' écrits par SaveDeleted.
    ''' </summary>
    Private Sub FlexDelsRef()
        Dim DT As New DataTable
        DT.Columns.Add("Type")
        DT.Columns.Add("Détail")
        Try
            For Each F In Directory.GetFiles("\\" & ServerName & "\Fennedex\deleted", "*.txt")
                For Each L In File.ReadAllLines(F)
                    If Trim(L) <> "" Then DT.Rows.Add(Path.GetFileNameWithoutExtension(F), L)
                Next
            Next
        Catch ex As Exception
        End Try
        With FlexDels
            .DataSource = DT
            .TextMatrix(0, 0) = "Type"
            .ColWidth(0) = FlexDels.Width * 0.1
            .TextMatrix(0, 1) = "Détail"
            .ColWidth(1) = FlexDels.Width * 0.88
            .Row = 0
        End With
    End Sub
End Class
