Imports System.Data.SqlClient

Partial Public Class FrmConfig
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Saves the user being edited: it checks the name and access type, sends the access type to
	''' the web service when an appointment id is given, then inserts or updates the Profils row and
	''' refreshes the user list.
	''' </summary>
	Private Async Sub CmdUserSave_Click(sender As Object, e As EventArgs) Handles CmdUserSave.Click
		Dim typeAccess As Integer
		Dim active As Integer = If(OpsACT.Checked = True, 1, 0)
		' The access type is the list index plus one, so the third entry (index 2) is stored as 3.
		' With no selection it becomes 0, and the check below stops the save.
		typeAccess = TxtU2.SelectedIndex + 1
		If Trim(TxtU0.Text) = "" Then
			MsgBox("Saisissez le nom d'utilisateur")
			TxtU0.Focus()
			Exit Sub
		End If

		If TxtU2.SelectedIndex < 0 Then
			MsgBox("Saisissez le type d'accès")
			TxtU2.Focus()
			Exit Sub
		End If

		' The web step runs only when both values are non-blank. Non-numeric text in TxtU3 makes
		' CInt throw, which the Catch reports, and the local save still goes on.
		If Not Trim(IdClinic.ToString) = "" AndAlso Not Trim(TxtU3.Text) = "" Then
			Try
				If Await WebSend.CheckAccessAsync(CInt(IdClinic), CInt(TxtU3.Text)) Then
					Await WebSend.UpdateMedWebType(IdClinic, Trim(TxtU3.Text), typeAccess)
				End If
			Catch ex As Exception
				MsgBox("Erreur lors de la mise à jour de l'accès web :" & vbCrLf & ex.Message, vbExclamation, "Erreur")

			End Try
		End If

		Using sqlCnx As New SqlConnection(CStr(DataSRC))
			sqlCnx.Open()
			' Vérifie si le nom est déjà pris
			Dim sqlCmdCheck As New SqlCommand("SELECT COUNT(*) FROM Profils WHERE Nom=@Nom AND num<>@Num", sqlCnx)
			sqlCmdCheck.Parameters.AddWithValue("@Nom", Trim(TxtU0.Text))
			' For a new user, num is 0 and no row is excluded, so any existing row with the same
			' name blocks the save. When editing, the user's own row is excluded so the name can
			' stay unchanged.
			sqlCmdCheck.Parameters.AddWithValue("@Num", If(lblUserNum.Text = "0", 0, CInt(lblUserNum.Text)))
			Dim count As Integer = CInt(sqlCmdCheck.ExecuteScalar())
			If count > 0 Then
				MsgBox("Ce nom d'utilisateur existe déjà !", vbCritical, "Erreur")
				' Leaving here still closes the connection because of the Using block.
				Exit Sub
			End If

			' A "0" in lblUserNum selects an insert; any other value is the num of the row being
			' edited.
			If lblUserNum.Text = "0" Then
				' INSERT
				Dim sqlCmdInsert As New SqlCommand(
				"
                INSERT INTO Profils (Nom, type, mdp, rdvapp, active, voip, telpro, telperso) 
                VALUES (@Nom, @Type, @Mdp, @RdvApp, @Active, @Voip, @TelPro, @TelPerso)", sqlCnx)

				sqlCmdInsert.Parameters.AddWithValue("@Nom", Trim(TxtU0.Text))
				sqlCmdInsert.Parameters.AddWithValue("@Type", typeAccess)
				sqlCmdInsert.Parameters.AddWithValue("@Mdp", Trim(TxtU1.Text))
				sqlCmdInsert.Parameters.AddWithValue("@RdvApp", Trim(TxtU3.Text))
				sqlCmdInsert.Parameters.AddWithValue("@Active", active)
				sqlCmdInsert.Parameters.AddWithValue("@Voip", Trim(TxtU4.Text))
				sqlCmdInsert.Parameters.AddWithValue("@TelPro", Trim(TxtU5.Text))
				sqlCmdInsert.Parameters.AddWithValue("@TelPerso", Trim(TxtU6.Text))
				sqlCmdInsert.ExecuteNonQuery()
			Else
				' UPDATE
				' Vérifier si le nom a changé
				Dim sqlCmdGet As New SqlCommand("SELECT Nom FROM Profils WHERE num=@Num", sqlCnx)
				sqlCmdGet.Parameters.AddWithValue("@Num", CInt(lblUserNum.Text))
				Dim oldNom As String = CStr(sqlCmdGet.ExecuteScalar())
				Dim newNom As String = Trim(TxtU0.Text)
				' The cascades and the Profils update run in this one transaction and are applied
				' together by the Commit below.
				Dim sqlTrans As SqlTransaction = sqlCnx.BeginTransaction()

				' Soins and Planning hold the user name in med, and Userlog holds it in userlog. A
				' rename is copied into those rows before Profils changes, and an unchanged name
				' skips this step.
				If oldNom <> newNom Then
					' Renommage détecté → mise à jour en cascade
					Dim sqlCmdCascadeSoins As New SqlCommand("UPDATE Soins SET med=@NewNom WHERE med=@OldNom", sqlCnx, sqlTrans)
					sqlCmdCascadeSoins.Parameters.AddWithValue("@NewNom", newNom)
					sqlCmdCascadeSoins.Parameters.AddWithValue("@OldNom", oldNom)
					sqlCmdCascadeSoins.ExecuteNonQuery()
					Dim sqlCmdCascadePlanning As New SqlCommand("UPDATE Planning SET med=@NewNom WHERE med=@OldNom", sqlCnx, sqlTrans)
					sqlCmdCascadePlanning.Parameters.AddWithValue("@NewNom", newNom)
					sqlCmdCascadePlanning.Parameters.AddWithValue("@OldNom", oldNom)
					sqlCmdCascadePlanning.ExecuteNonQuery()
					Dim sqlCmdCascadeLog As New SqlCommand("UPDATE Userlog SET userlog=@NewNom WHERE userlog=@OldNom", sqlCnx, sqlTrans)
					sqlCmdCascadeLog.Parameters.AddWithValue("@NewNom", newNom)
					sqlCmdCascadeLog.Parameters.AddWithValue("@OldNom", oldNom)
					sqlCmdCascadeLog.ExecuteNonQuery()
				End If

				Dim sqlCmdUpdate As New SqlCommand(
				"
                UPDATE Profils 
                SET Nom=@Nom, type=@Type, mdp=@Mdp, rdvapp=@RdvApp, active=@Active, 
                    voip=@Voip, telpro=@TelPro, telperso=@TelPerso 
                WHERE num=@Num", sqlCnx, sqlTrans)
				sqlCmdUpdate.Parameters.AddWithValue("@Num", CInt(lblUserNum.Text))
				sqlCmdUpdate.Parameters.AddWithValue("@Nom", newNom)
				sqlCmdUpdate.Parameters.AddWithValue("@Type", typeAccess)
				sqlCmdUpdate.Parameters.AddWithValue("@Mdp", Trim(TxtU1.Text))
				sqlCmdUpdate.Parameters.AddWithValue("@RdvApp", Trim(TxtU3.Text))
				sqlCmdUpdate.Parameters.AddWithValue("@Active", active)
				sqlCmdUpdate.Parameters.AddWithValue("@Voip", Trim(TxtU4.Text))
				sqlCmdUpdate.Parameters.AddWithValue("@TelPro", Trim(TxtU5.Text))
				sqlCmdUpdate.Parameters.AddWithValue("@TelPerso", Trim(TxtU6.Text))
				sqlCmdUpdate.ExecuteNonQuery()
				sqlTrans.Commit()
			End If
		End Using

		' These run only after a save that completed; the earlier exits leave the entered fields
		' in place for correction.
		FlexUserRef()
		ClearUserInfo()
	End Sub

	Private Async Sub DataCmdImport_Click(sender As Object, e As EventArgs) Handles DataCmdImport.Click
		' Cancelling the InputBox returns an empty string, which fails the comparison below.
		Dim sPassword As String = InputBox("Mot de passe développeur :", "Mot de passe")

		If sPassword <> "DEVELOPER_PASSWORD_PLACEHOLDER" Then
			MsgBox("Contacter votre administrateur")
			Exit Sub
		End If

		Try
			ProgressBar.Value = 0
			LblPrg.Text = "Démarrage import..."

			' ImporterTout runs on a thread-pool thread, so the form stays responsive. Any
			' exception it throws comes back at the Await and is shown by the Catch. The bar goes
			' straight from 0 to 100 because no progress is reported meanwhile.
			Await Task.Run(AddressOf ImporterTout)

			ProgressBar.Value = 100
			LblPrg.Text = "Importation terminée"
			MessageBox.Show("Importation terminée avec succès.", "Importation", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Catch ex As Exception
			MessageBox.Show("Erreur pendant l'importation :" & vbCrLf & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

End Class
