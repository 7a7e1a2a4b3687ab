Imports System.IO
Imports System.Drawing.Printing

Partial Public Class FrmConfig

    ''' <summary>
    ''' Liste des éléments supprimés : une ligne par entrée des journaux \\Serveur\Fennedex\deleted\*.txt
    ''' écrits par SaveDeleted ; Filtre (recherche TxtFindDell) garde les lignes qui le contiennent.
    ''' </summary>
    Private Sub FlexDelsRef(Optional Filtre As String = "")
        ' The Type column is the journal file name without extension.
        Dim DT As New DataTable
        DT.Columns.Add("Type")
        DT.Columns.Add("Détail")
        ' Any error, such as an unreachable share, is swallowed. The grid then shows only the
        ' lines collected before it.
        Try
            For Each F In Directory.GetFiles("\\" & ServerName & "\Fennedex\deleted", "*.txt")
                For Each L In File.ReadAllLines(F)
                    ' The filter is searched case-insensitively in "name + space + line", so it
                    ' can match the file name as well. An empty filter makes InStr return 1, which
                    ' keeps every non-blank line. For example, "patient" matches every line of
                    ' patient.txt.
                    If Trim(L) <> "" AndAlso InStr(Path.GetFileNameWithoutExtension(F) & " " & L, Trim(Filtre), CompareMethod.Text) > 0 Then DT.Rows.Add(Path.GetFileNameWithoutExtension(F), L)
                Next
            Next
        Catch ex As Exception
        End Try
        With FlexDels
            .DataSource = DT
            .TextMatrix(0, 0) = "Type"
            .ColWidth(0) = FlexDels.Width * 0.1
            .TextMatrix(0, 1) = "Détail"
            ' The two columns take 10 % and 88 % of the width, leaving a margin for the scroll
            ' bar.
            .ColWidth(1) = FlexDels.Width * 0.88
            .Row = 0
        End With
    End Sub

    'RECHERCHE DANS LES SUPPRESSIONS
    Private Sub TxtFindDell_TextChanged(sender As Object, e As EventArgs) Handles TxtFindDell.TextChanged
        ' Each keystroke rereads every journal file from the share.
        FlexDelsRef(TxtFindDell.Text)
    End Sub

    'COPIER LE LIEN
    Private Sub CmdCopy_Click(sender As Object, e As EventArgs) Handles CmdCopy1.Click, CmdCopy2.Click, CmdCopy3.Click
        ' The position of the sender in the button array picks the text box at the same position.
        ' For example, CmdCopy2 copies TxtCFG31. Clipboard.SetText rejects an empty string, hence
        ' the test.
        Dim Lien As String = {TxtCFG30, TxtCFG31, TxtCFG32}(Array.IndexOf({CmdCopy1, CmdCopy2, CmdCopy3}, sender)).Text
        If Lien <> "" Then Clipboard.SetText(Lien)
    End Sub

    'GENERER LIENS ET QR
    Private Async Sub CmdCreateLinks_Click(sender As Object, e As EventArgs) Handles CmdCreateLinks.Click
        ' The wait cursor lasts for the whole awaited CheckId_Clinic call.
        Me.Cursor = Cursors.WaitCursor
        Await CheckId_Clinic()
        Me.Cursor = Cursors.Default
    End Sub

    'IMPRIMER QR : nom du cabinet, service, QR et lien sur l'imprimante A4
    Private Sub QRPrint_Click(sender As Object, e As EventArgs) Handles QRPrint1.Click, QRPrint2.Click, QRPrint3.Click
        ' The same index i selects the link, the QR picture and the label, so the three arrays
        ' must keep the same button order.
        Dim i = Array.IndexOf({QRPrint1, QRPrint2, QRPrint3}, sender)
        PrintQR = {TxtCFG30, TxtCFG31, TxtCFG32}(i).Text
        ' PrintQR, PrintTitle and PrintST are read later by PD_PrintPage, so they must be set
        ' before PD.Print is called.
        If {QRRdv, QRNP, QRAVIS}(i).Image Is Nothing OrElse PrintQR = "" Then
            MsgBox("Aucun QR Code à imprimer : cliquez sur Générer.")
            Exit Sub
        End If
        PrintTitle = TxtCfg1.Text
        PrintST = {Label23, Label37, Label38}(i).Text
        Try
            PD.PrinterSettings.PrinterName = A4Printer
            PD.Print()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The QR side T is capped at 500 and centred horizontally. For example, a margin width of 650
    ''' gives T = 500 and a left offset of (650 - 500) \ 2 = 75. The code is drawn again from
    ''' PrintQR into a temporary PictureBox instead of taking the on-screen image.
    ''' </summary>
    Private Sub PD_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PD.PrintPage
        UnitesImpression(e.Graphics)
        Dim mb = e.MarginBounds
        Dim T = Math.Min(mb.Width, 500)
        Using fT As New Font("Arial", 24, FontStyle.Bold), fS As New Font("Arial", 16), QR As New PictureBox,
              fmt As New StringFormat With {.Alignment = StringAlignment.Center}
            GenerateQR(PrintQR, QR)
            e.Graphics.DrawString(PrintTitle, fT, Brushes.Black, New RectangleF(mb.Left, mb.Top, mb.Width, 60), fmt)
            e.Graphics.DrawString(PrintST, fS, Brushes.Black, New RectangleF(mb.Left, mb.Top + 70, mb.Width, 40), fmt)
            e.Graphics.DrawImage(QR.Image, mb.Left + (mb.Width - T) \ 2, mb.Top + 130, T, T)
            e.Graphics.DrawString(PrintQR, fS, Brushes.Black, New RectangleF(mb.Left, mb.Top + 150 + T, mb.Width, 40), fmt)
        End Using
    End Sub

    'LOGO : logo.png à côté du programme (factures, bons)
    Private Sub PicAdd_Click(sender As Object, e As EventArgs) Handles PicAdd.Click, ModifierToolStripMenuItem.Click
        Dim fopen As New OpenFileDialog()
        fopen.Title = "Logo du cabinet"
        fopen.Filter = "Images (*.png;*.jpg;*.bmp)|*.png;*.jpg;*.jpeg;*.bmp"
        fopen.RestoreDirectory = True
        If fopen.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The file is copied into a new Bitmap and the loaded image is disposed, so the chosen
        ' file is not kept locked. The copy can also be saved over logo.png.
        Using img = Image.FromFile(fopen.FileName)
            PicLogo.Image = New Bitmap(img)
        End Using
        ' This is the same logo.png path that BonVersCmd passes to the payment receipt printer.
        PicLogo.Image.Save(Path.Combine(Application.StartupPath, "logo.png"), Imaging.ImageFormat.Png)
        PicAdd.Visible = False
    End Sub

    Private Sub SupprimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerToolStripMenuItem.Click
        If MsgBox("Voulez-vous supprimer le logo ?", vbQuestion + vbYesNo) <> MsgBoxResult.Yes Then Exit Sub
        File.Delete(Path.Combine(Application.StartupPath, "logo.png"))
        PicLogo.Image = Nothing
        PicAdd.Visible = True
    End Sub

    'APERCU ORDONNANCE STANDARD
    Private Sub CmdOrdoTestPrint_Click(sender As Object, e As EventArgs) Handles CmdOrdoTestPrint.Click
        Dim Doc As New PrintDocument
        ' PaperSize sizes are in hundredths of an inch: 583 x 827 is 5.83 x 8.27 in, which is A5.
        Doc.DefaultPageSettings.PaperSize = New PaperSize("A5", 583, 827)
        AddHandler Doc.PrintPage, AddressOf OrdoPrintPage
        Using Apercu As New PrintPreviewDialog With {.Document = Doc, .Width = 700, .Height = 900}
            Apercu.ShowDialog()
        End Using
    End Sub

    ' Date, patient et âge d'exemple aux emplacements saisis (mm) : vertical cfg3-5, horizontal cfg6-8
    Private Sub OrdoPrintPage(sender As Object, e As PrintPageEventArgs)
        ' Millimetres are converted to hundredths of an inch. For example, 25.4 mm gives 100, one
        ' inch.
        Dim Mm = Function(T As TextBox) CSng(Val(T.Text) / 0.254)
        Using f As New Font("Arial", 11)
            e.Graphics.DrawString(Format(Date.Today, "dd/MM/yyyy"), f, Brushes.Black, Mm(TxtCfg6), Mm(TxtCfg3))
            ' CheckBox1 puts the first name on a second line instead of after a space.
            e.Graphics.DrawString("NOM" & If(CheckBox1.Checked, vbCrLf, " ") & "Prénom", f, Brushes.Black, Mm(TxtCfg7), Mm(TxtCfg4))
            e.Graphics.DrawString("35 ans", f, Brushes.Black, Mm(TxtCfg8), Mm(TxtCfg5))
        End Using
    End Sub

    'EXECUTER SQL : lignes dans une grille, sinon nombre de lignes touchées
    Private Sub CmdRunSQL_Click(sender As Object, e As EventArgs) Handles CmdRunSQL.Click
        ' Every statement goes through ExecuteReader. FieldCount = 0 means there is no result set,
        ' so only RecordsAffected is reported. Otherwise the rows are shown in a modal read-only
        ' grid.
        If Trim(TxtSQL.Text) = "" Then Exit Sub
        Try
            Using cnn As New SqlClient.SqlConnection(DataSRC), Cmd As New SqlClient.SqlCommand(TxtSQL.Text, cnn)
                cnn.Open()
                Using RDs = Cmd.ExecuteReader()
                    If RDs.FieldCount = 0 Then
                        MsgBox(RDs.RecordsAffected & " ligne(s) modifiée(s).")
                        Exit Sub
                    End If
                    Dim DT As New DataTable
                    DT.Load(RDs)
                    Using FR As New Form With {.Text = "Résultat : " & DT.Rows.Count & " ligne(s)", .Width = 900, .Height = 500, .StartPosition = FormStartPosition.CenterParent}
                        FR.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .DataSource = DT})
                        FR.ShowDialog(Me)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    'TARIFS PAR CONVENTION : colonnes 7 à 16 = tarif1 à tarif10
    Private Sub FlexSoins_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexSoins.AfterEdit
        ' Only tariff columns 7 to 16 of data rows are saved. The column number minus 6 names the
        ' field: for example, column 9 updates tarif3. The key is read from hidden column 0.
        If e.Col < 7 Or e.Col > 16 Or e.Row < 1 Then Exit Sub
        With FlexSoins
            Using cnn As New SqlClient.SqlConnection(DataSRC), Cmd As New SqlClient.SqlCommand("UPDATE ListSoin SET tarif" & (e.Col - 6) & "=@tarif WHERE num=@num", cnn)
                Cmd.Parameters.AddWithValue("@tarif", ValDec(.get_TextMatrix(e.Row, e.Col)))
                Cmd.Parameters.AddWithValue("@num", ValInt(.get_TextMatrix(e.Row, 0)))
                cnn.Open()
                Cmd.ExecuteNonQuery()
            End Using
        End With
    End Sub

    ' Main sur la case couleur des motifs de RDV (onglet 6), qui s'ouvre au clic
    Private Sub FlexSoins_MouseMove(sender As Object, e As MouseEventArgs) Handles FlexSoins.MouseMove
        With FlexSoins
            ' The hand cursor appears only on tab 6, on data rows, over the swatch column that
            ' FlexSoinRef appended last.
            .Cursor = If(TabTypeS.SelectedIndex = 6 AndAlso .MouseRow >= 1 AndAlso .MouseCol = .Cols - 1, Cursors.Hand, Cursors.Default)
        End With
    End Sub

    ' Les motifs de RDV (type 6) n'ont ni tarif ni part praticien
    Private Sub TxtS2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TxtS2.SelectedIndexChanged
        GroupS.Visible = TxtS2.SelectedIndex <> 6
    End Sub

    Private Sub FrmConfig_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The web panels are laid out again on resize, as at load.
        WebPanels()
    End Sub
End Class
