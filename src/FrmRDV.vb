' Shows one practitioner's appointments for a Saturday-to-Friday week in FlexRDV, with one row per
' half-hour and one column per day, and shows all practitioners' appointments for the selected day
' in FlexRDVJ. LoadRDV is the single refresh path. SetSem writes the day headers and sets DS, then
' the grid is cleared, the Planning rows for the week are written as text, UserData (the
' appointment num) and cellColors entries, and FlexRDV_OwnerDrawCell paints from those colors.
' Every navigation handler sets SelD before calling LoadRDV, because the week is computed from
' SelD rather than from the calendar. Moving an appointment works by dragging or through the
' context menu. Either way the chosen num is kept in NumRDVDrag, and the update writes the target
' column's date and the target row's slot, then reloads.
Imports C1.Win.C1FlexGrid.Classic
Public Class FrmRDV
    ''' <summary>
    ''' Date the week is built around. SetSem, SetLblSem and LoadRDV derive the Saturday start from
    ''' it.
    ''' </summary>
    Dim SelD As DateTime
    Public RDVNPat As Integer
    ''' <summary>
    ''' Saturday of the displayed week. Grid column c maps to date DS + (c - 2) days, so column 2 is
    ''' Saturday and column 8 is Friday.
    ''' </summary>
    Dim DS As DateTime
    Dim CellClr As Drawing.Color
    ''' <summary>
    ''' Row whose hour and minute cells were last highlighted by hover, or -1 before any hover.
    ''' </summary>
    Dim LastRow As Integer = -1
    ''' <summary>
    ''' Row height in pixels, read from the INI key RDV/HR. An empty or non-numeric value gives 0
    ''' through Val, which is replaced by 20.
    ''' </summary>
    Dim RH As Integer = 30
    Dim isDragging As Boolean = False
    Dim sourceRow As Integer = -1
    Dim sourceCol As Integer = -1
    Dim NumOfRDV As Integer = 0
    ''' <summary>
    ''' Appointment num picked by a left mouse-down or by the "from" menu item. 0 means nothing is
    ''' picked, and every move path refuses to act on 0.
    ''' </summary>
    Dim NumRDVDrag As Integer = 0
    Dim NBCase As Integer = 0
    ''' <summary>
    ''' Fill color per grid cell, keyed "row|col" (for example "17|2"). Entries are never removed. A
    ''' key left from an earlier load matters only for a cell with text, and any cell given text in
    ''' the same pass also gets its key rewritten.
    ''' </summary>
    Private cellColors As New Dictionary(Of String, Color)

    ''' <summary>
    ''' Returns the named style, creating it if needed. The lookup is wrapped in Try because an
    ''' unknown name may throw instead of returning Nothing. This lets callers restyle the same name
    ''' on every reload without adding duplicates.
    ''' </summary>
    Private Function GetOrAddStyle(grid As C1.Win.C1FlexGrid.C1FlexGrid, name As String) As C1.Win.C1FlexGrid.CellStyle
        Dim cs As C1.Win.C1FlexGrid.CellStyle = Nothing
        Try
            cs = grid.Styles(name)  ' exception si absent (C1 lance en général)
        Catch
            cs = Nothing
        End Try
        If cs Is Nothing Then
            cs = grid.Styles.Add(name)
        End If
        Return cs
    End Function


    Private Sub FrmRDV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ApplyDarkTheme(Me)
        ' Row height is read before LoadLists, and the 0 fallback is applied after it.
        RH = Val(ReadINI(LocalINI, "RDV", "HR"))
        ' Binds the practitioner list first, because LoadRDV filters the week by TxtRdvMed.Text.
        LoadLists()


        If Val(RH) = 0 Then RH = 20
        Cld1.SelectedDate = Date.Now
        ' Splitter sits at the width of PanelEx3.
        SP1.SplitterDistance = PanelEx3.Width

        Cld1.DisplayMonth = Now
        Cld1.SelectedDate = Now
        SelD = Cld1.SelectedDate
        Cld1.TodayButtonVisible = True
        ' This first fill runs before FlexRdvInit, which is called from Shown, so the row
        ' formatting is applied after the data is already in the grid.
        LoadRDV()
        Cld1.Refresh()
        SetDark()

        ' ClrRDV = 0 colors appointments by their cfrm code through SetCellClr. Any other value
        ' colors them by appointment type through SetCellClrRDV.
        MenuClrRDV0.Checked = ClrRDV = 0
        MenuClrRDV1.Checked = Not MenuClrRDV0.Checked
    End Sub
    Private Sub FrmRDV_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        FlexRdvInit()
    End Sub

    ''' <summary>
    ''' Applies theme colors to the calendar, and only when IsDark is set. With the light theme the
    ''' calendar keeps its own colors.
    ''' </summary>
    Private Sub SetDark()

        If Not IsDark Then Exit Sub
        With Cld1
            .Colors.Day.BackColor = TxtBoxClr
            .Colors.Day.TextColor = TxtClr
            .Colors.DayLabel.BackColor = TxtBoxClr
            .Colors.TrailingDay.BackColor = TxtClr2
            .Colors.Weekend.BackColor = TxtBoxClr
            .Colors.WeekOfYear.BackColor = TxtBoxClr
        End With

    End Sub
    Private Sub LoadLists()
        ' DataSource is cleared before being reassigned so the list is rebound from ListMeds.
        TxtRdvMed.DataSource = Nothing
        TxtRdvMed.DataSource = ListMeds
        ' Defaults to the logged-in user. A non-empty MedRDV (the last practitioner chosen)
        ' replaces it on the next line.
        TxtRdvMed.Text = UserName

        ' For UserType 2 the practitioner choice is enabled or locked according to LockRDV. For
        ' other types it stays as designed.
        If UserType = 2 Then TxtRdvMed.Enabled = LockRDV
        If MedRDV.ToString <> "" Then TxtRdvMed.Text = MedRDV
    End Sub
    ''' <summary>
    ''' Lays out the week grid. Columns 0 and 1 hold the hour and the minutes of each half-hour row.
    ''' Columns 2 and up share the width left after those two 40-pixel columns, divided by 7 days.
    ''' </summary>
    Private Sub FlexRdvInit()
        If RH = 0 Then RH = 20
        Dim TS As New TimeSpan(0, 0, 0)
        Dim iRows, iCol, S As Integer
        With FlexRDV
            Dim styleX As C1.Win.C1FlexGrid.CellStyle = GetOrAddStyle(FlexRDV, "MyStyle")
            styleX.ForeColor = Color.Blue

            .ColWidth(0) = 40
            .ColWidth(1) = 40
            .RowHeight(0) = 40

            .ColAlignment(0) = AlignmentSettings.flexAlignCenterCenter
            .ColAlignment(1) = AlignmentSettings.flexAlignCenterCenter

            For iCol = 2 To .Cols - 1
                If iCol > 1 Then
                    .ColAlignment(iCol) = AlignmentSettings.flexAlignCenterCenter
                    ' The 80 subtracted here is the two 40-pixel time columns. For example, a
                    ' 780-pixel grid gives (780 - 80) / 7 = 100 per day.
                    .ColWidth(iCol) = (FlexRDV.Width - 80) / 7
                End If

                ' MergeCol on a day column lets vertically adjacent cells with identical text
                ' join, so an appointment spanning several rows draws as one block.
                .MergeCol(iCol) = True
                .FixedAlignment(iCol) = AlignmentSettings.flexAlignCenterCenter
            Next

            ' Row r starts (r - 1) * 30 minutes after midnight. S grows by 30 per row, so the
            ' minutes alternate ":00" and ":30", and the hour text is r / 2 - 1. Equal hour texts
            ' in column 0 merge into one label.
            For iRows = 1 To .Rows - 1
                .SetCellStyle(iRows, 0, styleX)


                .TextMatrix(iRows, 0) = Format(iRows / 2 - 1, "00")
                .RowHeight(iRows) = RH
                TS = New TimeSpan(0, S, 0)
                S = S + 30
                .TextMatrix(iRows, 1) = ": " & Format(TS.Minutes, "00")
                ' Rows 1 to 16 (00:00 to 07:30) are hidden, so the visible day starts at row 17,
                ' which is 08:00.
                If iRows < 17 Then .RowHidden(iRows) = True
            Next

            For S = 1 To 14
                .RowHidden(S) = True
            Next
            ' Row 1 yields -0.5 from the hour formula, so its label is forced to "00".
            .TextMatrix(1, 0) = "00"


            ' Custom merging joins only the columns flagged with MergeCol.
            .AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Custom
            .AllowMergingFixed = C1.Win.C1FlexGrid.AllowMergingEnum.Custom
            .MergeCol(0) = True

            .Refresh()

            .Row = 0
            .ScrollBars = ScrollBars.Vertical
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds both grids for SelD. X records the stage reached, so an error message shows where
    ''' the failure happened.
    ''' </summary>
    Public Sub LoadRDV()
        Me.Cursor = Cursors.WaitCursor
        Dim X As Object = 0
        Dim SUI As C1.Win.C1FlexGrid.CellRange
        Dim NH As Integer
        Dim ND As Integer
        Try
            ' Must run first. It writes the headers and sets DS, which the double-click and move
            ' handlers use to turn a column into a date.
            SetSem()
            X = 1
            If MedRDV.ToString <> "" Then TxtRdvMed.Text = MedRDV
            Dim styleX As C1.Win.C1FlexGrid.CellStyle = GetOrAddStyle(FlexRDV, "BoldStyle")
            ' The bold style is applied to filled cells only with the dark theme.
            styleX.Font = New Font(FlexRDV.Font, FontStyle.Bold)

            If FlexRDV.Rows < 2 Then Exit Sub
            X = 2
            With FlexRDV
                ' The grid is hidden during the cell-by-cell reset and refill, and made visible
                ' again at the end or at the early exit for an empty practitioner.
                .Visible = False
                For iRows As Integer = 1 To .Rows - 1
                    For iCol As Integer = 2 To FlexRDV.Cols - 1
                        X = 3
                        .TextMatrix(iRows, iCol) = ""
                        SUI = FlexRDV.GetCellRange(iRows, iCol)
                        ' Clearing UserData makes an emptied cell read as num 0, which the
                        ' double-click and drag handlers treat as "no appointment".
                        SUI.UserData = ""

                        .Cell(CellPropertySettings.flexcpPicture, iRows, iCol) = Nothing
                        If IsDark = False Then
                            .Cell(CellPropertySettings.flexcpBackColor, iRows, iCol) = Color.White
                        Else
                            .Cell(CellPropertySettings.flexcpBackColor, iRows, iCol) = TxtBoxClr
                        End If
                    Next

                    ' Rows before 08:00 are hidden again on every reload.
                    If iRows < 17 Then .RowHidden(iRows) = True
                Next

                X = 4
                LblrdvToday.Text = "0"
                If .Cols = 0 Then Exit Sub
                ' With no practitioner the week grid stays empty. Exit Try skips to the day pivot,
                ' which does not depend on the practitioner.
                If Trim(TxtRdvMed.Text) = "" Then .Visible = True : Exit Try

                Dim DTS As Date = SelD
                ' DayOfWeek runs from Sunday = 0 to Saturday = 6. Saturday maps to 0 and the other
                ' days to value + 1, giving the offset back to Saturday. For example, Wednesday
                ' (3) gives 4, so DS is the Saturday before and DE = DS + 6 is the Friday.
                Dim D As DayOfWeek = DTS.DayOfWeek
                If D = DayOfWeek.Saturday Then D = -1
                D = D + 1

                DS = DTS.AddDays(-D)
                Dim DE As Date = DTS.AddDays(6 - D)
                X = 5
                ' The RIGHT OUTER JOIN keeps Planning rows that have no matching patient; their
                ' patient text comes back empty. The filter limits rows to the Saturday-to-Friday
                ' range and to the chosen practitioner, with apostrophes doubled in the name.
                Dim SB As Object = "SELECT        Planning.num, Planning.codep, Patient.patient, Planning.rdv, Planning.drdv, Planning.hrdv, Planning.nd, Planning.nh, Planning.type, Planning.agent, Planning.obs, Planning.med, Planning.dr, Planning.cfrm
                         FROM            Patient RIGHT OUTER JOIN
                         Planning ON Patient.code = Planning.codep  where drdv>='" & DS.ToString(FDT) & "'  and drdv<='" & DE.ToString(FDT) & "' And Planning.med='" & Replace(TxtRdvMed.Text, "'", "''") & "'"

                Call Conn(DataSRC, SB)
                X = 6
                Do While RD.Read
                    X = 7
                    ' NH is the starting slot and ND the day index. RD(12) is dr in the select
                    ' list, the number of half-hour rows the appointment covers, and RD(13) is
                    ' cfrm.
                    NH = RD("NH")
                    ND = RD("ND")
                    Dim NP As Integer = RD(12)

                    Dim RI As String = RD("patient").ToString & vbCrLf & RD("rdv").ToString
                    Dim NCP As Object = RD("num")

                    ' Fills rows NH + 1 through NH + dr in column ND + 1. For example, NH = 16, ND
                    ' = 1 and dr = 2 fill rows 17 and 18 of column 2, which is Saturday from 08:00
                    ' to 09:00. The identical text then merges into one block.
                    For i As Integer = 1 To NP


                        ' Slots that would run past the last grid row are dropped instead of
                        ' raising an error.
                        If NH + i <= .Rows - 1 Then
                            SUI = FlexRDV.GetCellRange(NH + i, ND + 1)
                            ' Each covered cell carries the appointment num, so a click anywhere
                            ' in the block finds it.
                            SUI.UserData = NCP

                            Dim CellKey As String = $"{NH + i}|{ND + 1}"

                            If ClrRDV = 0 Then
                                ' The color is looked up per covered cell. In type mode this means
                                ' one database query per cell.
                                cellColors(CellKey) = SetCellClr(RD(13))
                            Else
                                Dim C As Integer = RD(13)
                                cellColors(CellKey) = SetCellClrRDV(RD("rdv"))
                            End If

                            ' The text is patient name and appointment type on two lines.
                            ' Identical text across the covered rows is what triggers the merge.
                            .TextMatrix(NH + i, ND + 1) = RI

                            If IsDark Then FlexRDV.SetCellStyle(NH + i, ND + 1, "BoldStyle")


                        End If
                    Next
                    X = 8
                Loop
                LoadIfosRDV()
                X = 9

                .Row = 0
                .Visible = True
            End With
        Catch ex As Exception
            ' The message ends with the stage number X.
            MsgBox(ex.Message + vbCrLf & X)
            Me.Cursor = Cursors.Default
        End Try
        ' Builds the day view: one column per practitioner with an appointment on the selected
        ' date, one row per nh, and patient plus type as the cell text. The SQL is dynamic because
        ' the column list comes from the data. QUOTENAME brackets each practitioner name, and @D
        ' is passed as a typed parameter to sp_executesql. When no practitioner has an appointment
        ' that day, RETURN ends the batch before any result set.
        Try
            Dim DT As DateTime = Cld1.SelectedDate
            Call ConnDT(DataSRC, "DECLARE @D date = '" & DT.ToString(FDT) & "';
                 DECLARE @cols NVARCHAR(MAX);
                 DECLARE @sql  NVARCHAR(MAX);
                 SELECT @cols = STRING_AGG(QUOTENAME(med), ',')
                 WITHIN GROUP (ORDER BY med)
                 FROM (
                     SELECT DISTINCT med
                     FROM Planning
                     WHERE drdv = @D
                       AND med IS NOT NULL
                       AND med <> ''
                 ) AS M;
                 IF @cols IS NULL
                 BEGIN
                     PRINT 'Aucun médecin pour cette date';
                     RETURN;
                 END;
                 SET @sql = '
                 SELECT nh, ' + @cols + '
                 FROM (
                     SELECT
                         nh,
                         med,
                         Patient + CHAR(13) + CHAR(10) + rdv AS Info
                     FROM Planning
                     WHERE drdv = @D
                       AND med IS NOT NULL
                       AND med <> ''''
                 ) AS src
                 PIVOT (
                     MAX(Info) FOR med IN (' + @cols + ')
                 ) AS pvt
                 ORDER BY nh;';
                 EXEC sp_executesql
                     @sql,
                     N'@D date',
                     @D;")


            ' The adapter runs the command CMD and fills Cono with its result.
            Dim adapter As New SqlClient.SqlDataAdapter(CMD)
            Dim Cono As New DataTable
            adapter.Fill(Cono)
            ' Appends one empty row at the bottom of the bound table. FlexRDVJRef skips it because
            ' its nh cell is empty.
            Dim newRow As DataRow = Cono.NewRow()
            Cono.Rows.Add(newRow)
            ' Binding the table sets the grid columns. FlexRDVJRef reads a grid with only 2
            ' columns as a day with no planning.
            FlexRDVJ.DataSource = Cono
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        TABRDV.TabPages(1).Text = "Planning du " & CDate(Cld1.SelectedDate.ToString)
        FlexRDVJRef()
        SetLblSem()
        SetDiffDT()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LoadIfosRDV()

    End Sub
    ''' <summary>
    ''' Shows the signed number of days from today to SelD. For example, three days ahead gives
    ''' "+3", two days back gives "-2", and today gives "0" because the else branch formats the
    ''' value without a sign.
    ''' </summary>
    Private Sub SetDiffDT()
        LblDiffDt.Text = "+0"
        Dim D As Integer = (SelD.Date - Date.Today).Days
        If D > 0 Then
            LblDiffDt.Text = "+" & D.ToString
        Else
            LblDiffDt.Text = D.ToString
        End If

    End Sub
    ''' <summary>
    ''' On tab index 1 (the day view) it shows the selected date. Otherwise it shows the
    ''' Saturday-to-Friday span and resets DS to its Saturday.
    ''' </summary>
    Private Sub SetLblSem()
        Dim D, SEM As Object
        If TABRDV.SelectedIndex = 1 Then
            LblSem.Text = "Planning de la journée du " & Cld1.SelectedDate
        Else
            ' Gives the same Saturday offset as LoadRDV. Saturday yields -7, which is changed to
            ' 0, Sunday yields -1, and Wednesday yields -4.
            D = 0 - SelD.DayOfWeek - 1
            If D = -7 Then D = 0
            SEM = "La semaine du  " & SelD.AddDays(D) & " au " & SelD.AddDays(D + 6)
            Dim DTest = SelD.AddDays(D)
            DS = DTest
            LblSem.Text = SEM
        End If
    End Sub
    ''' <summary>
    ''' Writes the seven day headers with their day of month and sets DS. Errors are swallowed, so
    ''' the headers may stay as they were.
    ''' </summary>
    Private Sub SetSem()
        Try
            Dim iDay As Integer
            Dim styleX As C1.Win.C1FlexGrid.CellStyle = GetOrAddStyle(FlexRDV, "HeadStyle")
            styleX.Font = New Font(FlexRDV.Font, FontStyle.Bold)
            styleX.ForeColor = Color.FromArgb(0, 76, 153)
            Dim style1 As C1.Win.C1FlexGrid.CellStyle = GetOrAddStyle(FlexRDV, "OrangeStyle")
            style1.Font = New Font(FlexRDV.Font, FontStyle.Bold)
            style1.ForeColor = Color.Orange


            iDay = 0 - SelD.DayOfWeek - 1
            If iDay = -7 Then iDay = 0
            Dim DT = SelD.AddDays(iDay)
            DS = DT
            With FlexRDV

                ' Column order is fixed as Saturday through Friday, matching the DS + (col - 2)
                ' mapping used elsewhere.
                .TextMatrix(0, 2) = "Samedi " & Format(SelD.AddDays(iDay), "dd")
                .TextMatrix(0, 3) = "Dimanche " & Format(SelD.AddDays(iDay + 1), "dd")
                .TextMatrix(0, 4) = "Lundi " & Format(SelD.AddDays(iDay + 2), "dd")
                .TextMatrix(0, 5) = "Mardi " & Format(SelD.AddDays(iDay + 3), "dd")
                .TextMatrix(0, 6) = "Mercredi " & Format(SelD.AddDays(iDay + 4), "dd")
                .TextMatrix(0, 7) = "Jeudi " & Format(SelD.AddDays(iDay + 5), "dd")
                .TextMatrix(0, 8) = "Vendredi " & Format(SelD.AddDays(iDay + 6), "dd")
                For iCOLS As Integer = 2 To .Cols - 1
                    ' Today's header is found by comparing its text with today's "dddd dd" string.
                    ' The match depends on the current culture producing the same French day names
                    ' written above.
                    If .TextMatrix(0, iCOLS).ToLower = Date.Today.ToString("dddd dd").ToLower Then
                        .SetCellStyle(0, iCOLS, style1)

                    Else
                        .SetCellStyle(0, iCOLS, styleX)
                        If IsDark = False Then
                            .CellForeColor = Color.Black
                        Else
                            .CellForeColor = TxtClr
                        End If


                    End If
                Next
            End With
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Maps a cfrm code to a fill color. -1 gets the theme background, 0 to 5 get fixed colors, and
    ''' any other value stays white. OwnerDrawCell only draws an outline for white.
    ''' </summary>
    Private Function SetCellClr(n) As Drawing.Color
        Dim CLR As New Drawing.Color
        CLR = Color.White
        Select Case n
            Case -1
                If IsDark = False Then
                    CLR = Color.White
                Else
                    CLR = DarkTheme.TxtBoxClr
                End If

            Case 0
                CLR = Color.FromArgb(233, 196, 106)
            Case 1
                CLR = Color.LightGreen
            Case 2
                CLR = Color.FromArgb(211, 211, 211)

            Case 3
                CLR = Color.FromArgb(69, 123, 157)
            Case 4
                CLR = Color.FromArgb(230, 57, 70)
            Case 5
                CLR = Color.FromArgb(108, 117, 125)
        End Select

        Return CLR
    End Function
    ''' <summary>
    ''' Looks up the color of appointment type RDV in ListSoin (types = 6), using a parameterized
    ''' query on its own connection. The stored integer is read as an ARGB value. A missing row, a
    ''' NULL or a failed query leaves white.
    ''' </summary>
    Private Function SetCellClrRDV(RDV As Object) As Color


        Dim CLR As Color = Color.White
        Dim sqlQuery As String = "SELECT color FROM ListSoin WHERE soin=@soin AND types=6"

        Try
            Using connection As New SqlClient.SqlConnection(DataSRC)
                connection.Open()

                Using command As New SqlClient.SqlCommand(sqlQuery, connection)
                    command.Parameters.AddWithValue("@soin", RDV)

                    Dim result As Object = command.ExecuteScalar()

                    If result IsNot Nothing AndAlso Not IsDBNull(result) Then
                        CLR = Color.FromArgb(Convert.ToInt32(result))
                    End If
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Erreur SQL : " & ex.Message)
        End Try
        Return CLR
    End Function
    ''' <summary>
    ''' Paints appointment cells as inset colored rectangles with text chosen for contrast. Cells
    ''' without a cellColors entry fall through to the grid's normal drawing, because e.Handled is
    ''' set only inside the branch.
    ''' </summary>
    Private Sub FlexRDV_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles FlexRDV.OwnerDrawCell
        ' Ne rien dessiner pour les colonnes ou lignes fixes
        If e.Col = 0 Or e.Col = 1 Or e.Row = 0 Then Exit Sub

        ' Vérifier si la case est vide
        If e.Text = "" Then Exit Sub

        Dim CellKey As String = $"{e.Row}|{e.Col}"
        Dim CellClr As Color = Color.White


        ' Récupérer le contenu depuis C1FlexGrid
        Dim CellValue As String = FlexRDV.TextMatrix(e.Row, e.Col)

        If cellColors.ContainsKey(CellKey) AndAlso CellValue <> "" Then
            CellClr = cellColors(CellKey)

            ' Dessiner un rectangle arrondi
            Dim rect As New Rectangle(e.Bounds.X + 2, e.Bounds.Y + 2, e.Bounds.Width - 5, e.Bounds.Height - 5)

            ' A white color gets only a Moccasin outline and no fill.
            If CellClr = Color.White Then
                Using borderPen As New Pen(Color.Moccasin, 2) ' Utilisation d'un Pen au lieu d'un Brush
                    e.Graphics.DrawRectangle(borderPen, rect)
                End Using
            Else
                Using fillBrush As New SolidBrush(CellClr)
                    e.Graphics.FillRectangle(fillBrush, rect)
                End Using

                ' Ajouter un contour avec un Pen
                Using outlinePen As New Pen(Color.FromArgb(150, CellClr), 2)
                    e.Graphics.DrawRectangle(outlinePen, rect)
                End Using
            End If

            ' Affichage du texte dans la cellule
            Dim TempValue As String = FlexRDV.Item(e.Row, e.Col)


            Using sf As New StringFormat()
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center

                ' Perceived brightness from weighted RGB. For example, LightGreen (144, 238, 144)
                ' gives 199.2, so the text is black. The color (230, 57, 70) gives 110.2, which is
                ' below 140, so the text is white.
                Dim brightness As Double = (CellClr.R * 299 + CellClr.G * 587 + CellClr.B * 114) / 1000
                Dim contrastAwareFontColor As Color = If(brightness < 140, Color.White, Color.Black)

                Using textBrush As New SolidBrush(contrastAwareFontColor)
                    e.Graphics.DrawString(TempValue, e.Style.Font, textBrush, rect, sf)
                End Using

            End Using

            e.Handled = True ' Empêcher le rendu par défaut

        End If

    End Sub

    ''' <summary>
    ''' Formats the bound day grid. Column 2 holds nh and is hidden, columns 0 and 1 receive the
    ''' hour and minutes computed from it, and columns 3 and up are the practitioner columns.
    ''' </summary>
    Private Sub FlexRDVJRef()
        With FlexRDVJ
            Dim styleX As C1.Win.C1FlexGrid.CellStyle = GetOrAddStyle(FlexRDVJ, "HeadStyle")
            styleX.Font = New Font(FlexRDVJ.Font, FontStyle.Bold)
            styleX.ForeColor = Color.FromArgb(0, 76, 153)
            Dim styleCol As C1.Win.C1FlexGrid.CellStyle = GetOrAddStyle(FlexRDVJ, "MyStyle")
            styleCol.ForeColor = Color.Blue

            If FlexRDVJ.Cols = 2 Then

                ' With no planning, column 0 spans the grid and shows the message in the header
                ' cell.
                .ColWidth(0) = .Width
                .TextMatrix(0, 0) = "Aucun planning cette journée"
                .SetCellStyle(0, 0, styleX)
            Else
                .TextMatrix(0, 0) = ""


                .ColHidden(2) = True


                Try

                    Dim W As Integer = 80
                    ' Row height is re-read from the INI here, so the RH field follows the stored
                    ' value after each reload.
                    RH = Val(ReadINI(LocalINI, "RDV", "HR"))
                    .ColHidden(2) = True
                    .ColWidth(0) = 40
                    .ColWidth(1) = 40
                    .RowHeight(0) = 40



                    .ColAlignment(0) = AlignmentSettings.flexAlignCenterCenter

                    ' W starts at 80 for the time columns and accumulates the widths each column
                    ' had before resizing. Each column is then autosized to its content.
                    For iCol = 3 To .Cols - 1
                        W = W + .ColWidth(iCol)
                        .ColAlignment(iCol) = AlignmentSettings.flexAlignCenterCenter

                        ' Division binds before the "- 2", so this is the width share minus 2
                        ' pixels. AutoSizeCol overrides it a few lines later.
                        .ColWidth(iCol) = (FlexRDVJ.Width - 80) / FlexRDVJ.Cols - 2

                        .MergeCol(iCol) = True
                        .FixedAlignment(iCol) = AlignmentSettings.flexAlignCenterCenter
                        .AutoSizeCol(iCol)
                        .SetCellStyle(0, iCol, styleX)
                    Next


                    For iRows = 1 To .Rows - 1
                        .SetCellStyle(iRows, 0, styleCol)
                        .RowHeight(iRows) = RH
                        ' Rows with an empty nh, such as the appended blank row, keep their time
                        ' cells empty.
                        If .TextMatrix(iRows, 2) <> "" Then

                            ' For example, nh = 16 gives 08:00, so the cells read "8" and ": 00".
                            ' The hour is not zero-padded here, unlike the week grid.
                            .TextMatrix(iRows, 0) = GetTimeFromNH(FlexRDVJ.TextMatrix(iRows, 2)).Hour
                            .TextMatrix(iRows, 1) = ": " & GetTimeFromNH(FlexRDVJ.TextMatrix(iRows, 2)).Minute.ToString("00")
                        End If

                    Next
                    .AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Custom
                    .AllowMergingFixed = C1.Win.C1FlexGrid.AllowMergingEnum.Custom
                    .MergeCol(0) = True


                    .ScrollBars = ScrollBars.Both
                    ' When the columns total less than the grid width, the space after the 80
                    ' pixels is shared equally among the Cols - 3 practitioner columns. For
                    ' example, a width of 880 with 5 columns gives 400 each.
                    If W < FlexRDVJ.Width Then
                        W = (FlexRDVJ.Width - 80) / (FlexRDVJ.Cols - 3)
                        For iCol = 3 To FlexRDVJ.Cols - 1
                            .ColWidth(iCol) = W
                        Next
                    End If

                    .Refresh()


                    FlexRDVJ.Row = 0
                Catch ex As Exception

                End Try
            End If
        End With
    End Sub
    ''' <summary>
    ''' Converts a half-hour slot number to a time of day. NH = 16 gives 08:00, and NH = 48 gives
    ''' midnight of the following day. Values outside 1 to 48 throw.
    ''' </summary>
    Public Function GetTimeFromNH(ByVal NH As Integer) As DateTime
        If NH < 1 OrElse NH > 48 Then
            Throw New ArgumentOutOfRangeException("NH", "NH doit être compris entre 1 et 48.")
        End If

        Return DateTime.Today.AddMinutes(NH * 30)
    End Function
    ''' <summary>
    ''' Draws each tab header itself: bold black text for the selected tab, regular gray text for
    ''' the others, on the system control background.
    ''' </summary>
    Private Sub TABRDV_DrawItem(sender As Object, e As DrawItemEventArgs) Handles TABRDV.DrawItem
        Dim tabCtl As TabControl = DirectCast(sender, TabControl)
        Dim currentTab As TabPage = tabCtl.TabPages(e.Index)
        Dim isSelected As Boolean = e.Index = tabCtl.SelectedIndex

        ' Définir le style de la police
        Dim tabFontStyle As FontStyle = If(isSelected, FontStyle.Bold, FontStyle.Regular)
        Using tabFont As New Font(tabCtl.Font, tabFontStyle)
            ' Fond de l'onglet
            e.Graphics.FillRectangle(SystemBrushes.Control, e.Bounds)

            ' Texte de l'onglet
            Dim textBrush As Brush = If(isSelected, Brushes.Black, Brushes.Gray)
            Dim tabFormat As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            e.Graphics.DrawString(currentTab.Text, tabFont, textBrush, e.Bounds, tabFormat)
        End Using
    End Sub
    Private Sub TabRDV_MouseDown(sender As Object, e As MouseEventArgs) Handles TABRDV.MouseDown
        ' Refreshes the label when a tab is clicked, because the text depends on which tab is
        ' selected.
        SetLblSem()
    End Sub
    Private Sub Cld1_ItemClick(sender As Object, e As EventArgs) Handles Cld1.ItemClick
        ' SelD is set before LoadRDV, since the week and its headers are derived from SelD.
        SelD = Cld1.SelectedDate
        LoadRDV()
    End Sub
    Private Sub CmdToday_Click(sender As Object, e As EventArgs) Handles CmdToday.Click
        Cld1.DisplayMonth = Now
        Cld1.SelectedDate = Now
        SelD = Cld1.SelectedDate
        LoadRDV()
    End Sub


    Private Sub CmdNexW_Click(sender As Object, e As EventArgs) Handles CmdNexW.Click
        ' Moves one week forward. DisplayMonth is updated too, so the calendar shows the month of
        ' the new date.
        Dim NDate As DateTime = Cld1.SelectedDate.AddDays(7)
        Cld1.DisplayMonth = NDate
        Cld1.SelectedDate = NDate
        SelD = Cld1.SelectedDate
        LoadRDV()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Moves one week back, the mirror of the next-week button.
        Dim NDate As DateTime = Cld1.SelectedDate.AddDays(-7)
        Cld1.DisplayMonth = NDate
        Cld1.SelectedDate = NDate
        SelD = Cld1.SelectedDate
        LoadRDV()
    End Sub

    Private Sub TxtRdvMed_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TxtRdvMed.SelectedIndexChanged
        ' The Focused check makes only user-driven changes reload the grid. Programmatic changes
        ' from LoadLists and LoadRDV leave the grid alone.
        If TxtRdvMed.Focused Then
            If Trim(TxtRdvMed.Text) <> "" Then
                If TxtRdvMed.Focus Then
                    If TxtRdvMed.Focused Then
                        ' Remembering the choice in MedRDV makes later loads and the next opening
                        ' of the form select the same practitioner.
                        MedRDV = TxtRdvMed.Text
                    End If


                    LoadRDV()

                End If
            End If
        End If
    End Sub


    Private Sub CmdCaisse_Click(sender As Object, e As EventArgs)
        FrmCaisse.ShowDialog()
    End Sub

    Private Sub CmdDosPat_Click(sender As Object, e As EventArgs)
        FrmPat.ShowDialog()
    End Sub

    Private Sub CmdDosPat_Click_1(sender As Object, e As EventArgs)
        FrmPat.Show()
        FrmPat.Focus()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing this form also raises Closed, which shows FrmPat again and reloads its patient data.
    ''' </summary>
    Private Sub CmdOpenPat_Click(sender As Object, e As EventArgs) Handles CmdOpenPat.Click
        FrmPat.Show()
        Me.Close()
        FrmPat.Enabled = True
        FrmPat.Focus()

    End Sub

    ''' <summary>
    ''' This form stays disabled while FrmInfoPat is open. The shared FromFrm is set to "RDV".
    ''' </summary>
    Private Sub CMDnewPat_Click(sender As Object, e As EventArgs) Handles CmdNewPat.Click
        FromFrm = "RDV"
        Me.Enabled = False
        FrmInfoPat.Show()
        FrmInfoPat.Focus()
    End Sub

    Private Sub CmdOpenAtt_Click(sender As Object, e As EventArgs) Handles CmdOpenAtt.Click

        ' ShowDialog blocks, so this form is hidden only after the dialog closes.
        FrmAtt2.ShowDialog()
        Me.Hide()
        FromFrm = "RDV"

    End Sub


    Private Sub CmdPrv_Click(sender As Object, e As EventArgs) Handles CmdPrv.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' UserType 7 ends the whole application when the form closes. Other users are returned to
    ''' FrmPat, which reloads its patient data.
    ''' </summary>
    Private Sub FrmRDV_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        If UserType = 7 Then End

        FrmPat.Show()
        FrmPat.LoadDosPat()
        FrmPat.Focus()

    End Sub
    ''' <summary>
    ''' Returns codep of the appointment at the given date, day index, slot and practitioner, or
    ''' NumPatRDV when there is none. Without a declared type the result is an Object.
    ''' </summary>
    Private Function GetPatNum(DT As DateTime, D As Integer, H As Integer, med As String)
        Dim SB As String = "Select codep from Planning where drdv ='" & DT.ToString(FDT) & "' AND nd =" & D & " AND nh=" & H & " and med='" & Replace(med, "'", "''") & "'"
        Call Conn(DataSRC, SB)
        RD.Read()
        If RD.HasRows Then
            GetPatNum = RD(0).ToString
        Else
            GetPatNum = NumPatRDV
        End If

    End Function
    ''' <summary>
    ''' Fills the two info boxes from columns 7 and 8 of the chosen practitioner's profile row, if
    ''' one exists.
    ''' </summary>
    Private Sub LoadInfoDoc()
        Dim SB As String = "Select * from profils where nom='" & Replace(TxtRdvMed.Text, "'", "''") & "'"
        Call Conn(DataSRC, SB)
        RD.Read()
        If RD.HasRows Then
            TxtInfo0.Text = RD(7).ToString
            TxtInfo1.Text = RD(8).ToString
        End If
    End Sub


    ''' <summary>
    ''' Opens FrmAddRDV for the clicked cell. Its UserData gives num, and num 0 means an empty cell.
    ''' Its column gives the date DS + (col - 2).
    ''' </summary>
    Private Sub FlexRDV_DoubleClick(sender As Object, e As EventArgs) Handles FlexRDV.DoubleClick

        If FlexRDV.MouseRow = 0 Then Exit Sub
        If FlexRDV.MouseCol < 2 Then Exit Sub
        If FlexRDV.MouseRow < 1 Then Exit Sub

        NumRDVDrag = 0
        If Trim(TxtRdvMed.Text) = "" Then
            MsgBox("Choisissez un praticien")
            Exit Sub
        End If
        With FlexRDV
            Dim SUI As C1.Win.C1FlexGrid.CellRange = .GetCellRange(.Row, .Col)
            FrmAddRDV.NumRDV = Val(SUI.UserData)
            FrmAddRDV.DTRdv.Text = DS.Date.AddDays(.Col - 2).ToString(FDT)
            FrmAddRDV.TxtMed.Text = TxtRdvMed.Text

        End With

        Me.Cursor = Cursors.Default
        ' Using the top row of the merged block means a double click anywhere in a multi-row
        ' appointment opens it at its starting slot. Subtracting 1 undoes the NH + 1 placement
        ' done by LoadRDV.
        FrmAddRDV.NH = toprow(FlexRDV.MouseRow, FlexRDV.MouseCol) - 1
        ' ND = column - 1 is the inverse of the ND + 1 column used when filling. For example,
        ' column 4 gives ND 3, which is Monday.
        FrmAddRDV.ND = FlexRDV.Col - 1
        FrmAddRDV.TxtH.Text = GetHeure(FrmAddRDV.NH)

        FrmAddRDV.ShowDialog()
    End Sub

    ''' <summary>
    ''' Top row of the merged range containing the cell. For a cell that is not merged, it is the
    ''' cell's own row.
    ''' </summary>
    Public Function toprow(ByVal R, ByVal C) As Integer
        toprow = FlexRDV.GetMergedRange(R, C).TopRow
    End Function
    ''' <summary>
    ''' Highlights the minutes cell of the hovered row and restores both time cells of the
    ''' previously hovered row. Leaving while still on the same row avoids restyling on every hover
    ''' event.
    ''' </summary>
    Private Sub FlexRDV_MouseHoverCell(sender As Object, e As EventArgs) Handles FlexRDV.MouseHoverCell
        ' Récupération des données de la cellule actuelle
        Dim MC As Integer = FlexRDV.MouseCol
        Dim MR As Integer = FlexRDV.MouseRow

        If MR = LastRow Then Exit Sub
        With Me.FlexRDV
            ' Réinitialiser l'ancienne ligne si nécessaire
            If LastRow >= 1 AndAlso LastRow < .Rows Then
                If IsDark = False Then
                    .Cell(CellPropertySettings.flexcpForeColor, LastRow, 0, LastRow, 0) = Color.Black
                    .Cell(CellPropertySettings.flexcpForeColor, LastRow, 1, LastRow, 1) = Color.Black
                Else
                    .Cell(CellPropertySettings.flexcpForeColor, LastRow, 0, LastRow, 0) = TxtClr
                    .Cell(CellPropertySettings.flexcpForeColor, LastRow, 1, LastRow, 1) = TxtClr

                End If

            End If

            ' Vérification et mise à jour si nécessaire
            If MC < 0 OrElse MR < 1 Then Exit Sub


            If IsDark = False Then

                .Cell(CellPropertySettings.flexcpForeColor, MR, 1, MR, 1) = System.Drawing.Color.Red


            Else
                .Cell(CellPropertySettings.flexcpForeColor, MR, 1, MR, 1) = TxtClr3
            End If
            ' Mise à jour de la ligne actuelle
            LastRow = MR
        End With
    End Sub

    ''' <summary>
    ''' A left press on a cell with an appointment starts a drag. A press on an empty cell finds num
    ''' 0 and cancels it.
    ''' </summary>
    Private Sub FlexRDV_MouseDown(sender As Object, e As MouseEventArgs) Handles FlexRDV.MouseDown
        If e.Button = MouseButtons.Left AndAlso FlexRDV.MouseRow >= 0 AndAlso FlexRDV.MouseCol >= 0 Then
            Dim tCol As Integer = FlexRDV.MouseCol
            Dim tRow As Integer = FlexRDV.MouseRow
            Dim SUI As C1.Win.C1FlexGrid.CellRange = FlexRDV.GetCellRange(tRow, tCol)
            NumRDVDrag = Val(SUI.UserData)
            isDragging = True

            If NumRDVDrag = 0 Then
                isDragging = False
                Me.Cursor = Cursors.Default
                Exit Sub
            End If


        End If

    End Sub

    ''' <summary>
    ''' While dragging, the cursor is a hand over empty cells and "No" over occupied ones. MouseUp
    ''' refuses drops onto occupied cells in the same way.
    ''' </summary>
    Private Sub FlexRDV_MouseMove(sender As Object, e As MouseEventArgs) Handles FlexRDV.MouseMove
        If isDragging Then
            Dim tCol As Integer = FlexRDV.MouseCol
            Dim tRow As Integer = FlexRDV.MouseRow
            Me.Cursor = Cursors.Hand
            If tRow >= 0 AndAlso tCol >= 0 AndAlso FlexRDV.TextMatrix(tRow, tCol) <> "" Then
                Me.Cursor = Cursors.No
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handles both the right-click menu and the end of a drag. The menu items are hidden first, so
    ''' only the ones that apply are shown.
    ''' </summary>
    Private Sub FlexRDV_MouseUp(sender As Object, e As MouseEventArgs) Handles FlexRDV.MouseUp
        MenuRDVDTo.Visible = False
        MenuRDVFrom.Visible = False

        With FlexRDV
            Dim destCol As Integer = .MouseCol
            Dim destRow As Integer = .MouseRow
            ' The target date comes from the column under the mouse, using the same DS + (col - 2)
            ' mapping as the headers.
            Dim DT As DateTime = DS.Date.AddDays(destCol - 2)
            .Row = destRow
            .Col = destCol

            If destRow < 1 Then Exit Sub
            If destCol < 2 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Right click shows "to" on an empty cell when an appointment is picked, and "from" on
            ' a filled cell. On an empty cell with nothing picked, no menu is shown.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                isDragging = False
                Me.Cursor = Cursors.Default

                If .TextMatrix(destRow, destCol) = "" And NumRDVDrag = 0 Then Exit Sub

                If .TextMatrix(destRow, destCol) = "" And NumRDVDrag <> 0 Then
                    MenuRDVDTo.Visible = True

                End If
                If .TextMatrix(destRow, destCol) <> "" Then
                    MenuRDVFrom.Visible = True

                End If

                MenuRDV.Show(MousePosition)
            Else

                Try


                    If NumRDVDrag = 0 Then
                        isDragging = False
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    If isDragging Then
                        ' Dropping onto any filled cell cancels the move. This includes the
                        ' appointment's own cell, so a click without movement changes nothing.
                        If .TextMatrix(destRow, destCol) <> "" Then
                            isDragging = False
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                        isDragging = False
                        Me.Cursor = Cursors.Default
                        Dim R = FlexRDV.MouseRow, C = FlexRDV.MouseCol

                        ' Appends the user, the timestamp and "Déplacement" to the agent history.
                        ' ISNULL makes the first entry start without a leading line break, because
                        ' NULL concatenated with text is NULL.
                        Dim AGT As String = Replace(UserName, "'", "''") & Date.Now.ToString("dd/MM/yyyy HH:mm") & " Déplacement"

                        If R >= 1 And C >= 0 Then


                            ' NH and ND are written as destination row - 1 and destination column
                            ' - 1, the inverse of the placement done by LoadRDV. The start moves
                            ' to the row under the mouse, not to a merged block's top.
                            Dim SB As String = "Update Planning set drdv='" & DT.ToString(FDT) & "',NH=" & destRow - 1 & ", ND=" & destCol - 1 & ",hrdv='" & GetHeure(destRow - 1) & "', agent= ISNULL(agent + CHAR(13)+CHAR(10), '') + '" & AGT & "' where num=" & NumRDVDrag

                            Using sqlConnection1 As New SqlClient.SqlConnection(DataSRC)
                                sqlConnection1.Open()
                                Using updCmd As New SqlClient.SqlCommand(SB, sqlConnection1)
                                    updCmd.ExecuteNonQuery()
                                End Using
                            End Using


                            ' After the update, the moved appointment is sent through WebRDVSend
                            ' with the practitioner's user type, and the grid reloads so the new
                            ' position appears.
                            GetMedApp(TxtRdvMed.Text)
                            Dim UT = GetUserType(TxtRdvMed.Text)
                            WebRDVSend(NumRDVDrag, UT)
                            NumRDVDrag = 0
                            isDragging = False
                            LoadRDV()

                        End If
                    End If


                Catch ex As Exception

                End Try

            End If
        End With
    End Sub

    ''' <summary>
    ''' Picks the appointment in the cell under the mouse as the one to move. MenuRDVDTo performs
    ''' the move later.
    ''' </summary>
    Private Sub MenuRDVFrom_Click(sender As Object, e As EventArgs) Handles MenuRDVFrom.Click
        Dim destCol As Integer
        Dim destRow As Integer
        Try
            destCol = FlexRDV.MouseCol
            destRow = FlexRDV.MouseRow
            Dim SUI As C1.Win.C1FlexGrid.CellRange = FlexRDV.GetCellRange(destRow, destCol)

            NumRDVDrag = Val(SUI.UserData)
            If NumRDVDrag = 0 Then isDragging = False

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Context-menu version of the drop. It writes the same date, slot, day and history as MouseUp,
    ''' for the cell under the mouse when the item is clicked.
    ''' </summary>
    Private Sub MenuRDVDTo_Click(sender As Object, e As EventArgs) Handles MenuRDVDTo.Click
        Dim DT As DateTime
        Dim sqlUpdateQuery As String
        Dim AGT As String
        Dim destCol As Integer
        Dim destRow As Integer
        Try
            If NumRDVDrag = 0 Then
                Exit Sub
            End If
            destCol = FlexRDV.MouseCol
            destRow = FlexRDV.MouseRow

            ' The date comes from the column, with the same mapping as the drag path.
            DT = DS.Date.AddDays(destCol - 2)

            AGT = Replace(UserName, "'", "''") & Date.Now.ToString("dd/MM/yyyy HH:mm") & " Déplacement"

            sqlUpdateQuery = "UPDATE Planning SET drdv='" & DT.ToString(FDT) & "', " &
                 "NH=" & destRow - 1 & ", " &
                 "ND=" & destCol - 1 & ", " &
                 "agent= ISNULL(agent + CHAR(13)+CHAR(10), '') + '" & AGT & "' " &
                 "WHERE num=" & NumRDVDrag

            Using sqlConn As New SqlClient.SqlConnection(DataSRC)
                sqlConn.Open()
                Using updCmd As New SqlClient.SqlCommand(sqlUpdateQuery, sqlConn)
                    updCmd.ExecuteNonQuery()
                End Using
                ' L'heure suit le nouveau créneau, comme au déplacement par glisser
                Using hCmd As New SqlClient.SqlCommand("UPDATE Planning SET hrdv=@H WHERE num=@N", sqlConn)
                    hCmd.Parameters.AddWithValue("@H", GetHeure(destRow - 1))
                    hCmd.Parameters.AddWithValue("@N", NumRDVDrag)
                    hCmd.ExecuteNonQuery()
                End Using
            End Using
            GetMedApp(TxtRdvMed.Text)
            WebRDVSend(NumRDVDrag, GetUserType(TxtRdvMed.Text))
            LoadRDV()
            ' The picked num is cleared only after the reload. A failure earlier in the Try leaves
            ' it set.
            NumRDVDrag = 0

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Menu checks are resynced from ClrRDV before the menu is shown at the cursor.
    ''' </summary>
    Private Sub CmdConfig_Click(sender As Object, e As EventArgs) Handles CmdConfig.Click
        MenuClrRDV0.Checked = ClrRDV = 0
        MenuClrRDV1.Checked = Not MenuClrRDV0.Checked
        MenuCfg.Show(MousePosition.X, MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Accepts a numeric height of 20 or more, stores it in the INI and in RH. Invalid input keeps
    ''' the old RH, but the rows are still re-applied. Rows before 08:00 are hidden again after the
    ''' heights change.
    ''' </summary>
    Private Sub MenuCfgHR_Click(sender As Object, e As EventArgs) Handles MenuCfgHR.Click
        Dim R As String
        R = InputBox("Saisissez la hauteur des cellules (minimum 20) :", "Configuration", ReadINI(LocalINI, "RDV", "HR"))
        If R <> "" Then
            If IsNumeric(R) Then
                If Val(R) >= 20 Then
                    WriteINI(LocalINI, "RDV", "HR", R)
                    RH = R
                End If
            End If
            With FlexRDV
                For iRows = 1 To .Rows - 1
                    .RowHeight(iRows) = RH
                    If iRows < 17 Then
                        .RowHidden(iRows) = True
                    End If

                Next
                .Refresh()
            End With
        End If
    End Sub

    Private Sub MenuCfgRDVJ_Click(sender As Object, e As EventArgs)
        LoadRDV()
    End Sub

    Private Sub MenuCfgRDVS_Click(sender As Object, e As EventArgs)
        LoadRDV()
    End Sub

    ''' <summary>
    ''' Persists status-based coloring under ColorConfirm and reloads so the new colors are applied.
    ''' </summary>
    Private Sub MenuClrRDV0_Click(sender As Object, e As EventArgs) Handles MenuClrRDV0.Click

        WriteINI(LocalINI, "RDV", "ColorConfirm", "0")
        ClrRDV = 0
        MenuClrRDV1.Checked = False
        MenuClrRDV0.Checked = True
        LoadRDV()
    End Sub

    ''' <summary>
    ''' Persists type-based coloring and reloads. The lookup then costs one query per filled cell.
    ''' </summary>
    Private Sub MenuClrRDV1_Click(sender As Object, e As EventArgs) Handles MenuClrRDV1.Click
        WriteINI(LocalINI, "RDV", "ColorConfirm", "1")
        ClrRDV = 1
        MenuClrRDV1.Checked = True
        MenuClrRDV0.Checked = False
        LoadRDV()

    End Sub

    Private Sub CmdCallPickUP_Click(sender As Object, e As EventArgs)
        MenuPickUP.Show(MousePosition.X, MousePosition.Y)
    End Sub


    ''' <summary>
    ''' Keeps PN2 as wide as the form.
    ''' </summary>
    Private Sub FrmRDV_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        PN2.Width = Me.Width
    End Sub

    Private Sub PN2_Click(sender As Object, e As EventArgs) Handles PN2.Click
        PN2.Width = Me.Width
    End Sub
    ''' <summary>
    ''' Returns a new bitmap with the image scaled to the given size. The caller owns the bitmap.
    ''' </summary>
    Private Function ResizeImage(img As Image, imgWidth As Integer, imgHeight As Integer) As Image
        Dim bmp = New Bitmap(imgWidth, imgHeight)
        Using gp = Graphics.FromImage(bmp)
            gp.DrawImage(img, 0, 0, imgWidth, imgHeight)
        End Using
        Return bmp
    End Function
    ''' <summary>
    ''' Builds a rounded rectangle from four corner arcs, taken clockwise from the top left.
    ''' CloseFigure adds the straight edge back to the start.
    ''' </summary>
    Private Function GetRoundedRectPath(rect As Rectangle, radius As Integer) As System.Drawing.Drawing2D.GraphicsPath
        Dim path As New System.Drawing.Drawing2D.GraphicsPath()
        Dim diameter As Integer = radius * 2
        path.StartFigure()
        path.AddArc(rect.Left, rect.Top, diameter, diameter, 180, 90)
        path.AddArc(rect.Right - diameter, rect.Top, diameter, diameter, 270, 90)
        path.AddArc(rect.Right - diameter, rect.Bottom - diameter, diameter, diameter, 0, 90)
        path.AddArc(rect.Left, rect.Bottom - diameter, diameter, diameter, 90, 90)
        path.CloseFigure()
        Return path
    End Function

    Private Sub FlexRDV_Click(sender As Object, e As EventArgs) Handles FlexRDV.Click

    End Sub

    ''' <summary>
    ''' Resynchronises one practitioner with the remote service. After GetMedApp, both IdClinic and
    ''' IdMed must be non-empty and the access check must pass. It then deletes the practitioner's
    ''' remote appointments and re-sends each local one dated from 30 days ago onward, advancing the
    ''' progress bar.
    ''' </summary>
    Private Async Sub CmdCfgRDV_Click(sender As Object, e As EventArgs) Handles CmdCfgRDV.Click

        GetMedApp(TxtRdvMed.Text)

        If Trim(IdClinic.ToString) <> "" AndAlso Trim(IdMed.ToString) <> "" Then

            If Await CheckAccessAsync(IdClinic, IdMed) Then
                Await DeleteRdvByMedAsync(IdMed)
                Prof1.Visible = True
                Dim i As Integer = 0
                Dim LisN As New List(Of String)
                Dim SB As String = "Select num from planning where med='" & Replace(TxtRdvMed.Text, "'", "''") & "' AND Planning.drdv >= DATEADD(day, -30, CAST(GETDATE() AS DATE))"

                Call Conn(DataSRC, SB)
                ' Every num is collected and the reader is finished before any send is awaited.
                ' This keeps the reader from staying open across the awaits.
                While RD.Read
                    LisN.Add(RD(0).ToString)
                End While
                con.Close()
                Prof1.Minimum = 0
                Prof1.Maximum = LisN.Count
                Prof1.Value = 0
                For Each Num In LisN
                    Await WebRDVSendAll(Num)
                    i += 1
                    Prof1.Value = i
                Next
                Prof1.Visible = False
                ' i counts the nums processed. A send that fails shows its error inside
                ' WebRDVSendAll and is still counted.
                MsgBox($"{i} Rendez-vous synchronisés")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sends one appointment num with the current practitioner's user type, looked up again on each
    ''' call. Errors are shown here and not rethrown, so a bulk loop continues with the next num.
    ''' </summary>
    Public Async Function WebRDVSendAll(X As String) As Task
        Try

            Dim UT = GetUserType(TxtRdvMed.Text)

            Await SendUpsertAsync(IdClinic, IdMed, X, UT)

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WebRDVSend : ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
End Class
