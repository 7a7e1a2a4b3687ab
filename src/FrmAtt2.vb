' Shows today's waiting-room queue from the Attente table, either for one doctor or for all
' doctors, and lets the user open a patient's file, call or un-call a patient, or remove an entry.
' LoadListAtt starts BKWorker, which runs the query off the UI thread. The completion handler
' binds the result to FlexAtt, and FlexPatRef then auto-selects the first row. Selecting a row
' runs GetPatientinfo, which fills the detail labels and the shared fields NumAttPat, NumAtt and
' CallAt. The call toggle, the open actions and ColorLabelPat all read those fields, so a row must
' be loaded before they do anything.
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid.Classic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class FrmAtt2
    ''' <summary>
    ''' Holds Attente.codep of the selected entry, which is passed to FrmPat as NPAT. An empty
    ''' string means nothing is selected, and every open or call action exits early in that case.
    ''' </summary>
    Dim NumAttPat = ""
    ''' <summary>
    ''' Holds Attente.num of the selected entry, which is the key used by the call toggle's UPDATE.
    ''' </summary>
    Dim NumAtt = ""
    ''' <summary>
    ''' Mirrors Attente.inrdv as the string "1" or "0". The value "1" means the patient is currently
    ''' being called, and it drives ColorLabelPat.
    ''' </summary>
    Dim CallAt = ""
    ''' <summary>
    ''' CP1 and CP2 are the normal gradient colours of PanelPat, which ColorLabelPat restores
    ''' whenever the selected entry is not being called.
    ''' </summary>
    Dim CP1 As Color = Color.FromArgb(45, 100, 217)
    Dim CP2 As Color = Color.FromArgb(70, 183, 236)
    Private WithEvents menuMed As New ContextMenuStrip()
    ''' <summary>
    ''' Resets the selection state and the detail labels, so the actions that test NumAttPat do
    ''' nothing until GetPatientinfo loads a row.
    ''' </summary>
    Private Sub VideChamp()
        CallAt = ""
        NumAtt = ""
        NumAttPat = ""
        LblP1.Text = ""
        LblP2.Text = ""
        LblP3.Text = ""
        LblP0.Text = ""

    End Sub
    ''' <summary>
    ''' TxtMed2 doubles as the doctor filter. It defaults to the logged-in user name, but user type
    ''' 3 starts on the "Tous les medecins" sentinel that BKWorker_DoWork recognises as "every
    ''' doctor".
    ''' </summary>
    Private Sub FrmAtt2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DarkTheme.ApplyDarkTheme(Me)
        If PublicVar.IsDark = True Then
            TxtMed2.BackColor = DarkTheme.PanClr
            lblTime.BackColor = DarkTheme.PanClr

        End If
        Me.Icon = FrmMain.Icon
        TxtMed2.Text = PublicVar.UserName
        If PublicVar.UserType = 3 Then
            TxtMed2.Text = "Tous les medecins"
        End If
        LoadListAtt()

        ' Attaching the handler to each child of PanelPat lets a double-click anywhere on the
        ' detail labels open the selected patient's file.
        For Each pnc As Control In PanelPat.Controls
            AddHandler pnc.DoubleClick, AddressOf PanelChild_DoubleClick
        Next pnc
    End Sub


    ''' <summary>
    ''' Follows the same open sequence as ListPat_DoubleClick and MenuAttOpen_Click: check that the
    ''' patient record still exists, pass the code to FrmPat, reload its file, then close this form.
    ''' The three copies must be kept in step.
    ''' </summary>
    Private Sub PanelChild_DoubleClick(sender As Object, e As EventArgs)
        If NumAttPat.ToString() = "" Then Exit Sub
        If PatExist(NumAttPat) = False Then
            MsgBox("Ce dossier du patient a été supprimé !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        FrmPat.NPAT = NumAttPat
        FrmPat.Show()
        FrmPat.Enabled = True
        FrmPat.TimeOpen = Date.Now
        FrmPat.LoadDosPat()
        Me.Close()
    End Sub


    ''' <summary>
    ''' Keeps panel 1 at 70% of the width, clamped between its minimum and the space left after
    ''' panel 2's minimum. For example, width 1000, splitter 4, minimums 300 and 200 give a desired
    ''' 700 and a ceiling of 796, so 700 is used. At width 400 the ceiling is 196, which is below
    ''' 300, so 300 is used. Any exception raised while setting SplitterDistance is ignored.
    ''' </summary>
    Private Sub SplitC1_Resize(sender As Object, e As EventArgs) Handles SplitC1.Resize
        Try
            Dim desiredWidth As Integer = CInt(SplitC1.Width * 0.7)

            ' Ensure panel1 width stays within allowed values
            Dim panel1MinWidth As Integer = SplitC1.Panel1MinSize
            Dim panel2MinWidth As Integer = SplitC1.Panel2MinSize

            ' Check if the desired width is less than the minimum width of panel2
            Dim calculatedWidth As Integer = SplitC1.Width - SplitC1.SplitterWidth - panel2MinWidth
            If calculatedWidth < panel1MinWidth Then
                desiredWidth = panel1MinWidth ' Prevent overlap
            Else
                ' If not, just set it to the desired width
                desiredWidth = Math.Max(panel1MinWidth, Math.Min(desiredWidth, calculatedWidth))
            End If
            SplitC1.SplitterDistance = desiredWidth

        Catch ex As Exception

        End Try

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Refreshes the on-screen clock in 24-hour format.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        lblTime.Text = Date.Now.ToString("HH:mm:ss")
    End Sub


    ''' <summary>
    ''' Hides the grid and clears the current selection before the background load. FlexPatRef shows
    ''' the grid again. If the worker is already running, this request is dropped rather than
    ''' queued.
    ''' </summary>
    Private Sub LoadListAtt()
        VideChamp()
        FlexAtt.Redraw = RedrawSettings.False
        FlexAtt.Visible = False
        If Not BKWorker.IsBusy = True Then BKWorker.RunWorkerAsync(TxtMed2.Text.Trim())
        FlexAtt.Redraw = RedrawSettings.True
    End Sub


    ''' <summary>
    ''' Runs on the worker thread, so the doctor filter arrives through e.Argument instead of being
    ''' read from TxtMed2. Each row carries a running number by arrival time, a CRLF-joined display
    ''' text, codep, num, and minutes waited. The grid code reads these as columns 0 to 4.
    ''' </summary>
    Private Sub BKWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles BKWorker.DoWork
        Dim Med As String = CStr(e.Argument)
        Dim dt As New DataTable()
        Dim SSQL As String
        Dim SqlText As String = ""

        Using sqlConnection As New SqlConnection(PublicVar.DataSRC)
            Using sqlCommand As New SqlCommand()
                sqlCommand.Connection = sqlConnection

                ' The all-doctors text also appends the doctor name after the appointment field.
                ' Only the single-doctor query filters on @Med.
                If Med = "Tous les medecins" Then
                    SSQL = "SELECT 
                       ROW_NUMBER() OVER (ORDER BY Attente.hin) AS Numero, 
                       Attente.pat + CHAR(13) + CHAR(10) + 
                       Concat (Attente.rdv, ' ' , attente.med) + CHAR(13) + CHAR(10) + 
                       ISNULL(CONVERT(VARCHAR(8), LEFT(Planning.hrdv, 5), 108), 'Sans RDV') + CHAR(13) + CHAR(10) + 
                       CONVERT(VARCHAR(5), Attente.hin, 108) + ' (' + 
                       CAST(DATEDIFF(minute, Attente.hin, GETDATE()) AS VARCHAR(10)) + ' min)' AS MinutesDifference ,
                       Attente.codep, 
                       Attente.num,
                       CAST(DATEDIFF(minute, Attente.hin, GETDATE()) AS VARCHAR(10)) 
                       FROM Attente 
                       LEFT OUTER JOIN Planning ON Attente.codep = Planning.codep AND CAST(Attente.hin AS DATE) = CAST(Planning.drdv AS DATE) 
                       WHERE CONVERT(date, Attente.hin) = CONVERT(date, GETDATE()) 
                       ORDER BY Attente.hin"
                Else
                    SSQL = "SELECT ROW_NUMBER() OVER (ORDER BY Attente.hin) AS Numero, 
                       Attente.pat + CHAR(13) + CHAR(10) + 
                       Attente.rdv + CHAR(13) + CHAR(10) + 
                       ISNULL(CONVERT(VARCHAR(8), LEFT(Planning.hrdv, 5), 108), 'Sans RDV') + CHAR(13) + CHAR(10) + 
                       CONVERT(VARCHAR(5), Attente.hin, 108) + ' (' + 
                       CAST(DATEDIFF(minute, Attente.hin, GETDATE()) AS VARCHAR(10)) + ' min)' AS MinutesDifference ,
                       Attente.codep,
                       Attente.num,
                       CAST(DATEDIFF(minute, Attente.hin, GETDATE()) AS VARCHAR(10)) 
                       FROM Attente 
                       LEFT OUTER JOIN Planning ON Attente.codep = Planning.codep AND CAST(Attente.hin AS DATE) = CAST(Planning.drdv AS DATE) 
                       WHERE CONVERT(date, Attente.hin) = CONVERT(date, GETDATE()) AND Attente.med = @Med 
                       ORDER BY Attente.hin"
                End If

                ' @Med is added in both branches, but only the single-doctor SQL references it.
                sqlCommand.Parameters.AddWithValue("@Med", Med)
                sqlCommand.CommandText = SSQL
                SqlText = SSQL

                Dim sqlAdapter As New SqlDataAdapter(sqlCommand)
                sqlAdapter.Fill(dt)
            End Using
        End Using
        ' Returns an anonymous object. The completion handler reads it late-bound by its property
        ' names, so those names must match on both sides.
        e.Result = New With {.DataTable = dt, .SqlText = SqlText}
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork. On a query error the grid stays hidden and only the
    ''' message is shown.
    ''' </summary>
    Private Sub BKWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BKWorker.RunWorkerCompleted
        ' Check if there was an error
        If e.Error IsNot Nothing Then
            ' Display the error message
            MessageBox.Show("Error: " & e.Error.Message)
        Else
            Dim result = e.Result
            Dim dt As DataTable = result.DataTable
            Dim SqlText As String = result.SqlText

            ' Update UI from DataTable
            FlexAtt.DataSource = dt
            FlexAtt.Refresh()

            FlexPatRef()
        End If
    End Sub
    ''' <summary>
    ''' Leaves only columns 0 (badge) and 1 (multi-line text) visible, and gives column 1 70% of the
    ''' grid width. It then selects row 0 and loads its details, so the detail panel always reflects
    ''' the first queued patient after a reload.
    ''' </summary>
    Private Sub FlexPatRef()
        With FlexAtt
            .Refresh()
            .Visible = True
            .ColHidden(2) = True
            .ColWidth(1) = FlexAtt.Width * 0.7
            .ColAlignment(1) = AlignmentSettings.flexAlignLeftCenter
            TxtFileAtt.Text = "File d'attente " & .Rows.ToString("# ##0") & " trouvés"

            For i = 2 To .Cols - 1
                .ColHidden(i) = True
            Next
        End With
        FlexAtt.Visible = True
        If FlexAtt.Rows > 0 Then
            FlexAtt.Row = 0
            ListPat_Click(FlexAtt, EventArgs.Empty)
        End If
    End Sub
    ''' <summary>
    ''' Draws column 0 as a coloured disc with the queue number in white. The colour comes from the
    ''' minutes in column 4: under 30 is green, 30 to 60 is orange, and above 60 is red. So 45 gives
    ''' orange and 61 gives red. Unparsable minutes count as 0, which gives green.
    ''' </summary>
    Private Sub ListPat_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles FlexAtt.OwnerDrawCell
        If e.Col = 0 Then
            Try
                e.DrawCell(C1.Win.C1FlexGrid.DrawCellFlags.Background Or C1.Win.C1FlexGrid.DrawCellFlags.Border)
                Dim numbers As Integer
                If Not Integer.TryParse(e.Text, numbers) Then
                    numbers = 0
                End If
                Dim minutesDifference As Double
                Double.TryParse(FlexAtt.TextMatrix(e.Row, 4), minutesDifference)
                Dim circleColor As Color
                If minutesDifference < 30 Then
                    circleColor = Color.Green
                ElseIf minutesDifference >= 30 AndAlso minutesDifference <= 60 Then
                    circleColor = Color.Orange
                Else
                    circleColor = Color.Red
                End If
                Dim cellBounds As Rectangle = e.Bounds
                ' The disc diameter is half the cell's shorter side, centred in the cell. An 80×60
                ' cell gives a 30-pixel disc offset by 25 and 15.
                Dim circleDiameter As Integer = Math.Min(cellBounds.Width, cellBounds.Height) \ 2
                Dim circleBounds As New Rectangle(cellBounds.X + (cellBounds.Width - circleDiameter) \ 2,
                                                  cellBounds.Y + (cellBounds.Height - circleDiameter) \ 2,
                                                  circleDiameter, circleDiameter)
                Using brush As New SolidBrush(circleColor)
                    e.Graphics.FillEllipse(brush, circleBounds)
                End Using
                Using font As New Font("Segoe UI", 14, FontStyle.Bold)
                    Using stringFormat As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                        Using textBrush As New SolidBrush(Color.White)
                            e.Graphics.DrawString(numbers.ToString(), font, textBrush, circleBounds, stringFormat)
                        End Using
                    End Using
                End Using
                e.Handled = True
            Catch ex As Exception
                MessageBox.Show("Error drawing circle: " & ex.Message)
            End Try
        End If

        ' Column 1 holds CRLF-separated lines built by the query. The first line, the patient
        ' name, is drawn bold and the remaining lines in the grid font, each stacked by its
        ' measured height.
        If e.Col = 1 Then
            Try
                Dim CellText As String = e.Text
                ' Blanking e.Text before DrawCell paints only the background, so the raw
                ' multi-line text is not drawn underneath the custom lines.
                e.Text = ""
                Dim lines As String() = CellText.Split(New String() {vbCrLf}, StringSplitOptions.None)

                ' Font settings
                Dim baseFont As Font = New Font(FlexAtt.Font.Name, FlexAtt.Font.Size)
                Dim boldFont As Font = New Font(FlexAtt.Font.Name, FlexAtt.Font.Size, FontStyle.Bold)
                Dim myBrush As SolidBrush = New SolidBrush(FlexAtt.ForeColor)
                Dim myBrush2 As SolidBrush = New SolidBrush(Color.LightYellow)
                Dim pen1 As Pen = New Pen(Color.Black)
                Dim padding As Integer = 5

                Dim rect As RectangleF = New RectangleF(e.Bounds.Left, e.Bounds.Top, e.Bounds.Width, e.Bounds.Height)
                ' Draw background
                e.DrawCell()

                Dim y As Single = e.Bounds.Top + padding

                ' Draw first line with padding
                If lines.Length > 0 Then
                    e.Graphics.DrawString(lines(0), boldFont, myBrush, e.Bounds.Left + padding, y)
                    y += e.Graphics.MeasureString(lines(0), boldFont).Height
                End If

                ' Draw other lines with padding
                For i As Integer = 1 To lines.Length - 1
                    e.Graphics.DrawString(lines(i), baseFont, myBrush, e.Bounds.Left + padding, y)
                    y += e.Graphics.MeasureString(lines(i), baseFont).Height
                Next
                baseFont.Dispose()
                boldFont.Dispose()
                myBrush.Dispose()
                myBrush2.Dispose()
                pen1.Dispose()
                e.Handled = True

            Catch ex As Exception
                MessageBox.Show("Error loading data: " & ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' N is the Attente.num from grid column 3. It is embedded in the SQL with single quotes
    ''' doubled, and the query is restricted to today's entries. When no row matches, the fields
    ''' stay empty from VideChamp. ColorLabelPat still runs, so the panel reverts to the normal
    ''' colours.
    ''' </summary>
    Private Sub GetPatientinfo(ByVal N)
        VideChamp()

        PublicVar.SSQL = "SELECT  
                Attente.pat,
                Attente.rdv,
                ISNULL(CONVERT(VARCHAR(8), LEFT(Planning.hrdv, 5), 108), 'Sans RDV'),
                CAST(DATEDIFF(minute, Attente.hin, GETDATE()) AS VARCHAR(10)) + ' min' AS MinutesDifference ,
                Attente.codep, Attente.num , Attente.inrdv
                FROM Attente 
                LEFT OUTER JOIN Planning ON Attente.codep = Planning.codep AND CAST(Attente.hin AS DATE) = CAST(Planning.drdv AS DATE) 
                WHERE CONVERT(date, Attente.hin) = CONVERT(date, GETDATE()) AND Attente.num='" & Replace(CStr(N), "'", "''") & "'" &
                " ORDER BY Attente.hin"
        ' Conn is expected to open PublicVar.RD on PublicVar.SSQL. Only the first row is read.
        Conn(PublicVar.DataSRC, PublicVar.SSQL)
        PublicVar.RD.Read()
        If PublicVar.RD.HasRows Then
            ' Reader columns 6, 5 and 4 are inrdv, num and codep, in the order of the SELECT list
            ' above.
            CallAt = PublicVar.RD(6)
            NumAtt = PublicVar.RD(5)
            NumAttPat = PublicVar.RD(4)
            LblP0.Text = PublicVar.RD(0)
            LblP1.Text = PublicVar.RD(1)
            LblP2.Text = PublicVar.RD(2)
            LblP3.Text = "Temps d'attente : " & PublicVar.RD(3)

        End If
        ColorLabelPat()
    End Sub
    ''' <summary>
    ''' Every grid click reloads the details from the database rather than from the grid, so the
    ''' waiting time shown is recomputed at click time.
    ''' </summary>
    Private Sub ListPat_Click(sender As Object, e As EventArgs) Handles FlexAtt.Click
        With FlexAtt
            If .Row < 0 Then Exit Sub
            GetPatientinfo(.TextMatrix(.Row, 3))
        End With
    End Sub
    ''' <summary>
    ''' Reloads the details for the clicked row first, so NumAttPat matches that row before the
    ''' patient file is opened.
    ''' </summary>
    Private Sub ListPat_DoubleClick(sender As Object, e As EventArgs) Handles FlexAtt.DoubleClick
        With FlexAtt
            If .Row < 0 Then Exit Sub
            GetPatientinfo(.TextMatrix(.Row, 3))
            If NumAttPat.ToString() = "" Then Exit Sub
            If PatExist(NumAttPat) = False Then
                MsgBox("Ce dossier du patient a été supprimé !", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            FrmPat.NPAT = NumAttPat
            FrmPat.Show()
            FrmPat.Enabled = True
            FrmPat.TimeOpen = Date.Now
            FrmPat.LoadDosPat()
            Me.Close()
        End With
    End Sub

    ''' <summary>
    ''' User type 2 cannot change the doctor filter.
    ''' </summary>
    Private Sub TxtMed2_Click(sender As Object, e As EventArgs) Handles TxtMed2.Click
        If PublicVar.UserType = 2 Then Exit Sub

        menuMed.Items.Clear()
        ' Lists each type 1 or 2 profile that has queue entries today, with its count in
        ' parentheses, followed by a total row named with the "Tous les medecins" sentinel.
        ' Because of the inner join, doctors with no entries today do not appear.
        Dim query As String = "SELECT  Profils.Nom, CONCAT('(', COUNT(Attente.codep), ')') AS NbrPat
                             FROM Profils INNER JOIN Attente ON Profils.Nom = Attente.med 
                             WHERE (Profils.type = 1 OR Profils.type = 2)
                             AND CONVERT(date, Attente.hin) = CONVERT(date, GETDATE())
                             GROUP BY Profils.Nom
                        UNION ALL
                            SELECT 'Tous les medecins', CONCAT('(', COUNT(Attente.codep), ')')
                            FROM Attente INNER JOIN Profils ON Profils.Nom = Attente.med
                            WHERE (Profils.type = 1 OR Profils.type = 2)
                            AND CONVERT(date, Attente.hin) = CONVERT(date, GETDATE())"

        Using connection As New SqlConnection(PublicVar.DataSRC)
            Using command As New SqlCommand(query, connection)
                connection.Open()
                Using reader As SqlDataReader = command.ExecuteReader()
                    While reader.Read()
                        Dim nom As String = reader("Nom").ToString()
                        Dim nbrPat As String = reader("NbrPat").ToString()

                        Dim menuItem As New ToolStripMenuItem(String.Format("{0} {1}", nom, nbrPat))
                        ' The Tag keeps the bare name apart from the count, so menuMed_ItemClicked
                        ' can put only the name into TxtMed2 as the new filter.
                        menuItem.Tag = New With {.Nom = nom, .NbrPat = nbrPat}

                        menuMed.Items.Add(menuItem)
                    End While
                End Using
            End Using
        End Using
        ' Shows the menu at the cursor, converted to coordinates relative to TxtMed2.
        menuMed.Show(TxtMed2, TxtMed2.PointToClient(Control.MousePosition))
    End Sub

    ''' <summary>
    ''' Selecting a doctor, or the all-doctors row, reloads the queue with that filter.
    ''' </summary>
    Private Sub menuMed_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles menuMed.ItemClicked
        Dim selectedItem = e.ClickedItem.Tag
        If selectedItem IsNot Nothing Then
            Dim nom As String = selectedItem.Nom
            Dim nbrPat As String = selectedItem.NbrPat
            TxtMed2.Text = nom
            TxtMed2.Text = nom
            LoadListAtt()
        End If
    End Sub
    ''' <summary>
    ''' Returns to FrmPat without changing NPAT or reloading its file.
    ''' </summary>
    Private Sub CmdPrv_Click(sender As Object, e As EventArgs) Handles CmdPrv.Click
        FrmPat.Show()
        FrmPat.Enabled = True
        Me.Close()
    End Sub

    Private Sub TxtFileAtt_Click(sender As Object, e As EventArgs) Handles TxtFileAtt.Click
        LoadListAtt()
    End Sub

    ''' <summary>
    ''' Flips inrdv in the database for the selected num. It then flips CallAt locally to match
    ''' instead of re-reading the row. A value that is neither "1" nor "0" becomes "1", which
    ''' follows the same CASE logic as the SQL.
    ''' </summary>
    Private Sub CmdCallPat_Click(sender As Object, e As EventArgs) Handles CmdCallPat.Click
        If NumAttPat.ToString() = "" Then Exit Sub
        PublicVar.SSQL = "UPDATE Attente SET inrdv = CASE 
                    WHEN inrdv = 1 THEN 0  ELSE 1 
                    END where num=@Num"
        Using sqlConnection As New SqlConnection(PublicVar.DataSRC)
            sqlConnection.Open()
            Using sqlCommand As New SqlCommand(PublicVar.SSQL, sqlConnection)
                sqlCommand.Parameters.AddWithValue("@Num", NumAtt)
                sqlCommand.ExecuteNonQuery()
            End Using
        End Using
        If CallAt.ToString() = "1" Then
            CallAt = "0"
        Else
            CallAt = "1"
        End If
        ColorLabelPat()
    End Sub
    ''' <summary>
    ''' Resets the panel to CP1/CP2 and the "call" caption. When CallAt is "1", it switches the
    ''' panel to solid pink and the button caption to "cancel call".
    ''' </summary>
    Private Sub ColorLabelPat()
        PanelPat.Style.BackColor1.Color = CP1
        PanelPat.Style.BackColor2.Color = CP2
        CmdCallPat.Text = "🔔 Appeler le patient"
        If CallAt.ToString() = "1" Then
            PanelPat.Style.BackColor1.Color = Color.FromArgb(248, 38, 136)
            PanelPat.Style.BackColor2.Color = Color.FromArgb(248, 38, 136)
            CmdCallPat.Text = "🔔 Annuler l'appel du patient"
        End If
    End Sub
    ''' <summary>
    ''' Deletes the entry whose num is in column 3 of the grid's current row, which
    ''' FlexAtt_MouseDown sets before showing the menu. It then reloads the queue.
    ''' </summary>
    Private Sub MenuAttDel_Click(sender As Object, e As EventArgs) Handles MenuAttDel.Click
        Dim NUM As String = FlexAtt.TextMatrix(FlexAtt.Row, 3)
        PublicVar.SSQL = "Delete from attente where num=@Num"
        Using sqlConnection As New SqlConnection(PublicVar.DataSRC)
            sqlConnection.Open()
            Using sqlCommand As New SqlCommand(PublicVar.SSQL, sqlConnection)
                sqlCommand.Parameters.AddWithValue("@Num", NUM)
                sqlCommand.ExecuteNonQuery()
            End Using
        End Using
        LoadListAtt()
    End Sub

    ''' <summary>
    ''' Uses NumAttPat from the last loaded details rather than reading the grid row directly.
    ''' </summary>
    Private Sub MenuAttOpen_Click(sender As Object, e As EventArgs) Handles MenuAttOpen.Click
        If NumAttPat.ToString() = "" Then Exit Sub
        If PatExist(NumAttPat) = False Then
            MsgBox("Ce dossier du patient a été supprimé !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        FrmPat.NPAT = NumAttPat
        FrmPat.Show()
        FrmPat.Enabled = True
        FrmPat.TimeOpen = Date.Now
        FrmPat.LoadDosPat()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves the current row to the row under the mouse before a right-click shows MenuATT, so
    ''' MenuAttDel acts on the clicked row.
    ''' </summary>
    Private Sub FlexAtt_MouseDown(sender As Object, e As MouseEventArgs) Handles FlexAtt.MouseDown
        If FlexAtt.MouseRow >= 0 Then
            FlexAtt.Row = FlexAtt.MouseRow
            If e.Button = MouseButtons.Right Then
                MenuATT.Show(Control.MousePosition.X, Control.MousePosition.Y)
            End If
        End If
    End Sub

    Private Sub LblP0_Click(sender As Object, e As EventArgs) Handles LblP0.Click

    End Sub

    Private Sub MenuATT_Opening(sender As Object, e As CancelEventArgs) Handles MenuATT.Opening

    End Sub

    ''' <summary>
    ''' Manual refresh. Clicking TxtFileAtt does the same, and the waiting times and badge colours
    ''' are otherwise only updated on reload.
    ''' </summary>
    Private Sub CmdRef_Click(sender As Object, e As EventArgs) Handles CmdRef.Click
        LoadListAtt()
    End Sub
End Class
