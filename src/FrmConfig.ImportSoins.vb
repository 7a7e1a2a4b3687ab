' Copies three Access tables into SQL Server: the orthodontic rows (odfc) and prosthesis rows
' (proth) go into Soins, and the treatment catalogue (soins) goes into ListSoin. Each method
' follows the same path. It loads the whole Access table into a DataTable, returns early if the
' table is empty, then opens one transaction on the caller's SQL connection and reuses a single
' parameterized INSERT for every row. Progress goes to LblPrg and Pgr through Me.Invoke. Both
' connections must be usable when a method is called. Because each method begins its own
' transaction on cnSql, the methods must run one after another, not overlapped.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads odfc ordered by patient code and then by Nume, and inserts each row into Soins with
    ''' typess fixed at 3, the same code that ImportListSoins gives to the "ODF" type.
    ''' </summary>
    Private Sub ImportODF(cnAcc As OleDbConnection, cnSql As SqlConnection)

        ' Invoke runs the lambda on the thread that owns the form and waits for it, so the label
        ' can be updated even when this method runs on a worker thread.
        Me.Invoke(
            Sub()
                LblPrg.Text = "Lecture ODF Access..."
            End Sub)

        Dim dt As New DataTable()

        ' SELECT * leaves the column set to the Access table, and each column is then read by
        ' name. If a column is missing, the error is raised inside the per-row Try, so the first
        ' row fails and the whole import rolls back.
        Using da As New OleDbDataAdapter(
            "SELECT * FROM odfc ORDER BY codep, nume", cnAcc)
            da.Fill(dt)
        End Using

        ' With an empty table, only the label changes: no transaction is opened, the progress bar
        ' is left as it was, and the method returns without an error.
        If dt.Rows.Count = 0 Then
            Me.Invoke(
                Sub()
                    LblPrg.Text = "Aucun ODF trouvé dans Access."
                End Sub)

            Return
        End If

        ' Setting Pgr.Maximum to the row count makes the bar full when Value reaches i + 1 on the
        ' last row.
        Dim rowsTotal As Integer = dt.Rows.Count

        Me.Invoke(
            Sub()
                Pgr.Visible = True
                Pgr.Maximum = rowsTotal
                Pgr.Value = 0
            End Sub)

        ' A single transaction covers the whole table, so the import either adds every row or,
        ' after any failure, adds none.
        Using tr As SqlTransaction = cnSql.BeginTransaction()
            Try

                ' Three columns are literals rather than parameters: typess is always 3, dent is
                ' always an empty string and num0 is always 0.
                Dim sql As String =
