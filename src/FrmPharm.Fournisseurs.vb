' Manages a pharmacy form's supplier list, purchases, distribution vouchers and date-range
' journals. Supplier search binds FlexFourn, and a grid click or mouse-down copies the hidden key
' in column 0 into NumFourn, which LoadFourn reads back into the nine TxtFourn boxes. NumAchat
' holds the current purchase number: LoadAchat loads its header through LoadAchatInfos and its
' lines into FlexAchat, and CalcAchat totals those lines. Several methods share the SSQL string
' and the RD reader filled by Conn, so each reader is closed before the next query reuses it.
Imports System.IO


Partial Public Class FrmPharm
    Inherits System.Windows.Forms.Form


    Private Sub SearchFourn()

        Dim TXTSearch As String = TxtSearchFourn.Text

        ' The name matches by prefix, while category and phone must match exactly; an empty box
        ' gives LIKE '%', which lists every supplier with a non-null name. SSQL is a local here,
        ' so the shared SSQL string is left alone.
        Dim SSQL As Object = "Select * from Fournis where nom LIKE @search + '%' OR cat=@search OR tel=@search"
        Using con As New SqlClient.SqlConnection(DataSRC)
            Using SqlCmd As New SqlClient.SqlCommand(SSQL, con)
                SqlCmd.Parameters.AddWithValue("@search", TXTSearch)
                ' SqlDataAdapter.Fill opens and closes the connection itself, which is why there
                ' is no con.Open in this method.
                Dim adp As New SqlClient.SqlDataAdapter(SqlCmd)
                Dim dt As New DataTable
                adp.Fill(dt)
                FlexFourn.DataSource = dt
            End Using
        End Using
        ' Runs after every rebinding, so each new result table gets the captions and widths.
        FlexFournRef()

    End Sub
    Private Sub FlexFournRef()
        ' Captions expect columns 1 to 5 to be name, category, address, phone and mail. Column 0
        ' holds the key that the click handlers read, so it is hidden. The widths add up to the
        ' whole grid: at width 1000 they are 400, 300, 100, 100 and 100.
        With FlexFourn
            .TextMatrix(0, 1) = "Nom"
            .TextMatrix(0, 2) = "Catégorie"
            .TextMatrix(0, 3) = "Adresse"
            .TextMatrix(0, 4) = "Tél"
            .TextMatrix(0, 5) = "Mail"
            For R = 0 To .Cols - 1
                .FixedAlignment(R) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            Next
            .ColHidden(0) = True
            .ColWidth(1) = .Width * 0.4
            .ColWidth(2) = .Width * 0.3
            .ColWidth(3) = .Width * 0.1
            .ColWidth(4) = .Width * 0.1
            .ColWidth(5) = .Width * 0.1
            .Refresh()
            ' Leaving the header row selected makes the Row > 0 checks in the click handlers fail
            ' until a data row is picked.
            .Row = 0
        End With
    End Sub

    Private Sub TxtSearchFourn_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchFourn.TextChanged
        SearchFourn()
    End Sub

    Private Sub FournCMDNew_Click(sender As Object, e As EventArgs) Handles FournCmdNew.Click
        ' "0" marks an unsaved supplier, and LoadFourn skips loading for that value, so the
        ' cleared boxes stay empty.
        NumFourn.Text = "0"
        TxtFourn0.Text = ""
        TxtFourn1.Text = ""
        TxtFourn2.Text = ""
        TxtFourn3.Text = ""
        TxtFourn4.Text = ""
        TxtFourn5.Text = ""
        TxtFourn6.Text = ""
        TxtFourn7.Text = ""
        TxtFourn8.Text = ""
        FournCmdSave.Enabled = True
    End Sub

    Private Sub NumFourn_Click(sender As Object, e As EventArgs) Handles NumFourn.Click
        LoadFourn()
    End Sub

    Private Sub LoadFourn()

        If (NumFourn.Text) <> "0" Then
            TxtFourn0.Text = ""
            TxtFourn1.Text = ""
            TxtFourn2.Text = ""
            TxtFourn3.Text = ""
            TxtFourn4.Text = ""
            TxtFourn5.Text = ""
            TxtFourn6.Text = ""
            TxtFourn7.Text = ""
            TxtFourn8.Text = ""

            ' Fields map by position: reader columns 1 to 9 go to TxtFourn0 to TxtFourn8, and
            ' column 0, the key, is skipped.
            SSQL = "Select * from Fournis where num=" & ValInt(NumFourn.Text)
            Conn(DataSRC, SSQL)
            RD.Read()

            TxtFourn0.Text = RD(1)
            TxtFourn1.Text = RD(2).ToString
            TxtFourn2.Text = RD(3)
            TxtFourn3.Text = RD(4)
            TxtFourn4.Text = RD(5)
            TxtFourn5.Text = RD(6)
            TxtFourn6.Text = RD(7)
            TxtFourn7.Text = RD(8)
            TxtFourn8.Text = RD(9)

            RD.Close()

        End If
    End Sub

    ''' <summary>
    ''' A plain click only selects a supplier and locks saving; editing needs the context menu's
    ''' modify action.
    ''' </summary>
    Private Sub FlexFourn_Click(sender As Object, e As EventArgs) Handles FlexFourn.Click
        With FlexFourn
            If .Row > 0 Then NumFourn.Text = .TextMatrix(.Row, 0)
        End With

        FournCmdSave.Enabled = False
    End Sub

    ''' <summary>
    ''' The menu stays disabled when the press lands on the header or outside the rows, because the
    ''' method returns before re-enabling it.
    ''' </summary>
    Private Sub FlexFourn_MouseDown(sender As Object, e As MouseEventArgs) Handles FlexFourn.MouseDown
        With FlexFourn
            MenuFourn.Enabled = False

            .Row = .MouseRow
            If .Row < 1 Then Return
            NumFourn.Text = .TextMatrix(.Row, 0)
            LoadFourn()

            If .Row > 0 Then MenuFourn.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Unlike a plain click, this reloads the record and also enables saving.
    ''' </summary>
    Private Sub MenuFournMod_Click(sender As Object, e As EventArgs)
        NumFourn.Text = FlexFourn.TextMatrix(FlexFourn.Row, 0)
        LoadFourn()
        FournCmdSave.Enabled = True
    End Sub

    Private Sub AchatCMDNew_Click(sender As Object, e As EventArgs) Handles AchatCmdNew.Click
        ' NewAchatNum runs before LoadAchat, which reads NumAchat.Text. The date is set last
        ' because LoadAchatInfos overwrites TxtAchat0.
        NewAchatNum()
        pic0.Image = ImgList.Images(0)
        pic1.Image = ImgList.Images(0)
        pic2.Image = ImgList.Images(0)
        LoadAchat(1)
        TxtAchat0.Value = Now()
    End Sub
    Private Sub FlexAchat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles FlexAchat.KeyPress
        ' Only digits, control keys such as Backspace, and the minus sign get through, so a
        ' decimal point cannot be typed.
        If Not Char.IsDigit(e.KeyChar) AndAlso
            Not Char.IsControl(e.KeyChar) AndAlso e.KeyChar <> "-"c Then
            e.Handled = True
        End If
    End Sub


    Private Sub CalcAchat()

        NBAchat.Text = "0"
        NBttlAchat.Text = 0
        NBttlAchat.ForeColor = Color.Black
        Dim Tot As Double
        With FlexAchat
            ' Column 8 is the Total (qte*pu) column of LoadAchat's query. Row 0 is the header.
            For i = 1 To .Rows - 1
                Tot += ValInt(.TextMatrix(i, 8))
            Next
            ' Subtracts the header and the blank entry row that LoadAchat appends: a header, 3
            ' lines and a blank row give 5 rows, so 3.
            NBAchat.Text = .Rows - 2
            ' "#,##" prints 12500 as "12,500" with the culture's separator and prints a total of 0
            ' as an empty string.
            NBttlAchat.Text = Format((Tot), "#,##")
        End With
    End Sub

    Private Sub CmdOpenGlobal_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub CmdOpenGlobal_MouseLeave(sender As Object, e As EventArgs)

    End Sub

    Private Sub CmdOpenArt_MouseHover(sender As Object, e As EventArgs) Handles CmdOpenArt.MouseHover

    End Sub

    Private Sub CmdOpenArt_MouseLeave(sender As Object, e As EventArgs) Handles CmdOpenArt.MouseLeave

    End Sub

    ''' <summary>
    ''' Closing or leaving this form brings the main form back to the front.
    ''' </summary>
    Private Sub FrmPharm_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        FrmMain.Show()
        FrmMain.Focus()
    End Sub

    Private Sub AchatCmdSave_Click(sender As Object, e As EventArgs) Handles AchatCmdSave.Click
        ' Nothing is written when ExistAchat returns False. AchatPH holds one row per purchase
        ' line, so this update rewrites the header fields on every line that carries this purchase
        ' number.
        If ExistAchat(NumAchat.Text) = True Then
            Dim MDate As Date = CDate(TxtAchat0.Text)
            SSQL = "Update AchatPH set datea=@datea, fourni=@fourni,bc=@bc,bl=@bl,fact=@fact
            WHERE achatph.numachat=@numachat"
            Using con As New SqlClient.SqlConnection(DataSRC)
                con.Open()
                Using SqlCmd As New SqlClient.SqlCommand(SSQL, con)
                    ' The date goes to SQL as a string formatted with FDT, the same format the
                    ' journal queries use.
                    SqlCmd.Parameters.AddWithValue("@datea", MDate.ToString(FDT))
                    SqlCmd.Parameters.AddWithValue("@fourni", TxtAchat1.Text)
                    SqlCmd.Parameters.AddWithValue("@bc", TxtAchat2.Text)
                    SqlCmd.Parameters.AddWithValue("@bl", TxtAchat3.Text)
                    SqlCmd.Parameters.AddWithValue("@fact", TxtAchat4.Text)
                    SqlCmd.Parameters.AddWithValue("@numachat", NumAchat.Text)
                    SqlCmd.ExecuteNonQuery()
                End Using
            End Using
        End If
    End Sub
    Private Sub DistCMDNew_Click(sender As Object, e As EventArgs) Handles DistCmdNew.Click
        NewbonAchat()
        LoadDist(0)
    End Sub

    Private Sub NewbonAchat()

        TxtDist1.Text = "0"
        TxtDist4.Text = 0

        ' Max(bon)+1 is NULL while DistPH is empty, so numbering starts at "1"; if the highest
        ' voucher is 41, the next is 42.
        SSQL = "Select Max(bon)+1 from DistPH"
        Conn(DataSRC, SSQL)
        RD.Read()
        If IsDBNull(RD(0)) Then
            TxtDist1.Text = "1"
        Else
            TxtDist1.Text = RD(0)
        End If
        RD.Close()
    End Sub

    Private Sub TxtArt0_TextChanged(sender As Object, e As EventArgs) Handles TxtArt0.TextChanged

    End Sub

    Private Sub FrmPharm_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        FrmMain.Show()
        FrmMain.Focus()
    End Sub

    Private Sub LoadDocsAchat()
        ' Each of the three slots has its own PDF on the server share, named after the purchase
        ' number and the slot. Image 1 marks a slot that has a file, and image 0 is the default
        ' that other methods set.
        If File.Exists("\\" & ServerName & "\fennedex\stock\docs\" & NumAchat.Text & "-" & "pic0.pdf") Then
            pic0.Image = ImgList.Images(1)
        End If
        If File.Exists("\\" & ServerName & "\fennedex\stock\docs\" & NumAchat.Text & "-" & "pic1.pdf") Then
            pic1.Image = ImgList.Images(1)
        End If
        If File.Exists("\\" & ServerName & "\fennedex\stock\docs\" & NumAchat.Text & "-" & "pic2.pdf") Then
            pic2.Image = ImgList.Images(1)
        End If
    End Sub

    Private Sub pic2_DoubleClick(sender As Object, e As EventArgs) Handles pic2.DoubleClick
        ' With Option Strict off, the text is compared as a number, so purchase "0" counts as not
        ' saved yet.
        If NumAchat.Text = 0 Then
            MsgBox("Enregistrer d'abord l'achat.")
            Exit Sub
        End If
        Dim OFD As New OpenFileDialog
        Dim FN = "\\" & ServerName & "\fennedex\stock\docs\" & NumAchat.Text & "-" & "pic2.pdf"

        ' An existing document is opened; otherwise the chosen PDF is copied under the slot's
        ' name, and the icons are refreshed to show it.
        If File.Exists(FN) Then
            OuvrirDocument(FN)
        Else
            OFD.Filter = "Fichier PDF (*.pdf)|*.pdf"
            OFD.RestoreDirectory = True

            If OFD.ShowDialog = DialogResult.OK Then
                File.Copy(OFD.FileName, FN)
            End If
            LoadDocsAchat()
        End If
    End Sub

    Private Sub JrCmdFind_Click(sender As Object, e As EventArgs) Handles JrlCmdFind.Click
        ' Both journals use the same TxtJrl0 to TxtJrl1 date range.
        LoadJrA()
        LoadJrD()
    End Sub

    Private Sub LoadJrA()

        Dim TD1 As Date = TxtJrl0.Value
        Dim TD2 As Date = TxtJrl1.Value

        ' Grouping by the header columns turns the purchase lines into one row per purchase, with
        ' total = SUM(qte*pu). The HAVING clause keeps purchases whose date falls in the range,
        ' both ends included.
        SSQL = "Select numachat, datea ,fourni,  SUM(qte*pu) as total , bc , bl , fact from AchatPH " &
        " group by numachat , datea,fourni, bc , bl , fact  Having datea>='" & TD1.ToString(FDT) & " 'And datea<='" & TD2.ToString(FDT) & "'
            order by datea "
        ConnDT(DataSRC, SSQL)
        ' The adapter is built on the shared CMD that ConnDT has just prepared, so the order of
        ' these two calls matters.
        Dim adp As New SqlClient.SqlDataAdapter(CMD)
        Dim dt As New DataTable
        adp.Fill(dt)
        With JrFlexAchat
            .DataSource = dt
            .TextMatrix(0, 0) = "N° Achat"
            .ColWidth(0) = .Width * 0.08
            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            .TextMatrix(0, 1) = "Date"
            .ColWidth(1) = .Width * 0.12
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            .TextMatrix(0, 2) = "Fournisseur"
            .ColWidth(2) = .Width * 0.3
            .TextMatrix(0, 3) = "Total"
            .ColWidth(3) = .Width * 0.2
            .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightTop
            .TextMatrix(0, 4) = "BC"
            .ColWidth(4) = .Width * 0.1
            .TextMatrix(0, 5) = "BL"
            .ColWidth(5) = .Width * 0.1
            .TextMatrix(0, 6) = "N° Facture"
            .ColWidth(6) = .Width * 0.1

            For i = 0 To .Cols - 1
                .FixedAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            Next
            ' "#,##" shows totals with thousands separators, and setting Row to -1 leaves no row
            ' selected after loading.
            .ColFormat(3) = "#,##"
            .RowHeight(0) = 40
            .Row = -1
        End With

    End Sub
    Private Sub LoadJrD()
        Dim TD1 As Date = TxtJrl0.Value
        Dim TD2 As Date = TxtJrl1.Value

        ' Gives the same per-document view for distributions: one row per voucher, date and
        ' beneficiary, with the summed value of its lines.
        SSQL = " Select Distph.bon , Distph.dated  ,  benif , sum(distph.qte * Distph.pu ) As glb from  DistPH " &
                " Group by bon , dated, benif  Having dated>='" & TD1.ToString(FDT) & " 'And dated<='" & TD2.ToString(FDT) & "'
               order by Distph.dated"


        ConnDT(DataSRC, SSQL)
        Dim adp As New SqlClient.SqlDataAdapter(CMD)
        Dim dt As New DataTable
        adp.Fill(dt)
        With JrFlexDist
            .DataSource = dt
            .TextMatrix(0, 0) = "N° Bon"
            .ColWidth(0) = .Width * 0.1
            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            .TextMatrix(0, 1) = "Date "
            .ColWidth(1) = .Width * 0.15
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            .TextMatrix(0, 2) = "Bénéficiaire"
            .ColWidth(2) = .Width * 0.45
            .TextMatrix(0, 3) = "Total"
            .ColWidth(3) = .Width * 0.25
            .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightTop

            For i = 0 To .Cols - 1
                .FixedAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            Next
            .ColFormat(3) = "#,##"
            .RowHeight(0) = 40
            .Row = -1
        End With

    End Sub

    Private Sub JrFlexAchat_DoubleClick(sender As Object, e As EventArgs) Handles JrFlexAchat.DoubleClick
        With JrFlexAchat
            .Row = .MouseRow
            ' Double-clicks on the header or below the last row are ignored. Otherwise the
            ' purchase opens on tab index 3, with its icons reset and the grid layout applied.
            If .Row < 1 Then Return
            NumAchat.Text = .TextMatrix(.Row, 0)
            TabStock.SelectedIndex = 3
            LoadAchat(1)

        End With
    End Sub
    ''' <summary>
    ''' The boxes are cleared first, so an unknown number leaves them blank with the current date.
    ''' The first reader row is enough because every line of a purchase repeats the same header.
    ''' TxtAchat5 and TxtAchat6 are cleared but never filled here.
    ''' </summary>
    Private Sub LoadAchatInfos(N)

        TxtAchat0.Text = Now()
        TxtAchat1.Text = ""
        TxtAchat2.Text = ""
        TxtAchat3.Text = ""
        TxtAchat4.Text = ""
        TxtAchat5.Text = ""
        TxtAchat6.Text = ""
        SSQL = "Select  datea , fourni, bc , bl , fact  from AchatPH where numachat=@numachat"
        Using con As New SqlClient.SqlConnection(DataSRC)
            con.Open()
            Using SqlCmd As New SqlClient.SqlCommand(SSQL, con)
                SqlCmd.Parameters.AddWithValue("@numachat", N)
                Using reader As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
                    If reader.Read() Then

                        TxtAchat0.Text = reader(0)
                        TxtAchat1.Text = reader(1).ToString
                        TxtAchat2.Text = reader(2).ToString
                        TxtAchat3.Text = reader(3).ToString
                        TxtAchat4.Text = reader(4).ToString

                    End If
                End Using
            End Using
        End Using

    End Sub
    Private Sub LoadAchat(U As Integer)
        LoadAchatInfos(NumAchat.Text)
        Dim NAchat As String = NumAchat.Text

        ' U = 1 resets the document icons and applies FlexAchatRef at the end. Any other value
        ' keeps the icons and the grid's current layout.
        If U = 1 Then
            pic0.Image = ImgList.Images(0)
            pic1.Image = ImgList.Images(0)
            pic2.Image = ImgList.Images(0)
        End If
        ' The LEFT JOIN keeps purchase lines whose article is missing. Column order matters
        ' elsewhere: Total is index 8, which CalcAchat sums.
        PublicVar.SSQL = "SELECT Articleph.ref,
                Articleph.art ,
                articleph.stock ,
                Achatph.qte as QteAchat ,
               ( articleph.stock + Achatph.qte ) As NewQte , 
                ArticlePH.pu ,
                achatph.pu ,
                articleph.pu as PrixM ,
                (achatph.qte*achatph.pu) As Total , 
                AchatPH.num,
                AchatPH.numachat,
                AchatPH.datea,
                AchatPH.fourni,
                AchatPH.bc,
                AchatPH.bl,
                AchatPH.fact
                FROM AchatPH LEFT OUTER JOIN ArticlePH ON AchatPH.numartph = ArticlePH.num  where AchatPH.numachat=@numachat order by achatph.num"
        Using con As New SqlClient.SqlConnection(DataSRC)
            Using SqlCmd As New SqlClient.SqlCommand(SSQL, con)
                SqlCmd.Parameters.AddWithValue("@numachat", NAchat)
                Dim adp As New SqlClient.SqlDataAdapter(SqlCmd)
                Dim dt As New DataTable
                adp.Fill(dt)
                FlexAchat.DataSource = dt
            End Using
        End Using
        With FlexAchat
            ' The blank row appended after the loaded lines is where a new line is typed, which is
            ' why CalcAchat counts Rows - 2.
            .AddItem("")
            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            .Row = 0
        End With
        If U = 1 Then FlexAchatRef()

    End Sub


End Class
