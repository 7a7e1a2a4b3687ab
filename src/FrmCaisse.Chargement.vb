' Runs the daily cash screen: it loads the day's care records into FlexCaisse in one of three
' views chosen by MenuV1, MenuV2 or MenuV3, and reacts to the mouse on the grid with tooltips,
' cursor changes and opening of a patient file. LoadCaisse builds the query from the date in
' TxtCaisse1 and the optional doctor and agent filters, then gives the shared CMD to a
' SqlDataAdapter and binds the resulting DataTable to the grid. The handlers read the grid by
' column position: 0 is the record number, 6 the payment, 11 the patient code and 12 num0. They
' therefore only work as intended on the detailed view's layout. TxtCaisse4 and LblInfosTTL keep
' their real values in Tag, while their Text may be masked depending on UserType.
Imports System.Data.SqlClient
Partial Public Class FrmCaisse
    Inherits System.Windows.Forms.Form

    Private Sub FlexCaisse_DoubleClick(sender As Object, e As EventArgs) Handles FlexCaisse.DoubleClick
        ' Users of type 6 cannot open a patient file from the grid.
        If UserType = 6 Then Exit Sub
        With FlexCaisse
            If .Row >= 1 Then
                If MenuV1.Checked = True Then
                    If .Col = 1 Then
                        ' NPAT and TimeOpen must be set before LoadDosPat, because it loads the
                        ' file for that patient code. The cash form then closes itself.
                        FrmPat.NPAT = CInt(.TextMatrix(.Row, 11))
                        FrmRDV.Close()
                        FrmPat.Show()
                        FrmPat.Enabled = True
                        FrmPat.TimeOpen = Date.Now
                        FrmPat.LoadDosPat()
                        Me.Close()
                    End If

                Else
                    Exit Sub
                End If
            End If
        End With
    End Sub
    Private Sub FlexCaisse_MouseHoverCell(sender As Object, e As EventArgs) Handles FlexCaisse.MouseHoverCell
        With FlexCaisse
            .Cursor = Cursors.Default
            Dim rowIndex As Integer = .MouseRow
            Dim colIndex As Integer = .MouseCol

            ' Vérifie si le curseur est sur la colonne 1 et une ligne valide
            If rowIndex >= .FixedRows AndAlso colIndex = 1 AndAlso .Cols > 11 Then
                Dim tooltipText As String = "Dossier N° : " & .TextMatrix(rowIndex, 11)
                .Cursor = Cursors.Hand
                toolTip.SetToolTip(Me.FlexCaisse, tooltipText)
            Else
                ' An empty text clears the tooltip whenever the pointer is not on a patient cell.
                toolTip.SetToolTip(Me.FlexCaisse, "")
            End If
        End With
    End Sub

    Private Sub PassV_MouseDown(sender As Object, e As MouseEventArgs) Handles PassV.MouseDown
        ' Holding the button down shows the real totals saved in Tag. Releasing it masks them
        ' again for every user type except 1.
        TxtCaisse4.Text = TxtCaisse4.Tag
        LblInfosTTL.Text = LblInfosTTL.Tag
    End Sub

    Private Sub PassV_MouseUp(sender As Object, e As MouseEventArgs) Handles PassV.MouseUp
        If UserType <> 1 Then
            ' Masquer les valeurs
            TxtCaisse4.Text = "*** ***"
            LblInfosTTL.Text = "*** ***"
        End If
    End Sub

    Private Sub CmdPrv_Click(sender As Object, e As EventArgs) Handles CmdPrv.Click
        Me.Close()
    End Sub

    Private Sub MenujournalSend_Click(sender As Object, e As EventArgs) Handles MenujournalSend.Click
    End Sub

    Private Sub SendCaisseToMed(med, file)
        ' The doctor's stored number loses its first character and gets +213 in front. For
        ' example, "0" followed by nine digits becomes "+213" followed by those nine digits.
        Dim medNum = GetMedNum(med)
        If IfProgramOpen("WhatsApp") = False Then
            MsgBox("WhatsApp n'est pas demarré sur votre PC!")
            Exit Sub
        End If
        If GetMedNum(med) = "" Then Exit Sub
        Dim telp = Mid(medNum, 2, Len(medNum) - 1)
        AppSend.WhatsAppSend("+213" & telp, "Historique" & vbCr & vbCrLf, file)

    End Sub

    Private Sub FlexCaisse_MouseMove(sender As Object, e As MouseEventArgs) Handles FlexCaisse.MouseMove
        Dim mouseRow As Integer = FlexCaisse.MouseRow

        ' The Static value survives between MouseMove calls. This means the database lookup and
        ' the tooltip redraw happen only when the hovered row changes, not on every pixel of
        ' movement.
        Static hoveredRow As Integer = -1

        ' MouseRow is 0 on the header and negative outside the rows. Either case hides the tooltip
        ' once and stops.
        If mouseRow <= 0 Then
            ' Si la souris quitte la zone des lignes, masquer le tooltip
            If hoveredRow <> mouseRow Then
                hoveredRow = mouseRow
                PublicVar.myToolTip.Hide(Me.FlexCaisse)
            End If
            Return
        End If

        ' Si la ligne survolée a changé, on recalcule et on réaffiche le tooltip
        If mouseRow <> hoveredRow Then
            hoveredRow = mouseRow
            PublicVar.myToolTip.Hide(Me.FlexCaisse)

            Dim note As String = ""

            Try
                ' Vérifie l'existence de la colonne Note

                If FlexCaisse.Cols > 5 Then
                    ' In the detailed view, column 12 holds num0. Reading it inside Try means a
                    ' grid without that column simply yields no note.
                    note = Convert.ToString(FlexCaisse.TextMatrix(mouseRow, 12))

                End If
            Catch ex As Exception
                note = ""
            End Try

            Dim tooltipText As String = "" ' Texte par défaut si aucune valeur

            If Not String.IsNullOrEmpty(note) Then
                ' num0 and the patient code from column 11 together select the care history shown
                ' in the tooltip.
                tooltipText = GetTooltipTextForRow(note, FlexCaisse.TextMatrix(FlexCaisse.MouseRow, 11))
            End If

            If Not String.IsNullOrEmpty(tooltipText) AndAlso tooltipText <> "" Then
                ' The tooltip appears 10 px right of and 30 px below the pointer and hides after
                ' 5000 ms.
                PublicVar.myToolTip.Show(tooltipText, Me.FlexCaisse, e.X + 10, e.Y + 30, 5000)
            End If
        End If

        With FlexCaisse
            .Cursor = Cursors.Default ' Reset

            ' Vérifie si la souris est sur la colonne 7 et une ligne valide
            If .MouseRow >= 1 And .MouseCol = 6 Then
                ' A hand cursor marks payment cells whose value is 0 according to Val, such as an
                ' empty cell or "0".
                If Val(.TextMatrix(.MouseRow, 6)) = 0 Then
                    .Cursor = Cursors.Hand
                End If
            End If
        End With
    End Sub

    Private Sub FlexCaisse_MouseLeave(sender As Object, e As EventArgs) Handles FlexCaisse.MouseLeave
        ' Cache le tooltip lorsque la souris quitte le contrôle
        PublicVar.myToolTip.Hide(Me.FlexCaisse)
    End Sub
    ''' <summary>
    ''' Gathers all non-deleted care entries that share num0 and patient code, oldest first. Each
    ''' entry adds a block with its date, treatment, an optional step, the payment and the doctor.
    ''' The text is returned only when more than one entry was read, so a lone entry gives an empty
    ''' string and no tooltip. Any exception also returns an empty string.
    ''' </summary>
    Public Function GetTooltipTextForRow(N, Pat) As String
        Try
            Dim s As Integer = 0
            Dim tooltipText As String = "Détail du soin : "


            ' Apostrophes in the patient code are doubled for SQL, and N is turned into a number
            ' with Val.
            SSQL = "SELECT dates, trt, step, vers, med FROM soins WHERE soins.num0 = " & Val(N) & " AND soins.codep = '" & Replace(CStr(Pat), "'", "''") & "' AND soins.del = 0" & " ORDER BY dates"
            Conn(DataSRC, SSQL)

            ' Boucle à travers les résultats du RD
            While RD.Read()
                s += 1
                Dim dt As DateTime = Convert.ToDateTime(RD(0))
                Dim tret As String = RD(1).ToString()
                Dim steps As String = RD(2).ToString()
                Dim vers As String = RD(3).ToString()
                Dim med As String = RD(4).ToString()

                ' Construit le tooltip pour chaque ligne
                tooltipText &= vbCrLf & "" & dt.ToString("dd/MM/yyyy")
                tooltipText &= vbCrLf & vbTab & tret
                If Not String.IsNullOrEmpty(steps) Then tooltipText &= vbCrLf & vbTab & steps
                tooltipText &= vbCrLf & vbTab & "Versement : " & vers
                tooltipText &= vbCrLf & vbTab & "Médecin :     " & med
            End While

            ' Retourne le texte du tooltip
            If s > 1 Then
                Return tooltipText
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Private Sub MenuCfgDATA_Click(sender As Object, e As EventArgs) Handles MenuCfgDATA.Click
        SendData()
    End Sub

    Private Sub ConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigurationToolStripMenuItem.Click
        FrmMiniCFG.ShowDialog()
    End Sub

    Private Sub MenuCFGPrinters_Click(sender As Object, e As EventArgs) Handles MenuCFGPrinters.Click
        FrmMiniCFG.ShowDialog()
    End Sub

    Private Sub OpsTK_Click(sender As Object, e As EventArgs) Handles OpsTK.Click
        ' The new state is written to the local INI file under section Print, key BV, so it
        ' persists.
        OpsTK.Checked = Not OpsTK.Checked
        INI.WriteINI(LocalINI, "Print", "BV", OpsTK.Checked)
    End Sub

    Private Sub CopierToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopierToolStripMenuItem.Click
        ' Copies the current cell; empty cells leave the clipboard unchanged.
        Dim cellText As String = Convert.ToString(FlexCaisse.TextMatrix(FlexCaisse.Row, FlexCaisse.Col))
        If Not String.IsNullOrEmpty(cellText) Then Clipboard.SetText(cellText)
    End Sub
    Private Sub CmdDec_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub FrmCaisse_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        AjusterLargeurPX1()

    End Sub
    ''' <summary>
    ''' Example: with a client width of 1000, margins of 3 and 3, and a visible 17 px scrollbar, the
    ''' width is 977. Halving 977 gives 488.5, which is rounded when assigned to an Integer width.
    ''' PX2's height is whatever FL1 leaves after FL2 and 150 px.
    ''' </summary>
    Private Sub AjusterLargeurPX1()
        ' Calculer la largeur disponible dans FL1
        Dim nouvelleLargeur As Integer = FL1.ClientSize.Width - PX1.Margin.Left - PX1.Margin.Right

        ' Ajuster pour la présence de la barre de défilement verticale, si nécessaire
        If FL1.VerticalScroll.Visible Then
            nouvelleLargeur -= SystemInformation.VerticalScrollBarWidth
        End If

        ' Appliquer la nouvelle largeur à PX1

        PX1.Width = nouvelleLargeur
        PX2.Width = nouvelleLargeur
        FL2.Width = nouvelleLargeur
        PX2.Height = FL1.Height - FL2.Height - 150
        PX3.Width = FL2.Width / 2
        PX4.Width = FL2.Width / 4
        PX5.Width = FL2.Width / 2
        ' PassV is kept 10 px inside the right edge of PX3.
        PassV.Left = PX3.Width - PassV.Width - 10
    End Sub

    Private Sub PassV_Click(sender As Object, e As EventArgs) Handles PassV.Click

    End Sub

    Private Sub LblInfosSoin_Click(sender As Object, e As EventArgs) Handles LblInfosSoin.Click

    End Sub
    ''' <summary>
    ''' The three view blocks are independent Ifs. If several views are checked, the last one bound
    ''' becomes the grid's DataSource. Being Async Sub, the method returns to callers at the Await
    ''' without waiting for the web send.
    ''' </summary>
    Public Async Sub LoadCaisse()
        Dim FD As Date = TxtCaisse1.Value
        Dim obj As Object
        If MenuV1.Checked = True Then
            ' TtlCaisse is reset before the detailed view is reloaded.
            TtlCaisse = 0
            ' The column order of this query is what the grid handlers depend on: num first, vers
            ' seventh, codep twelfth, num0 thirteenth.
            obj = "SELECT Soins.num,
           CASE 
                WHEN Patient.Groupe IS NOT NULL AND Patient.Groupe <> '' 
                THEN Patient.patient + ' - ' + Patient.Groupe
                ELSE Patient.patient
           END AS patient,
           Soins.trt, 
           Soins.step, 
           Soins.med,
           CoutVersReste.total, 
           Soins.vers,
           CoutVersReste.Reste, 
           SaldePat.Totelrest, 
           CONVERT(VARCHAR(5), Soins.hvers, 108) AS Expr1, 
           Soins.agent,
           Soins.codep, 
           Soins.num0,
           Soins.modif,
           Soins.oldnum
           FROM Soins 
           INNER JOIN Patient ON Soins.codep = Patient.code 
           INNER JOIN CoutVersReste ON Soins.num0 = CoutVersReste.num0 AND Soins.codep = CoutVersReste.codep 
           INNER JOIN SaldePat ON Soins.codep = SaldePat.codep
           WHERE Soins.dates = '" & FD.ToString(FDT) & "' 
           AND Soins.del = 0"
            If Trim(TxtCaisse2.Text) <> "" Then
                ' Doctor and agent filters are applied only when the boxes are not blank, with
                ' apostrophes doubled.
                obj = obj & " And soins.med='" & Replace(Trim(TxtCaisse2.Text), "'", "''") & "'"
            End If
            If Trim(TxtCaisse3.Text) <> "" Then
                obj = obj & " And soins.agent='" & Replace(Trim(TxtCaisse3.Text), "'", "''") & "'"
            End If
            obj = obj & " Order by Soins.num desc"
            ConnDT(DataSRC, obj)
            Dim da As New SqlDataAdapter(CMD)
            Dim dt As New DataTable
            da.Fill(dt)
            FlexCaisse.DataSource = dt
            CaisseInfos()
            ' CaisseInfos and LoadLists run only after the detailed view is bound.
            LoadLists()
        End If
        If MenuV2.Checked Then
            Dim dt As New DataTable
            ' Both filter boxes are cleared because the grouped view ignores them.
            TxtCaisse2.Text = ""
            TxtCaisse3.Text = ""
            ' Sums payments per agent and doctor for the chosen date.
            SSQL = "SELECT        agent, med, sum(vers), dates FROM  Soins AS agent WHERE del = 0
                    GROUP BY agent, med,  dates
                    HAVING  (dates = CONVERT(DATETIME, '" & FD.ToString(FDT) & "', 102))
                    order by agent"
            ConnDT(DataSRC, SSQL)
            Dim da As New SqlDataAdapter(CMD)
            da.Fill(dt)
            FlexCaisse.DataSource = dt
        End If
        If MenuV3.Checked Then
            Dim dt As New DataTable
            TxtCaisse2.Text = ""
            TxtCaisse3.Text = ""
            ' Builds a pivot with one column per distinct non-empty agent for the date and a Total
            ' column that adds them, with ISNULL turning a missing agent into 0. When no agent is
            ' found, the batch returns before building the pivot.
            SSQL = "DECLARE @cols NVARCHAR(MAX) = '', @colsWithTotal NVARCHAR(MAX) = '', @sql NVARCHAR(MAX) = '',
                    @D DATE = '" & FD.ToString(FDT) & "';  -- Remplace par la date souhaitée
                    SELECT @cols = STRING_AGG(QUOTENAME(Agent), ',') FROM (SELECT DISTINCT Agent 
                    FROM Soins  WHERE Agent IS NOT NULL AND Agent <> '' AND dates = @D) AS AgentList;
                    IF @cols IS NULL OR LTRIM(RTRIM(@cols)) = ''
                    BEGIN PRINT 'Erreur : Aucun Agent valide trouvé pour la date spécifiée.';
                    RETURN; END
                    SELECT @colsWithTotal = STRING_AGG('ISNULL(' + QUOTENAME(Agent) + ', 0)', ' + ')
                    FROM (SELECT DISTINCT Agent 
                    FROM Soins 
                    WHERE Agent IS NOT NULL AND Agent <> '' AND dates = @D) AS AgentList;
                    SET @sql = 'SELECT Med, ' + @cols + ', ' + @colsWithTotal + ' AS Total
                    FROM (
                        SELECT Med, Agent, vers
                        FROM Soins
                        WHERE Agent IS NOT NULL AND Agent <> '''' AND dates = @D  And del=0 -- Filtrage sur la date
                    ) AS SourceTable
                    PIVOT (SUM(vers) FOR Agent IN (' + @cols + ')) AS PivotTable ORDER BY Med;';
                    EXEC sp_executesql @sql, N'@D DATE', @D;"
            ConnDT(DataSRC, SSQL)
            Dim da As New SqlDataAdapter(CMD)
            da.Fill(dt)
            FlexCaisse.DataSource = dt
        End If

        FlexCaisseRef()
        ' Only user type 1 sees the totals. Everyone else sees a mask until they hold PassV down.
        If UserType <> 1 Then
            TxtCaisse4.Text = "*** ***"
            LblInfosTTL.Text = "*** ***"

        Else
            TxtCaisse4.Text = TxtCaisse4.Tag
            LblInfosTTL.Text = LblInfosTTL.Tag
        End If
        ' The cash data is sent to the web service only when IdClinic evaluates to a non-zero
        ' number.
        If Val(IdClinic) = "0" Then Exit Sub
        Dim success As Boolean = Await WebSend.SendCash()
    End Sub

    Private Async Sub MenuItemModmed_Clicked(sender As Object, e As EventArgs)
        ' Column 0 holds Soins.num. A header or empty row gives a Val of 0 and stops the handler.
        Dim idl As String = FlexCaisse.TextMatrix(FlexCaisse.Row, 0)
        Dim nummed
        If Val(idl.ToString) = 0 Then Exit Sub
        ' Rep maps the clicked menu item's text to the doctor value stored in Soins.med. A Nothing
        ' result cancels the update.
        nummed = Rep(TryCast(sender, ToolStripMenuItem).Text)
        If nummed Is Nothing Then Exit Sub
        SSQL = "update Soins set med=@med where soins.num=@num"
        Using CN = New SqlConnection(DataSRC)
            Using CMD = New SqlCommand(SSQL, CN)
                CMD.Parameters.AddWithValue("@med", nummed)
                CMD.Parameters.AddWithValue("@num", idl)
                CN.Open
                CMD.ExecuteNonQuery
            End Using
        End Using
        ' Reloading the grid shows the new doctor, and it also runs the web send again when a
        ' clinic is set.
        LoadCaisse
    End Sub
End Class
