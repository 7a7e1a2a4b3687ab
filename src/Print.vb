' Draws an A5 letterhead block onto a Graphics surface, and fills two form panels with clickable
' thumbnails of the image files in a patient's P and R folders on a network share. Each loader
' clears its panel, lays the thumbnails out in a wrapping grid, and wires handlers to each
' thumbnail for opening it, for a right-click menu with delete and open, and for cleanup on
' disposal. The P and R halves are parallel copies that use separate panels and folder fields.
' Both halves share the NP field, so a reload after a delete uses whichever patient number was
' loaded last. Deleting a file triggers a delayed reload of the same panel on the UI thread.
Imports System.IO
Imports System.Windows.Forms

Public Module Print
    ''' <summary>
    ''' Holds the patient number from the most recent LoadPrtImgP or LoadPrtImgR call, and both
    ''' delete handlers reload with it.
    ''' </summary>
    Private NP As String
    ' Print section

    Private ReadOnly allowedExtensions() As String = {".jpg", ".jpeg", ".png", ".bmp", ".gif"}
    ''' <summary>
    ''' Holds the folder of the last P load. It stays empty until LoadPrtImgP runs, and the P delete
    ''' handler reloads only when it is non-empty.
    ''' </summary>
    Private currentFolderPathP As String = String.Empty
    ''' <summary>
    ''' Holds the folder of the last R load, with the same empty-until-loaded rule used by the R
    ''' delete handler.
    ''' </summary>
    Private currentFolderPathR As String = String.Empty


    ' Constants for layout
    Private Const DEFAULT_IMAGE_WIDTH As Integer = 100
    Private Const DEFAULT_IMAGE_HEIGHT As Integer = 100
    ''' <summary>
    ''' The grid step is the width plus the margin, so thumbnails sit 110 pixels apart both
    ''' horizontally and vertically.
    ''' </summary>
    Private Const DEFAULT_MARGIN As Integer = 10
    Private Const START_X As Integer = 10
    Private Const START_Y As Integer = 10


    ''' <summary>
    ''' Dessine l'entête (Logo + Détails cabinet) en format A5 vertical.
    ''' Architecture la plus robuste pour hauteur variable (saut de page dynamique).
    ''' </summary>
    ''' <returns>Retourne la position Y juste après l'en-tête pour commencer le contenu.</returns>
    Public Function DessinerEnteteA5(ByVal g As Graphics,
                                     ByVal zone As Rectangle,
                                     ByVal NomMedecinOuClinique As String,
                                     ByVal DetailCabinet As String,
                                     Optional ByVal AfficherLogo As Boolean = True) As Integer

        ' --- 1. HAUTEUR STANDARDISÉE DE L'ENTÊTE ---
        ' On impose une hauteur fixe pour l'entête afin que le contenu soit toujours au même niveau Y.
        ' 1.574803149606299 est LA valeur exacte (pas 1.5875).
        Dim StandardHeaderHeight As Single = CSng(1.574803149606299 * g.DpiY)

        ' Marges et espacements internes
        Dim margeGauche As Single = 10.0F
        ' These margins also place the logo and the separator line, so changing them moves the
        ' whole header.
        Dim margeHaute As Single = 10.0F
        Dim largeurBloc As Single

        ' Coordonnées X et Y de départ
        Dim currentX As Single = zone.Left + margeGauche
        Dim currentY As Single = zone.Top + margeHaute
        ' The usable width takes the 10-unit margin off both sides, and the text block and the
        ' logo share what is left.
        Dim availableWidth As Single = zone.Width - (margeGauche * 2)

        ' --- 2. PRÉPARATION DES OUTILS DE DESSIN ---
        Dim fontTitre As New Font("Arial", 14, FontStyle.Bold)
        Dim fontDetails As New Font("Arial", 8.5, FontStyle.Regular)
        Dim brushTexte As Brush = Brushes.Black
        Dim logoImage As Image = Nothing ' Initialisation de l'objet image

        ' --- 3. CHARGEMENT RÉEL DU LOGO ---
        If AfficherLogo Then
            ' The logo is looked up only next to the running executable. If the file is absent or
            ' Image.FromFile cannot read it, logoImage stays Nothing and the header is drawn as
            ' text only.
            Dim logoPath As String = Path.Combine(Application.StartupPath, "logo.png")

            If File.Exists(logoPath) Then
                Try
                    ' Charge l'image originale
                    logoImage = Image.FromFile(logoPath)
                Catch ex As Exception
                    ' Gérer les erreurs d'accès ou d'image corrompue
                    logoImage = Nothing
                End Try
            End If
        End If

        ' The width reserved for the logo keeps its aspect ratio at the fixed header height. For
        ' example, at DpiY 100 the height is about 157.48, so a 200x100 logo gets 157.48 × 2 =
        ' 314.96 units.
        Dim largeurLogo As Single = 0.0F

        ' --- 4. DÉTERMINATION DES DIMENSIONS ET HAUTEURS ---
        If logoImage IsNot Nothing Then

            ' On conserve le ratio HORIZONTAL pour la largeur réservée.

            ' La largeur maximale que le logo peut occuper
            largeurLogo = StandardHeaderHeight * (CSng(logoImage.Width) / CSng(logoImage.Height))
        End If

        ' Calcul de la largeur disponible pour le bloc de texte
        largeurBloc = availableWidth - largeurLogo - 20 ' Réserver 20 unités pour le logo + marge
        ' Example: a zone width of 560 gives availableWidth 540. With the 314.96-wide logo the
        ' text block is 540 − 314.96 − 20 = 205.04 wide, so the text wraps inside it instead of
        ' running under the logo. Without a logo the 20-unit gap is not reserved.
        If logoImage Is Nothing Then largeurBloc = availableWidth ' Prendre toute la largeur si pas de logo

        ' --- 5. DESSIN DES DÉTAILS CABINET ---

        ' Ligne 1: Nom Cabinet
        g.DrawString(NomMedecinOuClinique, fontTitre, brushTexte, New RectangleF(currentX, currentY, largeurBloc, 35))
        ' The title gets a fixed 35-unit band however many lines it wraps to, and any text that
        ' does not fit the layout rectangle is cut off at its edge.
        currentY += 35 ' Espacement après le nom

        ' Ligne 2 (Détails): Occuper le reste de la zone
        g.DrawString(DetailCabinet, fontDetails, brushTexte, New RectangleF(currentX, currentY, largeurBloc, StandardHeaderHeight - 30))

        ' --- 6. DESSIN DU VRAI LOGO IMAGE (Après les textes) ---
        If logoImage IsNot Nothing Then
            ' Position stable du logo (complètement à droite de la zone personnalisée)
            Dim logoX As Single = zone.Right - margeGauche - largeurLogo
            ' The logo is aligned to the zone's right margin and to the top of the title, so it
            ' fills the width that the text block calculation left free.
            Dim logoY As Single = zone.Top + margeHaute

            ' Dessiner l'image en l'ajustant au cadre calculé
            Dim logoRect As New RectangleF(logoX, logoY, largeurLogo, StandardHeaderHeight)
            ' DrawImage stretches the image into logoRect. Because the width came from the image's
            ' own ratio, the logo is scaled without distortion.
            g.DrawImage(logoImage, logoRect)
        End If

        ' --- 7. DESSIN DE LA LIGNE DE SÉPARATION ET RETOUR DE LA POSITION Y DE DÉPART DU CONTENU ---

        ' Calculer la position de la ligne de séparation : en fonction de la HAUTEUR STANDARDISÉE
        Dim posLigneSeparation As Single = zone.Top + margeHaute + StandardHeaderHeight + 10.0F

        ' Dessiner la ligne
        Using penLine As New Pen(Color.Black, 0.8F)
            ' The separator position depends on the fixed header height, not on the text actually
            ' drawn, so content starts at the same Y whatever the text length.
            g.DrawLine(penLine, zone.Left + margeGauche, posLigneSeparation, zone.Right - margeGauche, posLigneSeparation)
        End Using

        ' Sortir les ressources
        If logoImage IsNot Nothing Then logoImage.Dispose()
        ' The fonts and the logo are created on each call and released here. Brushes.Black is a
        ' shared system brush and is not disposed.
        fontTitre.Dispose()
        ' Example of the returned Y: with zone.Top 0 and DpiY 100 the line sits at 10 + 157.48 +
        ' 10 = 177.48, and content starts at CInt(192.48) = 192.
        fontDetails.Dispose()

        ' RETOURNER LA POSITION Y POUR LE DÉBUT DU CONTENU MÉDICAL
        Return CInt(posLigneSeparation + 15.0F) ' 15.0F = Espacement marge sous la ligne
    End Function

    ''' <summary>
    ''' Rebuilds the P thumbnail panel from the patient's network folder. It stores the patient
    ''' number for later reloads, clears the existing thumbnails, then adds one PictureBox per
    ''' readable image file. A folder that cannot be enumerated is reported in a message box, while
    ''' a single file that fails to load is skipped silently.
    ''' </summary>
    Public Sub LoadPrtImgP(NPAT As String)

        NP = NPAT

        ' The path is built from the server name and the patient number without checking that it
        ' exists. If the folder cannot be enumerated, Directory.EnumerateFiles raises, and the
        ' outer Catch reports it.
        currentFolderPathP = "\\" & PublicVar.ServerName & "\fennedex\Documents\" & NPAT & "\Prt\P"

        With FrmPat.PrtPanelImg1
            ' Layout stays suspended for the whole rebuild. ClearPrtImagesP suspends and resumes
            ' on its own, so this outer suspension is the one that the Finally block lifts.
            .SuspendLayout()
        End With

        ClearPrtImagesP()

        Try
            Dim allFiles = From f In Directory.EnumerateFiles(currentFolderPathP)
                           Where allowedExtensions.Contains(Path.GetExtension(f).ToLower())
            ' The extension test is case-insensitive through ToLower, so a file named SCAN.JPG is
            ' listed. ToList runs the query once so the folder is enumerated a single time.
            Dim imageFiles = allFiles.ToList()

            If imageFiles.Count = 0 Then
                ' Exit Sub still runs the Finally block, so the layout is resumed even when the
                ' folder holds no images.
                Exit Sub
            End If

            Dim currentX = START_X
            Dim currentY = START_Y

            For Each imagePath In imageFiles
                Try
                    ' Lue par un flux : sous Mono, Image.FromFile ne lit pas un chemin \\Serveur\...
                    Using img = Image.FromStream(New MemoryStream(File.ReadAllBytes(imagePath)))
                        ' The Bitmap copy keeps its own pixels, so the thumbnail stays valid after
                        ' the Using block disposes img.
                        Dim bmp As New Bitmap(img)
                        ' Tag stores the full file path, and the click, menu and delete handlers
                        ' all read the path back from it.
                        Dim pb As New PictureBox With {
                            .Image = bmp,
                            .SizeMode = PictureBoxSizeMode.Zoom,
                            .Width = DEFAULT_IMAGE_WIDTH,
                            .Height = DEFAULT_IMAGE_HEIGHT,
                            .Left = currentX,
                            .Top = currentY,
                            .Cursor = Cursors.Hand,
                            .Tag = imagePath,
                            .BorderStyle = BorderStyle.FixedSingle
                        }

                        AddHandler pb.Click, AddressOf PictureBoxP_Click
                        AddHandler pb.MouseDown, AddressOf PictureBoxP_MouseDown

                        ' The Disposed handler detaches these handlers and frees the bitmap, which
                        ' ClearPrtImagesP relies on when it disposes the thumbnails.
                        AddHandler pb.Disposed, AddressOf PictureBoxP_Disposed

                        FrmPat.PrtPanelImg1.Controls.Add(pb)
                        currentX += DEFAULT_IMAGE_WIDTH + DEFAULT_MARGIN

                        ' Wrap example: in a 350-wide panel, thumbnails go at X 10, 120 and 230.
                        ' After the third one X becomes 340, and since 340 + 100 > 350 the next
                        ' row starts at X 10, Y 120.
                        If (currentX + DEFAULT_IMAGE_WIDTH) > FrmPat.PrtPanelImg1.ClientSize.Width Then
                            currentX = START_X
                            currentY += DEFAULT_IMAGE_HEIGHT + DEFAULT_MARGIN
                        End If
                    End Using
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception
            MessageBox.Show($"Error loading images: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            With FrmPat.PrtPanelImg1
                .ResumeLayout()
            End With
        End Try
    End Sub


    ' PictureBox event handlers
    Private Sub PictureBoxP_Click(sender As Object, e As EventArgs)
        Dim pictureBox = TryCast(sender, PictureBox)

        If pictureBox IsNot Nothing AndAlso pictureBox.Tag IsNot Nothing Then
            Dim imagePath As String = pictureBox.Tag.ToString()

            ' This handler serves both a left click and the menu's Ouvrir item. A file removed
            ' since loading fails the Exists check and the click is silently ignored.
            If File.Exists(imagePath) Then
                Try
                    ' Opens the file in whatever program is associated with its extension.
                    OuvrirDocument(imagePath)
                Catch ex As Exception
                    MessageBox.Show($"Impossible d'ouvrir l'image ! : {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub PictureBoxP_MouseDown(sender As Object, e As MouseEventArgs)

        ' Only the right button builds a menu. A new ContextMenuStrip is created on each click,
        ' and its items carry the same path Tag as the thumbnail.
        If e.Button = MouseButtons.Right Then
            Dim pictureBox = TryCast(sender, PictureBox)

            If pictureBox IsNot Nothing Then
                Dim contextMenu As New ContextMenuStrip()
                Dim deleteItem As New ToolStripMenuItem("Supprimer") With {
                .Tag = pictureBox.Tag
            }
                AddHandler deleteItem.Click, AddressOf DeleteImageP_Click
                contextMenu.Items.Add(deleteItem)

                Dim openItem As New ToolStripMenuItem("Ouvrir") With {
                .Tag = pictureBox.Tag
            }
                ' The lambda passes the PictureBox rather than the menu item as sender, because
                ' PictureBoxP_Click casts sender to PictureBox and would do nothing with a
                ' ToolStripMenuItem.
                AddHandler openItem.Click, Sub(s, a) PictureBoxP_Click(pictureBox, a)
                contextMenu.Items.Add(openItem)
                ' Disposal is queued with BeginInvoke so the menu is not destroyed while its
                ' Closed event and the item click are still being processed.
                AddHandler contextMenu.Closed, Sub() contextMenu.BeginInvoke(New Action(AddressOf contextMenu.Dispose))

                contextMenu.Show(pictureBox, e.Location)
            End If
        End If
    End Sub


    Private Sub DeleteImageP_Click(sender As Object, e As EventArgs)

        Dim menuItem = TryCast(sender, ToolStripMenuItem)
        ' The Tag holds the path copied from the thumbnail when the menu was built.
        If menuItem IsNot Nothing AndAlso menuItem.Tag IsNot Nothing Then
            Dim imagePath As String = menuItem.Tag.ToString()

            If MessageBox.Show("Voulez-vous supprimer cette image ?", "Confirmation",
                             MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                Try
                    ' File.Delete does not raise if the file is already gone, while access or I/O
                    ' errors land in the Catch.
                    File.Delete(imagePath)
                    ' Reload with delay
                    Task.Delay(300).ContinueWith(Sub()
                                                     ' The continuation runs on the synchronization
                                                     ' context captured at the call, which is the UI
                                                     ' thread, so LoadPrtImgP can touch the panel. It
                                                     ' reloads with NP, the patient number of the latest
                                                     ' load on either panel.
                                                     If Not String.IsNullOrEmpty(currentFolderPathP) Then
                                                         LoadPrtImgP(NP)
                                                     End If
                                                 End Sub, TaskScheduler.FromCurrentSynchronizationContext())
                Catch ex As Exception
                    MessageBox.Show($"Error deleting image: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub PictureBoxP_Disposed(sender As Object, e As EventArgs)
        Dim pictureBox = TryCast(sender, PictureBox)
        If pictureBox IsNot Nothing Then
            RemoveHandler pictureBox.Click, AddressOf PictureBoxP_Click
            RemoveHandler pictureBox.MouseDown, AddressOf PictureBoxP_MouseDown
            RemoveHandler pictureBox.Disposed, AddressOf PictureBoxP_Disposed
            ' Disposing a PictureBox does not dispose its Image, so the Bitmap made during loading
            ' is released here.
            If pictureBox.Image IsNot Nothing Then
                pictureBox.Image.Dispose()
            End If
        End If
    End Sub

    Public Sub ClearPrtImagesP()
        With FrmPat.PrtPanelImg1
            .SuspendLayout()
            ' ToList snapshots the thumbnails first, because disposing a control removes it from
            ' the Controls collection being iterated.
            For Each ctrl In .Controls.OfType(Of PictureBox)().ToList()
                ctrl.Dispose()
            Next
            ' Clear then removes any remaining non-PictureBox controls from the panel without
            ' disposing them.
            .Controls.Clear()
            .ResumeLayout()
        End With
    End Sub


    ''' <summary>
    ''' Mirrors LoadPrtImgP for the R subfolder and PrtPanelImg2, using its own handlers and folder
    ''' field. It overwrites the same NP field as the P loader.
    ''' </summary>
    Public Sub LoadPrtImgR(NPAT As String)

        NP = NPAT

        currentFolderPathR = "\\" & PublicVar.ServerName & "\fennedex\Documents\" & NPAT & "\Prt\R"

        With FrmPat.PrtPanelImg2
            .SuspendLayout()
        End With

        ClearPrtImagesR()

        Try
            Dim allFiles = From f In Directory.EnumerateFiles(currentFolderPathR)
                           Where allowedExtensions.Contains(Path.GetExtension(f).ToLower())
            Dim imageFiles = allFiles.ToList()

            If imageFiles.Count = 0 Then
                Exit Sub
            End If

            Dim currentX = START_X '10
            Dim currentY = START_Y '10

            For Each imagePath In imageFiles
                Try
                    Using img = Image.FromStream(New MemoryStream(File.ReadAllBytes(imagePath)))
                        Dim bmp As New Bitmap(img)
                        Dim pb As New PictureBox With {
                            .Image = bmp,
                            .SizeMode = PictureBoxSizeMode.Zoom,
                            .Width = DEFAULT_IMAGE_WIDTH,
                            .Height = DEFAULT_IMAGE_HEIGHT,
                            .Left = currentX,
                            .Top = currentY,
                            .Cursor = Cursors.Hand,
                            .Tag = imagePath,
                            .BorderStyle = BorderStyle.FixedSingle
                        }

                        AddHandler pb.Click, AddressOf PictureBoxR_Click
                        AddHandler pb.MouseDown, AddressOf PictureBoxR_MouseDown


                        AddHandler pb.Disposed, AddressOf PictureBoxR_Disposed

                        FrmPat.PrtPanelImg2.Controls.Add(pb)
                        currentX += DEFAULT_IMAGE_WIDTH + DEFAULT_MARGIN

                        ' This uses the same wrap rule as the P panel, measured against the width
                        ' of PrtPanelImg2.
                        If (currentX + DEFAULT_IMAGE_WIDTH) > FrmPat.PrtPanelImg2.ClientSize.Width Then
                            currentX = START_X
                            currentY += DEFAULT_IMAGE_HEIGHT + DEFAULT_MARGIN
                        End If
                    End Using
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception
            MessageBox.Show($"Error loading images: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            With FrmPat.PrtPanelImg2
                .ResumeLayout()
            End With
        End Try
    End Sub

    Private Sub PictureBoxR_Click(sender As Object, e As EventArgs)
        Dim pictureBox = TryCast(sender, PictureBox)

        If pictureBox IsNot Nothing AndAlso pictureBox.Tag IsNot Nothing Then
            Dim imagePath As String = pictureBox.Tag.ToString()

            If File.Exists(imagePath) Then
                Try
                    OuvrirDocument(imagePath)
                Catch ex As Exception
                    MessageBox.Show($"Impossible d'ouvrir l'image ! : {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub PictureBoxR_MouseDown(sender As Object, e As MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            Dim pictureBox = TryCast(sender, PictureBox)
            If pictureBox IsNot Nothing Then
                Dim contextMenu As New ContextMenuStrip()
                Dim deleteItem As New ToolStripMenuItem("Supprimer") With {
                .Tag = pictureBox.Tag
            }
                AddHandler deleteItem.Click, AddressOf DeleteImageR_Click
                contextMenu.Items.Add(deleteItem)

                Dim openItem As New ToolStripMenuItem("Ouvrir") With {
                .Tag = pictureBox.Tag
            }
                ' Passes the PictureBox as sender, for the same cast reason as in the P menu.
                AddHandler openItem.Click, Sub(s, a) PictureBoxR_Click(pictureBox, a)
                contextMenu.Items.Add(openItem)
                AddHandler contextMenu.Closed, Sub() contextMenu.BeginInvoke(New Action(AddressOf contextMenu.Dispose))

                contextMenu.Show(pictureBox, e.Location)
            End If
        End If
    End Sub


    Private Sub DeleteImageR_Click(sender As Object, e As EventArgs)
        Dim menuItem = TryCast(sender, ToolStripMenuItem)

        If menuItem IsNot Nothing AndAlso menuItem.Tag IsNot Nothing Then
            Dim imagePath As String = menuItem.Tag.ToString()

            If MessageBox.Show("Voulez-vous supprimer cette image ?", "Confirmation",
                             MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                Try
                    File.Delete(imagePath)
                    ' Reload with delay
                    Task.Delay(300).ContinueWith(Sub()
                                                     ' After 300 ms this reloads the R panel on the UI
                                                     ' context, using the last patient number stored in
                                                     ' NP.
                                                     If Not String.IsNullOrEmpty(currentFolderPathR) Then
                                                         LoadPrtImgR(NP)
                                                     End If
                                                 End Sub, TaskScheduler.FromCurrentSynchronizationContext())
                Catch ex As Exception
                    MessageBox.Show($"Error deleting image: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub PictureBoxR_Disposed(sender As Object, e As EventArgs)
        Dim pictureBox = TryCast(sender, PictureBox)
        If pictureBox IsNot Nothing Then
            RemoveHandler pictureBox.Click, AddressOf PictureBoxR_Click
            RemoveHandler pictureBox.MouseDown, AddressOf PictureBoxR_MouseDown
            RemoveHandler pictureBox.Disposed, AddressOf PictureBoxR_Disposed
            ' Frees the bitmap created in LoadPrtImgR, because disposing the PictureBox leaves its
            ' Image alone.
            If pictureBox.Image IsNot Nothing Then
                pictureBox.Image.Dispose()
            End If
        End If
    End Sub

    Public Sub ClearPrtImagesR()
        With FrmPat.PrtPanelImg2
            .SuspendLayout()
            ' Takes a snapshot before disposing, as ClearPrtImagesP does.
            For Each ctrl In .Controls.OfType(Of PictureBox)().ToList()
                ctrl.Dispose()
            Next
            .Controls.Clear()
            .ResumeLayout()
        End With
    End Sub

End Module
