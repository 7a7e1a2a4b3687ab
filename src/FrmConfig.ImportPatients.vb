' Copies patient and intervention records from an Access database, read through OleDb, into the
' SQL Server tables Patient and Soins. Each import method first loads its whole source table into
' a DataTable. It then inserts the rows one by one through a single reused parameterized command
' inside its own transaction, so a table is imported either entirely or not at all. On the way,
' nulls become empty strings or zero, unusable dates fall back to 1 January 1753, and the Access
' keys are kept in dedicated columns. Label and progress-bar updates go through Invoke so they run
' on the form's UI thread.
Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every Access Patient row and inserts it into SQL Server. cnAcc and cnSql are used as
    ''' given, so both must already be open. Any row failure throws, rolls back every patient insert
    ''' done so far and propagates to the caller.
    ''' </summary>
    Private Sub ImportPatients(cnAcc As OleDb.OleDbConnection, cnSql As SqlClient.SqlConnection)

        ' Invoke blocks until the UI thread has run the delegate, so the label is set before the
        ' read starts.
        Invoke(Sub()
                   LblPrg.Text = "Lecture des patients Access..."
               End Sub)

        Dim dt As New DataTable

        ' The full table is read into memory before any insert. Ordering by code makes the insert
        ' order, and the row numbers in error messages, follow the Access codes.
        Using da As New OleDb.OleDbDataAdapter(
        "SELECT * FROM Patient ORDER BY code",
        cnAcc)
            da.Fill(dt)
        End Using

        ' With no rows the method returns before a transaction is opened, so nothing is written to
        ' SQL Server.
        If dt.Rows.Count = 0 Then
            Invoke(Sub()
                       LblPrg.Text = "Aucun patient trouvé dans Access."
                   End Sub)
            Exit Sub
        End If
        ' Kept in a local so the lambdas can capture it and the loop can use it as the progress
        ' denominator. For example, 1 gives "1 patient trouvé" and 5 gives "5 patients trouvé".
        Dim npat As Integer = dt.Rows.Count
        ' DoEvents inside the invoked delegate lets pending paint messages run, so the label and
        ' the empty bar show before the long loop begins.
        Invoke(Sub()
                   LblPrg.Text = npat.ToString & " patient" & If(npat > 1, "s", "") & " trouvé dans Access."
                   DownloadPB1.Value1 = 0
                   DownloadPB1.Visible = True
                   Application.DoEvents()
               End Sub)
        ' Using disposes the transaction after Commit, or after the rollback attempted in the
        ' Catch below.
        Using tr = cnSql.BeginTransaction
            Try
                ' The lock column has no parameter; every inserted patient gets 0.
                Dim q As String =
                "
                INSERT INTO Patient
                (
                    dateeng,
                    patient,
                    ddn,
                    sexe,
                    adr,
                    tel,
                    mail,
                    fonct,
                    med,
                    groupe,
                    adrpar,
                    notes,
                    codeold,
                    lock
                )
                VALUES
                (
                    @dateeng,
                    @patient,
                    @ddn,
                    @sexe,
                    @adr,
                    @tel,
                    @mail,
                    @fonct,
                    @med,
                    @groupe,
                    @adrpar,
                    @notes,
                    @codeold,
                    0
                )
            "

                ' One command and one parameter set serve all rows, and only the values change per
                ' iteration. Every parameter must be assigned on every row, or the previous row's
                ' value would be sent again.
                Using cmd As New SqlClient.SqlCommand(q, cnSql, tr)

                    ' A timeout of 0 lets each insert wait without limit instead of failing after
                    ' the default period.
                    cmd.CommandTimeout = 0

                    cmd.Parameters.Add("@dateeng", SqlDbType.Date)
                    ' With an explicit size, SqlClient transmits at most that many characters of a
                    ' longer string.
                    cmd.Parameters.Add("@patient", SqlDbType.NVarChar, 150)
                    cmd.Parameters.Add("@ddn", SqlDbType.Date)
                    cmd.Parameters.Add("@sexe", SqlDbType.Int)
                    cmd.Parameters.Add("@adr", SqlDbType.NVarChar, 200)
                    cmd.Parameters.Add("@tel", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@mail", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@fonct", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@med", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@groupe", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@adrpar", SqlDbType.NVarChar, 250)
                    ' Size -1 declares nvarchar(max), so notes are sent without a length cap.
                    cmd.Parameters.Add("@notes", SqlDbType.NVarChar, -1)
                    ' Receives the Access code, so each new row can be traced back to its source
                    ' record.
                    cmd.Parameters.Add("@codeold", SqlDbType.Int)

                    For i = 0 To dt.Rows.Count - 1

                        Dim r = dt.Rows(i)

                        ' Any failure within one row, whether in conversion or in the insert, is
                        ' caught here only to add context. It is then rethrown, which stops the
                        ' loop.
                        Try

                            'DateENG
                            Dim dateENG As Date

                            ' IsDate accepts Date values and strings that parse as dates; anything
                            ' else, null included, takes the fallback. Dates before 1 January
                            ' 1753, the lower bound of SQL Server's datetime range, are raised to
                            ' it. For example, 5 December 1700 is stored as 1/1/1753, the same
                            ' value that marks a missing date.
                            If Not IsDBNull(r("dateENG")) AndAlso IsDate(r("dateENG")) Then
                                dateENG = CDate(r("dateENG"))
                                If dateENG < #1/1/1753# Then
                                    dateENG = #1/1/1753#
                                End If
                            Else
                                dateENG = #1/1/1753#
                            End If

                            'DDN
                            Dim ddn As Date

                            If Not IsDBNull(r("ddn")) AndAlso IsDate(r("ddn")) Then
                                ddn = CDate(r("ddn"))
                                If ddn < #1/1/1753# Then
                                    ddn = #1/1/1753#
                                End If
                            Else
                                ddn = #1/1/1753#
                            End If

                            ' Sex is coded 1 only for "M" after trimming and upper-casing, so " m
                            ' " gives 1. Any other text, and a null, give 0.
                            Dim sexe As Integer = 0

                            If Not IsDBNull(r("sex")) Then
                                If r("sex").ToString.Trim.ToUpper = "M" Then
                                    sexe = 1
                                Else
                                    sexe = 0
                                End If
                            End If


                            ' nom and prn are joined with a space and trimmed. "Dupont" with a
                            ' null prn gives "Dupont", not "Dupont ", and two nulls give an empty
                            ' string.
                            Dim nomPatient As String = ""

                            If Not IsDBNull(r("nom")) Then
                                nomPatient = r("nom").ToString.Trim
                            End If

                            Dim prnPatient As String = ""

                            If Not IsDBNull(r("prn")) Then
                                prnPatient = r("prn").ToString.Trim
                            End If

                            Dim pat As String = (nomPatient & " " & prnPatient).Trim

                            cmd.Parameters("@dateeng").Value = dateENG
                            cmd.Parameters("@patient").Value = pat
                            cmd.Parameters("@ddn").Value = ddn
                            cmd.Parameters("@sexe").Value = sexe

                            ' Every text column follows this pattern: null becomes an empty
                            ' string, otherwise the trimmed text is used, so no DBNull is sent to
                            ' SQL Server.
                            If IsDBNull(r("adr")) Then
                                cmd.Parameters("@adr").Value = ""
                            Else
                                cmd.Parameters("@adr").Value = r("adr").ToString.Trim
                            End If

                            If IsDBNull(r("tel")) Then
                                cmd.Parameters("@tel").Value = ""
                            Else
                                cmd.Parameters("@tel").Value = r("tel").ToString.Trim
                            End If

                            ' DataRow lookups by column name ignore case when only one column
                            ' matches, so "Mail" and "MED" find those columns.
                            If IsDBNull(r("Mail")) Then
                                cmd.Parameters("@mail").Value = ""
                            Else
                                cmd.Parameters("@mail").Value = r("Mail").ToString.Trim
                            End If

                            If IsDBNull(r("fonct")) Then
                                cmd.Parameters("@fonct").Value = ""
                            Else
                                cmd.Parameters("@fonct").Value = r("fonct").ToString.Trim
                            End If

                            If IsDBNull(r("MED")) Then
                                cmd.Parameters("@med").Value = ""
                            Else
                                cmd.Parameters("@med").Value = r("MED").ToString.Trim
                            End If

                            If IsDBNull(r("groupe")) Then
                                cmd.Parameters("@groupe").Value = ""
                            Else
                                cmd.Parameters("@groupe").Value = r("groupe").ToString.Trim
                            End If

                            If IsDBNull(r("adrpar")) Then
                                cmd.Parameters("@adrpar").Value = ""
                            Else
                                cmd.Parameters("@adrpar").Value = r("adrpar").ToString.Trim
                            End If

                            ' The Access column autre fills the SQL notes column.
                            If IsDBNull(r("autre")) Then
                                cmd.Parameters("@notes").Value = ""
                            Else
                                cmd.Parameters("@notes").Value = r("autre").ToString.Trim
                            End If

                            ' A null or non-numeric code is stored as 0, so a 0 in codeold can
                            ' also mean the source had no usable code.
                            If Not IsDBNull(r("code")) AndAlso IsNumeric(r("code")) Then
                                cmd.Parameters("@codeold").Value = CInt(r("code"))
                            Else
                                cmd.Parameters("@codeold").Value = 0
                            End If

                            ' Runs inside tr, so the row stays uncommitted until Commit below.
                            cmd.ExecuteNonQuery()

                        Catch ex As Exception

                            ' Reports the 1-based row number in code order and the Access code,
                            ' followed by the original message. Only the message is carried over,
                            ' not the original exception object.
                            Throw New Exception(
                            "Erreur patient ligne " &
                            (i + 1).ToString &
                            " - Code Access : " &
                            If(IsDBNull(r("code")), "NULL", r("code").ToString) &
                            vbCrLf &
                            ex.Message)

                        End Try

                        ' Percentage of rows done, rounded by CInt. For example, the 2nd of 3 rows
                        ' gives 66.67, stored as 67, and the last row gives exactly 100. The cap
                        ' keeps the bar at most 100.
                        Dim pct As Integer = CInt(((i + 1) / npat) * 100)
                        If pct > 100 Then
                            pct = 100
                        End If

                        ' A synchronous Invoke per row, so each insert waits for the UI thread to
                        ' update the bar.
                        Invoke(Sub()
                                   DownloadPB1.Value1 = pct
                               End Sub)

                    Next

                End Using

                ' Reached only when every row was inserted; committing makes all patient rows
                ' permanent together.
                tr.Commit()

            Catch ex As Exception
                ' Rollback errors are swallowed so that the exception rethrown below is the
                ' original row or commit failure.
                Try
                    tr.Rollback()
                Catch
                End Try
                ' Throw without an argument keeps the original stack trace for the caller.
                Throw
            End Try
        End Using

        ' npat equals the rows inserted here, because a failed row would have thrown before this
        ' point. The bar is reset and hidden for whatever runs next.
        Invoke(Sub()
                   LblPrg.Text = "Import patients terminé : " &
                            npat.ToString & " patients insérés."
                   DownloadPB1.Value1 = 0
                   DownloadPB1.Visible = False
                   Application.DoEvents()
               End Sub)

    End Sub
    ''' <summary>
    ''' Applies the same read, transform and insert flow as ImportPatients to the Access
    ''' Intervention table and the SQL Soins table. It has the same all-or-nothing transaction,
    ''' row-context errors and rethrow.
    ''' </summary>
    Private Sub ImportInterventions(
    cnAcc As OleDb.OleDbConnection,
    cnSql As SqlClient.SqlConnection)

        Invoke(Sub()
                   LblPrg.Text = "Lecture des interventions Access..."
               End Sub)

        Dim dt As New DataTable

        ' Rows are read in codeinter order; that same value is stored in oldnum.
        Using da As New OleDb.OleDbDataAdapter(
        "SELECT * FROM Intervention ORDER BY codeinter",
        cnAcc)
            da.Fill(dt)
        End Using

        If dt.Rows.Count = 0 Then
            Invoke(Sub()
                       LblPrg.Text = "Aucune intervention trouvée dans Access."
                   End Sub)
            Exit Sub
        End If
        ' The plural s is added to both words: 1 gives "1 intervention trouvée", 4 gives "4
        ' interventions trouvées".
        Dim ninter As Integer = dt.Rows.Count
        Invoke(Sub()
                   LblPrg.Text = ninter.ToString & " intervention" & If(ninter > 1, "s", "") & " trouvée" & If(ninter > 1, "s", "") & " dans Access."
                   DownloadPB1.Value1 = 0
                   DownloadPB1.Visible = True
                   Application.DoEvents()
               End Sub)

        Using tr = cnSql.BeginTransaction

            Try

                ' typess has no parameter; it is fixed at 0 in the statement itself.
                Dim q As String =
                "
                INSERT INTO Soins
                (   codep,
                    dates,
                    typess,
                    trt,
                    step,
                    dent,
                    autres,
                    cout,
                    vers,
                    hvers,
                    agent,
                    med,
                    modif,
                    num0,
                    oldnum
                )
                VALUES
                (
                    @codep,
                    @dates,
                    0,
                    @trt,
                    @step,
                    @dent,
                    @autres,
                    @cout,
                    @vers,
                    @hvers,
                    @agent,
                    @med,
                    @modif,
                    @num0,
                    @oldnum
                )
            "

                ' As with patients, one command is reused for every row, so each parameter below
                ' must be reassigned on every iteration.
                Using cmd As New SqlClient.SqlCommand(q, cnSql, tr)

                    cmd.CommandTimeout = 0

                    cmd.Parameters.Add("@codep", SqlDbType.Int)
                    cmd.Parameters.Add("@dates", SqlDbType.Date)
                    cmd.Parameters.Add("@trt", SqlDbType.NVarChar, 500)
                    cmd.Parameters.Add("@step", SqlDbType.NVarChar, 500)
                    cmd.Parameters.Add("@dent", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@autres", SqlDbType.NVarChar, -1)

                    ' cout and vers are declared as decimal(18,2) parameters.
                    With cmd.Parameters.Add("@cout", SqlDbType.Decimal)
                        .Precision = 18
                        .Scale = 2
                    End With

                    With cmd.Parameters.Add("@vers", SqlDbType.Decimal)
                        .Precision = 18
                        .Scale = 2
                    End With

                    ' hvers is sent as varchar(20) and always receives the constant "00:00" set in
                    ' the loop.
                    cmd.Parameters.Add("@hvers", SqlDbType.VarChar, 20)
                    cmd.Parameters.Add("@agent", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@med", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@modif", SqlDbType.NVarChar, 250)
                    cmd.Parameters.Add("@num0", SqlDbType.Int)
                    cmd.Parameters.Add("@oldnum", SqlDbType.Int)

                    For i = 0 To dt.Rows.Count - 1

                        Dim r = dt.Rows(i)

                        Try


                            ' codep takes the Access codepatient value as it is, with no lookup
                            ' against the rows ImportPatients created. A missing or non-numeric
                            ' value becomes 0.
                            If Not IsDBNull(r("codepatient")) AndAlso IsNumeric(r("codepatient")) Then
                                cmd.Parameters("@codep").Value = CInt(r("codepatient"))
                            Else
                                cmd.Parameters("@codep").Value = 0
                            End If

                            ' Same date rule as for patients: null, unparsable or pre-1753 dates
                            ' are stored as 1/1/1753.
                            Dim dateSoin As Date

                            If Not IsDBNull(r("date")) AndAlso IsDate(r("date")) Then
                                dateSoin = CDate(r("date"))
                                If dateSoin < #1/1/1753# Then
                                    dateSoin = #1/1/1753#
                                End If
                            Else
                                dateSoin = #1/1/1753#
                            End If

                            cmd.Parameters("@dates").Value = dateSoin

                            ' soins goes to trt, effect to step, dent to dent and obs to autres;
                            ' each null becomes an empty string.
                            If IsDBNull(r("soins")) Then
                                cmd.Parameters("@trt").Value = ""
                            Else
                                cmd.Parameters("@trt").Value = r("soins").ToString.Trim
                            End If

                            If IsDBNull(r("effect")) Then
                                cmd.Parameters("@step").Value = ""
                            Else
                                cmd.Parameters("@step").Value = r("effect").ToString.Trim
                            End If


                            If IsDBNull(r("dent")) Then
                                cmd.Parameters("@dent").Value = ""
                            Else
                                cmd.Parameters("@dent").Value = r("dent").ToString.Trim
                            End If
                            If IsDBNull(r("obs")) Then
                                cmd.Parameters("@autres").Value = ""
                            Else
                                cmd.Parameters("@autres").Value = r("obs").ToString.Trim
                            End If

                            ' The IsNumeric guard keeps Convert.ToDecimal from throwing on text. A
                            ' null or non-numeric amount is stored as 0.
                            If Not IsDBNull(r("cout")) AndAlso IsNumeric(r("cout")) Then
                                cmd.Parameters("@cout").Value = Convert.ToDecimal(r("cout"))
                            Else
                                cmd.Parameters("@cout").Value = 0D
                            End If

                            If Not IsDBNull(r("vers")) AndAlso IsNumeric(r("vers")) Then
                                cmd.Parameters("@vers").Value = Convert.ToDecimal(r("vers"))
                            Else
                                cmd.Parameters("@vers").Value = 0D
                            End If

                            cmd.Parameters("@hvers").Value = "00:00"

                            If IsDBNull(r("Agent")) Then
                                cmd.Parameters("@agent").Value = ""
                            Else
                                cmd.Parameters("@agent").Value = r("Agent").ToString.Trim
                            End If

                            If IsDBNull(r("MED")) Then
                                cmd.Parameters("@med").Value = ""
                            Else
                                cmd.Parameters("@med").Value = r("MED").ToString.Trim
                            End If

                            ' The Access CONTROL column fills modif.
                            If IsDBNull(r("CONTROL")) Then
                                cmd.Parameters("@modif").Value = ""
                            Else
                                cmd.Parameters("@modif").Value = r("CONTROL").ToString.Trim
                            End If

                            ' SousInter maps to num0 and codeinter to oldnum; a missing or
                            ' non-numeric value becomes 0.
                            If Not IsDBNull(r("SousInter")) AndAlso IsNumeric(r("SousInter")) Then
                                cmd.Parameters("@num0").Value = CInt(r("SousInter"))
                            Else
                                cmd.Parameters("@num0").Value = 0
                            End If

                            If Not IsDBNull(r("codeinter")) AndAlso IsNumeric(r("codeinter")) Then
                                cmd.Parameters("@oldnum").Value = CInt(r("codeinter"))
                            Else
                                cmd.Parameters("@oldnum").Value = 0
                            End If


                            ' Inserts inside tr, so nothing is visible outside this transaction
                            ' until Commit.
                            cmd.ExecuteNonQuery()


                        Catch ex As Exception

                            ' The code is read again for the message, and "?" marks a null code.
                            Dim codeInterv As String = "?"

                            If Not IsDBNull(r("codeinter")) Then
                                codeInterv = r("codeinter").ToString
                            End If

                            ' The position is given as row over total, for example "ligne 3 /
                            ' 120", followed by the code and the original message.
                            Throw New Exception(
                            "Erreur intervention ligne " &
                            (i + 1).ToString &
                            " / " &
                            ninter.ToString &
                            vbCrLf &
                            "Code intervention : " &
                            codeInterv &
                            vbCrLf & vbCrLf &
                            ex.Message)

                        End Try

                        ' Same rounding as for patients: the 1st of 8 rows gives 12.5, which CInt
                        ' rounds to 12.
                        Dim pct As Integer = CInt(((i + 1) / ninter) * 100)
                        If pct > 100 Then
                            pct = 100
                        End If

                        ' Runs the progress update synchronously on the UI thread once per row.
                        Invoke(Sub()
                                   DownloadPB1.Value1 = pct
                               End Sub)


                    Next

                End Using

                ' All intervention rows become permanent together, only after the whole loop
                ' succeeded.
                tr.Commit()

            Catch ex As Exception
                ' A failed rollback is ignored so the original exception is the one propagated.
                Try
                    tr.Rollback()
                Catch
                End Try
                Throw
            End Try

        End Using

        ' ninter equals the rows inserted, since any failure would have thrown before this point.
        ' The bar is then cleared and hidden.
        Invoke(Sub()
                   LblPrg.Text = "Import interventions terminé : " &
                            ninter.ToString & " interventions insérées."
                   DownloadPB1.Value1 = 0
                   DownloadPB1.Visible = False
                   Application.DoEvents()
               End Sub)

    End Sub
End Class