"
                INSERT INTO Soins
                (
                    codep,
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
                    3,
                    @trt,
                    @step,
                    '',
                    @autres,
                    @cout,
                    @vers,
                    @hvers,
                    @agent,
                    @med,
                    @modif,
                    0,
                    @oldnum
                )
            "

                Using cm As New SqlCommand(sql, cnSql, tr)

                    ' A timeout of 0 removes the limit on how long each INSERT may run.
                    cm.CommandTimeout = 0

                    ' The parameters are declared once, outside the loop; each pass only
                    ' overwrites their Value before executing the same command again.
                    cm.Parameters.Add("@codep", SqlDbType.Int)
                    cm.Parameters.Add("@dates", SqlDbType.Date)
                    cm.Parameters.Add("@trt", SqlDbType.NVarChar, 500)
                    cm.Parameters.Add("@step", SqlDbType.NVarChar, 500)
                    ' A size of -1 declares the parameter as nvarchar(max), so long notes are not
                    ' limited to 500 characters like trt and step.
                    cm.Parameters.Add("@autres", SqlDbType.NVarChar, -1)

                    ' Both money parameters are declared as decimal(18,2).
                    Dim pCout As SqlParameter = cm.Parameters.Add("@cout", SqlDbType.Decimal)
                    pCout.Precision = 18
                    pCout.Scale = 2

                    Dim pVers As SqlParameter = cm.Parameters.Add("@vers", SqlDbType.Decimal)
                    pVers.Precision = 18
                    pVers.Scale = 2

                    cm.Parameters.Add("@hvers", SqlDbType.VarChar, 20)
                    cm.Parameters.Add("@agent", SqlDbType.NVarChar, 250)
                    cm.Parameters.Add("@med", SqlDbType.NVarChar, 250)
                    cm.Parameters.Add("@modif", SqlDbType.NVarChar, 250)
                    cm.Parameters.Add("@oldnum", SqlDbType.Int)

                    For i As Integer = 0 To dt.Rows.Count - 1

                        Dim row As DataRow = dt.Rows(i)

                        Try

                            ' A null or non-numeric code falls back to 0. CInt rounds halves to
                            ' even, so "12.5" becomes 12 and "13.5" becomes 14. A number outside
                            ' the Integer range throws, and that error is wrapped by the Catch
                            ' below.
                            If IsDBNull(row("codep")) = False AndAlso IsNumeric(row("codep")) Then
                                cm.Parameters("@codep").Value = CInt(row("codep"))
                            Else
                                cm.Parameters("@codep").Value = 0
                            End If

                            Dim d As Date
                            ' Dates earlier than 1753-01-01, and missing or unparseable dates, are
                            ' all stored as 1753-01-01. For example, 1650-03-10 becomes
                            ' 1753-01-01.
                            If IsDBNull(row("date")) = False AndAlso IsDate(row("date")) Then
                                d = CDate(row("date"))
                                If d < New Date(1753, 1, 1) Then
                                    d = New Date(1753, 1, 1)
                                End If
                            Else
                                d = New Date(1753, 1, 1)
                            End If
                            cm.Parameters("@dates").Value = d

                            ' Every text column follows the same rule: null becomes "", and any
                            ' other value is converted to a string and trimmed.
                            If IsDBNull(row("TypeODF")) Then
                                cm.Parameters("@trt").Value = ""
                            Else
                                cm.Parameters("@trt").Value = row("TypeODF").ToString().Trim()
                            End If

                            If IsDBNull(row("Notes")) Then
                                cm.Parameters("@step").Value = ""
                            Else
                                cm.Parameters("@step").Value = row("Notes").ToString().Trim()
                            End If

                            If IsDBNull(row("NoteP")) Then
                                cm.Parameters("@autres").Value = ""
                            Else
                                cm.Parameters("@autres").Value = row("NoteP").ToString().Trim()
                            End If

                            ' An amount that is null or not numeric is stored as 0.
                            If IsDBNull(row("CouT")) = False AndAlso IsNumeric(row("CouT")) Then
                                cm.Parameters("@cout").Value = Convert.ToDecimal(row("CouT"))
                            Else
                                cm.Parameters("@cout").Value = 0D
                            End If

                            If IsDBNull(row("vers")) = False AndAlso IsNumeric(row("vers")) Then
                                cm.Parameters("@vers").Value = Convert.ToDecimal(row("vers"))
                            Else
                                cm.Parameters("@vers").Value = 0D
                            End If

                            ' No time comes from Access, so every imported row gets the same
                            ' "00:00".
                            cm.Parameters("@hvers").Value = "00:00"

                            If IsDBNull(row("Agent")) Then
                                cm.Parameters("@agent").Value = ""
                            Else
                                cm.Parameters("@agent").Value = row("Agent").ToString().Trim()
                            End If

                            If IsDBNull(row("Med")) Then
                                cm.Parameters("@med").Value = ""
                            Else
                                cm.Parameters("@med").Value = row("Med").ToString().Trim()
                            End If

                            If IsDBNull(row("CONTROL")) Then
                                cm.Parameters("@modif").Value = ""
                            Else
                                cm.Parameters("@modif").Value = row("CONTROL").ToString().Trim()
                            End If

                            ' The Access row number Nume is stored in oldnum, or 0 when it is
                            ' missing or not numeric.
                            If IsDBNull(row("Nume")) = False AndAlso IsNumeric(row("Nume")) Then
                                cm.Parameters("@oldnum").Value = CInt(row("Nume"))
                            Else
                                cm.Parameters("@oldnum").Value = 0
                            End If

                            cm.ExecuteNonQuery()

                        Catch ex As Exception

                            ' The message gives a 1-based row position and the Nume value, or "?"
                            ' when it is null, for example "Erreur ODF ligne 5 / 120". Only the
                            ' text of the original error is carried into the new exception.
                            Dim num As String = "?"
                            If IsDBNull(row("Nume")) = False Then num = row("Nume").ToString()

                            ' Throwing here leaves the loop; the outer Catch then rolls back every
                            ' row inserted so far.
                            Throw New Exception(
                                "Erreur ODF ligne " & (i + 1).ToString() &
                                " / " & rowsTotal.ToString() &
                                ControlChars.NewLine & "Nume : " & num &
                                ControlChars.NewLine & ControlChars.NewLine &
                                ex.Message
                            )

                        End Try

                        ' The percentage is computed in floating point and rounded by CInt, which
                        ' rounds halves to even. For the third of 8 rows, 3/8*100 = 37.5, which
                        ' gives 38.
                        Dim pg As Integer = CInt(((i + 1) / rowsTotal) * 100)
                        If pg > 100 Then pg = 100

                        Me.Invoke(
                            Sub()
                                Pgr.Value = i + 1
                                Pgr.Text = pg.ToString() & " %"
                            End Sub)

                    Next

                End Using

                ' The commit is reached only after every row has been inserted without an error.
                tr.Commit()

            Catch ex As Exception

                ' The rollback has its own empty Catch so that a failed rollback, such as on a
                ' broken connection, cannot hide the original error. The bare Throw then rethrows
                ' that original error.
                Try
                    tr.Rollback()
                Catch
                End Try

                Throw

            End Try
        End Using

        ' This reset runs only on success; after a failure, the bar stays visible at the last row
        ' reached.
        Me.Invoke(
            Sub()
                Pgr.Visible = False
                Pgr.Value = 0
                Pgr.Text = "0 %"
            End Sub)

    End Sub

    ''' <summary>
    ''' Same flow as ImportODF, applied to proth ordered by Num, with typess fixed at 1, the code
    ''' ImportListSoins gives to prostheses.
    ''' </summary>
    Private Sub ImportProtheses(cnAcc As OleDbConnection, cnSql As SqlConnection)

        Me.Invoke(
            Sub()
                LblPrg.Text = "Lecture Prothèses Access..."
            End Sub)

        Dim dt As New DataTable()

        ' Rows are ordered by Num, so the row positions in error messages follow the Access
        ' numbering.
        Using da As New OleDbDataAdapter(
            "SELECT * FROM proth ORDER BY Num", cnAcc)
            da.Fill(dt)
        End Using

        If dt.Rows.Count = 0 Then
            Me.Invoke(
                Sub()
                    LblPrg.Text = "Aucune prothèse trouvée dans Access."
                End Sub)

            Return
        End If

        Dim rowsTotal As Integer = dt.Rows.Count

        Me.Invoke(
            Sub()
                Pgr.Visible = True
                Pgr.Maximum = rowsTotal
                Pgr.Value = 0
            End Sub)

        Using tr As SqlTransaction = cnSql.BeginTransaction()
            Try

                ' Besides typess being 1, this INSERT matches the ODF one; dent stays empty and
                ' num0 stays 0.
                Dim sql As String =
