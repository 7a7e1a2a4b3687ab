' Maintenance tools for a configuration form, run against the SQL Server database named by
' DataSRC. The code shows record counts, keeps some text boxes to digits only, renames per-patient
' document folders on a server share from old codes to current codes, lists a user's login
' history, and deletes profiles or care entries. The import reads patients joined with surgeries
' from an Access file and writes Patient and Soins rows, linking each surgery to a patient through
' the codeOld column with OldPatExist, NewPatCode and LatPatCode. Many methods, helpers included,
' assign the shared SSQL string, so its value is always the last statement set.
Imports System.Data.SqlClient
Imports System.IO
Imports C1.Win.C1FlexGrid.Classic
Imports Newtonsoft.Json.Linq

Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs five count queries in turn and writes each result into its InfosC label; any exception
    ''' is swallowed, so labels not yet reached keep the 0 set at the start.
    ''' </summary>
    Private Sub LoadStatDB()

        InfosC0.Text = 0
        InfosC1.Text = 0
        InfosC2.Text = 0
        InfosC3.Text = 0
        InfosC4.Text = 0

        Try
            SSQL = "select count(code) from patient"
            Conn(DataSRC, SSQL)
            RD.Read()
            Dim at As Integer
            If RD.HasRows( ) Then
                ' The count comes back as text and is converted to Integer on assignment; N0 then
                ' adds the current culture's group separator and no decimals, so 12345 shows as
                ' 12,345 or 12 345.
                at = RD.Item(0).ToString
                InfosC0.Text = at.ToString("N0")
            End If

            ' Each (patient, ddn) group with more than one row adds its size minus one, so three
            ' rows with the same name and birth date count as 2 duplicates; ISNULL gives 0 when no
            ' group repeats.
            SSQL = "SELECT ISNULL(SUM(dup_count - 1), 0) AS total_duplicates FROM (SELECT COUNT(*) AS dup_count
                    FROM patient  GROUP BY patient, ddn   HAVING COUNT(*) > 1 ) AS duplicates"

            Conn(DataSRC, SSQL)
            RD.Read()
            If RD.HasRows() Then
                at = RD.Item(0).ToString
                InfosC1.Text = at.ToString("N0") & " en double."
            End If

            ' The left join gives a patient with no care one row with a null Soins.num, and COUNT
            ' skips nulls, so exactly those patients reach HAVING COUNT = 0.
            SSQL = "SELECT COUNT(*) AS T FROM ( SELECT Patient.code FROM Patient LEFT OUTER JOIN Soins ON Patient.code = Soins.codep
                    GROUP BY Patient.code  HAVING COUNT(Soins.num) = 0) AS Sub"
            Conn(DataSRC, SSQL)
            RD.Read()
            If RD.HasRows() Then
                at = RD.Item(0).ToString
                InfosC4.Text = at.ToString("N0") & " sans soin enregistré."
            End If

            SSQL = "select count(num) from soins"
            Conn(DataSRC, SSQL)
            RD.Read()
            If RD.HasRows() Then
                at = RD.Item(0).ToString
                InfosC2.Text = at.ToString("N0")
            End If


            ' Care rows whose vers is 0 are the ones the label reports as having no payment.
            SSQL = "select count(num) from soins where vers=0"
            Conn(DataSRC, SSQL)
            RD.Read()
            If RD.HasRows() Then
                at = RD.Item(0).ToString
                InfosC3.Text = at.ToString("N0") & " sans paiement."
            End If
            con.Close()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Lets through digits and control keys such as Backspace and drops every other typed
    ''' character; the handlers for TxtCfg4 to TxtCfg8 apply the same filter.
    ''' </summary>
    Private Sub TxtCfg3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtCfg3.KeyPress
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCfg4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtCfg4.KeyPress
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCfg5_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtCfg5.KeyPress
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCfg6_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtCfg6.KeyPress
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCfg7_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtCfg7.KeyPress
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCfg8_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtCfg8.KeyPress
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Renames in two passes: Documents\&lt;codeOld&gt; first becomes Documents\&lt;code&gt;N, then
    ''' CorrectFolders strips the N. The suffix keeps a new name from colliding with another
    ''' patient's old folder that has not been moved yet, since Directory.Move fails when the target
    ''' exists.
    ''' </summary>
    Private Sub CmdFolders_Click(sender As Object, e As EventArgs) Handles CmdFolders.Click


        SSQL = "select code , codeOld from patient"
        Conn(DataSRC, SSQL)
        While RD.Read
            Dim codeINT As String = RD.Item(0).ToString.Trim
            Dim oldcode As String = RD.Item(1).ToString.Trim

            ' Patients with an empty codeOld, or whose old folder is absent, are skipped; a failed
            ' move is ignored and leaves that folder under its old name.
            If oldcode <> "" Then
                Dim serverPath As String = "\\" & ServerName & "\FENNEDEX"

                Dim oldPath As String = Path.Combine(serverPath, "Documents", oldcode)
                ' Example: code 57 with old code A12 turns Documents\A12 into Documents\57N here,
                ' and into Documents\57 in CorrectFolders.
                Dim newPath As String = Path.Combine(serverPath, "Documents", codeINT & "N")

                If Directory.Exists(oldPath) Then
                    Try
                        Directory.Move(oldPath, newPath)
                    Catch ex As Exception
                    End Try
                End If
            End If
        End While
        ' The reader is closed before the second pass, which then scans the share with no database
        ' access.
        RD.Close()
        CorrectFolders()

        MsgBox("Renommage terminé.")

    End Sub

    ''' <summary>
    ''' Removes the last character from every subfolder of Documents whose name ends in an uppercase
    ''' N, whether or not the first pass created it.
    ''' </summary>
    Private Sub CorrectFolders()

        ' Chemin vers le dossier Documents
        Dim serverPath As String = "\\" & ServerName & "\FENNEDEX\Documents"

        ' Vérifiez si le dossier Documents existe
        If Directory.Exists(serverPath) Then
            ' Récupérez tous les sous-dossiers
            Dim directories() As String = Directory.GetDirectories(serverPath)

            For Each dirPath As String In directories
                ' Obtenez le nom de base du dossier (sans le chemin)
                Dim dirName As String = Path.GetFileName(dirPath)

                ' Vérifiez si le nom du dossier se termine par "N"
                If dirName.EndsWith("N") Then
                    ' Nouveau nom sans le "N"
                    Dim newName As String = dirName.Substring(0, dirName.Length - 1)
                    ' If a folder with the shortened name already exists, the move throws, the
                    ' error is shown and the folder keeps its N.
                    Dim newPath As String = Path.Combine(serverPath, newName)

                    Try
                        ' Renomme le dossier
                        Directory.Move(dirPath, newPath)
                    Catch ex As Exception
                        MessageBox.Show("Erreur lors du renommage de " & dirName & " : " & ex.Message)
                    End Try
                End If
            Next
            ' Shown after the loop even when some renames failed, each failure having shown its
            ' own message first; nothing is shown if Documents is absent.
            MessageBox.Show("Tous les dossiers ont été renommés.")
        End If
    End Sub

    Private Sub CmdUserDelete_Click(sender As Object, e As EventArgs) Handles CmdUserDelete.Click
        ' A label value of 0 stops here before any question is asked.
        If lblUserNum.Text = 0 Then Exit Sub
        Dim obj As MsgBoxResult = MsgBox("Voulez-vous supprimer ce profil ?", vbQuestion + vbYesNo)
        ' Only No leaves; Yes goes on to the delete.
        Select Case obj
            Case MsgBoxResult.No
                Exit Sub
        End Select

        SSQL = "delete from profils where num=@num"
        Using con As New SqlConnection(DataSRC)
            con.Open()
            Using command As New SqlCommand(SSQL, con)
                command.Parameters.AddWithValue("@num", lblUserNum.Text)
                command.ExecuteNonQuery()
            End Using
        End Using
        ' Called after the delete, so it runs against the table without the removed row.
        FlexUserRef()
    End Sub


    Private Sub FlexLogRef()
        With FlexLog
            ' Single quotes in the user name are doubled to stay inside the SQL literal, so O'NEIL
            ' is sent as O''NEIL; rows come with the highest num first.
            SSQL = "Select datelog, timelog , pc  from UserLog where userlog='" & TxtU0.Text.Replace("'", "''") & "' Order by num desc "
            ConnDT(DataSRC, SSQL)
            Dim DA As New SqlDataAdapter(CMD)
            Dim DT As New DataTable
            DA.Fill(DT)
            .DataSource = DT

            ' Headers are written on row 0 after binding, replacing the column names from the
            ' query; the three widths add up to 98% of the grid width.
            .TextMatrix(0, 0) = "Date"
            .ColWidth(0) = FlexLog.Width * 0.1
            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

            .TextMatrix(0, 1) = "Heure"
            .ColWidth(1) = FlexLog.Width * 0.1
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

            .TextMatrix(0, 2) = "PC"
            .ColWidth(2) = FlexLog.Width * 0.78

            For I As Integer = 0 To (.Cols - 1)
                .FixedAlignment(I) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            Next
            .Row = 0
        End With
    End Sub

    ''' <summary>
    ''' Imports one Access row per surgery: if the Access patient code is already stored in
    ''' Patient.codeOld only a Soins row is added, otherwise the patient is inserted first. Each
    ''' insert opens its own connection and there is no transaction, so an error stops the loop with
    ''' earlier rows already written.
    ''' </summary>
    Private Sub CmdDataCHR_Click(sender As Object, e As EventArgs) Handles CmdDataCHR.Click

        'KP_CODE	DCHR	Code_DOC	ACTES	T_ANEST	O_R	Cout_CHR	COUT_HOSP	COUTHONO	infos	Cout_matches	Total
        '   num	count	codep	dateChr	ChrType	Staffs	detail	cout	agent		 	 

        Try
            Dim sdt As New DataSet
            Dim myexcelprovider As String = "" 'Déclaration d'une chaîne de caractère 

            'Si c'est une base Access 97-2003
            If Mid(DataTxt1.Text, Len(DataTxt1.Text) - 2, 3) = "mdb" Then
                myexcelprovider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
            End If

            'Si c'est une base Access 2007 ou supérieur
            If Mid(DataTxt1.Text, Len(DataTxt1.Text) - 4, 5) = "accdb" Then
                myexcelprovider = "PROVIDER=Microsoft.Ace.OLEDB.12.0;"
            End If

            Dim mydatasource As String = "Data Source="
            Dim myexcel As String = DataTxt1.Text

            DataSRCAc = myexcelprovider & mydatasource & myexcel

            MsgBox("Start Import")

            CmdAc = New OleDb.OleDbCommand(SSQLAc, conAc)

            Dim ProgressCount As Double = 0, rowcount
            ProgressBar.Value = 0
            LblPrg.Text = "Table : Intervention"

            ' Column order fixes the indexes used below: 0 code, 1 dateENG, 2 nom, 3 prn, 4 ddn,
            ' 14 DateChr, 15 ChrT, 16 coup, 17 vers, 18 detail, 19 Chirurgie.Med, 20 Agent, 21
            ' heure, 22 Num.
            SSQLAc = "SELECT 
                     Patient.code,  
                     Patient.dateENG,
                     Patient.nom, 
                     Patient.prn, 
                     Patient.ddn,
                     Patient.adr, 
                     Patient.fonct,
                     Patient.tel,
                     Patient.Mail,
                     Patient.autre, 
                     Patient.MED,
                     Patient.sex, 
                     Patient.groupe, 
                     Patient.AdrPar, 
                     Chirurgie.DateChr,
                     Chirurgie.ChrT,
                     Chirurgie.coup,
                     Chirurgie.vers, 
                     Chirurgie.detail,
                     Chirurgie.Med, 
                     Chirurgie.Agent,
                     Chirurgie.heure,
                     Chirurgie.Num
                     FROM Patient INNER JOIN Chirurgie ON Patient.code = Chirurgie.CodeP
                     ORDER BY Chirurgie.num;"

            MsgBox("Start Import2")

            ConnAc(DataSRCAc, SSQLAc)
            CmdAc = New OleDb.OleDbCommand(SSQLAc, conAc)

            Dim DA As New OleDb.OleDbDataAdapter(CmdAc)

            Dim DT As New DataTable

            DT = New DataTable
            DA.SelectCommand = CmdAc
            DA.Fill(DT)

            ProgressCount = 0
            ' With no rows the loop never runs, so the progress division below never sees a zero
            ' row count.
            rowcount = DT.Rows.Count
            ProgressBar.Value = 0

            MsgBox("Start Import3")

            ' Rows arrive in surgery number order, so for a patient with several surgeries the
            ' first row inserts the patient and later rows find it through codeOld.
            For Each row As DataRow In DT.Rows
                ' These direct conversions throw on a null or non-date value, which ends the whole
                ' import in the Catch.
                Dim dateinter As Date = row(14)
                Dim N As Object = row(0)
                Dim datechr As Date = row(1)
                Dim nOle As Date = row(4)

                If OldPatExist(N) = True Then
                    System.Diagnostics.Debug.WriteLine("Start Import31")
                    SSQL = "Insert into Soins (codep,dates,typess,trt,step,cout,vers,hvers,agent,med,num0,oldnum)
                            VALUES (@codep,@dates,'2',@trt,@step,@cout,@vers,@hvers,@agent,@med,'0',@oldnum)"

                    Using con As New SqlConnection(DataSRC)
                        con.Open()
                        Using command As New SqlCommand(SSQL, con)
                            ' Links the care row to the current code of the patient whose codeOld
                            ' matches the Access code.
                            command.Parameters.AddWithValue("@codep", NewPatCode(N).ToString())
                            command.Parameters.AddWithValue("@dates", dateinter.ToString(FDT))
                            command.Parameters.AddWithValue("@trt", row(15).ToString())
                            command.Parameters.AddWithValue("@step", row(18).ToString())
                            command.Parameters.AddWithValue("@cout", row(16).ToString())
                            command.Parameters.AddWithValue("@vers", row(17).ToString())
                            command.Parameters.AddWithValue("@hvers", row(21).ToString())
                            command.Parameters.AddWithValue("@agent", row(20).ToString())
                            command.Parameters.AddWithValue("@med", row(19).ToString())
                            command.Parameters.AddWithValue("@oldnum", row(22).ToString())
                            command.ExecuteNonQuery()
                        End Using
                    End Using
                    con.Close()

                Else
                    System.Diagnostics.Debug.WriteLine("Start Import32")
                    Dim Pname As String = Rep(row(2).ToString()) & " " & Rep(row(3).ToString())
                    SSQL = "Insert into Patient (dateeng,patient,ddn,sexe,adr,tel,mail,med,groupe,codeold)
                            VALUES (@dateeng,@patient,@ddn,@sexe,@adr,@tel,@mail,@med,@groupe,@codeold)"

                    Using con As New SqlConnection(DataSRC)
                        con.Open()
                        Using command As New SqlCommand(SSQL, con)
                            command.Parameters.AddWithValue("@dateeng", datechr.ToString(FDT))
                            ' The name is nom and prn joined with one space.
                            command.Parameters.AddWithValue("@patient", row(2).ToString() & " " & row(3).ToString())
                            command.Parameters.AddWithValue("@ddn", nOle.ToString(FDT))
                            ' M in any case, with surrounding spaces ignored, gives 1; anything
                            ' else, empty included, gives 0.
                            command.Parameters.AddWithValue("@sexe", If(row(11).ToString().Trim().ToUpper() = "M", "1", "0"))
                            command.Parameters.AddWithValue("@adr", row(5).ToString())
                            command.Parameters.AddWithValue("@tel", row(7).ToString())
                            command.Parameters.AddWithValue("@mail", row(8).ToString())
                            command.Parameters.AddWithValue("@med", row(10).ToString())
                            command.Parameters.AddWithValue("@groupe", row(12).ToString())
                            command.Parameters.AddWithValue("@codeold", row(0))
                            command.ExecuteNonQuery()
                        End Using
                    End Using
                    con.Close()

                    SSQL = "Insert into Soins (codep,dates,typess,trt,step,cout,vers,hvers,agent,med,num0,oldnum)
                    VALUES (@codep,@dates,'2',@trt,@step,@cout,@vers,@hvers,@agent,@med,'0',@oldnum)"
                    Using con As New SqlConnection(DataSRC)
                        con.Open()
                        Using command As New SqlCommand(SSQL, con)
                            ' The new patient is taken to be the one with the highest code, read
                            ' right after the insert above.
                            command.Parameters.AddWithValue("@codep", LatPatCode().ToString())
                            command.Parameters.AddWithValue("@dates", dateinter.ToString(FDT))
                            command.Parameters.AddWithValue("@trt", row(15).ToString())
                            command.Parameters.AddWithValue("@step", row(18).ToString())
                            command.Parameters.AddWithValue("@cout", row(16).ToString())
                            command.Parameters.AddWithValue("@vers", row(17).ToString())
                            command.Parameters.AddWithValue("@hvers", row(21).ToString())
                            command.Parameters.AddWithValue("@agent", row(20).ToString())
                            command.Parameters.AddWithValue("@med", row(19).ToString())
                            command.Parameters.AddWithValue("@oldnum", row(22).ToString())
                            command.ExecuteNonQuery()
                        End Using
                    End Using
                    con.Close()
                End If

                ProgressCount += 1
                ' Example: 50 of 200 rows gives 25; the Double result is rounded when assigned to
                ' the Integer Value.
                ProgressBar.Value = ((ProgressCount / rowcount) * 100)
            Next

            MsgBox("Start Import4")
            con.Close()

        Catch ex As Exception
            ' SSQL holds whatever statement was assigned last, which may be the lookup set inside
            ' OldPatExist or NewPatCode rather than the insert that failed.
            MsgBox(ex.Message & vbNewLine & SSQL)
        End Try
    End Sub

    ''' <summary>
    ''' True when at least one patient has this codeOld; the parameter type follows the runtime type
    ''' of N.
    ''' </summary>
    Private Function OldPatExist(N) As Boolean
        Dim TMP As Boolean = False

        SSQL = "Select code from patient where codeOld=@codeOld"
        Using c As New SqlConnection(DataSRC)
            c.Open()
            Using command As New SqlCommand(SSQL, c)
                command.Parameters.AddWithValue("@codeOld", N)
                Using r As SqlDataReader = command.ExecuteReader()
                    If r.HasRows Then TMP = True
                End Using
            End Using
        End Using
        Return TMP
    End Function

    ''' <summary>
    ''' Returns the code of the first matching row the server returns, or 0 when no patient has this
    ''' codeOld.
    ''' </summary>
    Private Function NewPatCode(n) As Integer
        Dim TMP As Integer = 0
        SSQL = "Select code from patient where codeOld=@codeOld"
        Using c As New SqlConnection(DataSRC)
            c.Open()
            Using command As New SqlCommand(SSQL, c)
                command.Parameters.AddWithValue("@codeOld", n)
                Using r As SqlDataReader = command.ExecuteReader()
                    If r.Read() Then TMP = r.Item(0)
                End Using
            End Using
        End Using
        Return TMP
    End Function

    ''' <summary>
    ''' On an empty Patient table MAX returns NULL, so the row is still present and DBNull is
    ''' returned instead of 0.
    ''' </summary>
    Private Function LatPatCode()
        Dim TMP As Object = 0
        SSQL = "Select max(code) from patient "
        Conn(DataSRC, SSQL)
        RD.Read()
        If RD.HasRows Then TMP = RD.Item(0)
        con.Close()
        Return TMP
    End Function

    ''' <summary>
    ''' Deletes the Listsoin row numbered in NumSoin, reloads the list for the selected tab and then
    ''' clears the edit fields.
    ''' </summary>
    Private Sub CmdSoinDel_Click(sender As Object, e As EventArgs) Handles CmdSoinDel.Click
        SSQL = "Delete from Listsoin where num=@num"

        Using con As New SqlConnection(DataSRC)
            con.Open()
            Using command As New SqlCommand(SSQL, con)
                command.Parameters.AddWithValue("@num", NumSoin.Text)
                command.ExecuteNonQuery()
            End Using
        End Using
        FlexSoinRef(TabTypeS.SelectedIndex)
        VideChampSoins()

    End Sub
    ''' <summary>
    ''' Stores the user name in upper case once the box loses focus, so later reads such as the log
    ''' query in FlexLogRef see the uppercased text.
    ''' </summary>
    Private Sub TxtU0_LostFocus(sender As Object, e As EventArgs) Handles TxtU0.LostFocus
        TxtU0.Text = TxtU0.Text.ToUpper()
    End Sub

End Class
