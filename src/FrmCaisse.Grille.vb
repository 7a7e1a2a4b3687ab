' Shapes the FlexCaisse cash grid for one of three views (treatment detail, totals per agent and
' doctor, totals per doctor), colours its cells while they are drawn, and totals one day's
' payments from the Soins table. It also handles form load and close, and decides whether a grid
' cell may be edited. TxtCaisse4.Tag, LblInfosTTL.Tag, TxtCaisse5, TxtCaisse6 and the info labels
' are shared outputs, written as text. CaisseInfos reads columns 7 and 10 of the detail layout, so
' it expects the grid to be filled first.
Imports System.ComponentModel
Imports System.Globalization
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports DevComponents.Editors.DateTimeAdv
Imports DocumentFormat.OpenXml.Office2010.Drawing
Imports ZXing
Imports ZXing.Common
Imports ZXing.Windows.Compatibility
Partial Public Class FrmCaisse
    Inherits System.Windows.Forms.Form

    Private WithEvents PX1 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PX2 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PX3 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PX4 As DevComponents.DotNetBar.PanelEx
    Private WithEvents PX5 As DevComponents.DotNetBar.PanelEx

    ''' <summary>
    ''' Each Checked block runs on its own, so if more than one menu is checked, the later block's
    ''' headers and widths win. The header style is built first so every view can apply it to row 0.
    ''' </summary>
    Private Sub FlexCaisseRef()
        Dim style = FlexCaisse.Styles.Add("HeadStyle")
        style.Font = New Font(FlexCaisse.Font, FontStyle.Bold)
        style.ForeColor = Color.FromArgb(0, 76, 153)
        Dim I As Integer
        With FlexCaisse
            Dim recd As Double = 0
            If MenuV1.Checked = True Then
                .Refresh()
                If IsDark = False Then
                    .ForeColor = Color.Black
                    style.ForeColor = Color.FromArgb(0, 76, 153)
                Else
                    .ForeColor = DarkTheme.TxtClr
                    style.ForeColor = Color.White
                End If
                ' An empty grid leaves the method at once, which also skips the final `.Row = 0`.
                If .Rows = 0 Then Exit Sub
                ' Adds one trailing column, which is hidden below. Together with hiding column 0
                ' and columns 11 onward, this leaves only columns 1 to 10 visible.
                .Cols += 1
                .ColHidden(0) = True
                For i = 11 To .Cols - 1
                    .ColHidden(i) = True
                Next
                .TextMatrix(0, 1) = "Patient"
                ' Widths are fractions of the grid width and add up to 0.99. For example, a 1000
                ' px grid gives Patient 180 px and each money column 50 px.
                .ColWidth(1) = CType(FlexCaisse.Width * 0.18, Integer)
                .TextMatrix(0, 2) = "Traitement"
                .ColWidth(2) = CType(FlexCaisse.Width * 0.2, Integer)
                .TextMatrix(0, 3) = "Etape"
                .ColWidth(3) = CType(FlexCaisse.Width * 0.16, Integer)
                .TextMatrix(0, 4) = "Médecin"
                .ColWidth(4) = CType(FlexCaisse.Width * 0.1, Integer)
                .TextMatrix(0, 5) = "Coût"
                .ColWidth(5) = CType(FlexCaisse.Width * 0.05, Integer)
                .TextMatrix(0, 6) = "Vers."
                .ColWidth(6) = CType(FlexCaisse.Width * 0.05, Integer)
                .TextMatrix(0, 7) = "Reste"
                .ColWidth(7) = CType(FlexCaisse.Width * 0.05, Integer)
                .TextMatrix(0, 8) = "Crédit"
                .ColWidth(8) = CType(FlexCaisse.Width * 0.05, Integer)
                .TextMatrix(0, 9) = "Heure"
                .ColWidth(9) = CType(FlexCaisse.Width * 0.05, Integer)
                .ColAlignment(9) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
                .TextMatrix(0, 10) = "Agent"
                .ColWidth(10) = CType(FlexCaisse.Width * 0.1, Integer)
                .RowHeight(0) = 30
                ' Columns 5 to 8 hold amounts. They are right-aligned with thousands grouping, so
                ' 12500 shows as 12,500 in the current culture's separators.
                For i = 5 To 8
                    .ColAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
                    .ColFormat(i) = "#,##0"
                Next
                .ColFormat(9) = "HH:mm"
                For i = 0 To .Cols - 1
                    .FixedAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
                    .SetCellStyle(0, i, style)
                Next
                ' Row count minus the header row gives the number of treatment lines shown.
                TxtCaisse5.Text = .Rows - 1
                .TopRow = 0
                .Row = 0
                .ColHidden(.Cols - 1) = True
                FlexCaisse.Focus()
            End If
            ' With column 0 merged, consecutive rows for the same agent show the name once.
            If MenuV2.Checked = True Then
                .MergeCol(0) = True
                .BackColorAlternate = Color.White : .GridColor = Color.LightBlue
                TxtCaisse5.Text = ""
                .ColHidden(3) = True
                .TextMatrix(0, 0) = "Agent"
                .ColWidth(0) = CType(FlexCaisse.Width * 0.35, Integer)
                .TextMatrix(0, 1) = "Médecin"
                .ColWidth(1) = CType(FlexCaisse.Width * 0.35, Integer)
                .TextMatrix(0, 2) = "Total"
                .ColWidth(2) = CType(FlexCaisse.Width * 0.3, Integer)
                .ColAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
                For i = 0 To .Cols - 1
                    .FixedAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
                Next
                ' Adds the Total column by implicit string-to-Double conversion, while the doctor
                ' view below uses Val.
                For i = 1 To .Rows - 1
                    recd += .TextMatrix(i, 2)
                Next
                .ColFormat(2) = "#,##0"
                ' The "#,##" format renders a zero total as an empty string.
                TxtCaisse4.Tag = Format(recd, "#,##")
            End If
            If MenuV3.Checked = True Then
                .BackColorAlternate = Color.White : .GridColor = Color.LightBlue
                .MergeCol(0) = True
                TxtCaisse5.Text = ""
                .TextMatrix(0, 0) = "Médecin"
                .ColWidth(0) = CType(FlexCaisse.Width * 0.2, Integer)
                ' The doctor name takes 20% and the other columns share the remaining 80%. For
                ' example, width 1000 and 5 columns gives 800 / 4 = 200 px each.
                If FlexCaisse.Cols > 2 Then
                    Dim gh = (FlexCaisse.Width * 0.8) / (FlexCaisse.Cols - 1)
                    For i = 1 To FlexCaisse.Cols - 1
                        FlexCaisse.ColWidth(i) = CType(gh, Integer)
                    Next
                End If
                For i = 0 To .Cols - 1
                    .FixedAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
                Next
                For i = 1 To .Rows - 1
                    ' The last column holds the row total. Val turns empty or non-numeric text
                    ' into 0, so such rows add nothing.
                    recd += Val(.TextMatrix(i, .Cols - 1).ToString)
                Next
                For i = 1 To .Cols - 1
                    .ColFormat(i) = "#,##0"
                Next

                TxtCaisse4.Tag = Format(recd, "#,##")
            End If
            .Row = 0
        End With
    End Sub

    ''' <summary>
    ''' Runs for every drawn cell, header excepted. A positive Reste (column 7) turns red, Vers.
    ''' (column 6) turns red when hidden column 13 holds any text, and column 6 shows image 0 only
    ''' when hidden column 14 equals 1. Otherwise the image is cleared so reused rows lose it.
    ''' </summary>
    Private Sub FlexCaisse_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles FlexCaisse.OwnerDrawCell
        Dim style = FlexCaisse.Styles.Add("NewStyle")
        style.ForeColor = Color.Red
        If e.Row = 0 Then Exit Sub
        If e.Col = 7 Then
            If Val(e.Text) > 0 Then
                FlexCaisse.SetCellStyle(e.Row, 7, style)
            End If
        End If
        If e.Col = 6 Then
            If FlexCaisse.TextMatrix(e.Row, 13) <> "" Then
                FlexCaisse.SetCellStyle(e.Row, 6, style)
            End If

        End If
        If e.Col = 6 Then
            If Val(FlexCaisse.TextMatrix(e.Row, 14)) = 1 Then
                FlexCaisse.SetCellImage(e.Row, 6, ImgList.Images(0))
            Else
                FlexCaisse.SetCellImage(e.Row, 6, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the outputs first so a day with no data shows zeros. It then sums non-deleted
    ''' payments for the chosen date, split by oldnum: 0 for cash, 1 for CIB, 2 for cheque.
    ''' </summary>
    Private Sub CaisseInfos()
        TxtCaisse4.Tag = "0"
        LblInfosTTL.Tag = "0" : LblInfosSoin.Text = "" : TxtCaisse6.Text = "0"
        Dim Vers As Double, vCIB As Double, vChk As Double : Dim Counter As Integer
        Dim dtt = TxtCaisse1.Value : Dim NR As Integer : LblInfosAAnom.Text = ""
        ' The date is written with FDT so it matches the text stored in Soins.dates.
        Dim SCP = "SELECT
        SUM(vers) AS TotalGeneral,
        SUM(CASE WHEN oldnum = 0 THEN vers ELSE 0 END) AS TotalEspeces,
        SUM(CASE WHEN oldnum = 1 THEN vers ELSE 0 END) AS TotalCIB,
        SUM(CASE WHEN oldnum = 2 THEN vers ELSE 0 END) AS TotalChk
        FROM Soins Where Soins.dates='" & (dtt.ToString(FDT)) & "' and del=0"
        ' Backslashes and single quotes are doubled before the doctor or agent filter is placed
        ' inside the SQL literal.
        If Trim(TxtCaisse2.Text) <> "" Then SCP &= " And soins.med='" & Replace(Replace(Trim(TxtCaisse2.Text), "\", "\\"), "'", "''") & "'"
        If Trim(TxtCaisse3.Text) <> "" Then SCP &= " And soins.agent='" & Replace(Replace(Trim(TxtCaisse3.Text), "\", "\\"), "'", "''") & "'"
        ' An aggregate query returns one row even when nothing matches. Its NULL sums become empty
        ' strings, which Val reads as 0.
        Conn(DataSRC, SCP) : RD.Read()
        If RD.HasRows Then
            TxtCaisse4.Tag = Val(RD(0).ToString) : Vers = Val(RD(1).ToString)
            vCIB = Val(RD(2).ToString) : vChk = Val(RD(3).ToString)
        End If
        Dim Res As Decimal
        ' The total becomes grouped text. For example, 12500 becomes "12,500" or "12 500"
        ' depending on culture.
        If Decimal.TryParse(TxtCaisse4.Tag, Res) Then
            TxtCaisse4.Tag = Res.ToString("N0")
        End If
        If Decimal.TryParse(Vers, Res) Then
            Vers = Res.ToString("N0")
        End If
        If Decimal.TryParse(vCIB, Res) Then
            vCIB = Res.ToString("N0")
        End If
        If Decimal.TryParse(vChk, Res) Then
            vChk = Res.ToString("N0")
        End If
        Dim frCulture As CultureInfo = CultureInfo.CurrentCulture
        ' The per-method breakdown is kept in the label's Tag as tab-separated text rather than
        ' shown directly.
        LblInfosTTL.Tag = "Espèce : " & CDec(Vers).ToString("N0", frCulture) & vbTab & "     CIB : " & CDec(vCIB).ToString("N0", frCulture) & vbTab & "     Chèque : " & CDec(vChk).ToString("N0", frCulture)

        'Infos à gauche 
        If MenuV1.Checked = True Then
            ' Detail view only: a blank agent in column 10 counts as not yet collected, and a
            ' negative Reste in column 7 means more was paid than the cost.
            For i = 1 To FlexCaisse.Rows - 1
                If Trim(FlexCaisse.TextMatrix(i, 10)) = "" Then
                    Counter += 1
                End If
                If Val(FlexCaisse.TextMatrix(i, 7)) < 0 Then NR += 1
            Next
            If Counter > 0 Then LblInfosSoin.Text = Counter & " Soins non encaissés."
            TxtCaisse6.Text = NR.ToString
            If NR > 0 Then LblInfosAAnom.Text = "Des encaissements supérieurs au coût total!"
        End If

    End Sub

    ''' <summary>
    ''' The theme is applied before anything else. A missing or invalid BV entry in the INI file
    ''' leaves ticket printing checked, because the exception is swallowed. Users other than type 1
    ''' may change the date only when BackCaisse is true.
    ''' </summary>
    Private Sub FrmCaisse_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DarkTheme.ApplyDarkTheme(Me)
        Me.Icon = FrmMain.Icon : RoundButton(CmdRef) : RoundButton(CmdBon) : RoundButton(CmdJrl)
        TxtCaisse1.Value = Date.Today : OpsTK.Checked = True
        Try
            OpsTK.Checked = CBool(ReadINI(LocalINI, "Print", "BV"))
        Catch ex As Exception
        End Try
        LoadCaisse() : IsDarkMode()
        If UserType <> 1 Then TxtCaisse1.Enabled = BackCaisse
    End Sub

    Private Sub IsDarkMode()
        If IsDark = True Then
            Label7.BackColor = DarkTheme.PanClr : Me.BackColor = DarkTheme.PanClr
        End If
    End Sub

    Private Sub CmdPlanning_Click(sender As Object, e As EventArgs)
        FrmRDV.Show() : FrmRDV.Focus() : Me.Close()
    End Sub

    Private Sub CmdOpenPat_Click(sender As Object, e As EventArgs)
        FrmPat.Show() : FrmPat.Focus() : Me.Close()
    End Sub

    ''' <summary>
    ''' A type 6 user closing this form ends the whole application with End. Everyone else goes back
    ''' to FrmPat.
    ''' </summary>
    Private Sub FrmCaisse_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If UserType = 6 Then
            End
        End If
        FrmPat.Show() : FrmPat.Focus()
    End Sub

    Private Sub CmdRef_Click(sender As Object, e As EventArgs) Handles CmdRef.Click
        LoadCaisse()
    End Sub

    ''' <summary>
    ''' The grid is made read-only on every click, and only Vers. (column 6) can be reopened. Users
    ''' not of type 3 may always edit it. Type 3 users may edit it only on today's date, and then
    ''' either when the amount is still zero or, with LockModifVers off, when the row's agent is
    ''' themselves.
    ''' </summary>
    Private Sub FlexCaisse_Click(sender As Object, e As EventArgs) Handles FlexCaisse.Click
        ' Both dates go through FDT text and back, which drops any time part so only the day is
        ' compared.
        Dim DSoin = CDate(TxtCaisse1.Value.ToString(FDT))
        Dim DateAcc = CDate(Date.Now.Date.ToString(FDT))
        With FlexCaisse
            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
            If .Row >= 0 Then
                If .Col = 6 Then
                    If UserType = 3 Then
                        If DSoin <> DateAcc Then Exit Sub
                        If Val(.TextMatrix(.Row, 6)) = 0 Then
                            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
                        ElseIf Not LockModifVers Then
                            ' `Not (a <> b)` holds only when the row's agent equals UserName.
                            If Not (.TextMatrix(.Row, 10) <> UserName) Then
                                .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
                            End If
                        End If
                    Else
                        .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub CmdJrl_Click(sender As Object, e As EventArgs) Handles CmdJrl.Click
        Try
            ' Opens the journal menu just below the button's bottom edge.
            MenuJournal.Show(CmdJrl, New Point(0, CmdJrl.Height))
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'affichage du menu: " & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CmdBon_Click(sender As Object, e As EventArgs) Handles CmdBon.Click
        BonVersCmd()
    End Sub


End Class
