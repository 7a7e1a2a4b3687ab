' Runs the pharmacy stock form's global view: on load it rounds the buttons, sets default dates,
' checks stock alerts and fills the lookup combo boxes. Each query goes through Conn or ConnDT
' with DataSRC, and its results are read from the shared RD reader or CMD command, which every
' query reassigns. Alert refreshes the total stock value and the StockA and StockR lists, and the
' load event shows them in a message box when either list is not empty. The navigation buttons
' switch the TabStock page and pass the same index to SetCmd, which bolds the matching button. The
' search box reruns SearchArt on every change and rebinds FlexArt.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports ClosedXML.Excel
Imports System.Text.RegularExpressions

Partial Public Class FrmPharm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clips the combo box to a rounded outline by setting its Region, so drawing and mouse hits
    ''' outside the path are dropped. The top corners use 20-pixel arc boxes and the bottom-right
    ''' one uses a 25-pixel box.
    ''' </summary>
    Private Sub RoundCombo(cbx As ComboBox)

        With cbx
            .FlatStyle = FlatStyle.Flat
            .FlatStyle = FlatStyle.Flat
            .ForeColor = Color.White
            .Cursor = Cursors.Hand
            ' Each AddArc or AddLine is joined to the end of the previous segment by a straight
            ' line, so the pieces run clockwise from the top-left corner to form one closed
            ' outline.
            Dim G As New Drawing2D.GraphicsPath
            G.StartFigure()
            G.AddArc(New Rectangle(0, 0, 20, 20), 180, 90)
            G.AddLine(10, 0, .Width - 20, 0)
            G.AddArc(New Rectangle(.Width - 20, 0, 20, 20), -90, 90)
            G.AddLine(.Width, 20, .Width, .Height - 10)
            G.AddArc(New Rectangle(.Width - 25, .Height - 25, 25, 25), 0, 90)
            G.AddLine(.Width - 10, .Height, 20, .Height)
            G.AddArc(New Rectangle(0, .Height - 20, 20, 20), 90, 90)
            G.CloseFigure()
            .Region = New Region(G)
        End With
    End Sub
    Private Sub LoadFamille()
        Dim dt As New DataTable()
        Dim SQL = "Select Distinct famille from ArticlePH Order by famille"
        ' Conn leaves the query's rows in RD, and dt.Load reads them all into the table.
        Conn(DataSRC, SQL)
        dt.Load(RD)

        With TxtArt5
            .ValueMember = "famille"
            .DisplayMember = "famille"
            .DataSource = dt
            ' SelectedIndex -1 leaves the box empty after binding instead of showing the first
            ' family.
            .SelectedIndex = -1
        End With
        ' ListFamInv gets its own copy, so a choice in one box does not move the other.
        With ListFamInv
            .ValueMember = "famille"
            .DisplayMember = "famille"
            .DataSource = dt.Copy()
            .SelectedIndex = -1
        End With
    End Sub
    Private Sub FrmPharm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        RoundButton(ArtCmdNew)
        RoundButton(ArtCmdDel)
        RoundButton(ArtCmdSave)

        RoundButton(AchatCmdNew)
        RoundButton(AchatCmdSave)
        RoundButton(AchatCmdOpen)
        RoundButton(AchatCmdDel)

        RoundButton(DistCmdNew)
        RoundButton(DistCmdPrint)
        RoundButton(DistCmdOpen)
        RoundButton(DistCmdDel)

        RoundButton(FournCmdDel)
        RoundButton(FournCmdNew)
        RoundButton(FournCmdSave)
        RoundButton(HistoCmdExport)
        RoundButton(HistoCmdPrint)
        RoundButton(HistoCmdSearch)

        RoundButton(JrlCmdExport)
        RoundButton(JrlCmdPrint)
        RoundButton(JrlCmdFind)

        ' The purchase and distribution dates start at today's date.
        TxtAchat0.Value = Now
        TxtDist0.Value = Now

        TxtDist2.Text = ""  'benif
        ' The journal range runs from 1 January of the current year up to now; day and month are
        ' both 01, so the string parses the same under either date order.
        TxtJrl0.Value = CDate("01/01/" & Year(Now))
        TxtJrl1.Value = Now

        HistoDt1.Value = Now
        HistoDt2.Value = Now

        ' Alert must run before the test below, because it empties and refills StockA and StockR.
        Alert()
        ' The message box appears only when at least one article is at or under its limit, or at
        ' zero.
        If StockA <> "" Or StockR <> "" Then
            MsgBox("Alerte stock limite ou repture ." & vbCrLf & StockA & vbCrLf & StockR, vbCritical, "Alerte du stock")
        End If

        LoadLists()

        FlexDist.Clear()
        ' Making the label a child of the search box draws it on top of the box, with its Location
        ' now relative to the box.
        LblNArt.Parent = TxtSearchArt
    End Sub
    ''' <summary>
    ''' Any exception is swallowed, so a failed query leaves the labels after it as they were.
    ''' </summary>
    Private Sub Alert()
        'Pharmacie Total and Stock
        Try

            ' Faire usage de jointure pour calculer le total directement dans SQL
            SSQL = "SELECT SUM(ISNULL(UpdateStock.DiffQTE,0) * ISNULL(ArticlePH.pu,0)) AS TotalGeneral FROM ArticlePH
                LEFT JOIN UpdateStock   ON ArticlePH.num = UpdateStock.num;"

            ' Each article's value is DiffQTE times pu, with ISNULL turning an article with no
            ' UpdateStock row into 0. For example, 5 × 200 plus an unmatched article gives 1000,
            ' shown as "1,000". A zero total formats as an empty string under "#,##".
            Conn(DataSRC, SSQL)

            ' Lire le résultat directement
            If RD.HasRows Then
                ' The aggregate returns exactly one row, so a single Read is enough.
                RD.Read()

                ' Formater la valeur totale avec "Format" pour afficher un résultat propre
                TxtValeurStock.Text = Format(Val(RD(0).ToString), "#,##") & " Valeur total du stock"
            End If

            ' Alert stock limit
            TxtAlertStockL.ForeColor = Color.Black
            TxtAlertStockR.ForeColor = Color.Black
            TxtAlertStockL.Text = "0 Articles en stock limite" : StockA = ""
            TxtAlertStockR.Text = "0 Articles en rupture de stock " : StockR = ""

            ' COUNT(*) OVER() puts the full row count on every row, so the label gets the same
            ' count whichever row is read last. Because stock > 0 is required, an article with
            ' stock 3 and limit 5 is listed here, while stock 0 goes only to the rupture list.
            SSQL = "SELECT CONCAT(art, ' ', stock) AS AStock, COUNT(*) OVER() AS TotalCount FROM Articleph 
                WHERE stock <= stocka AND stock > 0 ORDER BY art"
            Conn(DataSRC, SSQL)
            Do While RD.Read = True
                ' Lines are appended to StockA, emptied above like the labels, which show 0 in
                ' black when no row comes back.
                StockA += vbCrLf & RD(0)
                TxtAlertStockL.Text = RD(1) & "  " & "Articles en stock limite"
                TxtAlertStockL.ForeColor = Color.Red
            Loop
            ' Only stock exactly 0 counts as out of stock, so negative stock appears in neither
            ' list.
            SSQL = "SELECT CONCAT(art, ' ', stock) AS AStock, COUNT(*) OVER() AS TotalCount FROM Articleph 
                WHERE stock = 0 ORDER BY art"
            Conn(DataSRC, SSQL)
            Do While RD.Read = True
                StockR += vbCrLf & RD(0)
                TxtAlertStockR.Text = RD(1) & "  " & "Articles en rupture de stock "
                TxtAlertStockR.ForeColor = Color.Red
            Loop

        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadLists()

        Try

            ' Clear the existing data sources before reloading them
            HistoArt.DataSource = Nothing
            ' Unbinding every list first means none of them keeps its old table while the others
            ' are being refilled.
            TxtDist2.DataSource = Nothing
            HistoBenif.DataSource = Nothing
            TxtArt10.DataSource = Nothing
            TxtAchat1.DataSource = Nothing
            HistoFourn.DataSource = Nothing

            ' Load Articles into ComboBox (HistoArt)
            Dim dt = New DataTable()
            Dim sql = "SELECT art FROM ArticlePH ORDER BY art"
            ' ConnDT only prepares CMD, so each block runs the reader itself and closes it before
            ' the next query reuses RD.
            ConnDT(DataSRC, sql)
            RD = CMD.ExecuteReader()
            dt.Load(RD)
            RD.Close()
            With HistoArt
                .ValueMember = "art"
                .DisplayMember = "art"
                .DataSource = dt
                .SelectedIndex = -1
            End With

            ' Load Benificiaires into ComboBox (HistoBenif, TxtDist2)
            Dim dt2 = New DataTable()
            ' HistoBenif keeps empty beneficiary names, but the TxtDist2 list below filters them
            ' out.
            sql = "SELECT DISTINCT benif FROM DistPH ORDER BY benif"
            ConnDT(DataSRC, sql)
            RD = CMD.ExecuteReader()
            dt2.Load(RD)
            RD.Close()
            With HistoBenif
                .ValueMember = "benif"
                .DisplayMember = "benif"
                .DataSource = dt2
                .SelectedIndex = -1
            End With

            Dim dt3 = New DataTable()
            sql = "SELECT DISTINCT benif FROM DistPH WHERE benif <> '' ORDER BY benif"
            ConnDT(DataSRC, sql)
            RD = CMD.ExecuteReader()
            dt3.Load(RD)
            RD.Close()
            With TxtDist2
                .ValueMember = "benif"
                .DisplayMember = "benif"
                .DataSource = dt3
                .SelectedIndex = -1
            End With

            ' Load Fournisseurs into ComboBox (HistoFourn)
            Dim dt5 = New DataTable()
            ' HistoFourn lists only suppliers that appear in purchases, while TxtArt10 and
            ' TxtAchat1 take every name from the Fournis table.
            sql = "SELECT DISTINCT fourni FROM AchatPh WHERE Fourni <> '' ORDER BY fourni"
            ConnDT(DataSRC, sql)
            RD = CMD.ExecuteReader()
            dt5.Load(RD)
            RD.Close()
            With HistoFourn
                .ValueMember = "fourni"
                .DisplayMember = "fourni"
                .DataSource = dt5
                .SelectedIndex = -1
            End With

            ' Load Fournisseurs into ComboBox (TxtArt10, TxtAchat1)
            Dim dt4 = New DataTable()
            sql = "SELECT nom FROM Fournis ORDER BY nom"
            ConnDT(DataSRC, sql)
            RD = CMD.ExecuteReader()
            dt4.Load(RD)
            RD.Close()
            With TxtArt10
                .ValueMember = "nom"
                .DisplayMember = "nom"
                .DataSource = dt4
                .SelectedIndex = -1
            End With

            With TxtAchat1
                .ValueMember = "nom"
                .DisplayMember = "nom"
                ' TxtAchat1 is bound to the same dt4 as TxtArt10, unlike the copy that LoadFamille
                ' makes for ListFamInv, so the two boxes share one binding position.
                .DataSource = dt4
                .SelectedIndex = -1
            End With
            ' LoadFamille runs last, so an exception in any earlier query skips it along with the
            ' remaining loads.
            LoadFamille()


        Catch ex As Exception
            ' Any failure is reported with its message and ends the method.
            MsgBox("Erreur lors du chargement des listes : " & ex.Message)
        End Try
    End Sub
    Private Sub CmdOpenGlobal_Click(sender As Object, e As EventArgs) Handles CmdOpenGlobal.Click
        TabStock.SelectedIndex() = 0
        SetCmd(0)
        ' Reopening the global view recomputes the totals and alerts, so stock changes made on
        ' other tabs show up here.
        Alert()
    End Sub
    Private Sub CmdOpenArt_Click(sender As Object, e As EventArgs) Handles CmdOpenArt.Click
        TabStock.SelectedIndex() = 1
        SetCmd(1)
        Call SearchArt()
        ' The article grid is refreshed before FlexArtsRef runs for the article number currently
        ' shown.
        Call FlexArtsRef(NumArt.Text)
    End Sub
    Private Sub CmdOpenFour_Click(sender As Object, e As EventArgs) Handles CmdOpenFour.Click
        TabStock.SelectedIndex() = 2
        SetCmd(2)
        SearchFourn()
    End Sub
    Private Sub CmdOpenAchat_Click(sender As Object, e As EventArgs) Handles CmdOpenAchat.Click
        TabStock.SelectedIndex() = 3
        SetCmd(3)
        ' "0" in NumAchat means no purchase is open. Only then are the pictures reset, the
        ' purchase reloaded with 1, a new number taken and the date set to today.
        If NumAchat.Text = "0" Then

            pic0.Image = ImgList.Images(0)
            pic1.Image = ImgList.Images(0)
            pic2.Image = ImgList.Images(0)
            LoadAchat(1)
            NewAchatNum()
            TxtAchat0.Value = Now
        End If

    End Sub
    Private Sub CmdOpenDist_Click(sender As Object, e As EventArgs) Handles CmdOpenDist.Click
        TabStock.SelectedIndex() = 4
        SetCmd(4)

    End Sub
    Private Sub CmdOpenHist_Click(sender As Object, e As EventArgs) Handles CmdOpenHist.Click
        TabStock.SelectedIndex() = 5
        SetCmd(5)
        ' Clearing these texts empties the history filters each time the tab is opened.
        HistoBenif.Text = ""
        HistoArt.Text = ""
        HistoFourn.Text = ""
    End Sub

    Private Sub CmdOpenJournal_Click(sender As Object, e As EventArgs) Handles CmdOpenJournal.Click
        TabStock.SelectedIndex() = 6
        SetCmd(6)

    End Sub

    Private Sub CmdOpenStat_Click(sender As Object, e As EventArgs) Handles CmdOpenStat.Click
        TabStock.SelectedIndex() = 7
        SetCmd(7)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles CmdOpenInvt.Click
        TabStock.SelectedIndex() = 8
        SetCmd(8)
    End Sub
    Private Sub FrmPharm_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The panel is centred inside Panel1. "/" gives a Double that is rounded when stored as an
        ' Integer, so a width of 1000 with a panel width of 600 gives Left = 200.
        PnMain.Left = (Panel1.Width / 2) - (PnMain.Width / 2)
        PnMain.Top = (Panel1.Height / 2) - (PnMain.Height / 2)
    End Sub
    ''' <summary>
    ''' Every navigation button is first reset to regular 12-point text, then the one for tab i
    ''' becomes bold 14-point. Any i outside 0–8 leaves all of them regular.
    ''' </summary>
    Private Sub SetCmd(i As Integer)
        Dim fon As New Font("Lato", 12, FontStyle.Regular)
        Dim bfon As New Font("Lato", 14, FontStyle.Bold)
        CmdOpenGlobal.Font = fon
        CmdOpenAchat.Font = fon
        CmdOpenArt.Font = fon
        CmdOpenDist.Font = fon
        CmdOpenFour.Font = fon
        CmdOpenHist.Font = fon
        CmdOpenStat.Font = fon
        CmdOpenInvt.Font = fon
        CmdOpenJournal.Font = fon
        Select Case i
            Case 0
                CmdOpenGlobal.Font = bfon
            Case 1
                CmdOpenArt.Font = bfon
            Case 2
                CmdOpenFour.Font = bfon
            Case 3
                CmdOpenAchat.Font = bfon
            Case 4
                CmdOpenDist.Font = bfon
            Case 5
                CmdOpenHist.Font = bfon
            Case 6
                CmdOpenJournal.Font = bfon
            Case 7
                CmdOpenStat.Font = bfon
            Case 8
                CmdOpenInvt.Font = bfon
        End Select

    End Sub
    Private Sub TxtSearchArt_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchArt.TextChanged
        ' The search runs on every keystroke, so each character typed queries the database again.
        Call SearchArt()
    End Sub

    Private Sub SearchArt()
        Dim query As String
        Dim Searchtext As String
        Searchtext = Rep(TxtSearchArt.Text)

        ' An article matches when its name contains the text, or its ref or barcode equals it. An
        ' empty search gives LIKE '%%' and so lists every article with a name. GROUP BY over all
        ' selected columns drops repeated rows from the join.
        query = "SELECT  ArticlePH.num, ArticlePH.ref, ArticlePH.barcode, ArticlePH.art, ArticlePH.famille, UpdateStock.DiffQTE, Articleph.pu, ArticlePH.fourn, ArticlePH.upd, ArticlePH.autre
                FROM    ArticlePH LEFT OUTER JOIN
                        UpdateStock ON ArticlePH.num = UpdateStock.num
                Where ArticlePH.art LIKE '%' + @Search + '%' OR ArticlePH.ref=@Search OR ArticlePH.barcode=@Search 
                GROUP BY ArticlePH.num, ArticlePH.ref, ArticlePH.barcode, ArticlePH.art, ArticlePH.famille, UpdateStock.DiffQTE, Articleph.pu, ArticlePH.fourn, ArticlePH.upd, ArticlePH.autre"

        ConnDT(DataSRC, query)
        ' The parameter is added to CMD after ConnDT has set it up, so these two calls must stay
        ' in this order.
        CMD.Parameters.AddWithValue("@Search", Searchtext)
        Dim adapter As New SqlDataAdapter(CMD)
        Dim dt As New DataTable()
        adapter.Fill(dt)
        FlexArt.DataSource = dt
        ' FlexArtRef runs only after the new table is bound.
        Call FlexArtRef()
    End Sub

End Class
