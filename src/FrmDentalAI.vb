' Displays a panoramic dental radiograph, runs a local detection step and one remote
' image-analysis service on it, and turns the results into an on-screen and printable report.
' Analysis starts automatically once the form is shown, or from the analyse button. Detection
' boxes are drawn as coloured, labelled frames. Three JPEG views of the image are then sent to the
' chosen service, and its JSON answer is parsed into a text summary in the status label. The same
' answer assigns FDI tooth numbers to the boxes by quadrant and horizontal position, after which
' the boxes are redrawn. Form fields carry state between these steps: the clean and annotated
' bitmaps, the latest detections and the local model's error text, which the toggle button, the
' summary footer and the HTML report all read.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading.Tasks
Imports System.IO
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Holds the state shared by the analysis steps; the form owns BmpOriginal and BmpAnnote, disposes
''' a previous bitmap whenever it replaces one, and points the picture box only at one of these two
''' fields.
''' </summary>
Public Class FrmDentalAI
    ''' <summary>
    ''' Full path of the radiograph, set by the caller before the form opens; every load, crop and
    ''' annotation step reads the file from this path again, and the automatic analysis on Shown
    ''' runs only when it names an existing file.
    ''' </summary>
    Public RadioToAI As String = ""
    ''' <summary>
    ''' Name shown in the header and reports; when blank, PublicVar.PatName is used instead, and
    ''' then a generic placeholder.
    ''' </summary>
    Public PatientNom As String = ""
    
    ' ==================== CLÉ API GOOGLE AI ====================
    Private Const GEMINI_API_KEY As String = "YOUR_GEMINI_API_KEY"
    
    Private DernierMoteur As String = "IA"
    ''' <summary>
    ''' Raw text of the last service answer, stored before any fence stripping or parsing.
    ''' </summary>
    Private DernierRapportJson As String = ""
    
    ' ==================== SUIVI DES DÉTECTIONS IA ====================
    Private DernieresDetections As New List(Of DetectionIA)()
    ''' <summary>
    ''' Non-empty only when the last local detection run threw; its text then explains the missing
    ''' boxes in the toggle dialog and in the summary footer.
    ''' </summary>
    Private DerniereErreurModele As String = ""
    Private BmpOriginal As Bitmap = Nothing       ' Image originale propre (sans annotations)
    Private BmpAnnote As Bitmap = Nothing         ' Image avec rectangles de détection
    ''' <summary>
    ''' Meaningful only while BmpAnnote exists; every new drawing resets it to True.
    ''' </summary>
    Private AfficherDetections As Boolean = True  ' Toggle visibilité des rectangles
    ' ===========================================================

    Private Sub FrmDentalAI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Copying the main form's icon sits in an empty Try so a failure there never stops the
        ' form from loading.
        Try : Me.Icon = FrmMain.Icon : Catch : End Try
        Me.WindowState = FormWindowState.Maximized
        
        ' Name fallback chain: explicit PatientNom, then the shared patient name, then "Patient";
        ' AfficherCompteRendu repeats the same chain.
        Dim nom = If(String.IsNullOrWhiteSpace(PatientNom), PublicVar.PatName, PatientNom)
        If String.IsNullOrWhiteSpace(nom) Then nom = "Patient"
        
        ' The header date is taken when the form loads; the summary and the HTML report each stamp
        ' their own current time.
        LblPatient.Text = "Radiographie Panoramique  |  Dossier Patient : " & nom & "  |  Date : " & DateTime.Now.ToString("dd/MM/yyyy HH:mm")
        
        ' Placeholder text that BtnAnalyser_Click overwrites as soon as an analysis starts.
        LblStatut.Text = "Initialisation du système IA..." & Environment.NewLine & "Veuillez patienter pendant le chargement et l'analyse de la radiographie panoramique."
        
        ' Layout and image loading happen here, before the window appears; the analysis itself
        ' waits for the Shown event.
        AjusterDisposition()
        ChargerImageOriginale()
    End Sub

    Private Sub FrmDentalAI_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown fires once, after the form is first displayed, so the long analysis starts only
        ' when the window is visible; it reuses the button handler, so both paths share the same
        ' button locking and error handling.
        If Not String.IsNullOrEmpty(RadioToAI) AndAlso File.Exists(RadioToAI) Then
            BtnAnalyser_Click(BtnAnalyser, EventArgs.Empty)
        End If
    End Sub

    Private Sub FrmDentalAI_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Re-applies the splitter and footer button layout on every resize, including the one
        ' caused by maximizing.
        AjusterDisposition()
    End Sub

    ''' <summary>
    ''' Keeps the right-hand diagnosis panel about 440 px wide by placing the splitter at client
    ''' width minus 440, never below 350. For example, a 1920 px client gives 1480 and an 800 px
    ''' client gives 360; at 700 px or less the splitter is left where it is. The distance is
    ''' applied only when it is smaller than the split container's width, so an out-of-range
    ''' SplitterDistance is never assigned, and any layout exception is swallowed.
    ''' </summary>
    Private Sub AjusterDisposition()
        Try
            If SplitContainer1 IsNot Nothing Then
                Dim largeurClient As Integer = ClientSize.Width
                If largeurClient > 700 Then
                    Dim wantedDist As Integer = Math.Max(350, largeurClient - 440)
                    If wantedDist < SplitContainer1.Width Then
                        SplitContainer1.SplitterDistance = wantedDist
                    End If
                End If
            End If
            ' Ajuster les boutons du footer du panneau diagnostic
            AjusterBoutonsFooter()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Splits the footer into two equal buttons with 12 px margins on both sides and between them:
    ''' width = (footer width − 36) \ 2, at least 120. With a 400 px footer each button is 182 px
    ''' wide, Copier sits at x=12 and Imprimer at x=206, ending 12 px short of the edge. Below 276
    ''' px the 120 px minimum makes the pair wider than the footer.
    ''' </summary>
    Private Sub AjusterBoutonsFooter()
        Try
            If PanelDiagFooter Is Nothing Then Return
            Dim footerWidth As Integer = PanelDiagFooter.ClientSize.Width
            Dim largeurBtn As Integer = Math.Max(120, (footerWidth - 36) \ 2)
            If BtnCopier IsNot Nothing Then
                BtnCopier.Size = New Size(largeurBtn, 42)
                BtnCopier.Location = New Point(12, 8)
            End If
            If BtnImprimer IsNot Nothing Then
                BtnImprimer.Size = New Size(largeurBtn, 42)
                BtnImprimer.Location = New Point(12 + largeurBtn + 12, 8)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Reads the radiograph into a separate Bitmap copy so the file stream can be closed at once;
    ''' an image made by Image.FromStream needs its stream kept open, so the copy is what leaves the
    ''' file free while the form holds the picture. A missing path does nothing, and a load error is
    ''' written into the status label.
    ''' </summary>
    Private Sub ChargerImageOriginale()
        If Not String.IsNullOrEmpty(RadioToAI) AndAlso File.Exists(RadioToAI) Then
            Try
                ' Releases the copy from an earlier load; BtnAnalyser_Click calls this method
                ' again on every run.
                If BmpOriginal IsNot Nothing Then
                    BmpOriginal.Dispose()
                    BmpOriginal = Nothing
                End If
                Using streamChargement As New FileStream(RadioToAI, FileMode.Open, FileAccess.Read)
                    Using imgTmp As Image = Image.FromStream(streamChargement)
                        BmpOriginal = New Bitmap(imgTmp)
                    End Using
                End Using
                ImgRadio.Image = BmpOriginal
                ' Zoom scales the image to fit while keeping its aspect ratio, so boxes drawn in
                ' source pixels stay aligned at any window size.
                ImgRadio.SizeMode = PictureBoxSizeMode.Zoom
            Catch ex As Exception
                LblStatut.Text = "Erreur chargement radiographie : " & ex.Message
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Without an annotated bitmap there is nothing to toggle, so the button explains why instead:
    ''' the local model's error when there is one, otherwise that no anomaly was boxed. With one, it
    ''' swaps the picture box between BmpAnnote and BmpOriginal and sets the caption to the next
    ''' action.
    ''' </summary>
    Private Sub BtnToggleDetections_Click(sender As Object, e As EventArgs) Handles BtnToggleDetections.Click
        If BmpAnnote Is Nothing Then
            If Not String.IsNullOrWhiteSpace(DerniereErreurModele) Then
                MessageBox.Show("Les rectangles de détection sur la radiographie n'ont pas pu être tracés :" & vbCrLf & vbCrLf & "Erreur technique : " & DerniereErreurModele & vbCrLf & vbCrLf & "Solution recommandée :" & vbCrLf & "1. Copiez le dossier 'IA' directement dans le dossier de FENNEDEX sur ce PC client (recommandé)." & vbCrLf & "2. Assurez-vous que 'onnxruntime.dll' et 'Microsoft.ML.OnnxRuntime.dll' sont présents à côté de Fennedex.exe." & vbCrLf & "3. Si nécessaire, installez le composant 'Visual C++ Redistributable x64'.", "Détections Graphiques IA", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show("Le modèle de détection n'a repéré aucune carie ou anomalie nécessitant un encadrement sur cette radio.", "Détection IA", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return
        End If
        AfficherDetections = Not AfficherDetections
        If AfficherDetections Then
            ImgRadio.Image = BmpAnnote
            BtnToggleDetections.Text = "👁️ Masquer détections"
        Else
            ImgRadio.Image = BmpOriginal
            BtnToggleDetections.Text = "👁️ Afficher détections"
        End If
    End Sub

    Private Sub BtnFermer_Click(sender As Object, e As EventArgs) Handles BtnFermer.Click
        Me.Close()
    End Sub

    Private Sub BtnCopier_Click(sender As Object, e As EventArgs) Handles BtnCopier.Click
        ' Copies the whole status label text, which is the formatted summary after a successful
        ' analysis or an error message otherwise; nothing happens when the label is blank.
        If Not String.IsNullOrWhiteSpace(LblStatut.Text) Then
            Clipboard.SetText(LblStatut.Text)
            MessageBox.Show("Compte-rendu diagnostique IA copié dans le presse-papier avec succès !", "IA", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub BtnImprimer_Click(sender As Object, e As EventArgs) Handles BtnImprimer.Click
        Try
            If String.IsNullOrWhiteSpace(LblStatut.Text) Then
                MessageBox.Show("Veuillez d'abord lancer l'analyse pour générer le rapport.", "IA", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' The returned string is the complete HTML document, not a path; it is written as
            ' UTF-8 to a temp file whose name carries a 32-character hex Guid, so repeated prints
            ' do not collide.
            Dim htmlPath As String = GenererRapportCliniqueHtml()
            Dim tempFile As String = Path.Combine(Path.GetTempPath(), "Rapport_IA_" & Guid.NewGuid().ToString("N") & ".html")
            File.WriteAllText(tempFile, htmlPath, System.Text.Encoding.UTF8)

            OuvrirDocument(tempFile)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la génération du rapport : " & ex.Message, "IA", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Three JPEG byte arrays for the remote request: the full panorama and two overlapping crops
    ''' of the upper and lower arches; when cropping fails, all three fields hold the same array.
    ''' </summary>
    Private Class VuesRadioPanoramique
        Public VueGlobale As Byte()
        Public ArcadeSuperieure As Byte()
        Public ArcadeInferieure As Byte()
    End Class

    ''' <summary>
    ''' Rebuilds BmpAnnote from the file on disk rather than from BmpOriginal, drawing each
    ''' detection as a 4 px coloured frame with a filled caption just above it. Box coordinates are
    ''' used unscaled, so they must be pixels of the source image. On success the new copy replaces
    ''' and disposes the previous one and is shown at once; an error before that swap leaves the
    ''' earlier annotation state unchanged.
    ''' </summary>
    Private Sub DessinerDetectionsSurImage(cheminImage As String, detections As List(Of DetectionIA))
        Try
            Using bmpSource As New Bitmap(cheminImage)
                ' Drawing onto a new 32-bit ARGB bitmap rather than onto bmpSource works even when
                ' the file decodes to an indexed format that Graphics.FromImage rejects, and the
                ' result outlives bmpSource, which is disposed when the Using block ends.
                Dim bmpRes As New Bitmap(bmpSource.Width, bmpSource.Height)
                Using gRes As Graphics = Graphics.FromImage(bmpRes)
                    gRes.DrawImage(bmpSource, 0, 0, bmpSource.Width, bmpSource.Height)
                    gRes.SmoothingMode = SmoothingMode.AntiAlias

                    For Each det As DetectionIA In detections
                        Dim couleur As Color
                        Dim etiquette As String = det.Classe
                        ' Maps the model's English class names to a colour and a French caption;
                        ' any other class falls through to green and keeps its raw name as the
                        ' caption.
                        Select Case det.Classe
                            Case "Deep Caries"
                                couleur = Color.FromArgb(211, 47, 47) ' Rouge
                                etiquette = "Carie profonde"
                            Case "Caries"
                                couleur = Color.FromArgb(245, 124, 0) ' Orange
                                etiquette = "Carie"
                            Case "Periapical Lesion"
                                couleur = Color.FromArgb(194, 24, 91) ' Rose/Violet
                                etiquette = "Lésion périapicale"
                            Case "Impacted"
                                couleur = Color.FromArgb(25, 118, 210) ' Bleu
                                etiquette = "Dent incluse"
                            Case Else
                                couleur = Color.FromArgb(56, 142, 60) ' Vert
                        End Select

                        ' Dessin du cadre
                        Using pen As New Pen(couleur, 4.0F)
                            gRes.DrawRectangle(pen, det.X, det.Y, det.L, det.H)
                        End Using

                        ' Fond et texte du label
                        Dim labelInfo As String
                        ' The caption includes a tooth number only after
                        ' HarmoniserDetectionsAvecRapport has set one; for example, a Caries box
                        ' with score 0.87 on tooth 26 reads "Dent 26 : Carie (87%)". CInt rounds
                        ' halves to even, so 87.5 shows 88 and 86.5 shows 86.
                        If Not String.IsNullOrEmpty(det.Dent) Then
                            labelInfo = $"Dent {det.Dent} : {etiquette} ({CInt(det.Score * 100)}%)"
                        Else
                            labelInfo = $"{etiquette} ({CInt(det.Score * 100)}%)"
                        End If
                        Using fontLabel As New Font("Segoe UI", 12.0F, FontStyle.Bold)
                            Dim txtSize = gRes.MeasureString(labelInfo, fontLabel)
                            ' The caption box sits directly above the frame and is 4 px taller
                            ' than the text; Math.Max clamps it to the image top, so a box at Y=10
                            ' with 22 px of text height gets its caption at Y=0, overlapping the
                            ' frame instead of going off the image.
                            Dim rectLabel As New RectangleF(det.X, Math.Max(0, det.Y - txtSize.Height - 4), txtSize.Width + 8, txtSize.Height + 4)
                            ' Alpha 220 of 255 keeps the caption background nearly opaque while
                            ' the radiograph still shows faintly through it.
                            Using brush As New SolidBrush(Color.FromArgb(220, couleur.R, couleur.G, couleur.B))
                                gRes.FillRectangle(brush, rectLabel)
                            End Using
                            gRes.DrawString(labelInfo, fontLabel, Brushes.White, rectLabel.X + 4, rectLabel.Y + 2)
                        End Using
                    Next
                End Using
                If BmpAnnote IsNot Nothing Then BmpAnnote.Dispose()
                BmpAnnote = bmpRes
                AfficherDetections = True
                BtnToggleDetections.Text = "👁️ Masquer détections"
                ImgRadio.Image = BmpAnnote
            End Using
        Catch ex As Exception
            ' Ignorer l'erreur silencieusement
        End Try
    End Sub

    ' ==================== HARMONISATION DES LABELS ET DES COORDONNÉES ====================
    Private Sub HarmoniserDetectionsAvecRapport(jsonResult As String)
        ' Uses the tooth numbers listed in the service's JSON answer to label each local detection
        ' box. The box centre picks an FDI quadrant and the class picks the JSON list; a unique
        ' match, or the match closest to an expected position, is written into det.Dent. The
        ' annotations are then redrawn so the captions show the numbers. The method returns early
        ' when there are no detections or no text, and a parse error leaves the boxes as first
        ' drawn.
        Try
            If DernieresDetections Is Nothing OrElse DernieresDetections.Count = 0 Then Return
            If String.IsNullOrWhiteSpace(jsonResult) Then Return

            ' Strips Markdown code fences and keeps only the span from the first "{" to the last
            ' "}", so text around the JSON object does not break parsing; AfficherCompteRendu
            ' repeats the same cleanup.
            Dim cleanJson As String = jsonResult.Replace("```json", "").Replace("```", "").Trim()
            Dim startIdx As Integer = cleanJson.IndexOf("{")
            Dim endIdx As Integer = cleanJson.LastIndexOf("}")
            If startIdx >= 0 AndAlso endIdx > startIdx Then
                cleanJson = cleanJson.Substring(startIdx, endIdx - startIdx + 1)
            End If

            Dim rapportObj As JObject = JObject.Parse(cleanJson)

            ' Fonction locale pour extraire les numéros de dents depuis les listes JSON
            Dim extractedNumbers = Function(cles As String()) As List(Of Integer)
                                       Dim liste As New List(Of Integer)()
                                       ' Two-digit FDI pattern between word boundaries: first
                                       ' digit 1–4 for the quadrant, second digit 1–8 for the
                                       ' position. "Dent 26 (Carie distale)" yields 26, while "9"
                                       ' or "49" yields nothing. Each number is kept once, in
                                       ' order of first appearance.
                                       Dim reg As New Regex("\b([1-4][1-8])\b")
                                       For Each cleSearch In cles
                                           If rapportObj(cleSearch) IsNot Nothing Then
                                               For Each item In rapportObj(cleSearch)
                                                   Dim valStr As String = item.ToString()
                                                   For Each m As Match In reg.Matches(valStr)
                                                       Dim n As Integer
                                                       If Integer.TryParse(m.Value, n) Then
                                                           If Not liste.Contains(n) Then liste.Add(n)
                                                       End If
                                                   Next
                                               Next
                                           End If
                                       Next
                                       Return liste
                                   End Function

            ' Each category also accepts alternate key names; keys missing from the answer simply
            ' add nothing.
            Dim listInclus As List(Of Integer) = extractedNumbers({"dents_incluses", "incluses", "impacted"})
            Dim listCaries As List(Of Integer) = extractedNumbers({"caries", "carie"})
            Dim listAbces As List(Of Integer) = extractedNumbers({"abces", "lesions_periapicales", "lesions"})

            ' Centres are normalised by the clean image size; when no image is loaded, a 2000×1000
            ' frame is assumed.
            Dim wTot As Integer = If(BmpOriginal IsNot Nothing, BmpOriginal.Width, 2000)
            Dim hTot As Integer = If(BmpOriginal IsNot Nothing, BmpOriginal.Height, 1000)

            For Each det In DernieresDetections
                Dim archaid As Integer = 0
                ' Worked example in a 2000×1000 image: a box with X=300, L=100, Y=200, H=100 has
                ' centre cx=0.175, cy=0.25, so it is upper and on the image's left, which gives
                ' quadrant 1; the same box at Y=700 gives cy=0.75 and quadrant 4. The image's left
                ' is taken as the patient's right, matching the quadrant layout described in the
                ' prompt.
                Dim cx As Single = (det.X + det.L / 2.0F) / CSng(wTot)
                Dim cy As Single = (det.Y + det.H / 2.0F) / CSng(hTot)

                Dim estSuperieur As Boolean = (cy < 0.5F)
                Dim estDroit As Boolean = (cx < 0.5F)
                If estSuperieur Then
                    archaid = If(estDroit, 1, 2)
                Else
                    archaid = If(estDroit, 4, 3)
                End If

                Dim candidatsNums As List(Of Integer) = Nothing
                ' Caries and Deep Caries share the caries list; any other class gets no candidates
                ' and keeps whatever Dent it already had.
                Select Case det.Classe
                    Case "Impacted"
                        candidatsNums = listInclus
                    Case "Caries", "Deep Caries"
                        candidatsNums = listCaries
                    Case "Periapical Lesion"
                        candidatsNums = listAbces
                End Select

                If candidatsNums IsNot Nothing AndAlso candidatsNums.Count > 0 Then
                    Dim k = archaid
                    ' Keeps only candidates whose tens digit equals the quadrant; for quadrant 1,
                    ' the list 16, 26, 17 becomes 16, 17. No match leaves Dent unchanged.
                    Dim filteredNums = candidatsNums.Where(Function(n) CInt(n \ 10) = k).ToList()
                    If filteredNums.Count = 1 Then
                        det.Dent = filteredNums(0).ToString()
                    ElseIf filteredNums.Count > 1 Then
                        ' Classer la dent ambiguë par proximité horizontale canine-molaire
                        Dim distFromMid = Math.Abs(cx - 0.5F)
                        ' With several candidates, the distance from the image's vertical midline
                        ' sets an expected position digit: 0.25 or more gives 8, 0.20–0.25 gives
                        ' 7, 0.15–0.20 gives 6, and below 0.15 gives 5. For cx=0.175 the distance
                        ' is 0.325 and the target is 8, so between 16 and 17 the code picks 17
                        ' (|7−8|=1 beats |6−8|=2). Ties go to the earlier candidate because
                        ' OrderBy is stable. Digits 1–4 are never targeted but can still win as
                        ' nearest; for 11 and 12 with target 5, 12 is chosen.
                        Dim targetDigit = If(distFromMid >= 0.25F, 8, If(distFromMid >= 0.20F, 7, If(distFromMid >= 0.15F, 6, 5)))
                        Dim bestMatch = filteredNums.OrderBy(Function(n) Math.Abs((CInt(n) Mod 10) - targetDigit)).First()
                        det.Dent = bestMatch.ToString()
                    End If
                End If
            Next

            ' Redraws from the file so the captions now include the assigned tooth numbers.
            DessinerDetectionsSurImage(RadioToAI, DernieresDetections)
        Catch ex As Exception
            ' Échec silencieux
        End Try
    End Sub

    ''' <summary>
    ''' Returns the fixed French instruction text sent to either remote service; it describes the
    ''' three views in the same order the request builders attach them. Its JSON template sets the
    ''' primary keys that AfficherCompteRendu and HarmoniserDetectionsAvecRapport look up first:
    ''' dents_absentes, implants, dents_devitalisees, couronnes, dents_incluses, caries, abces,
    ''' urgences, details_par_dent and observations. A key renamed here needs the matching lookup
    ''' renamed there, or that section comes out empty.
    ''' </summary>
    Private Function ObtenirPromptRadiologiqueExpert() As String
        Return "Tu es un professeur agrégé et médecin radiologue maxillo-facial chevronné, expert international en radiographie panoramique dentaire (OPG 2D)." & Environment.NewLine &
               "Tu reçois 3 vues radiologiques complémentaires du même patient :" & Environment.NewLine &
               "  1. Vue d'ensemble panoramique complète (anatomie globale, symétrie des condyles, sinus maxillaires, arcades)." & Environment.NewLine &
               "  2. Zoom haute définition Arcade Supérieure (Maxillaire - Cadrans 1 et 2, dents 18 à 28)." & Environment.NewLine &
               "  3. Zoom haute définition Arcade Inférieure (Mandibule - Cadrans 4 et 3, dents 48 à 38)." & Environment.NewLine & Environment.NewLine &
               "Effectue une analyse radiologique clinique ultra-précise selon la numérotation universelle FDI (11 à 48)." & Environment.NewLine & Environment.NewLine &
               "════════════════════════════════════════════════════════════════════" & Environment.NewLine &
               "RÈGLES D'OR RADIOLOGIQUES ET DIFFÉRENCIATIONS ANATOMIQUES CRUCIALES :" & Environment.NewLine &
               "════════════════════════════════════════════════════════════════════" & Environment.NewLine & Environment.NewLine &
               "1. DENTS AVEC IMPLANTS (RÈGLE ABSOLUE) :" & Environment.NewLine &
               "   - Un IMPLANT est EXCLUSIVEMENT une vis ou cylindre métallique en titane à spires/filetages réguliers insérée DIRECTEMENT DANS L'OS ALVÉOLAIRE." & Environment.NewLine &
               "   - Signe déterminant : ABSENCE TOTALE DE RACINE BIOLOGIQUE. Aucun espace desmodontal biologique." & Environment.NewLine &
               "   - PIÈGE MAJEUR À NE JAMAIS COMMETTRE :" & Environment.NewLine &
               "     NE CONFONDS JAMAIS UN INLAY-CORE / TENON RADICULAIRE (pivot métallique) AVEC UN IMPLANT !" & Environment.NewLine &
               "     Un tenon est scellé À L'INTÉRIEUR d'une racine biologique existante (la racine entoure la tige métallique). C'est une dent dévitalisée avec tenon, CE N'EST PAS UN IMPLANT !" & Environment.NewLine &
               "     Une couronne céramo-métallique sur racine biologique N'EST PAS UN IMPLANT !" & Environment.NewLine & Environment.NewLine &
               "2. DENTS DÉVITALISÉES (TRAITEMENTS ENDODONTIQUES / CANALAIRES) :" & Environment.NewLine &
               "   - Une dent est DÉVITALISÉE UNIQUEMENT si l'on observe à l'intérieur de sa ou ses racines une ligne radio-opaque blanche dense et continue (gutta-percha) descendant de la chambre pulpaire jusqu'à l'apex." & Environment.NewLine &
               "   - DENT VIVANTE : Si la lumière canalaire et la chambre pulpaire sont SOMBRES / RADIOCLAIRES (vides de gutta-percha), la dent est VIVANTE (NON DÉVITALISÉE), même si elle porte une grosse carie ou une couronne prothétique ! Ne la mets JAMAIS dans 'dents_devitalisees' !" & Environment.NewLine & Environment.NewLine &
               "3. DENTS ABSENTES (ÉDENTEMENT) - INVENTAIRE MÉDICULEUX CADRAN PAR CADRAN :" & Environment.NewLine &
               "   - Analyse chaque cadran depuis la ligne médiane inter-incisive (11-21 et 31-41) vers l'arrière :" & Environment.NewLine &
               "     * Cadran 1 (Haut Droit patient / Gauche image) : 11, 12, 13 (canine), 14, 15, 16 (1ère molaire à 3 racines), 17, 18." & Environment.NewLine &
               "     * Cadran 2 (Haut Gauche patient / Droite image) : 21, 22, 23 (canine), 24, 25, 26 (1ère molaire à 3 racines), 27, 28." & Environment.NewLine &
               "     * Cadran 3 (Bas Gauche patient / Droite image) : 31, 32, 33 (canine), 34, 35, 36 (1ère molaire à 2 racines), 37, 38." & Environment.NewLine &
               "     * Cadran 4 (Bas Droit patient / Gauche image) : 41, 42, 43 (canine), 44, 45, 46 (1ère molaire à 2 racines), 47, 48." & Environment.NewLine &
               "   - Repère impérativement les canines (13, 23, 33, 43 - racines les plus longues) pour ne jamais décaler la numérotation !" & Environment.NewLine &
               "   - DENT ABSENTE : tout emplacement édenté où il n'y a ni couronne ni racine dans l'arcade." & Environment.NewLine &
               "   - Si un implant remplace la dent absente, liste la dent dans 'dents_absentes' ET dans 'implants'." & Environment.NewLine &
               "   - Dents de sagesse (18, 28, 38, 48) : si totalement absentes de l'arcade et invisibles dans l'os -> Dents absentes. Si retenues/bloquées dans l'os alvéolaire -> Dents incluses." & Environment.NewLine & Environment.NewLine &
               "4. COURONNES ET BRIDGES (Prothèses fixes sur dents naturelles) :" & Environment.NewLine &
               "   - Coiffes prothétiques unitaires, inlays-cores ou bridges fixes scellés sur racines biologiques." & Environment.NewLine & Environment.NewLine &
               "5. CARIES ET LÉSIONS PÉRIAPICALES :" & Environment.NewLine &
               "   - Caries : déminéralisations radioclaires (sombres) coronaires ou proximales." & Environment.NewLine &
               "   - Lésions périapicales : halo sombre ostéolytique autour de l'apex d'une racine." & Environment.NewLine & Environment.NewLine &
               "6. REPAIRAGE RIGOUROUX DES MOLAIRES ET DENTS DE SAGESSE (ZÉRO DÉCALAGE ADMIS) :" & Environment.NewLine &
               "   - Dans chaque hémi-arcade adulte, l'ordre strict depuis la ligne médiane est :" & Environment.NewLine &
               "     * Incisives (1 & 2) : 11/12, 21/22, 31/32, 41/42." & Environment.NewLine &
               "     * Canine (3) : 13, 23, 33, 43." & Environment.NewLine &
               "     * Prémolaires (4 & 5) : 14/15, 24/25, 34/35, 44/45." & Environment.NewLine &
               "     * 1ère molaire (6) : 16, 26, 36, 46." & Environment.NewLine &
               "     * 2ème molaire (7) : 17, 27, 37, 47." & Environment.NewLine &
               "     * 3ème molaire / Sagesse (8) : 18, 28, 38, 48 (la plus distale, tout au fond, souvent incluse dans la branche montante ou l'angle)." & Environment.NewLine &
               "   - RÈGLE VITALE CONTRE LES DÉCALAGES :" & Environment.NewLine &
               "     * La 2ème molaire (17, 27, 37, 47) ne doit JAMAIS être étiquetée comme une prémolaire (15, 25, 35, 45) !" & Environment.NewLine &
               "     * La 3ème molaire / sagesse (18, 28, 38, 48) ne doit JAMAIS être étiquetée comme une 1ère molaire (16, 26, 36, 46) !" & Environment.NewLine &
               "     * Compte chaque dent depuis la canine en observant la morphologie de la couronne et le nombre de racines (les molaires sont larges et multi-radiculées)." & Environment.NewLine & Environment.NewLine &
               "RÉPONDS STRICTEMENT SOUS FORME D'UN OBJET JSON UNIQUE VALIDE, SANS AUCUN TEXTE AVANT OU APRÈS :" & Environment.NewLine &
               "{" & Environment.NewLine &
               "  ""dents_absentes"": [""18"", ""28"", ""38"", ""48""]," & Environment.NewLine &
               "  ""implants"": [""Dent 36 (Vis titane ostéointégrée avec couronne)""]," & Environment.NewLine &
               "  ""dents_devitalisees"": [""Dent 16 (Obturation canalaire complète jusqu'à l'apex)"", ""Dent 24 (Obturation canalaire + tenon radiculaire)""]," & Environment.NewLine &
               "  ""couronnes"": [""Dent 16 (Couronne céramo-métallique sur racine naturelle)"", ""Dents 35-37 (Bridge 3 éléments)""]," & Environment.NewLine &
               "  ""dents_incluses"": [""Dent 48 (Dent de sagesse incluse osseuse)""]," & Environment.NewLine &
               "  ""caries"": [""Dent 26 (Carie amélo-dentinaire distale)""]," & Environment.NewLine &
               "  ""abces"": [""Dent 46 (Lésion périapicale apicale)""]," & Environment.NewLine &
               "  ""urgences"": [""Dent 46 : Lésion périapicale active nécessitant reprise de traitement endodontique"", ""Dent 26 : Carie à restaurer""]," & Environment.NewLine &
               "  ""details_par_dent"": [" & Environment.NewLine &
               "    ""Dent 16 : Couronne sur dent dévitalisée, obturation canalaire satisfaisante""," & Environment.NewLine &
               "    ""Dent 18 : Absente""," & Environment.NewLine &
               "    ""Dent 24 : Dévitalisée avec tenon radiculaire visible""," & Environment.NewLine &
               "    ""Dent 26 : Carie coronaire amélo-dentinaire""," & Environment.NewLine &
               "    ""Dent 28 : Absente""," & Environment.NewLine &
               "    ""Dent 36 : Implant titane ostéointégré""," & Environment.NewLine &
               "    ""Dent 46 : Dévitalisée, présence d'un halo radioclair périapical""," & Environment.NewLine &
               "    ""Dent 48 : Dent de sagesse absente""" & Environment.NewLine &
               "  ]," & Environment.NewLine &
               "  ""observations"": ""Hauteur de la crête osseuse alvéolaire globalement conservée. Sinus maxillaires clairs et symétriques. Articulations temporo-mandibulaires sans anomalie visible.""" & Environment.NewLine &
               "}"
    End Function

    ''' <summary>
    ''' Produces the three views from one decoded bitmap: the full image capped at 2048 px, and two
    ''' crops capped at 1800 px that span 2–98% of the width. The upper arch covers 4–58% of the
    ''' height and the lower arch 36–98%, so the 36–58% band appears in both crops and teeth near
    ''' the bite line are not cut off. If decoding or cropping throws, all three fields receive the
    ''' same full-image bytes from OptimiserImagePourIA.
    ''' </summary>
    Private Function GenererVuesAnatomiques(cheminImage As String) As VuesRadioPanoramique
        Dim vuesGeneree As New VuesRadioPanoramique()
        Try
            Using bmpOrig As New Bitmap(cheminImage)
                ' 1. Vue Globale
                vuesGeneree.VueGlobale = DecouperZoneImage(bmpOrig, New RectangleF(0, 0, 1.0F, 1.0F), 2048, 88)
                ' 2. Arcade Supérieure
                vuesGeneree.ArcadeSuperieure = DecouperZoneImage(bmpOrig, New RectangleF(0.02F, 0.04F, 0.96F, 0.54F), 1800, 90)
                ' 3. Arcade Inférieure
                vuesGeneree.ArcadeInferieure = DecouperZoneImage(bmpOrig, New RectangleF(0.02F, 0.36F, 0.96F, 0.62F), 1800, 90)
            End Using
        Catch ex As Exception
            Dim fallback As Byte() = OptimiserImagePourIA(cheminImage)
            vuesGeneree.VueGlobale = fallback
            vuesGeneree.ArcadeSuperieure = fallback
            vuesGeneree.ArcadeInferieure = fallback
        End Try
        Return vuesGeneree
    End Function

    ''' <summary>
    ''' Converts a fractional rectangle to pixels and clamps it to the image. It then scales the
    ''' crop down, never up, so that its longer side fits maxDim, and returns it as JPEG bytes at
    ''' the given quality. Example for a 3000×1500 image with the upper-arch fractions: the source
    ''' is 60,60 and 2880×810, and ratio = min(1800/2880, 1800/810) = 0.625, giving 1800×506.
    ''' </summary>
    Private Function DecouperZoneImage(bmpOrig As Bitmap, rectFraction As RectangleF, maxDim As Integer, qualiteJpeg As Long) As Byte()
        Dim srcX As Integer = Math.Max(0, CInt(bmpOrig.Width * rectFraction.X))
        Dim srcY As Integer = Math.Max(0, CInt(bmpOrig.Height * rectFraction.Y))
        Dim srcW As Integer = Math.Min(bmpOrig.Width - srcX, CInt(bmpOrig.Width * rectFraction.Width))
        Dim srcH As Integer = Math.Min(bmpOrig.Height - srcY, CInt(bmpOrig.Height * rectFraction.Height))

        ' A rectangle with no area falls back to the whole image, so a bad fraction still yields a
        ' usable picture.
        If srcW <= 0 OrElse srcH <= 0 Then
            srcX = 0 : srcY = 0 : srcW = bmpOrig.Width : srcH = bmpOrig.Height
        End If

        Dim destW As Integer = srcW
        Dim destH As Integer = srcH
        If destW > maxDim OrElse destH > maxDim Then
            Dim ratio As Single = Math.Min(CSng(maxDim) / CSng(destW), CSng(maxDim) / CSng(destH))
            ' Each side is kept at 100 px or more, which can stretch a very thin crop rather than
            ' keep its exact aspect ratio.
            destW = Math.Max(100, CInt(destW * ratio))
            destH = Math.Max(100, CInt(destH * ratio))
        End If

        ' The 24-bit RGB target drops any alpha channel, which JPEG cannot store, and the
        ' high-quality bicubic settings keep fine radiographic detail while shrinking.
        Using bmpZoom As New Bitmap(destW, destH, PixelFormat.Format24bppRgb)
            Using g As Graphics = Graphics.FromImage(bmpZoom)
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.PixelOffsetMode = PixelOffsetMode.HighQuality
                g.SmoothingMode = SmoothingMode.HighQuality
                g.DrawImage(bmpOrig, New Rectangle(0, 0, destW, destH), srcX, srcY, srcW, srcH, GraphicsUnit.Pixel)
            End Using
            Using memRes As New MemoryStream()
                Dim enc As ImageCodecInfo = GetEncoder(ImageFormat.Jpeg)
                ' When no matching codec is found, the image is still saved as JPEG, but at the
                ' default quality instead of qualiteJpeg.
                If enc IsNot Nothing Then
                    Dim p As New EncoderParameters(1)
                    p.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, qualiteJpeg)
                    bmpZoom.Save(memRes, enc, p)
                    Return memRes.ToArray()
                Else
                    bmpZoom.Save(memRes, ImageFormat.Jpeg)
                    Return memRes.ToArray()
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Full-image version of the global view (2048 px cap, quality 88); if the file cannot be
    ''' decoded as a bitmap, its raw bytes are returned unchanged so the caller still has something
    ''' to send.
    ''' </summary>
    Private Function OptimiserImagePourIA(cheminImage As String) As Byte()
        Try
            Using bmpOrig As New Bitmap(cheminImage)
                Return DecouperZoneImage(bmpOrig, New RectangleF(0, 0, 1.0F, 1.0F), 2048, 88)
            End Using
        Catch ex As Exception
            Return File.ReadAllBytes(cheminImage)
        End Try
    End Function

    ''' <summary>
    ''' Searches the installed codec list for the entry whose FormatID equals the format's Guid;
    ''' Nothing means no entry matched.
    ''' </summary>
    Private Function GetEncoder(format As ImageFormat) As ImageCodecInfo
        Dim codecs As ImageCodecInfo() = ImageCodecInfo.GetImageDecoders()
        For Each codec As ImageCodecInfo In codecs
            If codec.FormatID = format.Guid Then Return codec
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Turns the service's JSON text into the boxed French summary shown in LblStatut. Each section
    ''' merges its primary key with its synonyms, drops exact duplicates and is formatted into one
    ''' aligned line. If the cleaned text is not valid JSON, the raw text is shown instead and copy
    ''' and print are still enabled. Local detection results appear only in the footer, either as an
    ''' error note or as a count of boxes.
    ''' </summary>
    Private Sub AfficherCompteRendu(resultText As String, nomMoteur As String)
        DernierMoteur = "IA"
        DernierRapportJson = resultText

        Dim cleanJson As String = resultText.Replace("```json", "").Replace("```", "").Trim()
        Dim startIdx As Integer = cleanJson.IndexOf("{")
        Dim endIdx As Integer = cleanJson.LastIndexOf("}")
        If startIdx >= 0 AndAlso endIdx > startIdx Then
            cleanJson = cleanJson.Substring(startIdx, endIdx - startIdx + 1)
        End If

        Dim rapportObj As JObject = Nothing
        Try
            rapportObj = JObject.Parse(cleanJson)
        Catch ex As Exception
            ' An unparsable answer is still shown, minus code fences and any text outside the
            ' outermost braces.
            LblStatut.Text = "Compte-rendu IA brut :" & Environment.NewLine & cleanJson
            BtnCopier.Enabled = True
            BtnImprimer.Enabled = True
            Return
        End Try

        ' Flattens one JSON array into display strings. Objects become "Dent X (detail)", where
        ' detail is the first present of severite, description, stade or type; objects without a
        ' dent field are kept as raw JSON. Plain values are trimmed and dropped when empty, and a
        ' missing key returns an empty list.
        Dim extractedList = Function(cleSearch As String) As List(Of String)
                                Dim liste As New List(Of String)()
                                If rapportObj(cleSearch) IsNot Nothing Then
                                    For Each item In rapportObj(cleSearch)
                                        If item.Type = JTokenType.Object Then
                                            Dim dent As String = If(item("dent") IsNot Nothing, item("dent").ToString(), "")
                                            Dim detail As String = If(item("severite") IsNot Nothing, item("severite").ToString(), If(item("description") IsNot Nothing, item("description").ToString(), If(item("stade") IsNot Nothing, item("stade").ToString(), If(item("type") IsNot Nothing, item("type").ToString(), ""))))
                                            If Not String.IsNullOrEmpty(dent) AndAlso Not String.IsNullOrEmpty(detail) Then
                                                liste.Add($"Dent {dent} ({detail})")
                                            ElseIf Not String.IsNullOrEmpty(dent) Then
                                                liste.Add($"Dent {dent}")
                                            Else
                                                liste.Add(item.ToString())
                                            End If
                                        Else
                                            Dim s As String = item.ToString().Trim()
                                            If s <> "" Then liste.Add(s)
                                        End If
                                    Next
                                End If
                                Return liste
                            End Function

        ' Extraction robuste des rubriques brutes avec fusion de synonymes (dictée fiable)
        Dim extractedDents = extractedList("dents_absentes")
        extractedDents.AddRange(extractedList("absentes"))
        extractedDents.AddRange(extractedList("missing_teeth"))
        ' Distinct compares strings exactly, so "Dent 18" and "18" both survive here; numeric
        ' deduplication for absent teeth happens later, in FormaterListeDents.
        extractedDents = extractedDents.Distinct().ToList()

        Dim extractedImplants = extractedList("implants")
        extractedImplants.AddRange(extractedList("implant"))
        extractedImplants = extractedImplants.Distinct().ToList()

        Dim extractedDevitalises = extractedList("dents_devitalisees")
        extractedDevitalises.AddRange(extractedList("devitalisees"))
        extractedDevitalises.AddRange(extractedList("traitements_canalaires"))
        extractedDevitalises.AddRange(extractedList("endodontie"))
        extractedDevitalises = extractedDevitalises.Distinct().ToList()

        Dim extractedCouronnes = extractedList("couronnes")
        extractedCouronnes.AddRange(extractedList("couronnes_et_bridges"))
        extractedCouronnes.AddRange(extractedList("couronnes_bridges"))
        extractedCouronnes.AddRange(extractedList("bridges"))
        extractedCouronnes.AddRange(extractedList("protheses"))
        extractedCouronnes = extractedCouronnes.Distinct().ToList()

        Dim extractedInclus = extractedList("dents_incluses")
        extractedInclus.AddRange(extractedList("incluses"))
        extractedInclus.AddRange(extractedList("impacted"))
        extractedInclus = extractedInclus.Distinct().ToList()

        Dim extractedCaries = extractedList("caries")
        extractedCaries.AddRange(extractedList("carie"))
        extractedCaries = extractedCaries.Distinct().ToList()

        Dim extractedAbces = extractedList("abces")
        extractedAbces.AddRange(extractedList("lesions_periapicales"))
        extractedAbces.AddRange(extractedList("lesions"))
        extractedAbces = extractedAbces.Distinct().ToList()

        Dim extractedUrgences = extractedList("urgences")
        extractedUrgences.AddRange(extractedList("urgences_priorites"))
        extractedUrgences.AddRange(extractedList("priorites"))
        extractedUrgences = extractedUrgences.Distinct().ToList()

        Dim extractedDetails = extractedList("details_par_dent")
        extractedDetails.AddRange(extractedList("details"))
        extractedDetails = extractedDetails.Distinct().ToList()

        Dim observations As String = ""
        If rapportObj("observations") IsNot Nothing Then
            ' Observations may arrive as one string or as an array of strings; arrays are joined
            ' with single spaces.
            observations = If(rapportObj("observations").Type = JTokenType.Array,
                              String.Join(" ", rapportObj("observations").Select(Function(x) x.ToString())),
                              rapportObj("observations").ToString())
        End If
        ' Removes several engine and model names from the free text, so the report refers only to
        ' the generic "IA" system.
        observations = observations.
            Replace("YOLOv8", "").
            Replace("ONNX", "").
            Replace("OpenAI", "").
            Replace("Gemini", "").
            Replace("GPT-4o", "").
            Trim()

        Dim nom = If(String.IsNullOrWhiteSpace(PatientNom), PublicVar.PatName, PatientNom)
        If String.IsNullOrWhiteSpace(nom) Then nom = "Patient"

        ' Construction du bilan synthétique propre
        Dim sb As New System.Text.StringBuilder()
        sb.AppendLine("╔════════════════════════════════════════════════════════════════════╗")
        sb.AppendLine("║                BILAN RADIOLOGIQUE IA                               ║")
        sb.AppendLine("╚════════════════════════════════════════════════════════════════════╝")
        sb.AppendLine($"Dossier Patient : {nom}   |   Date : {DateTime.Now.ToString("dd/MM/yyyy HH:mm")}")
        sb.AppendLine()

        sb.AppendLine("━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━")
        sb.AppendLine("📌 SYNTHÈSE RAPIDE (EN UN COUP D'ŒIL)")
        sb.AppendLine("━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━")
        ' Only the absent-teeth line is reduced to sorted tooth numbers; the other lines keep
        ' their descriptions and lose only a leading "Dent ".
        sb.AppendLine(FormaterLigneSynthese("Dents Absentes", FormaterListeDents(extractedDents, True), "Aucune dent absente"))
        sb.AppendLine(FormaterLigneSynthese("Implants", FormaterListeDents(extractedImplants, False), "Aucun implant"))
        sb.AppendLine(FormaterLigneSynthese("Dents Dévitalisées", FormaterListeDents(extractedDevitalises, False), "Aucune dent dévitalisée"))
        sb.AppendLine(FormaterLigneSynthese("Couronnes / Bridges", FormaterListeDents(extractedCouronnes, False), "Aucune prothèse"))
        sb.AppendLine(FormaterLigneSynthese("Dents Incluses", FormaterListeDents(extractedInclus, False), "Aucune dent incluse"))
        sb.AppendLine(FormaterLigneSynthese("Caries Détectées", FormaterListeDents(extractedCaries, False), "Aucune carie franche"))
        sb.AppendLine(FormaterLigneSynthese("Lésions Périapicales", FormaterListeDents(extractedAbces, False), "Aucune lésion périapicale"))
        sb.AppendLine()

        ' Priorities are numbered from 1, in the order the answer lists them.
        If extractedUrgences.Count > 0 Then
            sb.AppendLine("━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━")
            sb.AppendLine("🚨 PRIORITÉS THÉRAPEUTIQUES")
            sb.AppendLine("━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━")
            Dim num As Integer = 1
            For Each u In extractedUrgences
                sb.AppendLine($"  {num}. {u}")
                num += 1
            Next
            sb.AppendLine()
        End If

        ' Per-tooth details from the answer take precedence; only when there are none is a detail
        ' list rebuilt from the category lists, each item prefixed with its category.
        If extractedDetails.Count > 0 Then
            sb.AppendLine("━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━")
            sb.AppendLine("📋 DÉTAILS PAR DENT")
            sb.AppendLine("━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━")
            For Each detail In extractedDetails
                sb.AppendLine($"  • {detail}")
            Next
            sb.AppendLine()
        Else
            Dim detailsList As New List(Of String)
            For Each d In extractedImplants
                detailsList.Add($"Implant : {d}")
            Next
            For Each d In extractedDevitalises
                detailsList.Add($"Dévitalisée : {d}")
            Next
            For Each p In extractedCouronnes
                detailsList.Add($"Prothèse : {p}")
            Next
            For Each ca In extractedCaries
                detailsList.Add($"Carie : {ca}")
            Next
            For Each l In extractedAbces
                detailsList.Add($"Lésion apicale : {l}")
            Next
            For Each i In extractedInclus
                detailsList.Add($"Incluse : {i}")
            Next
            If detailsList.Count > 0 Then
                sb.AppendLine("━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━")
                sb.AppendLine("📋 DÉTAILS DES ANOMALIES DÉTECTÉES")
                sb.AppendLine("━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━")
                For Each d In detailsList
                    sb.AppendLine($"  • {d}")
                Next
                sb.AppendLine()
            End If
        End If

        If Not String.IsNullOrWhiteSpace(observations) Then
            sb.AppendLine("━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━")
            sb.AppendLine("💬 OBSERVATIONS GLOBALES")
            sb.AppendLine("━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━")
            sb.AppendLine("  " & observations)
            sb.AppendLine()
        End If

        sb.AppendLine("────────────────────────────────────────────────────────────────────")
        ' The local model's error takes precedence over the box count in the footer; with neither,
        ' only the closing lines are written.
        If Not String.IsNullOrWhiteSpace(DerniereErreurModele) Then
            sb.AppendLine("ℹ️ Détections graphiques : Rectangles non affichés (" & DerniereErreurModele & ").")
            sb.AppendLine("   (Conseil : Copiez le dossier 'IA' directement sur ce PC client pour activer les rectangles).")
            sb.AppendLine("────────────────────────────────────────────────────────────────────")
        ElseIf DernieresDetections IsNot Nothing AndAlso DernieresDetections.Count > 0 Then
            sb.AppendLine($"🎯 {DernieresDetections.Count} zone(s) d'anomalie repérée(s) sur la radiographie (cadres colorés).")
            sb.AppendLine("────────────────────────────────────────────────────────────────────")
        End If
        sb.AppendLine("Système d'analyse : IA")
        sb.AppendLine("Aide au diagnostic médical — validation clinique requise par le praticien.")

        ' The summary replaces the status text, and that text is exactly what the copy button and
        ' the HTML report reuse.
        LblStatut.Text = sb.ToString()
        BtnCopier.Enabled = True
        BtnImprimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Pads the bullet and title to 24 characters so the colons line up; "• Implants" (10
    ''' characters) gets 14 spaces, and longer titles are not cut. Blank content is replaced by the
    ''' section's "none" text.
    ''' </summary>
    Private Function FormaterLigneSynthese(titre As String, contenu As String, texteSiVide As String) As String
        Dim titreFixe As String = "• " & titre
        If titreFixe.Length < 24 Then
            titreFixe = titreFixe.PadRight(24)
        End If
        Dim texteAffiche As String = If(Not String.IsNullOrWhiteSpace(contenu), contenu, texteSiVide)
        Return $"{titreFixe}: {texteAffiche}"
    End Function

    ''' <summary>
    ''' Formats a category list into one comma-separated string, or "" for a null or empty list. In
    ''' number mode, every FDI-looking number in every item is collected once and sorted: ["Dent
    ''' 28", "18", "38 et 48"] gives "18, 28, 38, 48". In description mode, items keep their order
    ''' and lose only a leading "Dent ", so "Dent 36 (Implant)" becomes "36 (Implant)".
    ''' </summary>
    Private Function FormaterListeDents(liste As List(Of String), uniquementNumeros As Boolean) As String
        If liste Is Nothing OrElse liste.Count = 0 Then Return ""

        If uniquementNumeros Then
            ' Filtre strict pour extraire uniquement les vrais numéros de dents FDI (11-48)
            Dim dentsNumeriques As New List(Of Integer)
            Dim reg As New System.Text.RegularExpressions.Regex("\b([1-4][1-8])\b")

            For Each item As String In liste
                Dim matches = reg.Matches(item)
                If matches.Count > 0 Then
                    For Each m As System.Text.RegularExpressions.Match In matches
                        Dim numDent As Integer
                        If Integer.TryParse(m.Value, numDent) Then
                            If Not dentsNumeriques.Contains(numDent) Then dentsNumeriques.Add(numDent)
                        End If
                    Next
                Else
                    ' Extraction de secours si l'item est directement un numéro seul (ex: "16")
                    Dim numDirect As Integer
                    ' Items with no FDI match are parsed as a bare integer after "Dent"/"dent" is
                    ' removed, so a value such as "9" or "50" is accepted here even though the
                    ' pattern would reject it.
                    If Integer.TryParse(item.Replace("Dent", "").Replace("dent", "").Trim(), numDirect) Then
                        If Not dentsNumeriques.Contains(numDirect) Then dentsNumeriques.Add(numDirect)
                    End If
                End If
            Next

            If dentsNumeriques.Count > 0 Then
                dentsNumeriques.Sort()
                Return String.Join(", ", dentsNumeriques)
            Else
                ' Si une liste textuelle pure est sélectionnée sans structure FDI (ex: Urgences textuelles)
                Return String.Join(", ", liste.Select(Function(x) x.Replace("Dent", "").Trim()).Where(Function(x) Not String.IsNullOrEmpty(x)))
            End If
        Else
            ' Nettoie uniquement les préfixes redondants pour les listes contenant de vraies descriptions
            Dim listeNettoyee As New List(Of String)
            For Each s In liste
                Dim c As String = s.Trim()
                If c.StartsWith("Dent ", StringComparison.OrdinalIgnoreCase) Then
                    c = c.Substring(5).Trim()
                End If
                listeNettoyee.Add(c)
            Next
            Return String.Join(", ", listeNettoyee)
        End If
    End Function

    ''' <summary>
    ''' Builds a standalone HTML page with inline CSS: a header, the patient name, the radiograph
    ''' embedded as a base64 data URI, the status label text, and a disclaimer with a signature box.
    ''' The image is whatever the picture box shows at that moment, so the report carries boxes only
    ''' when detections are visible. The name and report text are HTML-encoded, and the pre-wrap
    ''' block keeps the summary's line layout while still wrapping long lines.
    ''' </summary>
    Private Function GenererRapportCliniqueHtml() As String
        Dim nom = If(String.IsNullOrWhiteSpace(PatientNom), PublicVar.PatName, PatientNom)
        ' The report's fallback label is "Patient(e)", unlike the on-screen "Patient".
        If String.IsNullOrWhiteSpace(nom) Then nom = "Patient(e)"

        Dim radioBase64 As String = ""
        If ImgRadio.Image IsNot Nothing Then
            Using stream As New MemoryStream()
                ImgRadio.Image.Save(stream, Imaging.ImageFormat.Png)
                radioBase64 = Convert.ToBase64String(stream.ToArray())
            End Using
        ElseIf Not String.IsNullOrEmpty(RadioToAI) AndAlso File.Exists(RadioToAI) Then
            radioBase64 = Convert.ToBase64String(File.ReadAllBytes(RadioToAI))
        End If

        Dim sb As New System.Text.StringBuilder()
        sb.AppendLine("<!DOCTYPE html>")
        sb.AppendLine("<html lang='fr'>")
        sb.AppendLine("<head>")
        sb.AppendLine("<meta charset='utf-8'>")
        sb.AppendLine("<title>Rapport Radiologique Dentaire - IA</title>")
        sb.AppendLine("<style>")
        sb.AppendLine("  @page { size: A4 portrait; margin: 12mm; }")
        sb.AppendLine("  body { font-family: 'Segoe UI', Tahoma, Arial, sans-serif; background: #f4f6f9; color: #2c3e50; margin: 0; padding: 20px; }")
        sb.AppendLine("  .container { max-width: 900px; margin: 0 auto; background: #fff; border-radius: 8px; box-shadow: 0 4px 12px rgba(0,0,0,0.08); padding: 30px; }")
        sb.AppendLine("  .header { display: flex; justify-content: space-between; align-items: center; border-bottom: 3px solid #0d47a1; padding-bottom: 15px; margin-bottom: 20px; }")
        sb.AppendLine("  .header h1 { margin: 0; font-size: 20px; color: #0d47a1; text-transform: uppercase; letter-spacing: 0.5px; }")
        sb.AppendLine("  .header .meta { text-align: right; font-size: 13px; color: #607d8b; }")
        sb.AppendLine("  .patient-box { background: #e3f2fd; border-left: 5px solid #1976d2; padding: 12px 18px; border-radius: 4px; margin-bottom: 20px; font-size: 15px; font-weight: bold; color: #0d47a1; }")
        sb.AppendLine("  .radio-container { text-align: center; margin-bottom: 25px; background: #10141a; border-radius: 6px; padding: 10px; }")
        sb.AppendLine("  .radio-container img { max-width: 100%; max-height: 440px; object-fit: contain; border-radius: 4px; }")
        sb.AppendLine("  .obs-box { background: #f9fbfd; border: 1px solid #e2e8f0; border-radius: 6px; padding: 16px; font-size: 13px; line-height: 1.6; color: #334155; margin-bottom: 20px; }")
        sb.AppendLine("  .footer { margin-top: 30px; padding-top: 15px; border-top: 1px solid #e0e0e0; display: flex; justify-content: space-between; font-size: 11px; color: #90a4ae; align-items: flex-start; }")
        sb.AppendLine("  .signature-box { border: 1px dashed #b0bec5; border-radius: 4px; padding: 25px 40px; text-align: center; color: #78909c; font-size: 12px; }")
        sb.AppendLine("  .no-print { text-align: center; margin-bottom: 20px; }")
        sb.AppendLine("  .btn-print { background: #0d47a1; color: #fff; border: none; padding: 10px 24px; font-size: 14px; font-weight: bold; border-radius: 6px; cursor: pointer; box-shadow: 0 2px 6px rgba(0,0,0,0.15); }")
        sb.AppendLine("  .btn-print:hover { background: #1565c0; }")
        ' Print rules hide the print button and drop the page background and shadow, so the
        ' browser's print or PDF output contains only the report.
        sb.AppendLine("  @media print { .no-print { display: none !important; } body { background: #fff; padding: 0; } .container { box-shadow: none; padding: 0; } }")
        sb.AppendLine("</style>")
        sb.AppendLine("</head>")
        sb.AppendLine("<body>")
        sb.AppendLine("<div class='no-print'><button class='btn-print' onclick='window.print()'>🖨️ Imprimer / Enregistrer en PDF</button></div>")
        sb.AppendLine("<div class='container'>")
        sb.AppendLine("  <div class='header'>")
        sb.AppendLine("    <div><h1>Diagnostic Maxillo-Facial IA</h1><small>Logiciel FENNEDEX - Clinique Dentaire</small></div>")
        sb.AppendLine("    <div class='meta'><div>Date : " & DateTime.Now.ToString("dd/MM/yyyy HH:mm") & "</div><div>Système : IA</div></div>")
        sb.AppendLine("  </div>")
        sb.AppendLine("  <div class='patient-box'>👤 Dossier Patient : " & System.Net.WebUtility.HtmlEncode(nom) & "</div>")
        If Not String.IsNullOrEmpty(radioBase64) Then
            sb.AppendLine("  <div class='radio-container'><img src='data:image/png;base64," & radioBase64 & "' alt='Radiographie panoramique avec détections IA'></div>")
        End If
        sb.AppendLine("  <div class='obs-box'><pre style='white-space: pre-wrap; font-family: Segoe UI, sans-serif; font-size: 13px; margin: 0;'>" & System.Net.WebUtility.HtmlEncode(LblStatut.Text) & "</pre></div>")
        sb.AppendLine("  <div class='footer'>")
        sb.AppendLine("    <div style='max-width: 60%;'><b>Avertissement légal :</b> Ce rapport est généré par le système IA comme outil d'assistance au diagnostic radiologique. La responsabilité de la décision clinique finale incombe exclusivement au praticien traitant.</div>")
        sb.AppendLine("    <div class='signature-box'>Cachet & Signature du Praticien</div>")
        sb.AppendLine("  </div>")
        sb.AppendLine("</div>")
        sb.AppendLine("</body>")
        sb.AppendLine("</html>")

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Runs the full analysis. It checks the file, locks the buttons, reloads the image, resets the
    ''' detection state and runs local detection off the UI thread, then picks one report source.
    ''' The order of choice is: the GEMINI_API_KEY constant when non-blank; else the OpenAI key read
    ''' from the local INI under [OpenAI] ApiKey; else a JSON report built from the local
    ''' detections, if that step ran; else an error. As an Async Sub event handler, it must catch
    ''' its own exceptions, and the outer Catch turns any of them into a status message.
    ''' </summary>
    Private Async Sub BtnAnalyser_Click(sender As Object, e As EventArgs) Handles BtnAnalyser.Click
        Try
            If String.IsNullOrEmpty(RadioToAI) OrElse Not File.Exists(RadioToAI) Then
                MessageBox.Show("Fichier radiographique introuvable : " & RadioToAI, "Diagnostic IA", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            BtnAnalyser.Enabled = False
            BtnCopier.Enabled = False
            BtnImprimer.Enabled = False
            BtnToggleDetections.Enabled = False
            LblStatut.Text = "⚡ Analyse radiologique IA en cours... Veuillez patienter."
            ' Reloading gives the new boxes a fresh clean BmpOriginal to switch back to.
            ChargerImageOriginale()

            Dim geminiKey As String = GEMINI_API_KEY
            Dim openAiKey As String = INI.ReadINI(PublicVar.LocalINI, "OpenAI", "ApiKey")
            Dim erreurOpenAI As String = ""
            Dim iaUtilisee As Boolean = False
            DerniereErreurModele = ""
            DernieresDetections = New List(Of DetectionIA)()
            ' The picture box is moved to the clean image before the old annotated bitmap is
            ' disposed, so it never holds a disposed bitmap.
            If BmpAnnote IsNot Nothing Then
                If ImgRadio.Image Is BmpAnnote Then ImgRadio.Image = BmpOriginal
                BmpAnnote.Dispose()
                BmpAnnote = Nothing
            End If

            Try
                ' Local detection runs on a pool thread, and after the Await the code resumes on
                ' the UI thread, so it can update the controls. A completed call sets iaUtilisee
                ' even when no box is found, which later allows the local-only report.
                Dim detectionsIA As List(Of DetectionIA) = Await Task.Run(Function() RapportIA.AnalyserRadio(RadioToAI, 0.2F))
                iaUtilisee = True
                If detectionsIA IsNot Nothing AndAlso detectionsIA.Count > 0 Then
                    DernieresDetections = detectionsIA
                    DessinerDetectionsSurImage(RadioToAI, detectionsIA)
                    BtnToggleDetections.Enabled = True
                    BtnToggleDetections.Text = "👁️ Masquer détections"
                Else
                    BtnToggleDetections.Enabled = True
                    BtnToggleDetections.Text = "ℹ️ 0 anomalie locale"
                End If
            Catch ex As Exception
                ' A failure here does not stop the analysis: its message is kept for the toggle
                ' dialog and the summary footer and, when no remote service is configured, for the
                ' final error text.
                erreurOpenAI = ex.Message
                DerniereErreurModele = ex.Message
                BtnToggleDetections.Enabled = True
                BtnToggleDetections.Text = "⚠️ Rectangles indisponibles"
            End Try

            If Not String.IsNullOrWhiteSpace(geminiKey) Then
                Dim resultText As String = Await AnalyserAvecGeminiAsync(RadioToAI, geminiKey)
                ' Tooth numbers are assigned before the summary is rendered, and both steps read
                ' the same raw answer.
                HarmoniserDetectionsAvecRapport(resultText)
                AfficherCompteRendu(resultText, "IA")
            ElseIf Not String.IsNullOrWhiteSpace(openAiKey) Then
                Dim resultText As String = Await AnalyserAvecOpenAIAsync(RadioToAI, openAiKey)
                HarmoniserDetectionsAvecRapport(resultText)
                AfficherCompteRendu(resultText, "IA")
            ElseIf iaUtilisee Then
                ' With no remote key, the local detections are turned into JSON text by
                ' RapportIA.GenererCompteRenduJson and rendered the same way; the tooth-numbering
                ' step does not run on this path.
                Dim rapportAuto As String = RapportIA.GenererCompteRenduJson(DernieresDetections)
                AfficherCompteRendu(rapportAuto, "IA")
            Else
                Dim msgErr As String = "Service d'analyse IA non configuré."
                If Not String.IsNullOrWhiteSpace(erreurOpenAI) Then msgErr &= " (" & erreurOpenAI & ")"
                Throw New Exception(msgErr)
            End If
        Catch ex As Exception
            Dim cleanMessage As String = ex.Message
            ' Replaces any word that starts with one of the engine names by "IA";
            ' "gemini-3.5-flash timed out" becomes "IA timed out". A message mentioning NotFound
            ' or 404 is replaced by a generic connection hint.
            cleanMessage = Regex.Replace(cleanMessage, "(gemini|openai|gpt|claude|yolo)[a-zA-Z0-9_\-\.]*", "IA", RegexOptions.IgnoreCase)
            If cleanMessage.Contains("NotFound") OrElse cleanMessage.Contains("404") Then
                cleanMessage = "Le service IA n'a pas pu traiter cette demande. Veuillez vérifier la connexion ou la configuration."
            End If
            LblStatut.Text = "❌ Erreur analyse IA : " & cleanMessage
        Finally
            ' Runs on every path, including the early return, so the analyse button is re-enabled
            ' each time; copy and print are enabled whenever the status label has text.
            BtnAnalyser.Enabled = True
            BtnCopier.Enabled = Not String.IsNullOrWhiteSpace(LblStatut.Text)
            BtnImprimer.Enabled = Not String.IsNullOrWhiteSpace(LblStatut.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the prompt as the system message and the three views as high-detail base64 JPEG data
    ''' URIs in one user message, with each zoom preceded by a caption. The JSON-object response
    ''' format and temperature 0 ask for a parsable, repeatable answer, capped at 3000 tokens.
    ''' Returns the first choice's message content; an empty answer or a non-success status throws,
    ''' and in the second case the status code name, such as Unauthorized, becomes the message.
    ''' </summary>
    Private Async Function AnalyserAvecOpenAIAsync(cheminImage As String, apiKey As String) As Task(Of String)
        Dim vues As VuesRadioPanoramique = GenererVuesAnatomiques(cheminImage)
        Dim sysPrompt As String = ObtenirPromptRadiologiqueExpert()

        ' Structure du message JSON de requête OpenAI GPT-4o
        Dim userContent As New JArray()
        userContent.Add(New JObject(New JProperty("type", "text"), New JProperty("text", "Effectue l'analyse radiologique complète et rigoureuse selon les 3 vues radiologiques fournies (Vue globale, Zoom Arcade Supérieure, Zoom Arcade Inférieure).")))
        userContent.Add(New JObject(New JProperty("type", "image_url"), New JProperty("image_url", New JObject(New JProperty("url", $"data:image/jpeg;base64,{Convert.ToBase64String(vues.VueGlobale)}"), New JProperty("detail", "high")))))
        userContent.Add(New JObject(New JProperty("type", "text"), New JProperty("text", "Vue 2 : Zoom Arcade Supérieure (Maxillaire - Dents 18 à 28) :")))
        userContent.Add(New JObject(New JProperty("type", "image_url"), New JProperty("image_url", New JObject(New JProperty("url", $"data:image/jpeg;base64,{Convert.ToBase64String(vues.ArcadeSuperieure)}"), New JProperty("detail", "high")))))
        userContent.Add(New JObject(New JProperty("type", "text"), New JProperty("text", "Vue 3 : Zoom Arcade Inférieure (Mandibule - Dents 48 à 38) :")))
        userContent.Add(New JObject(New JProperty("type", "image_url"), New JProperty("image_url", New JObject(New JProperty("url", $"data:image/jpeg;base64,{Convert.ToBase64String(vues.ArcadeInferieure)}"), New JProperty("detail", "high")))))

        Dim messages As New JArray()
        messages.Add(New JObject(New JProperty("role", "system"), New JProperty("content", sysPrompt)))
        messages.Add(New JObject(New JProperty("role", "user"), New JProperty("content", userContent)))

        Dim payload As String = New JObject(
            New JProperty("model", "gpt-4o"),
            New JProperty("messages", messages),
            New JProperty("response_format", New JObject(New JProperty("type", "json_object"))),
            New JProperty("temperature", 0.0R),
            New JProperty("max_tokens", 3000)
        ).ToString(Formatting.None)

        ' One client per call with a 150 s timeout and the key sent as a Bearer header; the
        ' Finally disposes it on success and on every exception.
        Dim clientHttp As New HttpClient()
        Try
            clientHttp.Timeout = TimeSpan.FromSeconds(150)
            clientHttp.DefaultRequestHeaders.Add("Authorization", $"Bearer {apiKey}")

            Dim contentStr As New StringContent(payload, System.Text.Encoding.UTF8, "application/json")
            Dim httpResponse As HttpResponseMessage = Await clientHttp.PostAsync("https://api.openai.com/v1/chat/completions", contentStr)

            ' The body is read before the status check, but the error branch reports only the
            ' status code.
            Dim responseText As String = Await httpResponse.Content.ReadAsStringAsync()
            If httpResponse.IsSuccessStatusCode Then
                Dim jsonResult As JObject = JObject.Parse(responseText)
                Dim choices = jsonResult("choices")
                If choices IsNot Nothing AndAlso choices.Count > 0 Then
                    Dim contentStrResult = choices(0)("message")?("content")?.ToString()
                    If Not String.IsNullOrEmpty(contentStrResult) Then Return contentStrResult
                End If
                Throw New Exception("Réponse vide du service d'analyse IA.")
            Else
                Throw New Exception("Erreur service IA : " & httpResponse.StatusCode.ToString())
            End If
        Finally
            If clientHttp IsNot Nothing Then clientHttp.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Sends the prompt and the three captioned views as parts of a single content entry, asking
    ''' for application/json output at temperature 0 with up to 3000 tokens. The request body is
    ''' built once and posted to each model name in turn, and the first answer with text in
    ''' candidates[0].content.parts[0] is returned. A non-success status, a network error, a timeout
    ''' or a missing text part each move on to the next model. An exception is thrown only after all
    ''' four fail.
    ''' </summary>
    Private Async Function AnalyserAvecGeminiAsync(cheminImage As String, apiKey As String) As Task(Of String)
        Dim vues As VuesRadioPanoramique = GenererVuesAnatomiques(cheminImage)
        Dim sysPrompt As String = ObtenirPromptRadiologiqueExpert()

        ' Structure du message Google AI Gemini API
        Dim partsList As New List(Of Object)
        ' The prompt goes in as an ordinary first text part, not as a separate system instruction.
        partsList.Add(New With {.text = sysPrompt})
        partsList.Add(New With {.text = "--- IMAGE 1 : VUE D'ENSEMBLE PANORAMIQUE COMPLÈTE ---"})
        partsList.Add(New With {.inline_data = New With {.mime_type = "image/jpeg", .data = Convert.ToBase64String(vues.VueGlobale)}})
        partsList.Add(New With {.text = "--- IMAGE 2 : ZOOM HAUTE DÉFINITION ARCADE SUPÉRIEURE (MAXILLAIRE - DENTS 18 À 28) ---" & Environment.NewLine & "Examine attentivement les couronnes, les racines à 3 branches des molaires 16/26, les apex proches du sinus, les obturations canalaires (gutta-percha) et les inlays-cores."})
        partsList.Add(New With {.inline_data = New With {.mime_type = "image/jpeg", .data = Convert.ToBase64String(vues.ArcadeSuperieure)}})
        partsList.Add(New With {.text = "--- IMAGE 3 : ZOOM HAUTE DÉFINITION ARCADE INFÉRIEURE (MANDIBULE - DENTS 48 À 38) ---" & Environment.NewLine & "Examine attentivement l'os alvéolaire mandibulaire, les implants (vis titane à spires dans l'os), les racines biradiculées des molaires 46/36, le canal mandibulaire et les halos radioclairs périapicaux."})
        partsList.Add(New With {.inline_data = New With {.mime_type = "image/jpeg", .data = Convert.ToBase64String(vues.ArcadeInferieure)}})

        ' Anonymous type member names become the JSON property names when serialized, so
        ' inline_data, mime_type and generationConfig must keep this exact spelling for the
        ' service to read them.
        Dim reqObj = New With {
            .contents = New Object() {New With {.parts = partsList.ToArray()}},
            .generationConfig = New With {.response_mime_type = "application/json", .temperature = 0.0R, .max_output_tokens = 3000}
        }

        Dim payload As String = JsonConvert.SerializeObject(reqObj)

        Dim geminiModels As String() = {
            "gemini-3.5-flash",
            "gemini-3.5-flash-lite",
            "gemini-3-flash-preview",
            "gemini-flash-latest"
        }

        ' Adresse du service : INI [IA] GeminiURL, sinon celle de Google
        Dim geminiUrl As String = INI.ReadINI(PublicVar.LocalINI, "IA", "GeminiURL")
        ' A blank or missing INI value selects the default public endpoint; a trailing slash on a
        ' configured value is trimmed when each URL is built.
        If String.IsNullOrWhiteSpace(geminiUrl) Then geminiUrl = "https://generativelanguage.googleapis.com/v1beta"

        For Each modelName As String In geminiModels
            Try
                ' Each attempt gets its own client with a 90 s timeout, so four failing models can
                ' take up to about six minutes in total.
                Using clientHttp As New HttpClient()
                    clientHttp.Timeout = TimeSpan.FromSeconds(90)

                    ' The key is passed as the key query parameter of the model's generateContent
                    ' URL.
                    Dim apiUrl As String = $"{geminiUrl.TrimEnd("/"c)}/models/{modelName}:generateContent?key={apiKey}"

                    Dim contentStr As New StringContent(payload, System.Text.Encoding.UTF8, "application/json")
                    Dim httpResponse As HttpResponseMessage = Await clientHttp.PostAsync(apiUrl, contentStr)

                    Dim responseText As String = Await httpResponse.Content.ReadAsStringAsync()

                    If httpResponse.IsSuccessStatusCode Then
                        ' Parsing dynamique de la structure JSON de réponse de Gemini
                        Dim jsonResult As JObject = JObject.Parse(responseText)
                        Dim candidates = jsonResult("candidates")
                        If candidates IsNot Nothing AndAlso candidates.Count > 0 Then
                            Dim parts = candidates(0)("content")?("parts")
                            If parts IsNot Nothing AndAlso parts.Count > 0 Then
                                ' If the first part has no text field, the ToString call throws
                                ' and the loop moves on to the next model.
                                Return parts(0)("text").ToString()
                            End If
                        End If
                    Else
                        Dim errorText As String = $"{httpResponse.StatusCode}: {responseText}"
                    End If
                End Using
            Catch ex As Exception
                ' Échec silencieux local pour passer immédiatement au modèle suivant
                Dim msgLog = ex.Message
            End Try
        Next

        ' Si on atteint ce bloc, c'est que TOUS les modèles ont échoué
        Throw New Exception("Le service IA n'a pu répondre. Veuillez vérifier la connexion Internet ou la configuration.")
    End Function
End Class
