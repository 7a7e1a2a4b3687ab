' Saves the settings form to the Config table, then refreshes the clinic's web links and shared
' settings, and creates per-user app codes through WebSend. The save handler writes every setting
' in one parameterised UPDATE, starts CheckId_Clinic without awaiting it, and then reloads
' PublicVar. CheckId_Clinic asks WebSend for three links and draws each one as a QR code. The
' app-code handler needs a saved user and an existing clinic before it registers a new code and
' re-saves the user.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports System.Net.Http
Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    Private Async Sub CmdSaceCFG_Click(sender As Object, e As EventArgs) Handles CmdSaceCFG.Click


        ' Val reads only the leading digits, so "12abc" gives 12 and an empty box gives 0.
        ' CheckId_Clinic later uses Integer.TryParse on the same text, which rejects "12abc" and
        ' turns it red.
        PublicVar.IdClinic = Val(TxtCfg23.Text)

        Dim sqlReq As String

        ' With no WHERE clause, every row of Config gets these values.
        sqlReq = "
                UPDATE Config SET
                    cfg1=@cfg1, cfg2=@cfg2, cfg3=@cfg3, cfg4=@cfg4, cfg5=@cfg5,
                    cfg6=@cfg6, cfg7=@cfg7, cfg8=@cfg8, cfg9=@cfg9,
                    cfg10=@cfg10, cfg11=@cfg11, cfg12=@cfg12, cfg13=@cfg13,
                    cfg14=@cfg14, cfg15=@cfg15, cfg16=@cfg16, cfg17=@cfg17,
                    cfg18=@cfg18, cfg19=@cfg19, cfg20=@cfg20,
                    cfg21=@cfg21, cfg22=@cfg22, cfg23=@cfg23, cfg24=@cfg24,
                    cfg25=@cfg25, cfg26=@cfg26, cfg27=@cfg27, cfg28=@cfg28 "

        Using con As New SqlConnection(PublicVar.DataSRC)
            Using cmd As New SqlCommand(sqlReq, con)
                ' SqlClient matches parameters by name, so the order they are added in does not
                ' matter.
                cmd.Parameters.AddWithValue("@cfg1", TxtCfg1.Text)
                cmd.Parameters.AddWithValue("@cfg2", TxtCfg2.Text)
                cmd.Parameters.AddWithValue("@cfg3", TxtCfg3.Text)
                cmd.Parameters.AddWithValue("@cfg4", TxtCfg4.Text)
                cmd.Parameters.AddWithValue("@cfg5", TxtCfg5.Text)
                cmd.Parameters.AddWithValue("@cfg6", TxtCfg6.Text)
                cmd.Parameters.AddWithValue("@cfg7", TxtCfg7.Text)
                cmd.Parameters.AddWithValue("@cfg8", TxtCfg8.Text)
                cmd.Parameters.AddWithValue("@cfg9", TxtCfg9.Text)
                cmd.Parameters.AddWithValue("@cfg22", TxtCFG22.Text)
                cmd.Parameters.AddWithValue("@cfg23", PublicVar.IdClinic)
                cmd.Parameters.AddWithValue("@cfg24", TxtCfg24.Text)
                cmd.Parameters.AddWithValue("@cfg25", TxtCfg25.Text)
                ' Check boxes are stored as 1 or 0.
                cmd.Parameters.AddWithValue("@cfg10", If(TxtCFG10.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg11", If(TxtCFG11.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg12", If(TxtCFG12.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg13", If(TxtCFG13.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg14", If(TxtCFG14.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg15", If(TxtCFG15.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg16", If(TxtCFG16.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg17", If(TxtCFG17.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg18", If(TxtCFG18.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg19", If(TxtCFG19.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg20", If(TxtCFG20.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg21", If(TxtCFG21.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@cfg28", If(TxtCfg28.Checked, 1, 0))
                ' Val turns non-numeric text into 0.
                cmd.Parameters.AddWithValue("@cfg26", Val(TxtCfg26.Text))
                cmd.Parameters.AddWithValue("@cfg27", Val(TxtCfg27.Text))
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using

        ' Without Await, this call returns at its first pending web request, so the PublicVar
        ' reload below starts while the QR fields are still filling in.
        Call CheckId_Clinic()

        ' 2. Recharger publicvar
        Await PublicVar.LoadPublicVarAsync()

    End Sub

    'generer  qr 
    Private Async Function CheckId_Clinic() As Task
        ' The colour shows the state: black while checking, red for an unparsable id or a failed
        ' booking link, green once the booking link arrives.
        TxtCfg23.ForeColor = Color.Black
        Dim clinicId As Integer


        If Not Integer.TryParse(TxtCfg23.Text, clinicId) Then
            TxtCfg23.ForeColor = Color.Red
            Exit Function
        End If
        ' === QR Lien RDV (toujours généré) ===
        Dim urlRdv As String = String.Empty
        ' Each link has its own Try, so one failed request does not stop the other two.
        Try
            urlRdv = Await WebSend.GenererLienRDV(clinicId)
            TxtCFG30.Text = urlRdv
            TxtCfg23.ForeColor = Color.Green
            If Not String.IsNullOrEmpty(urlRdv) Then
                GenerateQR(urlRdv, QRRdv)
            End If

        Catch ex As Exception
            TxtCFG30.Text = "Erreur RDV"
            TxtCfg23.ForeColor = Color.Red
        End Try


        ' === QR Lien Avis (toujours généré) ===
        Dim urlAvis As String = String.Empty
        ' A failure here changes only the link text, never the id colour.
        Try
            urlAvis = Await WebSend.GenererLienAvis(clinicId)
            TxtCFG32.Text = urlAvis
            If Not String.IsNullOrEmpty(urlAvis) Then
                GenerateQR(urlAvis, QRAVIS)
            End If
        Catch ex As Exception
            TxtCFG32.Text = "Erreur Avis"
        End Try

        ' === QR Lien dossier patient ===
        Try
            TxtCFG31.Text = Await WebSend.GenererLienDossier(clinicId)
            If TxtCFG31.Text <> "" Then GenerateQR(TxtCFG31.Text, QRNP)
        Catch ex As Exception
            TxtCFG31.Text = "Erreur Dossier"
        End Try
    End Function


    'CREER CODE APP
    Private Async Sub CmdNewCodeApp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdNewCodeApp.Click
        ' Val returns 0 for an empty label, which counts as an unsaved user.
        If Val(lblUserNum.Text) = 0 Then
            MsgBox("Veuillez enregistrer les informations de l'utilisateur avant de générer son code d’application.", vbExclamation)
            Exit Sub
        End If

        If Val(PublicVar.IdClinic) = 0 Then
            MsgBox("Aucun Code Clinique disponible.")
            Exit Sub
        End If

        ' These guards run before the wait cursor is set, so exiting here leaves the cursor
        ' unchanged.
        Dim existeMed = Await WebSend.ExistClinicAsync(CInt(PublicVar.IdClinic))
        If Not existeMed Then
            MsgBox("Le code clinique n'existe pas.")
            Exit Sub
        End If

        ' Index 0 maps to status 1. With no selection, the index is -1 and the status is 0.
        Dim Statu = TxtU2.SelectedIndex + 1
        If TxtU3.Text <> "" Then
            ' Confirmation is asked only when the user already has a code.
            If MsgBox("Voulez-vous créer un nouveau code App pour ce compte ?" & vbCrLf & "Si ce code existe déjà chez un utilisateur, il sera remplacé par le nouveau.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim codeApp As String
' Codes are drawn again until ExistMedAsync reports one that is not in use.
generateCode:
        codeApp = GenererCode6Chiffres()

        Dim existeMed1 = Await WebSend.ExistMedAsync(CInt(codeApp))
        If existeMed1 Then
            GoTo generateCode
        End If
        TxtU3.Text = codeApp

        ' If this returns False, no message is shown and the user is not re-saved, but the new
        ' code stays in TxtU3.
        Dim success = Await WebSend.UpSertAsync(CInt(PublicVar.IdClinic), CInt(TxtU3.Text), TxtU0.Text, Statu)

        If success Then
            MsgBox("Enregistrement effectué avec succès.")
            ' Re-saves the user so the local record stores the new code.
            Call CmdUserSave_Click(Nothing, EventArgs.Empty)
        End If
        Me.Cursor = Cursors.Default

    End Sub

    'ACTUALIZATION LISTE REF DELL
    Private Async Sub TabDells_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TabDells.Click

        ' The reference list is reloaded only when the first tab is selected.
        If TabDells.SelectedIndex = 0 Then

            Call FlexDelsRef()

        End If

    End Sub


End Class
