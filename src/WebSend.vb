Imports System.Data.SqlClient
Imports System.IO
Imports MySqlConnector
Imports QRCoder

' Réservation en ligne : échanges avec la base du site web (PublicVar.MySQLSRC2).
Public Module WebSend

#Region "Accès aux bases"
    ' Commande sur la base web, valeurs liées à @p0, @p1...
    Private Function WebCmd(cn As MySqlConnection, sql As String, p() As Object) As MySqlCommand
        ' Parameters are bound by position as @p0, @p1 and so on, and Nothing is sent as DBNull,
        ' so a missing value becomes NULL.
        Dim cm As New MySqlCommand(sql, cn)
        For i = 0 To p.Length - 1
            cm.Parameters.AddWithValue("@p" & i, If(p(i), DBNull.Value))
        Next
        Return cm
    End Function

    Private Async Function WebExec(sql As String, ParamArray p() As Object) As Task(Of Integer)
        ' Each call opens its own connection and disposes of it on return.
        Using cn As New MySqlConnection(MySQLSRC2)
            Await cn.OpenAsync()
            Return Await WebCmd(cn, sql, p).ExecuteNonQueryAsync()
        End Using
    End Function

    Private Async Function WebCount(sql As String, ParamArray p() As Object) As Task(Of Boolean)
        Using cn As New MySqlConnection(MySQLSRC2)
            Await cn.OpenAsync()
            ' The COUNT(*) result is converted to Long, and the result is true when at least one
            ' row matches.
            Return CLng(Await WebCmd(cn, sql, p).ExecuteScalarAsync()) > 0
        End Using
    End Function

    ' Lecture SQL Server (DataSRC) sur un fil de travail
    Private Function SqlTable(sql As String, ParamArray p() As Object) As Task(Of DataTable)
        ' DataSRC is copied before Task.Run, so the worker uses the value current at the time of
        ' the call.
        Dim src = DataSRC
        Return Task.Run(Function()
                            Using cn As New SqlConnection(src), cm As New SqlCommand(sql, cn)
                                For i = 0 To p.Length - 1
                                    cm.Parameters.AddWithValue("@p" & i, p(i))
                                Next
                                cn.Open()
                                Dim t As New DataTable
                                ' The whole result is loaded into the table before the connection
                                ' closes, so the caller gets a detached DataTable.
                                t.Load(cm.ExecuteReader())
                                Return t
                            End Using
                        End Function)
    End Function
#End Region

#Region "Liens et QR"
    ' Lien d'une page du site pour la clinique (INI [Web] Site), "" sans adresse
    Private Function Lien(page As String, clinicId As Integer) As String
        ' The site address is read from the INI on every call. A trailing slash is removed, so
        ' clinic 12 gives site/rdv/12 rather than site//rdv/12.
        Dim site = INI.ReadINI(LocalINI, "Web", "Site").TrimEnd("/"c)
        Return If(site = "", "", site & "/" & page & "/" & clinicId)
    End Function

    ' Enregistre la clinique sur le site et renvoie son lien de prise de RDV
    Public Async Function GenererLienRDV(clinicId As Integer) As Task(Of String)
        ' Registers the clinic or renames it to the current InfosDr before building the link. A
        ' database error propagates, and no link is returned. The link is "" when no site is
        ' configured.
        Await WebExec("INSERT INTO clinic (id_clinic, nom) VALUES (@p0, @p1) ON DUPLICATE KEY UPDATE nom=@p1", clinicId, InfosDr)
        Return Lien("rdv", clinicId)
    End Function

    Public Function GenererLienAvis(clinicId As Integer) As Task(Of String)
        ' No web access is needed, so the link is wrapped in a completed task to keep an awaitable
        ' signature.
        Return Task.FromResult(Lien("avis", clinicId))
    End Function

    ' Lien de création du dossier patient sur le site
    Public Function GenererLienDossier(clinicId As Integer) As Task(Of String)
        Return Task.FromResult(Lien("dossier", clinicId))
    End Function

    Public Sub GenerateQR(text As String, target As PictureBox)
        Using gen As New QRCodeGenerator(), data = gen.CreateQrCode(text, QRCodeGenerator.ECCLevel.Q)
            Using ms As New MemoryStream(New PngByteQRCode(data).GetGraphic(10))
                ' A Bitmap copy is taken because an image from Image.FromStream needs its stream
                ' to stay open, and this stream is disposed right after.
                target.Image = New Bitmap(Image.FromStream(ms))
            End Using
        End Using
    End Sub
#End Region

#Region "Comptes praticiens"
    Public Function ExistClinicAsync(clinicId As Integer) As Task(Of Boolean)
        Return WebCount("SELECT COUNT(*) FROM clinic WHERE id_clinic=@p0", clinicId)
    End Function

    Public Function ExistMedAsync(codeApp As Integer) As Task(Of Boolean)
        Return WebCount("SELECT COUNT(*) FROM medecin WHERE code_app=@p0", codeApp)
    End Function

    ' Crée le compte du praticien ou lui donne le nouveau code
    Public Async Function UpSertAsync(clinicId As Integer, codeApp As Integer, nom As String, statut As Integer) As Task(Of Boolean)
        ' On a duplicate key, only code_app and type_acces are rewritten, and the stored name and
        ' clinic stay as they were. Returns true when the server reports at least one affected
        ' row.
        Return Await WebExec("INSERT INTO medecin (code_app, id_clinic, nom, type_acces) VALUES (@p0, @p1, @p2, @p3) " &
                             "ON DUPLICATE KEY UPDATE code_app=@p0, type_acces=@p3", codeApp, clinicId, Trim(nom), statut) > 0
    End Function

    Public Function CheckAccessAsync(clinicId As Integer, codeApp As Integer) As Task(Of Boolean)
        Return WebCount("SELECT COUNT(*) FROM medecin WHERE id_clinic=@p0 AND code_app=@p1", clinicId, codeApp)
    End Function

    Public Function UpdateMedWebType(clinicId As Object, codeApp As String, typeAccess As Integer) As Task
        ' Binds by position: the clinic to @p0, the code to @p1 and the access type to @p2.
        Return WebExec("UPDATE medecin SET type_acces=@p2 WHERE id_clinic=@p0 AND code_app=@p1", ValInt(clinicId), ValInt(codeApp), typeAccess)
    End Function
