Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid.Classic
Imports DevComponents.DotNetBar
Imports QRCoder

Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    Private WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PnWeb1 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PnWeb2 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PnWeb3 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PnWeb4 As DevComponents.DotNetBar.PanelEx

    ''' <summary>
    ''' The themed form is laid out first, then the settings, grids and statistics are loaded.
    ''' FlexSoinRef receives the selected tab index of TabTypeS, which it uses as the care type
    ''' code. FlexDelsRef runs before the deleted folder below is tested, and its Catch absorbs a
    ''' missing folder, which leaves an empty list.
    ''' </summary>
    Private Sub FrmConfig_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        DarkTheme.ApplyDarkTheme(Me)
        WebPanels()
        LoadCFG()
        FlexUserRef()
        ' The tab index is passed as the ListSoin.types value and as the index of TxtS2, so tab
        ' order and type codes must stay aligned.
        FlexSoinRef(TabTypeS.SelectedIndex)
        FlexLaboRef()
        LoadStatDB()
        FlexDelsRef()

        RoundButton(CmdSaceCFG)
        RoundButton(CmdUserAdd)
        RoundButton(CmdUserSave)
        RoundButton(CmdUserDelete)
        RoundButton(CmdSoindAdd)
        RoundButton(CmdSoinSave)
        RoundButton(CmdSaceCFG)
        RoundButton(CmdSaceCFG)
        RoundButton(CmdSaceCFG)
        RoundButton(CmdSaceCFG)
        RoundButton(CmdSaceCFG)
        RoundButton(CmdSaceCFG)
        RoundButton(CmdSoinDel)

        ' These folders sit under the Fennedex share of ServerName. FlexDelsRef reads the .txt
        ' journals in the deleted folder.
        TestFolder("\\" & ServerName & "\Fennedex\deleted")
        TestFolder("\\" & ServerName & "\Fennedex\saves")
        TestFolder("\\" & ServerName & "\Fennedex\Documents")
        TestFolder("\\" & ServerName & "\Fennedex\facts")
        TestFolder("\\" & ServerName & "\Fennedex\cmd")
        TestFolder("\\" & ServerName & "\Fennedex\Update")
        TestFolder("\\" & ServerName & "\Fennedex\DocsTemplate")

    End Sub

    ''' <summary>
    ''' Every profile is loaded, ordered by type and then name. Only three columns stay visible:
    ''' number, name and a computed access type label. The column indexes match the ones
    ''' FlexUsers_Click reads: 2 type, 3 password, 4 rdvapp, 5 active, 7 to 9 extra fields.
    ''' </summary>
    Private Sub FlexUserRef()
        Try

            With FlexUsers
                ' Red text is applied only to the name cell of inactive users (active = 0).
                Dim newStyle1 As C1.Win.C1FlexGrid.CellStyle = .Styles.Add("NewStyle1")
                newStyle1.ForeColor = Color.Red


                Dim ppp As String
                ' The empty TP column follows every profils column, so it lands at index 10 only
                ' while profils has ten columns (0 to 9). The loop below fills it with the type
                ' name.
                ppp = "Select * , ('') as TP from profils " &
                 " Order by type, nom"
                ConnDT(DataSRC, ppp)
                Dim dtAdp2 As New SqlDataAdapter(CMD)
                Dim Dt2 As New DataTable
                dtAdp2.Fill(Dt2)
                .DataSource = Dt2

                ' The visible widths add up to the full grid width: 15 % + 50 % + 35 %.
                .ColWidth(0) = .Width * 0.15
                .TextMatrix(0, 0) = "Num"
                .ColWidth(1) = .Width * 0.5
                .TextMatrix(0, 1) = "Utilisateur"
                .ColWidth(10) = .Width * 0.35
                .TextMatrix(0, 10) = "Type d'accès"
                .ColAlignment(0) = AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(1) = AlignmentSettings.flexAlignCenterBottom
                .FixedAlignment(10) = AlignmentSettings.flexAlignCenterBottom
                For i As Integer = 2 To 9
                    .ColHidden(i) = True
                Next i

                ' Row 0 is the header and is skipped. Column 2 holds the numeric type, which
                ' INI.UserTypeName turns into the label shown in column 10.
                For i As Integer = 1 To .Rows - 1
                    .TextMatrix(i, 10) = INI.UserTypeName(.TextMatrix(i, 2))
                    If CDbl(.TextMatrix(i, 5)) = 0 Then .SetCellStyle(i, 1, newStyle1)
                Next
                ' Row 0 leaves no user selected, so the edit fields stay cleared until a click.
                .Row = 0
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' KeyUp is handled too, so moving with the arrow keys refreshes the fields. The fields are
    ''' cleared first, so a header click leaves a blank form whose number "0" means a new user.
    ''' </summary>
    Private Sub FlexUsers_Click(sender As Object, e As EventArgs) Handles FlexUsers.Click, FlexUsers.KeyUp

        ClearUserInfo()

        With FlexUsers
            If .Row < 1 Then
                Exit Sub
            Else
                lblUserNum.Text = .TextMatrix(.Row, 0)
                TxtU0.Text = .TextMatrix(.Row, 1)
                TxtU1.Text = .TextMatrix(.Row, 3)
                ' Type codes start at 1 and list indexes at 0, the reverse of typ = SelectedIndex
                ' + 1 on save. For example, type 3 selects index 2. An empty or 0 type gives -1,
                ' which means no selection.
                TxtU2.SelectedIndex = CInt(Val(.TextMatrix(.Row, 2)) - 1)
                ' The box is ticked only when column 5 is exactly 1.
                OpsACT.Checked = CDbl(.TextMatrix(.Row, 5)) = 1
                TxtU4.Text = .TextMatrix(.Row, 7)
                TxtU5.Text = .TextMatrix(.Row, 8)
                TxtU6.Text = .TextMatrix(.Row, 9)
                TxtU3.Text = .TextMatrix(.Row, 4)
                FlexLogRef()

            End If
        End With
    End Sub

    Private Sub ClearUserInfo()
        TxtU0.Text = ""
        TxtU1.Text = ""
        TxtU2.SelectedIndex = 0
        TxtU3.Text = ""
        OpsACT.Checked = True
        ' A number of "0" makes CmdSaveUser_Click insert a new profile instead of updating one.
        lblUserNum.Text = "0"
        TxtU4.Text = ""
        TxtU5.Text = ""
        TxtU6.Text = ""

    End Sub


    ''' <summary>
    ''' A name and a type are required. lblUserNum chooses INSERT when it is "0", otherwise UPDATE
    ''' by num. The same seven parameters are bound in both cases, and the grid is reloaded
    ''' afterwards so new rows get their number.
    ''' </summary>
    Private Sub CmdSaveUser_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim i As Integer
        Dim typ As Integer
        ' The index is shifted back to the 1-based type code: index 0 is stored as type 1.
        typ = TxtU2.SelectedIndex + 1
        i = 1
        If OpsACT.Checked = False Then i = 0
        If Trim(TxtU0.Text) = "" Then
            MsgBox("Saisissez le nom d'utilisateur")
            TxtU0.Focus()
            Exit Sub
        End If
        If Trim(TxtU2.Text) = "" Then
            MsgBox("Saisissez le type d'accés")
            TxtU2.Focus()
            Exit Sub
        End If

        If lblUserNum.Text = "0" Then
            SSQL = " INSERT INTO Profils (Nom, type, mdp, rdvapp, active) " &
                    "  VALUES (@nom, @type, @mdp, @rdvapp, @active)"

        Else
            SSQL = "UPDATE Profils Set " &
                   "Nom=@nom, " &
                   " type=@type, mdp=@mdp, rdvapp=@rdvapp, active=@active" &
                   " WHERE num=@num"


        End If
        Using sqlcnx As New SqlClient.SqlConnection(DataSRC)
            sqlcnx.Open()
            Using sqlcmd As New SqlClient.SqlCommand(SSQL, sqlcnx)
                sqlcmd.Parameters.AddWithValue("@nom", Trim(TxtU0.Text))
                sqlcmd.Parameters.AddWithValue("@type", CStr(typ))
                sqlcmd.Parameters.AddWithValue("@mdp", Trim(TxtU1.Text))
                sqlcmd.Parameters.AddWithValue("@rdvapp", TxtU3.Text)
                sqlcmd.Parameters.AddWithValue("@active", CStr(i))
                sqlcmd.Parameters.AddWithValue("@num", lblUserNum.Text)
                sqlcmd.ExecuteNonQuery()
            End Using
        End Using

        FlexUserRef()
    End Sub


    ''' <summary>
    ''' Type 6 holds the appointment reasons. For it, only the name and an added swatch column are
    ''' shown, painted from the ARGB integer in column 3. Other types hide the technical columns and
    ''' get the FlexConvRef headers on columns 7 to 16.
    ''' </summary>
    Private Sub FlexSoinRef(TP As Integer)
        With FlexSoins
            .Clear()
            ' Setting the index raises TxtS2_SelectedIndexChanged, which applies the same GroupS
            ' rule as the branches below.
            TxtS2.SelectedIndex = TP
            Dim ppp As String = "SELECT * FROM ListSoin where types='" & TP & "' Order by types, soin"
            ConnDT(DataSRC, ppp)
            Dim dtAdp2 As New SqlDataAdapter(CMD)
            Dim Dt2 As New DataTable
            dtAdp2.Fill(Dt2)
            .DataSource = Dt2
            For i As Integer = 0 To .Cols - 1
                .FixedAlignment(i) = AlignmentSettings.flexAlignCenterBottom
            Next i

            If TP = 6 Then
                ' The extra unbound column, Cl, is the colour swatch. FlexSoins_MouseMove shows
                ' the hand cursor on this last column.
                .Cols = .Cols + 1
                Dim Cl = .Cols - 1
                For i As Integer = 0 To .Cols - 1
                    If i <> 1 And i <> Cl Then .ColHidden(i) = True
                Next i
                GroupS.Visible = False
                Dim stylesToRemove() As String = {"oStyle"}
                For Each styleName As String In stylesToRemove
                    Try
                        .Styles.Remove(styleName)
                    Catch
                        ' Style not found or already removed, ignore
                    End Try
                Next

                For i As Integer = 1 To .Rows - 1
                    Dim colorValue As String = .TextMatrix(i, 3)

                    ' Vérifiez que la cellule contient une valeur valide pour la couleur
                    If colorValue <> "" AndAlso Val(colorValue) <> 0 Then
                        ' The stored value is a signed ARGB integer. For example, -65536 is
                        ' 0xFFFF0000, an opaque red. Empty and 0 cells are skipped and stay
                        ' unpainted.
                        Dim selectedColor As Color = Color.FromArgb(Convert.ToInt32(colorValue))
                        ' Each row gets its own named style. It is removed first, so a reload
                        ' replaces it rather than adding a second style with the same name.
                        Dim styleName As String = "RowStyle_" & i

                        Try
                            .Styles.Remove(styleName)
                        Catch
                            ' ignore si absent
                        End Try

                        ' Créer ou mettre à jour le style pour la ligne
                        Dim rowStyle As C1.Win.C1FlexGrid.CellStyle = .Styles.Add(styleName)
                        rowStyle.BackColor = selectedColor
                        .SetCellStyle(i, Cl, rowStyle)
                    End If
                Next i
                .TextMatrix(0, 1) = "Soin"
                ' The two visible columns share the width 80 % / 20 %.
                .ColWidth(1) = .Width * 0.8
                .TextMatrix(0, Cl) = "Couleur"
                .ColWidth(Cl) = .Width * 0.2
            Else
                GroupS.Visible = True

                .ColHidden(0) = True
                .ColHidden(2) = True
                .ColHidden(3) = True
                .ColHidden(4) = True
                .ColHidden(5) = True
                .ColHidden(17) = True
                If .Cols > 6 Then
                    .ColWidth(1) = .Width * 0.6
                    .ColWidth(6) = .Width * 0.1
                    ' Column 6 is only touched when it exists, which is why the Cols > 6 guard
                    ' comes first.
                    .ColFormat(6) = "#,##"
                    .TextMatrix(0, 6) = "Tarif standard"
                End If
                .TextMatrix(0, 1) = "Soin"
                .TextMatrix(0, 3) = "Couleur"
                .TextMatrix(0, 4) = "%"
                .TextMatrix(0, 5) = "Autoriser crédit"
                FlexConvRef()
            End If
            .Row = 0
        End With
    End Sub

    ''' <summary>
    ''' Any failure skips to the next statement without a message, because of On Error Resume Next.
    ''' Row 1 of conv holds the ten agreement names. They become the headers of the tariff columns 7
    ''' to 16 of FlexSoins, the same range that FlexSoins_AfterEdit saves.
    ''' </summary>
    Private Sub FlexConvRef()
        On Error Resume Next
        With FlexConv
            SSQL = "select * from conv"

            ConnDT(DataSRC, SSQL)
            Dim dtAdp5 As New SqlDataAdapter(CMD)
            Dim Dt5 As New DataTable
            dtAdp5.Fill(Dt5)
            ' Base neuve : Conv reçoit sa ligne, puis la grille est rechargée par CorrectConv
            If Dt5.Rows.Count = 0 Then
                CorrectConv()
                Exit Sub
            End If
            .DataSource = Dt5
            For r As Integer = 0 To .Cols - 1
                .TextMatrix(0, r) = "Client " & r
                .ColWidth(r) = .Width / 10
                .FixedAlignment(r) = AlignmentSettings.flexAlignCenterBottom
            Next


            ' The single data row is stretched to fill the rest of the grid height.
            .RowHeight(1) = .Height - .RowHeight(0)
            .Row = 0
        End With
        With FlexSoins
            ' Index i + 6 maps conv column i - 1 to FlexSoins column i + 6. For example, i = 1
            ' puts conv column 0 over column 7, which AfterEdit stores as tarif1.
            For i As Integer = 1 To 10
                .TextMatrix(0, i + 6) = FlexConv.TextMatrix(1, i - 1)
            Next i
        End With
    End Sub
End Class
