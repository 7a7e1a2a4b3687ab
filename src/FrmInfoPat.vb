Imports System.Data.SqlClient
Imports System.Globalization

''' <summary>
''' Identité d'un patient. TxtNum "0" ou "" : nouveau patient. L'enregistrement rend le patient
''' à la fenêtre qui l'a demandé, choisie par PublicVar.FromFrm comme dans FrmListPat.
''' </summary>
Public Class FrmInfoPat

    ' Un patient existant est relu chaque fois que la fenêtre s'affiche.
    Private Sub FrmInfoPat_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible OrElse Val(TxtNum.Text) = 0 Then Exit Sub
        Using C As New SqlConnection(DataSRC)
            C.Open()
            Using Cmd As New SqlCommand("SELECT patient, ddn, sexe, adr, tel, dateeng FROM Patient WHERE code = @code", C)
                Cmd.Parameters.AddWithValue("@code", Val(TxtNum.Text))
                Using R = Cmd.ExecuteReader()
                    If Not R.Read() Then Exit Sub
                    TxtPat.Text = R("patient").ToString
                    TxtDDN.Text = If(IsDBNull(R("ddn")), "", CDate(R("ddn")).ToString("dd/MM/yyyy"))
                    ' La base range 1 (homme) et 0 (femme) ; d'anciennes fiches ont "M"/"F"
                    TxtSexe.Text = If(R("sexe").ToString = "1", "M", If(R("sexe").ToString = "0", "F", R("sexe").ToString))
                    TxtAdr.Text = R("adr").ToString
                    TxtTel.Text = R("tel").ToString
                    If Not IsDBNull(R("dateeng")) Then TxtDEng.Value = CDate(R("dateeng"))
                End Using
            End Using
        End Using
    End Sub

    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        If Trim(TxtPat.Text) = "" Then
            MsgBox("Saisir le nom du patient.", vbExclamation)
            Exit Sub
        End If
        Dim Code = SavePat()
        ' Le patient est rendu à l'appelant, comme FrmListPat.
        Select Case FromFrm
            Case "PAT"
                FrmPat.NPAT = Code
                FrmPat.LoadDosPat()
            Case "AddRDV"
                FrmAddRDV.Enabled = True
                FrmAddRDV.TxtNumPat.Text = Code
                NumPatRDV = Code
            Case "RDV"
                FrmRDV.Enabled = True
                FrmRDV.RDVNPat = CInt(Code)
        End Select
        Me.Close()
    End Sub

    ' Fermée avec ou sans enregistrement, la fenêtre se vide : la prochaine ouverture sans patient est un nouveau dossier.
    Private Sub FrmInfoPat_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        For Each T In {TxtNum, TxtPat, TxtDDN, TxtAdr, TxtTel}
            T.Text = ""
        Next
        TxtSexe.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Ajoute ou met à jour la ligne Patient et renvoie son code.
    ''' </summary>
    Public Function SavePat() As String
        Dim DDN As Date
        Dim HasDDN = Date.TryParseExact(Trim(TxtDDN.Text), {"dd/MM/yyyy", "d/M/yyyy", "yyyy-MM-dd"}, CultureInfo.InvariantCulture, DateTimeStyles.None, DDN)
        Dim Nouveau = Val(TxtNum.Text) = 0
        Using C As New SqlConnection(DataSRC)
            C.Open()
            Dim Sql = If(Nouveau,
                "INSERT INTO Patient (dateeng, patient, ddn, sexe, adr, tel) VALUES (@dateeng, @patient, @ddn, @sexe, @adr, @tel); SELECT CAST(SCOPE_IDENTITY() AS INT)",
                "UPDATE Patient SET dateeng = @dateeng, patient = @patient, ddn = @ddn, sexe = @sexe, adr = @adr, tel = @tel WHERE code = @code; SELECT @code")
            Using Cmd As New SqlCommand(Sql, C)
                Cmd.Parameters.AddWithValue("@dateeng", TxtDEng.Value.Date)
                Cmd.Parameters.AddWithValue("@patient", Trim(TxtPat.Text))
                Cmd.Parameters.AddWithValue("@ddn", If(HasDDN, CObj(DDN), DBNull.Value))
                Cmd.Parameters.AddWithValue("@sexe", If(TxtSexe.Text = "", CObj(DBNull.Value), If(TxtSexe.Text = "M", 1, 0)))
                Cmd.Parameters.AddWithValue("@adr", TxtAdr.Text)
                Cmd.Parameters.AddWithValue("@tel", TxtTel.Text)
                Cmd.Parameters.AddWithValue("@code", CInt(Val(TxtNum.Text)))
                TxtNum.Text = Cmd.ExecuteScalar().ToString
            End Using
        End Using
        Return TxtNum.Text
    End Function
End Class