#End Region

#Region "RDV et caisse"
    Public Function DeleteRdvByMedAsync(codeApp As Object) As Task
        ' Uses the global IdClinic rather than a parameter, and removes every appointment of this
        ' practitioner code in that clinic.
        Return WebExec("DELETE FROM RDV WHERE num_clinic=@p0 AND num_med=@p1", Trim(IdClinic), CStr(codeApp))
    End Function

    ' Envoie un RDV du planning (Planning.num) au site, ou le met à jour
    Public Async Function SendUpsertAsync(clinicId As Object, codeApp As Object, numRDV As String, userType As Object) As Task
        Dim t = Await SqlTable("Select Planning.drdv, Planning.hrdv, Planning.patient, Patient.tel, Planning.rdv, Planning.cfrm " &
                               "from Planning left join Patient on Planning.codep = Patient.code where Planning.num=@p0", ValInt(numRDV))
        ' An unknown appointment number sends nothing.
        If t.Rows.Count = 0 Then Exit Function
        Dim r = t.Rows(0)
        ' The time column may come back as a date or as text. Text is cut to its first five
        ' characters, so "09:30:00" becomes "09:30".
        Dim h = If(TypeOf r("hrdv") Is Date, CDate(r("hrdv")).ToString("HH:mm"), Left(r("hrdv").ToString(), 5))
        ' Because of the left join, a missing patient gives a DBNull phone, which ToString turns
        ' into "". The date is sent without its time part.
        Await WebExec("INSERT INTO RDV (num_clinic, num_med, num_rdv, type_med, dater, heurer, patient, tel, rdv, state) " &
                      "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9) ON DUPLICATE KEY UPDATE num_med=@p1, type_med=@p3, " &
                      "dater=@p4, heurer=@p5, patient=@p6, tel=@p7, rdv=@p8, state=@p9",
                      CStr(clinicId), CStr(codeApp), ValInt(numRDV), ValInt(userType), CDate(r("drdv")).Date, h,
                      r("patient").ToString(), r("tel").ToString(), r("rdv").ToString(), r("cfrm").ToString())
    End Function

    ' Un seul RDV, comme FrmRDV.WebRDVSendAll ; sans code clinique ou praticien rien n'est envoyé
    Public Async Sub WebRDVSend(numRDV As Object, userType As Object)
        ' Callers cannot await an Async Sub, so failures are reported here in a message box rather
        ' than to the caller.
        If Trim(IdClinic) = "" OrElse Trim(IdMed) = "" Then Exit Sub
        Try
            Await SendUpsertAsync(IdClinic, IdMed, CStr(numRDV), userType)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WebRDVSend : ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Async Sub WebRDVDel(numRDV As Object)
        ' Deleting needs only the clinic code, whereas sending also needs IdMed.
        If Trim(IdClinic) = "" Then Exit Sub
        Try
            Await WebExec("DELETE FROM RDV WHERE num_clinic=@p0 AND num_rdv=@p1", Trim(IdClinic), ValInt(numRDV))
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WebRDVDel : ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Caisse du jour (total versé par praticien et agent) : remplace celle déjà envoyée
    Public Async Function SendCash() As Task(Of Boolean)
        ' IdClinic is "" when Config holds 0 or no number. Val then gives 0, so nothing is sent
        ' and False is returned.
        If Val(IdClinic) = 0 Then Return False
        Try
            ' The date is taken once, so the read, the delete and the inserts all use the same day
            ' even across midnight.
            Dim d = Date.Today
            ' Only non-deleted care rows of the day are counted. A null practitioner or agent
            ' becomes '' so those rows group together.
            Dim t = Await SqlTable("Select ISNULL(med,'') as med, ISNULL(agent,'') as agent, SUM(vers) as total from Soins " &
                                   "where dates=@p0 and del=0 group by med, agent", d)
            Using cn As New MySqlConnection(MySQLSRC2)
                Await cn.OpenAsync()
                ' The earlier rows for this clinic and day are removed first. Then one row per
                ' practitioner and agent pair is inserted on the same connection.
                Await WebCmd(cn, "DELETE FROM caisse WHERE id_clinic=@p0 AND date_caisse=@p1", New Object() {ValInt(IdClinic), d}).ExecuteNonQueryAsync()
                For Each r As DataRow In t.Rows
                    ' A group whose SUM is NULL, because every vers in it is null, is sent as 0.
                    Await WebCmd(cn, "INSERT INTO caisse (id_clinic, date_caisse, med, agent, total) VALUES (@p0, @p1, @p2, @p3, @p4)",
                                 New Object() {ValInt(IdClinic), d, r("med"), r("agent"), If(IsDBNull(r("total")), 0D, CDec(r("total")))}).ExecuteNonQueryAsync()
                Next
            End Using
            Return True
        Catch ex As Exception
            ' Any error, local or remote, returns False without showing a message.
            Return False
        End Try
    End Function
#End Region
End Module
