' Manages the document attached to the current charge number, stored as a file named after that
' number in the Charges share on the server. TrouverFichierCharge turns the number into a file
' path, and the preview, the right-click menu and the Open and Delete handlers all rely on it.
' ChargerDocCharge previews image files in PicDocCharge, and the menu enables Open and Delete only
' when the file exists. The picture box's background image is disposed before it is replaced or
' before the file is deleted.
Imports System.IO

Partial Public Class FrmFC
    Inherits System.Windows.Forms.Form

    Private Sub ChargerDocCharge()
        Dim nCharge As String = NumCharge.ToString
        Dim FileNameCharge As String = TrouverFichierCharge(nCharge)

        ' Libérer l'image existante
        If PicDocCharge.BackgroundImage IsNot Nothing Then
            ' The image is detached from the control before Dispose so the picture box never
            ' paints an image that has already been disposed.
            Dim oldImage As Image = PicDocCharge.BackgroundImage
            PicDocCharge.BackgroundImage = Nothing

            Dim old As Image = oldImage
            oldImage = Nothing
            old.Dispose()
        End If

        'vérifie les images
        Dim ImageExtensions As String() = {".jpg", ".jpeg", ".png", ".bmp", ".tif", ".tiff", ".gif"}

        ' Cas vide
        If FileNameCharge = "" Then
            PicDocCharge.BackgroundImage = Nothing
            Exit Sub
        End If

        ' Vérifier si c'est un fichier image
        Dim ext As String = IO.Path.GetExtension(FileNameCharge).ToLower()
        Dim IsImageFile As Boolean = ImageExtensions.Contains(ext)
        If IsImageFile Then
            Try
                Using fsDoc = New IO.FileStream(FileNameCharge, IO.FileMode.Open, IO.FileAccess.Read), imgSource = Image.FromStream(fsDoc)
                    Dim imgDoc As Image = New Bitmap(imgSource)
                    PicDocCharge.BackgroundImage = imgDoc
                    PicDocCharge.BackgroundImageLayout = ImageLayout.Zoom
                End Using
            Catch ex As Exception
                MessageBox.Show("Impossible de charger l'image :" & vbCrLf & ex.Message, "Erreur image", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' Pas une image donc fichier non reconnu encore charger les autres format
            PicDocCharge.BackgroundImage = ImgList.Images(2)
            PicDocCharge.BackgroundImageLayout = ImageLayout.Center
            Return
        End If

    End Sub
    Private Sub PicDocCharge_MouseClick(sender As Object, e As MouseEventArgs) Handles PicDocCharge.MouseClick
        If e.Button = MouseButtons.Right Then
            ' Copier dans la variable
            Dim nCharge As String = NumCharge
            ' TrouverFichierCharge already returns a full path, and Path.Combine returns a rooted
            ' second argument unchanged, so this is that path; when no file is found it is just
            ' the folder, and File.Exists on a folder is False.
            Dim FileNameCharge As String = Path.Combine("\\" & PublicVar.ServerName & "\Fennedex\Charges", TrouverFichierCharge(nCharge))
            Dim DocExists As Boolean = (nCharge <> "" AndAlso File.Exists(FileNameCharge))

            ' Browse is always available, while Open and Delete are enabled only when a document
            ' exists for the charge.
            MenuDocChargeBrowse.Enabled = True
            MenuDocChargeOpen.Enabled = DocExists
            MenuDocChargeDel.Enabled = DocExists
            MenuDocCharge.Show(PicDocCharge, e.Location)
        End If
    End Sub
    Private Function TrouverFichierCharge(N As String) As String
        ' Without this guard, an empty number would give the pattern ".*", which matches every
        ' file in the folder.
        If N = "" Then Return ""

        Dim FolderCharge As String = "\\" & PublicVar.ServerName & "\Fennedex\Charges"
        ' A missing or unreachable share returns "" here, where GetFiles would otherwise throw.
        If Not IO.Directory.Exists(FolderCharge) Then Return ""

        ' The pattern matches any extension, e.g. N = "125" finds "125.pdf" or "125.jpg"; when
        ' several files match, the first one returned is used, and GetFiles does not guarantee an
        ' order.
        Dim files() As String = IO.Directory.GetFiles(FolderCharge, N & ".*")
        If files.Length > 0 Then Return files(0)

        Return ""
    End Function

    Private Sub MenuDocChargeOpen_Click(sender As Object, e As EventArgs) Handles MenuDocChargeOpen.Click
        Dim nCharge As String = NumCharge
        Dim FileNameCharge As String = TrouverFichierCharge(nCharge)

        If FileNameCharge = "" Then
            MessageBox.Show("Aucun document trouvé pour la charge N°" & nCharge, "Fichier introuvable", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Any exception raised while opening the file is reported to the user instead of escaping
        ' the click handler.
        Try
            ' permet d'ouvrir avec l'application associée (PDF, DOCX, etc.)
            OuvrirDocument(FileNameCharge)
        Catch ex As Exception
            MessageBox.Show("Impossible d'ouvrir le fichier :" & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub MenuDocChargeDel_Click(sender As Object, e As EventArgs) Handles MenuDocChargeDel.Click
        ' Copier dans la variable
        Dim nCharge As String = NumCharge.ToString()

        ' Si un n° de charge est saisie
        If Trim(nCharge) <> "" Then
            Dim FileNameCharge As String = TrouverFichierCharge(nCharge)

            If FileNameCharge = "" Then
                MessageBox.Show("Aucun document trouvé pour la charge N°" & nCharge, "Fichier introuvable", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Confirmation de suppression
            Dim result As DialogResult = MessageBox.Show(
            "Êtes-vous sûr de vouloir supprimer le document :" & vbCrLf & vbCrLf & Path.GetFileName(FileNameCharge) & vbCrLf & vbCrLf & "Cette action est irréversible.",
            "Confirmation suppression",
            MessageBoxButtons.YesNo,
            MessageBoxIcon.Question
            )
            If result = DialogResult.No Then Exit Sub

            ' Libérer l'image si elle est affichée
            If PicDocCharge.BackgroundImage IsNot Nothing Then
                ' This clears the preview so it no longer shows the document being deleted.
                Dim oldImage As Image = PicDocCharge.BackgroundImage
                PicDocCharge.BackgroundImage = Nothing

                Dim old As Image = oldImage
                oldImage = Nothing
                old.Dispose()
            End If

            Try
                ' The read-only attribute is cleared first, because File.Delete fails on read-only
                ' files.
                IO.File.SetAttributes(FileNameCharge, System.IO.FileAttributes.Normal)
                IO.File.Delete(FileNameCharge)
            Catch ex As Exception
                MessageBox.Show("Impossible de supprimer le fichier :" & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub FrmFC_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        ' This runs on every Resize event, which fires repeatedly while the user drags the form's
        ' border.
        ResizeControles()

    End Sub

    Private Sub SMSearch_Click(sender As Object, e As EventArgs) Handles SMSearch.Click
        SMResult()
    End Sub

End Class
