''' <summary>Connexion, routage par type d'utilisateur, fiche patient (FrmMain, FrmInfoPat).</summary>
Public Class MainTests

    ''' <summary>
    ''' A new FrmMain is created on each call. The login click runs inside Dialogues, so any message
    ''' box is captured, and the texts of those boxes are returned.
    ''' </summary>
    Private Shared Function Connecter(Nom As String, Mdp As String) As List(Of String)
        Dim F As New FrmMain()
        F.Show()
        Dim Boites = Dialogues(Sub()
                                   F.TxtUser.Text = Nom
                                   F.TxtPass.Text = Mdp
                                   F.CmdLogin.PerformClick()
                               End Sub)
        Return Boites
    End Function

    <Fact>
    Public Sub AdminSeConnecteEtLaConnexionEstNotee()
        Init()
        ' Counting before the login keeps the check valid whatever earlier tests already logged.
        Dim Avant = CInt(Scalar("SELECT COUNT(*) FROM UserLog WHERE userlog = 'ADMIN'"))
        ' Resetting UserType to 0 means the later value of 1 can only come from this login.
        PublicVar.UserType = 0
        ' The name is typed in lower case, yet UserName ends up as ADMIN, so the login matches the
        ' profile regardless of case.
        Connecter("admin", "123")
        Assert.Equal("ADMIN", PublicVar.UserName)
        Assert.Equal(1, PublicVar.UserType)
        Assert.Equal(Avant + 1, CInt(Scalar("SELECT COUNT(*) FROM UserLog WHERE userlog = 'ADMIN' AND datelog = @p0", Date.Today)))
    End Sub

    <Fact>
    Public Sub MauvaisMotDePasseOuCompteInactifRefuse()
        Init()
        ' active = 0 marks an account that exists with a correct password but must still be
        ' refused.
        Exec("INSERT INTO Profils (nom, type, mdp, active) VALUES ('INACTIF', 2, 'x', 0)")
        Dim Avant = CInt(Scalar("SELECT COUNT(*) FROM UserLog"))
        ' A UserName still empty after both attempts shows that neither attempt logged in.
        PublicVar.UserName = ""
        Assert.Contains(Connecter("ADMIN", "999"), Function(T) T.Contains("incorrect"))
        Assert.Contains(Connecter("INACTIF", "x"), Function(T) T.Contains("incorrect"))
        Assert.Equal("", PublicVar.UserName)
        ' Refused logins add no row to UserLog.
        Assert.Equal(Avant, CInt(Scalar("SELECT COUNT(*) FROM UserLog")))
    End Sub

    <Fact>
    Public Sub CaissierEtCallCenterArriventSurLeurFenetre()
        Init()
        Exec("INSERT INTO Profils (nom, type, mdp, active) VALUES ('CAISSE1', 6, 'c', 1)")
        Exec("INSERT INTO Profils (nom, type, mdp, active) VALUES ('CALL1', 7, 'k', 1)")
        Connecter("CAISSE1", "c")
        Assert.Equal(6, PublicVar.UserType)
        ' User type 6 opens FrmCaisse. It is hidden so that the next login's check sees only
        ' FrmRDV.
        Assert.True(Ecrans.FrmCaisse.Visible)
        Ecrans.FrmCaisse.Hide()
        Connecter("CALL1", "k")
        Assert.Equal(7, PublicVar.UserType)
        Assert.True(Ecrans.FrmRDV.Visible)
        ' Fermer le planning d'un call center quitte le programme : le test le ferme en administrateur
        PublicVar.UserType = 1
        Ecrans.FrmRDV.Close()
        Ecrans.FrmPat.Hide()
    End Sub

    <Fact>
    Public Sub PatientCreeDepuisLePlanningRevientAuPlanning()
        Init()
        ' With FromFrm set to "RDV", saving the identity form hands the new code back to the
        ' planning through RDVNPat.
        FromFrm = "RDV"
        Dim F = Ecrans.FrmInfoPat
        ' An empty TxtNum makes the save create a new patient instead of updating one.
        F.TxtNum.Text = ""
        F.Show()
        F.TxtPat.Text = "BENALI Karim"
        F.TxtDDN.Text = "12/03/1990"
        F.TxtTel.Text = "0550000001"
        F.CmdSave.PerformClick()
        ' MAX(code) picks the newest row if an earlier run left a patient with the same name.
        Dim Code = CInt(Scalar("SELECT MAX(code) FROM Patient WHERE patient = 'BENALI Karim'"))
        Assert.Equal(Code, Ecrans.FrmRDV.RDVNPat)
        ' The birth date typed as dd/MM/yyyy is stored as 12 March 1990.
        Assert.Equal(New Date(1990, 3, 12), CDate(Scalar("SELECT ddn FROM Patient WHERE code = @p0", Code)))
    End Sub

    <Fact>
    Public Sub IdentiteFermeeSansEnregistrerLaisseLeNouveauDossierVide()
        Init()
        ' SCOPE_IDENTITY in the same batch returns the code just generated for this insert.
        Dim Ancien = CInt(Scalar("INSERT INTO Patient (patient, tel) VALUES ('SAADI Omar', '0550000002'); SELECT CAST(SCOPE_IDENTITY() AS INT)"))
        ' "Identité" du dossier, fermée sans enregistrer, puis "Nouveau dossier" du planning
        Ecrans.FrmPat.NPAT = CStr(Ancien)
        Dialogues(Sub() Cliquer(Ecrans.FrmPat, "CmdInfo_Click"))
        Cliquer(Ecrans.FrmRDV, "CMDnewPat_Click")
        Dim F = Ecrans.FrmInfoPat
        ' After the identity form of an existing patient was closed without saving, "new patient"
        ' must come up with number, name and phone all empty.
        Assert.Equal("||", F.TxtNum.Text & "|" & F.TxtPat.Text & "|" & F.TxtTel.Text)
        F.TxtPat.Text = "HAMDI Sara"
        F.CmdSave.PerformClick()
        ' The earlier patient keeps its name, so the save created a new row instead of overwriting
        ' the last patient shown.
        Assert.Equal("SAADI Omar", Scalar("SELECT patient FROM Patient WHERE code = @p0", Ancien))
        Assert.Equal(CInt(Scalar("SELECT MAX(code) FROM Patient WHERE patient = 'HAMDI Sara'")), Ecrans.FrmRDV.RDVNPat)
    End Sub
End Class
