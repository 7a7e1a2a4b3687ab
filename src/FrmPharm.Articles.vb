' Article and supplier maintenance for the pharmacy form: sets up the article grid, loads one
' article into the edit fields and its photo from the server share, and saves articles and
' suppliers with an update-or-insert transaction. NumArt.Text is the shared key: "0" means a new
' article, and any other value names the ArticlePH row that LoadArt, the photo handlers and
' ArtCmdSave_Click work on. A grid click or menu choice copies the hidden number from column 0
' into NumArt and calls LoadArt. Saving writes the fields and stores the new identity back into
' NumArt, then reloads the lists and the grid. Supplier saving follows the same pattern with
' NumFourn.
Imports System
Imports System.IO
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Math
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Charts
Imports Tesseract

Partial Public Class FrmPharm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Widths are fractions of the grid width and the visible columns add up to 1.0, so a
    ''' 1000-pixel grid gives 100 to Ref and 300 to Article; columns 0 and 2 stay hidden, and column
    ''' 0 carries the article number that the click handlers read.
    ''' </summary>
    Private Sub FlexArtRef()
        With FlexArt
            .TextMatrix(0, 1) = "Ref."
            .ColWidth(1) = .Width * 0.1
            .TextMatrix(0, 3) = "Article"
            .ColWidth(3) = .Width * 0.3
            .TextMatrix(0, 4) = "Famille"
            .ColWidth(4) = .Width * 0.1
            .TextMatrix(0, 5) = "Stock"
            .ColWidth(5) = .Width * 0.1
            .TextMatrix(0, 6) = "Coût"
            .ColWidth(6) = .Width * 0.1
            .ColAlignment(6) = AlignmentSettings.flexAlignRightCenter
            .TextMatrix(0, 7) = "Fournisseur"
            .ColWidth(7) = .Width * 0.1
            .TextMatrix(0, 8) = "Mise à jour"
            .ColWidth(8) = .Width * 0.1
            .ColAlignment(8) = AlignmentSettings.flexAlignCenterBottom
            .TextMatrix(0, 9) = "Autres"
            .ColWidth(9) = .Width * 0.1
            For J As Integer = 0 To .Cols - 1
                .FixedAlignment(J) = AlignmentSettings.flexAlignCenterCenter
            Next
            .ColHidden(0) = True
            .ColHidden(2) = True
            .Refresh()
            ' Rows counts the fixed header row, so a grid of 51 rows shows "50 Articles".
            LblNArt.Text = .Rows - 1 & " Articles"
        End With
    End Sub

    Private Sub FlexArt_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles _
        FlexArt.OwnerDrawCell
    End Sub
    Private Sub ArtCMDNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ArtCmdNew.Click
        Call VideChampArt()
    End Sub
    ''' <summary>
    ''' Putting "0" in NumArt makes the next save take the insert branch; the photo box is left as
    ''' it is.
    ''' </summary>
    Private Sub VideChampArt()
        NumArt.Text = "0"
        TxtArt0.Text = ""
        TxtArt1.Text = ""
        TxtArt2.Text = ""
        TxtArt3.Text = ""
        TxtArt4.Text = ""
        TxtArt5.Text = ""
        TxtArt10.Text = ""
        TxtArt7.Text = ""
        TxtArt8.Text = ""
        TxtArt9.Text = ""
        TxtArt11.Text = ""
        TxtArt12.Text = ""
        ArtCmdSave.Enabled = True
        TxtArt0.Enabled = True
    End Sub
    Private Sub LoadArt()
        ' A "0" number is an article not yet saved, so there is no row to read.
        If NumArt.Text = "0" Then Exit Sub
        TxtArt0.Text = ""
        TxtArt1.Text = ""
        TxtArt2.Text = ""
        TxtArt3.Text = ""
        PicArt.Image = Nothing
        TxtArt4.Text = ""
        TxtArt5.Text = ""
        TxtArt10.SelectedIndex = -1
        TxtArt7.Text = ""
        TxtArt8.Text = ""
        TxtArt9.Text = ""

        ' The LEFT OUTER JOIN keeps an article that has no UpdateStock row, and DiffQTE is then
        ' null. The reads below go by column index in this SELECT order: 1 ref, 2 barcode, 3 art,
        ' 4 famille, 5 DiffQTE, 6 stocka, 7 pu, 8 fourn, 10 autre, 11 pv, 12 dper, 13 nlot; column
        ' 9 is selected but not shown.
        SSQL = "SELECT ArticlePH.num, ArticlePH.ref, ArticlePH.barcode, ArticlePH.art, ArticlePH.famille, UpdateStock.DiffQTE, ArticlePH.stocka, Articleph.pu, ArticlePH.fourn, ArticlePH.upd, ArticlePH.autre, ArticlePH.pv, ArticlePH.dper, 
                ArticlePH.nlot, ArticlePH.stock1, ArticlePH.stock2, ArticlePH.stock3, ArticlePH.stock4, ArticlePH.stock5, ArticlePH.stock6, ArticlePH.stock7, ArticlePH.stock8, ArticlePH.stock9, ArticlePH.stock10
                FROM    ArticlePH LEFT OUTER JOIN UpdateStock ON ArticlePH.num = UpdateStock.num
                Where ArticlePH.num=" & ValInt(NumArt.Text)
        Conn(DataSRC, SSQL)
        If RD.Read Then
            TxtArt0.Text = RD.Item(1)
            TxtArt1.Text = RD.Item(2).ToString
            TxtArt2.Text = RD.Item(3)
            ' .ToString turns a null column into empty text, as with DiffQTE when no UpdateStock
            ' row exists.
            TxtArt3.Text = RD.Item(5).ToString
            TxtArt4.Text = RD.Item(6)
            TxtArt5.Text = RD.Item(4)
            TxtArt7.Text = RD.Item(7)
            TxtArt8.Text = RD.Item(10).ToString
            TxtArt9.Text = RD.Item(11).ToString
            TxtArt10.Text = RD.Item(8).ToString
            TxtArt11.Text = RD.Item(12).ToString
            TxtArt12.Text = RD.Item(13).ToString
        End If
        RD.Close()
        Call FlexArtsRef(NumArt.Text)
        ' The photo is looked up as .jpg, then .png, then .jpeg, and the first one found is shown.
        ' Images du partage lues par un flux : sous Mono, Image.FromFile ne lit pas un chemin \\Serveur\...
        If My.Computer.FileSystem.FileExists("\\" & ServerName & "\fennedex\Arts\" & NumArt.Text & ".jpg") Then
            PicArt.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes("\\" & ServerName & "\fennedex\Arts\" & NumArt.Text & ".jpg")))
            Exit Sub
        ElseIf My.Computer.FileSystem.FileExists("\\" & ServerName & "\fennedex\Arts\" & NumArt.Text & ".png") Then
            PicArt.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes("\\" & ServerName & "\fennedex\Arts\" & NumArt.Text & ".png")))
            Exit Sub
        ElseIf My.Computer.FileSystem.FileExists("\\" & ServerName & "\fennedex\Arts\" & NumArt.Text & ".jpeg") Then
            PicArt.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes("\\" & ServerName & "\fennedex\Arts\" & NumArt.Text & ".jpeg")))
        End If
    End Sub
    Private Sub FlexArt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FlexArt.Click
        ' Row 0 is the header, so only data rows load an article.
        If FlexArt.Row >= 1 Then
            NumArt.Text = FlexArt.TextMatrix(FlexArt.Row, 0)
            Call LoadArt()
            ArtCmdSave.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order: a non-blank expiry date must parse as a date, then the reference and
    ''' the name are required. A blank expiry date is accepted.
    ''' </summary>
    Private Sub ArtCmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ArtCmdSave.Click
        Dim TmpFamille As Object
        Dim TmpFourn As String = ""
        ' Famille and supplier are kept here so they can be put back after the reload calls at the
        ' end of the save.
        TmpFamille = TxtArt5.Text
        TmpFourn = TxtArt10.Text
        If Trim(TxtArt11.Text) <> "" Then
            If Not IsDate(TxtArt11.Text) Then
                MsgBox("Date de péremption non valide!")
                TxtArt11.Focus()
                Exit Sub
            End If
        End If
        If Trim(TxtArt0.Text) = "" Then
            MsgBox("Saisissez la réference de l'Article !")
            TxtArt0.Focus()
            Exit Sub
        ElseIf Trim(TxtArt2.Text) = "" Then
            MsgBox("Saisissez le nom de l'Article !")
            TxtArt2.Focus()
            Exit Sub
        End If

        Dim CArtN As String = Trim(TxtArt2.Text)
        ' The cost is read before the blank-to-"0" defaults below, so it is taken from the text
        ' exactly as typed.
        Dim TmpPU As Object = ValDec(TxtArt7.Text)

        ' Blank stock and cost boxes are filled with "0" on screen as well as in the values sent.
        If TxtArt3.Text = "" Then TxtArt3.Text = "0"
        If TxtArt4.Text = "" Then TxtArt4.Text = "0"
        If TxtArt7.Text = "" Then TxtArt7.Text = "0"
        Dim TmpNum As Integer = ValInt(NumArt.Text)
        Dim NewNum As Object = Nothing

        ' UPDLOCK with SERIALIZABLE on the existence check holds a range lock until commit, so two
        ' saves of the same number cannot both miss the row and insert twice. Only the insert
        ' branch ends with SELECT SCOPE_IDENTITY(), which is the value ExecuteScalar reads; num is
        ' left out of the INSERT column list because the database assigns it.
        SSQL = " begin tran " & _
            " If exists(select * from ArticlePH with (updlock, serializable) " & _
                       "where num='" & TmpNum & "') " & _
            " begin " & _
                " Update ArticlePH " & _
                "Set  ref = @ref, barcode=@barcode, art = @art , famille=@famille, stock=@stock, stocka=@stocka, pu=@pu, fourn=@fourn, autre =@autre" & _
                ", dper=@dper, nlot=@nlot " & _
                                           "where num= '" & TmpNum & "' " & _
            "End " & _
            "Else begin " & _
            "INSERT INTO ArticlePH ( ref, barcode, art, famille, stock, stocka, pu, fourn, autre,  dper, nlot) " & _
            " VALUES(@ref,@barcode,@art,@famille,@stock,@stocka,@puins,@fourn,@autre,@dper,@nlot)" & _
            " SELECT SCOPE_IDENTITY() " & _
            "End " & _
           " commit tran "

        Using cn As New SqlConnection(DataSRC)
            ' The connection was just created and is therefore closed, so Open always runs.
            If cn.State = ConnectionState.Closed Then cn.Open()
            Using CMD As New SqlCommand(SSQL, cn)
                CMD.Parameters.AddWithValue("@ref", TxtArt0.Text)
                CMD.Parameters.AddWithValue("@barcode", TxtArt1.Text)
                CMD.Parameters.AddWithValue("@art", TxtArt2.Text)
                CMD.Parameters.AddWithValue("@famille", TxtArt5.Text)
                CMD.Parameters.AddWithValue("@stock", ValInt(TxtArt3.Text))
                CMD.Parameters.AddWithValue("@stocka", ValInt(TxtArt4.Text))
                CMD.Parameters.AddWithValue("@pu", TmpPU)
                ' Both branches take the ValDec value read above.
                CMD.Parameters.AddWithValue("@puins", TmpPU)
                CMD.Parameters.AddWithValue("@fourn", TxtArt10.Text)
                CMD.Parameters.AddWithValue("@autre", TxtArt8.Text)
                CMD.Parameters.AddWithValue("@dper", TxtArt11.Text)
                CMD.Parameters.AddWithValue("@nlot", TxtArt12.Text)
                ' ExecuteScalar returns the first column of the first row, which is the new
                ' identity after an insert and Nothing after an update, since the update branch
                ' returns no rows.
                NewNum = CMD.ExecuteScalar()
            End Using
        End Using
        ' A new record's number, from its own insert, is read back so that NumArt holds it. The
        ' next save of this form then takes the update branch instead of inserting again.
        If TmpNum = 0 Then
            NumArt.Text = NewNum
        End If
        ' Save stays disabled until an article is loaded again or a new one is started.
        ArtCmdSave.Enabled = False
        Call LoadFamille()
        SearchArt()
        Call LoadLists()
        ' The supplier is restored only inside the famille test, so with famille "" and supplier
        ' "X" neither value is put back.
        If TmpFamille <> "" Then
            TxtArt5.Text = TmpFamille
            If Not TmpFourn = "" Then
                TxtArt10.Text = TmpFourn
            End If
        End If
    End Sub
    Private Sub NumArt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NumArt.Click
        Call LoadArt()
    End Sub
    ''' <summary>
    ''' The picture menu is usable only while an image is shown.
    ''' </summary>
    Private Sub PicArt_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PicArt.MouseDown
        If PicArt.Image Is Nothing Then
            MenuArtPic.Enabled = False
        Else
            MenuArtPic.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' A cancelled dialog leaves FileName as Nothing, which equals "" in Visual Basic, so the sub
    ''' exits. The chosen file is copied to the share under the article number with its own
    ''' extension, so choosing photo.png for article 42 gives 42.png.
    ''' </summary>
    Private Sub MenuArtMod_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim FileName As String
        Dim OpenFD As New OpenFileDialog
        With OpenFD
            .Title = "Ajouter une photo"
            .InitialDirectory = "C:\"
            .Filter = "Photos (*.*)|*.png; *.jpg; *.jpeg|All files (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
        End With
        If OpenFD.ShowDialog() = DialogResult.OK Then
            FileName = OpenFD.FileName()
        End If
        If FileName = "" Then Exit Sub
        PicArt.Image = Nothing
        Dim TPath As Object = Path.GetExtension(FileName)
        Dim T As Object = "\\" & ServerName & "\fennedex\Arts\" & NumArt.Text & TPath
        ' The article's previous photo is removed before the copy.
        On Error Resume Next
        ' The wildcard removes the article's photo under every extension. File.Copy without
        ' overwrite then finds no target in the way, and LoadArt's jpg, png, jpeg search cannot
        ' pick up an older file first. Having no file to delete raises an error, which is ignored
        ' here.
        Kill("\\" & ServerName & "\fennedex\Arts\" & NumArt.Text & ".*")
        ' Error trapping is switched back on so that a failed copy raises an error instead of
        ' passing silently.
        On Error GoTo 0
        File.Copy(FileName, T)
        ' If the copied file cannot be read as an image, the box stays empty.
        On Error Resume Next
        PicArt.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(T)))
    End Sub
    ''' <summary>
    ''' Same steps as MenuArtMod_Click, but only when no image is shown, so a double-click never
    ''' replaces an existing photo.
    ''' </summary>
    Private Sub PicArt_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles PicArt.DoubleClick
        If PicArt.Image Is Nothing Then
            Dim FileName As String
            Dim OpenFD As New OpenFileDialog
            With OpenFD
                .Title = "Ajouter une photo"
                .InitialDirectory = "C:\"
                .Filter = "Photos (*.*)|*.png; *.jpg; *.jpeg|All files (*.*)|*.*"
                .FilterIndex = 1
                .RestoreDirectory = True
            End With
            If OpenFD.ShowDialog() = DialogResult.OK Then FileName = OpenFD.FileName()
            If FileName = "" Then Exit Sub
            PicArt.Image = Nothing
            Dim TPath As Object = Path.GetExtension(FileName)
            Dim t As Object = "\\" & ServerName & "\fennedex\Arts\" & NumArt.Text & TPath
            On Error Resume Next
            Kill("\\" & ServerName & "\fennedex\Arts\" & NumArt.Text & ".*")
            On Error GoTo 0
            File.Copy(FileName, t)
            On Error Resume Next
            PicArt.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(t)))
        End If
    End Sub
    Private Sub MenuArtPicDel_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the displayed image is cleared; the file on the share stays, and LoadArt shows it
        ' again next time.
        PicArt.Image = Nothing
    End Sub
    Private Sub FlexArt_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles FlexArt.MouseDown
        MenuArt.Enabled = False
        ' Moving the selection to the row under the pointer makes the context menu act on that
        ' row; the header or empty space leaves the menu disabled.
        FlexArt.Row = FlexArt.MouseRow()
        If FlexArt.Row >= 1 Then
            If FlexArt.Row > 0 Then
                MenuArt.Enabled = True
            End If
        End If
    End Sub
    Private Sub MenuArtMod_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        ' Does the same as a grid click, on the row selected by FlexArt_MouseDown.
        NumArt.Text = FlexArt.TextMatrix(FlexArt.Row, 0)
        Call LoadArt()
        ArtCmdSave.Enabled = True
    End Sub
    Private Sub FournCmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FournCmdSave.Click
        If Trim(TxtFourn0.Text) = "" Then
            MsgBox("Saisissez le nom du fournisseur !")
            TxtFourn0.Focus()
            Exit Sub
        End If
        ' A zero number selects the insert branch of the transaction below, which uses the same
        ' locking pattern as the article save.
        Dim TmpNum As Integer = ValInt(NumFourn.Text)
        SSQL = " begin tran " & _
            " If exists(select * from Fournis with (updlock, serializable) " & _
                       "where num='" & TmpNum & "') " & _
            " begin " & _
                " Update Fournis " & _
                "Set  nom = @nom, cat=@cat, adr = @adr , tel=@tel, mail=@mail, rc=@rc, nis=@nis, nif=@nif, ai=@ai " & _
                                           "where num= '" & TmpNum & "' " & _
            "End " & _
            "Else begin " & _
            "INSERT INTO Fournis ( nom, cat, adr, tel, mail, rc, nis, nif, ai) " & _
            " VALUES(@nom,@cat,@adr,@tel,@mail,@rc,@nis,@nif,@ai)" & _
            "End " & _
           " commit tran "

        Using cn As New SqlConnection(DataSRC)
            If cn.State = ConnectionState.Closed Then cn.Open()
            Using CMD As New SqlCommand(SSQL, cn)
                CMD.Parameters.AddWithValue("@nom", TxtFourn0.Text)
                CMD.Parameters.AddWithValue("@cat", TxtFourn1.Text)
                CMD.Parameters.AddWithValue("@adr", TxtFourn2.Text)
                CMD.Parameters.AddWithValue("@tel", TxtFourn3.Text)
                CMD.Parameters.AddWithValue("@mail", TxtFourn4.Text)
                CMD.Parameters.AddWithValue("@rc", TxtFourn5.Text)
                CMD.Parameters.AddWithValue("@nis", TxtFourn6.Text)
                CMD.Parameters.AddWithValue("@nif", TxtFourn7.Text)
                CMD.Parameters.AddWithValue("@ai", TxtFourn8.Text)
                CMD.ExecuteNonQuery()
            End Using
        End Using
        ' The insert returns no identity, so a new supplier's number is read back as the highest
        ' num in Fournis.
        If TmpNum = 0 Then
            SSQL = "SELECT Max(num) FROM Fournis "
            ConnDT(DataSRC, SSQL)
            Dim DR As SqlDataReader = CMD.ExecuteReader()
            DR.Read()
            NumFourn.Text = DR.Item(0)
            DR.Close()
        End If
        ' Save stays disabled after a successful save, and the supplier list is searched again so
        ' it shows the change.
        FournCmdSave.Enabled = False
        SearchFourn()


    End Sub


End Class
