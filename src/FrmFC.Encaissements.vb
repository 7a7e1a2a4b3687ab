' Handles the cash-desk tab of FrmFC. LoadLists fills the agent and doctor filter combos from care
' records dated between TxtCaisse0 and TxtCaisse3, and fills the supplier combos. LoadCaisse
' builds a filtered query over those same dates and binds the result to FlexCaisse. FlexCaisseRef
' then sizes and formats the grid columns and writes the totals into the InfosC labels. Changing
' either date picker reloads the filter lists, and Load sets both pickers to today when the form
' opens.
Imports C1.Win.C1FlexGrid.Classic


Partial Public Class FrmFC
    Inherits System.Windows.Forms.Form

    Private WithEvents SMSearch As DevComponents.DotNetBar.PanelEx
    Private WithEvents SMSearchAll As DevComponents.DotNetBar.PanelEx
    ''' <summary>
    ''' Created with the form. Load turns off progress reporting and cancellation before it calls
    ''' DashSet.
    ''' </summary>
    Private WithEvents BwDash As New System.ComponentModel.BackgroundWorker
    Private WithEvents menuMed As New ContextMenuStrip

    ''' <summary>
    ''' Recomputes the yearly statistics only when the combo holds a four-character year that
    ''' differs from the cached StatYear. For example, "2024" against a cached "2023" recomputes,
    ''' while "202" or a repeated "2024" does nothing.
    ''' </summary>
    Private Sub CalcAllStat()

        If Len(StatGYears.Text) = 4 Then
            If StatGYears.Text <> StatYear Then
                StatMedYerar(Val(StatGYears.Text))
                StatSoins(Val(StatGYears.Text))
                FlexStatGenRef()
                StatYear = StatGYears.Text
            End If
        End If
    End Sub


    ''' <summary>
    ''' Both date bounds are inclusive and are formatted with PublicVar.FDT, the same format
    ''' LoadCaisse uses, so the lists match the rows the grid can show.
    ''' </summary>
    Private Sub LoadLists()

        Dim DT1 As Date = TxtCaisse0.Value
        Dim DT2 As Date = TxtCaisse3.Value

        With TxtCaisse1
            Dim SQL = "Select Distinct agent from soins where Soins.dates>='" & DT1.ToString(PublicVar.FDT) _
                     & "' And  Soins.dates<='" & DT2.ToString(PublicVar.FDT) & "' "
            ' The next line reads PublicVar.RD, so it relies on Conn leaving its reader there.
            Conn(PublicVar.DataSRC, SQL)
            Dim T As New DataTable
            T.Load(PublicVar.RD)
            .DataSource = T
            .DisplayMember = "agent"
            ' Leaving no item selected keeps the combo text empty, which makes LoadCaisse skip the
            ' agent filter.
            .SelectedIndex = -1
            .Refresh()
        End With

        With TxtCaisse2
            Dim SQL = "Select Distinct med from soins where Soins.dates>='" & DT1.ToString(PublicVar.FDT) _
                     & "' And  Soins.dates<='" & DT2.ToString(PublicVar.FDT) & "' "
            Conn(PublicVar.DataSRC, SQL)
            Dim T As New DataTable
            T.Load(PublicVar.RD)
            .DataSource = T
            .DisplayMember = "med"
            .SelectedIndex = -1
            .Refresh()
        End With

        Dim Y As Integer
        StatGYears.Items.Clear()
        ' Offers the current year and the five before it, six entries in all.
        For Y = 0 To 5
            StatGYears.Items.Add(Date.Now.Year - Y)
        Next

        StatGYears.Text = Date.Now.Year

        'Chargement Fournisseur frais ops

        PublicVar.SSQL = "SELECT DISTINCT nom FROM (SELECT TRIM(nom) AS Nom FROM profils WHERE type IN (1, 2) UNION ALL  SELECT TRIM(benif) AS Nom FROM charge) t ORDER BY nom;"
        ConnDT(PublicVar.DataSRC, PublicVar.SSQL)
        Dim RDx As SqlClient.SqlDataReader
        Dim DTx As DataTable
        ' ConnDT prepares PublicVar.CMD, and each list runs it through its own reader.
        RDx = PublicVar.CMD.ExecuteReader
        DTx = New DataTable
        DTx.Load(RDx)

        With TxtCH3
            .DisplayMember = "nom"
            ' TxtCHH3 binds a copy of this DataTable, so within the form's BindingContext the two
            ' combos keep separate current positions.
            .DataSource = DTx
            .SelectedIndex = -1
            .Refresh()
        End With

        With TxtCHH3
            .DisplayMember = "nom"
            .DataSource = DTx.Copy()
            .SelectedIndex = -1
            .Refresh()
        End With

        PublicVar.SSQL = "SELECT DISTINCT fourn from charge order by fourn"
        ConnDT(PublicVar.DataSRC, PublicVar.SSQL)
        Dim RD1 As SqlClient.SqlDataReader
        Dim DT1x As DataTable
        RD1 = PublicVar.CMD.ExecuteReader
        DT1x = New DataTable
        DT1x.Load(RD1)

        With TxtCH5
            .DisplayMember = "fourn"
            ' TxtCHH4 binds a copy of DT1x in the same way.
            .DataSource = DT1x
            .SelectedIndex = -1
            .Refresh()
        End With

        With TxtCHH4
            .DisplayMember = "fourn"
            .DataSource = DT1x.Copy()
            .SelectedIndex = -1
            .Refresh()
        End With


    End Sub

    Sub LoadCaisse()

        Dim DT1 As Date = TxtCaisse0.Value
        Dim DT2 As Date = TxtCaisse3.Value

        ' FlexCaisseRef and FlexCaisse_Click address cells by position, so this column order (0
        ' num through 14 Paiement) must not change. Payment reads 'Espèces' when oldnum is 0 and
        ' 'CIB' for any other value.
        Dim SQL = "SELECT 
                    Soins.num, 
                    Soins.dates as Date,
                    Patient.patient AS Patient, 
                    TypeSoin.typesoin AS Type,
                    Soins.trt AS Soin,
                    CoutVersReste.total AS Coût,
                    Soins.vers AS [Vers.],
                    CoutVersReste.Reste,
                    Soins.med as Médecin,
                    Soins.agent as Agent,
                    Soins.modif,
                    Soins.motif,
                    Soins.codep, 
                    Soins.partm AS [Part du Méd],
                    IIF(Soins.oldnum = 0, 'Espèces', 'CIB') AS Paiement 
                    FROM Soins INNER JOIN CoutVersReste ON Soins.num0 = CoutVersReste.num0 and Soins.codep = CoutVersReste.codep LEFT OUTER JOIN
                    Patient ON Soins.codep = Patient.code LEFT OUTER JOIN TypeSoin ON Soins.typess = TypeSoin.codesoin
                    Where Soins.dates>='" & DT1.ToString(PublicVar.FDT) & "' And  Soins.dates<='" & DT2.ToString(PublicVar.FDT) & "' "

        ' Agent and doctor are converted to text, and quotes in the typed value are doubled before
        ' comparison. An empty or blank combo adds no condition.
        If Trim(TxtCaisse1.Text) <> "" Then
            SQL = SQL & " And Convert(VARCHAR, Soins.agent) ='" & Replace(Trim(TxtCaisse1.Text), "'", "''") & "'"
        End If

        If Trim(TxtCaisse2.Text) <> "" Then
            SQL = SQL & " And CONVERT(VARCHAR, Soins.med) ='" & Replace(Trim(TxtCaisse2.Text), "'", "''") & "'"
        End If

        ' The menu switches the grid between deleted rows (del=1) and live rows (del=0); one of
        ' the two is always applied.
        If MenuCSS2.Checked = True Then
            SQL = SQL & " And soins.del=1"
        Else
            SQL = SQL & " And soins.del=0"
        End If

        ' The cash-only and card-only options each add their own condition. If both are checked,
        ' no row can satisfy both, so the grid comes back empty.
        If MenuCSV2.Checked = True Then
            SQL = SQL & " And soins.oldnum=0"
        End If

        If MenuCSV3.Checked = True Then
            SQL = SQL & " And soins.oldnum=1"
        End If

        SQL = SQL & " Order by Soins.num"

        ConnDT(PublicVar.DataSRC, SQL)

        Dim RD As SqlClient.SqlDataAdapter

        RD = New SqlClient.SqlDataAdapter(PublicVar.CMD)
        Dim T = New DataTable
        RD.Fill(T)
        FlexCaisse.DataSource = T
        ' Appends one column after the fifteen query columns.
        FlexCaisse.Cols = FlexCaisse.Cols + 1

        FlexCaisseRef()

    End Sub

    ''' <summary>
    ''' Lays out FlexCaisse and fills the summary labels from the bound rows. Column 0 (num) and
    ''' columns 10 to 12 are given zero width. Row 0 is the header row.
    ''' </summary>
    Private Sub FlexCaisseRef()

        Dim NbTot As Double = 0
        Dim NbRe As Double = 0
        Dim NbC As Double = 0
        Dim NbR As Double = 0
        Dim CIB As Double = 0

        With FlexCaisse
            .Visible = True
            .Top = 0
            .Left = 0

            ' With no rows at all, the method returns before any sizing and leaves the labels as
            ' they are.
            If .Rows = 0 Then Exit Sub

            .ColWidth(0) = 0
            .ColWidth(10) = 0
            .ColWidth(11) = 0
            .ColWidth(12) = 0

            .ColWidth(1) = .Width * 0.08
            .ColWidth(2) = .Width * 0.18
            .ColWidth(3) = .Width * 0.05
            .ColWidth(4) = .Width * 0.18
            .ColWidth(5) = .Width * 0.08
            .ColWidth(6) = .Width * 0.08
            .ColWidth(7) = .Width * 0.08
            .ColWidth(8) = .Width * 0.08
            .ColWidth(9) = .Width * 0.08
            .ColWidth(14) = .Width * 0.05

            For I = 5 To 7
                .ColAlignment(I) = AlignmentSettings.flexAlignRightCenter

            Next
            .ColAlignment(1) = AlignmentSettings.flexAlignCenterCenter

            ' Appliquer l'alignement au centre des en-têtes du flexgrid
            For I = 0 To .Cols - 1
                .FixedAlignment(I) = AlignmentSettings.flexAlignCenterCenter
            Next

            ' Vers. (col 6) feeds the grand total and the card total. A negative Reste (col 7)
            ' counts as one row. A non-empty motif (col 11) counts as a changed row. Part du Méd
            ' (col 13) goes through Val, so non-numeric text adds 0.
            For I = 1 To .Rows - 1
                If .TextMatrix(I, 7) < 0 Then
                    NbR = NbR + 1
                End If

                If .TextMatrix(I, 14) = "CIB" Then
                    CIB = CIB + .TextMatrix(I, 6)
                End If

                If .TextMatrix(I, 11).ToString <> "" Then
                    NbC = NbC + 1
                End If

                NbTot = NbTot + .TextMatrix(I, 6)
                NbRe = NbRe + Val(.TextMatrix(I, 13))

            Next

            ' "#,##" prints an empty string for a zero total.
            InfosC0.Text = Format(NbTot, "#,##")
            InfosC2.Text = NbR

            ' Cash is derived rather than summed. For rows paying 1000 Espèces and 2500 CIB, NbTot
            ' is 3500 and CIB is 2500, so cash shows 1000.
            InfosC5.Text = "Espéces : " & Format(NbTot - CIB, "#,##") & "   CIB : " & Format(CIB, "#,##")

            For I = 5 To 7
                .ColFormat(I) = "#,##"
            Next

            ' Rows minus one leaves out the header row.
            InfosC1.Text = .Rows - 1
            InfosC2.Text = NbR
            InfosC3.Text = NbC
            InfosC4.Text = Format(NbRe, "#,##")

            .Row = 0
        End With


    End Sub

    Private Sub FlexCaisse_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles FlexCaisse.OwnerDrawCell

    End Sub

    Private Sub FrmFC_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ApplyDarkTheme(Me)

        Me.Icon = FrmMain.Icon

        Me.Icon = FrmMain.Icon

        ' Assigning these pickers can raise ValueChanged, which runs LoadLists with the new range.
        TxtCaisse0.Value = Date.Now
        TxtCaisse3.Value = Date.Now

        ' A 1x1 item size shrinks the tab headers out of view.
        TabFC.ItemSize = New Size(1, 1)

        TxtFactH0.Value = Date.Now
        TxtFactH1.Value = Date.Now
        TxtCHH0.Value = Date.Now
        TxtCHH1.Value = Date.Now

        ' January 1 of the current year. Day and month are both 01, so the date parses the same
        ' under either day/month order.
        SMDt1.Value = CDate("01/01/" & Year(Date.Now))
        SMDt2.Value = Date.Now

        VideChampCharge()
        VideChampFact()

        CenterButtons()

        BwDash.WorkerReportsProgress = False
        BwDash.WorkerSupportsCancellation = False

        DashSet()

        TestFolder("\\" & PublicVar.ServerName & "\Fennedex\Charges")

    End Sub

    ''' <summary>
    ''' Brings the main window back once this form has closed.
    ''' </summary>
    Private Sub FrmFC_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        FrmMain.Show()
        FrmMain.Focus()
    End Sub


    Private Sub FlexCaisse_Click(sender As Object, e As EventArgs) Handles FlexCaisse.Click
        With FlexCaisse
            Dim ROW = .Row
            Dim Col = .Col

            ' Only data rows react. Clicking column 12 shows modif and motif (columns 10 and 11),
            ' and only when modif is non-empty.
            If ROW >= 1 Then
                If Col = 12 Then
                    If .TextMatrix(ROW, 10) <> "" Then
                        MsgBox(.TextMatrix(ROW, 10) & vbCrLf & .TextMatrix(ROW, 11), MsgBoxStyle.Information, "Informations modifiées par :")
                    End If
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Either date bound changing rebuilds the agent and doctor lists and clears their selection,
    ''' which drops those filters.
    ''' </summary>
    Private Sub TxtCaisse0_ValueChanged(sender As Object, e As EventArgs) Handles TxtCaisse0.ValueChanged
        LoadLists()
    End Sub

    Private Sub TxtCaisse3_ValueChanged(sender As Object, e As EventArgs) Handles TxtCaisse3.ValueChanged
        LoadLists()
    End Sub

End Class
