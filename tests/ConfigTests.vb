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

    Private Const Drapeaux = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
    Private Const Clinique As String = "78"
    Private ReadOnly F As FrmConfig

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
        Dim P = GetType(FrmConfig).GetProperty(Nom, Drapeaux)
        Return If(P IsNot Nothing, P.GetValue(F), GetType(FrmConfig).GetField(Nom, Drapeaux).GetValue(F))
    End Function

    ' Clic sur un bouton, son onglet affiché comme le ferait l'utilisateur
    Private Sub Cliquer(Nom As String)
        Dim C As Control = M(Nom)
        Dim P = C.Parent
        While P IsNot Nothing
            If TypeOf P Is TabPage Then CType(P.Parent, TabControl).SelectedTab = P
            P = P.Parent
        End While
        CType(C, Button).PerformClick()
    End Sub

    ' Liens générés par "Générer" pour le code clinique du test
    Private Sub Generer()
        Using C As New MySqlConnection(PublicVar.MySQLSRC2), Cmd As New MySqlCommand("DELETE FROM clinic WHERE id_clinic=@p0", C)
            C.Open()
            Cmd.Parameters.AddWithValue("@p0", Clinique)
            Cmd.ExecuteNonQuery()
        End Using
        CType(M("TxtCfg23"), TextBox).Text = Clinique
        Cliquer("CmdCreateLinks")
        Pomper(Function() M("QRAVIS").Image IsNot Nothing AndAlso CStr(M("TxtCFG32").Text).EndsWith("/" & Clinique))
    End Sub

    ' Boîte de choix de fichier de Mono : nom du fichier saisi puis "Open"
    Private Shared Sub Choisir(B As Form, Fichier As String)
        Dim Liste As New List(Of Control)
        Dim Pile As New Stack(Of Control)({B})
        While Pile.Count > 0
            Dim C = Pile.Pop()
            Liste.Add(C)
            For Each E As Control In C.Controls : Pile.Push(E) : Next
        End While
        Dim Nom = Liste.OfType(Of ComboBox).First(Function(X) X.GetType() Is GetType(ComboBox) AndAlso X.DropDownStyle = ComboBoxStyle.DropDown)
        Nom.Text = Fichier
        Liste.OfType(Of Button).First(Function(X) X.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

    Private Shared Function ImageUnie(Couleur As Color) As String
        Dim Fichier = Path.Combine(Path.GetTempPath(), "logo_" & Couleur.Name & ".png")
        Using B As New Bitmap(40, 30), G = Graphics.FromImage(B)
            G.Clear(Couleur)
            B.Save(Fichier, Imaging.ImageFormat.Png)
        End Using
        Return Fichier
    End Function

    Private Shared Function Pixel(Fichier As String) As Integer
        Using B As New Bitmap(Fichier)
            Return B.GetPixel(5, 5).ToArgb()
        End Using
    End Function
#End Region

    <Fact>
    Public Sub GenererDonneLesLiensEtQRDuCodeClinique()
        F.Show()
        Generer()
        Dim Site = INI.ReadINI(PublicVar.LocalINI, "Web", "Site").TrimEnd("/"c)
        Assert.Equal(Site & "/rdv/" & Clinique, CStr(M("TxtCFG30").Text))
        Assert.Equal(Site & "/avis/" & Clinique, CStr(M("TxtCFG32").Text))
        Assert.Equal(Site & "/rdv/" & Clinique, New ZXing.BarcodeReader().Decode(CType(M("QRRdv").Image, Bitmap)).Text)
    End Sub

    <Fact>
    Public Sub QRCodeImprimeSurLImprimantePDF()
        PublicVar.A4Printer = "PDF"
        F.Show()
        CType(M("TxtCfg1"), TextBox).Text = "Cabinet Dentaire El Nour"
        Generer()
        Dim Depuis = Now
        Dialogues(Sub() Cliquer("QRPrint1"))
        Dim Texte = PdfImprime(Depuis)
        Assert.Contains("Cabinet Dentaire El Nour", Texte)
        Assert.Contains("Prise de rendez-vous en ligne", Texte)
        Assert.Contains(CStr(M("TxtCFG30").Text), Texte)
        ' Le lien "Création dossier patient" n'est pas généré : rien à imprimer
        Assert.Contains(Dialogues(Sub() Cliquer("QRPrint2")), Function(T) T.Contains("Aucun QR Code à imprimer"))
    End Sub

    <Fact>
    Public Sub LogoAjouteModifieEtSupprime()
        Dim Logo = Path.Combine(Application.StartupPath, "logo.png")
        File.Delete(Logo)
        F.Show()
        Dim Ajout As PictureBox = M("PicAdd")
        Assert.True(Ajout.Visible)
        Dialogues(Sub() GetType(Control).GetMethod("OnClick", Drapeaux).Invoke(Ajout, {EventArgs.Empty}), Sub(B) Choisir(B, ImageUnie(Color.Red)))
        Assert.Equal(Color.Red.ToArgb(), Pixel(Logo))
        Assert.False(Ajout.Visible)
        Dialogues(Sub() CType(M("ModifierToolStripMenuItem"), ToolStripMenuItem).PerformClick(), Sub(B) Choisir(B, ImageUnie(Color.Blue)))
        Assert.Equal(Color.Blue.ToArgb(), Pixel(Logo))
        ' Sans confirmation le logo reste
        Dialogues(Sub() CType(M("SupprimerToolStripMenuItem"), ToolStripMenuItem).PerformClick())
        Assert.True(File.Exists(Logo))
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
        Dialogues(Sub() Cliquer("CmdOrdoTestPrint"), Sub(B) If TypeOf B Is PrintPreviewDialog Then Doc = CType(B, PrintPreviewDialog).Document)
        Assert.NotNull(Doc)
        ' Pages de l'aperçu : de l'encre au point (H, V) de chaque champ, rien ailleurs sur sa ligne
        Dim Apercu As New PreviewPrintController
        Doc.PrintController = Apercu
        Doc.Print()
        Dim Page = Apercu.GetPreviewPageInfo()(0)
        Dim Img As New Bitmap(Page.Image)
        Dim Echelle = Img.Width / (Page.PhysicalSize.Width * 0.254)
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
        Assert.False(Encre(0, 20, 85))
        Assert.False(Encre(40, 50, 100))
    End Sub

    <Fact>
    Public Sub RequeteSaisieExecuteeSurLaBase()
        Exec("DELETE FROM ListSoin WHERE soin='Soin requête'")
        Exec("INSERT INTO ListSoin (soin, types, per, flex) VALUES ('Soin requête', 0, 10, 0)")
        F.Show()
        Dim SQL As TextBox = M("TxtSQL")
        SQL.Text = "UPDATE ListSoin SET per=25 WHERE soin='Soin requête'"
        Assert.Contains(Dialogues(Sub() Cliquer("CmdRunSQL")), Function(T) T.Contains("1 ligne(s) modifiée(s)"))
        Assert.Equal(25, CInt(Scalar("SELECT per FROM ListSoin WHERE soin='Soin requête'")))
        ' Un SELECT s'affiche dans une grille
        SQL.Text = "SELECT soin, per FROM ListSoin WHERE soin='Soin requête'"
        Dim Cellule As Object = Nothing
        Dim Boites = Dialogues(Sub() Cliquer("CmdRunSQL"), Sub(B) Cellule = B.Controls.OfType(Of DataGridView)().First().Rows(0).Cells(1).Value)
        Assert.Contains(Boites, Function(T) T.StartsWith("Résultat : 1 ligne(s)"))
        Assert.Equal(25, CInt(Cellule))
        ' Une erreur de la base est montrée
        SQL.Text = "UPDATE TableAbsente SET x=1"
        Assert.Contains(Dialogues(Sub() Cliquer("CmdRunSQL")), Function(T) T.Contains("TableAbsente"))
    End Sub

    <Fact>
    Public Sub TarifDeConventionSaisiDansLaGrilleEstEnregistre()
        Exec("DELETE FROM ListSoin WHERE soin='Couronne zircone'")
        Exec("INSERT INTO ListSoin (soin, types, tarif0, flex) VALUES ('Couronne zircone', 0, 3000, 0)")
        F.Show()
        Dim G As C1FlexGridClassic = M("FlexSoins")
        Dim R = Enumerable.Range(1, G.Rows - 1).First(Function(I) G.get_TextMatrix(I, 1) = "Couronne zircone")
        ' Cellule de la 2e convention éditée : la valeur rangée puis AfterEdit
        G.set_TextMatrix(R, 8, "4500")
        Dim Evenement = CType(GetType(C1.Win.C1FlexGrid.C1FlexGrid).GetField("AfterEditEvent", Drapeaux).GetValue(G), [Delegate])
        Evenement.DynamicInvoke(G, New C1.Win.C1FlexGrid.RowColEventArgs(R, 8))
        Assert.Equal(4500D, CDec(Scalar("SELECT tarif2 FROM ListSoin WHERE soin='Couronne zircone'")))
        Assert.Equal(3000D, CDec(Scalar("SELECT tarif0 FROM ListSoin WHERE soin='Couronne zircone'")))
    End Sub

    <Fact>
    Public Sub RechercheFiltreLesSuppressionsPendantLaSaisie()
        SaveDeleted("Soins", "15/12/2026 ADMIN Extraction 36 - BOUZID Amine")
        SaveDeleted("Patients", "15/12/2026 ADMIN HAMDI Sara")
        F.Show()
        Dim G As C1FlexGridClassic = M("FlexDels")
        Dim Recherche As TextBox = M("TxtFindDell")
        Dim Lignes = Function() Enumerable.Range(1, G.Rows - 1).Select(Function(I) G.get_TextMatrix(I, 0) & " " & G.get_TextMatrix(I, 1)).ToList()
        Recherche.Text = "bouzid"
        Assert.Equal({"Soins 15/12/2026 ADMIN Extraction 36 - BOUZID Amine"}, Lignes().Distinct())
        Recherche.Text = "Patients"
        Assert.All(Lignes(), Sub(L) Assert.StartsWith("Patients ", L))
        Assert.Contains("Patients 15/12/2026 ADMIN HAMDI Sara", Lignes())
        Recherche.Text = ""
        Assert.Contains("Soins 15/12/2026 ADMIN Extraction 36 - BOUZID Amine", Lignes())
        Assert.Contains("Patients 15/12/2026 ADMIN HAMDI Sara", Lignes())
    End Sub
End Class