"
                INSERT INTO Soins
                (
                    codep,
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
                    1,
                    @trt,
                    @step,
                    '',
                    @autres,
                    @cout,
                    @vers,
                    @hvers,
                    @agent,
                    @med,
                    @modif,
                    0,
                    @oldnum
                )
            "

                Using cm As New SqlCommand(sql, cnSql, tr)

                    cm.CommandTimeout = 0

                    cm.Parameters.Add("@codep", SqlDbType.Int)
                    cm.Parameters.Add("@dates", SqlDbType.Date)
                    cm.Parameters.Add("@trt", SqlDbType.NVarChar, 500)
                    cm.Parameters.Add("@step", SqlDbType.NVarChar, 500)
                    cm.Parameters.Add("@autres", SqlDbType.NVarChar, -1)

                    Dim pCout As SqlParameter = cm.Parameters.Add("@cout", SqlDbType.Decimal)
                    pCout.Precision = 18
                    pCout.Scale = 2

                    Dim pVers As SqlParameter = cm.Parameters.Add("@vers", SqlDbType.Decimal)
                    pVers.Precision = 18
                    pVers.Scale = 2

                    cm.Parameters.Add("@hvers", SqlDbType.VarChar, 20)
                    cm.Parameters.Add("@agent", SqlDbType.NVarChar, 250)
                    cm.Parameters.Add("@med", SqlDbType.NVarChar, 250)
                    cm.Parameters.Add("@modif", SqlDbType.NVarChar, 250)
                    cm.Parameters.Add("@oldnum", SqlDbType.Int)

                    For i As Integer = 0 To dt.Rows.Count - 1

                        Dim row As DataRow = dt.Rows(i)

                        Try

                            If IsDBNull(row("codep")) = False AndAlso IsNumeric(row("codep")) Then
                                cm.Parameters("@codep").Value = CInt(row("codep"))
                            Else
                                cm.Parameters("@codep").Value = 0
                            End If

                            Dim d As Date
                            ' DateT is the source of the treatment date, with the same 1753-01-01
                            ' floor as the ODF import.
                            If IsDBNull(row("DateT")) = False AndAlso IsDate(row("DateT")) Then
                                d = CDate(row("DateT"))
                                If d < New Date(1753, 1, 1) Then
                                    d = New Date(1753, 1, 1)
                                End If
                            Else
                                d = New Date(1753, 1, 1)
                            End If
                            cm.Parameters("@dates").Value = d

                            ' TypP goes to trt and TypT goes to step, both trimmed, with null
                            ' becoming "".
                            If IsDBNull(row("TypP")) Then
                                cm.Parameters("@trt").Value = ""
                            Else
                                cm.Parameters("@trt").Value = row("TypP").ToString().Trim()
                            End If

                            If IsDBNull(row("TypT")) Then
                                cm.Parameters("@step").Value = ""
                            Else
                                cm.Parameters("@step").Value = row("TypT").ToString().Trim()
                            End If

                            If IsDBNull(row("Obs")) Then
                                cm.Parameters("@autres").Value = ""
                            Else
                                cm.Parameters("@autres").Value = row("Obs").ToString().Trim()
                            End If

                            ' CoutP and Vers become cout and vers, with 0 for null or non-numeric
                            ' values.
                            If IsDBNull(row("CoutP")) = False AndAlso IsNumeric(row("CoutP")) Then
                                cm.Parameters("@cout").Value = Convert.ToDecimal(row("CoutP"))
                            Else
                                cm.Parameters("@cout").Value = 0D
                            End If

                            If IsDBNull(row("Vers")) = False AndAlso IsNumeric(row("Vers")) Then
                                cm.Parameters("@vers").Value = Convert.ToDecimal(row("Vers"))
                            Else
                                cm.Parameters("@vers").Value = 0D
                            End If

                            cm.Parameters("@hvers").Value = "00:00"

                            If IsDBNull(row("Agent")) Then
                                cm.Parameters("@agent").Value = ""
                            Else
                                cm.Parameters("@agent").Value = row("Agent").ToString().Trim()
                            End If

                            If IsDBNull(row("Med")) Then
                                cm.Parameters("@med").Value = ""
                            Else
                                cm.Parameters("@med").Value = row("Med").ToString().Trim()
                            End If

                            If IsDBNull(row("CONTROL")) Then
                                cm.Parameters("@modif").Value = ""
                            Else
                                cm.Parameters("@modif").Value = row("CONTROL").ToString().Trim()
                            End If

                            ' Num is kept in oldnum, so each imported prosthesis can be traced
                            ' back to its Access row.
                            If IsDBNull(row("Num")) = False AndAlso IsNumeric(row("Num")) Then
                                cm.Parameters("@oldnum").Value = CInt(row("Num"))
                            Else
                                cm.Parameters("@oldnum").Value = 0
                            End If

                            cm.ExecuteNonQuery()

                        Catch ex As Exception

                            ' The message uses the Num column, or "?" when it is null.
                            Dim num As String = "?"
                            If IsDBNull(row("Num")) = False Then num = row("Num").ToString()

                            Throw New Exception(
                                "Erreur Prothèse ligne " & (i + 1).ToString() &
                                " / " & rowsTotal.ToString() &
                                ControlChars.NewLine & "Num : " & num &
                                ControlChars.NewLine & ControlChars.NewLine &
                                ex.Message
                            )

                        End Try

                        Dim pg As Integer = CInt(((i + 1) / rowsTotal) * 100)
                        If pg > 100 Then pg = 100

                        Me.Invoke(
                            Sub()
                                Pgr.Value = i + 1
                                Pgr.Text = pg.ToString() & " %"
                            End Sub)

                    Next

                End Using

                ' The commit is reached only after every prosthesis row has been inserted.
                tr.Commit()

            Catch ex As Exception

                Try
                    tr.Rollback()
                Catch
                End Try

                Throw

            End Try
        End Using

        ' As with the ODF import, the bar is reset only when the import succeeds.
        Me.Invoke(
            Sub()
                Pgr.Visible = False
                Pgr.Value = 0
                Pgr.Text = "0 %"
            End Sub)

    End Sub

    ''' <summary>
    ''' Copies the Access catalogue soins into ListSoin, turning the text Type into an integer code
    ''' and storing Prix as tarif0.
    ''' </summary>
    Private Sub ImportListSoins(cnAcc As OleDbConnection, cnSql As SqlConnection)

        Me.Invoke(
            Sub()
                LblPrg.Text = "Lecture de la liste des soins Access..."
            End Sub)

        Dim dt As New DataTable()

        ' There is no ORDER BY here, so rows are processed, and numbered in error messages, in
        ' whatever order Access returns them.
        Using da As New OleDbDataAdapter(
            "SELECT * FROM soins", cnAcc)
            da.Fill(dt)
        End Using

        If dt.Rows.Count = 0 Then
            Me.Invoke(
                Sub()
                    LblPrg.Text = "Aucun soin trouvé dans Access."
                End Sub)

            Return
        End If

        Dim rowsTotal As Integer = dt.Rows.Count

        Me.Invoke(
            Sub()
                Pgr.Visible = True
                Pgr.Maximum = rowsTotal
                Pgr.Value = 0
            End Sub)

        Using tr As SqlTransaction = cnSql.BeginTransaction()
            Try

                Dim sql As String =
