' Shows one waiting-list entry chosen by NumAtt. On load, the panel is centred and today's Attente
' row with that number fills three text boxes. The send button sets that row's inrdv to 0 and
' closes the form.
Imports System.Data.SqlClient
Public Class FrmCallAtt
    ''' <summary>
    ''' Must be set before the form is shown, because Load uses it to query Attente and the button
    ''' uses it to update the row.
    ''' </summary>
    Public NumAtt
    Private Sub CmdMDiag_Click(sender As Object, e As EventArgs) Handles CmdSendPat.Click
        PublicVar.SSQL = "Update Attente set inrdv=0 where num=@num"
        Using CONVERS As New SqlConnection(PublicVar.DataSRC)
            CONVERS.Open()
            Using CmdVers As New SqlCommand(PublicVar.SSQL, CONVERS)
                CmdVers.Parameters.AddWithValue("@num", NumAtt)
                CmdVers.ExecuteNonQuery()
            End Using
        End Using
        Me.Close()
    End Sub

    Private Sub FrmCallAtt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = FrmMain.Icon
        ' Integer division by 2 splits the spare client space evenly; a 600-wide client area and a
        ' 200-wide panel give X = 200.
        Dim centerX As Integer = (Me.ClientSize.Width - pnl1.Width) \ 2
        Dim centerY As Integer = (Me.ClientSize.Height - pnl1.Height) \ 2
        ' Set the location of the panel to the center coordinates
        pnl1.Location = New Point(centerX, centerY)
        LoadPatinfo()
    End Sub
    Private Sub LoadPatinfo()
        If NumAtt.ToString <> "" Then
            PublicVar.SSQL = "SELECT  * from attente
                WHERE CONVERT(date, Attente.hin) = CONVERT(date, GETDATE()) AND Attente.num='" & NumAtt.ToString().Replace("'", "''") & "' ORDER BY Attente.hin"
            Conn(PublicVar.DataSRC, PublicVar.SSQL)
            PublicVar.RD.Read()
            If PublicVar.RD.HasRows Then
                TxtPat.Text = PublicVar.RD(2).ToString()
                TxtMot.Text = PublicVar.RD(3).ToString()
                TxtDoc.Text = PublicVar.RD(4).ToString()

            End If
        End If
    End Sub
End Class
