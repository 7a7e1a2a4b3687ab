' Shows a chosen patient's details and treatment history, and builds an invoice from history rows
' the user clicks. After the patient picker closes, LoadPatInfo reads the patient whose code is
' FNPat and then refills the history grid. Each click on a history row toggles that row's
' highlight. All highlighted rows are then copied into the invoice grid, which is compacted and
' numbered. The shared SSQL, RD and CMD carry each query. Closing the form brings FrmPat back.
Imports C1.Win.C1FlexGrid.Classic
Public Class FrmFact
    ''' <summary>
    ''' Patient code used by both queries; being public, it can be set from outside before
    ''' LoadPatInfo runs.
    ''' </summary>
    Public FNPat As Double
    Private Sub FrmFact_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = FrmMain.Icon
        FlexFactInit()

    End Sub

    Sub LoadPatInfo()
        ' The age is the year difference minus one when this year's birthday is still ahead, so a
        ' difference of 24 before the birthday gives "23 ans".
        SSQL = "select patient , concat(year(getdate()) - year(ddn) - case when dateadd(year, year(getdate()) - year(ddn), ddn) > cast(getdate() as date) then 1 else 0 end, ' ans') as age , concat('Adresse : ' ,  adr) as adresse  , tel from patient  where code=" & Val(FNPat)
        Conn(DataSRC, SSQL)
        ' When no row matches, the text box keeps its old content, but the history grid is still
        ' refreshed.
        RD.Read()
        If RD.HasRows Then
            TxtInfoPat.Text = RD.Item(0) & vbNewLine & RD.Item(1) & vbNewLine & RD.Item(2).ToString & vbNewLine & RD.Item(3).ToString
        End If
        FlexHGLBRef()

    End Sub
    Private Sub FlexHGLBRef()
        Dim ToolTip As New ToolTip()
        ToolTip.SetToolTip(FlexHistoGLB, "")
        With FlexHistoGLB
            ' Each Soins row is joined to the Soins_1 row whose num equals its num0, plus that
            ' num0's cost totals; GROUP BY keeps one line per group. Column order (date, type,
            ' treatment, total, balance, num0) is relied on by index below and in the click
            ' handler.
            SSQL = "SELECT Soins_1.dates AS Date, TypeSoin.typesoin, CONCAT(Soins_1.trt, ' ', Soins_1.dent)  AS Soin, CoutVersReste.Total, CoutVersReste.Reste, Soins.num0
                    FROM Soins INNER JOIN
                    CoutVersReste ON Soins.num0 = CoutVersReste.num0 and Soins.codep = CoutVersReste.codep INNER JOIN
                    Soins AS Soins_1 ON Soins.num0 = Soins_1.num INNER JOIN
                    TypeSoin ON Soins.typess = TypeSoin.codesoin
                    WHERE (Soins.codep =" & FNPat & ") AND (Soins.del = 0)
                    GROUP BY Soins_1.dates, Soins_1.trt, CoutVersReste.Total, CoutVersReste.Reste, Soins.num0, Soins_1.dent, TypeSoin.typesoin, TypeSoin.codesoin
                    ORDER BY Date"
            Call ConnDT(DataSRC, SSQL)
            Dim SDA As New SqlClient.SqlDataAdapter(CMD)
            Dim DT As New DataTable()
            SDA.Fill(DT)
            .DataSource = DT
            ' Widths are fractions of the grid width that add up to 0.98; column 5 stays hidden.
            .ColWidth(0) = .Width * 0.1
            .ColAlignment(0) = AlignmentSettings.flexAlignCenterBottom
            .ColWidth(1) = .Width * 0.2
            .ColWidth(2) = .Width * 0.48
            .ColWidth(3) = .Width * 0.1
            .ColAlignment(3) = AlignmentSettings.flexAlignRightCenter
            .ColWidth(4) = .Width * 0.1
            .ColAlignment(4) = AlignmentSettings.flexAlignRightCenter
            ' Alignement des en-têtes au centre
            For col As Integer = 0 To .Cols - 1
                .FixedAlignment(col) = AlignmentSettings.flexAlignCenterBottom
            Next
            .ColHidden(5) = True
            .ColFormat(3) = "#,##"
            .ColFormat(4) = "#,##"
            ' Row 0 is the header, so no data row starts out current.
            .Row = 0
        End With
    End Sub

    Private Sub CmdOpenPat_Click(sender As Object, e As EventArgs) Handles CmdOpenPat.Click
        Enabled = False
        FromFrm = "Fact"
        Me.Enabled = False
        ' ShowDialog blocks until the picker closes; LoadPatInfo then runs whether or not a new
        ' patient was chosen.
        FrmListPat.ShowDialog()
        ' Le patient choisi est chargé et la fenêtre rendue active.
        LoadPatInfo()
        Me.Enabled = True

    End Sub

    Private Sub FrmFact_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ' Closing this form re-shows and re-enables FrmPat.
        FrmPat.Show()
        FrmPat.Enabled = True
        FrmPat.Focus()
    End Sub

    ''' <summary>
    ''' Invoice layout is number, treatment, cost, and a hidden num0 column; Clear wipes earlier
    ''' content, so this also resets the invoice.
    ''' </summary>
    Private Sub FlexFactInit()
        With FlexFact
            .Clear()
            .Cols = 4
            .Rows = 50
            .TextMatrix(0, 0) = "N°"
            .ColWidth(0) = .Width * 0.05
            .TextMatrix(0, 1) = "Soin"
            .ColWidth(1) = .Width * 0.7
            .TextMatrix(0, 2) = "Côut"
            .ColWidth(2) = .Width * 0.22
            .ColHidden(3) = True
            For col As Integer = 0 To .Cols - 1
                .FixedAlignment(col) = AlignmentSettings.flexAlignCenterCenter
            Next
            .ColFormat(2) = "#,##"
        End With
    End Sub
    ''' <summary>
    ''' Selection is kept only as cell back colour: Cl1 marks a history row as selected and Cl2 as
    ''' not.
    ''' </summary>
    Dim Cl1 As Color = Color.FromArgb(82, 156, 208)
    Dim Cl2 As Color = Color.White
    Private Sub FlexHistoGLB_Click(sender As Object, e As EventArgs) Handles FlexHistoGLB.Click
        With FlexHistoGLB
            .Row = .MouseRow
            If .Row >= 1 Then
                ' The clicked cell's colour decides the toggle, and the whole row is then
                ' repainted, so every cell of a row shares one state.
                Dim ColorBackg As Color = .Cell(CellPropertySettings.flexcpBackColor, .Row, .Col, .Row, .Col)
                If ColorBackg = Cl1 Then

                    .Cell(CellPropertySettings.flexcpBackColor, .Row, 0, .Row, .Cols - 1) = Cl2
                    .Cell(CellPropertySettings.flexcpForeColor, .Row, 0, .Row, .Cols - 1) = Color.Black
                Else
                    .Cell(CellPropertySettings.flexcpBackColor, .Row, 0, .Row, .Cols - 1) = Cl1
                    .Cell(CellPropertySettings.flexcpForeColor, .Row, 0, .Row, .Cols - 1) = Color.Black
                End If
                ' The invoice is rebuilt from scratch. History row i copies to invoice row i,
                ' leaving gaps that SetFlexFact removes, so the invoice is grown to at least as
                ' many rows.
                Call FlexFactInit()
                If FlexFact.Rows < .Rows Then FlexFact.Rows = .Rows
                For i As Integer = 1 To .Rows - 1
                    Dim ColorBackg1 As Color = .Cell(CellPropertySettings.flexcpBackColor, i, .Col, i, .Col)
                    If ColorBackg1 = Cl1 Then
                        FlexFact.TextMatrix(i, 1) = .TextMatrix(i, 2)
                        FlexFact.TextMatrix(i, 2) = .TextMatrix(i, 3)
                        FlexFact.TextMatrix(i, 3) = .TextMatrix(i, 5)
                    End If
                Next
                Call SetFlexFact()
            End If
        End With

    End Sub
    ''' <summary>
    ''' Keeps the non-empty rows in order and moves them to the top, then re-adds as many blank
    ''' rows, so the row count is unchanged. For example, data in rows 2 and 4 of 5 ends up in rows
    ''' 1 and 2, numbered "1)" and "2)".
    ''' </summary>
    Private Sub SetFlexFact()
        With FlexFact
            Dim dataList As New List(Of String())()
            Dim emptyRowCount As Integer = 0

            For row As Integer = .FixedRows To .Rows - 1
                Dim isEmpty As Boolean = True
                ' Emptiness is tested from FixedCols on, so text in fixed columns alone does not
                ' keep a row.
                For col As Integer = .FixedCols To .Cols - 1
                    If Not String.IsNullOrEmpty(.TextMatrix(row, col)) Then
                        isEmpty = False
                        Exit For
                    End If
                Next

                If isEmpty Then
                    emptyRowCount += 1
                Else
                    Dim rowData(.Cols - 1) As String
                    For col As Integer = 0 To .Cols - 1
                        rowData(col) = .TextMatrix(row, col)
                    Next
                    dataList.Add(rowData)
                End If
            Next
            .Rows = .FixedRows
            For Each rowData In dataList
                .AddItem("")
                For col As Integer = 0 To .Cols - 1
                    .TextMatrix(.Rows - 1, col) = rowData(col)
                Next
            Next
            For i As Integer = 1 To emptyRowCount
                .AddItem("")
            Next
            For i As Integer = 1 To .Rows - 1 ' À partir de la ligne 1
                If .TextMatrix(i, 1) <> "" Then
                    .TextMatrix(i, 0) = i & ")"
                End If
            Next
            .Row = 0
        End With
    End Sub

End Class
