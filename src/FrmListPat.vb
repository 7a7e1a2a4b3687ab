' Patient search form: each change to TxtRech runs a query on the BKWorker background worker, and
' the resulting DataTable is bound to the ListPat grid, one row per patient with sex, a multi-line
' info text, code and lock flag. Keystrokes that arrive while a query is running set
' SearchPending, so one more query runs when the current one finishes. OwnerDrawCell shows the sex
' as an icon and draws the info text line by line. Picking a row stores its code in NumPatFind,
' passes it to the form named by PublicVar.FromFrm, and closes the form.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports System.Data.SqlClient

Public Class FrmListPat

    Dim RInfo As New Integer
    ''' <summary>
    ''' Untyped public holder of the chosen patient code: 0 after load, then the text of grid column
    ''' 2 once a row is picked.
    ''' </summary>
    Public NumPatFind
    ''' <summary>
    ''' A single flag, not a counter, so any number of keystrokes during one run lead to exactly one
    ''' rerun.
    ''' </summary>
    Private SearchPending As Boolean
    Private Sub FrmListPat_Closed(sender As Object, e As EventArgs) Handles Me.Closed
    End Sub

    Private Sub FrmListPat_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        FlexPatRef()
    End Sub

    Private Sub BKWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BKWorker.DoWork
        ' The placeholder prompt counts as an empty search.
        Dim S As String = If(TxtRech.Text = "Tappez votre recherche ici", "", TxtRech.Text.Trim())

        Dim SArray = S.Split(New Char() {" "c})

        Dim SR As String = ""
        If SArray.Length = 2 Then SR = SArray(1).Trim() + " " + SArray(0).Trim()


        Dim PhoneNumberPart = ""
        'UserType : Pour afficher le numero de tel 0avec la reception on devrait pouvoir afficher
        If PublicVar.UserType <> 2 Then
            ' The fragment starts with "+" so it joins the concatenation right after the age line.
            ' The phone line is left out only for user type 2 when LockNum is set.
            PhoneNumberPart = "+ Char(13) + Char(10) + ISNULL(Patient.tel, '') "
        Else
            If Not PublicVar.LockNum Then
                PhoneNumberPart = "+ CHAR(13) + CHAR(10) + ISNULL(Patient.tel, '') "
            End If
        End If


        If Trim(TxtRech.Text) <> "" Then
            ' ReverseString swaps the first word with the rest, and spaces then become wildcards.
            ' For example, "Dupont Jean" becomes "Jean%Dupont", which also matches names with
            ' extra text between the two words.
            SR = Replace(ReverseString(TxtRech.Text.Trim), " ", "%")
        Else
            SR = TxtRech.Text.Trim
        End If

        Dim Dt As New DataTable
        Dim Req As String
        Dim SQLText As String = ""


        Using CX As New SqlConnection(PublicVar.DataSRC),
          Cmd As New SqlCommand
            Cmd.Connection = CX

            ' One row per patient through GROUP BY, with columns in grid order: 0 sex, 1 info, 2
            ' code, 3 lock. The age subtracts one when this year's birthday is still ahead:
            ' DATEDIFF counts 24 years, the anniversary falls later in the year, so it shows 23.
            ' COUNT ignores the NULLs that the LEFT JOIN gives patients without Soins rows, so
            ' they show 'Aucun soin'. Lines are joined with CR LF, which OwnerDrawCell splits on.
            Req =
                    " SELECT " & vbCrLf &
                    "                            Patient.sexe, " & vbCrLf &
                    "                            ISNULL(Patient.patient, '') + ' - ' + CAST(Patient.code AS varchar(10)) " & vbCrLf &
                    "                            + CHAR(13) + CHAR(10) " & vbCrLf &
                    "                            + ISNULL(CAST(DATEDIFF(YEAR, Patient.ddn, GETDATE()) - CASE WHEN DATEADD(YEAR, DATEDIFF(YEAR, Patient.ddn, GETDATE()), Patient.ddn) > GETDATE() THEN 1 ELSE 0 END AS varchar(3)) + ' ans', '') " & vbCrLf &
                    "                            " + PhoneNumberPart + vbCrLf &
                    "                            + CHAR(13) + CHAR(10) " & vbCrLf &
                    "                            + ISNULL(Patient.adr, '') " & vbCrLf &
                    "                            + CHAR(13) + CHAR(10) " & vbCrLf &
                    "                            + ISNULL(Patient.groupe, '') " & vbCrLf &
                    "                            + CHAR(13) + CHAR(10) " & vbCrLf &
                    "                            + 'Créé le ' + ISNULL(CONVERT(varchar(10), Patient.dateeng, 103), '') " & vbCrLf &
                    "                            + '  ' + " & vbCrLf &
                    "                                CASE " & vbCrLf &
                    "                                    WHEN COUNT(Soins.codep) = 0 THEN 'Aucun soin'" & vbCrLf &
                    "                                    ELSE CAST(COUNT(Soins.codep) AS varchar(10)) + ' Soin(s)'" & vbCrLf &
                    "                                END AS PatientInfo," & vbCrLf &
                    "                            Patient.code," & vbCrLf &
                    "                            Patient.Lock" & vbCrLf &
                    "                            FROM Patient" & vbCrLf &
                    "                            LEFT JOIN Soins ON Patient.code = Soins.codep" & vbCrLf &
                    "                            WHERE " & vbCrLf &
                    "                                Patient.patient LIKE @search + '%'" & vbCrLf &
                    "                                OR Patient.patient LIKE '% ' + @search + '%'" & vbCrLf &
                    "                                OR Patient.patient LIKE @searchReversed + '%'" & vbCrLf &
                    "                                OR REPLACE(REPLACE(REPLACE(Patient.tel, '.', ''), ' ', ''), '-', '') LIKE @searchTel" & vbCrLf &
                    "                                OR Patient.codeold = @codeOld" & vbCrLf &
                    "                                OR Patient.code = @code" & vbCrLf &
                    "                                OR Patient.ddn = @ddn" & vbCrLf &
                    "                            GROUP BY " & vbCrLf &
                    "                            Patient.sexe, " & vbCrLf &
                    "                            Patient.patient, " & vbCrLf &
                    "                            Patient.code, " & vbCrLf &
                    "                            Patient.ddn, " & vbCrLf &
                    "                            Patient.tel, " & vbCrLf &
                    "                            Patient.adr, " & vbCrLf &
                    "                            Patient.groupe, " & vbCrLf &
                    "                            Patient.dateeng," & vbCrLf &
                    "                            Patient.Lock"

            Cmd.Parameters.AddWithValue("@search", S.Trim())
            ' Stripping '.', ' ' and '-' on both sides lets "12 34-56" match any stored phone that
            ' begins with those digits, whatever separators it uses.
            Cmd.Parameters.AddWithValue("@searchTel", S.Trim().Replace(".", "").Replace(" ", "").Replace("-", "") & "%")
            Cmd.Parameters.AddWithValue("@searchReversed", SR.Trim())

            Dim codeOldValue As Integer
            ' A numeric entry is tried against both the current and the old patient code.
            ' Otherwise both are bound to -1.
            If Integer.TryParse(S, codeOldValue) Then
                Cmd.Parameters.AddWithValue("@codeOld", codeOldValue)
                Cmd.Parameters.AddWithValue("@code", codeOldValue)
            Else
                Cmd.Parameters.AddWithValue("@codeOld", -1)
                Cmd.Parameters.AddWithValue("@code", -1)
            End If

            Dim dateValue As Date
            ' Date.TryParse follows the current culture. A DBNull value makes "Patient.ddn = @ddn"
            ' evaluate to unknown, so it adds no rows.
            If Date.TryParse(S, dateValue) Then
                Cmd.Parameters.Add("@ddn", SqlDbType.Date).Value = dateValue
            Else
                Cmd.Parameters.Add("@ddn", SqlDbType.Date).Value = DBNull.Value
            End If

            ' An empty search matches every non-null name through LIKE '%', so the whole list
            ' appears with the highest code first.
            If String.IsNullOrEmpty(S) Then
                Req &= " ORDER BY code DESC"
            Else
                Req &= " ORDER BY patient"
            End If

            Cmd.CommandText = Req
            SQLText = Req
            ' Fill opens and closes the connection by itself.
            Dim DA As New SqlDataAdapter(Cmd)
            DA.Fill(Dt)
        End Using
        ' The anonymous object is read back late-bound in RunWorkerCompleted.
        e.Result = New With {.DataTable = Dt, .SqlText = SQLText}
    End Sub

    Private Sub BKWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BKWorker.RunWorkerCompleted
        ' A queued search takes priority: this result, and any error it carries, is dropped, and
        ' the worker restarts with the current text. This is allowed because IsBusy is already
        ' false here.
        If SearchPending Then
            SearchPending = False
            BKWorker.RunWorkerAsync()
            Exit Sub
        End If
        If e.Error IsNot Nothing Then
            MessageBox.Show("Error: " & e.Error.Message)
        Else
            Dim res = e.Result
            Dim DT = CType(res.DataTable, DataTable)
            Dim SQLText = CStr(res.SqlText)
            ListPat.DataSource = DT
            ListPat.Refresh()
            FlexPatRef()
        End If
    End Sub

    ''' <summary>
    ''' Called after each result and on every resize. It hides the code column, gives the info
    ''' column 80% of the grid width, and refreshes the count label.
    ''' </summary>
    Private Sub FlexPatRef()
        With ListPat
            .Refresh()
            .Visible = True
            .ColHidden(2) = True
            .ColWidth(1) = .Width * 0.8
            .ColAlignment(1) = AlignmentSettings.flexAlignLeftTop

            ' Rows includes fixed rows, hence the subtraction. The literal space in the format
            ' shows 1234 results as "1 234 trouvés".
            lblttl.Text = (.Rows - .FixedRows).ToString("# ##0") & " trouvés"
        End With
        ListPat.Visible = True
    End Sub

    Private Sub TxtRech_TextChanged(sender As Object, e As EventArgs) Handles TxtRech.TextChanged
        StartSearch()
    End Sub

    ''' <summary>
    ''' RunWorkerAsync returns at once, so the cursor and redraw settings below are restored right
    ''' away. The grid becomes visible again only when FlexPatRef runs on completion.
    ''' </summary>
    Private Sub StartSearch()

        Me.Cursor = Cursors.WaitCursor
        ListPat.Redraw = RedrawSettings.flexRDNone
        ListPat.Visible = False

        ' A keystroke while a search is running queues one more search, started when the current
        ' one completes.
        If Not BKWorker.IsBusy() Then
            BKWorker.RunWorkerAsync()
        Else
            SearchPending = True
        End If
        ListPat.Redraw = True
        ListPat.ColAlignment(1) = AlignmentSettings.flexAlignCenterCenter
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ListPat_DoubleClick(sender As Object, e As EventArgs) Handles ListPat.DoubleClick

        ' Column 3 holds the lock flag. A locked record can be opened only by user type 1.
        If ListPat.TextMatrix(ListPat.Row, 3) = "1" And PublicVar.UserType <> "1" Then
            MsgBox("Dossier vérouillé." & vbCrLf & "Contactez votre Administrateur.", vbCritical + vbOKOnly)
            Exit Sub
        End If
        NumPatFind = ListPat.TextMatrix(ListPat.Row, 2)

        ' Each FromFrm value sends the code to a different target. A "0" code is ignored
        ' everywhere except NumPatRDV, which is always set for AddRDV. The form closes whatever
        ' the FromFrm value is.
        If PublicVar.FromFrm = "PAT" Then

            If NumPatFind <> "0" Then
                FrmPat.NPAT = NumPatFind
                FrmPat.LoadDosPat()
            End If
        End If

        If PublicVar.FromFrm = "RDV" Then
            If NumPatFind <> "0" Then
                PublicVar.NumPat = NumPatFind
            End If
        End If

        If PublicVar.FromFrm = "AddRDV" Then
            If NumPatFind <> "0" Then
                FrmAddRDV.TxtNumPat.Text = NumPatFind
            End If
            PublicVar.NumPatRDV = NumPatFind
        End If
        If PublicVar.FromFrm = "FC" Then
            If NumPatFind <> "0" Then
                FrmFC.TxtFact0.Text = NumPatFind
            End If
        End If

        If PublicVar.FromFrm = "FCH" Then
            If NumPatFind <> "0" Then
                FrmFC.TxtFactH2.Text = NumPatFind
            End If
        End If

        If PublicVar.FromFrm = "Fact" Then
            If NumPatFind <> "0" Then
                FrmFact.FNPat = NumPatFind
            End If
        End If
        Close()
    End Sub

    Private Sub ListPat_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles ListPat.OwnerDrawCell

        ' Column 0 holds the sex. "M" or "1" draws the man icon, and any other value draws the
        ' woman icon, stretched to the cell.
        If e.Col = 0 Then
            Try
                e.DrawCell(DrawCellFlags.Background Or DrawCellFlags.Border)
                Dim img As Image = If(e.Text = "M" Or e.Text = "1", My.Resources.man_icon, My.Resources.woman_con)
                e.Graphics.DrawImage(img, e.Bounds)
                e.Handled = True
            Catch ex As Exception
                MessageBox.Show("Error loading data: " & ex.Message)
            End Try
        End If

        If e.Col = 1 Then
            Try
                ' e.Text is cleared before e.DrawCell so that the default drawing paints the
                ' background and border without the raw text.
                Dim fullText As String = e.Text

                e.Text = ""
                Dim lines() As String = fullText.Split(New String() {vbCrLf}, StringSplitOptions.None)

                Dim mypFont As New Font(ListPat.Font.Name, ListPat.Font.Size)
                Dim myFontBold As New Font(ListPat.Font.Name, ListPat.Font.Size, FontStyle.Bold)

                Dim solidBrush As New SolidBrush(ListPat.ForeColor)
                Dim redBrush As New SolidBrush(Color.LightYellow)
                Dim myPen As New Pen(Color.Black)
                Dim rectMargin As Integer = 5
                Dim rectf As New RectangleF(e.Bounds.Left, e.Bounds.Top, e.Bounds.Width, e.Bounds.Height)

                e.DrawCell() 'Draw the background to avoid rendering issues

                Dim currentY As Single = e.Bounds.Top + rectMargin

                ' The first line (name and code) is drawn in bold. Each later line is placed below
                ' the previous one using its measured height, all offset by the 5-pixel margin.
                If lines.Length > 0 Then
                    e.Graphics.DrawString(lines(0), myFontBold, solidBrush, e.Bounds.Left + rectMargin, currentY)
                    currentY += e.Graphics.MeasureString(lines(0), myFontBold).Height
                End If

                For i As Integer = 1 To lines.Length - 1
                    e.Graphics.DrawString(lines(i), mypFont, solidBrush, e.Bounds.Left + rectMargin, currentY)
                    currentY += e.Graphics.MeasureString(lines(i), mypFont).Height
                Next

                ' These GDI objects are created on every paint of a column-1 cell and released
                ' here before returning.
                mypFont.Dispose()
                myFontBold.Dispose()
                solidBrush.Dispose()
                redBrush.Dispose()
                myPen.Dispose()

                e.Handled = True

            Catch ex As Exception
                MessageBox.Show("Error loading data: " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub FrmListPat_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Puts the caret after any existing text so typing appends to it.
        TxtRech.SelectionStart = Len(TxtRech.Text)
        StartSearch()
        NumPatFind = 0
    End Sub

    Private Function ReverseString(S As String) As String
        If S = "" Then Return S
        ' Splits on the first space only, so "le Roux Anne" becomes "Roux Anne le". A single word
        ' comes back unchanged and untrimmed.
        Dim S1 As String() = S.Trim.Split(New Char() {" "c}, 2)

        If S1.Length = 2 Then
            Return S1(1).Trim & " " & S1(0).Trim
        End If
        Return S
    End Function

    Private Sub FrmListPat_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    Private Sub TxtRech_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtRech.KeyPress
        ' The placeholder is cleared on the first key, and the resulting TextChanged starts a
        ' search.
        If TxtRech.Text = "Tappez votre recherche ici" Then TxtRech.Text = ""
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            ' Enter picks the row only when the grid holds exactly one match besides its header
            ' row. It sets NumPatFind and closes, without the lock check or the FromFrm dispatch
            ' done on double-click.
            If ListPat.Rows = 2 Then
                NumPatFind = ListPat.TextMatrix(ListPat.Row, 2)
                Close()
            End If
        End If
    End Sub

    Private Sub TxtRech_GotFocus(sender As Object, e As EventArgs) Handles TxtRech.GotFocus

    End Sub

    Private Sub ListPat_Click(sender As Object, e As EventArgs) Handles ListPat.Click

    End Sub

    Private Sub ListPat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListPat.KeyPress
        ' Typing while the grid has focus sends focus back to the search box.
        TxtRech.Focus()
    End Sub
End Class
