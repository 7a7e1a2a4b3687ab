' Searches the Charge table over a date range with optional charge, beneficiary and supplier
' filters, shows the rows in FlexCharge with their total, and copies a clicked row into the edit
' fields. It also builds an invoice from the FlexFact0 lines, splits the total into base and two
' taxes, and stores everything in form-level Fact* fields. It then prints through CreerDocFact,
' writes PDF copies to server shares, and saves the invoice if it does not already exist. The
' search queries and AjouterParamsCharge test the same trimmed boxes, so each placeholder in the
' SQL gets a matching parameter.
Imports System.IO
Imports System.Drawing.Printing

Partial Public Class FrmFC
    Inherits System.Windows.Forms.Form

    Private Sub CmdChrHistoFind_Click(sender As Object, e As EventArgs) Handles CmdChrHistoFind.Click
        ' The total is reset first, so a failed date check never leaves the previous search's sum
        ' on screen.
        TxtCHH5.Text = "0"
        If Not IsDate(TxtCHH0.Value) Or Not IsDate(TxtCHH1.Value) Then
            MsgBox("Selectionnez les dates de recherche.")
            Exit Sub
        End If
        Dim DD As Date = TxtCHH0.Value
        Dim DF As Date = TxtCHH1.Value
        ' The filter values reach the SQL only as @ parameters, never as text pasted into the
        ' query.
        SSQL = "Select * from Charge where datec>=@dd and datec<=@df"
        If Trim$(TxtCHH2.Text) <> "" Then
            SSQL = SSQL & " And charge=@charge "
        End If
        If Trim$(TxtCHH3.Text) <> "" Then
            SSQL = SSQL & " And benif=@benif "
        End If
        If Trim$(TxtCHH4.Text) <> "" Then
            SSQL = SSQL & " And fourn=@fourn "
        End If
        SSQL = SSQL & " Order by datec"
        With FlexCharge
            ConnDT(DataSRC, SSQL)
            ' AjouterParamsCharge clears the parameters before adding new ones, so values from an
            ' earlier query never carry over to this command.
            AjouterParamsCharge(DD, DF)
            Dim DA As New SqlClient.SqlDataAdapter(CMD)
            Dim DT As New DataTable
            DA.Fill(DT)
            .DataSource = DT
            .Refresh()
            ' Column 0 holds the row id that FlexCharge_Click reads back into NumCharge, so it is
            ' hidden rather than removed.
            .ColHidden(0) = True
            .ColHidden(3) = True
            For I As Integer = 0 To .Cols - 1
                .FixedAlignment(I) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            Next
            .TextMatrix(0, 1) = "Date"
            ' Widths are fractions of the grid width, e.g. 0.28 of a 1000-pixel grid gives the
            ' Charge column 280 pixels.
            .ColWidth(1) = CInt(.Width * 0.05)
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom
            .TextMatrix(0, 2) = "Charge"
            .ColWidth(2) = CInt(.Width * 0.28)
            .TextMatrix(0, 4) = "bénéficiaire"
            .ColWidth(4) = CInt(.Width * 0.1)
            .TextMatrix(0, 5) = "Coût"
            .ColWidth(5) = CInt(.Width * 0.05)
            .ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
            .ColFormat(5) = "#,##"
            .TextMatrix(0, 6) = "Observation"
            .ColWidth(6) = CInt(.Width * 0.2)
            .TextMatrix(0, 7) = "Fournisseur"
            .ColWidth(7) = CInt(.Width * 0.2)
            .TextMatrix(0, 8) = "Détail"
            .ColWidth(8) = CInt(.Width * 0.1)
            .Row = 0
        End With
        ' The sum query repeats the same filters, so TxtCHH5 totals exactly the rows shown in the
        ' grid.
        SSQL = "Select sum(cout) from Charge where datec>=@dd and datec<=@df"
        If Trim$(TxtCHH2.Text) <> "" Then
            SSQL = SSQL & " And charge=@charge "
        End If
        If Trim$(TxtCHH3.Text) <> "" Then
            SSQL = SSQL & " And benif=@benif "
        End If
        If Trim$(TxtCHH4.Text) <> "" Then
            SSQL = SSQL & " And fourn=@fourn "
        End If
        ConnDT(DataSRC, SSQL)
        AjouterParamsCharge(DD, DF)
        Dim DAS As New SqlClient.SqlDataAdapter(CMD)
        Dim DTS As New DataTable
        DAS.Fill(DTS)
        If DTS.Rows.Count > 0 Then
            TxtCHH5.Text = Format(DTS.Rows(0).Item(0), "#,##")
        End If
        con.Close()
    End Sub

    Private Sub AjouterParamsCharge(DD As Date, DF As Date)
        CMD.Parameters.Clear()
        CMD.Parameters.AddWithValue("@dd", DD)
        CMD.Parameters.AddWithValue("@df", DF)
        If Trim$(TxtCHH2.Text) <> "" Then
            CMD.Parameters.AddWithValue("@charge", TxtCHH2.Text)
        End If
        If Trim$(TxtCHH3.Text) <> "" Then
            CMD.Parameters.AddWithValue("@benif", TxtCHH3.Text)
        End If
        If Trim$(TxtCHH4.Text) <> "" Then
            CMD.Parameters.AddWithValue("@fourn", TxtCHH4.Text)
        End If
    End Sub

    Private Sub FlexCharge_Click(sender As Object, e As EventArgs) Handles FlexCharge.Click
        With FlexCharge
            ' The old selection is cleared and the clicked row selected; a click on the header
            ' (row 0) or outside any row stops here.
            .Select(0, 0, 0, 0, False)
            .Row = .MouseRow
            .RowSel = .MouseRow
            If .Row < 1 Then
                Exit Sub
            End If
            NumCharge = CInt(.TextMatrix(.Row, 0))
            ' The list and the history search load Charge in different column orders, so the
            ' columns that move are read by name.
            Dim Champ = Function(nom As String) .TextMatrix(.Row, CType(.DataSource, DataTable).Columns(nom).Ordinal)
            TxtCH0.Text = .TextMatrix(.Row, 1)
            ' Val reads only the leading numeric part of the cost text, so a non-numeric cell
            ' gives 0.
            TxtCH1.Text = Val(Champ("cout"))
            TxtCH2.Text = .TextMatrix(.Row, 2)
            TxtCH3.Text = .TextMatrix(.Row, 4)
            TxtCH4.Text = Champ("obs")
            TxtCH5.Text = Champ("fourn")
            TxtCH6.Text = Champ("detail")
            ' NumCharge is set before this call.
            ChargerDocCharge()
        End With
    End Sub

    Private Sub CmdHistoExport_Click(sender As Object, e As EventArgs) Handles CmdHistoExport.Click
        ExportToExcel(FlexCharge)
    End Sub

    Private Sub CmdFactNum1_Click(sender As Object, e As EventArgs) Handles CmdFactNew.Click
        VideChampFact()
    End Sub

    ''' <summary>
    ''' Resets the invoice form, takes a fresh number from LoadNewFact, and prefills the patient
    ''' file number from FrmPat when it is non-zero.
    ''' </summary>
    Private Sub VideChampFact()
        FlexFact0Ref()
        TxtFact0.Text = ""
        TxtFact1.Text = ""
        TxtFact2.Text = LoadNewFact().ToString()
        TxtFact3.Value = Date.Now
        TxtInfoPat1.Text = ""
        TxtInfoPat3.Text = ""
        TxtInfoPat4.Text = ""
        TxtInfoPat5.Text = ""
        lblFact1.Text = "0"
        lblFact2.Text = "0"
        lblFact3.Text = "0"
        lblFact4.Text = "0"
        lblFact5.Text = "0"
        FlexHistoGLB.DataSource = Nothing
        FlexHistoGLB.Clear()
        If Val(FrmPat.NPAT) <> 0 Then
            TxtFact0.Text = FrmPat.NPAT.ToString
        End If
    End Sub

    Private Sub CmdFactPrint1_Click(sender As Object, e As EventArgs) Handles CmdFactPrint1.Click
        If String.IsNullOrWhiteSpace(TxtFact0.Text) OrElse Val(TxtFact0.Text) = 0 Then
            MsgBox("Veuillez sélectionner un patient avant d'imprimer la facture.", MsgBoxStyle.Exclamation, "Patient manquant")
            Return
        End If
        If String.IsNullOrWhiteSpace(TxtFact2.Text) Then
            TxtFact2.Text = LoadNewFact().ToString()
        End If
        Dim NFact As String = TxtFact2.Text.Trim()
        ' An unset picker compares equal to Nothing, the default Date, and today's date is used
        ' instead.
        Dim dMoment As Date = If(TxtFact3.Value = Nothing, Date.Now.Date, TxtFact3.Value.Date)
        Dim dtFlex As New DataTable
        dtFlex.Columns.Add("trt", GetType(String))
        dtFlex.Columns.Add("cout", GetType(Decimal))
        Dim montantTot As Decimal = 0D
        For i As Integer = 1 To FlexFact0.Rows - 1
            Dim txtTRT As String = FlexFact0.TextMatrix(i, 1).Trim()
            If txtTRT <> "" Then
                ' Spaces and the culture's group separator are removed, and a comma becomes a dot
                ' before an invariant parse, e.g. "1 234,50" becomes "1234.50", which parses to
                ' 1234.50. Text that still fails to parse counts as 0.
                Dim sCout As String = FlexFact0.TextMatrix(i, 2).Trim().Replace(" ", "").Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "").Replace(",", ".")
                Dim cout As Decimal = 0D
                Decimal.TryParse(sCout, System.Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, cout)
                dtFlex.Rows.Add(txtTRT, cout)
                montantTot += cout
            End If
        Next
        ' An invoice needs at least one named line and a positive total.
        If dtFlex.Rows.Count = 0 OrElse montantTot <= 0D Then
            MsgBox("Le détail de la facture (FlexFact0) est vide ou le montant total est nul.", MsgBoxStyle.Exclamation, "Facture vide")
            Return
        End If
        ' The total is treated as tax-inclusive at 9% plus 1.09%. For example, 1100.90 gives a
        ' base of 1000, 90 at the 9% rate and 10.90 at the 1.09% rate, which add back to 1100.90.
        Dim montantHT As Decimal = montantTot / 1.1009D
        Dim montantTVA As Decimal = montantHT * 0.09D
        Dim montantBR As Decimal = montantHT * 0.0109D
        ' The values go into form-level fields because the page handler receives only the print
        ' event, not these locals.
        FactDt = dtFlex
        FactNumTxt = NFact & "/" & Year(dMoment)
        FactDateTxt = Ville & ", le " & dMoment.ToString("dd/MM/yyyy")
        FactTTC = montantTot
        FactHT = montantHT
        FactTVA = montantTVA
        FactTBR = montantBR
        ' CLng rounds the total to a whole number before it is written in words.
        FactLettres = NBLT(CLng(montantTot)) & " Dinars"
        FactPatNom = TxtFact1.Text.Trim()
        Dim patInfoList As New List(Of String)
        If TxtFact0.Text.Trim() <> "" Then
            patInfoList.Add("Dossier N° : " & TxtFact0.Text.Trim())
        End If
        If TxtInfoPat4.Text.Trim() <> "" Then
            patInfoList.Add("Tél : " & TxtInfoPat4.Text.Trim())
        End If
        If TxtInfoPat3.Text.Trim() <> "" Then
            patInfoList.Add("Adresse : " & TxtInfoPat3.Text.Trim())
        End If
        ' Only the non-empty parts are joined, so no empty label appears.
        FactPatInfo = String.Join("   •   ", patInfoList)
        Try
            Dim doc As PrintDocument = CreerDocFact()
            ' The configured A4 printer is used only if it is installed; otherwise the system
            ' default prints.
            If Not String.IsNullOrEmpty(A4Printer) AndAlso IsPrinterInstalled(A4Printer) Then
                doc.PrinterSettings.PrinterName = A4Printer
            End If
            doc.Print()
        Catch ex As Exception
            ' A print failure is reported, but the PDF copies and the save below still run.
            MsgBox("Impression impossible : " & ex.Message, MsgBoxStyle.Exclamation, "Erreur d'impression")
        End Try
        ' Slashes in the number are replaced because they cannot appear in a file name.
        Dim fileNameExport As String = "Fact-" & NFact.Replace("/", "-") & "-" & Year(dMoment) & ".pdf"
        ExportFactPdf("\\" & ServerName & "\fennedex\facts\", fileNameExport)
        If Val(TxtFact0.Text) > 0 Then
            ExportFactPdf("\\" & ServerName & "\Fennedex\Documents\" & TxtFact0.Text.Trim() & "\", fileNameExport)
        End If
        ' The record is written only when ExistFact is false, so a reprint does not add a second
        ' invoice.
        If Not ExistFact() Then
            SaveFact(NFact, dMoment.ToString(FDT), TxtFact0.Text, ValInt(montantTot), NFact & "/" & Year(dMoment))
        End If
    End Sub

    ''' <summary>
    ''' Creates the folder if needed and prints a new document to the PDF printer, targeting the
    ''' given file. Any error ends the export silently, so the caller goes on to the next copy and
    ''' the save.
    ''' </summary>
    Private Sub ExportFactPdf(dossier As String, fileName As String)
        Try
            If Not Directory.Exists(dossier) Then Directory.CreateDirectory(dossier)
            Dim fullPath As String = Path.Combine(dossier, fileName)
            Dim doc As PrintDocument = CreerDocFact()
            doc.PrinterSettings.PrinterName = "Microsoft Print to PDF"
            doc.PrinterSettings.PrintToFile = True
            doc.PrinterSettings.PrintFileName = fullPath
            doc.Print()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paper size is in hundredths of an inch (8.27 × 11.69 in, A4), with zero margins and origin
    ''' at the page corner. BeginPrint resets FactRow and FactPage, so each print or export starts
    ''' at the first line and page.
    ''' </summary>
    Private Function CreerDocFact() As PrintDocument
        Dim pd As New PrintDocument
        pd.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
        pd.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
        pd.OriginAtMargins = False
        AddHandler pd.BeginPrint, Sub(s, a)
                                      FactRow = 0
                                      FactPage = 0
                                  End Sub
        AddHandler pd.PrintPage, AddressOf FactPrintPage
        Return pd
    End Function

End Class