"
                INSERT INTO ListSoin
                (
                    soin,
                    types,
                    tarif0
                )
                VALUES
                (
                    @soin,
                    @types,
                    @tarif0
                )
            "

                Using cm As New SqlCommand(sql, cnSql, tr)

                    cm.CommandTimeout = 0

                    cm.Parameters.Add("@soin", SqlDbType.NVarChar, 500)
                    cm.Parameters.Add("@types", SqlDbType.Int)

                    Dim pTarif0 As SqlParameter = cm.Parameters.Add("@tarif0", SqlDbType.Decimal)
                    pTarif0.Precision = 18
                    pTarif0.Scale = 2

                    For i As Integer = 0 To dt.Rows.Count - 1

                        Dim row As DataRow = dt.Rows(i)

                        Try

                            If IsDBNull(row("Soin")) Then
                                cm.Parameters("@soin").Value = ""
                            Else
                                cm.Parameters("@soin").Value = row("Soin").ToString().Trim()
                            End If

                            ' A null Type counts as "SOIN". Other values are trimmed and
                            ' upper-cased with the current culture before matching.
                            Dim typeStr As String = "SOIN"
                            If IsDBNull(row("Type")) = False Then
                                typeStr = row("Type").ToString().Trim().ToUpper()
                            End If

                            Dim typeVal As Integer = 0

                            ' Codes: SOIN 0, PROTHESE 1 (three spellings, with or without an
                            ' accent), CHIRURGIE 2, ODF 3, RADIO 4. For example, " prothèse "
                            ' becomes "PROTHÈSE" and then 1. Any unknown text, such as "IMPLANT",
                            ' falls back to 0, the same code as SOIN.
                            Select Case typeStr
                                Case "SOIN"
                                    typeVal = 0
                                Case "PROTHESE", "PROTHÈSE", "PROTHÉSE"
                                    typeVal = 1
                                Case "CHIRURGIE"
                                    typeVal = 2
                                Case "ODF"
                                    typeVal = 3
                                Case "RADIO"
                                    typeVal = 4
                                Case Else
                                    typeVal = 0
                            End Select

                            cm.Parameters("@types").Value = typeVal

                            ' A price that is null or not numeric is stored as 0.
                            If IsDBNull(row("Prix")) = False AndAlso IsNumeric(row("Prix")) Then
                                cm.Parameters("@tarif0").Value = Convert.ToDecimal(row("Prix"))
                            Else
                                cm.Parameters("@tarif0").Value = 0D
                            End If

                            cm.ExecuteNonQuery()

                        Catch ex As Exception

                            ' Here the treatment name identifies the row, and it stays empty when
                            ' the name is null.
                            Dim nom As String = ""
                            If IsDBNull(row("Soin")) = False Then nom = row("Soin").ToString()

                            Throw New Exception(
                                "Erreur liste des soins ligne " & (i + 1).ToString() &
                                " / " & rowsTotal.ToString() &
                                ControlChars.NewLine & "Soin : " & nom &
                                ControlChars.NewLine & ControlChars.NewLine &
                                ex.Message
                            )

                        End Try

                        Dim pg As Integer = CInt(((i + 1) / rowsTotal) * 100)
                        If pg > 100 Then pg = 100

                        Me.Invoke(
                            Sub()
                                Pgr.Value = i + 1
                                Pgr.Text = pg.ToString() & " %"
                            End Sub)

                    Next

                End Using

                ' The commit is reached only after every catalogue row has been inserted.
                tr.Commit()

            Catch ex As Exception

                Try
                    tr.Rollback()
                Catch
                End Try

                Throw

            End Try
        End Using

        ' The bar is hidden and reset only on success, as in the other two imports.
        Me.Invoke(
            Sub()
                Pgr.Visible = False
                Pgr.Value = 0
                Pgr.Text = "0 %"
            End Sub)

    End Sub

End Class
