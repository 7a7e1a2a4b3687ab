' Handles the cash-desk grid. Editing column 6 of a row logs the row through SaveSaved, writes the
' amount to Soins, can print a receipt, sends cash data through WebSend.SendCash and reloads the
' grid. The configuration button shows its menu at the cursor and reloads shared settings.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

Partial Public Class FrmCaisse
    Inherits System.Windows.Forms.Form

    Private Async Sub FlexCaisse_AfterEdit(sender As Object, e As RowColEventArgs) Handles FlexCaisse.AfterEdit
        Try
            With FlexCaisse
                Dim CodeAct As String = .TextMatrix(.Row, 0)
                ' Only column 6 of a data row whose first cell is a nonzero number is processed;
                ' header row 0 and other columns leave without touching the database.
                If Val(CodeAct) = 0 OrElse .Row < 1 OrElse .Col <> 6 Then Exit Sub
                Dim Saved
                With FlexCaisse
                    For c As Integer = 0 To .Cols - 1
                        Saved &= " | " & .TextMatrix(.Row, c)
                    Next
                    SaveSaved("Soin", Saved)
                End With
                Dim Vers As Decimal = ValDec(.Text)
                ' The CASE reads vers as it was before this UPDATE, so Modif keeps the agent and
                ' the previous amount: an old vers of 50 gives agent + ' 50', an old vers of 0
                ' gives an empty string.
                PublicVar.SSQL = "UPDATE Soins SET vers =@vers, agent =@agent,
                Modif = CASE 
                WHEN vers <> 0 
                THEN @agent + ' ' + CAST(vers AS VARCHAR) 
                ELSE ''
                END
                WHERE num =@num"
                Using CONVERS As New SqlConnection(PublicVar.DataSRC)
                    Using CmdVers As New SqlCommand(PublicVar.SSQL, CONVERS)
                        CmdVers.Parameters.AddWithValue("@agent", "" & PublicVar.UserName)
                        CmdVers.Parameters.AddWithValue("@num", CodeAct)
                        CmdVers.Parameters.AddWithValue("@vers", Vers)
                        CONVERS.Open() : CmdVers.ExecuteNonQuery()
                    End Using
                End Using
                If OpsTK.Checked Then BonVersCmd()
                Dim _check As Boolean = Await WebSend.SendCash()
                LoadCaisse()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs whether the update succeeded or an error message was shown.
        Enabled = True
    End Sub
    Private Async Sub CMDCfg_Click(sender As Object, e As EventArgs) Handles CMDCfg.Click
        MenuCFG.Show(MousePosition.X, MousePosition.Y)
        Await PublicVar.LoadPublicVarAsync()
    End Sub
    Private Async Sub SendData()
        Try
            Dim _check As Boolean = Await WebSend.SendCash()
        Catch ex As Exception

        End Try

    End Sub
End Class
