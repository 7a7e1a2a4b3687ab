' Shows the clinic's online appointment requests, read from a MySQL table, in a grid and links
' each one to the local SQL Server patient records. Loading fills the grid in two passes: first
' the rows, then action icons and a green style on names or phones already known locally, each
' checked with its own query. Clicking the validation column lists the local patients with the
' same phone in a submenu, and each entry opens the appointment form for that patient's code.
' Clicking the cancel column deletes the request and reloads. Every handler reads cells by fixed
' column index, so the column order must stay as the loader writes it.
Imports C1.Win.C1FlexGrid.Classic
Imports MySqlConnector

Public Class FrmWebRDV

    ''' <summary>
    ''' Reloads the whole grid from the server. The call is not awaited, so this handler returns
    ''' while loading goes on.
    ''' </summary>
    Private Sub CmdRefrech_Click(sender As Object, e As EventArgs) Handles CmdRefrech.Click
        StartLoadRDV()
    End Sub
    ''' <summary>
    ''' Returns true when at least one local patient name equals the given name once every space is
    ''' removed on both sides, so "Ben Ali" matches a stored "BenAli". Other whitespace such as tabs
    ''' still counts. Each call opens its own SQL Server connection.
    ''' </summary>
    Private Function CheckNameifExist(Name As String) As Boolean
        Dim name1 As String = Name.Replace(" ", "")
        Using cnx As New SqlClient.SqlConnection(DataSRC)
            cnx.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT patient FROM patient WHERE REPLACE(patient,' ','') = @patient", cnx)
                cmd.Parameters.AddWithValue("@patient", name1)
                Using rd1 As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    CheckNameifExist = rd1.HasRows
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Uses the same comparison as the name check, but on the phone column: "06 12 34" matches a
    ''' stored "061234". Only spaces are stripped, not dashes or dots.
    ''' </summary>
    Private Function CheckPhoneifExist(phone As String) As Boolean
        Dim phon1 As String = phone.Replace(" ", "")
        Using cnx As New SqlClient.SqlConnection(DataSRC)
            cnx.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT tel FROM patient WHERE REPLACE(tel,' ','') = @tel", cnx)
                cmd.Parameters.AddWithValue("@tel", phon1)
                Using rd1 As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    CheckPhoneifExist = rd1.HasRows
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Copies the name, address, phone and birth date from the grid's current row, not the clicked
    ''' cell, into the patient info form and opens it modally. It relies on columns 0 to 3 holding
    ''' these values in that order.
    ''' </summary>
    Private Sub MenuValiderNewPat_Click(sender As Object, e As EventArgs) Handles MenuValiderNewPat.Click
        Dim PatName As String = FlexRDV.GetDataDisplay(FlexRDV.Row, 0).ToString
        Dim Adresse1 As String = FlexRDV.GetDataDisplay(FlexRDV.Row, 1).ToString
        Dim Phone As String = FlexRDV.GetDataDisplay(FlexRDV.Row, 2).ToString
        Dim DDN As String = FlexRDV.GetDataDisplay(FlexRDV.Row, 3)
        FrmInfoPat.TxtPat.Text = PatName
        FrmInfoPat.TxtAdr.Text = Adresse1
        FrmInfoPat.TxtTel.Text = Phone
        ' A blank birth date, shown for a NULL value, is not a date, so the form's birth date box
        ' is left as it was.
        If IsDate(DDN) Then
            FrmInfoPat.TxtDDN.Text = DDN
        End If
        FrmInfoPat.ShowDialog()
    End Sub
    ''' <summary>
    ''' Each patient entry built by the grid click uses this handler. The entry's Tag holds the
    ''' local patient code, which must parse as an integer for CInt to succeed.
    ''' </summary>
    Private Sub MenuValidationRDV_ItemClick(sender As Object, e As System.EventArgs)
        Dim childItm As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim NPat As String = childItm.Tag.ToString
        Dim Pat As String = childItm.Text

        ' The appointment form reads the patient code from this field, so it must be set before
        ' ShowDialog.
        FrmRDV.RDVNPat = CInt(NPat)
        FrmRDV.ShowDialog()

    End Sub

    Private Async Sub FrmExtern_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = FrmMain.Icon

        ' Leaves only the header row before the first load, so the count message reports no
        ' requests if the connection fails early.
        FlexRDV.Rows = 1
        FlexRDV.Cols = 10

        StartLoadRDV()

    End Sub
    ' Charger les Rdvs
    Private Async Sub StartLoadRDV()
        ' Shows the wait state, awaits the load, then turns the grid's row count into a message.
        LblInfos0.Text = "Chargement en cours ..."
        Cursor = Cursors.WaitCursor
        Await LoadOnLineRDV()

        Cursor = Cursors.Default

        ' The header row counts as a row, so Rows minus one is the number of requests: 1 gives
        ' none, 2 gives one, 5 gives "4 demandes".
        Select Case FlexRDV.Rows
            Case 1
                LblInfos0.Text = "Aucune demande de rendez-vous en ligne."
            Case 2
                LblInfos0.Text = "Une demande de rendez-vous en ligne."
            Case Is > 2
                LblInfos0.Text = (FlexRDV.Rows - 1) & " demandes de rendez-vous en ligne."
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from this clinic's requests, sorted by date and then by time. Redraw is
    ''' off while filling, so the grid paints once at the end.
    ''' </summary>
    Private Async Function LoadOnLineRDV() As Task

        Try
            Dim sSQL As String = "SELECT patient, adr, tel, date_rdv, heure_rdv, motif, ddn FROM rdvweb WHERE id_clinic=@id_clinic ORDER BY date_rdv, heure_rdv"
            Using cnx2 As New MySqlConnection(PublicVar.MySQLSRC2)
                Await cnx2.OpenAsync()
                Using cmd As New MySqlCommand(sSQL, cnx2)
                    cmd.Parameters.AddWithValue("@id_clinic", PublicVar.IdClinic)

                    Using rd1 As MySqlDataReader = Await cmd.ExecuteReaderAsync
                        With FlexRDV
                            .Redraw = False
                            ' Resetting to the header row drops the rows from the previous load
                            ' before the new ones are appended.
                            .Rows = 1
                            .Cols = 10
                            Dim positif As C1.Win.C1FlexGrid.CellStyle = .Styles.Add("Positif")
                            positif.ForeColor = Color.Green
                            positif.Font = New Font(.Font, FontStyle.Bold)

                            .SetData(0, 0, "Patient")
                            ' Widths are fractions of the grid's current width. For example, a
                            ' 1000-pixel grid gets a 200-pixel patient column and 100 pixels for
                            ' each of the others set here.
                            .ColWidth(0) = .Width * 0.2
                            .SetData(0, 1, "Adresse")
                            .ColWidth(1) = .Width * 0.1
                            .SetData(0, 2, "Téléphone")
                            .ColWidth(2) = .Width * 0.1
                            .SetData(0, 3, "Date Naissance")
                            .ColWidth(6) = .Width * 0.1
                            .SetData(0, 4, "Date RDV")
                            .ColWidth(3) = .Width * 0.1
                            .ColAlignment(4) = AlignmentSettings.flexAlignCenterCenter
                            .SetData(0, 5, "Heure")
                            .ColWidth(4) = .Width * 0.1
                            .ColAlignment(5) = AlignmentSettings.flexAlignCenterCenter
                            .SetData(0, 6, "Motif")
                            .ColWidth(5) = .Width * 0.1
                            .SetData(0, 7, "Annuler")
                            .ColWidth(7) = .Width * 0.1
                            .ColAlignment(7) = AlignmentSettings.flexAlignCenterCenter
                            .SetData(0, 8, "Validation")
                            .ColWidth(8) = .Width * 0.1
                            .ColAlignment(8) = AlignmentSettings.flexAlignCenterCenter
                            ' Centers every header cell, including the hidden tenth column.
                            For n As Integer = 0 To .Cols - 1
                                .FixedAlignment(n) = AlignmentSettings.flexAlignCenterCenter
                            Next
                            .ColHidden(9) = True

                            ' Each record appends one row at the bottom, and i is that new row's
                            ' index.
                            Do While Await rd1.ReadAsync
                                Dim i As Integer
                                .Rows += 1
                                i = FlexRDV.Rows - 1
                                .SetData(i, 0, rd1("patient").ToString)
                                .SetData(i, 1, rd1("adr").ToString)
                                .SetData(i, 2, rd1("tel").ToString)
                                ' A NULL birth date becomes an empty cell. Other birth dates and
                                ' the appointment date are written as dd/MM/yyyy text, which the
                                ' cancel handler later parses back with the same pattern.
                                .SetData(i, 3, If(IsDBNull(rd1("ddn")), "", Format(CDate(rd1("ddn")), "dd/MM/yyyy")))
                                .SetData(i, 4, Format(CDate(rd1("date_rdv")), "dd/MM/yyyy"))
                                ' The time is kept in the server's text form, and the cancel
                                ' delete matches heure_rdv against this same text.
                                .SetData(i, 5, rd1("heure_rdv").ToString)
                                .SetData(i, 6, rd1("motif").ToString)

                            Loop
                            .RowHeightMin = 60

                            ' Style pour l'image
                            Dim styleImg As C1.Win.C1FlexGrid.CellStyle = .Styles.Add("CenterImageStyle")
                            styleImg.ImageAlign = C1.Win.C1FlexGrid.ImageAlignEnum.CenterCenter
                            Dim row As Integer
                            ' Second pass over the rows now present: column 7 gets the cancel
                            ' image and column 8 the validation image, both centered.
                            For row = 1 To .Rows - 1

                                .SetCellImage(row, 7, ImgList.Images(1))
                                .SetCellStyle(row, 7, styleImg)

                                .SetCellImage(row, 8, ImgList.Images(0))
                                .SetCellStyle(row, 8, styleImg)

                                ' Each row costs two SQL Server queries, one for the name and one
                                ' for the phone, each on a new connection, so n requests make 2n
                                ' round trips. Only the matching cell turns green, so a known
                                ' phone with an unknown name colors just the phone.
                                If CheckNameifExist(.GetData(row, 0)) = True Then
                                    ' Le patient existe deja, on le met en Vert
                                    .SetCellStyle(row, 0, positif)
                                End If

                                If CheckPhoneifExist(.GetData(row, 2)) = True Then
                                    ' Le patient existe deja, on le met en Vert
                                    .SetCellStyle(row, 2, positif)
                                End If

                            Next
                            .Redraw = True
                        End With
                    End Using
                End Using
            End Using
        Catch exc As Exception
            ' On any failure repainting is turned back on and the message is shown, and the grid
            ' keeps whatever rows were already added.
            FlexRDV.Redraw = True
            MessageBox.Show(exc.Message)
        End Try

    End Function

    ''' <summary>
    ''' Acts on the cell under the mouse. Column 8 fills the validation submenu and column 7 asks to
    ''' delete the request. Any data row then opens the context menu at the cursor.
    ''' </summary>
    Private Async Sub FlexRDV_Click(sender As Object, e As EventArgs) Handles FlexRDV.Click

        ' Starts disabled, so the submenu is usable only when the phone lookup below returns at
        ' least one patient.
        MenuValiderRDV.Enabled = False
        With FlexRDV
            Dim row As Integer = .MouseRow
            Dim col As Integer = .MouseCol
            ' MouseRow is 0 on the header and negative outside the cells, and both cases exit
            ' without showing the menu.
            If row < 1 Then Exit Sub

            If col = 8 Then
                ' When no local phone matches, the dropdown is not rebuilt: earlier entries are
                ' kept and the item stays disabled.
                If CheckPhoneifExist(.GetData(row, 2)) = True Then
                    Using cnx4 As New SqlClient.SqlConnection(DataSRC)
                        cnx4.Open()
                        Using cmd As New SqlClient.SqlCommand("Select Patient, code from patient where REPLACE(tel, ' ', '')=@tel", cnx4)
                            ' Here the grid phone is trimmed as well as space-stripped, while the
                            ' existence check only strips spaces.
                            cmd.Parameters.AddWithValue("@tel", Trim(.GetData(row, 2)).Replace(" ", ""))
                            Using rd4 As SqlClient.SqlDataReader = cmd.ExecuteReader()

                                ' Entries are rebuilt on each click, one per patient sharing this
                                ' phone, each carrying its code in Tag.
                                MenuValiderRDV.DropDownItems.Clear()
                                While rd4.Read
                                    Dim childtem As New ToolStripMenuItem
                                    childtem.Text = rd4.Item("Patient").ToString
                                    childtem.Tag = rd4.Item("code").ToString
                                    MenuValiderRDV.DropDownItems.Add(childtem)
                                    AddHandler childtem.Click, AddressOf MenuValidationRDV_ItemClick
                                    MenuValiderRDV.Enabled = True
                                End While
                                rd4.Close()
                            End Using
                        End Using
                    End Using
                End If
            End If
            If col = 7 Then
                ' VALIDER ANNULATION
                Dim reponse As MsgBoxResult = MsgBox("Voulez-vous supprimer cette demande de rendez-vous en ligne ?",
                                           MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                ' Answering No leaves before the context menu is shown.
                If reponse = MsgBoxResult.No Then
                    Exit Sub
                End If
                ' The clinic, the name, the phone, the date and the time are matched, with no space
                ' stripping. Every request of this clinic with that exact name, phone, date and time
                ' is removed.
                Dim sSQL As String = "DELETE FROM rdvweb WHERE id_clinic=@id_clinic AND patient=@patient AND tel=@tel AND DATE(date_rdv)=@date_rdv AND heure_rdv=@heure_rdv"
                Using cnx3 As New MySqlConnection(PublicVar.MySQLSRC2)
                    Await cnx3.OpenAsync()
                    Using cmd As New MySqlCommand(sSQL, cnx3)
                        cmd.Parameters.AddWithValue("@id_clinic", PublicVar.IdClinic)
                        cmd.Parameters.AddWithValue("@patient", .GetData(row, 0))
                        cmd.Parameters.AddWithValue("@tel", .GetData(row, 2))
                        ' The date text written by the loader is parsed back into a date for the
                        ' DATE() comparison. A cell not in dd/MM/yyyy form makes ParseExact throw.
                        cmd.Parameters.AddWithValue("@date_rdv", Date.ParseExact(.GetData(row, 4).ToString, "dd/MM/yyyy", Nothing))
                        cmd.Parameters.AddWithValue("@heure_rdv", .GetData(row, 5).ToString)
                        Await cmd.ExecuteNonQueryAsync()
                    End Using
                End Using
                ' The reload is not awaited, so the context menu below opens while the grid is
                ' still reloading.
                StartLoadRDV()
            End If
        End With

        ' Shown for a click on any data row, whatever the column.
        MenuValider.Show(MousePosition.X, MousePosition.Y)
    End Sub
End Class
