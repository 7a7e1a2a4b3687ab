Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Threading
Imports C1.Win.C1FlexGrid.Classic
Imports MySqlConnector

''' <summary>
''' Paramètres (FrmConfig) : liens et QR du site, impression du QR, logo, aperçu de l'ordonnance,
''' requête SQL saisie, tarifs par convention, recherche dans les suppressions.
''' </summary>
Public Class ConfigTests
    Implements IDisposable

    ''' <summary>
    ''' The form's controls and fields are not all public, so every reflection lookup in this class
    ''' asks for private instance members as well as public ones.
    ''' </summary>
    Private Const Drapeaux = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
    ''' <summary>
    ''' Every generated link ends in "/" followed by this code, for example ".../rdv/78", and
    ''' Generer deletes the clinic row with this id before each generation.
    ''' </summary>
    Private Const Clinique As String = "78"
    ''' <summary>
    ''' xUnit builds a new instance of the test class for each test, so each test gets its own form
    ''' from the constructor, and Dispose releases it.
    ''' </summary>
    Private ReadOnly F As FrmConfig

    ''' <summary>
    ''' cfg23 is cleared before the form is constructed, so anything the form reads from Config
    ''' while it is built already sees no clinic code.
    ''' </summary>
    Public Sub New()
        Harness.Init()
        ' Le chargement ne génère pas de liens : seuls ceux du test comptent
        Exec("UPDATE Config SET cfg23=NULL")
        F = New FrmConfig()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        F.Dispose()
    End Sub

#Region "Aides"
    ' Contrôle ou champ de la fiche
    Private Function M(Nom As String) As Object
        ' WithEvents controls are exposed as properties, so the lookup tries a property first and
        ' then a field. If neither exists, GetField returns Nothing and GetValue throws. The
        ' result is Object, so callers use late binding such as M("QRNP").Image.
        Dim P = GetType(FrmConfig).GetProperty(Nom, Drapeaux)
        Return If(P IsNot Nothing, P.GetValue(F), GetType(FrmConfig).GetField(Nom, Drapeaux).GetValue(F))
    End Function

    ' Clic sur un bouton, son onglet affiché comme le ferait l'utilisateur
    Private Sub Cliquer(Nom As String)
        ' Button.PerformClick raises Click only when the button can be selected, and that requires
        ' its tab page to be shown. This is why Afficher opens the page before the click.
        CType(Afficher(Nom), Button).PerformClick()
    End Sub

    ' Contrôle de la fiche dans son onglet affiché
    Private Function Afficher(Nom As String) As Control
        ' The loop walks every ancestor and selects each TabPage it meets in its parent
        ' TabControl, so nested pages are opened as well as the outer ones. A TabPage whose parent
        ' is not a TabControl would make the CType throw.
        Dim C As Control = M(Nom)
        Dim P = C.Parent
        While P IsNot Nothing
            If TypeOf P Is TabPage Then CType(P.Parent, TabControl).SelectedTab = P
            P = P.Parent
        End While
        Return C
    End Function

    ' Fin d'édition de la cellule (R, C) : l'événement AfterEdit de la grille
    Private Shared Sub ApresEdition(G As C1FlexGridClassic, R As Integer, C As Integer)
        ' The grid has no public way to raise AfterEdit, so this reads the delegate stored in the
        ' field AfterEditEvent. That field is declared on the C1FlexGrid base type, not on G's own
        ' type. If no handler is attached, the field holds Nothing and DynamicInvoke throws.
        Dim Evenement = CType(GetType(C1.Win.C1FlexGrid.C1FlexGrid).GetField("AfterEditEvent", Drapeaux).GetValue(G), [Delegate])
        ' DynamicInvoke calls each handler in the invocation list with the grid as sender and the
        ' (R, C) arguments, as the grid does after a real edit.
        Evenement.DynamicInvoke(G, New C1.Win.C1FlexGrid.RowColEventArgs(R, C))
    End Sub

    ' Clic de la souris sur la ligne R d'une grille
    Private Sub ClicLigne(G As C1FlexGridClassic, R As Integer)
        ' Row is set before the simulated click, so handlers that read G.Row see row R. The click
        ' is sent to column 1 with the left button.
        G.Row = R
        Souris(G, R, 1, MouseButtons.Left, "Click")
    End Sub

    ' Liens générés par "Générer" pour le code clinique du test
    Private Sub Generer()
        ' The row for the test code is removed through the MySqlConnector connection using a
        ' parameter, so each generation starts from the same state.
        Using C As New MySqlConnection(PublicVar.MySQLSRC2), Cmd As New MySqlCommand("DELETE FROM clinic WHERE id_clinic=@p0", C)
            C.Open()
            Cmd.Parameters.AddWithValue("@p0", Clinique)
            Cmd.ExecuteNonQuery()
        End Using
        ' The code is typed into the same field whose Config column, cfg23, was cleared in the
        ' constructor.
        CType(M("TxtCfg23"), TextBox).Text = Clinique
        Cliquer("CmdCreateLinks")
        ' Generation ends only when both conditions hold: the patient-record QR has an image and
        ' TxtCFG31 ends in "/78". The callers read both right after this.
        Pomper(Function() M("QRNP").Image IsNot Nothing AndAlso CStr(M("TxtCFG31").Text).EndsWith("/" & Clinique))
    End Sub

