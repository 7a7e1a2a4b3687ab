''' <summary>
''' Provides an order form in which a grid lets the user pick articles and quantities, then writes
''' the chosen lines as a JSON array to a per-user file on a server share. InitCMD resets the grid
''' and fills the two pipe-separated lists (articles from the database, quantities 1 to 100).
''' BeforeMouseDown hands those lists to the grid as drop-downs, so InitCMD must run before any
''' editing. AfterEdit numbers the filled rows, and CreteJSon exports only the rows it numbered.
''' </summary>
Public Class FrmCmd
    Dim Lst As String
    Dim N As String = "1"
    Private Sub CMDNewCmd_Click(sender As Object, e As EventArgs) Handles CMDNewCmd.Click
        InitCMD()
    End Sub
    Private Sub InitCMD()
        With FlexCmd
            .Cols = 4
            ' Setting Rows to 1 and then to 50 clears earlier entries, leaving the header and 49
            ' empty rows.
            .Rows = 1
            .Rows = 50
            .TextMatrix(0, 0) = "N°"
            .ColWidth(0) = .Width * 0.1
            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            .TextMatrix(0, 1) = "Article"
            .ColWidth(1) = .Width * 0.58
            .TextMatrix(0, 2) = "Quantité demandée"
            .ColWidth(2) = .Width * 0.2
            .ColAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .TextMatrix(0, 3) = "Disponibilité"
            .ColWidth(3) = .Width * 0.1
            .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            For i = 0 To .Cols - 1
                .FixedAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            Next

            ' Joins every art value into one '|'-separated string, with COALESCE keeping a
            ' separator off the front. The whole list is capped at 8000 characters.
            SSQL = "declare @results VARCHAR(8000)" & vbTab & "select @results = coalesce(@results + '|', '') +  convert(varchar(100),art)  from Article order by art select @results as results"
            Conn(DataSRC, SSQL)
            RD.Read()
            ' If there are no articles, Lst keeps its previous value.
            If RD.HasRows AndAlso Not IsDBNull(RD(0)) Then
                Lst = RD(0)
            End If
            ' This builds "1|2|...|100" as the quantity drop-down.
            N = "1"
            For i = 2 To 100
                N = N & "|" & i
            Next
            TxtCmd0.Text = Now.ToString(FDT)
            TxtCmd1.Text = UserName
            TxtCmd2.Text = 0

        End With
    End Sub

    Private Sub FlexCmd_BeforeMouseDown(sender As Object, e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles FlexCmd.BeforeMouseDown
        With FlexCmd
            Dim R As Integer = .MouseRow
            Dim C As Integer = .MouseCol
            If R < 1 Then Exit Sub

            ' Editing is off by default, and only columns 1 and 2 turn it back on.
            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone

            ' A cell is editable only if the cell above it in the same column is filled, so rows
            ' fill from the top. For example, clicking row 3 while row 2's article is empty leaves
            ' row 3 read-only.
            If R > 1 And .TextMatrix(R - 1, C) = "" Then Exit Sub
            If .MouseCol = 1 Then
                .ComboList = Lst
                ' Articles can be chosen by keyboard or mouse, and quantities by keyboard only.
                .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            End If
            If .MouseCol = 2 Then
                .ComboList = N
                .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbd
            End If
            .Refresh()
        End With
    End Sub

    Private Sub FlexCmd_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexCmd.AfterEdit
        Dim tot As Integer = 0
        With FlexCmd
            ' Each row with an article gets its row index in column 0, not a running count, and a
            ' default quantity of 1.
            For i As Integer = 1 To .Rows - 1
                If .TextMatrix(i, 1) <> "" Then
                    .TextMatrix(i, 0) = i
                    tot = tot + 1
                    If .TextMatrix(i, 2) = "" Then .TextMatrix(i, 2) = "1"
                Else
                    .TextMatrix(i, 0) = ""
                End If
            Next
            TxtCmd2.Text = tot

        End With
    End Sub

    Private Sub FrmCmd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RoundButton(CmdSend)
        InitCMD()
    End Sub

    Private Sub FrmCmd_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        FrmPat.Show()
        FrmPat.Focus()
    End Sub

    Private Sub CmdSend_Click(sender As Object, e As EventArgs) Handles CmdSend.Click
        CreteJSon()
    End Sub
    Private Sub CreteJSon()
        Dim jsonString As String = ""
        With FlexCmd
            jsonString = "["
            For i As Integer = 1 To .Rows - 1
                ' Column 0 was filled by AfterEdit, so only rows with an article are exported.
                If .TextMatrix(i, 0) <> "" Then
                    jsonString = jsonString & vbCrLf & "{"
                    jsonString = jsonString & vbCrLf & """" & "n" & """" & ":" & """" & i & """" & ","
                    ' Backslashes are escaped before quotes so that the backslashes added for
                    ' quotes are not doubled.
                    jsonString = jsonString & vbCrLf & """" & "art" & """" & ":" & """" & .TextMatrix(i, 1).Replace("\", "\\").Replace("""", "\""") & """" & ","
                    jsonString = jsonString & vbCrLf & """" & "qte" & """" & ":" & """" & .TextMatrix(i, 2).Replace("\", "\\").Replace("""", "\""") & """"
                    jsonString = jsonString & vbCrLf & "},"
                End If
            Next
            ' Removes the last object's trailing comma. With no rows the result is "[" followed by
            ' a line break and "]".
            If jsonString.EndsWith(",") Then jsonString = Mid(jsonString, 1, Len(jsonString) - 1)
            jsonString = jsonString & vbCrLf & "]"
        End With
        ' Passing False overwrites this user's previous order file.
        Using writer As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter("\\" & ServerName & "\fennedex\cmd\" & UserName & ".json", False)
            writer.WriteLine(jsonString)
            writer.Close()
        End Using
        MsgBox("Votre demande a été envoyé.")
    End Sub

End Class
