Imports Microsoft.Office.Interop
Imports C1.Win.C1FlexGrid.Classic
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class FrmPharm
    Inherits System.Windows.Forms.Form

#Region "ACHAT PH"
    ''' <summary>
    ''' Holds which document slot (0, 1 or 2) the context menu acts on. The MouseDown handlers set
    ''' it, and MenuPicsAchatDell_Click reads it.
    ''' </summary>
    Private PicN As Object

    ''' <summary>
    ''' Column map: 0 code, 1 article, 2 stock, 3 quantity, 4 hidden stock value written to
    ''' ArticlePH.stock on insert, 5 old price, 6 new price, 7 larger price, 8 total, 9 and beyond
    ''' hidden. Column 9 holds the AchatPH row number. The widths add up to the whole grid: 0.05 +
    ''' 0.35 + 6 × 0.1 = 1.
    ''' </summary>
    Private Sub FlexAchatRef()
        With FlexAchat
            .TextMatrix(0, 0) = "Code"
            .TextMatrix(0, 1) = "Article"
            .TextMatrix(0, 2) = "En stock"
            .TextMatrix(0, 3) = "Qte Achat"
            .ColHidden(4) = True
            .TextMatrix(0, 5) = "Ancien prix"
            .TextMatrix(0, 6) = "Nouveau prix"
            .TextMatrix(0, 7) = "Prix moyen"
            .ColWidth(0) = .Width * 0.05
            .ColWidth(1) = .Width * 0.35
            .ColWidth(2) = .Width * 0.1
            .ColWidth(3) = .Width * 0.1
            .ColWidth(5) = .Width * 0.1
            .ColWidth(6) = .Width * 0.1
            .ColWidth(7) = .Width * 0.1
            .ColWidth(8) = .Width * 0.1
            .RowHeight(0) = 40
            ' Column 9 stays hidden but is read by AfterEdit to choose between INSERT and UPDATE.
            For j = 9 To .Cols - 1
                .ColHidden(j) = True
            Next j
            For j = 0 To .Cols - 1
                .FixedAlignment(j) = AlignmentSettings.flexAlignCenterCenter
            Next j

            For j = 2 To 4
                .ColAlignment(j) = AlignmentSettings.flexAlignCenterBottom
            Next
            For j = 5 To 7
                .ColAlignment(j) = AlignmentSettings.flexAlignRightTop
            Next
            For j = 5 To 8
                .ColFormat(j) = "#,##0.00"
            Next
            .TextMatrix(0, 8) = "Total"
        End With
        LoadDocsAchat()
        CalcAchat()
    End Sub

    ''' <summary>
    ''' Every cell edit saves its row straight to the database. There is no separate save step for
    ''' purchase lines.
    ''' </summary>
    Private Sub FlexAchat_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexAchat.AfterEdit
        Dim numachat As Object
        Dim Dt As DateTime
        With FlexAchat
            ' Nothing is written until a supplier is entered, because the supplier goes into both
            ' AchatPH and ArticlePH. The edited value stays in the grid unsaved.
            If TxtAchat1.Text = "" Then
                MsgBox("Choisisszz le fournisseur")
                TxtAchat1.Focus()
                Exit Sub
            End If
            Dt = TxtAchat0.Value

            ' Empty price cells get 0 so that ValDec and the price parameters always have a
            ' number.
            If .TextMatrix(.Row, 6) = "" Then
                .TextMatrix(.Row, 6) = 0
            End If
            If .TextMatrix(.Row, 5) = "" Then
                .TextMatrix(.Row, 5) = 0
            End If

            Dim nvxprix
            Dim ancprix
            Dim enstock
            Dim Qte
            Dim pum As Double


            nvxprix = ValDec(.TextMatrix(.Row, 6))
            ancprix = ValDec(.TextMatrix(.Row, 5))
            enstock = Val(.TextMatrix(.Row, 2))
            Qte = Val(.TextMatrix(.Row, 3))
            ' Takes the larger of the old and new unit price. For example, old 12.50 and new 14.00
            ' give 14.00, which is shown in column 7 and later written to ArticlePH.pu.
            pum = Math.Max(Val(ancprix), Val(nvxprix))
            .TextMatrix(.Row, 7) = pum


            ' Row 0 is the header row.
            If .Row >= 1 Then
                ' Resolves the article name in column 1 to its ArticlePH number. When the name
                ' gives 0, nothing is saved.
                numachat = GetNumArtPH(.TextMatrix(.Row, 1))
                If Not numachat = 0 Then

                    ' An empty column 9 means a new line. The INSERT adds it under the current
                    ' NumAchat, and the same batch updates the article's stock, supplier and date.
                    ' Otherwise only the existing line's article, quantity and price are changed.
                    If Trim(.TextMatrix(.Row, 9)) = "" Then
                        SSQL = "INSERT INTO AchatPH ( numachat, datea, numartph, qte, pu, fourni, bc, bl, fact) " & _
                       " VALUES(" & Me.NumAchat.Text & ",'" & Dt.ToString(FDT) & "','" & numachat & "','" & ValInt(.TextMatrix(.Row, 3)) & "',@pu,@fourni,@bc,@bl,@fact) " & vbCrLf & _
                       "                   Update ArticlePH Set  stock='" & ValInt(.TextMatrix(.Row, 4)) & "', pu='" & ValInt(.TextMatrix(.Row, 7)) & "', fourn =@fourni, upd='" & Dt.ToString(FDT) & "' where ArticlePH.num='" & numachat & "'"


                    Else


                        SSQL = "Update AchatPH Set numartph='" & numachat & "', qte='" & ValInt(.TextMatrix(.Row, 3)) & "', " & vbCrLf & _
                        "                        pu=@pu Where AchatPH.num=@num"

                    End If

                    Using cn As New SqlConnection(DataSRC)
                        cn.Open()
                        ' Both SQL variants share one parameter set. The UPDATE variant uses only
                        ' @pu and @num.
                        Using cmr As New SqlCommand(SSQL, cn)
                            cmr.Parameters.AddWithValue("@fourni", TxtAchat1.Text)
                            cmr.Parameters.AddWithValue("@bc", TxtAchat2.Text)
                            cmr.Parameters.AddWithValue("@bl", TxtAchat3.Text)
                            cmr.Parameters.AddWithValue("@fact", TxtAchat4.Text)
                            cmr.Parameters.AddWithValue("@num", Trim(.TextMatrix(.Row, 9)))
                            cmr.Parameters.AddWithValue("@pu", nvxprix)
                            cmr.ExecuteNonQuery()
                        End Using
                    End Using

                    ' The unit price update runs after UpdateArticlePH, so within this method the
                    ' larger price is the last value written to ArticlePH.pu.
                    UpdateArticlePH(numachat)
                    SSQL = "Update Articleph set pu=@pu where num=@num"

                    Using cn As New SqlConnection(DataSRC)
                        cn.Open()
                        Using cmr As New SqlCommand(SSQL, cn)
                            cmr.Parameters.AddWithValue("@pu", pum)
                            cmr.Parameters.AddWithValue("@num", numachat)
                            cmr.ExecuteNonQuery()
                        End Using
                    End Using
                    LoadAchat(1)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns whether any AchatPH line carries this purchase number. It goes through the shared
    ''' Conn helper and its reader RD.
    ''' </summary>
    Private Function ExistAchat(ByVal N As Object) As Boolean
        ExistAchat = False
        SSQL = "Select numachat from AchatPH where numachat=" & ValInt(N)
        Conn(DataSRC, SSQL)
        RD.Read()
        ExistAchat = RD.HasRows

    End Function
    ''' <summary>
    ''' Slot 1 of the purchase documents is stored on the share as "&lt;NumAchat&gt;-pic1.pdf". An
    ''' existing file is opened. Otherwise the chosen PDF is copied in, which needs a saved purchase
    ''' number.
    ''' </summary>
    Private Sub pic1_DoubleClick(sender As Object, e As EventArgs) Handles pic1.DoubleClick
        If CDbl(NumAchat.Text) = 0 Then
            MsgBox("Enregistrer d'abord l'achat.")
            Exit Sub
        End If
        ' Create an instance of the OpenFileDialog class
        Dim openFileDialog As New OpenFileDialog
        Dim fil
        fil = "\\" & ServerName & "\fennedex\stock\docs\" & NumAchat.Text & "-" & "pic1.pdf"

        ' Show the user a dialog to select the file
        If IO.File.Exists(fil) Then

            OuvrirDocument(fil)
            Exit Sub
        End If
        openFileDialog.Filter = "Fichier PDF (*.pdf)|*.pdf"
        openFileDialog.RestoreDirectory = True
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            ' The user selected a file
            IO.File.Copy(openFileDialog.FileName, fil)
        End If
        LoadDocsAchat()
    End Sub
    ''' <summary>
    ''' The row under the mouse is used, and the header row is ignored. Column 0 becomes the current
    ''' distribution, then tab 4 is shown and loaded.
    ''' </summary>
    Private Sub JrFlexDist_DoubleClick(sender As Object, e As EventArgs) Handles JrFlexDist.DoubleClick
        With JrFlexDist
            .Row = .MouseRow
            If .Row < 1 Then Exit Sub
            TxtDist1.Text = .TextMatrix(.Row, 0)
            TabStock.SelectedIndex = 4
            LoadDist(TxtDist1.Text)
        End With
    End Sub
    ''' <summary>
    ''' Sets each article's stock to UpdateStock.DiffQTE, matched on num. Articles with no row in
    ''' UpdateStock keep their stock. SearchArt then refreshes the list.
    ''' </summary>
    Private Sub CmdUpdStock_Click(sender As Object, e As EventArgs) Handles CmdUpdStock.Click
        SSQL = "Update ArticlePH Set ArticlePH.stock = Updatestock.DiffQTE
                FROM ArticlePH INNER JOIN         UpdateStock ON ArticlePH.num = UpdateStock.num"
        Using cn As New SqlConnection(DataSRC)
            cn.Open()
            Using cmr As New SqlCommand(SSQL, cn)
                cmr.ExecuteNonQuery()
            End Using
        End Using
        SearchArt()
        MsgBox("Mise à jour du stock effectué avec succés")
    End Sub
    ''' <summary>
    ''' Looks up the unit price by article name. A blank name or a NULL price gives 0. Only the
    ''' first matching row is read.
    ''' </summary>
    Private Function ArtCout(ByVal Art As Object) As Decimal
        ArtCout = 0
        If Trim(Art) = "" Then Exit Function
        Dim SSQL
        SSQL = "Select pu from ArticlePH where art=@art"
        Using cn As New SqlConnection(DataSRC)
            cn.Open()
            Using cmr As New SqlCommand(SSQL, cn)
                cmr.Parameters.AddWithValue("@art", CStr(Art))
                Dim reader As SqlDataReader = cmr.ExecuteReader
                reader.Read()

                If IsDBNull(reader(0)) Then
                    ArtCout = ("0")
                Else
                    ArtCout = reader(0)
                End If
                reader.Close()
            End Using
        End Using

    End Function
    ''' <summary>
    ''' Deletes the document in the slot picked by right-click. The thumbnail goes back to
    ''' placeholder image 0 and the file is removed from the share. An error such as a locked file
    ''' is shown with its details.
    ''' </summary>
    Private Sub MenuPicsAchatDell_Click(sender As Object, e As EventArgs) Handles MenuPicsAchatDell.Click
        Try
            If CDbl(NumAchat.Text) = 0 Then
                MsgBox("Enregistrer d'abord l'achat.")
                Exit Sub
            End If
            Dim openFileDialog As New OpenFileDialog
            ' PicAch is set only by a right-click and cleared after a delete, so repeating the
            ' menu command does nothing.
            If PicAch = "" Then
                Exit Sub
            End If
            Select Case PicN
                Case "0"
                    pic0.Image = ImgList.Images(0)
                Case "1"
                    ' The old image is disposed before it is replaced so that its resources are
                    ' released.
                    pic1.Image.Dispose()
                    pic1.Image = ImgList.Images(0)
                Case "2"
                    pic2.Image.Dispose()
                    pic2.Image = ImgList.Images(0)
            End Select

            If IO.File.Exists(PicAch) Then

                My.Computer.FileSystem.DeleteFile(PicAch)

            End If
            LoadDocsAchat()
            PicAch = ""
        Catch ex As Exception

            MsgBox("Fichier en cours d'utilisation." & vbCrLf & ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' A right-click records the slot and the path of its file, then opens the context menu at the
    ''' cursor.
    ''' </summary>
    Private Sub pic0_MouseDown(sender As Object, e As MouseEventArgs) Handles pic0.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            PicN = 0
            PicAch = "\\" & ServerName & "\fennedex\stock\docs\" & NumAchat.Text & "-" & "pic0.pdf"
            MenuPicsAchat.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub

    Private Sub pic1_MouseDown(sender As Object, e As MouseEventArgs) Handles pic1.MouseDown
        PicN = 1
        If e.Button = Windows.Forms.MouseButtons.Right Then

            PicAch = "\\" & ServerName & "\fennedex\stock\docs\" & NumAchat.Text & "-" & "pic1.pdf"
            MenuPicsAchat.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub

    Private Sub pic2_MouseDown(sender As Object, e As MouseEventArgs) Handles pic2.MouseDown
        PicN = 2
        If e.Button = Windows.Forms.MouseButtons.Right Then

            PicAch = "\\" & ServerName & "\fennedex\stock\docs\" & NumAchat.Text & "-" & "pic2.pdf"
            MenuPicsAchat.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub

    ''' <summary>
    ''' Slot 0 works like slot 1: an existing file is opened, otherwise a picked PDF is copied in.
    ''' </summary>
    Private Sub pic0_DoubleClick(sender As Object, e As EventArgs) Handles pic0.DoubleClick
        If CDbl(NumAchat.Text) = 0 Then
            MsgBox("Enregistrer d'abord l'achat.")
            Exit Sub
        End If
        ' Create an instance of the OpenFileDialog class
        Dim openFileDialog As New OpenFileDialog
        Dim fil
        fil = "\\" & ServerName & "\fennedex\stock\docs\" & NumAchat.Text & "-" & "pic0.PDF"

        ' Show the user a dialog to select the file
        If IO.File.Exists(fil) Then

            OuvrirDocument(fil)
            Exit Sub
        End If
        openFileDialog.Filter = "Fichier PDF (*.pdf)|*.pdf"
        openFileDialog.RestoreDirectory = True
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            ' The user selected a file
            IO.File.Copy(openFileDialog.FileName, fil)
        End If
        LoadDocsAchat()
    End Sub

#End Region
End Class