#End Region

    <Fact>
    Public Sub GenererDonneLesLiensEtQRDuCodeClinique()
        F.Show()
        Generer()
        ' The site address comes from the local INI file. Its trailing "/" is trimmed, because a
        ' value ending in "/" would otherwise give "//rdv/78" in the expected links.
        Dim Site = INI.ReadINI(PublicVar.LocalINI, "Web", "Site").TrimEnd("/"c)
        Assert.Equal(Site & "/rdv/" & Clinique, CStr(M("TxtCFG30").Text))
        Assert.Equal(Site & "/avis/" & Clinique, CStr(M("TxtCFG32").Text))
        ' ZXing decodes the bitmap back to text, which checks that the QR encodes the appointment
        ' link and not just that an image exists.
        Assert.Equal(Site & "/rdv/" & Clinique, New ZXing.BarcodeReader().Decode(CType(M("QRRdv").Image, Bitmap)).Text)
        ' Création du dossier patient : lien, QR et copie
        Assert.Equal(Site & "/dossier/" & Clinique, New ZXing.BarcodeReader().Decode(CType(M("QRNP").Image, Bitmap)).Text)
        Cliquer("CmdCopy2")
        Assert.Equal(Site & "/dossier/" & Clinique, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub QRCodeImprimeSurLImprimantePDF()
        ' Printing is sent to the printer named "PDF", and PdfImprime then reads the text of the
        ' PDF produced after a given time.
        PublicVar.A4Printer = "PDF"
        F.Show()
        CType(M("TxtCfg1"), TextBox).Text = "Cabinet Dentaire El Nour"
        Generer()
        ' The time is taken before the click, so only documents created by this print are
        ' searched.
        Dim Depuis = Now
        Dialogues(Sub() Cliquer("QRPrint1"))
        Dim Texte = PdfImprime(Depuis)
        Assert.Contains("Cabinet Dentaire El Nour", Texte)
        Assert.Contains("Prise de rendez-vous en ligne", Texte)
        Assert.Contains(CStr(M("TxtCFG30").Text), Texte)
        ' The 1.5 s pause separates the second document's time from the first. The search that
        ' starts at the new Depuis then finds the second PDF and not the first.
        Threading.Thread.Sleep(1500)
        Depuis = Now
        Dialogues(Sub() Cliquer("QRPrint2"))
        Texte = PdfImprime(Depuis)
        Assert.Contains("Création dossier patient", Texte)
        Assert.Contains(CStr(M("TxtCFG31").Text), Texte)
    End Sub

    <Fact>
    Public Sub LogoAjouteModifieEtSupprime()
        ' The logo lives next to the executable. Deleting it first makes the form load without a
        ' logo, with the add picture shown.
        Dim Logo = Path.Combine(Application.StartupPath, "logo.png")
        File.Delete(Logo)
        F.Show()
        Dim Ajout As PictureBox = M("PicAdd")
        Assert.True(Ajout.Visible)
        ' A PictureBox has no PerformClick, so the protected OnClick is invoked through
        ' reflection. The second handler answers the file dialog with a plain red image.
        Dialogues(Sub() GetType(Control).GetMethod("OnClick", Drapeaux).Invoke(Ajout, {EventArgs.Empty}), Sub(B) Choisir(B, ImageUnie(Color.Red)))
        ' ToArgb is compared because Color equality also compares named-color state, and a pixel
        ' read back is never a named color.
        Assert.Equal(Color.Red.ToArgb(), Pixel(Logo))
        Assert.False(Ajout.Visible)
        Dialogues(Sub() CType(M("ModifierToolStripMenuItem"), ToolStripMenuItem).PerformClick(), Sub(B) Choisir(B, ImageUnie(Color.Blue)))
        Assert.Equal(Color.Blue.ToArgb(), Pixel(Logo))
        ' Sans confirmation le logo reste
        Dialogues(Sub() CType(M("SupprimerToolStripMenuItem"), ToolStripMenuItem).PerformClick())
        Assert.True(File.Exists(Logo))
        ' Only a Yes answer to the confirmation deletes the file and shows the add picture again.
        Dialogues(Sub() CType(M("SupprimerToolStripMenuItem"), ToolStripMenuItem).PerformClick(), Sub(B) B.DialogResult = DialogResult.Yes)
        Assert.False(File.Exists(Logo))
        Assert.True(Ajout.Visible)
    End Sub

    <Fact>
    Public Sub ApercuOrdonnancePlaceLesChampsAuxEmplacementsSaisis()
        F.Show()
        ' Vertical : date, patient, âge ; horizontal : date, patient, âge (mm)
        Dim Valeurs = {"20", "50", "80", "90", "15", "100"}
        For I = 0 To 5
            CType(M("TxtCfg" & (I + 3)), TextBox).Text = Valeurs(I)
        Next
        Dim Doc As PrintDocument = Nothing
        ' Only the print preview dialog is used: its PrintDocument is kept, and any other dialog
        ' is ignored.
        Dialogues(Sub() Cliquer("CmdOrdoTestPrint"), Sub(B) If TypeOf B Is PrintPreviewDialog Then Doc = CType(B, PrintPreviewDialog).Document)
        Assert.NotNull(Doc)
        ' Pages de l'aperçu : de l'encre au point (H, V) de chaque champ, rien ailleurs sur sa ligne
        Dim Apercu As New PreviewPrintController
        Doc.PrintController = Apercu
        ' With PreviewPrintController the document is printed again as page images in memory,
        ' without going to a printer.
        Doc.Print()
        Dim Page = Apercu.GetPreviewPageInfo()(0)
        Dim Img As New Bitmap(Page.Image)
        ' PhysicalSize is in hundredths of an inch, and × 0.254 turns it into mm. For example, 827
        ' becomes 210 mm, and a 1654-px page image then gives about 7.9 px per mm.
        Dim Echelle = Img.Width / (Page.PhysicalSize.Width * 0.254)
        ' Encre scans a box Lmm wide and 6 mm tall from the given point. It returns True at the
        ' first pixel with brightness under 0.5, and it skips pixels outside the image.
        Dim Encre = Function(Xmm As Double, Ymm As Double, Lmm As Double) As Boolean
                        For X = CInt(Xmm * Echelle) To CInt((Xmm + Lmm) * Echelle)
                            For Y = CInt(Ymm * Echelle) To CInt((Ymm + 6) * Echelle)
                                If X < Img.Width AndAlso Y < Img.Height AndAlso Img.GetPixel(X, Y).GetBrightness() < 0.5 Then Return True
                            Next
                        Next
                        Return False
                    End Function
        Assert.True(Encre(90, 20, 20))
        Assert.True(Encre(15, 50, 20))
        Assert.True(Encre(100, 80, 12))
        ' On the 20 mm line, nothing may be printed before the date's 90 mm position.
        Assert.False(Encre(0, 20, 85))
        ' On the 50 mm line, nothing may appear from 40 mm to 140 mm, which is past the patient
        ' text that starts at 15 mm.
        Assert.False(Encre(40, 50, 100))
    End Sub

    <Fact>
    Public Sub RequeteSaisieExecuteeSurLaBase()
        ' Any row left from an earlier run is removed, so the UPDATE touches exactly one row and
        ' per starts at 10.
        Exec("DELETE FROM ListSoin WHERE soin='Soin requête'")
        Exec("INSERT INTO ListSoin (soin, types, per, flex) VALUES ('Soin requête', 0, 10, 0)")
        F.Show()
        Dim SQL As TextBox = M("TxtSQL")
        SQL.Text = "UPDATE ListSoin SET per=25 WHERE soin='Soin requête'"
        ' Dialogues returns the texts of the message boxes that were shown, and one of them must
        ' report exactly one modified row.
        Assert.Contains(Dialogues(Sub() Cliquer("CmdRunSQL")), Function(T) T.Contains("1 ligne(s) modifiée(s)"))
        Assert.Equal(25, CInt(Scalar("SELECT per FROM ListSoin WHERE soin='Soin requête'")))
        ' Un SELECT s'affiche dans une grille
        SQL.Text = "SELECT soin, per FROM ListSoin WHERE soin='Soin requête'"
        Dim Cellule As Object = Nothing
        ' For a SELECT, the result dialog holds a DataGridView. Cell 1 of its first row is the per
        ' column.
        Dim Boites = Dialogues(Sub() Cliquer("CmdRunSQL"), Sub(B) Cellule = B.Controls.OfType(Of DataGridView)().First().Rows(0).Cells(1).Value)
        Assert.Contains(Boites, Function(T) T.StartsWith("Résultat : 1 ligne(s)"))
        Assert.Equal(25, CInt(Cellule))
        ' Une erreur de la base est montrée
        SQL.Text = "UPDATE TableAbsente SET x=1"
        ' The database's error message names the missing table, and that message is shown to the
        ' user.
        Assert.Contains(Dialogues(Sub() Cliquer("CmdRunSQL")), Function(T) T.Contains("TableAbsente"))
    End Sub

    <Fact>
    Public Sub TarifDeConventionSaisiDansLaGrilleEstEnregistre()
        Exec("DELETE FROM ListSoin WHERE soin='Couronne zircone'")
        Exec("INSERT INTO ListSoin (soin, types, tarif0, flex) VALUES ('Couronne zircone', 0, 3000, 0)")
        F.Show()
        Dim G As C1FlexGridClassic = M("FlexSoins")
        ' Row 0 is the header, so the search starts at row 1. First throws if the soin is not in
        ' the grid.
        Dim R = Enumerable.Range(1, G.Rows - 1).First(Function(I) G.get_TextMatrix(I, 1) = "Couronne zircone")
        ' Cellule de la 2e convention éditée : la valeur rangée puis AfterEdit
        G.set_TextMatrix(R, 8, "4500")
        ApresEdition(G, R, 8)
        ' The edit in column 8 is stored in tarif2, while tarif0 keeps its 3000.
        Assert.Equal(4500D, CDec(Scalar("SELECT tarif2 FROM ListSoin WHERE soin='Couronne zircone'")))
        Assert.Equal(3000D, CDec(Scalar("SELECT tarif0 FROM ListSoin WHERE soin='Couronne zircone'")))
    End Sub

    <Fact>
    Public Sub ConventionNommeeSurUneBaseNeuve()
        Exec("DELETE FROM Conv")
        F.Show()
        Dim G As C1FlexGridClassic = M("FlexConv")
        ' Even with Conv empty, the grid shows a header row plus one blank row to type into.
        Assert.Equal(2, G.Rows)
        G.set_TextMatrix(1, 0, "CNAS")
        ApresEdition(G, 1, 0)
        Assert.Equal("CNAS", CStr(Scalar("SELECT ST1 FROM Conv")))
        ' Naming the first convention stores it in ST1 and also renames column 7 of the soins
        ' grid, next to column 8 used for the second convention.
        Assert.Equal("CNAS", CType(M("FlexSoins"), C1FlexGridClassic).get_TextMatrix(0, 7))
    End Sub

    <Fact>
    Public Sub SoinAjouteDansLaListePuisModifie()
        Exec("DELETE FROM ListSoin WHERE soin LIKE 'Soin neuf%'")
        F.Show()
        ' Afficher opens the soins tab so that the grid and the entry buttons are on a shown page.
        Dim G As C1FlexGridClassic = Afficher("FlexSoins")
        Cliquer("CmdSoindAdd")
        CType(M("TxtS0"), TextBox).Text = "Soin neuf"
        CType(M("TxtS3"), TextBox).Text = "1500"
        Cliquer("CmdSoinSave")
        ' Clicking the row loads that soin into the entry fields. The check on TxtS0 proves the
        ' right row was loaded.
        ClicLigne(G, Enumerable.Range(1, G.Rows - 1).First(Function(I) G.get_TextMatrix(I, 1) = "Soin neuf"))
        Assert.Equal("Soin neuf", CType(M("TxtS0"), TextBox).Text)
        CType(M("TxtS0"), TextBox).Text = "Soin neuf modifié"
        Cliquer("CmdSoinSave")
        ' After the rename, the tarif0 of 1500 is found under the new name, so the second save
        ' changed the existing row.
        Assert.Equal(1500D, CDec(Scalar("SELECT tarif0 FROM ListSoin WHERE soin = 'Soin neuf modifié'")))
    End Sub

    <Fact>
    Public Sub FournisseurDeLaPharmacieRemplitLesChampsDuLabo()
        Exec("DELETE FROM Fournis WHERE nom = 'PHARMA SUD'")
        Exec("INSERT INTO Fournis (nom, cat, adr, tel) VALUES ('PHARMA SUD', 'Consommables', 'Oran', '041 22 33 44')")
        F.Show()
        Dim G As C1FlexGridClassic = Afficher("FlexSTS")
        ClicLigne(G, Enumerable.Range(1, G.Rows - 1).First(Function(I) G.get_TextMatrix(I, 1) = "PHARMA SUD"))
        ' The supplier's nom and adr fill the lab name and address, and the two are joined with
        ' "|" into one value to compare.
        Assert.Equal("PHARMA SUD|Oran", CType(M("TxtLaboNom"), Control).Text & "|" & CType(M("TxtLaboAdr"), Control).Text)
    End Sub

    <Fact>
    Public Sub CheminDeSauvegardeGardeApresEnregistrementEtReouverture()
        F.Show()
        CType(M("TxtCFG22"), TextBox).Text = "/srv/sauvegardes"
        Cliquer("CmdSaceCFG")
        Assert.Equal("/srv/sauvegardes", CStr(Scalar("SELECT cfg22 FROM Config")))
        ' La fin de l'enregistrement (rechargement de PublicVar) passe par la boucle de messages
        Pomper(Function() False, 2)
        ' A second form, built after the save, must read the stored path back.
        Using G As New FrmConfig()
            G.Show()
            Assert.Equal("/srv/sauvegardes", G.TxtCFG22.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnnuaireDesPatientsExporteSurLeDisqueC()
        Exec("INSERT INTO Patient (patient, tel) VALUES ('ANNUAIRE Nadir', '0770 10 20 30')")
        File.Delete("c:\Contact.xml")
        F.Show()
        Cliquer("CmdSendRep")
        ' In the file, the Name and Telephone elements of an entry sit on consecutive lines
        ' separated by CRLF.
        Assert.Contains("<Name>ANNUAIRE Nadir</Name>" & vbCrLf & "<Telephone>0770 10 20 30</Telephone>", File.ReadAllText("c:\Contact.xml"))
        ' Une seconde exportation remplace l'annuaire, qui reste un seul document XML
        Cliquer("CmdSendRep")
        ' Loading the file as XML after a second export proves it is still one document. Single
        ' proves the entry was written once, not appended again.
        Assert.Single(Xml.Linq.XDocument.Load("c:\Contact.xml").Root.Elements("DirectoryEntry").Where(Function(E) E.Element("Name").Value = "ANNUAIRE Nadir"))
    End Sub

    <Fact>
    Public Sub DossiersDesPatientsImportesRenommesAuNouveauCode()
        ' The precedence is \ first, then Mod, then +, so this is 800000 plus the seconds count
        ' modulo 100000. For example, seconds ending in 12345 give 812345.
        Dim Ancien = CStr(800000 + Date.Now.Ticks \ 10000000 Mod 100000)
        Dim Code = CInt(Scalar("INSERT INTO Patient (patient, codeold) VALUES ('IMPORTE Lamine', @p0); SELECT SCOPE_IDENTITY()", Ancien))
        Dim Documents = "\\" & PublicVar.ServerName & "\Fennedex\Documents\"
        ' Folders named after the new code, with or without "N", are removed first. Afterwards,
        ' the existence check can only pass through the renaming.
        For Each D In {CStr(Code), Code & "N"}
            If Directory.Exists(Documents & D) Then Directory.Delete(Documents & D, True)
        Next
        Directory.CreateDirectory(Documents & Ancien)
        F.Show()
        ' CmdFolders renames the folder named after codeold to the patient's new code.
        Dialogues(Sub() Cliquer("CmdFolders"))
        Assert.True(Directory.Exists(Documents & Code))
        Assert.False(Directory.Exists(Documents & Ancien))
    End Sub

    <Fact>
    Public Sub RechercheFiltreLesSuppressionsPendantLaSaisie()
        SaveDeleted("Soins", "15/12/2026 ADMIN Extraction 36 - BOUZID Amine")
        SaveDeleted("Patients", "15/12/2026 ADMIN HAMDI Sara")
        F.Show()
        Dim G As C1FlexGridClassic = M("FlexDels")
        Dim Recherche As TextBox = M("TxtFindDell")
        Dim Lignes = Function() Enumerable.Range(1, G.Rows - 1).Select(Function(I) G.get_TextMatrix(I, 0) & " " & G.get_TextMatrix(I, 1)).ToList()
        ' The filter ignores case: "bouzid" matches upper-case text. Distinct absorbs the same
        ' entry being saved again by earlier runs.
        Recherche.Text = "bouzid"
        Assert.Equal({"Soins 15/12/2026 ADMIN Extraction 36 - BOUZID Amine"}, Lignes().Distinct())
        ' The search also matches column 0, the category, so every row left starts with "Patients
        ' ".
        Recherche.Text = "Patients"
        Assert.All(Lignes(), Sub(L) Assert.StartsWith("Patients ", L))
        Assert.Contains("Patients 15/12/2026 ADMIN HAMDI Sara", Lignes())
        ' An empty search shows the entries of every category again.
        Recherche.Text = ""
        Assert.Contains("Soins 15/12/2026 ADMIN Extraction 36 - BOUZID Amine", Lignes())
        Assert.Contains("Patients 15/12/2026 ADMIN HAMDI Sara", Lignes())
    End Sub
End Class
