Imports System.Reflection

''' <summary>Impressions (file CUPS "PDF") : bons de versement, journaux de caisse, facture, bilan, pharmacie.</summary>
Public Class PrintTests

    ' Lance l'impression (boîtes fermées) et rend le texte du PDF produit
    Private Shared Function Imprime(Action As Action) As String
        ' Waiting for an empty queue before noting the start time keeps an older PDF from being
        ' taken for this one. Waiting again after the action lets this job finish before its text
        ' is read.
        FileVide()
        Dim Depuis = Now
        Dialogues(Action)
        FileVide()
        Return PdfImprime(Depuis)
    End Function

    ' Attend que la file CUPS "PDF" soit vide : un PDF précédent ne doit pas arriver après Depuis
    Private Shared Sub FileVide()
        ' The queue is polled up to 120 times, 500 ms apart, so about one minute at most. After
        ' that the method returns anyway.
        For I = 1 To 120
            ' lpstat -o PDF lists the pending jobs of the PDF queue, and empty output means none
            ' remain.
            Dim P = Process.Start(New ProcessStartInfo("lpstat", "-o PDF") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim S = P.StandardOutput.ReadToEnd()
            P.WaitForExit()
            If S.Trim() = "" Then Return
            Threading.Thread.Sleep(500)
        Next
    End Sub

    ' Appelle le gestionnaire d'un bouton ou d'un menu de la fiche
    Private Shared Sub Cliquer(F As Form, Gestionnaire As String)
        ' Non-public handlers are found as well. The form itself is passed as sender, with
        ' EventArgs.Empty. A misspelt name gives a null method, and the call then fails.
        F.GetType().GetMethod(Gestionnaire, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(F, {F, EventArgs.Empty})
    End Sub

    ' Patient avec un soin du jour (coût 900, versé 600) et un rendez-vous dans 3 jours ; rend son code
    Private Shared Function PatientDuJour(Nom As String, Soin As String, Agent As String) As Integer
        Dim Code = CInt(Scalar("INSERT INTO Patient (patient, dateeng) VALUES (@p0, @p1); SELECT SCOPE_IDENTITY()", Nom, Date.Today))
        ' Only rows that have no num0 yet are pointed at themselves, so rows made earlier are left
        ' unchanged.
        Exec("INSERT INTO Soins (codep, dates, typess, trt, cout, vers, hvers, agent, med, del) VALUES (@p0, @p1, 0, @p2, 900, 600, '10:15', @p3, 'Dr Imprim', 0);
              UPDATE Soins SET num0 = num WHERE num0 IS NULL", Code, Date.Today, Soin, Agent)
        ' Slot 20 is 20 half-hours after midnight, that is 10:00. This is the time the slip prints
        ' for the next appointment.
        Exec("INSERT INTO Planning (codep, patient, drdv, nh, med) VALUES (@p0, @p1, @p2, 20, 'Dr Imprim')", Code, Nom, Date.Today.AddDays(3))
        Return Code
    End Function

    ''' <summary>
    ''' The patient's row in FlexCaisse is found through column 11, which holds the patient code.
    ''' Row 0 is skipped as the header.
    ''' </summary>
    Private Shared Function BonDeVersement(TKType As String, Nom As String) As String
        Init()
        Dim Code = PatientDuJour(Nom, "Détartrage complet", "ADMIN")
        PublicVar.TKPrinter = "PDF" : PublicVar.TKType = TKType
        Dim F As New FrmCaisse
        F.Show()
        For R = 1 To F.FlexCaisse.Rows - 1
            If F.FlexCaisse.TextMatrix(R, 11) = CStr(Code) Then F.FlexCaisse.Row = R
        Next
        Dim Texte = Imprime(Sub() F.BonVersCmd())
        F.Dispose()
        ' TKType is restored so that later tests start from the default slip type.
        PublicVar.TKType = "0"
        Return Texte
    End Function

    <Fact>
    Public Sub BonDeVersementA6()
        Dim Texte = BonDeVersement("0", "SLIMANI Nadia")
        Assert.Contains("BON DE VERSEMENT", Texte)
        Assert.Contains("SLIMANI Nadia", Texte)
        Assert.Contains("Détartrage complet", Texte)
        ' 600 is the amount PatientDuJour records as paid.
        Assert.Contains("Total versé : 600 DA", Texte)
        Assert.Contains("Votre prochaine RDV : " & Date.Today.AddDays(3).ToString("dd/MM/yyyy") & " à 10:00", Texte)
    End Sub

    <Fact>
    Public Sub BonDeVersementTicket()
        Dim Texte = BonDeVersement("1", "KACI Yacine")
        Assert.Contains("KACI Yacine", Texte)
        Assert.Contains("Détartrage complet", Texte)
        Assert.Contains("Total versé : 600 DA", Texte)
    End Sub

    <Fact>
    Public Sub ImprimanteTicketAbsenteOuTypeDeBonInconnuNImprimeRien()
        Init()
        Dim Code = PatientDuJour("OUALI Sami", "Scellement", "ADMIN")
        Dim F As New FrmCaisse
        F.Show()
        For R = 1 To F.FlexCaisse.Rows - 1
            If F.FlexCaisse.TextMatrix(R, 11) = CStr(Code) Then F.FlexCaisse.Row = R
        Next
        ' A ticket printer name that does not exist must produce a message instead of a print job.
        PublicVar.TKPrinter = "Inconnue" : PublicVar.TKType = "0"
        Assert.Contains(Dialogues(Sub() F.BonVersCmd()), Function(T) T.Contains("Aucune imprimante ticket"))
        ' An unknown slip type such as "7" is refused with its own message.
        PublicVar.TKPrinter = "PDF" : PublicVar.TKType = "7"
        Assert.Contains(Dialogues(Sub() F.BonVersCmd()), Function(T) T.Contains("Type de rapport non reconnu"))
        PublicVar.TKType = "0"
        F.Dispose()
    End Sub

    <Fact>
    Public Sub JournalDeCaisseDetaille()
        Init()
        PatientDuJour("MEZIANE Lila", "Pulpotomie", "ADMIN")
        PublicVar.A4Printer = "PDF"
        Dim F As New FrmCaisse
        F.Show()
        ' Emptying both filters lets the detailed journal list every payment of the day.
        F.TxtCaisse2.Text = "" : F.TxtCaisse3.Text = ""
        Dim Texte = Imprime(Sub() F.MenujournalD.PerformClick())
        F.Dispose()
        Assert.Contains("MEZIANE Lila", Texte)
        Assert.Contains("Pulpotomie", Texte)
        Assert.Contains("Médecin : Dr Imprim", Texte)
    End Sub

    <Fact>
    Public Sub JournalDeCaisseResume()
        Init()
        PatientDuJour("HAMDI Rym", "Inlay core", "AGENTR")
        PublicVar.A4Printer = "PDF"
        Dim F As New FrmCaisse
        F.Show()
        ' Filtering by agent keeps only payments entered by AGENTR, and the printout groups
        ' subtotals by doctor.
        F.TxtCaisse3.Text = "AGENTR"
        Dim Texte = Imprime(Sub() F.MenujournalR.PerformClick())
        Assert.Contains("JOURNAL DE CAISSE (RÉSUMÉ)", Texte)
        Assert.Contains("Agent : AGENTR", Texte)
        Assert.Contains("Inlay core", Texte)
        Assert.Contains("Sous-total (Dr Imprim)", Texte)
        ' Imprimante absente : message au lieu de l'exception de Mono
        PublicVar.A4Printer = "Inconnue"
        Assert.Contains(Dialogues(Sub() F.MenujournalR.PerformClick()), Function(T) T.Contains("Aucune imprimante A4"))
        PublicVar.A4Printer = "PDF"
        F.Dispose()
    End Sub

    <Fact>
    Public Sub FactureAvecMontantEnLettres()
        Init()
        Dim Code = PatientDuJour("BRAHIMI Selma", "Couronne", "ADMIN")
        PublicVar.A4Printer = "PDF"
        Dim F As New FrmFC
        F.Show()
        Cliquer(F, "CmdFactNum1_Click")
        F.TxtFact0.Text = CStr(Code) : F.TxtFact1.Text = "BRAHIMI Selma"
        F.FlexFact0.Set_TextMatrix(1, 1, "Couronne zircone 21")
        ' The amount 1250 must appear in words as NBLT writes it.
        F.FlexFact0.Set_TextMatrix(1, 2, "1250")
        ' Logo du cabinet à côté de l'exécutable
        Dim Logo = Path.Combine(Application.StartupPath, "logo.png")
        ' Copying the image over any earlier file makes the invoice pick up a logo next to the
        ' executable.
        File.Copy(ImageUnie(Color.Navy), Logo, True)
        Dim Depuis = Now
        Dim Texte = Imprime(Sub() Cliquer(F, "CmdFactPrint1_Click"))
        ' Depuis was taken before Imprime, so the same PDF is read again. pdfimages lists its
        ' embedded images, and a " image " line shows that the logo was drawn.
        Dim Images = PdfImprime(Depuis, Commande:="pdfimages -list ""{0}""")
        ' Deleting the logo keeps it out of the other printouts.
        File.Delete(Logo)
        F.Dispose()
        Assert.Contains("BRAHIMI Selma", Texte)
        Assert.Contains("Couronne zircone 21", Texte)
        Assert.Contains("mille deux cent cinquante", Texte)
        Assert.Contains(" image ", Images)
    End Sub

    <Fact>
    Public Sub DemandeDeBilan()
        Init()
        PublicVar.A5Printer = "PDF"
        Dim F As New FrmBilan
        F.TxtPat.Text = "ZITOUNI Amel"
        F.TxtDt.Text = Date.Today.ToString("dd/MM/yyyy")
        F.Show()
        Cliquer(F, "CmdB2_Click")
        ' The print runs outside Imprime because the page is an image: its text must be read with
        ' Image:=True.
        FileVide()
        Dim Depuis = Now
        Dialogues(Sub() F.CmdPrint.PerformClick())
        F.Dispose()
        ' La page est une image de Pan2 (DrawToBitmap) : patient et date lus par OCR
        Dim Texte = PdfImprime(Depuis, Image:=True)
        Assert.Contains("ZITOUNI Amel", Texte)
        Assert.Contains(Date.Today.ToString("dd/MM/yyyy"), Texte)
    End Sub

    <Fact>
    Public Sub DemandeDeBilanViergePourChaquePatient()
        Init()
        Dim P = Ecrans.FrmPat
        P.Show()
        P.LblPat.Text = "PREMIER Patient"
        ' Lire gives the number of checked boxes, the note and the patient name, separated by "|".
        Dim Lire = Function(B As Form) Tous(B).OfType(Of CheckBox)().Count(Function(C) C.Checked) & "|" & DirectCast(B, FrmBilan).TextBox1.Text & "|" & DirectCast(B, FrmBilan).TxtPat.Text
        Dim Vu = ""
        ' In the first opening, CmdB2 checks three boxes and a note is typed. The second opening
        ' for another patient must show no checks, an empty note and the new name.
        Dialogues(Sub() P.CmdBilan.PerformClick(), Sub(B)
                                                        If TypeOf B IsNot FrmBilan Then Return
                                                        Cliquer(B, "CmdB2_Click")
                                                        DirectCast(B, FrmBilan).TextBox1.Text = "À jeun"
                                                        Vu = Lire(B)
                                                    End Sub)
        Assert.Equal("3|À jeun|PREMIER Patient", Vu)
        P.LblPat.Text = "SECOND Patient"
        Dialogues(Sub() P.CmdBilan.PerformClick(), Sub(B) If TypeOf B Is FrmBilan Then Vu = Lire(B))
        P.Hide()
        Assert.Equal("0||SECOND Patient", Vu)
    End Sub

    <Fact>
    Public Sub ListesDImprimantesSansDoublonApresTroisOuvertures()
        Init()
        ' Opening the dialog three times must not pile up entries. CboTK keeps exactly one entry
        ' more than the installed printers.
        For I = 1 To 3
            Dialogues(Sub() Ecrans.FrmMiniCFG.ShowDialog())
        Next
        Dim Nb = Drawing.Printing.PrinterSettings.InstalledPrinters.Count
        Assert.Equal({Nb, Nb, Nb + 1}, {Ecrans.FrmMiniCFG.CboA4.Items.Count, Ecrans.FrmMiniCFG.CboA5.Items.Count, Ecrans.FrmMiniCFG.CboTK.Items.Count})
    End Sub

    ' Article, achat n° NumAchat chez Fournisseur et bon de distribution n° Bon pour Benif
    Private Shared Function Pharmacie(NumAchat As Integer, Fournisseur As String, Bon As Integer, Benif As String) As FrmPharm
        ' Each call adds an article with stock 40, a purchase of 10 at 120 and a distribution of
        ' 4. The journal dates are set to yesterday through today, so both movements fall inside.
        Init()
        PublicVar.A4Printer = "PDF"
        Dim Art = CInt(Scalar("INSERT INTO ArticlePH (ref, art, stock, pu) VALUES ('AMX500', 'Amoxicilline 500', 40, 120); SELECT SCOPE_IDENTITY()"))
        Exec("INSERT INTO AchatPH (numachat, datea, numartph, qte, pu, fourni, bc, bl, fact) VALUES (@p0, @p1, @p2, 10, 120, @p3, 'BC-77', 'BL-78', 'F-79')", NumAchat, Date.Today, Art, Fournisseur)
        Exec("INSERT INTO DistPH (bon, dated, benif, numartph, qte, pu, agent) VALUES (@p0, @p1, @p2, @p3, 4, 120, 'ADMIN')", Bon, Date.Today, Benif, Art)
        Dim F As New FrmPharm
        F.Show()
        F.TxtJrl0.Value = Date.Today.AddDays(-1)
        F.TxtJrl1.Value = Date.Today
        Return F
    End Function

    <Fact>
    Public Sub BonDAchatPharmacie()
        Dim F = Pharmacie(9101, "PHARMA SUD", 9201, "Service A")
        ' The purchase number typed here selects which purchase is printed.
        F.NumAchat.Text = "9101"
        Dim Texte = Imprime(Sub() Cliquer(F, "AchatCmdPrint_Click"))
        F.Dispose()
        Assert.Contains("PHARMA SUD", Texte)
        Assert.Contains("Amoxicilline 500", Texte)
    End Sub

    <Fact>
    Public Sub BonDeDistributionPharmacie()
        Dim F = Pharmacie(9102, "PHARMA EST", 9202, "Bloc opératoire")
        F.TxtDist1.Text = "9202"
        Dim Texte = Imprime(Sub() Cliquer(F, "DistCmdPrint_Click"))
        F.Dispose()
        Assert.Contains("9202", Texte)
        Assert.Contains("Amoxicilline 500", Texte)
    End Sub

    <Fact>
    Public Sub DistributionSaisieImprimeSesPrixEtSesTotaux()
        Init()
        PublicVar.A4Printer = "PDF"
        ' The random suffix keeps article names unique from one run to the next.
        Dim U = Guid.NewGuid().ToString("N").Substring(0, 6)
        Exec("INSERT INTO ArticlePH (ref, art, stock, pu) VALUES ('GT1', @p0, 50, 120), ('MQ1', @p1, 50, 350)", "Gants " & U, "Masques " & U)
        Dim F As New FrmPharm
        Try
            ' Any box raised while the form opens is closed by Dialogues.
            Dialogues(Sub() F.Show())
            F.CmdOpenDist.PerformClick()
            F.DistCmdNew.PerformClick()
            F.TxtDist2.Text = "Cabinet " & U
            ' Gants : 3 à 120 ; masques : 1 à 350
            For Each L In {"Gants|3", "Masques|1"}
                ' The last row of FlexDist is the one being filled: column 1 takes the article and
                ' column 3 the quantity. Each value then runs through AfterEdit.
                Dim R = F.FlexDist.Rows - 1
                Saisir(F, F.FlexDist, "FlexDist_AfterEdit", R, 1, L.Split("|"c)(0) & " " & U)
                Saisir(F, F.FlexDist, "FlexDist_AfterEdit", R, 3, L.Split("|"c)(1))
            Next
            ' Ligne : quantité, P.U., prix de l'article, total
            Dim Bon = Imprime(Sub() Cliquer(F, "DistCmdPrint_Click"))
            ' " +" allows any spacing between columns. The totals are 3 × 120 = 360 and 1 × 350 =
            ' 350, which gives 710,00 for the slip.
            Assert.Matches("3 +120,00 +120,00 +360,00", Bon)
            Assert.Matches("1 +350,00 +350,00 +350,00", Bon)
            Assert.Contains("710,00", Bon)
            F.TxtJrl0.Value = Date.Today
            F.TxtJrl1.Value = Date.Today
            ' The distribution journal for today must carry the same 710,00.
            Assert.Contains("710,00", Imprime(Sub() F.MenuJrlPrintDist.PerformClick()))
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub JournalDesAchatsPharmacie()
        Dim F = Pharmacie(9103, "PHARMA OUEST", 9203, "Service B")
        Dim Texte = Imprime(Sub() F.MenuJrlPrintAchat.PerformClick())
        F.Dispose()
        Assert.Contains("PHARMA OUEST", Texte)
    End Sub

    <Fact>
    Public Sub JournalDesDistributionsPharmacie()
        Dim F = Pharmacie(9104, "PHARMA NORD", 9204, "Urgences dentaires")
        Dim Texte = Imprime(Sub() F.MenuJrlPrintDist.PerformClick())
        F.Dispose()
        Assert.Contains("Urgences dentaires", Texte)
    End Sub
End Class
