Imports System.Threading
Imports Newtonsoft.Json.Linq

''' <summary>
''' Analyse IA d'une radio (FrmDentalAI, RapportIA) : modèle ONNX de remplacement et doublure du service IA.
''' </summary>
Public Class DentalAITests

    ' Radio panoramique de synthèse (JPEG, écrite par un flux : chemins du partage via MONO_IOMAP)
    Private Shared Sub EcrireRadio(Fichier As String)
        ' Draws an 800x400 black image with two rows of fourteen light 36x90 px rectangles, at x =
        ' 60 + 50·I (60 to 710, so the last right edge is 746), with rows at y 100–190 and
        ' 220–310.
        Using B As New Bitmap(800, 400), G = Graphics.FromImage(B), S = File.Create(Fichier)
            G.Clear(Color.Black)
            For I = 0 To 13
                G.FillRectangle(Brushes.Gainsboro, 60 + I * 50, 100, 36, 90)
                G.FillRectangle(Brushes.Gainsboro, 60 + I * 50, 220, 36, 90)
            Next
            ' The Using block closes the stream after the save, so the file is complete before the
            ' form reads it.
            B.Save(S, Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    ' L'analyse se lance à l'affichage ; l'interface est pompée jusqu'au compte rendu (ou à l'erreur)
    Private Shared Function Attendre(F As FrmDentalAI) As String
        ' The loop condition reads as (button enabled AndAlso status holds "BILAN" or "Erreur")
        ' OrElse past 120 s, because AndAlso binds tighter than OrElse; on timeout the current
        ' status text is returned and the caller's asserts fail on it.
        Dim Fin = Date.Now.AddSeconds(120)
        Do
            ' DoEvents runs queued UI messages and posted Await continuations; without it the
            ' analysis started by Show could not finish on this thread.
            Application.DoEvents() : Thread.Sleep(20)
        Loop Until F.BtnAnalyser.Enabled AndAlso (F.LblStatut.Text.Contains("BILAN") OrElse F.LblStatut.Text.Contains("Erreur")) OrElse Date.Now > Fin
        Return F.LblStatut.Text
    End Function

    <Fact>
    Public Sub RadioDuDossierPatientAnalyseeEtCompteRenduAffiche()
        Init()
        ' Les continuations Await de la fenêtre reviennent sur le fil de l'interface, comme sous Application.Run
        Dim Ctx = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Try
            Exec("INSERT INTO Patient (patient, ddn) VALUES (@p0, @p1)", "RADIO Yacine", New Date(1980, 1, 1))
            ' MAX(code) picks the row just inserted, even when earlier runs left patients with the
            ' same name.
            Dim Code = CInt(Scalar("SELECT MAX(code) FROM Patient WHERE patient = @p0", "RADIO Yacine"))
            ' The picture goes into that patient's gallery folder on the server share, under
            ' Documents\<code>\Prt\R, where the patient file finds it for RadioToAI.
            Dim Galerie = "\\" & PublicVar.ServerName & "\fennedex\Documents\" & Code & "\Prt\R"
            Directory.CreateDirectory(Galerie)
            EcrireRadio(Path.Combine(Galerie, "pano.jpg"))
            Dim P = Ecrans.FrmPat
            P.NPAT = Code.ToString()
            P.Show()
            P.LoadDosPat()
            ' Opening the AI window from the patient file must raise no modal box; Dialogues would
            ' close and record any that appeared.
            Assert.Empty(Dialogues(Sub() P.CmdIA.PerformClick()))
            ' This is the default instance, so it is the same window that CmdIA opened.
            Dim F = Ecrans.FrmDentalAI
            Assert.True(F.Visible)
            Assert.EndsWith("pano.jpg", F.RadioToAI)
            Dim Rapport = Attendre(F)
            ' Modèle ONNX exécuté (le modèle vierge ne repère rien) puis compte rendu de la doublure (3 vues envoyées)
            Assert.Contains("0 anomalie locale", F.BtnToggleDetections.Text)
            Assert.Contains("BILAN RADIOLOGIQUE IA", Rapport)
            Assert.Contains("RADIO Yacine", Rapport)
            Assert.Contains("3 vue(s) reçue(s)", Rapport)
            ' Both export buttons are expected to be enabled once the report is shown.
            Assert.True(F.BtnCopier.Enabled AndAlso F.BtnImprimer.Enabled)
            F.Close()
            P.Hide()
        Finally
            ' Restores the previous context even when an assert fails, so later tests on this
            ' thread keep it.
            SynchronizationContext.SetSynchronizationContext(Ctx)
        End Try
    End Sub

    <Fact>
    Public Sub ServiceIAInjoignableSignaleSansBloquer()
        Init()
        ' INI du poste copié, l'adresse du service pointant sur un port fermé
        Dim Libre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Libre.Start()
        ' Binding to port 0 lets the system pick a free port; stopping the listener right away
        ' leaves nothing listening there, so the connection is refused.
        Dim Port = CType(Libre.LocalEndpoint, Net.IPEndPoint).Port
        Libre.Stop()
        Dim Origine = PublicVar.LocalINI, Copie = Path.Combine(Path.GetTempPath(), "FennedexIA.ini")
        ' A copy is edited so the workstation INI itself is never rewritten; overwrite True lets
        ' repeated runs reuse the same temp name.
        File.Copy(Origine, Copie, True)
        INI.WriteINI(Copie, "IA", "GeminiURL", "http://127.0.0.1:" & Port & "/v1beta")
        Dim Radio = Path.Combine(Path.GetTempPath(), "pano_ia.jpg")
        EcrireRadio(Radio)
        Dim Ctx = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' Switched after the copy and before Show, since the form reads the service address
        ' through PublicVar.LocalINI; Finally puts the original path back.
        PublicVar.LocalINI = Copie
        Try
            ' Built directly rather than through the patient file, with a temp picture and a fixed
            ' patient name.
            Dim F As New FrmDentalAI With {.RadioToAI = Radio, .PatientNom = "TEST"}
            F.Show()
            Dim Texte = Attendre(F)
            Assert.Contains("Erreur analyse IA", Texte)
            Assert.Contains("n'a pu répondre", Texte)
            F.Close()
        Finally
            PublicVar.LocalINI = Origine
            SynchronizationContext.SetSynchronizationContext(Ctx)
        End Try
    End Sub

    <Fact>
    Public Sub SortieDuModeleDecodeeEnPixelsAvecSeuilEtChevauchements()
        ' Sortie [1, 8, 5] : cx, cy, w, h puis 4 classes ; image 1280x960 en letterbox 640x640 (ratio 0,5, marge haute 80)
        Dim Ancres = {
            ({100.0F, 180.0F, 40.0F, 20.0F}, 1, 0.9F),  ' Caries
            ({102.0F, 181.0F, 40.0F, 20.0F}, 1, 0.8F),  ' même zone, même classe : supprimée
            ({100.0F, 180.0F, 40.0F, 20.0F}, 3, 0.7F),  ' même zone, autre classe : gardée
            ({10.0F, 300.0F, 40.0F, 20.0F}, 2, 0.6F),   ' déborde à gauche : rognée à 0
            ({400.0F, 300.0F, 40.0F, 20.0F}, 0, 0.15F)} ' sous le seuil
        ' Holds 8 channels × 5 anchors = 40 values, channel-major like a [1, 8, 5] tensor: value K
        ' of anchor J sits at K·N + J.
        Dim N = Ancres.Length, Sortie(8 * N - 1) As Single
        For J = 0 To N - 1
            For K = 0 To 3
                Sortie(K * N + J) = Ancres(J).Item1(K)
            Next
            ' Only the chosen class channel gets a score; the other three class channels stay 0.
            Sortie((4 + Ancres(J).Item2) * N + J) = Ancres(J).Item3
        Next
        ' Arguments here are score threshold 0.2, scale 0.5, padding 0 left and 80 top, and
        ' original size 1280x960; anchor 0 gives x = (100 − 20 − 0)/0.5 = 160, y = (180 − 10 −
        ' 80)/0.5 = 180 and size 80x40.
        Dim D = RapportIA.DecoderSortie(Sortie, 8, N, RapportIA.ClassesIA, 0.2F, 0.5F, 0F, 80.0F, 1280, 960)
        ' The expected order follows descending score 0.9, 0.7, 0.6; anchor 1 overlaps anchor 0
        ' with IoU near 0.82 (722 over 878) and is dropped, anchor 2 stays as another class, and
        ' anchor 4 at 0.15 is under 0.2.
        Assert.Equal({"Caries", "Impacted", "Periapical Lesion"}, D.Select(Function(x) x.Classe).ToArray())
        Assert.Equal({160.0F, 180.0F, 80.0F, 40.0F, 0.9F}, {D(0).X, D(0).Y, D(0).L, D(0).H, D(0).Score})
        ' Anchor 3's left edge (10 − 20)/0.5 = −20 is clipped to 0 while its right edge 30/0.5 =
        ' 60 stays, so the width shrinks from 80 to 60; y = (300 − 10 − 80)/0.5 = 420.
        Assert.Equal({0F, 420.0F, 60.0F, 40.0F}, {D(2).X, D(2).Y, D(2).L, D(2).H})
    End Sub

    <Fact>
    Public Sub CompteRenduLocalRangeLesDetectionsParRubrique()
        Dim D As New List(Of DetectionIA) From {
            New DetectionIA With {.Classe = "Deep Caries", .Dent = "36", .X = 10, .Y = 20, .L = 30, .H = 40, .Score = 0.91F},
            New DetectionIA With {.Classe = "Periapical Lesion", .X = 100, .Y = 50, .L = 20, .H = 20, .Score = 0.5F},
            New DetectionIA With {.Classe = "Impacted", .X = 300, .Y = 60, .L = 40, .H = 60, .Score = 0.7F}}
        ' The report is built locally from the detections, with neither the service nor the model
        ' involved.
        Dim J = JObject.Parse(RapportIA.GenererCompteRenduJson(D))
        ' Every section key must exist even when no detection fills it, such as implants here.
        For Each Cle In {"dents_absentes", "implants", "dents_devitalisees", "couronnes", "dents_incluses", "caries", "abces", "urgences", "details_par_dent", "observations"}
            Assert.NotNull(J(Cle))
        Next
        ' Score 0.91 is printed as 91 % and the box as X,Y LxH in pixels, with the tooth taken
        ' from Dent.
        Assert.Equal("Dent 36 : Carie profonde (confiance 91 %, zone 10,20 30x40 px)", J("caries").Single().ToString())
        Assert.Single(J("abces"))
        Assert.Single(J("dents_incluses"))
        ' Two of the three findings are also listed under urgences.
        Assert.Equal(2, J("urgences").Count())
        ' One entry per detection, including the two with no tooth number.
        Assert.Equal(3, J("details_par_dent").Count())
        Assert.Contains("3 zone(s)", J("observations").ToString())
        ' An empty list still yields valid JSON whose observations report no anomaly.
        Assert.Contains("Aucune anomalie", JObject.Parse(RapportIA.GenererCompteRenduJson(New List(Of DetectionIA)))("observations").ToString())
    End Sub
End Class
