' Lets a user record one expense row in the Charge table and optionally attach a document to it.
' On load, two combo boxes are filled from the database. Saving checks the inputs and runs a
' parameterized insert on its own connection. When DocChargeSource holds a path, it then looks up
' the new row's number and copies the file to a network share under that number. The clearing
' routine resets both the inputs and DocChargeSource.
Imports System.Data.SqlClient
Imports System.IO

Public Class FrmQDep
    ''' <summary>
    ''' Holds the path of the document to attach; VideChamp sets it to an empty string, and the save
    ''' skips the copy when it is empty.
    ''' </summary>
    Dim DocChargeSource As Object
    ''' <summary>
    ''' Receives the number of the row just inserted, but only when a document is attached.
    ''' </summary>
    Dim NumCharge As String

    Private Sub FrmQDep_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = FrmMain.Icon
        LoadLists()
    End Sub

    Private Sub LoadLists()

        ' UNION ALL merges trimmed names from profils of type 1 or 2 with beneficiaries already
        ' used in charge; the outer DISTINCT then removes duplicates, so a name present in both
        ' sources appears once.
        SSQL = "SELECT DISTINCT nom FROM (SELECT TRIM(nom) AS Nom FROM profils WHERE type IN (1, 2) UNION ALL  SELECT TRIM(benif) AS Nom FROM charge) t ORDER BY nom;"
        ConnDT(DataSRC, SSQL)
        ' The reader comes from the shared CMD after ConnDT is called with the current SSQL, so
        ' SSQL must be assigned before each ConnDT call.
        Dim DR_list As SqlDataReader = CMD.ExecuteReader()
        Dim dtb1 As New DataTable
        dtb1.Load(DR_list)

        With TxtCH3
            .DisplayMember = "nom"
            .DataSource = dtb1
            ' Setting -1 after binding leaves the box blank instead of preselecting the first row.
            .SelectedIndex = -1
            .Refresh()
        End With

        ' Supplier suggestions come only from suppliers already present in charge.
        SSQL = "SELECT DISTINCT fourn from charge order by fourn"
        ConnDT(DataSRC, SSQL)
        Dim drf As SqlDataReader = CMD.ExecuteReader()
        Dim dtf As New DataTable
        dtf.Load(drf)

        With TxtCH5
            .DisplayMember = "fourn"
            .DataSource = dtf
            .SelectedIndex = -1
            .Refresh()
        End With


    End Sub

    Private Sub CmdChargeSave_Click(sender As Object, e As EventArgs) Handles CmdChargeSave.Click

        ' Validation minimale
        If String.IsNullOrWhiteSpace(TxtCH2.Text) Then
            MsgBox("Saisissez le type de charge.")
            TxtCH2.Focus()
            Exit Sub
        End If

        ' Récupération date
        Dim datec As Date = TxtCH0.Value

        ' Requête paramétrée
        Dim cmdstring As String =
        "  INSERT INTO dbo.Charge (datec, charge, benif, cout, obs, fourn, detail,type)
                        VALUES (@datec, @charge, @benif, @cout, @obs, @fourn, @detail,'0');"

        Try

            ' Each save opens its own connection, and the Using blocks close it even when the
            ' amount check exits early. The insert always writes '0' in the type column.
            Using cnx As New SqlConnection(DataSRC)
                cnx.Open()

                Using cmdIns As New SqlCommand(cmdstring, cnx)

                    cmdIns.Parameters.Add("@datec", SqlDbType.DateTime).Value = datec
                    cmdIns.Parameters.Add("@charge", SqlDbType.VarChar, 200).Value = TxtCH2.Text.Trim()
                    cmdIns.Parameters.Add("@benif", SqlDbType.VarChar, 50).Value = TxtCH3.Text.Trim()

                    Dim cout As Integer
                    ' An empty amount is saved as 0; any other text that is not a whole number
                    ' stops the save with a message.
                    If Not Integer.TryParse(TxtCH1.Text.Trim(), cout) AndAlso TxtCH1.Text.Trim() <> "" Then
                        MsgBox("Montant invalide.")
                        TxtCH1.Focus()
                        Exit Sub
                    End If
                    cmdIns.Parameters.Add("@cout", SqlDbType.Int).Value = cout
                    cmdIns.Parameters.Add("@obs", SqlDbType.VarChar, 300).Value = TxtCH4.Text.Trim()
                    cmdIns.Parameters.Add("@fourn", SqlDbType.VarChar, 200).Value = TxtCH5.Text.Trim()
                    cmdIns.Parameters.Add("@detail", SqlDbType.VarChar, 500).Value = TxtCH6.Text.Trim()
                    ' ExecuteScalar runs the insert; its return value is not used.
                    cmdIns.ExecuteScalar()

                End Using
            End Using

            If DocChargeSource <> "" Then
                ' The highest num in Charge is taken as the number of the row just inserted, and
                ' it names the copied file.
                SSQL = "Select Max(num) from Charge"
                Conn(DataSRC, SSQL)
                If RD.HasRows Then
                    RD.Read()
                    NumCharge = RD(0)
                    ' Copy errors are shown inside CopyFileCharge and not rethrown, so the row
                    ' stays saved and the form still closes.
                    CopyFileCharge(RD(0), DocChargeSource)
                End If
            End If

        Catch ex As SqlException
            MsgBox("Erreur SQL : " & ex.Message)
            Exit Sub
        Catch ex As Exception
            MsgBox("Erreur : " & ex.Message)
            Exit Sub
        End Try

        ' The form closes after the insert; after a caught error it stays open with the input
        ' kept.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Both parameters are untyped; N is joined with the source file's extension to form the
    ''' destination name.
    ''' </summary>
    Private Sub CopyFileCharge(N As Object, sSourceFile As Object)
        Dim ex As String = Path.GetExtension(sSourceFile)
        ' For example, num 42 and source "C:\scan.pdf" give
        ' "\\<ServerName>\Fennedex\Charges\42.pdf". The copy overwrites any file already at that
        ' name.
        Dim sDestinationFile As String = Path.Combine("\\" & ServerName & "\Fennedex\Charges", N & ex)
        Try
            ' Copie vers le réseau
            File.Copy(sSourceFile, sDestinationFile, True)
            MessageBox.Show("Document copié avec succès :" & vbCrLf & sDestinationFile, "Succès", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex1 As UnauthorizedAccessException
            MessageBox.Show("Accès refusé au dossier réseau :" & vbCrLf & ex1.Message, "Erreur d'accès", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch ex2 As IOException
            MessageBox.Show("Erreur d'entrée/sortie :" & vbCrLf & ex2.Message, "Erreur IO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch ex3 As Exception
            MessageBox.Show("Erreur inattendue :" & vbCrLf & ex3.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub CmdChargeNew_Click(sender As Object, e As EventArgs) Handles CmdChargeNew.Click
        VideChamp()
    End Sub

    Private Sub VideChamp()

        ' Resets the date to the current moment and clears every input, including the document
        ' path, so the next save copies no earlier document.
        TxtCH0.Value = Now
        TxtCH1.Text = ""
        TxtCH2.SelectedIndex = -1
        TxtCH3.SelectedIndex = -1
        TxtCH4.Text = ""
        TxtCH5.SelectedIndex = -1
        TxtCH6.Text = ""
        DocChargeSource = ""

    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
