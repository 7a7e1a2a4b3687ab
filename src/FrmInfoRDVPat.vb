' Shows one patient's appointments in a grid window. On load, the close button is rounded, then
' the patient number held by FrmPat selects Planning rows. Each row gets a confirmation label and
' a presence status worked out from matching Soins records. The rows are then coloured by
' presence, and the columns are sized as fractions of the grid's width.
Option Explicit On
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1FlexGrid

Public Class FrmInfoRDVPat

    Private Sub FrmInfoRDVPat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RoundButton(CmdClose)
        LoadInfoRDVPat()
    End Sub

    Private Sub LoadInfoRDVPat()
        ' Styles are looked up by name and added only when the lookup finds none, so reloading the
        ' grid reuses them instead of adding them twice.
        Dim StyleGreen As CellStyle = FlexRDV.Styles("GreenStyle")
        Dim StyleRed As CellStyle = FlexRDV.Styles("RedStyle")

        If StyleGreen Is Nothing Then
            StyleGreen = FlexRDV.Styles.Add("GreenStyle")
            StyleGreen.ForeColor = Color.Green

        End If

        If StyleRed Is Nothing Then
            StyleRed = FlexRDV.Styles.Add("RedStyle")
            StyleRed.ForeColor = Color.Red
        End If

        With FlexRDV
            .Clear()

            ' Grouping gives one row per appointment, and COUNT counts Soins rows with the same
            ' date and patient: two such rows give 'Présent', none gives 'Raté'. A cfrm value
            ' outside -1 to 5 yields NULL, because the CASE has no ELSE.
            PublicVar.SSQL = "SELECT 
            Planning.drdv, 
            CONVERT(VARCHAR(5), Planning.hrdv, 108) AS hrdv,
            Planning.med, 
            Planning.rdv,
            CASE Planning.cfrm
                WHEN -1 THEN ''
                WHEN 0 THEN 'Non confirmé'
                WHEN 1 THEN 'Confirmé'
                WHEN 2 THEN 'Sans réponse'
                WHEN 3 THEN 'Reporté'
                WHEN 4 THEN 'Annulé'
                WHEN 5 THEN 'Faux numéro'
            END AS EtatConfirmation,
            CASE 
                WHEN COUNT(Soins.num) = 0 THEN 'Raté' ELSE 'Présent'
            END AS EtatPresence
            FROM   Planning LEFT OUTER JOIN
                   Soins ON Planning.drdv = Soins.dates AND Planning.codep = Soins.codep
        WHERE Planning.codep=@codep
        GROUP BY Planning.drdv, Planning.hrdv, Planning.med, Planning.rdv, Planning.cfrm
        ORDER BY Planning.drdv"

            ConnDT(PublicVar.DataSRC, PublicVar.SSQL)
            ' The parameter goes on PublicVar.CMD after ConnDT, and the adapter then runs that
            ' command. A patient number of Nothing is sent as an empty string.
            PublicVar.CMD.Parameters.AddWithValue("@codep", If(CStr(FrmPat.NPAT), String.Empty))
            Dim SDA As New SqlDataAdapter(PublicVar.CMD)

            Dim DTB As New DataTable
            SDA.Fill(DTB)

            .DataSource = DTB

            If .Rows = 0 Then
                Me.Text = "Aucun rendez-vous programmé pour ce patient."
                Exit Sub
            Else
                For i As Integer = 0 To .Rows - 1
                    ' Column 0 is the date and column 5 the attendance, following the SELECT
                    ' order. Future appointments, and today's ones not yet attended, lose their attendance mark.
                    If .TextMatrix(i, 0) > Date.Today OrElse (.TextMatrix(i, 0) = Date.Today AndAlso .TextMatrix(i, 5) = "Raté") Then .TextMatrix(i, 5) = ""
                    ' Cells blanked just above no longer read 'Raté', so they take the green
                    ' style.
                    If .TextMatrix(i, 5) = "Raté" Then
                        .SetCellStyle(i, 5, StyleRed)
                    Else
                        .SetCellStyle(i, 5, StyleGreen)
                    End If
                Next i
            End If

            ' The widths add up to 98% of the grid, so a 1000-wide grid gives date 120, time 80,
            ' then 280, 300, 100 and 100.
            .ColWidth(0) = .Width * 0.12
            .ColWidth(1) = .Width * 0.08
            .ColAlignment(1) = AlignmentSettings.flexAlignCenterCenter
            .ColWidth(2) = .Width * 0.28
            .ColWidth(3) = .Width * 0.3
            .ColWidth(4) = .Width * 0.1
            .ColWidth(5) = .Width * 0.1
            .ColAlignment(5) = AlignmentSettings.flexAlignRightCenter

            .Row = 0

        End With
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub FlexRDV_Click(sender As Object, e As EventArgs) Handles FlexRDV.Click
    End Sub


End Class
