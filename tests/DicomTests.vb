Imports System.Threading

''' <summary>
''' Serveur DICOM (FrmDicomServer, Fennedex.DicomServer) interrogé par les outils dcmtk qui jouent l'appareil.
''' </summary>
Public Class DicomTests
    Implements IClassFixture(Of FinConsole)
    ' Port de la ligne DiComConfig posée par le test (lue par la console à son chargement)
    Const Port As Integer = 11190
    ''' <summary>
    ''' Called AE title the console accepts; tools pass it with -aec, and another title is refused
    ''' in the last test.
    ''' </summary>
    Const AET As String = "RENDAVAN_PACS"

    ' La console comme FrmMain l'ouvre (démarrage automatique au chargement), une fois pour la classe
    Private Shared Function Serveur() As FrmDicomServer
        ' The default instance is shared by the class's tests; DiComConfig is reset and the
        ' console shown only while it is hidden, so a running server keeps its port between tests.
        Init()
        Dim F = Ecrans.FrmDicomServer
        If Not F.Visible Then
            Exec("DELETE FROM DiComConfig")
            ' A NULL storage folder makes received images go under the Documents share by patient
            ' ID, as the store test checks.
            Exec("INSERT INTO DiComConfig (AETitle, Port, DossierStockage) VALUES (@p0, @p1, NULL)", AET, Port)
            ' Showing starts the server, and any modal box at that point fails the test.
            Assert.Empty(Dialogues(Sub() F.Show()))
        End If
        Return F
    End Function

    ' Après la classe : console fermée pour de bon (serveur arrêté, icône de notification retirée)
    Public Class FinConsole
        Implements IDisposable
        ''' <summary>
        ''' Runs once after all tests of the class, through IClassFixture.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Dim F = Ecrans.FrmDicomServer
            If Not F.Visible Then Return
            ' The first check box is cleared before Close, the same sequence the reopen test uses.
            Tous(F).OfType(Of CheckBox)().First().Checked = False
            F.Close()
        End Sub
    End Class

    ' Lance un outil dcmtk ; l'interface est pompée pendant l'attente (le serveur journalise par Invoke)
    Private Shared Function Outil(Exe As String, Args As String, ByRef Sortie As String) As Integer
        ' Output and error are redirected and read asynchronously right away, so a full pipe
        ' cannot stall the tool while this thread waits.
        Dim P = Process.Start(New ProcessStartInfo(Exe, Args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim O = P.StandardOutput.ReadToEndAsync(), E = P.StandardError.ReadToEndAsync()
        Dim Fin = Date.Now.AddSeconds(60)
        ' Pumping is needed because the server adds log rows with Invoke on this UI thread;
        ' without DoEvents the server would wait on Invoke and the tool would wait on the server.
        While Not P.HasExited AndAlso Date.Now < Fin
            Application.DoEvents() : Thread.Sleep(20)
        End While
        ' After 60 s the tool is killed; WaitForExit then lets ExitCode and both read tasks
        ' complete.
        If Not P.HasExited Then P.Kill()
        P.WaitForExit()
        ' Standard output followed by standard error, so asserts can match messages from either.
        Sortie = O.Result & E.Result
        Return P.ExitCode
    End Function

    ' Lignes du journal de la console (Type | AE | Message), attendues jusqu'à 5 s
    Private Shared Function Journal(F As Form, Type As String, Contient As String) As String
        Dim Grille = Tous(F).OfType(Of DataGridView)().First()
        ' 250 rounds with a 20 ms sleep give the roughly 5 s limit, and each round pumps first so
        ' pending rows get added.
        For I = 1 To 250
            Application.DoEvents()
            ' Columns 1 to 3 are joined, and the last matching row is taken, so the newest entry
            ' of that type wins.
            Dim L = Grille.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value & " | " & r.Cells(2).Value & " | " & r.Cells(3).Value).
                LastOrDefault(Function(t) t.StartsWith(Type & " ") AndAlso t.Contains(Contient))
            If L IsNot Nothing Then Return L
            Thread.Sleep(20)
        Next
        ' An empty string means no match, which callers check with NotEqual("").
        Return ""
    End Function

    ' Valeur d'un compteur d'activité ("📶 Pings DICOM : 3")
    Private Shared Function Compteur(F As Form, Libelle As String) As Integer
        ' Text after the last colon is converted, so "📶 Pings DICOM : 3" gives " 3" and then 3,
        ' since CInt ignores the leading space.
        Return CInt(Tous(F).OfType(Of Label)().First(Function(l) l.Text.Contains(Libelle)).Text.Split(":"c).Last())
    End Function

    <Fact>
    Public Sub EtatEtEffacementDuJournalDansLaFenetre()
        Dim F = Serveur()
        Dim Effacer = Tous(F).OfType(Of Button)().First(Function(b) b.Text = "Effacer les logs")
        ' Found by exact text, so the server must be online at this point.
        Dim Etat = Tous(F).OfType(Of Label)().First(Function(l) l.Text = "● EN LIGNE")
        For Each C In {Effacer, Etat}
            ' Each control must lie fully inside its parent's client width.
            Assert.True(C.Left >= 0 AndAlso C.Right <= C.Parent.ClientSize.Width, C.Text & " hors de son panneau")
        Next
        Effacer.PerformClick()
        ' Clearing must empty the grid at once.
        Assert.Equal(0, Tous(F).OfType(Of DataGridView)().First().Rows.Count)
    End Sub

    <Fact>
    Public Sub ConsoleFermeePuisRouverteJournaliseLEcho()
        Dim F = Serveur()
        Tous(F).OfType(Of CheckBox)().First().Checked = False
        F.Close()
        ' The closed form is disposed, so Serveur gets a new default instance, reseeds DiComConfig
        ' and starts the server again; the echo proves the new server answers.
        F = Serveur()
        Dim Sortie = ""
        Assert.Equal(0, Outil("echoscu", $"-aet SCANNER2 -aec {AET} localhost {Port}", Sortie))
        Assert.NotEqual("", Journal(F, "C-ECHO", "SCANNER2"))
    End Sub

    <Fact>
    Public Sub EchoReussiEtCompte()
        Dim F = Serveur()
        ' Read before the echo, so the check holds whatever earlier tests added.
        Dim Avant = Compteur(F, "Pings DICOM")
        Dim Sortie = ""
        Assert.Equal(0, Outil("echoscu", $"-aet SCANNER1 -aec {AET} localhost {Port}", Sortie))
        Assert.NotEqual("", Journal(F, "C-ECHO", "SCANNER1"))
        ' One echo association counts exactly one ping.
        Assert.Equal(Avant + 1, Compteur(F, "Pings DICOM"))
    End Sub

    <Fact>
    Public Sub ImageRecueEnregistreeEnFichierDicom()
        Dim F = Serveur()
        Dim Avant = Compteur(F, "Radios reçues")
        ' Radio JPEG écrite par le test, mise en DICOM non compressé comme l'envoie un appareil
        Dim Id = "RX" & Date.Now.ToString("HHmmssfff"), Tmp = Path.Combine(Path.GetTempPath(), Id)
        Using B As New Bitmap(96, 64), G = Graphics.FromImage(B)
            G.Clear(Color.DimGray) : G.FillRectangle(Brushes.White, 20, 10, 30, 40)
            B.Save(Tmp & ".jpg", Imaging.ImageFormat.Jpeg)
        End Using
        Dim Sortie = ""
        ' The JPEG is wrapped with the patient keys, and the next tool rewrites it uncompressed.
        Assert.Equal(0, Outil("img2dcm", $"-k PatientID={Id} -k PatientName=RADIO^Test {Tmp}.jpg {Tmp}.jpeg.dcm", Sortie))
        Assert.Equal(0, Outil("dcmdjpeg", $"{Tmp}.jpeg.dcm {Tmp}.dcm", Sortie))
        ' Envoi en VR implicite (la worklist passe en VR explicite)
        Assert.True(0 = Outil("storescu", $"-xi -aet SCANNER1 -aec {AET} localhost {Port} {Tmp}.dcm", Sortie), Sortie)
        ' Fichier rangé dans \\Serveur\Fennedex\Documents\<ID patient>\DICOM (pas de dossier dans DiComConfig)
        Dim Fichier = Directory.GetFiles("\\" & PublicVar.ServerName & "\Fennedex\Documents\" & Id & "\DICOM", "*.dcm").Single()
        ' A DICOM Part 10 file has a 128-byte preamble followed by the ASCII prefix "DICM" at
        ' offset 128.
        Assert.Equal("DICM", Text.Encoding.ASCII.GetString(File.ReadAllBytes(Fichier), 128, 4))
        ' Backslashes become slashes so the command-line tool gets a Unix-style path.
        Assert.True(0 = Outil("dcmdump", Fichier.Replace("\"c, "/"c), Sortie), Sortie)
        Assert.Contains("(0010,0020) LO [" & Id & "]", Sortie)
        ' The file keeps the transfer syntax it was sent with, implicit VR little endian, and
        ' still holds pixel data (7fe0,0010).
        Assert.Contains("LittleEndianImplicit", Sortie)
        Assert.Contains("(7fe0,0010)", Sortie)
        ' The name sent as RADIO^Test appears in the log as "RADIO Test".
        Assert.Contains(Id, Journal(F, "C-STORE", "RADIO Test"))
        Assert.Equal(Avant + 1, Compteur(F, "Radios reçues"))
    End Sub

    <Fact>
    Public Sub WorklistRenvoieLesPatientsDeLaBase()
        Dim F = Serveur()
        Dim Avant = Compteur(F, "Requêtes Worklist")
        ' A time-based prefix keeps this run's patients apart from rows left by earlier runs.
        Dim Nom = "WL" & Date.Now.ToString("HHmmssfff")
        ' "AUTRE Patient" must not match the wildcard query below.
        For Each N In {Nom & " Amine", Nom & " Sara", "AUTRE Patient"}
            Exec("INSERT INTO Patient (patient, ddn, sexe) VALUES (@p0, @p1, 'M')", N, New Date(1985, 4, 2))
        Next
        Dim Sara = CInt(Scalar("SELECT code FROM Patient WHERE patient = @p0", Nom & " Sara"))
        Dim Sortie = ""
        ' Shared keys are worklist mode, birth date and a scheduled step with modality PX, asked
        ' for as return keys.
        Dim Cles = $"-W +sr -aet SCANNER1 -aec {AET} -k PatientBirthDate -k ScheduledProcedureStepSequence[0].Modality=PX localhost {Port}"
        Assert.Equal(0, Outil("findscu", $"-k PatientName={Nom}* -k PatientID " & Cles, Sortie))
        ' Split gives one more piece than there are patient-name tags, so 3 pieces means 2
        ' answers.
        Assert.Equal(2, Sortie.Split({"(0010,0010) PN ["}, StringSplitOptions.None).Length - 1)
        Assert.Contains($"[{Nom} Amine", Sortie)
        Assert.Contains($"[{Nom} Sara", Sortie)
        ' Birth date 1985-04-02 comes back in DICOM DA form.
        Assert.Contains("[19850402]", Sortie)
        ' Clé ID patient seule : le seul patient de ce code
        Assert.Equal(0, Outil("findscu", $"-k PatientName -k PatientID={Sara} " & Cles, Sortie))
        Assert.Equal(1, Sortie.Split({"(0010,0010) PN ["}, StringSplitOptions.None).Length - 1)
        Assert.Contains($"[{Nom} Sara", Sortie)
        ' This log entry comes from the second query, which found one patient.
        Assert.NotEqual("", Journal(F, "C-FIND", "1 patient"))
        ' Two queries count two worklist requests.
        Assert.Equal(Avant + 2, Compteur(F, "Requêtes Worklist"))
    End Sub

    <Fact>
    Public Sub AEAppeleInconnuOuServiceNonPrisEnChargeRefuse()
        Dim F = Serveur()
        Dim Sortie = ""
        ' With a wrong called AE the association is refused and echoscu exits non-zero.
        Assert.NotEqual(0, Outil("echoscu", $"-aet SCANNER1 -aec AUTRE_PACS localhost {Port}", Sortie))
        Assert.Contains("Rejected", Sortie)
        ' The refusal is logged as ERROR, naming the called AE.
        Assert.NotEqual("", Journal(F, "ERROR", "AUTRE_PACS"))
        ' Recherche Patient Root (Q/R) : contexte refusé, aucune réponse
        Assert.NotEqual(0, Outil("findscu", $"-P -aet SCANNER1 -aec {AET} -k QueryRetrieveLevel=PATIENT -k PatientName=* localhost {Port}", Sortie))
        ' The server accepts no presentation context for the Patient Root model, so no query is
        ' sent.
        Assert.Contains("No Acceptable Presentation Contexts", Sortie)
    End Sub
End Class
