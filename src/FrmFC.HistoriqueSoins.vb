' Loads a patient's care history into a DataTable by joining each non-deleted Soins row for the
' number typed in TxtFact0 to its CoutVersReste totals and to the Soins row whose num equals its
' num0, sorted by date.
Imports System.Data.SqlClient

Partial Public Class FrmFC
    Inherits System.Windows.Forms.Form

    Private Async Function ChargerHistoGLBAsync() As Task(Of DataTable)
        Dim dt As New DataTable()
        ' The GROUP BY lists every selected column without aggregates, so identical rows produced
        ' by the joins collapse to one.
        Dim sql As String = "
        SELECT 
            S1.dates AS Date,
            S.typess AS Type,
            CONCAT(S1.trt, ' ', S1.dent) AS Soin,
            CVR.Total,
            CVR.Reste,
            S.num0
        FROM Soins S
        INNER JOIN CoutVersReste CVR 
            ON S.num0 = CVR.num0 AND S.codep = CVR.codep
        INNER JOIN Soins S1 
            ON S.num0 = S1.num AND S.codep = S1.codep
        WHERE S.codep = @NPAT 
          AND S.del = 0
        GROUP BY 
            S1.dates, S.typess, S1.trt,
            CVR.Total, CVR.Reste,
            S.num0, S1.dent
        ORDER BY Date"

        Using cnx As New SqlConnection(DataSRC)
            Using cmd As New SqlCommand(sql, cnx)
                cmd.CommandTimeout = 120
                ' Val reads leading digits only, so "12abc" queries patient 12 and blank text
                ' queries 0.
                cmd.Parameters.AddWithValue("@NPAT", Val(TxtFact0.Text))
                Await cnx.OpenAsync()
                Using reader = Await cmd.ExecuteReaderAsync()
                    dt.Load(reader)
                End Using
            End Using
        End Using

        Return dt
    End Function

End Class
