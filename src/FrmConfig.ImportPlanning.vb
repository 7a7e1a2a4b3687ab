Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb

Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every Access Profils row into the SQL Server Profils table inside one transaction, so
    ''' the import either keeps all profiles or none. Label and progress updates go through
    ''' Me.Invoke, which runs them on the form's thread, so this method can be called from a worker
    ''' thread. cnSql must already be open, because BeginTransaction needs an open connection.
    ''' </summary>
    Private Sub ImportProfils(ByVal cnAcc As OleDbConnection, ByVal cnSql As SqlClient.SqlConnection)

        Me.Invoke(Sub() LblPrg.Text = "Lecture des profils Access...")

        Dim dt As New DataTable
        Using da As New OleDbDataAdapter("SELECT * FROM Profils", cnAcc)
            da.Fill(dt)
        End Using

        ' An empty source table exits before any transaction is opened. The progress bar keeps its
        ' current value, and only the label changes.
        If dt.Rows.Count = 0 Then
            Me.Invoke(Sub() LblPrg.Text = "Aucun profil trouvé dans Access.")
            Exit Sub
        End If

        Dim total As Integer = dt.Rows.Count
        Me.Invoke(Sub() ProgressBar.Value = 0)

        ' Every insert below is enlisted in this transaction. The first failing row therefore
        ' undoes all the rows inserted before it.
        Using sqlTx As SqlClient.SqlTransaction = cnSql.BeginTransaction
            Try
                Dim sqlInsert As String =
                "
                INSERT INTO Profils
                (
                    nom,
                    type,
                    mdp,
                    active
                )
                VALUES
                (
                    @nom,
                    @type,
                    @mdp,
                    1
                )
            "

                Using cmdInsert As New SqlClient.SqlCommand(sqlInsert, cnSql, sqlTx)
                    ' A timeout of 0 removes the time limit, so a slow server cannot abort the
                    ' import partway through.
                    cmdInsert.CommandTimeout = 0

                    ' The parameters are declared once with their types and sizes, and only their
                    ' values change for each row. This lets one command serve the whole loop.
                    cmdInsert.Parameters.Add("@nom", SqlDbType.NVarChar, 150)
                    cmdInsert.Parameters.Add("@type", SqlDbType.Int)
                    cmdInsert.Parameters.Add("@mdp", SqlDbType.NVarChar, 250)

                    For i As Integer = 0 To dt.Rows.Count - 1
                        Dim row As DataRow = dt.Rows(i)
                        Try

                            ' A NULL user name is stored as an empty string, not as NULL. The name
                            ' is trimmed, while the password further down is copied untrimmed.
                            If IsDBNull(row("User")) Then
                                cmdInsert.Parameters("@nom").Value = ""
                            Else
                                cmdInsert.Parameters("@nom").Value = row("User").ToString().Trim()
                            End If

                            ' The role text is trimmed and upper-cased before it is compared, so "
                            ' medecin " maps to 2. A NULL or unrecognised role stays 0.
                            Dim [cType] As Integer = 0
                            If Not IsDBNull(row("Type")) Then
                                Select Case row("Type").ToString().Trim().ToUpper()
                                    Case "ADMINISTRATEUR"
                                        [cType] = 1
                                    Case "MÉDECIN", "MEDECIN"
                                        [cType] = 2
                                    Case "ACCUEIL"
                                        [cType] = 3
                                    Case Else
                                        [cType] = 0
                                End Select
                            End If

                            cmdInsert.Parameters("@type").Value = [cType]

                            If IsDBNull(row("mdp")) Then
                                cmdInsert.Parameters("@mdp").Value = ""
                            Else
                                cmdInsert.Parameters("@mdp").Value = row("mdp").ToString()
                            End If

                            cmdInsert.ExecuteNonQuery()
                        Catch ex As Exception
                            Dim sUser As String = ""
                            If Not IsDBNull(row("User")) Then sUser = row("User").ToString()
                            Throw New Exception(
                            "Erreur profil ligne " & (i + 1).ToString() & " / " & total.ToString() & vbCrLf &
                            "Utilisateur : " & sUser & vbCrLf & vbCrLf &
                            ex.Message)
                        End Try

                        ' The percentage counts the current row as done. For row index 2 of 8, (3
                        ' / 8) * 100 = 37.5, and CInt rounds this to 38.
                        Dim percent As Integer = CInt(((i + 1) / total) * 100)
                        If percent > 100 Then percent = 100
                        Me.Invoke(Sub() ProgressBar.Value = percent)

                    Next
                End Using

                sqlTx.Commit()

            Catch ex As Exception
                ' Rollback has its own empty handler, so a failing rollback cannot hide the
                ' original error. The bare Throw then re-raises that original error.
                Try : sqlTx.Rollback() : Catch : End Try
                Throw
            End Try
        End Using

        ' This label is set only after the commit succeeds. A failure leaves the label on its
        ' earlier text.
        Me.Invoke(Sub() LblPrg.Text = "Importation profils terminée : OK")


    End Sub

    ''' <summary>
    ''' Imports the Access RDV appointments into Planning inside one transaction, one Planning row
    ''' per group of identical appointments. codep keeps the Access patient code, and the patient
    ''' name stays empty until MiseAJourFinale maps both through Patient.codeOld.
    ''' </summary>
    Private Sub ImportPlanning(ByVal cnAcc As OleDbConnection,
                           ByVal cnSql As SqlClient.SqlConnection)

        Dim Valid As Boolean = True
        Dim TotalDone As Integer

        Me.Invoke(Sub() LblPrg.Text = "Lecture Planning Access...")

        Dim dt As New DataTable

        ' The query groups by every column except num and debup. Duplicate appointment rows
        ' therefore collapse into one row, Expr1 takes the latest debup, and CountOfnum counts how
        ' many rows were merged.
        Dim q As String =
            "
        SELECT
            RDV.daterdv,
            Max(RDV.debup) AS Expr1,
            RDV.rdv,
            RDV.codepatient,
            RDV.typeinter,
            RDV.semaine,
            Count(RDV.num) AS CountOfnum,
            RDV.MED,
            RDV.ND,
            RDV.NH,
            RDV.OK,
            RDV.NC,
            RDV.CODEP,
            RDV.Agent,
            RDV.duree
        FROM RDV
        GROUP BY
            RDV.daterdv,
            RDV.rdv,
            RDV.codepatient,
            RDV.typeinter,
            RDV.semaine,
            RDV.MED,
            RDV.ND,
            RDV.NH,
            RDV.OK,
            RDV.NC,
            RDV.CODEP,
            RDV.Agent,
            RDV.duree
    "

        Using da As New OleDbDataAdapter(q, cnAcc)
            da.Fill(dt)
        End Using

        If dt.Rows.Count = 0 Then
            Me.Invoke(Sub() LblPrg.Text = "Aucun rendez-vous trouvé dans Access.")
            Exit Sub
        End If

        Dim total As Integer = dt.Rows.Count
        Me.Invoke(Sub() ProgressBar.Value = 0)

        ' As with the profiles, any failed row rolls back every appointment inserted before it.
        Using sqlTx As SqlClient.SqlTransaction = cnSql.BeginTransaction

            Try
                TotalDone = 0

                Dim sql As String =
                "
                INSERT INTO Planning
                (codep, patient, rdv, drdv, hrdv, nd, nh, agent, med, dr, cfrm)
                VALUES
                (@codep, @patient, @rdv, @drdv, @hrdv, @nd, @nh, @agent, @med, @dr, 0)
            "

                Using cmd As New SqlClient.SqlCommand(sql, cnSql, sqlTx)

                    cmd.CommandTimeout = 0
                    cmd.Parameters.Add("@codep", SqlDbType.Int)
                    cmd.Parameters.Add("@patient", SqlDbType.NVarChar, 150)
                    cmd.Parameters.Add("@rdv", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@drdv", SqlDbType.Date)
                    cmd.Parameters.Add("@hrdv", SqlDbType.VarChar, 20)
                    cmd.Parameters.Add("@nd", SqlDbType.Int)
                    cmd.Parameters.Add("@nh", SqlDbType.Int)
                    cmd.Parameters.Add("@agent", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@med", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@dr", SqlDbType.Int)

                    For i As Integer = 0 To dt.Rows.Count - 1

                        Dim row As DataRow = dt.Rows(i)

                        Try
                            ' A NULL or non-numeric CODEP becomes 0, so no later join on
                            ' Patient.codeOld will match that appointment.
                            If Not IsDBNull(row("CODEP")) AndAlso IsNumeric(row("CODEP")) Then
                                cmd.Parameters("@codep").Value = CInt(row("CODEP"))
                            Else
                                cmd.Parameters("@codep").Value = 0
                            End If

                            ' The name is left empty here. The final Planning update copies it
                            ' from Patient once codep has been remapped.
                            cmd.Parameters("@patient").Value = ""

                            If IsDBNull(row("rdv")) Then
                                cmd.Parameters("@rdv").Value = ""
                            Else
                                cmd.Parameters("@rdv").Value = row("rdv").ToString().Trim()
                            End If

                            Dim dRdv As Date
                            ' A row with no readable date is skipped without an error. Continue
                            ' For also skips the progress update for that row.
                            If IsDBNull(row("daterdv")) OrElse Not Date.TryParse(row("daterdv").ToString(), dRdv) Then
                                Continue For
                            End If

                            ' Dates before 1 January 1900 are raised to that date, and only the
                            ' date part is stored.
                            If dRdv < #1/1/1900# Then dRdv = #1/1/1900#
                            cmd.Parameters("@drdv").Value = dRdv.Date

                            Dim hStr As String = ""

                            ' A DateTime value or a parseable string becomes "HH:mm", so Access
                            ' 9:30 is stored as "09:30". Any other text is stored trimmed, exactly
                            ' as read.
                            If Not IsDBNull(row("Expr1")) Then
                                Dim hv = row("Expr1")
                                If TypeOf hv Is DateTime Then
                                    hStr = CDate(hv).ToString("HH:mm")
                                Else
                                    Dim dt2 As DateTime
                                    If DateTime.TryParse(hv.ToString(), dt2) Then
                                        hStr = dt2.ToString("HH:mm")
                                    Else
                                        hStr = hv.ToString().Trim()
                                    End If
                                End If
                            End If

                            cmd.Parameters("@hrdv").Value = hStr

                            Dim nh = 0
                            ' For "09:30", GetNH gives 20 and the minus 1 gives slot 19, the
                            ' half-hour slot counted from midnight. IsDate keeps text that is not
                            ' a time out of GetNH's arithmetic.
                            If hStr <> "" AndAlso IsDate(hStr) Then
                                nh = CInt(GetNH(hStr)) - 1
                                If nh < 0 Then nh = 0
                            End If

                            cmd.Parameters("@nh").Value = nh

                            If Not IsDBNull(row("ND")) AndAlso IsNumeric(row("ND")) Then
                                cmd.Parameters("@nd").Value = CInt(row("ND"))
                            Else
                                cmd.Parameters("@nd").Value = 0
                            End If

                            If IsDBNull(row("Agent")) Then
                                cmd.Parameters("@agent").Value = ""
                            Else
                                cmd.Parameters("@agent").Value = row("Agent").ToString().Trim()
                            End If

                            If IsDBNull(row("MED")) Then
                                cmd.Parameters("@med").Value = ""
                            Else
                                cmd.Parameters("@med").Value = row("MED").ToString().Trim()
                            End If

                            ' dr receives the number of Access rows merged into this appointment
                            ' by the GROUP BY.
                            If Not IsDBNull(row("CountOfnum")) AndAlso IsNumeric(row("CountOfnum")) Then
                                cmd.Parameters("@dr").Value = CInt(row("CountOfnum"))
                            Else
                                cmd.Parameters("@dr").Value = 0
                            End If

                            cmd.ExecuteNonQuery()

                        Catch ex As Exception
                            Dim codepInfo As String = "?"
                            If Not IsDBNull(row("CODEP")) Then codepInfo = row("CODEP").ToString()

                            Dim drdvInfo As String = "?"
                            If Not IsDBNull(row("daterdv")) Then drdvInfo = row("daterdv").ToString()

                            Dim hrdvInfo As String = "?"
                            If Not IsDBNull(row("Expr1")) Then hrdvInfo = row("Expr1").ToString()

                            Throw New Exception(
                            "Erreur Planning ligne " & (i + 1).ToString() & " / " & total.ToString() & vbCrLf &
                            "Code patient : " & codepInfo & vbCrLf &
                            "Date RDV : " & drdvInfo & vbCrLf &
                            "Heure RDV : " & hrdvInfo & vbCrLf & vbCrLf &
                            ex.Message)
                        End Try

                        ' The percentage is computed the same way as in ImportProfils and is
                        ' capped at 100.
                        Dim percent As Integer = CInt(((i + 1) / total) * 100)
                        If percent > 100 Then percent = 100
                        Me.Invoke(Sub() ProgressBar.Value = percent)

                    Next

                End Using

                sqlTx.Commit()

            Catch ex As Exception
                Try : sqlTx.Rollback() : Catch : End Try
                Throw
            End Try

        End Using

        Me.Invoke(Sub() LblPrg.Text = "Importation rendez-vous terminée : OK")


    End Sub


    ''' <summary>
    ''' Runs the post-import SQL fixes in one transaction. The order matters: the Soins codes are
    ''' remapped first, because the prosthesis and ODF steps join on codep. It must run after the
    ''' imports, while Soins and Planning still hold the old Access codes.
    ''' </summary>
    Private Sub MiseAJourFinale(ByVal cnSql As SqlClient.SqlConnection)

        Me.Invoke(Sub() LblPrg.Text = "Mise à jour finale...")

        Using sqlTx As SqlClient.SqlTransaction = cnSql.BeginTransaction
            Try
                Using cmd As New SqlClient.SqlCommand("", cnSql, sqlTx)
                    cmd.CommandTimeout = 0

                    Me.Invoke(Sub() LblPrg.Text = "Mise à jour des codes patients...")
                    ' A Soins codep equal to a patient's codeOld is replaced by that patient's new
                    ' code. The IS NOT NULL filter turns the right outer join into a match-only
                    ' update, so unmatched rows keep their value.
                    cmd.CommandText =
                        "
                    UPDATE Soins
                    SET Soins.codep = Patient.code
                    FROM Patient
                    RIGHT OUTER JOIN Soins
                        ON Patient.codeOld = Soins.codep
                    WHERE Patient.code IS NOT NULL
                "
                    cmd.ExecuteNonQuery()

                    Me.Invoke(Sub() LblPrg.Text = "Mise à jour UpdateSoinsT...")
                    ' UpdateSoinsT is emptied and then refilled from UpdateSoins. The INSERT with
                    ' SELECT * needs both objects to have the same columns in the same order.
                    cmd.CommandText =
                        "
                    DELETE FROM UpdateSoinsT
                "
                    cmd.ExecuteNonQuery()

                    cmd.CommandText =
                        "
                    INSERT INTO UpdateSoinsT
                    SELECT *
                    FROM UpdateSoins
                "
                    cmd.ExecuteNonQuery()

                    Me.Invoke(Sub() LblPrg.Text = "Mise à jour des soins...")
                    ' For type 0 rows, num0 still holds an old number. The self-join replaces it
                    ' with the new num of the row whose oldnum matches.
                    cmd.CommandText =
                        "
                    UPDATE Soins
                    SET Soins.num0 = Soins_1.num
                    FROM Soins
                    INNER JOIN Soins AS Soins_1
                        ON Soins.num0 = Soins_1.oldnum
                    WHERE Soins.typess = 0
                "
                    cmd.ExecuteNonQuery()

                    Me.Invoke(Sub() LblPrg.Text = "Mise à jour des prothèses...")
                    ' This update has no typess filter, so every Soins row with a matching codep
                    ' and trt pair in GetPrtNum0 receives FirstNum.
                    cmd.CommandText =
                        "
                    UPDATE Soins
                    SET Soins.num0 = GetPrtNum0.FirstNum
                    FROM Soins
                    INNER JOIN GetPrtNum0
                        ON Soins.codep = GetPrtNum0.codep
                        AND Soins.trt = GetPrtNum0.trt
                "
                    cmd.ExecuteNonQuery()

                    Me.Invoke(Sub() LblPrg.Text = "Mise à jour des ODF...")
                    ' Because of the left outer join, a type 3 row with no GetODFNum0 match has
                    ' its num0 set to NULL.
                    cmd.CommandText =
                        "
                    UPDATE Soins
                    SET Soins.num0 = GetODFNum0.NumStart
                    FROM Soins
                    LEFT OUTER JOIN GetODFNum0
                        ON Soins.codep = GetODFNum0.codep
                        AND Soins.trt = GetODFNum0.trt
                    WHERE Soins.typess = 3
                "
                    cmd.ExecuteNonQuery()

                    Me.Invoke(Sub() LblPrg.Text = "Mise à jour du planning...")
                    ' Appointments whose old code matches Patient.codeOld receive the new code and
                    ' the patient's name. Unmatched rows keep their old code and an empty name.
                    cmd.CommandText =
                        "
                    UPDATE Planning
                    SET
                        Planning.codep = Patient.code,
                        Planning.patient = Patient.patient
                    FROM Planning
                    INNER JOIN Patient
                        ON Planning.codep = Patient.codeOld
                "
                    cmd.ExecuteNonQuery()

                    Me.Invoke(Sub() LblPrg.Text = "Calcul des horaires du planning...")
                    ' The slot is recomputed on the server with integer division. "09:45" gives
                    ' 585 / 30 = 19, the same value as the import's GetNH minus 1.
                    cmd.CommandText =
                        "
                    UPDATE Planning
                    SET nh = DATEDIFF(MINUTE, '00:00', hrdv) / 30
                    WHERE hrdv IS NOT NULL
                "
                    cmd.ExecuteNonQuery()

                    Me.Invoke(Sub() LblPrg.Text = "Correction table Soins ...")
                    ' This batch runs two statements: it changes TYPESS to int, then sets Del to 0
                    ' on every Soins row.
                    cmd.CommandText =
                        "
                    ALTER TABLE Soins
                    Alter COLUMN TYPESS int
                    Update Soins Set Del=0"
                    cmd.ExecuteNonQuery()

                End Using

                sqlTx.Commit()
            Catch ex As Exception
                ' A rollback undoes every step above, and the original message is wrapped under a
                ' single heading.
                Try : sqlTx.Rollback() : Catch : End Try
                Throw New Exception("Erreur pendant la mise à jour finale :" & vbCrLf & vbCrLf & ex.Message)
            End Try
        End Using

        ' The bar is forced to 100 only after the commit succeeds.
        Me.Invoke(Sub()
                      ProgressBar.Value = 100
                      LblPrg.Text = "Mise à jour finale terminée"
                  End Sub)

    End Sub

    ''' <summary>
    ''' Returns the 1-based half-hour slot of an "HH:mm" string: "09:30" gives (9 * 60 + 30) / 30 +
    ''' 1 = 20. It relies on positions 1-2 holding the hours and 4-5 the minutes, with the text
    ''' converted to numbers implicitly.
    ''' </summary>
    Private Function GetNH(time As Object)
        GetNH = ((Mid(time, 1, 2) * 60) + Mid(time, 4, 2)) / 30
        GetNH += 1
    End Function

    ''' <summary>
    ''' Loads the first Config row into the form controls by column ordinal. When the table is
    ''' empty, it inserts a default row and calls itself again to display it.
    ''' </summary>
    Private Sub LoadCFG()

        Try

            ' Column 0 is never read. Ordinals 1-9 and 22-27 fill text boxes, 10-21 and 28 drive
            ' check boxes, and 29 only mirrors 28.
            PublicVar.SSQL = "Select * from Config"
            Module1.Conn(PublicVar.DataSRC, PublicVar.SSQL)
            PublicVar.RD.Read()
            If Not PublicVar.RD.HasRows Then
                ' The default row lists 28 values for the 28 columns named, in the same order.
                PublicVar.SSQL = "Insert into Config (cfg1, cfg2, cfg3, cfg4, cfg5, cfg6, cfg7, cfg8, cfg9, cfg10, cfg11, cfg12, cfg13,
                    cfg14, cfg15, cfg16, cfg17, cfg18, cfg19, cfg20, cfg21, cfg22, cfg23, cfg24, cfg25, cfg26, cfg27, cfg28)
                Values ('Cabinet Dentaire','Docteur','','','','','','','Model 1','1','1','1','1','1','1','1','1','1','1','1','1',
                    '','','','','2000','3000','')"
                Using CnSQL As SqlClient.SqlConnection = New SqlConnection(PublicVar.DataSRC)
                    CnSQL.Open()
                    Using dcm As New SqlCommand(PublicVar.SSQL, CnSQL)
                        dcm.ExecuteNonQuery()
                    End Using
                End Using
                ' The shared reader and connection are closed before the recursive call, because
                ' Conn opens them again for the new query.
                PublicVar.RD.Close()
                PublicVar.con.Close()
                LoadCFG()
                Exit Sub
            End If
            TxtCfg1.Text = PublicVar.RD(1).ToString
            TxtCfg2.Text = PublicVar.RD(2).ToString
            TxtCfg3.Text = PublicVar.RD(3).ToString
            TxtCfg4.Text = PublicVar.RD(4).ToString
            TxtCfg5.Text = PublicVar.RD(5).ToString
            TxtCfg6.Text = PublicVar.RD(6).ToString
            TxtCfg7.Text = PublicVar.RD(7).ToString
            TxtCfg8.Text = PublicVar.RD(8).ToString
            TxtCfg9.Text = PublicVar.RD(9).ToString
            TxtCFG22.Text = PublicVar.RD(22).ToString
            TxtCfg23.Text = PublicVar.RD(23).ToString
            TxtCfg24.Text = PublicVar.RD(24).ToString
            TxtCfg25.Text = PublicVar.RD(25).ToString
            TxtCfg26.Text = PublicVar.RD(26).ToString
            TxtCfg27.Text = PublicVar.RD(27).ToString

            ' Only the exact text "1" checks a box. Any other value, including NULL, leaves it
            ' unchecked.
            TxtCFG10.Checked = If(PublicVar.RD(10).ToString = "1", True, False)
            TxtCFG11.Checked = If(PublicVar.RD(11).ToString = "1", True, False)
            TxtCFG12.Checked = If(PublicVar.RD(12).ToString = "1", True, False)
            TxtCFG13.Checked = If(PublicVar.RD(13).ToString = "1", True, False)
            TxtCFG14.Checked = If(PublicVar.RD(14).ToString = "1", True, False)
            TxtCFG15.Checked = If(PublicVar.RD(15).ToString = "1", True, False)
            TxtCFG16.Checked = If(PublicVar.RD(16).ToString = "1", True, False)
            TxtCFG17.Checked = If(PublicVar.RD(17).ToString = "1", True, False)
            TxtCFG18.Checked = If(PublicVar.RD(18).ToString = "1", True, False)
            TxtCFG19.Checked = If(PublicVar.RD(19).ToString = "1", True, False)
            TxtCFG20.Checked = If(PublicVar.RD(20).ToString = "1", True, False)
            TxtCFG21.Checked = If(PublicVar.RD(21).ToString = "1", True, False)

            TxtCfg28.Checked = If(PublicVar.RD(28).ToString = "1", True, False)
            ' TxtCfg29 always shows the opposite of TxtCfg28, so exactly one of the two is
            ' checked.
            TxtCfg29.Checked = Not TxtCfg28.Checked
            PublicVar.con.Close()
            ' The image is copied into a new Bitmap before the stream is disposed. Otherwise the
            ' picture would depend on a closed stream, and the file would stay locked while it was
            ' open.
            Dim logoPath As String = Path.Combine(Application.StartupPath, "logo.png")
            If File.Exists(logoPath) Then
                Using fs As New FileStream(logoPath, FileMode.Open, FileAccess.Read)
                    Using img As Image = Image.FromStream(fs)
                        PicLogo.Image = New Bitmap(img)
                    End Using
                End Using
                ' The add-logo control is shown only when no logo file exists.
                PicAdd.Visible = False
            Else
                PicAdd.Visible = True
            End If
            CheckId_Clinic()


        Catch ex As Exception
            ' On an error, the message is shown and the controls keep whatever was filled before
            ' the failure. CheckId_Clinic is then skipped.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
