Imports Microsoft.Data.Sqlite

''' <summary>Import de l'ancienne base RENDAVAN4 (FrmConfig, onglet Données) par le stand-in OLE DB.</summary>
Public Class ImportTests

    ' Tables de l'ancien programme (types Access : DATETIME, INTEGER = Entier long, CURRENCY, TEXT) et quelques lignes.
    Private Shared ReadOnly Tables As String()() = {
        ({"Patient(code INTEGER, dateENG DATETIME, ddn DATETIME, sex TEXT, nom TEXT, prn TEXT, adr TEXT, tel TEXT, Mail TEXT, fonct TEXT, MED TEXT, groupe TEXT, adrpar TEXT, autre TEXT)",
          "101|2015-03-02 00:00:00|1980-05-17 00:00:00|M|HADDAD|Karim|Oran|0550101010||Enseignant|Dr A|A+||Allergie",
          "102|2016-09-20 00:00:00||F|MANSOURI|Lina|Alger|0660202020|lina@x.dz||Dr A|O-||"}),
        ({"Intervention(codeinter INTEGER, codepatient INTEGER, date DATETIME, soins TEXT, effect TEXT, dent TEXT, obs TEXT, cout CURRENCY, vers CURRENCY, Agent TEXT, MED TEXT, CONTROL TEXT, SousInter INTEGER)",
          "501|101|2020-01-10 00:00:00|Détartrage|Séance 1|11||2000|1500|SEC|Dr A||501",
          "502|101|2020-01-17 00:00:00|Détartrage|Séance 2|11||0|500|SEC|Dr A||501"}),
        ({"odfc(codep INTEGER, Nume INTEGER, date DATETIME, TypeODF TEXT, Notes TEXT, NoteP TEXT, CouT CURRENCY, vers CURRENCY, Agent TEXT, Med TEXT, CONTROL TEXT)",
          "102|1|2021-02-01 00:00:00|Appareil fixe|Pose||80000|20000|SEC|Dr A|"}),
        ({"proth(Num INTEGER, codep INTEGER, DateT DATETIME, TypP TEXT, TypT TEXT, Obs TEXT, CoutP CURRENCY, Vers CURRENCY, Agent TEXT, Med TEXT, CONTROL TEXT)",
          "7|101|2021-06-05 00:00:00|Couronne|Céramique||25000|10000|SEC|Dr A|"}),
        ({"soins(Soin TEXT, Type TEXT, Prix CURRENCY)", "Détartrage|Soin|2000", "Couronne|Prothèse|25000", "Bagues|ODF|80000"}),
        ({"Profils(User TEXT, Type TEXT, mdp TEXT)", "Dr A|Médecin|m1", "SEC|Accueil|s1"}),
        ({"RDV(daterdv DATETIME, debup DATETIME, rdv TEXT, codepatient INTEGER, typeinter TEXT, semaine INTEGER, num INTEGER, MED TEXT, ND INTEGER, NH INTEGER, OK INTEGER, NC INTEGER, CODEP INTEGER, Agent TEXT, duree INTEGER)",
          "2026-12-16 00:00:00|1899-12-30 08:00:00|Contrôle|101|Soin|51|1|Dr A|3|1|0|0|101|SEC|1",
          "2026-12-16 00:00:00|1899-12-30 14:30:00|Bagues|102|ODF|51|2|Dr A|3|14|0|0|102|SEC|1"}),
        ({"Chirurgie(Num INTEGER, CodeP INTEGER, DateChr DATETIME, ChrT TEXT, coup CURRENCY, vers CURRENCY, detail TEXT, Med TEXT, Agent TEXT, heure TEXT)",
          "1|101|2022-03-03 00:00:00|Extraction|3000|3000|48|Dr A|SEC|09:00"})}

    ''' <summary>
    ''' Builds a SQLite file under the name the importer expects, with one table per entry of
    ''' Tables. Element 0 of each entry is the table declaration, and the other elements are rows
    ''' whose fields are separated by "|" in column order. The path is returned so the test can type
    ''' it into DataTxt1.
    ''' </summary>
    Private Shared Function AncienneBase() As String
        Dim Fic = Path.Combine(Path.GetTempPath(), "rendavan4.accdb")
        ' Removing the previous file makes each run start empty. Otherwise CREATE TABLE would fail
        ' because the tables would already exist from an earlier run.
        File.Delete(Fic)
        ' The native e_sqlite3 provider must be registered before the first SqliteConnection is
        ' opened.
        SQLitePCL.raw.SetProvider(New SQLitePCL.SQLite3Provider_e_sqlite3())
        Using Cn As New SqliteConnection("Data Source=" & Fic)
            Cn.Open()
            For Each T In Tables
                Using Cm = Cn.CreateCommand()
                    Cm.CommandText = "CREATE TABLE " & T(0)
                    Cm.ExecuteNonQuery()
                End Using
                For Each L In T.Skip(1)
                    Dim V = L.Split("|"c)
                    Using Cm = Cn.CreateCommand()
                        ' The table name is the text before "(". There is one placeholder per
                        ' field, so a soins row with three fields gives "INSERT INTO soins VALUES
                        ' (@p0,@p1,@p2)". Each row must therefore list exactly as many fields as
                        ' the declaration has columns, in the same order.
                        Cm.CommandText = "INSERT INTO " & T(0).Split("("c)(0) & " VALUES (" & String.Join(",", V.Select(Function(x, i) "@p" & i)) & ")"
                        For I = 0 To V.Length - 1
                            ' An empty field is stored as NULL, such as the missing birth date of
                            ' patient 102. CObj gives both branches of If the common type Object.
                            Cm.Parameters.AddWithValue("@p" & I, If(V(I) = "", CObj(DBNull.Value), V(I)))
                        Next
                        Cm.ExecuteNonQuery()
                    End Using
                Next
            Next
        End Using
        Return Fic
    End Function

    <Fact>
    Public Sub ImportRendavan4DonnePatientsSoinsListeProfilsEtPlanning()
        Init()
        Dim F = Ecrans.FrmConfig
        F.Show()
        F.TABCFG.SelectedTab = F.TAB5
        F.DataTxt1.Text = AncienneBase()
        Dim Fini = False
        ' The first action clicks Import and then pumps messages until Fini is set, with a cap of
        ' 120 seconds. The handler receives each box: a box with a TextBox is answered and
        ' confirmed, and the first box without one sets Fini, which ends the wait loop.
        Dim Boites = Dialogues(Sub()
                                   F.DataCmdImport.PerformClick()
                                   Dim Limite = Date.Now.AddSeconds(120)
                                   ' DoEvents lets the import and its boxes run on this thread.
                                   ' The deadline keeps the test from hanging if no final box ever
                                   ' appears.
                                   While Not Fini AndAlso Date.Now < Limite
                                       Application.DoEvents()
                                       Threading.Thread.Sleep(50)
                                   End While
                               End Sub,
                               Sub(B)
                                   ' InputBox : taper le mot de passe développeur du code puis OK ; autre boîte = fin
                                   Dim Txt = B.Controls.OfType(Of TextBox)().FirstOrDefault()
                                   If Txt Is Nothing Then Fini = True : Return
                                   Txt.Text = "DEVELOPER_PASSWORD_PLACEHOLDER"
                                   B.Controls.OfType(Of Button)().First(Function(x) x.Text = "OK").PerformClick()
                               End Sub)
        F.Close()
        Assert.Contains(Boites, Function(T) T.Contains("Importation terminée avec succès"))
        ' Imported patients get new codes, and the old code is kept in codeold. Last and first
        ' names are joined into patient, and sex M becomes 1 while F becomes 0.
        Dim Karim = CInt(Scalar("SELECT code FROM Patient WHERE patient = 'HADDAD Karim' AND codeold = 101 AND sexe = 1"))
        Dim Lina = CInt(Scalar("SELECT code FROM Patient WHERE patient = 'MANSOURI Lina' AND sexe = 0"))
        ' Soins re-liés aux nouveaux codes patients : 2 soins (même traitement), 1 prothèse, 1 ODF
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM Soins WHERE codep = @p0 AND typess = 0 AND trt = 'Détartrage' AND num0 = (SELECT MIN(num) FROM Soins WHERE oldnum = 501)", Karim)))
        Assert.Equal(1500D, CDec(Scalar("SELECT vers FROM Soins WHERE oldnum = 501 AND typess = 0")))
        ' Rows from proth become typess 1 and rows from odfc become typess 3, while interventions
        ' stay at typess 0.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Soins WHERE codep = @p0 AND typess = 1 AND trt = 'Couronne'", Karim)))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Soins WHERE codep = @p0 AND typess = 3 AND trt = 'Appareil fixe'", Lina)))
        ' The old Type text selects types: Soin becomes 0, Prothèse 1 and ODF 3. The old Prix goes
        ' to tarif0.
        Assert.Equal("0 2000|1 25000|3 80000", String.Join("|", Table("SELECT types, tarif0 FROM ListSoin WHERE soin IN ('Détartrage', 'Couronne', 'Bagues') ORDER BY types").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CInt(r(1)))))
        ' ADMIN with password 123 comes first by num, then the imported profiles with their
        ' passwords. Médecin maps to type 2 and Accueil to type 3.
        Assert.Equal("ADMIN 1 123|Dr A 2 m1|SEC 3 s1", String.Join("|", Table("SELECT nom, type, mdp FROM Profils WHERE nom IN ('ADMIN', 'Dr A', 'SEC') ORDER BY num").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1) & " " & r(2))))
        ' Planning : patient re-lié, créneau d'une demi-heure (NH 16 = 08:00)
        Dim P = Table("SELECT codep, patient, hrdv, nh, drdv FROM Planning WHERE codep IN (@p0, @p1) ORDER BY nh", Karim, Lina)
        Assert.Equal(2, P.Rows.Count)
        Dim L = P.Rows(0)
        ' The old NH 1 at 08:00 becomes slot 16, which is 16 half-hours after midnight. hrdv keeps
        ' the time taken from debup.
        Assert.Equal(Karim & " HADDAD Karim 08:00 16", L("codep") & " " & L("patient") & " " & L("hrdv") & " " & L("nh"))
        Assert.Equal(New Date(2026, 12, 16), CDate(L("drdv")))
        ' The 14:30 appointment becomes slot 29, which is 14.5 × 2, and GetHeure turns it back
        ' into 14:30.
        Assert.Equal("14:30", GetHeure(CInt(P.Rows(1)("nh"))))
    End Sub
End Class
