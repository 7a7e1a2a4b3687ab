Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Dossier du patient NPAT : identité, solde, soins et galeries (photos Prt\P, radios Prt\R).
''' Les fenêtres qui concernent un patient s'ouvrent d'ici.
''' </summary>
Public Class FrmPat
    ''' <summary>
    ''' Holds the patient code as text. An empty value or "0" means that no patient is loaded, and
    ''' LoadDosPat then does nothing. The main window shows this form only after FrmListPat has left
    ''' a non-empty value here. FrmInfoPat's save sets it and calls LoadDosPat when FromFrm is
    ''' "PAT".
    ''' </summary>
    Public NPAT As String = ""
    Public TimeOpen As String = ""

    Private Sub FrmPat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = FrmMain.Icon
        DarkTheme.ApplyDarkTheme(Me)
    End Sub

    ''' <summary>
    ''' The main window hides itself when it opens this dossier, so closing the dossier has to bring
    ''' it back.
    ''' </summary>
    Private Sub FrmPat_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        FrmMain.Show()
        FrmMain.Focus()
    End Sub

    ''' <summary>
    ''' Charge le patient NPAT : identité, solde (vue CoutVersReste), soins et galeries.
    ''' </summary>
    Public Sub LoadDosPat()
        ' Val("") is 0, so an empty, zero or non-numeric code returns before any query runs, and
        ' the labels and grid keep what they already showed.
        If Val(NPAT) = 0 Then Exit Sub
        Using C As New SqlConnection(DataSRC)
            C.Open()
            Using Cmd As New SqlCommand("SELECT patient, ddn, tel, adr FROM Patient WHERE code = @code", C)
                Cmd.Parameters.AddWithValue("@code", Val(NPAT))
                Using R = Cmd.ExecuteReader()
                    ' If the code matches no row, the method leaves here before the soins query
                    ' and the galleries run.
                    If Not R.Read() Then Exit Sub
                    LblPat.Text = R("patient").ToString
                    PatName = LblPat.Text
                    LblInfos.Text = "N° " & NPAT & If(IsDBNull(R("ddn")), "", "   Né(e) le " & CDate(R("ddn")).ToString("dd/MM/yyyy")) &
                        "   Tél : " & R("tel").ToString & "   " & R("adr").ToString
                End Using
            End Using
            ' Rows flagged del = 1 are left out. The newest date comes first, and num DESC orders
            ' several soins entered on the same day.
            Using Cmd As New SqlCommand("SELECT dates, trt, step, dent, cout, vers, med FROM Soins WHERE codep = @code AND del = 0 ORDER BY dates DESC, num DESC", C)
                Cmd.Parameters.AddWithValue("@code", Val(NPAT))
                Dim DT As New DataTable
                DT.Load(Cmd.ExecuteReader())
                FlexSoins.DataSource = DT
            End Using
        End Using
        ' The captions follow the SELECT's column order: 0 is dates, 1 is trt, 2 is step, 3 is
        ' dent, 4 is cout, 5 is vers and 6 is med. Reordering the query means changing these
        ' indices too.
        With FlexSoins
            .TextMatrix(0, 0) = "Date" : .TextMatrix(0, 1) = "Traitement" : .TextMatrix(0, 2) = "Etape" : .TextMatrix(0, 3) = "Dent"
            .TextMatrix(0, 4) = "Coût" : .TextMatrix(0, 5) = "Versé" : .TextMatrix(0, 6) = "Praticien"
            .ColFormat(0) = "dd/MM/yyyy"
        End With
        Dim Solde As Double = SoldePat(NPAT)
        LblSolde.Text = "Reste : " & Format(Solde, "#,##0")
        ' Any non-zero balance turns the label red, negative ones included. Format "#,##0" drops
        ' decimals and groups digits by the current culture.
        LblSolde.ForeColor = If(Solde = 0, Color.Black, Color.Red)
        ' Les galeries lisent \\Serveur\fennedex\Documents\<NPAT>\Prt\P et \R : un dossier absent est créé vide.
        Try
            ' CreateDirectory also builds missing parent folders and does nothing if the folder
            ' already exists. Any error, such as an unreachable server, is swallowed so that the
            ' dossier still opens.
            Directory.CreateDirectory(DossierPrt("P"))
            Directory.CreateDirectory(DossierPrt("R"))
        Catch ex As Exception
        End Try
        LoadPrtImgP(NPAT)
        LoadPrtImgR(NPAT)
    End Sub

    ''' <summary>
    ''' For example, NPAT "42" with Galerie "R" gives
    ''' \\&lt;ServerName&gt;\fennedex\Documents\42\Prt\R.
    ''' </summary>
    Private Function DossierPrt(Galerie As String) As String
        Return "\\" & ServerName & "\fennedex\Documents\" & NPAT & "\Prt\" & Galerie
    End Function

    Private Sub CmdInfo_Click(sender As Object, e As EventArgs) Handles CmdInfo.Click
        FromFrm = "PAT"
        ' A non-zero TxtNum makes FrmInfoPat reread this patient when it becomes visible. FromFrm
        ' "PAT" makes its save reload this dossier.
        FrmInfoPat.TxtNum.Text = NPAT
        FrmInfoPat.ShowDialog()
    End Sub

    Private Sub CmdRDV_Click(sender As Object, e As EventArgs) Handles CmdRDV.Click
        FrmInfoRDVPat.ShowDialog()
    End Sub

    Private Sub CmdRappel_Click(sender As Object, e As EventArgs) Handles CmdRappel.Click
        FrmRappel2.NPatRap = CInt(Val(NPAT))
        FrmRappel2.ShowDialog()
    End Sub

    Private Sub CmdBilan_Click(sender As Object, e As EventArgs) Handles CmdBilan.Click
        ' Chaque demande part d'une fiche vierge
        Using F As New FrmBilan
            F.TxtPat.Text = LblPat.Text
            F.TxtDt.Text = Date.Today.ToString("dd/MM/yyyy")
            F.ShowDialog()
        End Using
    End Sub

    Private Sub CmdFact_Click(sender As Object, e As EventArgs) Handles CmdFact.Click
        ' Show runs before LoadPatInfo so that the invoice form is loaded before it is filled.
        FrmFact.FNPat = Val(NPAT)
        FrmFact.Show()
        FrmFact.LoadPatInfo()
        Me.Hide()
    End Sub

    ' Analyse IA de la dernière radio de la galerie Prt\R du patient.
    Private Sub CmdIA_Click(sender As Object, e As EventArgs) Handles CmdIA.Click
        Dim Radio = ""
        Try
            ' The extension test ignores case. The newest file by last write time is chosen. Any
            ' failure, such as a missing folder, leaves Radio empty and leads to the message
            ' below.
            Radio = New DirectoryInfo(DossierPrt("R")).GetFiles().Where(Function(f) {".jpg", ".jpeg", ".png", ".bmp"}.Contains(f.Extension.ToLower())) _
                .OrderByDescending(Function(f) f.LastWriteTime).Select(Function(f) f.FullName).FirstOrDefault()
        Catch ex As Exception
        End Try
        If String.IsNullOrEmpty(Radio) Then
            MsgBox("Aucune radio dans le dossier du patient.", vbExclamation)
            Exit Sub
        End If
        FrmDentalAI.RadioToAI = Radio
        FrmDentalAI.PatientNom = LblPat.Text
        FrmDentalAI.Show()
    End Sub

    Private Sub CmdAutre_Click(sender As Object, e As EventArgs) Handles CmdAutre.Click
        ' FromFrm "PAT" makes the patient list hand its choice back to this dossier.
        FromFrm = "PAT"
        FrmListPat.ShowDialog()
    End Sub
End Class
