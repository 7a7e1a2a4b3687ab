Imports ClosedXML.Excel

''' <summary>Issue 8 : solde du patient, factures de FrmFC, stock de la pharmacie, export Excel des recettes.</summary>
Public Class BusinessTests
    ''' <summary>
    ''' Six hex characters from a new GUID, appended to patient, article and file names so that each
    ''' test finds its own rows and files in the shared database and folders, apart from data left
    ''' by earlier runs.
    ''' </summary>
    Private ReadOnly U As String = Guid.NewGuid().ToString("N").Substring(0, 6)

    Public Sub New()
        ' xUnit builds a new instance for each test method, so Init runs before every test and
        ' each one also gets its own value of U.
        Init()
    End Sub

    ' Éditeur de rendez-vous ouvert comme FrmRDV l'ouvre (nouveau RDV, patient pré-choisi)
    Private Shared Function EditeurRDV(Code As Integer) As FrmAddRDV
        ' The patient code is set only around Show and put back to 0 afterwards, so an editor
        ' opened later in the same run does not start with this patient.
        Ecrans.FrmRDV.RDVNPat = Code
        Dim F As New FrmAddRDV With {.NumRDV = 0, .NH = 20, .ND = 1}
        F.DTRdv.Text = Date.Today.ToString(PublicVar.FDT)
        F.TxtMed.Text = "DR TEST"
        F.Show()
        Ecrans.FrmRDV.RDVNPat = 0
        Return F
    End Function

    <Fact>
    Public Sub SoldeDuPatientDansLEditeurDeRendezVous()
        ' Couronne 3000 : versé 1000 puis 500 (suite) ; détartrage soldé ; soin supprimé sans effet
        Dim Code = PatientAvecSoin("SOLDE " & U, "Couronne", 3000, 1000)
        ' N0 is the num of the first Couronne row, which the follow-up payment and the deleted row
        ' point back to through num0.
        Dim N0 = CInt(Scalar("SELECT num FROM Soins WHERE codep = @p0", Code))
        ' The UPDATE gives every row still without num0 (here the Détartrage row) its own num, so
        ' it counts as a treatment of its own.
        Exec("INSERT INTO Soins (codep, dates, typess, trt, cout, vers, num0, del) VALUES (@p0, @p1, 1, 'Couronne', 3000, 500, @p2, 0),
              (@p0, @p1, 0, 'Détartrage', 1200, 1200, NULL, 0), (@p0, @p1, 0, 'Annulé', 0, 700, @p2, 1);
              UPDATE Soins SET num0 = num WHERE num0 IS NULL", Code, Date.Today, N0)
        Dim F = EditeurRDV(Code)
        ' 3000 − 1000 − 500 = 1500; the Détartrage adds 1200 − 1200 = 0, and if the 700 on the
        ' deleted row (del = 1) were counted the balance would read 800.
        Assert.Equal(1500, ValInt(F.TxtInfo4.Text))
        Assert.Equal(Color.Red, F.TxtInfo4.ForeColor)
        F.Dispose()
        Dim Solde = PatientAvecSoin("SOLDE NUL " & U, "Détartrage", 1200, 1200)
        F = EditeurRDV(Solde)
        ' A settled patient shows "0" in black, against red for a remaining balance.
        Assert.Equal("0", F.TxtInfo4.Text)
        Assert.Equal(Color.Black, F.TxtInfo4.ForeColor)
        F.Dispose()
    End Sub

    <Fact>
    Public Sub NumerotationEtEnregistrementDeLaFacture()
        Dim Code = PatientAvecSoin("FACTURE " & U, "Inlay " & U, 11009, 5000)
        Dim F As New FrmFC
        Try
            F.Show()
            F.CmdFact.PerformClick()
            F.CmdFactNew.PerformClick()
            Dim N = CInt(F.TxtFact2.Text)
            ' The number offered for a new invoice must match the next free number that
            ' LoadNewFact computes.
            Assert.Equal(LoadNewFact(), N)
            F.TxtFact0.Text = CStr(Code)
            ' Row lookup on column 2 of the history grid is retried through Pomper, with 10 as its
            ' limit, before the row is read for the assertion.
            Pomper(Function() Ligne(F.FlexHistoGLB, 2, "Inlay " & U) > 0, 10)
            Dim R = Ligne(F.FlexHistoGLB, 2, "Inlay " & U)
            Assert.True(R > 0)
            F.FlexHistoGLB.Row = R
            Cliquer(F, "FlexHistoGLB_Click")
            ' Ligne de 11 009 : HT 10 000, TVA 9 % 900, timbre 1,09 % 109
            Assert.Equal(Format(11009, "#,##0"), F.FlexFact0.TextMatrix(1, 2))
            Assert.Equal(String.Join("|", 10000D.ToString("N2"), 900D.ToString("N2"), 109D.ToString("N2"), 11009D.ToString("N2")),
                         String.Join("|", F.lblFact2.Text, F.lblFact3.Text, F.lblFact4.Text, F.lblFact5.Text))
            Dim Textes = Dialogues(Sub() F.CmdFactSave1.PerformClick())
            Assert.Contains(Textes, Function(T) T.Contains("Facture enregistrée"))
            Dim T1 = Table("SELECT codep, ttc, factnum FROM Fact WHERE numf = @p0 AND codep = @p1", N, Code)
            Assert.Equal(1, T1.Rows.Count)
            Assert.Equal(11009D, CDec(T1.Rows(0)("ttc")))
            ' The stored invoice reference is the number, a slash and the current year, for
            ' example 12/2024 style.
            Assert.Equal(N & "/" & Date.Today.Year, T1.Rows(0)("factnum"))
            ' Le même numéro : avertissement, "Non" n'enregistre pas ; la facture suivante prend N + 1
            Textes = Dialogues(Sub() F.CmdFactSave1.PerformClick(), Bouton("No"))
            Assert.Contains(Textes, Function(T) T.Contains("existe déjà"))
            ' The count staying at 1 proves the "No" answer wrote nothing.
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Fact WHERE numf = @p0 AND codep = @p1", N, Code)))
            F.CmdFactNew.PerformClick()
            ' N is now taken, so the next new invoice must be offered N + 1.
            Assert.Equal(N + 1, CInt(F.TxtFact2.Text))
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AchatEtDistributionMettentLeStockAJour()
        Dim Art = "Anesthésique " & U
        ' SCOPE_IDENTITY in the same batch returns the identity created by this INSERT, giving the
        ' article's num.
        Dim A = CInt(Scalar("INSERT INTO ArticlePH (ref, art, famille, stock, pu) VALUES ('AN1', @p0, 'Produits', 0, 300); SELECT CAST(SCOPE_IDENTITY() AS INT)", Art))
        Dim F As New FrmPharm
        Try
            F.Show()
            ' Achat : nouvel achat, fournisseur, article puis quantité et prix
            F.CmdOpenAchat.PerformClick()
            F.AchatCmdNew.PerformClick()
            Dim NumAchat = F.NumAchat.Text
            F.TxtAchat1.Text = "PHARMA " & U
            ' Grid columns used: 1 article, 3 quantity, 6 unit price; "320,5" relies on a culture
            ' with a comma as decimal separator.
            Saisir(F, F.FlexAchat, "FlexAchat_AfterEdit", 1, 1, Art)
            Dim R = Ligne(F.FlexAchat, 1, Art)
            Saisir(F, F.FlexAchat, "FlexAchat_AfterEdit", R, 3, "50")
            Saisir(F, F.FlexAchat, "FlexAchat_AfterEdit", R, 6, "320,5")
            Dim L = Table("SELECT qte, pu, fourni FROM AchatPH WHERE numachat = @p0", NumAchat).Rows(0)
            Assert.Equal("50|320,5|PHARMA " & U, L("qte") & "|" & CDbl(L("pu")) & "|" & L("fourni"))
            ' Stock goes from 0 to 50 and the article price is replaced by the purchase price, 300
            ' becoming 320,5.
            Assert.Equal("50|320,5", Scalar("SELECT stock FROM ArticlePH WHERE num = @p0", A) & "|" & CDbl(Scalar("SELECT pu FROM ArticlePH WHERE num = @p0", A)))
            ' Distribution : nouveau bon, bénéficiaire, article puis quantité livrée
            F.CmdOpenDist.PerformClick()
            F.DistCmdNew.PerformClick()
            F.TxtDist2.Text = "Service " & U
            Saisir(F, F.FlexDist, "FlexDist_AfterEdit", 1, 1, Art)
            R = Ligne(F.FlexDist, 1, Art)
            Saisir(F, F.FlexDist, "FlexDist_AfterEdit", R, 3, "8")
            ' The distribution takes the article's current price, the 320,5 set by the purchase.
            Assert.Equal("8|320,5", Scalar("SELECT qte FROM DistPH WHERE numartph = @p0", A) & "|" & CDbl(Scalar("SELECT pu FROM DistPH WHERE numartph = @p0", A)))
            ' 50 bought − 8 distributed = 42, also shown in column 2 of the distribution grid.
            Assert.Equal(42, CInt(Scalar("SELECT stock FROM ArticlePH WHERE num = @p0", A)))
            Assert.Equal("42", F.FlexDist.TextMatrix(R, 2))
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DocumentJointALAchatSurLePartage()
        Dim Doc = Path.Combine(Path.GetTempPath(), "facture-" & U & ".pdf")
        File.WriteAllText(Doc, "%PDF-1.4")
        Dim F As New FrmPharm
        Try
            ' Show runs inside Dialogues so any message box raised while the form loads is handled
            ' instead of blocking the test.
            Dialogues(Sub() F.Show())
            F.CmdOpenAchat.PerformClick()
            F.AchatCmdNew.PerformClick()
            Dialogues(Sub() Cliquer(F, "pic2_DoubleClick"), Sub(B) Choisir(B, Doc))
            ' The chosen file is expected on the share, named after the purchase number and the
            ' picture box, with its content unchanged.
            Assert.Equal("%PDF-1.4", File.ReadAllText("\\" & PublicVar.ServerName & "\fennedex\stock\docs\" & F.NumAchat.Text & "-pic2.pdf"))
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NouvelArticleEnregistreAvecSonPrixEtSonNumero()
        Dim Art = "Fraises " & U
        Dim F As New FrmPharm
        Try
            Dialogues(Sub() F.Show())
            F.CmdOpenArt.PerformClick()
            F.ArtCmdNew.PerformClick()
            F.TxtArt0.Text = "FR1"
            F.TxtArt2.Text = Art
            F.TxtArt7.Text = "12,5"
            F.ArtCmdSave.PerformClick()
            Dim L = Table("SELECT num, pu FROM ArticlePH WHERE art = @p0", Art).Rows(0)
            ' The form must show the num the database gave the new article, and the price entered
            ' as "12,5" must be stored as 12.5.
            Assert.Equal(L("num") & "|12,5", F.NumArt.Text & "|" & CDbl(L("pu")))
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PhotoDeLArticleAjouteeEtReaffichee()
        Dim Art = "Miroir " & U
        Dim A = CInt(Scalar("INSERT INTO ArticlePH (ref, art, famille, stock, pu) VALUES ('MR1', @p0, 'Instruments', 5, 900); SELECT CAST(SCOPE_IDENTITY() AS INT)", Art))
        Dim F As New FrmPharm
        Try
            Dialogues(Sub() F.Show())
            F.CmdOpenArt.PerformClick()
            F.TxtSearchArt.Text = Art
            Dim ChoisirArticle = Sub()
                               ' Column 0 of the article grid holds the article num, which locates
                               ' the row to select.
                               F.FlexArt.Row = Ligne(F.FlexArt, 0, CStr(A))
                               Cliquer(F, "FlexArt_Click")
                           End Sub
            ChoisirArticle()
            Dialogues(Sub() Cliquer(F, "PicArt_DoubleClick"), Sub(B) Choisir(B, ImageUnie(Color.Green)))
            Assert.True(File.Exists("\\" & PublicVar.ServerName & "\fennedex\Arts\" & A & ".png"))
            ' L'article choisi de nouveau montre sa photo
            ChoisirArticle()
            ' Choosing the article again must reload the saved photo; pixel (5, 5) of the plain
            ' green image proves it is the image just added.
            Assert.Equal(Color.Green.ToArgb(), New Bitmap(F.PicArt.Image).GetPixel(5, 5).ToArgb())
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CommandeDuPraticienParmiLesArticlesDeLaPharmacie()
        Dim Art = "Gants nitrile " & U
        Exec("INSERT INTO ArticlePH (ref, art, famille, stock, pu) VALUES ('GN1', @p0, 'Consommable', 100, 20)", Art)
        Dim F As New FrmCmd
        Try
            F.Show()
            ' The private field Lst is read by reflection; it holds the pharmacy's article names
            ' joined by "|", which the new article must be among.
            Assert.Contains(Art, CStr(GetType(FrmCmd).GetField("Lst", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)).Split("|"c))
            F.FlexCmd.TextMatrix(1, 1) = Art
            ' Setting TextMatrix from code raises no AfterEdit, so the handler is called by hand
            ' with the edited cell (1, 1).
            Cliquer(F, "FlexCmd_AfterEdit", New C1.Win.C1FlexGrid.RowColEventArgs(1, 1))
            Assert.Contains(Dialogues(Sub() F.CmdSend.PerformClick()), Function(T) T.Contains("Votre demande a été envoyé."))
            Dim Json = File.ReadAllText("\\" & PublicVar.ServerName & "\fennedex\cmd\" & PublicVar.UserName & ".json")
            ' The JSON is expected with the article and quantity on consecutive lines, the
            ' quantity as the string "1" by default.
            Assert.Contains("""art"":""" & Art & """," & vbCrLf & """qte"":""1""", Json)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ContactsEtListeDesPatientsExportesSurLeBureau()
        Dim Code = PatientAvecSoin("BUREAU " & U, "Contrôle", 0, 0)
        ' Both exports are written to the user's desktop, where the test reads them back.
        Dim Bureau = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim F As New FrmFC
        Try
            F.Show()
            F.CmdPat.PerformClick()
            Assert.Contains(Dialogues(Sub() F.CmdExportTel.PerformClick()), Function(T) T.Contains("Export terminé"))
            ' The vCard must carry the patient's name with, on the next line, a mobile TEL entry
            ' holding that number.
            Assert.Contains("FN:BUREAU " & U & Environment.NewLine & "TEL;TYPE=CELL:0550 12 34 56", File.ReadAllText(Path.Combine(Bureau, "Contacts_Patients.vcf")))
            Assert.Contains(Dialogues(Sub() F.CmdExportPat.PerformClick()), Function(T) T.Contains("Export HTML effectué"))
            Assert.Contains("<td>BUREAU " & U & "</td>", File.ReadAllText(Path.Combine(Bureau, "Patients.html")))
        Finally
            F.Dispose()
        End Try
    End Sub

    ' Saisie d'une cellule comme l'éditeur de la grille : valeur, cellule courante, AfterEdit
    <Fact>
    Public Sub ExportDesRecettesVersExcel()
        ' Cost 4200 with 1700 paid leaves 2500, the value expected in the "Reste" column.
        Dim Code = PatientAvecSoin("EXPORT " & U, "Obturation " & U, 4200, 1700)
        Dim Fichier = Path.Combine(Path.GetTempPath(), "Recettes-" & U & ".xlsx")
        Dim F As New FrmFC
        Try
            F.Show()
            F.CmdCaisse.PerformClick()
            F.CmdCsFind.PerformClick()
            Dialogues(Sub() F.CmdCsExport.PerformClick(),
                      Sub(D)
                          ' Sous Mono le SaveFileDialog est une fiche : nom du fichier puis bouton d'acceptation
                          Dim Nom = Controles(D).OfType(Of ComboBox)().First(Function(X) X.DropDownStyle = ComboBoxStyle.DropDown)
                          Nom.Text = Fichier
                          D.AcceptButton.PerformClick()
                      End Sub)
            Assert.True(File.Exists(Fichier))
            Using WB As New XLWorkbook(Fichier)
                Dim WS = WB.Worksheet(1)
                ' Columns are found by header text, and IndexOf (from 0) gets + 1 because
                ' ClosedXML numbers cells from 1.
                Dim Entete = WS.Row(1).CellsUsed().Select(Function(X) X.GetString()).ToList()
                Assert.Equal("Date", Entete(0))
                Dim L = WS.RowsUsed().First(Function(X) X.CellsUsed().Any(Function(Y) Y.GetString() = "EXPORT " & U))
                Assert.Equal("Obturation " & U, L.Cell(Entete.IndexOf("Soin") + 1).GetString())
                Assert.Equal(1700.0, L.Cell(Entete.IndexOf("Vers.") + 1).GetDouble())
                Assert.Equal(2500.0, L.Cell(Entete.IndexOf("Reste") + 1).GetDouble())
            End Using
        Finally
            F.Dispose()
            ' The workbook is deleted even when an assertion fails, so runs do not leave files in
            ' the temp folder.
            File.Delete(Fichier)
        End Try
    End Sub

    Private Shared Function Controles(C As Control) As IEnumerable(Of Control)
        ' Depth-first walk: each control comes before all of its descendants, so controls nested
        ' in panels of the dialog are found too.
        Return C.Controls.Cast(Of Control)().SelectMany(Function(X) {X}.Concat(Controles(X)))
    End Function
End Class
