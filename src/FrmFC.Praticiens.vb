' Builds the practitioner indicator panel: a menu of practitioners who have care records in the
' chosen date range, and a graded table of indicators for the selected one. LoadSMMenu fills
' menuMed from the distinct soins.med values between SMDt1 and SMDt2. Clicking an entry copies its
' text into SMListMed and calls SMResult. FlexSMRef reads SMListMed, the same two dates and the
' amounts in TxtSM1 and TxtSM2, queries soins and Planning through Conn and the shared RD and con,
' and colors each status cell red, orange or green by threshold. LoadPatSoinGLBF separately loads
' the global care history grid asynchronously.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

Partial Public Class FrmFC
    Inherits Form

    ''' <summary>
    ''' Clears menuMed first, so calling this again after a date change replaces the entries instead
    ''' of appending to them.
    ''' </summary>
    Private Sub LoadSMMenu()
        menuMed.Items.Clear()

        Dim d1, d2 As DateTime
        d1 = SMDt1.Value
        d2 = SMDt2.Value

        ' FlexSMRef compares against this exact text to skip the per-practitioner queries, so the
        ' two strings must change together.
        Dim allItem As New ToolStripMenuItem("Tous les praticiens")
        AddHandler allItem.Click, AddressOf MenuMedItem_Click
        menuMed.Items.Add(allItem)


        ' Récupérer la liste des praticiens distincts depuis la table soins
        SSQL = "Select DISTINCT med FROM soins WHERE dates >= @d1 " _
             & "AND dates <= @d2 AND del=0 " _
             & "ORDER BY med"
        ' The Using blocks dispose the connection, command and reader even if the query throws;
        ' this method has no Catch, so errors reach the caller.
        Using conn As New SqlConnection(DataSRC)
            Using cmd As New SqlCommand(SSQL, conn)
                ' Dates are sent as text in the FDT format. The start date and the end date are
                ' both included.
                cmd.Parameters.AddWithValue("@d1", d1.ToString(FDT))
                cmd.Parameters.AddWithValue("@d2", d2.ToString(FDT))
                conn.Open()
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    While dr.Read()
                        ' Rows come sorted by med, so practitioners follow the sentinel entry in
                        ' database order; a NULL med gives an empty-text item.
                        Dim med As String = dr("med").ToString()
                        Dim item As New ToolStripMenuItem(med)
                        AddHandler item.Click, AddressOf MenuMedItem_Click
                        menuMed.Items.Add(item)
                    End While
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Every menu entry shares this handler, the sentinel included; the clicked text becomes the
    ''' selection before SMResult runs.
    ''' </summary>
    Private Sub MenuMedItem_Click(sender As Object, e As EventArgs)
        Dim selectedItem As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        If selectedItem IsNot Nothing Then
            SMListMed.Text = selectedItem.Text.ToString()
            Call SMResult()
        End If
    End Sub

    ''' <summary>
    ''' Fills FlexSM with a header row and one row per indicator, with the value in column 1 and the
    ''' colored status in column 2. Any exception is shown in a message box, which can leave the
    ''' grid partly filled.
    ''' </summary>
    Private Sub FlexSMRef()
        Dim d1, d2 As Date
        Dim nrdv, prdv, nsoins, vsoins As Integer
        Dim soins, PSoins, taux, tauxRdv, ip As Double
        Dim med As String
        Dim retstr As String
        d1 = SMDt1.Value
        d2 = SMDt2.Value
        nrdv = 0 : prdv = 0 : taux = 0 : soins = 0
        med = SMListMed.Text

        Try

            With FlexSM

                .Clear()

                'Définition des styles
                Dim stead As CellStyle = .Styles.Add("StHead")
                stead.Font = New Font(stead.Font, FontStyle.Bold)
                Dim stRed As CellStyle = .Styles.Add("RedStyle")
                stRed.ForeColor = Color.Red
                Dim stOrange As CellStyle = .Styles.Add("OrangeStyle")
                stOrange.ForeColor = Color.Orange
                Dim stGreen As CellStyle = .Styles.Add("GreenStyle")
                stGreen.ForeColor = Color.Green

                'Définition des colonnes
                .Cols = 3

                'Définition des lignes
                .Rows = 5

                .TextMatrix(0, 0) = "Indicateur"
                .TextMatrix(0, 1) = "Valeur"
                .TextMatrix(0, 2) = "Statut"


                .TextMatrix(1, 0) = "Bénéfice "
                .TextMatrix(2, 0) = "Nombre de patients traités/soins effectués"
                .TextMatrix(3, 0) = "Taux de respect RDV "
                .TextMatrix(4, 0) = "Indice de performance"


                'Définition des largeurs de colonnes
                'Formatage des Cols
                .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

                ' Each column gets a third of the grid width, e.g. a 600-pixel grid gives three
                ' 200-pixel columns; header cells take the bold style.
                For i As Integer = 0 To .Cols - 1

                    'Centrage en mode fixed
                    .FixedAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
                    'Largeur des Cols
                    .ColWidth(i) = .Width / 3
                    .SetCellStyle(0, i, stead)
                Next i


                For i As Integer = 0 To .Rows - 1
                    'Largeur des Rows
                    .RowHeight(i) = .Height / 5
                Next

                ' For the sentinel entry the grid keeps only its headers and labels, and no query
                ' runs.
                If med = "Tous les praticiens" Then
                    Exit Sub
                End If

                'Nombre de patients traités
                SSQL = "SELECT ISNULL(COUNT(num),0), ISNULL(COUNT(DISTINCT codep),0), ISNULL(SUM(vers),0) FROM soins 
                WHERE dates>='" & d1.ToString(FDT) & "' AND dates<='" & d2.ToString(FDT) & "' and del=0"
                ' These are clinic-wide counts for the period with no practitioner filter; nsoins
                ' and vsoins are assigned again by the practitioner query below.
                Conn(DataSRC, SSQL)
                If RD.HasRows Then
                    RD.Read()
                    nsoins = RD(0)
                    vsoins = RD(1)
                    nrdv = RD(2)
                    con.Close()
                End If

                'Bénéfice
                If RepINT(TxtSM1.Text) <> 0 Then
                    taux = ((RepINT(TxtSM1.Text) - RepINT(TxtSM2.Text)) * 100) / RepINT(TxtSM1.Text)
                End If

                .TextMatrix(1, 1) = Format(RepINT(TxtSM1.Text) - RepINT(TxtSM2.Text), "#,##")
                .TextMatrix(1, 2) = taux.ToString("0.00") & " % de taux de rentabilité"
                ' Cases are tested in order and 50 To 70 is inclusive, so exactly 70 is orange and
                ' only values above 70 are green; negative rates are red.
                Select Case taux
                    Case < 50
                        .SetCellStyle(1, 2, stRed)
                    Case 50 To 70
                        .SetCellStyle(1, 2, stOrange)
                    Case > 70
                        .SetCellStyle(1, 2, stGreen)
                End Select

                'Nombre de patients traités
                SSQL = "SELECT ISNULL(COUNT(num),0), ISNULL(COUNT(DISTINCT codep),0), ISNULL(SUM(vers),0) FROM soins 
                        WHERE dates>='" & d1.ToString(FDT) & "' AND dates<='" & d2.ToString(FDT) & "' and med ='" & Replace(med, "'", "''") & "' and del=0"
                ' Here RD(0) is the number of care rows and RD(1) the number of distinct patients,
                ' the reverse of the assignment order above.
                Conn(DataSRC, SSQL)
                If RD.HasRows Then
                    RD.Read()
                    vsoins = CInt(RD(0))
                    nsoins = CInt(RD(1))
                    con.Close()
                End If

                ' Average care rows per patient: 30 rows for 12 patients give 2.5, which is
                ' orange. With no rows PSoins stays 0 and shows red.
                If vsoins > 0 Then
                    'Soins par patient
                    PSoins = vsoins / nsoins
                End If

                .TextMatrix(2, 1) = nsoins & " / " & vsoins
                .TextMatrix(2, 2) = PSoins.ToString("0.00") & " moyenne de soins par patient"
                Select Case PSoins
                    Case < 2
                        .SetCellStyle(2, 2, stRed)
                    Case 2 To 3
                        .SetCellStyle(2, 2, stOrange)
                    Case > 3
                        .SetCellStyle(2, 2, stGreen)
                End Select

                'Taux de respect de RDV
                SSQL = "SELECT 
                    (SELECT COUNT(num) 
                    FROM Planning 
                    WHERE drdv >= '" & d1.ToString(FDT) & "'
                      AND drdv <= '" & d2.ToString(FDT) & "'
                      AND med = '" & Replace(med, "'", "''") & "') AS colonne1,
                      (SELECT COUNT(Soins.num)
                    FROM Soins 
                    INNER JOIN Planning ON Soins.dates = Planning.drdv AND Soins.codep = Planning.codep
                    WHERE Soins.dates >= '" & d1.ToString(FDT) & "'
                      AND Soins.dates <= '" & d2.ToString(FDT) & "'
                      AND Soins.med = '" & Replace(med, "'", "''") & "') AS colonne2"

                ' colonne1 counts the practitioner's planned appointments in the period; colonne2
                ' counts care rows that match a Planning row on both date and patient.
                Conn(DataSRC, SSQL)
                If RD.HasRows Then
                    RD.Read()
                    If RepINT(RD(0)) > 0 Then
                        ' For example, 20 appointments with 15 matched care rows give 75%, which
                        ' the inclusive 50 To 75 case shows orange; with no appointments the rate
                        ' stays 0.
                        tauxRdv = (RepINT(RD(1)) / RD(0)) * 100
                    End If
                End If
                ' This call sits outside the HasRows check, so the connection is closed even when
                ' no row comes back.
                con.Close()

                .TextMatrix(3, 1) = tauxRdv.ToString("0.00") & "%"
                Select Case tauxRdv
                    Case < 50
                        .TextMatrix(3, 2) = "La plupart des rendez-vous ne sont pas respectés !"
                        .SetCellStyle(3, 2, stRed)
                    Case 50 To 75
                        .TextMatrix(3, 2) = "Les rendez-vous sont moyennement respectés"
                        .SetCellStyle(3, 2, stOrange)
                    Case > 75
                        .TextMatrix(3, 2) = "Les rendez-vous sont bien respectés"
                        .SetCellStyle(3, 2, stGreen)
                End Select

                'Indice de performance
                ip = ((taux * 5) + ((PSoins / 3 * 100) * 3) + tauxRdv * 2) / 100
                ' The index weights the profit rate ×5, care per patient scaled so that 3 equals
                ' 100 then ×3, and the appointment rate ×2, all divided by 100. Top marks (100, 3,
                ' 100) give 10. The values 60, 2.5 and 75 give (300 + 250 + 150) / 100 = 7.
                .TextMatrix(4, 1) = ip
                retstr = ""
                ' Cases are checked top-down, so 7 matches "> 6" before "> 5". Exactly 5 falls
                ' into 4 To 5, which sets no style, and anything below 4 is red.
                Select Case ip
                    Case > 8
                        retstr = "Excellence"
                        .SetCellStyle(4, 2, stGreen)
                    Case > 6
                        retstr = "Très performant"
                        .SetCellStyle(4, 2, stGreen)
                    Case > 5
                        retstr = "Performant"
                        .SetCellStyle(4, 2, stGreen)
                    Case 4 To 5
                        retstr = "Satisfaisant"
                    Case Else
                        retstr = "À améliorer"
                        .SetCellStyle(4, 2, stRed)
                End Select
                If IsNumeric(ip) Then
                    ' The rounded value replaces the raw one written above; Math.Round on a Double
                    ' uses banker's rounding, so 6.5 shows as 6.
                    .TextMatrix(4, 1) = Math.Round(ip)
                End If
                .TextMatrix(4, 2) = retstr
                .Row = 0
            End With
        Catch ex As Exception
            MessageBox.Show("Impossible d'afficher les indicateurs du praticien" & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub PicDocCharge_Click(sender As Object, e As EventArgs) Handles PicDocCharge.Click
    End Sub

    ''' <summary>
    ''' As an Async Sub this cannot be awaited by callers. The wait cursor stays on while
    ''' ChargerHistoGLBAsync runs and is restored in Finally whether or not loading fails.
    ''' </summary>
    Private Async Sub LoadPatSoinGLBF()
        Dim tip As New ToolTip()
        tip.SetToolTip(FlexHistoGLB, "")
        Try
            Cursor = Cursors.WaitCursor
            Dim Dt As DataTable = Await ChargerHistoGLBAsync()
            With FlexHistoGLB
                ' The width is the panel width minus the grid's left offset and a 100-pixel
                ' margin. A 1200 panel with Left 100 gives 1000, so columns 0 to 4 get 100, 200,
                ' 480, 100 and 100 pixels.
                .Width = PanelEx1.Width - .Left - 100
                ' The per-index layout below expects the DataTable to have at least six columns,
                ' and hides the sixth.
                .DataSource = Dt
                .ColWidth(0) = .Width * 0.1
                .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
                .ColWidth(1) = .Width * 0.2
                .ColWidth(2) = .Width * 0.48
                .ColWidth(3) = .Width * 0.1
                .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
                ' The "#,##" format groups thousands, and it renders a zero amount as blank.
                .ColFormat(3) = "#,##"
                .ColWidth(4) = .Width * 0.1
                .ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
                .ColFormat(4) = "#,##"
                .ColHidden(5) = True

                For i As Integer = 0 To .Cols - 1
                    .FixedAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
                Next
                .Row = 0
            End With
            ' This runs after binding and layout so that the selection sync works on the loaded
            ' rows.
            SyncHistoGLBSelection()
        Catch ex As Exception
            MessageBox.Show("Impossible d'afficher l'historique global des soins" & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor = Cursors.Default
            tip.Dispose()
        End Try

    End Sub

End Class
