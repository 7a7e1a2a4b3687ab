''' <summary>Modules PublicVar, INI, Module1: INI, chaîne de connexion, montant en lettres, créneaux, nombres, recherches.</summary>
Public Class ModulesTests

    <Fact>
    Public Sub IniLectureEcritureSansCasse()
        Dim F = Path.GetTempFileName()
        ' Section and key are written with their own casing, and spaces surround "=" on one line,
        ' to exercise lookups that ignore both.
        File.WriteAllText(F, "[ConStr]" & vbLf & "ServerName = srv" & vbLf & "Inst=SQLEXPRESS" & vbLf)
        ' Section and key are found even though their case differs from the file.
        Assert.Equal("SQLEXPRESS", INI.ReadINI(F, "constr", "INST"))
        ' Spaces around "=" are trimmed, so "ServerName = srv" reads back as "srv".
        Assert.Equal("srv", INI.ReadINI(F, "ConStr", "ServerName"))
        Assert.Equal("", INI.ReadINI(F, "ConStr", "DB"))
        ' A missing key and a missing file both read back as an empty string.
        Assert.Equal("", INI.ReadINI(F & ".absent", "ConStr", "DB"))
        ' Writing "inst" replaces the existing Inst line instead of adding a new one. The check
        ' further down counts exactly one line that still starts with "Inst=".
        INI.WriteINI(F, "ConStr", "inst", "DEFAULT")
        ' A Boolean is written into a section that does not exist yet, so the section is created,
        ' and it reads back through CBool.
        INI.WriteINI(F, "Print", "BV", False)
        INI.WriteINI(F, "ConStr", "DB", "G5")
        Assert.Equal("DEFAULT", INI.ReadINI(F, "ConStr", "Inst"))
        Assert.False(CBool(INI.ReadINI(F, "Print", "BV")))
        Assert.Equal("G5", INI.ReadINI(F, "ConStr", "DB"))
        Assert.Equal(1, File.ReadAllLines(F).Count(Function(l) l.StartsWith("Inst=")))
        File.Delete(F)
        ' UserTypeName accepts a string or a number, and an empty value gives an empty name.
        Assert.Equal("PM Manager", INI.UserTypeName("12"))
        Assert.Equal("Caissier", INI.UserTypeName(6))
        Assert.Equal("", INI.UserTypeName(""))
    End Sub

    <Fact>
    Public Sub ChaineDeConnexion()
        ' A named instance is appended after a backslash. "DEFAULT" leaves only the server name.
        Assert.StartsWith("Data Source=srv\SQLEXPRESS;Initial Catalog=G5;", PublicVar.BuildDataSRC("srv", "SQLEXPRESS", "G5"))
        Assert.StartsWith("Data Source=srv;Initial Catalog=G5;", PublicVar.BuildDataSRC("srv", "DEFAULT", "G5"))
        Init()
        Assert.StartsWith("Data Source=localhost\SQLEXPRESS;Initial Catalog=G5;", PublicVar.DataSRC)
        Assert.Equal("PDF", PublicVar.A4Printer)
    End Sub

    <Fact>
    Public Sub MontantEnLettres()
        ' French spelling rules are checked: "et" for 21 and 71, and "vingts" or "cents" take an s
        ' only when nothing follows. That gives "quatre-vingts" but "quatre-vingt-onze", and "deux
        ' cents" but "deux cent mille"; "millions" takes the plural too.
        Assert.Equal("mille deux cent cinquante", NBLT(1250))
        Assert.Equal("zéro", NBLT(0))
        Assert.Equal("soixante et onze", NBLT(71))
        Assert.Equal("quatre-vingts", NBLT(80))
        Assert.Equal("quatre-vingt-onze", NBLT(91))
        Assert.Equal("deux cents", NBLT(200))
        Assert.Equal("deux cent mille", NBLT(200000))
        Assert.Equal("vingt et un mille", NBLT(21000))
        Assert.Equal("deux millions trois cent mille un", NBLT(2300001))
    End Sub

    <Fact>
    Public Sub CreneauVersHeure()
        ' A slot counts half-hours from midnight: 16 is 08:00, 17 is 08:30 and 47 is 23:30.
        Assert.Equal("08:00", GetHeure(16))
        Assert.Equal("00:00", GetHeure(0))
        Assert.Equal("08:30", GetHeure(17))
        Assert.Equal("23:30", GetHeure(47))
        Assert.Equal("Rendez-vous", TypeAct("6"))
        Assert.Equal("", TypeAct(""))
    End Sub

    <Fact>
    Public Sub NombresTolerants()
        ' Format "#,##" inserts the culture's group separator. ValInt discards it, as it does a
        ' plain space.
        Assert.Equal(1250, ValInt(Format(1250, "#,##")))
        Assert.Equal(1250, ValInt("1 250"))
        Assert.Equal(0, ValInt(""))
        ' Text that is not a number, an empty string and DBNull all give 0 instead of an error.
        Assert.Equal(0, ValInt("abc"))
        Assert.Equal(0, ValInt(DBNull.Value))
        ' A comma and a dot are both accepted as the decimal mark.
        Assert.Equal(12.5D, ValDec("12,5"))
        Assert.Equal(12.5D, ValDec("12.5"))
        Assert.Equal(1250000.0, RepINT("1 250 000"))
        Assert.Equal(6, GenererCode6Chiffres().Length)
    End Sub

    <Fact>
    Public Sub RecherchesPatientEtPraticien()
        Init()
        Dim P = CInt(Scalar("INSERT INTO Patient (patient, dateeng) VALUES ('SOLDE Test', GETDATE()); SELECT CAST(SCOPE_IDENTITY() AS INT)"))
        ' The treatment costs 1000 with 300 paid. The update then points num0 at the row's own
        ' num, so the row heads its own treatment.
        Dim S = CInt(Scalar("INSERT INTO Soins (codep, dates, typess, trt, cout, vers, del) VALUES (@p0, @p1, 0, 'Détartrage', 1000, 300, 0); SELECT CAST(SCOPE_IDENTITY() AS INT)", P, Date.Today))
        Exec("UPDATE Soins SET num0 = num WHERE num = @p0", S)
        ' The balance is the cost minus the amount paid: 1000 − 300 = 700.
        Assert.Equal(700.0, SoldePat(P.ToString()))
        Assert.True(PatExist(P))
        Assert.False(PatExist(""))
        Exec("INSERT INTO Planning (codep, patient, rdv, drdv, hrdv, nd, nh, med, dr, cfrm) VALUES (@p0, 'SOLDE Test', 'Contrôle', @p1, '08:00', 1, 16, 'DR TEST', 1, 0)", P, Date.Today.AddDays(3))
        ' The next appointment reads as its date in dd/MM/yyyy, then "à", then its hrdv.
        Assert.Equal(Date.Today.AddDays(3).ToString("dd/MM/yyyy") & " à 08:00", PatNexRDV(P))
        Assert.Equal(CStr(Scalar("SELECT MAX(num) FROM Planning")), GetLastNumRDV())
        ' telpro is left empty, and GetMedNum then returns telperso.
        Exec("INSERT INTO Profils (nom, type, mdp, rdvapp, active, telpro, telperso) VALUES ('DR TEST', 2, 'x', '654321', 1, '', '0551234567')")
        ' GetMedApp copies the rdvapp value into both IdMed and MedAppToRDV.
        GetMedApp("DR TEST")
        Assert.Equal("654321", PublicVar.IdMed)
        Assert.Equal("654321", PublicVar.MedAppToRDV)
        Assert.Equal("0551234567", GetMedNum("DR TEST"))
        Assert.Equal(2, GetUserType("DR TEST"))
    End Sub

    <Fact>
    Public Sub FacturesEtStockPharmacie()
        Init()
        Dim N = LoadNewFact()
        ' The invoice number is written as "number/year". Saving it moves LoadNewFact on by one.
        SaveFact(N.ToString(), Date.Today.ToString(PublicVar.FDT), "1", 1500, N & "/" & Date.Today.Year)
        Assert.Equal(N + 1, LoadNewFact())
        Assert.Equal(N & "/" & Date.Today.Year, CStr(Scalar("SELECT factnum FROM Fact WHERE numf = @p0 AND ttc = 1500", N)))
        Exec("INSERT INTO ArticlePH (ref, art, stock, stocka, pu) VALUES ('T1', 'Gants test', 0, 0, 10)")
        Dim A = GetNumArtPH("Gants test")
        Assert.NotEqual(0, A)
        ' An unknown article name gives 0.
        Assert.Equal(0, GetNumArtPH("inconnu"))
        Exec("INSERT INTO AchatPH (numachat, datea, numartph, qte, pu) VALUES (2, @p0, @p1, 50, 10)", Date.Today, A)
        Exec("INSERT INTO DistPH (bon, dated, benif, numartph, qte, pu, agent) VALUES (1, @p0, 'DR', @p1, 8, 10, 'ADMIN')", Date.Today, A)
        UpdateArticlePH(A.ToString())
        ' The stock is recomputed from purchases minus distributions, 50 − 8 = 42, and the stored
        ' 0 is ignored.
        Assert.Equal(42, CInt(Scalar("SELECT stock FROM ArticlePH WHERE num = @p0", A)))
    End Sub
End Class
