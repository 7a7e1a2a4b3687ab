Imports System.Data.SqlClient

''' <summary>
''' Fenêtre principale : connexion de l'utilisateur, puis accès aux modules. Elle surveille aussi
''' la salle d'attente et affiche FrmCallAtt quand un patient est appelé (Attente.inrdv = 1).
''' </summary>
Public Class FrmMain

    Private Async Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Await LoadPublicVarAsync()
        ' Sans base de données, le diagnostic de connexion prend la main ("Fermer" quitte le programme).
        If Not TestConnexion() Then FrmErrConnect.ShowDialog()
        TxtUser.Focus()
    End Sub

    Private Function TestConnexion() As Boolean
        Try
            Using C As New SqlConnection(DataSRC)
                C.Open()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub CmdLogin_Click(sender As Object, e As EventArgs) Handles CmdLogin.Click
        If Not Login(TxtUser.Text, TxtPass.Text) Then
            TxtPass.Text = ""
            MsgBox("Nom d'utilisateur ou mot de passe incorrect.", vbCritical + vbOKOnly)
            Exit Sub
        End If
        TxtPass.Text = ""
        PanLogin.Visible = False
        TimerAtt.Enabled = True
        ' Le caissier arrive sur la caisse, le call center sur le planning : fermer ces fenêtres quitte le programme.
        Select Case UserType
            Case 6
                Me.Hide()
                FrmCaisse.Show()
            Case 7
                Me.Hide()
                FrmRDV.Show()
            Case Else
                PanMenu.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Vérifie le nom et le mot de passe d'un compte actif de Profils, renseigne UserName et UserType
    ''' et note la connexion dans UserLog (historique d'accès de FrmConfig).
    ''' </summary>
    Public Function Login(Nom As String, Mdp As String) As Boolean
        Using C As New SqlConnection(DataSRC)
            C.Open()
            Using Cmd As New SqlCommand("SELECT nom, type FROM Profils WHERE nom = @nom AND mdp = @mdp AND active = 1", C)
                Cmd.Parameters.AddWithValue("@nom", Trim(Nom))
                Cmd.Parameters.AddWithValue("@mdp", Mdp)
                Using R = Cmd.ExecuteReader()
                    If Not R.Read() Then Return False
                    UserName = R("nom").ToString
                    UserType = CInt(R("type"))
                End Using
            End Using
            Using Cmd As New SqlCommand("INSERT INTO UserLog (userlog, datelog, timelog, pc) VALUES (@u, @d, @t, @pc)", C)
                Cmd.Parameters.AddWithValue("@u", UserName)
                Cmd.Parameters.AddWithValue("@d", Date.Today)
                Cmd.Parameters.AddWithValue("@t", Date.Now.ToString("HH:mm:ss"))
                Cmd.Parameters.AddWithValue("@pc", Environment.MachineName)
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        Return True
    End Function

    ' Un patient appelé depuis la salle d'attente s'affiche en plein écran jusqu'à son envoi.
    Private Sub TimerAtt_Tick(sender As Object, e As EventArgs) Handles TimerAtt.Tick
        If FrmCallAtt.Visible Then Exit Sub
        Try
            Using C As New SqlConnection(DataSRC)
                C.Open()
                Using Cmd As New SqlCommand("SELECT TOP 1 num FROM Attente WHERE inrdv = 1 AND hin >= @d ORDER BY hin", C)
                    Cmd.Parameters.AddWithValue("@d", Date.Today)
                    Dim N = Cmd.ExecuteScalar()
                    If N Is Nothing OrElse IsDBNull(N) Then Exit Sub
                    FrmCallAtt.NumAtt = N
                End Using
            End Using
            FrmCallAtt.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdPat_Click(sender As Object, e As EventArgs) Handles CmdPat.Click
        FromFrm = "PAT"
        FrmListPat.ShowDialog()
        If FrmPat.NPAT <> "" Then
            FrmPat.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub CmdRDV_Click(sender As Object, e As EventArgs) Handles CmdRDV.Click
        FrmRDV.Show()
        Me.Hide()
    End Sub

    Private Sub CmdAtt_Click(sender As Object, e As EventArgs) Handles CmdAtt.Click
        FrmAtt2.ShowDialog()
    End Sub

    Private Sub CmdCaisse_Click(sender As Object, e As EventArgs) Handles CmdCaisse.Click
        FrmCaisse.Show()
        Me.Hide()
    End Sub

    Private Sub CmdFC_Click(sender As Object, e As EventArgs) Handles CmdFC.Click
        FrmFC.Show()
        Me.Hide()
    End Sub

    Private Sub CmdPharm_Click(sender As Object, e As EventArgs) Handles CmdPharm.Click
        FrmPharm.Show()
        Me.Hide()
    End Sub

    Private Sub CmdCmd_Click(sender As Object, e As EventArgs) Handles CmdCmd.Click
        FrmCmd.ShowDialog()
    End Sub

    Private Sub CmdQDep_Click(sender As Object, e As EventArgs) Handles CmdQDep.Click
        FrmQDep.ShowDialog()
    End Sub

    Private Sub CmdWeb_Click(sender As Object, e As EventArgs) Handles CmdWeb.Click
        FrmWebRDV.Show()
    End Sub

    Private Sub CmdDicom_Click(sender As Object, e As EventArgs) Handles CmdDicom.Click
        FrmDicomServer.Show()
    End Sub

    Private Sub CmdBio_Click(sender As Object, e As EventArgs) Handles CmdBio.Click
        FrmBio.ShowDialog()
    End Sub

    Private Sub CmdConfig_Click(sender As Object, e As EventArgs) Handles CmdConfig.Click
        FrmConfig.Show()
        Me.Hide()
    End Sub
End Class
