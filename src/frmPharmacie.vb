' Searches and edits purchase and distribution records kept in the SQL Server tables AchatPH,
' DistPH and ArticlePH, showing them in the FlexHist, FlexAchat and FlexDist grids. The history
' search runs one query for each filled filter box, and each query replaces FlexHist's data
' source. The three filter combo handlers keep the boxes apart by clearing the other two whenever
' the user picks one. Queries build the shared SSQL string, call ConnDT or Conn, then read CMD or
' RD and close con. Deletes open their own parameterized connections and then reload or reset the
' screen, and a JSON order file from the server can prefill the distribution grid.
Imports System.IO
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports Newtonsoft.Json

Partial Public Class FrmPharm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the beneficiary, supplier and article searches in that order, each only when its box is
    ''' not blank. If several boxes are filled, the last branch that runs decides what FlexHist
    ''' shows. Mt is reset before the supplier query, but LastBon and NBon carry over from the
    ''' beneficiary branch.
    ''' </summary>
    Private Sub HistoCmdSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HistoCmdSearch.Click
        Dim Art As String, Mt As Integer, NBon As Integer, LastBon As String = ""
        ' Art is cleaned by Rep and has its quotes doubled so it can sit inside the SQL literal;
        ' the beneficiary and supplier filters are escaped inline instead.
        Art = Replace(Rep(HistoArt.Text), "'", "''")
        Mt = 0
        NBon = 0
        Dim t1 As DateTime = HistoDt1.Value
        Dim t2 As DateTime = HistoDt2.Value
        If Trim(HistoBenif.Text) <> "" Then
            ' Dates are formatted with FDT and compared inclusively on both ends, so a row dated
            ' exactly t2 is returned, and the Total column is computed in SQL as pu * qte.
            SSQL = "SELECT DistPH.num, DistPH.bon, DistPH.dated,ArticlePH.art, DistPH.pu, DistPH.qte, " &
                " DistPH.pu * DistPH.qte AS Total" &
                " FROM DistPH INNER JOIN" &
                " ArticlePH ON DistPH.numartph = ArticlePH.num where dated>='" & t1.ToString(FDT) & "' And dated<='" & t2.ToString(FDT) &
                "' And benif='" & Replace(HistoBenif.Text, "'", "''") & "' Order by dated"

            ConnDT(DataSRC, SSQL)
            Dim Da4 As New SqlDataAdapter(CMD)
            Dim Dt4 As New DataTable
            Da4.Fill(Dt4)

            ' Column 0 holds DistPH.num and is hidden. The widths of columns 1 to 6 are fractions
            ' of the grid width adding up to 0.95.
            With FlexHist
                .DataSource = Dt4
                .ColHidden(0) = True
                .TextMatrix(0, 1) = "N° du bon"
                .ColWidth(1) = .Width * 0.1
                .ColAlignment(1) = AlignmentSettings.flexAlignCenterBottom

                .TextMatrix(0, 2) = "Date"
                .ColWidth(2) = .Width * 0.1
                .ColAlignment(2) = AlignmentSettings.flexAlignCenterBottom

                .TextMatrix(0, 3) = "Article"
                .ColWidth(3) = .Width * 0.4

                .TextMatrix(0, 4) = "P.U"
                .ColWidth(4) = .Width * 0.1
                .ColAlignment(4) = AlignmentSettings.flexAlignRightTop

                .TextMatrix(0, 5) = "Qte"
                .ColWidth(5) = .Width * 0.1
                .ColAlignment(5) = AlignmentSettings.flexAlignCenterBottom

                .TextMatrix(0, 6) = "Total"
                .ColWidth(6) = .Width * 0.15
                .ColAlignment(6) = AlignmentSettings.flexAlignRightTop

                For I = 0 To .Cols - 1
                    .FixedAlignment(I) = AlignmentSettings.flexAlignCenterBottom
                Next I

                ' Adds column 6 (Total) over every data row from row 1, skipping the header. For
                ' example, totals of 1500 and 250 give Mt = 1750, which is shown with the "#,##"
                ' grouping.
                For I = 1 To .Rows - 1
                    Mt = Mt + ValInt(.TextMatrix(I, 6))
                    LastBon = .TextMatrix(I, 1)
                Next I

                .ColFormat(5) = "#,##"
                .ColFormat(6) = "#,##"

                ' The row count minus the single header row gives the number of lines found.
                TxtHist0.Text = .Rows - 1
                TxtHist1.Text = Format(Mt, "#,##")
            End With
        End If

        If Trim(HistoFourn.Text) <> "" Then
            Mt = 0
            SSQL = "SELECT AchatPH.num, AchatPH.numachat, AchatPH.datea, ArticlePH.art, AchatPH.pu, AchatPH.qte, AchatPH.pu * AchatPH.qte AS Total" &
                    " FROM AchatPH INNER JOIN" &
                    " ArticlePH ON AchatPH.numartph = ArticlePH.num where datea>='" & t1.ToString(FDT) & "' And datea<='" & t2.ToString(FDT) &
                    "' And fourni='" & Replace(HistoFourn.Text, "'", "''") & "' Order by datea"

            ConnDT(DataSRC, SSQL)
            Dim Da4 As New SqlDataAdapter(CMD)
            Dim Dt4 As New DataTable
            Da4.Fill(Dt4)

            With FlexHist
                .DataSource = Dt4
                .ColHidden(0) = True
                .TextMatrix(0, 1) = "N° du bon"
                .ColWidth(1) = .Width * 0.1
                .ColAlignment(1) = AlignmentSettings.flexAlignCenterBottom

                .TextMatrix(0, 2) = "Date"
                .ColWidth(2) = .Width * 0.1
                .ColAlignment(2) = AlignmentSettings.flexAlignCenterBottom

                .TextMatrix(0, 3) = "Article"
                .ColWidth(3) = .Width * 0.4

                .TextMatrix(0, 4) = "P.U"
                .ColWidth(4) = .Width * 0.1
                .ColAlignment(4) = AlignmentSettings.flexAlignRightTop

                .TextMatrix(0, 5) = "Qte"
                .ColWidth(5) = .Width * 0.1
                .ColAlignment(5) = AlignmentSettings.flexAlignCenterBottom

                .TextMatrix(0, 6) = "Total"
                .ColWidth(6) = .Width * 0.15
                .ColAlignment(6) = AlignmentSettings.flexAlignRightTop

                For I = 0 To .Cols - 1
                    .FixedAlignment(I) = AlignmentSettings.flexAlignCenterBottom
                Next I

                ' NBon goes up each time the voucher number differs from the previous row's. Rows
                ' are sorted by date, so vouchers A, A, B count as 2 when LastBon starts at a
                ' value other than A.
                For I = 1 To .Rows - 1
                    Mt = Mt + ValInt(.TextMatrix(I, 6))
                    If LastBon <> .TextMatrix(I, 1) Then
                        NBon = NBon + 1
                    End If
                    LastBon = .TextMatrix(I, 1)
                Next I

                ' Unlike the beneficiary branch, this loop also formats column 4 (P.U).
                For I = 4 To 6
                    .ColFormat(I) = "#,##"
                Next I

                TxtHist0.Text = .Rows - 1
                TxtHist1.Text = Format(Mt, "#,##")

            End With

        End If

        If Trim(HistoArt.Text) <> "" Then
            ' UNION merges the article's purchases and distributions into one list, tagged 'Achat'
            ' or 'Distribution' in TP and ordered by the shared alias D. UNION drops rows that
            ' match in every column, so including num and TP keeps separate lines from collapsing.
            SSQL = "SELECT      AchatPH.numachat, AchatPH.datea As D, AchatPH.fourni, AchatPH.qte, AchatPH.pu, 'Achat' AS TP , achatph.num" &
                " FROM        AchatPH LEFT OUTER JOIN   ArticlePH  ON ArticlePH.num = AchatPH.numartph" &
                " Where AchatPH.datea>='" & t1.ToString(FDT) & "' And AchatPH.datea<='" & t2.ToString(FDT) & "' And ArticlePH.art='" & Art & "'" _
                & vbCrLf &
                " UNION " & vbCrLf &
                " SELECT      distph.bon, distph.dated AS D, distph.benif, distph.qte, distph.pu, 'Distribution' AS TP , distph.num" &
                " FROM        distph LEFT OUTER JOIN ArticlePH   ON ArticlePH.num = DistPH.numartph" &
                " Where  distph.dated>='" & t1.ToString(FDT) & "' And DistPH.dated<='" & t2.ToString(FDT) & "' And ArticlePH.art='" & Art & "' Order by D "
            ConnDT(DataSRC, SSQL)
            Dim Da4 As New SqlDataAdapter(CMD)
            Dim Dt4 As New DataTable
            Da4.Fill(Dt4)

            With FlexHist
                .DataSource = Dt4
                ' Here the voucher number is column 0, so it is shown and the num column (6) is
                ' hidden instead; this overrides what the earlier branches set on the same grid.
                .ColHidden(0) = False
                .ColHidden(6) = True
                .TextMatrix(0, 0) = "N° du bon"
                .ColWidth(0) = .Width * 0.1
                .ColAlignment(0) = AlignmentSettings.flexAlignCenterBottom

                .TextMatrix(0, 1) = "Date"
                .ColWidth(1) = .Width * 0.1
                .ColAlignment(1) = AlignmentSettings.flexAlignCenterBottom

                .TextMatrix(0, 2) = "Client/Fournis."
                .ColWidth(2) = .Width * 0.4

                .TextMatrix(0, 3) = "Qte"
                .ColWidth(3) = .Width * 0.1
                .ColAlignment(3) = AlignmentSettings.flexAlignCenterBottom

                .TextMatrix(0, 4) = "PU"
                .ColWidth(4) = .Width * 0.1
                .ColAlignment(4) = AlignmentSettings.flexAlignRightTop

                .TextMatrix(0, 5) = "Type"
                .ColWidth(5) = .Width * 0.2

                For I = 0 To .Cols - 1
                    .FixedAlignment(I) = AlignmentSettings.flexAlignCenterBottom
                Next I

                .ColFormat(4) = "#,##"

                ' The count and total boxes are blanked because this mixed purchase and
                ' distribution list has no single total.
                TxtHist0.Text = ""
                TxtHist1.Text = ""

            End With

        End If

    End Sub

    ''' <summary>
    ''' The Focused check limits the clearing to the user's own pick, so blanking the other boxes
    ''' does not set off their handlers in turn.
    ''' </summary>
    Private Sub HistoBenif_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HistoBenif.SelectedIndexChanged
        If HistoBenif.Focused = True Then
            HistoFourn.Text = ""
            HistoArt.Text = ""
        End If
    End Sub

    Private Sub HistoFourn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HistoFourn.SelectedIndexChanged
        If HistoFourn.Focused = True Then
            HistoBenif.Text = ""
            HistoArt.Text = ""
        End If
    End Sub

    Private Sub HistoArt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HistoArt.SelectedIndexChanged
        If HistoArt.Focused = True Then
            HistoFourn.Text = ""
            HistoBenif.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Stock on hand for an article is computed as total quantity purchased minus total quantity
    ''' distributed, using two separate SUM queries on the art column. SUM gives NULL when no rows
    ''' match, so an article with no purchases starts at 0 and no distributions subtract nothing;
    ''' for example, 120 bought and 45 distributed give 75.
    ''' </summary>
    Private Function NewQte(art) As Integer
        ' Cette fonction donne la Qte disponible au cours du jour
        NewQte = 0
        SSQL = "SELECT SUM(Achatph.qte)  from AchatPH where art='" & Replace(art, "'", "''") & "'"
        ConnDT(DataSRC, SSQL)

        Dim Reader As SqlDataReader = CMD.ExecuteReader()
        Reader.Read()
        If IsDBNull(Reader(0)) = True Then
            NewQte = "0"
        Else
            NewQte = Reader(0)
        End If
        Reader.Close()
        ' The reader and con are closed before the second query reuses SSQL and CMD.
        con.Close()

        SSQL = "SELECT SUM(Distph.qte)  from DistPH where art='" & Replace(art, "'", "''") & "'"
        ConnDT(DataSRC, SSQL)

        Reader = CMD.ExecuteReader()
        Reader.Read()
        If IsDBNull(Reader(0)) = False Then
            NewQte = NewQte - Reader(0)
        End If
        Reader.Close()
        con.Close()

    End Function

    ''' <summary>
    ''' On each mouse press this selects the clicked cell and allows editing only in columns 1, 3
    ''' and 6. It also reloads the article dropdown for column 1. A press on the header row (Row
    ''' &lt; 1) leaves before any of this.
    ''' </summary>
    Private Sub FlexAchat_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FlexAchat.MouseDown
        With FlexAchat
            .Col = .MouseCol
            .Row = .MouseRow
            If .Row < 1 Then
                Exit Sub
            End If
            .Editable = EditableSettings.flexEDNone
            .Col = FlexAchat.MouseCol
            .Editable = EditableSettings.flexEDNone
            If .Col = 1 Or .Col = 3 Or .Col = 6 Then
                .Editable = EditableSettings.flexEDKbdMouse
            End If

            ' The T-SQL packs every article name, ordered by art, into one pipe-separated string,
            ' which is the list format ColComboList takes. Coalesce keeps the first name free of a
            ' leading separator, so names A, B and C become A|B|C.
            SSQL = "declare @results VARCHAR(max)" & vbTab &
                "select @results = coalesce(@results + '|', '') +  convert(varchar(100),art)" &
                "  from ArticlePH order by art select @results as results"
            Conn(DataSRC, SSQL)

            RD.Read()
            .ColComboList(1) = RD(0).ToString
        End With
        con.Close()

        ' A right-click also opens MenuAchat at the mouse's screen position.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MenuAchat.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub

    Private Sub AchatCmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AchatCmdDel.Click
        ' When UserType is 10, the handler returns before asking or deleting.
        If UserType = 10 Then Exit Sub

        If MsgBox("Voulez vous supprimer cet achat ? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        ' Every AchatPH line carrying the voucher number in NumAchat is deleted, so the whole
        ' purchase goes, not a single row.
        SSQL = "Delete from AchatPH where numachat=@numachat"

        Using cnx As New SqlConnection(DataSRC)
            cnx.Open()
            Using command As New SqlCommand(SSQL, cnx)
                command.Parameters.AddWithValue("@numachat", NumAchat.Text)
                command.ExecuteNonQuery()
            End Using
        End Using

        ' The three picture boxes are reset to the first image of ImgList before LoadAchat is
        ' called with 1.
        pic0.Image = ImgList.Images(0)
        pic1.Image = ImgList.Images(0)
        pic2.Image = ImgList.Images(0)

        LoadAchat(1)

    End Sub

    Private Sub MenuDistDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDistDel.Click

        If MsgBox("Voulez vous supprimer cette ligne ? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        ' Removes the current row by copying each later row up one place and blanking the last
        ' row, so the grid keeps its row count. Nothing is written to the database. If the current
        ' row is the last one, the copy loop does not run and only the blanking happens.
        With FlexDist
            For I = .Row To .Rows - 2
                For J = 0 To .Cols - 1
                    .TextMatrix(I, J) = .TextMatrix(I + 1, J)
                Next
            Next
            For J = 0 To .Cols - 1
                .TextMatrix(.Rows - 1, J) = ""
            Next
        End With

    End Sub

    Private Sub DistCmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistCmdDel.Click
        If UserType = 10 Then Exit Sub

        If MsgBox("Voulez vous supprimer cette distribution ? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        ' All DistPH lines with the voucher number shown in TxtDist1 are removed together.
        SSQL = "Delete from DistPH where bon=@bon"


        Using cnx As New SqlConnection(DataSRC)
            cnx.Open()
            Using command As New SqlCommand(SSQL, cnx)
                command.Parameters.AddWithValue("@bon", TxtDist1.Text)
                command.ExecuteNonQuery()
            End Using
        End Using

        NewbonAchat()
    End Sub

    Private Sub FournCmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FournCmdDel.Click

        If UserType = 10 Then Exit Sub

        If MsgBox("Voulez vous supprimer ce fournisseur ? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub


        SSQL = "Delete from Fournis where num=@num"

        Using cnx As New SqlConnection(DataSRC)
            cnx.Open()
            Using command As New SqlCommand(SSQL, cnx)
                ' The supplier key is column 0 of the current FlexFourn row.
                command.Parameters.AddWithValue("@num", FlexFourn.TextMatrix(FlexFourn.Row, 0))
                command.ExecuteNonQuery()
            End Using
        End Using

        ' After the delete, the supplier fields are blanked, NumFourn is set to 0 and FournCmdSave
        ' is enabled again.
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
    Private Sub LoadCmdList()

    End Sub
    ''' <summary>
    ''' Switches to tab index 4, calls SetCmd(4) and NewbonAchat, then fills FlexDist from the JSON
    ''' file whose name is the clicked menu item's text.
    ''' </summary>
    Private Sub mnuItemCMD_Clicked(sender As System.Object, e As System.EventArgs)

        TabStock.SelectedIndex = 4
        SetCmd(4)
        NewbonAchat()

        Dim mnuItem As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        If mnuItem IsNot Nothing Then
            ' This reads the whole order file from the server's fennedex\cmd folder. The file is
            ' named after the menu item text.
            Dim filePath As String = System.IO.File.ReadAllText("\\" & ServerName & "\fennedex\cmd\" & mnuItem.Text & ".json")
            Dim dt As New DataTable()
            ' The JSON text becomes a DataTable; its column 1 fills grid column 1 and its column 2
            ' fills grid column 3.
            dt = JsonConvert.DeserializeObject(Of DataTable)(filePath)
            Dim line As Integer = 0
            ' line starts at 1, the first row below the header, and a grid row is added after each
            ' fill so the next write has a row to land in. For example, three JSON rows fill grid
            ' rows 1 to 3 and add three rows.
            For Each row As DataRow In dt.Rows
                line += 1
                With FlexDist
                    .TextMatrix(line, 1) = row.Item(1).ToString
                    .TextMatrix(line, 3) = row.Item(2).ToString
                    .Rows = .Rows + 1
                End With
            Next

            ' The distribution date is set to now and TxtDist2 takes the order name before
            ' CorrectFlexDist is called on the filled grid.
            TxtDist0.Value = DateTime.Now
            TxtDist2.Text = mnuItem.Text

            CorrectFlexDist()
        End If
    End Sub
    Private Sub TSCmd_ButtonClick(sender As System.Object, e As System.EventArgs)
        LoadCmdList()
    End Sub
    Private Sub TimerCMD_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerCMD.Tick
        LoadCmdList()
    End Sub
End Class
