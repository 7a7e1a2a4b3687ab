Imports System.Net
Imports System.IO
Imports DevComponents.DotNetBar
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System
Imports System.Collections.Generic
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.Threading.Tasks
Imports C1.Win.C1FlexGrid
Imports MySqlConnector

''' <summary>
''' Form for creating, editing or deleting one appointment row in Planning, beside the chosen
''' patient's name, phone, balance and treatment history. On load it clears the fields, then either
''' reads the appointment numbered NumRDV or takes the patient number from FrmRDV; each change of
''' TxtNumPat reloads the patient through LoadPat. Saving runs a single update-or-insert batch keyed
''' by NumRDV, returns to FrmRDV and then sends the appointment to the web, while deleting removes
''' rows matched by date, doctor and NH. Two background workers copy a doctor's appointments to a
''' remote MySQL table and export recent ones as a JSON file uploaded over FTP. Most queries go
''' through shared module-level objects (SSQL, RD, CMD, con, DataSRC), and the workers reassign the
''' same SSQL and CMD as the foreground handlers.
''' </summary>
Public Class FrmAddRDV

    ''' <summary>
    ''' Appointment number being edited; zero means a new one, so GetRDVInfo loads nothing and the
    ''' save batch finds no row with num = 0 and inserts instead.
    ''' </summary>
    Public NumRDV As Integer

    ''' <summary>
    ''' NH and ND are untyped and set from outside this form; Save refuses to run unless NH is
    ''' greater than zero, and Delete uses NH as one of its three match keys.
    ''' </summary>
    Public NH, ND
    ''' <summary>
    ''' Tooltip used only by TxtNumPat_Click, kept apart from myToolTip, which the phone box uses.
    ''' </summary>
    Private ToolTipMsgP As New ToolTip()

    ''' <summary>
    ''' Holds the result of GetUserType for the chosen doctor; it is passed to WebRDVSend after a
    ''' save.
    ''' </summary>
    Dim UT

    Private Sub FrmAddRDV_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Call order matters: InitInfo blanks TxtNumPat first, then GetRDVInfo sets it, which
        ' fires TxtNumPat_TextChanged and so LoadPat; the explicit LoadPat below repeats that
        ' load.
        Call ApplyDarkTheme(Me)
        RoundButton(Cmd1)
        RoundButton(Cmd2)
        RoundButton(Cmd3)
        RoundButton(Cmd4)
        ' Any area painted exactly Color.Green is drawn see-through.
        Me.TransparencyKey = Color.Green
        InitInfo()
        GetRDVInfo()
        LoadPat()
        ' GetRDVInfo sets dr - 1, which is -1 when the stored dr is 0; in that case the duration
        ' falls back to the second entry.
        If TxtTime.SelectedIndex = -1 Then TxtTime.SelectedIndex = 1
        ' For user type 2 the phone box is hidden whenever LockNum is True.
        If UserType = 2 Then TxtInfo0.Visible = Not LockNum

        Tab1.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Blanks the patient fields first, so an unknown or erased number leaves them empty instead of
    ''' showing the previous patient.
    ''' </summary>
    Sub LoadPat()
        TxtNomPat.Text = ""

        TxtInfo0.Text = ""
        TxtInfo1.Text = ""
        TxtInfo4.Text = ""
        If TxtNumPat.Text <> "" Then
            Dim Num As Double
            ' Val reads only the leading numeric part, so "12ab" gives 12 and "ab" gives 0; the
            ' result is joined straight into the query text.
            Num = Val(TxtNumPat.Text)
            Dim SSQL As String = "Select * from patient where code=" & Num
            Conn(DataSRC, SSQL)
            ' Columns are read by position: 2 is the name, 6 goes to TxtInfo0 (the box whose click
            ' copies and dials a phone number) and 5 goes to TxtInfo1.
            RD.Read()
            If RD.HasRows Then
                TxtNomPat.Text = RD(2).ToString
                TxtInfo0.Text = RD(6).ToString
                TxtInfo1.Text = RD(5).ToString
            End If
            ' The history grid is refreshed even when no patient row matched.
            LoadPatSoinGLB(Num)

            ' Format with "#,##" turns zero into an empty string, so ValInt gives 0 and the text
            ' is reset to "0" in black; any other balance, e.g. 12500 shown as "12,500", appears
            ' in red.
            TxtInfo4.Text = Format(SoldePat(TxtNumPat.Text), "#,##")
            If ValInt(TxtInfo4.Text) = 0 Then
                TxtInfo4.Text = "0"
                TxtInfo4.ForeColor = Color.Black
            Else
                TxtInfo4.ForeColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills FlexHistoGLB with one line per distinct date, type, treatment and cost combination for
    ''' patient N.
    ''' </summary>
    Private Sub LoadPatSoinGLB(N)
        With FlexHistoGLB

            ' Soins is joined to itself: each Soins row of the patient points through num0 at a
            ' parent row (Soins_1) that supplies the date and treatment text. Costs come from
            ' CoutVersReste matched on both num0 and codep, rows with del = 0 are the only ones
            ' kept, and GROUP BY collapses duplicate lines.
            SSQL = "SELECT Soins_1.dates as Date , Soins.typess as Type, Soins_1.trt as Soin, CoutVersReste.Total ,  CoutVersReste.Reste
                    FROM Soins INNER JOIN
                    CoutVersReste ON Soins.num0 = CoutVersReste.num0  and Soins.codep = CoutVersReste.codep INNER JOIN
                    Soins AS Soins_1 ON Soins.num0 = Soins_1.num
                    WHERE (Soins.codep =" & N & ") AND (Soins.del = 0)
                    Group by Soins_1.dates, Soins.typess, Soins_1.trt, CoutVersReste.Total,  CoutVersReste.Reste 
                	Order by soins_1.dates "
            ' ConnDT prepares the shared CMD from SSQL; the adapter below runs it.
            ConnDT(DataSRC, SSQL)

            Dim da As SqlDataAdapter = New SqlDataAdapter(CMD)
            Dim dt As DataTable = New DataTable
            da.Fill(dt)
            .DataSource = dt

            ' Widths are percentages of the grid width in SELECT order (Date, Type, Soin, Total,
            ' Reste) and add up to 98%; a 500 px grid gives 60, 90, 240, 50 and 50 px.
            .ColWidth(0) = .Width * (12 / 100)
            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            .ColWidth(1) = .Width * (18 / 100)
            .ColWidth(2) = .Width * (48 / 100)
            .ColWidth(3) = .Width * (10 / 100)
            .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
            .ColWidth(4) = .Width * (10 / 100)
            .ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

            ' Header cells of every column are centred at the bottom, whatever the data alignment.
            For co = 0 To .Cols - 1
                .FixedAlignment(co) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            Next

            ' With "#,##", zero amounts show as blank cells.
            .ColFormat(3) = "#,##"
            .ColFormat(4) = "#,##"

            .Row = 0
        End With
    End Sub

    ''' <summary>
    ''' Assigning "" to TxtNumPat fires TextChanged, so LoadPat also clears the patient fields here.
    ''' </summary>
    Private Sub InitInfo()
        TxtTime.SelectedIndex = 0
        TxtRDV.Text = ""
        TxtNotes.Text = ""
        LblAgent.Text = ""
        TxtNumPat.Text = ""
        OpsCFRM.SelectedIndex = -1
        TxtNumRDV.Text = ""
    End Sub

    Private Sub GetRDVInfo()
        ' A new appointment takes its patient from FrmRDV.RDVNPat, where 0 means none and leaves
        ' the box empty.
        If Val(NumRDV) = 0 Then
            TxtNumPat.Text = If(FrmRDV.RDVNPat = 0, "", FrmRDV.RDVNPat)
            Exit Sub
        End If
        TxtNumRDV.Text = NumRDV
        SSQL = "SELECT * FROM Planning WHERE num = " & NumRDV
        Conn(DataSRC, SSQL)
        ' HasRows is checked before Read, so an appointment number with no row leaves the cleared
        ' fields unchanged.
        If RD.HasRows Then
            RD.Read()
            TxtRDV.Text = RD.Item("rdv").ToString
            TxtNotes.Text = RD.Item("obs").ToString
            OpsCFRM.SelectedIndex = RD.Item("cfrm")
            ' dr is stored one-based (Save writes SelectedIndex + 1), so it is shifted back to a
            ' list index.
            TxtTime.SelectedIndex = RD.Item("dr") - 1
            NumPatRDV = RD.Item("codep")
            ' Only the first five characters of the time are kept when it is longer, e.g.
            ' "09:30:00" becomes "09:30".
            TxtH.Text = GetHeure(RD.Item("nh"))

            If TxtH.Text.Length >= 5 Then
                TxtH.Text = TxtH.Text.Substring(0, 5)
            End If
            LblAgent.Text = RD.Item("agent").ToString
            ' Setting the patient number last triggers LoadPat for that patient through
            ' TextChanged.
            TxtNumPat.Text = NumPatRDV
        End If
        ' Closes the shared connection that Conn opened for RD.
        con.Close()
    End Sub

    ''' <summary>
    ''' Removes every Planning row of this patient on the DTRdv date, not just the row numbered
    ''' NumRDV.
    ''' </summary>
    Private Sub CmdDellRDV_Click(sender As Object, e As EventArgs)
        Dim Nom As Boolean
        If TxtNumPat.Text <> "" Then
            ' Style 36 gives Yes/No buttons with a question icon, so any answer except No goes
            ' ahead.
            If MsgBox("Etes vous sûr de vouloir supprimer ce RDV ?", 36) <> MsgBoxResult.No Then
                Dim DR As Date = CDate(DTRdv.Text)
                Nom = OpsConfirm.Checked
                Dim SSQL As String = "Delete from Planning where codep=@CodeP and  drdv=@DRDV"
                Using con2 As New SqlConnection(DataSRC)
                    con2.Open()
                    Using cmd2 As New SqlCommand(SSQL, con2)
                        cmd2.Parameters.AddWithValue("@CodeP", TxtNumPat.Text)
                        ' The date is sent as text formatted with the shared FDT pattern.
                        cmd2.Parameters.AddWithValue("@DRDV", CDate(DR).ToString(FDT))
                        cmd2.ExecuteNonQuery()
                    End Using
                End Using
                FrmRDV.Show()
                FrmRDV.Focus()
                Me.Close()
            End If
        End If
    End Sub

    Private Sub FlexHistoGLB_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles FlexHistoGLB.OwnerDrawCell
        ' Only data rows of column 1 (Type) are changed; the stored code is replaced by TypeAct's
        ' text at draw time, leaving the DataTable values untouched.
        If e.Col >= 0 AndAlso e.Row >= 1 AndAlso e.Col = 1 Then
            e.Text = TypeAct(e.Text)
        End If
    End Sub

    ''' <summary>
    ''' Puts the patient on today's waiting list for the doctor whose name is the clicked item's
    ''' text.
    ''' </summary>
    Private Sub MenuItemAttAdd_Clicked(sender As Object, e As EventArgs)
        Dim item As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        ' Single quotes are doubled so names containing an apostrophe stay inside their SQL string
        ' literals.
        Dim Med As String = Replace(item.Text, "'", "''")
        Dim CodeP As Double = Val(TxtNumPat.Text)
        Dim NomPat As String = Replace(TxtNomPat.Text, "'", "''")
        ' In one transaction, if the patient already has an Attente row whose hin falls on today's
        ' date, only its doctor is changed; otherwise a new 'Consultation' row is inserted with
        ' the current time.
        SSQL =
       " begin tran " &
        " If exists(select * from Attente where codep=" & CodeP & " and CAST( GETDATE() AS Date )=CAST( hin AS Date ))" &
        " begin " &
        " Update Attente Set  med='" & Med & "'where codep=" & CodeP & " and CAST( GETDATE() AS Date )=CAST( hin AS Date )" &
        " End" &
        " Else" &
        " begin" &
        " INSERT INTO Attente (codep, pat, rdv, med, hin)" &
        "  VALUES('" & CodeP & "', '" & NomPat & "','Consultation','" & Med & "',Getdate())" &
        " End " &
        " commit tran "
        ConnQ(DataSRC, SSQL)
    End Sub

    Private Sub BKG1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BKG1.DoWork
        ' Runs only when both IdMed and IdClinic are non-empty; otherwise the worker does nothing.
        If Not IdMed = "" AndAlso Not IdClinic = "" Then
            Try
                ' Get data from SQL Server
                SSQL = "SELECT '" & Replace(CStr(IdClinic), "'", "''") & "' as CodeClinic, '" & Replace(CStr(MedAppToRDV), "'", "''") & "' as CodeMed, " &
                   "Planning.drdv, CONVERT(VARCHAR(5), Planning.hrdv, 108) AS H, " &
                   "Planning.patient, Patient.tel, Planning.rdv, Planning.cfrm " &
                   "FROM Planning INNER JOIN Patient ON Planning.codep = Patient.code " &
                   "WHERE Planning.med='" & Replace(CStr(IdMed), "'", "''") & "' " &
                   "ORDER BY Planning.drdv, Planning.hrdv"

                Console.WriteLine(SSQL)
                ConnDT(DataSRC, SSQL)
                Dim da As SqlDataAdapter = New SqlDataAdapter(CMD)
                Dim dt As DataTable = New DataTable
                da.Fill(dt)

                ' Target of the copy; the long default command timeout gives the delete and the
                ' row-by-row inserts time to finish.
                Dim MySqlSRC As String = "Server=db.example;Port=3306;" &
                                     "Database=rdv_sync; " &
                                     "User ID=rdv_user; Password=YOUR_DB_PASSWORD; " &
                                     " default command timeout=999;SslMode=none"

                ' Establish MySQL connection
                Using con2 As New MySqlConnection(MySqlSRC)
                    con2.Open()
                    ' The delete and all the inserts share one transaction, committed only after
                    ' the last row, so a failure part way leaves the remote table uncommitted
                    ' instead of half replaced.
                    Dim tran As MySqlTransaction = con2.BeginTransaction()
                    ' Clear the remote table
                    Dim sql As String = "DELETE FROM RDV WHERE num_clinic=@num_clinic AND num_med=@num_med"

                    ' Only rows of this clinic and doctor code are cleared, so other clinics' and
                    ' doctors' rows stay in place.
                    Using cmd2 As New MySqlCommand(sql, con2, tran)
                        cmd2.Parameters.AddWithValue("@num_clinic", IdClinic)
                        cmd2.Parameters.AddWithValue("@num_med", MedAppToRDV)
                        cmd2.ExecuteNonQuery()
                    End Using

                    ' Insert data into the remote table
                    sql = "INSERT INTO RDV (num_clinic, num_med, dater, heurer, patient, tel, rdv, state) VALUES (@num_clinic, @num_med, @dater, @heurer, @patient, @tel, @rdv, @state)"

                    ' Parameters are declared once with their types, and only their values change
                    ' for each row.
                    Using cmd2 As New MySqlCommand(sql, con2, tran)
                        cmd2.Parameters.Add("@num_clinic", MySqlDbType.VarString)
                        cmd2.Parameters.Add("@num_med", MySqlDbType.VarString)
                        cmd2.Parameters.Add("@dater", MySqlDbType.Date)
                        cmd2.Parameters.Add("@heurer", MySqlDbType.Time)
                        cmd2.Parameters.Add("@patient", MySqlDbType.VarString)
                        cmd2.Parameters.Add("@tel", MySqlDbType.VarString)
                        cmd2.Parameters.Add("@rdv", MySqlDbType.VarString)
                        cmd2.Parameters.Add("@state", MySqlDbType.VarString)

                        For Each row As DataRow In dt.Rows
                            cmd2.Parameters("@num_clinic").Value = row("CodeClinic")
                            cmd2.Parameters("@num_med").Value = row("CodeMed")
                            cmd2.Parameters("@dater").Value = row("drdv")
                            ' H is "hh:mm" text, so "14:05" parses to 14 h 05 min; a null time
                            ' becomes "" which TimeSpan.Parse rejects, ending the copy before
                            ' Commit.
                            cmd2.Parameters("@heurer").Value = TimeSpan.Parse(row("H").ToString)
                            cmd2.Parameters("@patient").Value = row("patient")
                            cmd2.Parameters("@tel").Value = row("tel")
                            cmd2.Parameters("@rdv").Value = row("rdv")
                            cmd2.Parameters("@state").Value = row("cfrm")
                            cmd2.ExecuteNonQuery()
                        Next
                    End Using
                    tran.Commit()
                End Using

            Catch ex As SqlClient.SqlException
                Console.WriteLine("Error: " & ex.Message)
            Catch ex As MySqlException
                Console.WriteLine("Error: " & ex.Message)
            Catch ex As Exception
                Console.WriteLine("Error: " & ex.Message)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Exports the TxtMed doctor's appointments dated from 30 days ago onward to a JSON file named
    ''' after MedAppToRDV in the application folder, then uploads it.
    ''' </summary>
    Private Sub BKG2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BKG2.DoWork
        Try
            ' Check if MedAppName is empty
            If MedAppToRDV = "" Then Exit Sub
            ' Define the file path
            Dim filePath As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, MedAppToRDV & ".json")
            ' Define your SQL query
            SSQL = "SELECT Planning.num, Planning.med, FORMAT (Planning.drdv, 'dd/MM/yyyy') as dateRdv , concat(left(Planning.hrdv,5) , '   ' , Planning.patient) as patient, Planning.rdv as mot,
            '' as lasts ,'' as ok ,'1' as confirm, Patient.tel FROM Planning INNER JOIN  Patient ON Planning.codep = Patient.code 
            where Planning.med='" & Replace(TxtMed.Text, "'", "''") & "' AND Planning.drdv >= DATEADD(day, -30, CAST(GETDATE() AS DATE))
            order by Planning.hrdv"
            ConnDT(DataSRC, SSQL)
            ' Execute the query and create a DataTable
            Using reader As SqlDataReader = CMD.ExecuteReader()
                If reader.HasRows Then
                    Dim dt As New DataTable()
                    dt.Load(reader)
                    ' Convert DataTable to JSON
                    Dim jsonList As New List(Of Dictionary(Of String, Object))()
                    For Each row As DataRow In dt.Rows
                        Dim jsonDict As New Dictionary(Of String, Object)()
                        For Each col As DataColumn In dt.Columns
                            jsonDict.Add(col.ColumnName, row(col))
                        Next
                        jsonList.Add(jsonDict)
                    Next
                    ' Serialize the List to JSON
                    Dim jsonString As String = Newtonsoft.Json.JsonConvert.SerializeObject(jsonList, Newtonsoft.Json.Formatting.Indented)
                    ' Every "?" is removed from the serialized text, wherever it appears.
                    jsonString = Replace(jsonString, "?", "")
                    ' Write the JSON string to a file
                    File.WriteAllText(filePath, jsonString)
                    ' Upload the file via FTP
                    UploadFileViaFTP(filePath, MedAppToRDV)
                Else
                    Console.WriteLine("There is no data to export.")
                    Exit Sub
                End If
            End Using
            ' The shared connection opened by ConnDT is closed on both success and error.
            If con IsNot Nothing AndAlso con.State = ConnectionState.Open Then
                con.Close()
            End If
            Console.WriteLine("Data export and FTP upload successful.")

        Catch ex As Exception
            Console.WriteLine("Error: " & ex.Message)
            If con IsNot Nothing AndAlso con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sends the file into a folder named after medAppName, keeping the local file name.
    ''' </summary>
    Private Sub UploadFileViaFTP(filePath As String, medAppName As String)
        Try
            ' Get file name from path
            Dim fileName As String = System.IO.Path.GetFileName(filePath)
            ' Create an FtpWebRequest object for FTP with binary option
            Dim request As FtpWebRequest = CType(WebRequest.Create("ftp://ftp.example/Upload/LogUpload/MED/RDV/" & medAppName & "/" & fileName), FtpWebRequest)
            ' Set the credentials
            request.Credentials = New NetworkCredential("ftp_user", "YOUR_FTP_PASSWORD")
            ' Set the method to upload
            request.Method = WebRequestMethods.Ftp.UploadFile
            ' Set to transfer in binary mode
            request.UseBinary = True
            ' Enable passive mode
            request.UsePassive = True
            ' Disable KeepAlive
            request.KeepAlive = False
            ' Load the file to be uploaded
            Dim fileData As Byte() = File.ReadAllBytes(filePath)
            ' Get the request stream and write the file content
            Using requestStream As Stream = request.GetRequestStream()
                ' The whole file is read into memory and written in a single call.
                requestStream.Write(fileData, 0, fileData.Length)
            End Using
            ' Get the FTP response
            Using response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
                ' Getting the response finishes the transfer; its status line goes only to the
                ' console.
                Console.WriteLine("FTP Upload Status: " & response.StatusDescription)
            End Using
        Catch ex As Exception
            ' Rethrows so BKG2's handler logs the failure.
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Builds a pop-up list of reasons under TxtRDV: with ClrRDV = 0, the 20 most used non-blank
    ''' reasons in planning, most frequent first; otherwise the distinct non-blank treatment names
    ''' of type 6 in listsoin.
    ''' </summary>
    Private Sub CmdMotRDV_Click(sender As Object, e As EventArgs) Handles CmdMotRDV.Click
        Try
            ' Create a new scrollable context menu strip
            Dim contextMenuStrip As New ScrollableContextMenuStrip()
            If ClrRDV = 0 Then
                SSQL = "SELECT TOP 20 rdv,  COUNT(*) AS ttl FROM planning WHERE LTRIM(RTRIM(rdv)) <> '' GROUP BY rdv ORDER BY ttl DESC;"
            Else
                SSQL = "Select Distinct soin from listsoin where LTRIM(RTRIM(soin)) <> '' and types=6 GROUP BY soin"
            End If
            ' This local con shadows the shared connection, which stays untouched.
            Using con As New SqlConnection(DataSRC)
                con.Open()
                Using cmd As New SqlCommand(SSQL, con)
                    Using adapter As New SqlDataAdapter(cmd)
                        Dim dt As New DataTable()
                        adapter.Fill(dt)
                        ' Add items to the context menu
                        For Each row As DataRow In dt.Rows
                            Dim itemText As String = row(0).ToString()
                            ' Spaces become underscores in the item name; the shown text keeps
                            ' them.
                            Dim itemName As String = "ctx_" & itemText.Replace(" ", "_")

                            Dim contextMenuItem As New ToolStripMenuItem(itemText)
                            contextMenuItem.Name = itemName
                            contextMenuItem.Tag = row
                            AddHandler contextMenuItem.Click, AddressOf ContextMenu_Click
                            contextMenuStrip.Items.Add(contextMenuItem)
                        Next
                    End Using
                End Using
            End Using
            ' Display the context menu at the TxtRDV TextBox
            Dim locationOnForm As Point = TxtRDV.PointToScreen(New Point(0, 0))
            ' Set font and back color to match the TextBox
            contextMenuStrip.Font = TxtRDV.Font
            contextMenuStrip.BackColor = TxtRDV.BackColor
            ' Opened at the screen position of TxtRDV's top-left corner.
            contextMenuStrip.Show(locationOnForm)
        Catch ex As Exception
            ' Errors go into the notes box, not a message box.
            TxtNotes.Text = $"Error: {ex.Message}"
        End Try
    End Sub

    Private Sub ContextMenu_Click(sender As Object, e As EventArgs)
        ' Handle the context menu item click event
        Dim clickedItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        ' Choosing an item replaces the whole reason text.
        TxtRDV.Text = clickedItem.Text
    End Sub

    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click

        ' Runs before the checks below, so it happens even when the save is abandoned.
        GetMedApp(TxtMed.Text)

        If TxtNumPat.Text = "" Then Exit Sub

        Dim DR As Date = CDate(DTRdv.Text)
        Dim CFRM As Integer = OpsCFRM.SelectedIndex
        ' Duration is stored one-based; GetRDVInfo subtracts 1 on reload.
        Dim dr1 As Integer = TxtTime.SelectedIndex + 1

        If NH <= 0 Then Exit Sub

        ' The batch first reads the existing agent history, then updates the row if num exists,
        ' otherwise inserts. The history grows by one line per save: old text, CRLF, then the new
        ' entry; for an insert @agent is NULL, so ISNULL leaves only the new entry.
        Dim SSQL As String = " DECLARE @agent NVARCHAR(MAX);
                               SELECT @agent = agent
                               FROM Planning
                               WHERE num = @NumRDV;
                               IF EXISTS (SELECT 1 FROM Planning WHERE num = @NumRDV)
                               BEGIN
                                    UPDATE Planning
                                    SET
                                        codeP = @CodeP,
                                        patient = @Patient,
                                        rdv = @RDV,
                                        drdv = @DRDV,
                                        hrdv = @HRDV,
                                        nd = @ND,
                                        nh = @NH,
                                        type = 0,
                                        agent = ISNULL(@agent + CHAR(13)+CHAR(10), '') + @NewAgent,
                                        obs = @Obs,
                                        med = @MED,
                                        dr = @DR,
                                        cfrm = @Cfrm
                                    WHERE num = @NumRDV;
                                END
                                ELSE
                                BEGIN
                                INSERT INTO Planning ( codeP, patient, rdv, drdv, hrdv, nd, nh, type, agent, obs, med, dr, cfrm)
                                VALUES ( @CodeP, @Patient, @RDV, @DRDV, @HRDV, @ND, @NH, 0,
                                        ISNULL(@agent + CHAR(13)+CHAR(10), '') + @NewAgent,
                                        @Obs, @MED, @DR, @Cfrm);
                                END "

        Dim LAG As String = ""
        If Len(UserName & " " & Date.Now & " " & OpsCFRM.Text) > 500 Then
            LAG = UserName & " " & Date.Now
        End If

        Using con2 As New SqlConnection(DataSRC)
            Using cmd2 As New SqlCommand(SSQL, con2)
                cmd2.Parameters.AddWithValue("@NumRDV", NumRDV)
                cmd2.Parameters.AddWithValue("@ND", ND)
                cmd2.Parameters.AddWithValue("@NH", NH)
                ' DTRdv's date is sent as text in the FDT format, as in the other queries.
                cmd2.Parameters.AddWithValue("@DRDV", CDate(DR).ToString(FDT))
                cmd2.Parameters.AddWithValue("@MED", TxtMed.Text)
                cmd2.Parameters.AddWithValue("@CodeP", TxtNumPat.Text)
                ' Texts go through Rep before storage; blank reasons and notes are stored as empty
                ' strings.
                cmd2.Parameters.AddWithValue("@Patient", Rep(TxtNomPat.Text))
                cmd2.Parameters.AddWithValue("@RDV", If(String.IsNullOrWhiteSpace(TxtRDV.Text), "", Rep(TxtRDV.Text)))
                cmd2.Parameters.AddWithValue("@Obs", If(String.IsNullOrWhiteSpace(TxtNotes.Text), "", Rep(TxtNotes.Text)))
                cmd2.Parameters.AddWithValue("@HRDV", TxtH.Text)
                ' New history entry: user, save time as dd/MM/yyyy HH:mm, and the chosen status
                ' text.
                cmd2.Parameters.AddWithValue("@NewAgent", UserName & " " & Date.Now.ToString("dd/MM/yyyy HH:mm") & " " & OpsCFRM.Text)
                cmd2.Parameters.AddWithValue("@DR", dr1)
                cmd2.Parameters.AddWithValue("@Cfrm", CFRM)
                con2.Open()
                cmd2.ExecuteNonQuery()
            End Using
        End Using

        ' Clearing TxtNumPat fires LoadPat, which blanks the patient fields.
        TxtNomPat.Text = ""
        TxtNumPat.Text = ""
        NumPatRDV = ""
        FrmRDV.Enabled = True
        FrmRDV.Show()
        FrmRDV.Focus()
        FrmRDV.LoadRDV()
        ' Close does not end this method; the web send below still runs after the form closes.
        Me.Close()

        ' Web Send
        UT = GetUserType(TxtMed.Text)
        ' An edited appointment sends its own number; a new one is looked up through GetLastNumRDV
        ' after the insert.
        If Val(NumRDV) <> 0 Then
            WebRDVSend(NumRDV, UT)
        Else
            WebRDVSend(GetLastNumRDV(), UT)
        End If
    End Sub

    ''' <summary>
    ''' Deletes by date, doctor and NH rather than by NumRDV, so every row sharing all three values
    ''' is removed.
    ''' </summary>
    Private Sub CmdDel_Click(sender As Object, e As EventArgs) Handles CmdDel.Click

        ' Ensure user confirmation
        If MsgBox("Êtes-vous sûr de vouloir supprimer ce RDV ?", 36) <> MsgBoxResult.No Then

            ' Convert DTRdv.Text to Date
            Dim dt As DateTime = Convert.ToDateTime(DTRdv.Text)

            ' Record the information about the deleted RDV
            Dim Log As String = Now.ToString("yyyy-MM-dd HH:mm:ss") & " | Suppression RDV | Patient : " & TxtNomPat.Text & " | Date: " & Format(dt, "yyyy-MM-dd") & " | Médecin: " & TxtMed.Text & " | Par: " & UserName
            '-----------------
            Dim sql As String = "DELETE FROM Planning WHERE drdv = @Date AND med = @Med AND nh = @NH"
            ' The deletion log and the web delete run only after the database delete succeeds.
            Try

                Using con As New SqlConnection(DataSRC)
                    Using cmd As New SqlCommand(sql, con)
                        cmd.Parameters.AddWithValue("@Date", dt.Date)
                        cmd.Parameters.AddWithValue("@Med", TxtMed.Text)
                        cmd.Parameters.AddWithValue("@NH", NH)

                        con.Open()
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
                SaveDeleted("RDV", Log)
                ' Web Del
                WebRDVDel(NumRDV)
            Catch ex As Exception
                ' On failure FrmRDV is shown but this form stays open.
                MsgBox("Erreur : " & ex.Message)
                FrmRDV.Show()
                Exit Sub
            End Try

            ' Refresh the UI
            FrmRDV.Enabled = True
            FrmRDV.Show()
            FrmRDV.Focus()
            FrmRDV.LoadRDV()
            Me.Close()
        End If
    End Sub

    Private Sub CMDNewPrt_Click(sender As Object, e As EventArgs) Handles CMDNewPrt.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the clicked phone number, then asks an Android device reached with adb at the IP in
    ''' the local INI file to dial it.
    ''' </summary>
    Private Sub TxtInfo0_Click(sender As Object, e As EventArgs) Handles TxtInfo0.Click
        Dim Num As String = sender.Text.Trim
        If Num <> "" Then
            ' Copie le numéro de téléphone dans le presse-papier
            Clipboard.SetText(Num)

            ' Hiding first restarts the tooltip, shown 20 px above the box for 3 seconds.
            myToolTip.Hide(sender)
            myToolTip.Show("Numéro de téléphone copié", sender, 0, -20, 3000)
        End If

        Dim IpAdr = ReadINI(LocalINI, "CCall", "IP")
        If Trim(IpAdr) = "" Then
            MsgBox("Votre appareil n'est pas configurée !")
            Exit Sub
        End If

        Dim ADB = "adb"
        ' Failures of the adb setup steps are ignored, so the call below is still attempted.
        Try
            RunADB(ADB, $"tcpip 5555")
            RunADB(ADB, $"connect {IpAdr}:5555")
            RunADB(ADB, $"devices")
        Catch ex As Exception

        End Try

        ' Runs even when the box is empty, in which case the URI is just "tel:".
        RunADB(ADB, $"shell am start -a android.intent.action.CALL -d {QuoteDeviceShellArg("tel:" & Num)}")
    End Sub

    ''' <summary>
    ''' Wraps the value in single quotes for the device shell, turning each embedded quote into '\''
    ''' (close, escaped quote, reopen); "a'b" becomes 'a'\''b'.
    ''' </summary>
    Private Shared Function QuoteDeviceShellArg(value As String) As String
        Return "'" & value.Replace("'", "'\''") & "'"
    End Function

    ''' <summary>
    ''' Sets the shared FromFrm marker to "AddRDV" and opens the patient list modally, with
    ''' FrmInfoPat's number set to 0.
    ''' </summary>
    Private Sub Cmd1_Click(sender As Object, e As EventArgs) Handles Cmd1.Click
        FrmInfoPat.TxtNum.Text = 0
        FromFrm = "AddRDV"
        FrmListPat.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens a blank patient form non-modally with today's registration date and disables this form
    ''' while it is open.
    ''' </summary>
    Private Sub Cmd2_Click(sender As Object, e As EventArgs) Handles Cmd2.Click
        FromFrm = "AddRDV"
        FrmInfoPat.TxtNum.Text = ""
        FrmInfoPat.Show()
        Me.Enabled = False
        FrmInfoPat.Focus()
        FrmInfoPat.TxtDEng.Value = Now
        FrmInfoPat.TxtPat.Focus()
    End Sub

    ''' <summary>
    ''' Opens the full patient file for the current number and hides both this form and FrmRDV;
    ''' TimeOpen records the opening time in FDT format.
    ''' </summary>
    Private Sub Cmd3_Click(sender As Object, e As EventArgs) Handles Cmd3.Click
        If TxtNumPat.Text = "" Then Exit Sub
        FrmPat.NPAT = TxtNumPat.Text
        FrmPat.Show()
        FrmPat.Enabled = True
        FrmPat.TimeOpen = Date.Now.ToString(FDT)
        FrmPat.LoadDosPat()
        Me.Hide()
        FrmRDV.Hide()
    End Sub

    Private Sub Cmd4_Click(sender As Object, e As EventArgs) Handles Cmd4.Click
        If TxtNumPat.Text = "" Then Exit Sub
        ' The submenu is rebuilt on every click, one item per entry in ListMeds, all sharing a
        ' name and a handler that reads the item's text as the doctor.
        MenuPatAttMed.DropDownItems.Clear()
        For Each med In ListMeds
            Dim menuItem As New ToolStripMenuItem() With {
                    .Text = med,
                    .Name = "mnuItemAttAdd"
                    }

            MenuPatAttMed.DropDownItems.Add(menuItem)
            AddHandler menuItem.Click, AddressOf MenuItemAttAdd_Clicked
        Next med
        MenuPatAtt.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub LblAgent_Click(sender As Object, e As EventArgs) Handles LblAgent.Click
        ' Shows the accumulated history that each save appends to the agent column.
        If Trim(LblAgent.Text) <> "" Then MsgBox(LblAgent.Text, , "Historique de ce RDV")
    End Sub


    Private Sub TxtNumPat_TextChanged(sender As Object, e As EventArgs) Handles TxtNumPat.TextChanged
        ' Runs on every keystroke, so each digit typed triggers the patient, history and balance
        ' queries.
        LoadPat()
    End Sub

    Private Sub Panel6_Paint(sender As Object, e As PaintEventArgs) Handles Panel6.Paint

    End Sub


    ''' <summary>
    ''' Clipboard.SetText throws on an empty string, so clicking an empty box ends in the error
    ''' message.
    ''' </summary>
    Private Async Sub TxtNumPat_Click(sender As Object, e As EventArgs) Handles TxtNumPat.Click
        Try

            ' Copy text to clipboard
            Clipboard.SetText(TxtNumPat.Text)
            ToolTipMsgP.Show("Numéro du dossier patient copié",
                                     TxtNumPat, 0, TxtNumPat.Height + 2, 2000)
            ' The await keeps the form responsive while the tooltip stays up for 2 seconds.
            Await Task.Delay(2000)
            ToolTipMsgP.Hide(TxtNumPat)
        Catch ex As Exception
            ' Handle any exceptions
            MessageBox.Show("Erreur : " & ex.Message)
        End Try
    End Sub

End Class
