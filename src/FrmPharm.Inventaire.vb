' Manages article stock through several grids: it snapshots article stock into an inventory table,
' records counted quantities, and writes them back to the articles. It also deletes articles,
' shows each article's purchase and distribution history, shows purchase details in a popup, and
' loads distribution vouchers with their totals. Every action queries SQL Server directly, binds
' the result to a C1FlexGrid, and then sets headers and widths, so that setup has to run after
' each binding. Some paths share the form-level SSQL, RD and cmd through the Conn and ConnDT
' helpers, so each query text is set just before its helper runs.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports ClosedXML.Excel

Partial Public Class FrmPharm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' For each data row, looks up the article by the name in column 1. On a match it fills the
    ''' code, column 2 and the cost, then computes total = cost × delivered quantity (column 3); for
    ''' example, cost 12 and quantity 3 gives 36. With no match it clears code, name, cost and total
    ''' but leaves the quantity. Apostrophes are doubled so a name containing one stays a single SQL
    ''' literal.
    ''' </summary>
    Private Sub CorrectFlexDist()
        With Me.FlexDist
            For I As Int32 = 1 To .Rows - 1
                PublicVar.SSQL = "Select * from ArticlePH where  art='" + Replace(.TextMatrix(I, 1), "'", "''") + "'"
                Conn(PublicVar.DataSRC, PublicVar.SSQL)
                ' Only the first matching row is read; HasRows then says whether the lookup found
                ' anything.
                PublicVar.RD.Read()
                If PublicVar.RD.HasRows Then
                    .TextMatrix(I, 0) = PublicVar.RD(1) ' code
                    .TextMatrix(I, 2) = PublicVar.RD(5).ToString

                    .TextMatrix(I, 4) = PublicVar.RD(7).ToString

                    .TextMatrix(I, 5) = ValInt(.TextMatrix(I, 4)) * ValInt(.TextMatrix(I, 3))
                Else
                    .TextMatrix(I, 0) = "" ' code
                    .TextMatrix(I, 1) = ""
                    .TextMatrix(I, 4) = ""
                    .TextMatrix(I, 5) = ""

                End If
            Next I
        End With
    End Sub

#Region "Articles"
    ''' <summary>
    ''' Deletes the article whose ref is in column 1 of the selected FlexArt row, then blanks the
    ''' edit fields, resets NumArt to 0 and re-enables saving, leaving the form ready for a new
    ''' article before SearchArt refreshes the list.
    ''' </summary>
    Private Sub MenuArtDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuArtPicDel.Click
        If MsgBox("Etes-vous sûr de vouloir supprimer cet article ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        SSQL = "Delete from ArticlePH where ref=@ref"
        Using Conn = New SqlConnection(PublicVar.DataSRC)
            Conn.Open()
            Using SqlCmd = New SqlCommand(SSQL, Conn)
                SqlCmd.Parameters.AddWithValue("@ref", FlexArt.TextMatrix(FlexArt.Row, 1))
                SqlCmd.ExecuteNonQuery()
            End Using
        End Using
        con.Close()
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
        ArtCmdSave.Enabled = True
        TxtArt0.Enabled = True

        SearchArt()
    End Sub


#End Region
#Region "Inventaire"
    Private Sub CmdOpenInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOpenInv.Click
        ' Switches to the inventory tab before loading.
        Me.TabStock.SelectedIndex = 8
        LoadInv()
    End Sub
    ''' <summary>
    ''' ConnDT is called with the query before the adapter is built on the shared cmd, because the
    ''' adapter reads cmd as it stands at that point. FlexInvRef runs after binding because binding
    ''' replaces the header captions.
    ''' </summary>
    Private Sub LoadInv()
        SSQL = "Select * from inventairePH"
        ConnDT(DataSRC, SSQL)
        Dim dataAdapter As New SqlDataAdapter(cmd)
        Dim table As New DataTable()
        dataAdapter.Fill(table)
        FlexInv.DataSource = table
        FlexInvRef()
    End Sub
    Private Sub CmdInvN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdInvN.Click
        ' One batch empties the inventory and copies every article's name, family and current
        ' stock, so a new inventory always starts from the stock on hand. The trailing select is
        ' discarded by ExecuteNonQuery, which is why the grid is reloaded separately below.
        SSQL = "delete from inventairePH 
                insert into InventairePH(art ,famille, qte ) select Art,famille ,stock from ArticlePH 
                select * from inventairePH"
        Using Conn = New SqlConnection(PublicVar.DataSRC)
            Conn.Open()
            Using SqlCmd = New SqlCommand(SSQL, Conn)

                SqlCmd.ExecuteNonQuery()
            End Using
        End Using
        ConnDT(DataSRC, "Select * from inventairePH")
        Dim dataAdapter As New SqlDataAdapter(cmd)
        Dim table As New DataTable()
        dataAdapter.Fill(table)
        FlexInv.DataSource = table
        FlexInvRef()
    End Sub
    ''' <summary>
    ''' Relies on the inventory column order used elsewhere: num, art, famille, qte, inv, dif, obs.
    ''' Column 0 is hidden, but it still holds the key that AfterEdit updates by. The widths add up
    ''' to 0.98 of the grid.
    ''' </summary>
    Private Sub FlexInvRef()
        With Me.FlexInv
            .ColHidden(0) = True
            .TextMatrix(0, 1) = "Article"
            .TextMatrix(0, 2) = "Famille"
            .TextMatrix(0, 3) = "Stock"
            .TextMatrix(0, 4) = "Inventaire"
            .TextMatrix(0, 5) = "Ecart"
            .TextMatrix(0, 6) = "Observation"
            For I As Integer = 1 To .Cols - 1
                .FixedAlignment(I) = AlignmentSettings.flexAlignCenterCenter
            Next
            .ColWidth(1) = .Width * 0.3
            .ColWidth(2) = .Width * 0.1
            .ColWidth(3) = .Width * 0.1
            .ColWidth(4) = .Width * 0.1
            .ColWidth(5) = .Width * 0.1
            .ColWidth(6) = .Width * 0.28

        End With
    End Sub
    ''' <summary>
    ''' Blocks editing on the header row and on columns 0–3, so only the count, difference and
    ''' observation columns can be typed into.
    ''' </summary>
    Private Sub FlexInv_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FlexInv.KeyPress
        With Me.FlexInv
            If .Row < 1 Then .Editable = EditableSettings.flexEDNone : Exit Sub
            If .Col < 4 Then
                .Editable = EditableSettings.flexEDNone
            Else
                .Editable = EditableSettings.flexEDKbdMouse
            End If
        End With
    End Sub
    ''' <summary>
    ''' Recomputes difference = stock − count; for example, stock 10 and count 8 gives 2. It then
    ''' saves count, difference and observation for the row keyed by hidden column 0, so every edit
    ''' is one database round trip. The count is sent as typed, while the difference goes through
    ''' ValInt.
    ''' </summary>
    Private Sub FlexInv_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexInv.AfterEdit
        With Me.FlexInv
            If .Row < 0 Then Exit Sub
            Dim dif As Double
            dif = ValInt(.TextMatrix(.Row, 3)) - ValInt(.TextMatrix(.Row, 4))
            .TextMatrix(.Row, 5) = dif
            SSQL = "Update InventairePH Set inv=@inv, dif=@dif,obs=@obs  where num=@num"
            Using Conn = New SqlConnection(PublicVar.DataSRC)
                Conn.Open()
                Using SqlCmd = New SqlCommand(SSQL, Conn)
                    SqlCmd.Parameters.AddWithValue("@inv", .TextMatrix(.Row, 4))
                    SqlCmd.Parameters.AddWithValue("@dif", ValInt(.TextMatrix(.Row, 5)))
                    SqlCmd.Parameters.AddWithValue("@obs", .TextMatrix(.Row, 6))
                    SqlCmd.Parameters.AddWithValue("@num", .TextMatrix(.Row, 0))
                    SqlCmd.ExecuteNonQuery()
                End Using
            End Using
        End With
    End Sub
    ''' <summary>
    ''' Overwrites each article's Stock with its counted quantity and skips rows whose count is
    ''' empty, so those keep their stock. Rows are matched on the article name, so every article
    ''' sharing a name gets the same count. Each row is its own statement, so rows before a failing
    ''' one remain updated.
    ''' </summary>
    Private Sub CmdInvVal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdInvVal.Click
        With Me.FlexInv
            If .Rows < 1 Then Exit Sub
            If MsgBox("Voulez-vous valider cet inventaire et mettre à jour les quantitées ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Validation de l'inventaire") = MsgBoxResult.No Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            For I As Integer = 1 To .Rows - 1
                If .TextMatrix(I, 4) = "" Then Continue For
                SSQL = "Update ArticlePH Set Stock=@stock where ArticlePH.art=@art"
                Using Conn = New SqlConnection(PublicVar.DataSRC)
                    Conn.Open()
                    Using SqlCmd = New SqlCommand(SSQL, Conn)
                        SqlCmd.Parameters.AddWithValue("@stock", ValInt(.TextMatrix(I, 4)))
                        SqlCmd.Parameters.AddWithValue("@art", .TextMatrix(I, 1))
                        SqlCmd.ExecuteNonQuery()
                    End Using
                End Using
            Next I
            Me.Cursor = Cursors.Default
            MsgBox("Mise à jour du stock effectué.")
        End With


    End Sub
    Private Sub ListFamInv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFamInv.SelectedIndexChanged
        FiltreFam()
    End Sub
    ''' <summary>
    ''' Hides every row whose family differs from the selected text (exact string comparison) and
    ''' shows every matching row again, so picking a new family fully redraws the filter.
    ''' </summary>
    Private Sub FiltreFam()
        With Me.FlexInv
            For I As Integer = 1 To .Rows - 1
                If Not .TextMatrix(I, 2) = ListFamInv.Text Then
                    .RowHidden(I) = True
                Else
                    .RowHidden(I) = False
                End If
            Next
        End With
    End Sub

#End Region

#Region "ACHAT"

    ''' <summary>
    ''' Builds the popup text: the purchase date from column 1, then one line per purchased article
    ''' with its name, quantity and unit price, found by the purchase number in column 0. The
    ''' adapter opens and closes the connection itself during Fill, so there is no explicit Open.
    ''' </summary>
    Private Sub JrFlexAchat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JrFlexAchat.Click
        With Me.JrFlexAchat
            .Row = .MouseRow
            Dim Info As String
            Dim infoTab As DataTable
            If .MouseRow < 1 Then Exit Sub
            Info = Format((.TextMatrix(.MouseRow, 1)), "dd/mm/yyy")
            SSQL = "SELECT       concat ( ArticlePH.art, '   Qte : ' , AchatPH.qte ,'    P.U : ' , AchatPH.pu ) As Info
                    FROM            AchatPH INNER JOIN
                    ArticlePH ON AchatPH.numartph = ArticlePH.num where numachat=@numachat"
            infoTab = New DataTable
            Using Conn = New SqlConnection(PublicVar.DataSRC)
                Using SqlCmd = New SqlCommand(SSQL, Conn)
                    SqlCmd.Parameters.AddWithValue("@numachat", .TextMatrix(.MouseRow, 0))
                    Using dataAdapter As New SqlDataAdapter(SqlCmd)
                        dataAdapter.Fill(infoTab)
                    End Using
                End Using
            End Using
            For Each DR As DataRow In infoTab.Rows
                Info = Info + (vbCrLf & DR("info"))
            Next
            InfoList.Active = True
            InfoList.Show(Info, sender)
        End With

    End Sub
    ''' <summary>
    ''' Hides the purchase popup when the grid loses focus.
    ''' </summary>
    Private Sub JrFlexAchat_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JrFlexAchat.LostFocus
        InfoList.Hide(JrFlexAchat)
    End Sub
    ''' <summary>
    ''' A cancelled or empty input box returns an empty string and is ignored; otherwise ValInt
    ''' normalises the typed number before the purchase loads.
    ''' </summary>
    Private Sub AchatCmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AchatCmdOpen.Click
        Dim result As String
        result = InputBox("Numéro d'achat :", "Ouvrir achat")
        If Not (result = "") Then
            NumAchat.Text = ValInt(result)
            LoadAchat(1)
        End If

    End Sub
    ''' <summary>
    ''' Delete removes the current row by copying columns 0–2 of each following row up one place and
    ''' then dropping the last row. Columns after 2 are not shifted. For example, with a header and
    ''' 4 rows and row 2 selected, Lim is 3: row 2 takes row 3, row 3 takes row 4, and Rows becomes
    ''' 4.
    ''' </summary>
    Private Sub FlexAchat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlexAchat.KeyDown
        Dim I As Integer
        With Me.FlexAchat
            Dim Lim As Integer = .Rows - 2
            If .Row < 1 Then Exit Sub

            If e.KeyCode = Keys.Delete Then
                For I = .Row To Lim
                    For J As Integer = 0 To 2
                        .TextMatrix(I, J) = .TextMatrix(I + 1, J)
                    Next
                Next
                .Rows = .Rows - 1
            End If

        End With
    End Sub
    ''' <summary>
    ''' Same row removal as FlexAchat_KeyDown, applied to the distribution grid.
    ''' </summary>
    Private Sub FlexDist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim I As Integer
        With Me.FlexDist
            Dim Lim As Integer = .Rows - 2
            If .Row < 1 Then Exit Sub

            If e.KeyCode = Keys.Delete Then
                For I = .Row To Lim
                    For J As Integer = 0 To 2
                        .TextMatrix(I, J) = .TextMatrix(I + 1, J)
                    Next
                Next
                .Rows = .Rows - 1
            End If

        End With
    End Sub
#End Region


#Region "FicheArt"
    ''' <summary>
    ''' Only user type 1 may delete, and only when an article is loaded and its history grid shows
    ''' nothing beyond the header, so articles with purchases or distributions are kept.
    ''' </summary>
    Private Sub ArtCmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArtCmdDel.Click
        If UserType <> 1 Then Exit Sub
        If Val(NumArt.Text) = 0 Then Exit Sub
        If FlexArtS.Rows > 1 Then
            MsgBox("Impossible de supprimer cet article il existe dans Achat ou Distribution.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Voulez-vous supprimer cet article ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Supprission") = MsgBoxResult.No Then Exit Sub
        SSQL = "Delete from Articleph where num=@num"
        Using Conn = New SqlConnection(PublicVar.DataSRC)
            Conn.Open()
            Using SqlCmd = New SqlCommand(SSQL, Conn)
                SqlCmd.Parameters.AddWithValue("@num", NumArt.Text)
                SqlCmd.ExecuteNonQuery()
            End Using
        End Using

        VideChampArt()
        SearchArt()
        FlexArtsRef(NumArt.Text)
    End Sub
    ''' <summary>
    ''' Unions purchases and distributions of article n, each labelled by movement type. The union
    ''' takes the first select's column names, so ORDER BY datea sorts both kinds newest first. The
    ''' tab caption counts rows without the header; the widths add up to 0.98.
    ''' </summary>
    Private Sub FlexArtsRef(ByVal n)
        SSQL = "Select 'Achat' as Mouvement , datea , numachat,  fourni , qte , pu  from achatph where numartph =@n 
                Union
                select 'Distribution' as Mouvement , dated , bon,  benif , qte , pu  from distph where numartph =@n 
                order by datea desc "
        Dim table As New DataTable()
        Using Conn = New SqlConnection(PublicVar.DataSRC)
            Using SqlCmd = New SqlCommand(SSQL, Conn)
                SqlCmd.Parameters.AddWithValue("@n", n)
                Using dataAdapter As New SqlDataAdapter(SqlCmd)
                    dataAdapter.Fill(table)
                End Using
            End Using
        End Using
        FlexArtS.DataSource = table
        With Me.FlexArtS
            .ColWidth(0) = .Width * 0.1
            .TextMatrix(0, 1) = "Date"
            .ColWidth(1) = .Width * 0.1
            .TextMatrix(0, 2) = "N° d'achat"
            .ColWidth(2) = .Width * 0.1
            .TextMatrix(0, 3) = "Fournisseur"
            .ColWidth(3) = .Width * 0.3
            .TextMatrix(0, 4) = "Quantité"
            .ColWidth(4) = .Width * 0.2
            .ColAlignment(4) = AlignmentSettings.flexAlignCenterCenter
            .TextMatrix(0, 5) = "Prix unitaire"
            .ColWidth(5) = .Width * 0.18
            .ColAlignment(5) = AlignmentSettings.flexAlignRightCenter

            For i As Integer = 0 To .Cols - 1
                .FixedAlignment(i) = AlignmentSettings.flexAlignCenterCenter
            Next
            ' Setting Row to 0 moves the selection to the header row.
            .Row = 0
            TabArt.TabPages(1).Text = "Histroqieu (" & (.Rows - 1) & ")"

        End With

    End Sub
    ''' <summary>
    ''' Reads key (column 0), lot (column 2), date (column 3), quantity (column 4) and observation
    ''' (column 5). An empty key inserts a new ArticlePHS row for the loaded article; otherwise the
    ''' row with that key is updated. All six parameters are added for either statement.
    ''' </summary>
    Private Sub FlexArtS_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexArtS.AfterEdit
        Dim NumLigne As String
        Dim dtAchat As Date
        Dim DateF = Now()
        Dim NLot As String
        Dim Qte As Int32
        Dim Obs As String
        With Me.FlexArtS
            Dim StringDate As String = .TextMatrix(.Row, 3)
            ' If the cell does not parse as a date, DateF keeps the current time. Otherwise the
            ' day, month and year are rebuilt into a string that CDate parses with the current
            ' culture.
            If Date.TryParse(StringDate, dtAchat) Then
                Dim jour As Integer = dtAchat.Day
                Dim mois As Integer = dtAchat.Month
                Dim annee As Integer = dtAchat.Year
                DateF = CDate(jour & "/" & mois & "/" & annee)
            End If
            NLot = .TextMatrix(.Row, 2)
            Qte = ValInt(.TextMatrix(.Row, 4))
            Obs = Trim(.TextMatrix(.Row, 5))
            NumLigne = .TextMatrix(.Row, 0)
            If NumLigne = "" Then
                SSQL = "Insert into ArticlePHS  (numartph,nlot,datep,qte,obs) VALUES (@numartph,@nlot,@datep,@qte,@obs)"
            Else
                SSQL = "Update ArticlePHS Set nlot=@nlot, datep=@datep,qte=@qte, obs=@obs where num=@num"
            End If
        End With
        Using Conn = New SqlConnection(PublicVar.DataSRC)
            Conn.Open()
            Using SqlCmd = New SqlCommand(SSQL, Conn)
                SqlCmd.Parameters.AddWithValue("@numartph", NumArt.Text)
                SqlCmd.Parameters.AddWithValue("@nlot", NLot)
                SqlCmd.Parameters.AddWithValue("@datep", DateF)
                SqlCmd.Parameters.AddWithValue("@qte", Qte)
                SqlCmd.Parameters.AddWithValue("@obs", Obs)
                SqlCmd.Parameters.AddWithValue("@num", NumLigne)
                SqlCmd.ExecuteNonQuery()
            End Using
        End Using
        ' Reloads history and the article list so the grids reflect the saved row.
        FlexArtsRef(NumArt.Text)
        SearchArt()
    End Sub
#End Region

#Region "Distribution"
    Private Sub TxtDist1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDist1.TextChanged
        ' Reloads the voucher on every change of the voucher number text.
        LoadDist(TxtDist1.Text)
    End Sub
    ''' <summary>
    ''' Defaults the date to now and clears the beneficiary, then fills both from the first
    ''' distribution line of voucher N, if there is one.
    ''' </summary>
    Private Sub LoadDistInfo(ByVal N)
        TxtDist0.Text = Now
        TxtDist2.Text = ""
        SSQL = "Select  dated , benif  from distph where bon='" & Replace(CStr(N), "'", "''") & "'"
        Conn(DataSRC, SSQL)
        RD.Read()
        If RD.HasRows Then
            TxtDist0.Value = RD(0)
            TxtDist2.Text = RD(1)
        End If
    End Sub
    ''' <summary>
    ''' Loads the voucher's lines. The outer join keeps lines whose article no longer exists, with
    ''' empty article fields. Column 4 shows the article's current price, while Total uses the price
    ''' stored on the distribution line. The voucher number goes through ValInt before being placed
    ''' in the SQL text.
    ''' </summary>
    Private Sub LoadDist(ByVal N)
        Dim tt As Int32 = 0
        LoadDistInfo(TxtDist1.Text)
        SSQL = "SELECT ArticlePH.ref,
                ArticlePH.art,
                ArticlePH.Stock as  QteStock, 
                DistPH.qte AS QteLiv, 
                ArticlePH.pu,
                DistPH.qte * distph.pu AS Total, 
                DistPH.num,
                ArticlePH.num
                FROM DistPH LEFT OUTER JOIN ArticlePH ON DistPH.numartph = ArticlePH.num
                Where DistPH.bon ='" & ValInt(N) & "' Order by DistPH.num"

        ConnDT(PublicVar.DataSRC, SSQL)
        Dim dataAdapter As New SqlDataAdapter(cmd)
        Dim table As New DataTable()
        dataAdapter.Fill(table)

        FlexDist.DataSource = table
        With Me.FlexDist
            .TextMatrix(0, 0) = "Code article"
            .ColWidth(0) = .Width * 0.1
            .TextMatrix(0, 1) = "Article"
            .ColWidth(1) = .Width * 0.4
            .TextMatrix(0, 2) = "Quantité en stock"
            .ColWidth(2) = .Width * 0.1
            .ColAlignment(2) = AlignmentSettings.flexAlignCenterCenter
            .TextMatrix(0, 3) = "Quantité livrée"
            .ColWidth(3) = .Width * 0.1

            .ColAlignment(3) = AlignmentSettings.flexAlignCenterCenter
            .TextMatrix(0, 4) = "Coût"
            .ColWidth(4) = .Width * 0.14

            .ColAlignment(4) = AlignmentSettings.flexAlignRightCenter
            .TextMatrix(0, 5) = "Total"
            .ColWidth(5) = .Width * 0.14

            .ColAlignment(5) = AlignmentSettings.flexAlignRightCenter
            .ColHidden(6) = True
            .ColHidden(7) = True
            For i As Integer = 0 To .Cols - 1
                .FixedAlignment(i) = AlignmentSettings.flexAlignCenterCenter

            Next
            ' Appends a blank row after the bound rows for entering a new line.
            .AddItem("")
            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            .Row = 0


            ' Sums column 5 over every row; the blank row adds 0. The running total is an Int32,
            ' so each partial sum is rounded to a whole number, and the "#,##" format shows a zero
            ' total as empty text.
            For i As Integer = 1 To .Rows - 1
                tt = (tt + Val(.TextMatrix(i, 5)))
            Next
            TxtDist4.Text = Format(tt, "#,##")


        End With
    End Sub


#End Region
End Class
