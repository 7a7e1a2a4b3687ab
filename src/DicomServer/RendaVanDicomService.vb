Imports System.Data.SqlClient
Imports System.IO
Imports System.Net.Sockets

Namespace DicomServer

    ''' <summary>
    ''' Une association DICOM (couche haute sur TCP) et les services C-ECHO, C-STORE et C-FIND (Modality Worklist).
    ''' </summary>
    Public Class RendaVanDicomService

        ''' <summary>Chaque transaction, levé sur le thread de l'association.</summary>
        Public Shared Event OnLogMessage As EventHandler(Of DicomLogEventArgs)
        ''' <summary>Une image vient d'être enregistrée.</summary>
        Public Shared Event OnRadioRecue As EventHandler(Of DicomLogEventArgs)

        ''' <summary>
        ''' Supported abstract syntaxes: verification, worklist, and any storage class whose UID
        ''' starts with the UidStockage prefix, trailing dot included.
        ''' </summary>
        Private Const UidVerification As String = "1.2.840.10008.1.1"
        Private Const UidWorklist As String = "1.2.840.10008.5.1.4.31"
        Private Const UidStockage As String = "1.2.840.10008.5.1.4.1.1." ' racine des classes de stockage
        ''' <summary>
        ''' Sent in the A-ASSOCIATE-AC user information and written into the file meta header of
        ''' every stored image.
        ''' </summary>
        Private Const UidImplementation As String = "2.25.14693305290997920787679421986613542234"
        Private Const NomImplementation As String = "FENNEDEX_DICOM"

        Private ReadOnly client As TcpClient
        Private ReadOnly ns As NetworkStream
        Private ReadOnly aeTitle As String
        ''' <summary>
        ''' Calling AE title, set in Associer; it is used in log messages, in stored meta headers
        ''' and as the scheduled station AE of worklist responses.
        ''' </summary>
        Private appelant As String = ""
        ''' <summary>
        ''' Peer maximum PDU length from user info sub-item &amp;H51; 0 means none was given, and
        ''' EnvoyerDonnees then falls back to 16384-byte fragments.
        ''' </summary>
        Private maxPdu As Integer = 0
        ''' <summary>
        ''' Storage folder cached by DossierStockage; Nothing until the first C-STORE of this
        ''' association.
        ''' </summary>
        Private dossier As String
        ' Contextes acceptés : identifiant → (syntaxe abstraite, syntaxe de transfert)
        Private ReadOnly contextes As New Dictionary(Of Byte, String())

        ''' <summary>
        ''' One instance per accepted TCP client; Traiter is then called once and disposes the
        ''' client when the association ends.
        ''' </summary>
        Friend Sub New(c As TcpClient, ae As String)
            client = c
            ns = c.GetStream()
            aeTitle = ae
        End Sub

        ''' <summary>
        ''' The events are Shared, so handlers get Nothing as sender and run on the association
        ''' thread; an exception from a handler is swallowed so the association goes on.
        ''' </summary>
        Private Shared Sub Journal(type As String, ae As String, msg As String, Optional radio As Boolean = False)
            Dim e As New DicomLogEventArgs With {.TypeAction = type, .DateHeure = DateTime.Now, .CallingAE = ae, .Message = msg}
            Try
                RaiseEvent OnLogMessage(Nothing, e)
                If radio Then RaiseEvent OnRadioRecue(Nothing, e)
            Catch
            End Try
        End Sub

#Region "Couche haute (PDU)"

        ''' <summary>
        ''' The first PDU must be an A-ASSOCIATE-RQ (type 1), otherwise A-ABORT is sent; after
        ''' acceptance, PDUs are processed until release, abort, an unexpected type or a closed
        ''' socket ends the loop.
        ''' </summary>
        Friend Sub Traiter()
            Try
                Using client
                    Dim pdu As Byte() = Nothing
                    If LirePdu(pdu) <> 1 Then EnvoyerPdu(7, {0, 0, 0, 0}) : Return
                    If Not Associer(pdu) Then Return
                    ' Fragments of a command and of its data set accumulate in separate buffers
                    ' across PDVs and PDUs until the last-fragment bit is seen.
                    Dim cmdBuf As New MemoryStream, dsBuf As New MemoryStream
                    Dim cmd As Dictionary(Of Integer, Byte()) = Nothing
                    Do
                        Select Case LirePdu(pdu)
                            Case 4 ' P-DATA-TF : suite de PDV
                                Dim p As Integer = 0
                                While p + 6 <= pdu.Length
                                    ' PDV layout: 4-byte big-endian length covering the context
                                    ' id, the header byte and the data; header bit 0 marks a
                                    ' command, bit 1 the last fragment, e.g. 3 is a final command
                                    ' fragment, 0 a non-final data fragment.
                                    Dim lg As Integer = LireBE32(pdu, p), pc As Byte = pdu(p + 4), mch As Byte = pdu(p + 5)
                                    Dim cible As MemoryStream = If((mch And 1) <> 0, cmdBuf, dsBuf)
                                    ' lg - 2 leaves out the context id and header byte; p then
                                    ' moves past the 4-byte length field and the lg bytes it
                                    ' counts.
                                    cible.Write(pdu, p + 6, lg - 2)
                                    p += 4 + lg
                                    If (mch And 2) = 0 Then Continue While
                                    If (mch And 1) <> 0 Then
                                        cmd = LireElements(cmdBuf.ToArray(), 0, CInt(cmdBuf.Length), False)
                                        cmdBuf.SetLength(0)
                                        ' Command data set type &H101 means no data set follows;
                                        ' otherwise cmd is kept until the last data set fragment
                                        ' arrives.
                                        If ValeurUS(cmd, &H800) <> &H101 Then Continue While ' un jeu de données suit
                                        Executer(pc, cmd, Nothing)
                                    ElseIf cmd IsNot Nothing Then
                                        Executer(pc, cmd, dsBuf.ToArray())
                                        dsBuf.SetLength(0)
                                    End If
                                    ' Cleared after each executed message so a later data set
                                    ' cannot be paired with a command already handled.
                                    cmd = Nothing
                                End While
                            Case 5 ' A-RELEASE-RQ → A-RELEASE-RP
                                EnvoyerPdu(6, {0, 0, 0, 0})
                                Return
                            Case 7 ' A-ABORT
                                Journal("ABORT", appelant, "Association interrompue par l'appareil.")
                                Return
                            Case Else
                                EnvoyerPdu(7, {0, 0, 2, 2}) ' PDU inattendue
                                Return
                        End Select
                    Loop
                End Using
            Catch ex As Exception
                ' EndOfStreamException marks an expected end: the peer closing the socket in
                ' LireOctets, or an unknown DIMSE command after Executer sent its abort.
                If Not TypeOf ex Is EndOfStreamException Then Journal("ERROR", appelant, "Association : " & ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Lit A-ASSOCIATE-RQ et répond AC (contextes acceptés ou refusés un à un) ou RJ (AE appelé inconnu).
        ''' </summary>
        Private Function Associer(rq As Byte()) As Boolean
            ' Called and calling AE titles are 16-byte space-padded fields at body offsets 4 and
            ' 20; the called title must equal aeTitle exactly once trimmed.
            Dim appele As String = Text.Encoding.ASCII.GetString(rq, 4, 16).Trim()
            appelant = Text.Encoding.ASCII.GetString(rq, 20, 16).Trim()
            If appele <> aeTitle Then
                EnvoyerPdu(3, {0, 1, 1, 7}) ' rejet permanent, utilisateur, AE appelé non reconnu
                Journal("ERROR", appelant, "Association refusée : AE appelé """ & appele & """ inconnu.")
                Return False
            End If
            Dim rep As New List(Of Byte)
            ' The AC body starts with protocol version 1 and reserved bytes, echoes the 64 bytes
            ' of AE titles and reserved field, then the &H10 application context item.
            rep.AddRange({0, 1, 0, 0})
            rep.AddRange(rq.Skip(4).Take(64)) ' AE appelé, AE appelant, réservé
            rep.AddRange(Item(&H10, Text.Encoding.ASCII.GetBytes("1.2.840.10008.3.1.1.1")))
            ' Variable items start at body offset 68, each with a type, a reserved byte and a
            ' 2-byte big-endian length, so p + 4 + lg reaches the next item.
            Dim p As Integer = 68
            While p + 4 <= rq.Length
                Dim type As Byte = rq(p), lg As Integer = CInt(rq(p + 2)) << 8 Or rq(p + 3)
                If type = &H20 Then
                    ' Contexte de présentation : syntaxe abstraite puis syntaxes de transfert proposées
                    Dim id As Byte = rq(p + 4), abstraite As String = "", ts As New List(Of String)
                    ' Sub-items start after the 4-byte item header plus the context id and 3
                    ' reserved bytes; &H30 holds the abstract syntax, &H40 each proposed transfer
                    ' syntax.
                    Dim q As Integer = p + 8
                    While q < p + 4 + lg
                        Dim st As Byte = rq(q), sl As Integer = CInt(rq(q + 2)) << 8 Or rq(q + 3)
                        Dim uid As String = Text.Encoding.ASCII.GetString(rq, q + 4, sl).TrimEnd(ChrW(0), " "c)
                        If st = &H30 Then abstraite = uid Else If st = &H40 Then ts.Add(uid)
                        q += 4 + sl
                    End While
                    ' The first proposed syntax that is implicit or explicit little endian wins,
                    ' in the order the peer proposed; all others are ignored.
                    Dim choisie As String = ts.FirstOrDefault(Function(t) t = TsImplicite OrElse t = TsExplicite)
                    Dim resultat As Byte = 0
                    ' Only accepted contexts enter contextes, so Executer aborts when data arrives
                    ' on a refused context id.
                    If Not (abstraite = UidVerification OrElse abstraite = UidWorklist OrElse abstraite.StartsWith(UidStockage)) Then
                        resultat = 3 ' syntaxe abstraite non prise en charge
                    ElseIf choisie Is Nothing Then
                        resultat = 4 ' syntaxes de transfert non prises en charge
                    Else
                        contextes(id) = {abstraite, choisie}
                    End If
                    Dim ctx As New List(Of Byte) From {id, 0, resultat, 0}
                    ' A refused context still carries a transfer syntax item, implicit by default
                    ' when none was chosen.
                    ctx.AddRange(Item(&H40, Text.Encoding.ASCII.GetBytes(If(choisie, TsImplicite))))
                    rep.AddRange(Item(&H21, ctx.ToArray()))
                ElseIf type = &H50 Then
                    ' Informations utilisateur : longueur maximale des PDU de l'appareil
                    Dim q As Integer = p + 4
                    While q < p + 4 + lg
                        Dim sl As Integer = CInt(rq(q + 2)) << 8 Or rq(q + 3)
                        ' Only the maximum length sub-item is kept; other user info sub-items are
                        ' skipped using their length.
                        If rq(q) = &H51 Then maxPdu = LireBE32(rq, q + 4)
                        q += 4 + sl
                    End While
                End If
                p += 4 + lg
            End While
            Dim ui As New List(Of Byte)
            ' Announces 65536 bytes as this side's maximum PDU length, then the implementation UID
            ' and name.
            ui.AddRange(Item(&H51, BE32(65536)))
            ui.AddRange(Item(&H52, Text.Encoding.ASCII.GetBytes(UidImplementation)))
            ui.AddRange(Item(&H55, Text.Encoding.ASCII.GetBytes(NomImplementation)))
            rep.AddRange(Item(&H50, ui.ToArray()))
            EnvoyerPdu(2, rep.ToArray())
            Return True
        End Function

        ''' <summary>
        ''' PDU header: type byte, reserved byte and a 4-byte big-endian body length; the whole body
        ''' is read before the type is returned.
        ''' </summary>
        Private Function LirePdu(ByRef corps As Byte()) As Byte
            Dim h As Byte() = LireOctets(6)
            corps = LireOctets(LireBE32(h, 2))
            Return h(0)
        End Function

        ''' <summary>
        ''' Read may return fewer bytes than asked, so it loops until n bytes arrive; a return of 0
        ''' means the peer closed, which Traiter treats as a normal end.
        ''' </summary>
        Private Function LireOctets(n As Integer) As Byte()
            Dim b(n - 1) As Byte, p As Integer = 0
            While p < n
                Dim r As Integer = ns.Read(b, p, n - p)
                If r <= 0 Then Throw New EndOfStreamException()
                p += r
            End While
            Return b
        End Function

        Private Sub EnvoyerPdu(type As Byte, corps As Byte())
            Dim b As New List(Of Byte) From {type, 0}
            b.AddRange(BE32(corps.Length))
            b.AddRange(corps)
            ns.Write(b.ToArray(), 0, b.Count)
        End Sub

        ' Envoie un message (commande ou jeu de données) en PDV découpés selon la taille maximale de l'appareil
        Private Sub EnvoyerDonnees(pc As Byte, data As Byte(), commande As Boolean)
            ' Each PDV takes 6 bytes of the PDU body (length, context id, header), so a fragment
            ' carries maxPdu - 6 bytes, e.g. with maxPdu 16384 a 40000-byte data set goes out as
            ' 16378, 16378 and 7244 bytes.
            Dim taille As Integer = If(maxPdu > 6, maxPdu - 6, 16384), p As Integer = 0
            ' Do...Loop While sends at least one PDV, so an empty message still goes out as a
            ' single last fragment.
            Do
                Dim n As Integer = Math.Min(taille, data.Length - p)
                Dim corps As New List(Of Byte)(BE32(n + 2))
                corps.Add(pc)
                ' Header byte: bit 0 for a command, bit 1 on the fragment that reaches the end of
                ' data.
                corps.Add(CByte(If(commande, 1, 0) Or If(p + n >= data.Length, 2, 0)))
                corps.AddRange(data.Skip(p).Take(n))
                EnvoyerPdu(4, corps.ToArray())
                p += n
            Loop While p < data.Length
        End Sub

        ''' <summary>
        ''' Item with a 2-byte big-endian length, so val must stay under 65536 bytes.
        ''' </summary>
        Private Shared Function Item(type As Byte, val As Byte()) As Byte()
            Dim b As New List(Of Byte) From {type, 0, CByte(val.Length >> 8 And 255), CByte(val.Length And 255)}
            b.AddRange(val)
            Return b.ToArray()
        End Function

        ''' <summary>
        ''' Most significant byte first, the byte order of PDU and PDV headers, unlike the
        ''' little-endian DICOM elements.
        ''' </summary>
        Private Shared Function BE32(v As Integer) As Byte()
            Return {CByte(v >> 24 And 255), CByte(v >> 16 And 255), CByte(v >> 8 And 255), CByte(v And 255)}
        End Function

        Private Shared Function LireBE32(b As Byte(), p As Integer) As Integer
            Return CInt(b(p)) << 24 Or CInt(b(p + 1)) << 16 Or CInt(b(p + 2)) << 8 Or b(p + 3)
        End Function

#End Region

#Region "DIMSE"

        ''' <summary>
        ''' Command elements: &amp;H110 message ID, &amp;H2 affected SOP class UID, &amp;H100
        ''' command field, all decoded as implicit VR.
        ''' </summary>
        Private Sub Executer(pc As Byte, cmd As Dictionary(Of Integer, Byte()), ds As Byte())
            Dim id As Integer = ValeurUS(cmd, &H110), classe As String = Texte(cmd, &H2)
            ' Data on a context id that was not accepted aborts the association.
            If Not contextes.ContainsKey(pc) Then EnvoyerPdu(7, {0, 0, 2, 0}) : Return
            ' Data sets are decoded in the syntax negotiated for their context, while commands are
            ' always implicit.
            Dim expl As Boolean = contextes(pc)(1) = TsExplicite
            Select Case ValeurUS(cmd, &H100)
                Case &H30 ' C-ECHO
                    Repondre(pc, &H8030, id, classe, 0, Nothing)
                    Journal("C-ECHO", appelant, "Test de connexion (C-ECHO) réussi.")
                Case &H1 ' C-STORE
                    Stocker(pc, id, classe, Texte(cmd, &H1000), ds, expl)
                Case &H20 ' C-FIND
                    Chercher(pc, id, classe, ds, expl)
                ' Nothing to cancel: Chercher sends every response before the next PDU is read.
                Case &HFFF ' C-CANCEL : les réponses sont déjà toutes parties
                Case Else
                    EnvoyerPdu(7, {0, 0, 2, 0})
                    Throw New EndOfStreamException()
            End Select
        End Sub

        ' Réponse DIMSE : commande en VR implicite, suivie du jeu de données s'il y en a un
        Private Sub Repondre(pc As Byte, champ As Integer, id As Integer, classe As String, statut As Integer, instance As String, Optional ds As Byte() = Nothing)
            ' Elements go into m first because the command group length (tag 0), written before
            ' them, must hold their byte count.
            Dim m As New MemoryStream
            EcrireTexte(m, &H2, "UI", classe, False)
            EcrireUS(m, &H100, champ)
            EcrireUS(m, &H120, id)
            ' &H101 tells the peer no data set follows; 0 announces the data set sent right after
            ' the command.
            EcrireUS(m, &H800, If(ds Is Nothing, &H101, 0))
            EcrireUS(m, &H900, statut)
            If instance IsNot Nothing Then EcrireTexte(m, &H1000, "UI", instance, False)
            Dim c As New MemoryStream
            EcrireElement(c, 0, "UL", BitConverter.GetBytes(CUInt(m.Length)), False)
            m.WriteTo(c)
            EnvoyerDonnees(pc, c.ToArray(), True)
            If ds IsNot Nothing Then EnvoyerDonnees(pc, ds, False)
        End Sub

        ''' <summary>
        ''' C-STORE : fichier DICOM (préambule, DICM, méta-informations, jeu de données tel que reçu)
        ''' dans &lt;dossier&gt;\&lt;ID patient&gt;\DICOM\&lt;UID instance&gt;.dcm
        ''' </summary>
        Private Sub Stocker(pc As Byte, id As Integer, classe As String, instance As String, ds As Byte(), expl As Boolean)
            ' Parse errors are ignored so the data set is still saved, then under SansID with an
            ' empty name.
            Try
                Dim d As Dictionary(Of Integer, Byte()) = Nothing
                Try
                    d = LireElements(ds, 0, ds.Length, expl)
                Catch
                End Try
                Dim patId As String = Texte(d, &H100020), nom As String = Texte(d, &H100010).Replace("^", " ").Trim()
                ' Characters invalid in file names are removed from the patient ID, e.g. "A/12"
                ' becomes "A12".
                Dim sousDossier As String = String.Concat(patId.Split(Path.GetInvalidFileNameChars()))
                Dim rep As String = Path.Combine(DossierStockage(), If(sousDossier = "", "SansID", sousDossier), "DICOM")
                Directory.CreateDirectory(rep)
                ' The instance UID is the file name, so an instance received twice overwrites its
                ' file (FileMode.Create).
                Dim fichier As String = Path.Combine(rep, instance & ".dcm")
                Dim meta As New MemoryStream
                ' Meta elements are always explicit VR whatever was negotiated; &H20010 records
                ' the negotiated syntax so readers can decode the data set bytes written unchanged
                ' after them.
                EcrireElement(meta, &H20001, "OB", {0, 1}, True)
                EcrireTexte(meta, &H20002, "UI", classe, True)
                EcrireTexte(meta, &H20003, "UI", instance, True)
                EcrireTexte(meta, &H20010, "UI", contextes(pc)(1), True)
                EcrireTexte(meta, &H20012, "UI", UidImplementation, True)
                EcrireTexte(meta, &H20013, "SH", NomImplementation, True)
                EcrireTexte(meta, &H20016, "AE", appelant, True)
                Using f As New FileStream(fichier, FileMode.Create)
                    ' 128-byte zero preamble, then the "DICM" marker, as the file format requires.
                    f.Write(New Byte(127) {}, 0, 128)
                    f.Write(Text.Encoding.ASCII.GetBytes("DICM"), 0, 4)
                    ' The group length must hold the size of the meta elements, which is why meta
                    ' is built before the file is opened.
                    EcrireElement(f, &H20000, "UL", BitConverter.GetBytes(CUInt(meta.Length)), True)
                    meta.WriteTo(f)
                    f.Write(ds, 0, ds.Length)
                End Using
                Repondre(pc, &H8001, id, classe, 0, instance)
                Journal("C-STORE", appelant, "Image reçue : " & nom & " (ID " & patId & ") → " & fichier, True)
            Catch ex As Exception
                Repondre(pc, &H8001, id, classe, &HA700, instance) ' ressources insuffisantes
                Journal("ERROR", appelant, "C-STORE : enregistrement impossible : " & ex.Message)
            End Try
        End Sub

        ' DiComConfig.DossierStockage s'il est renseigné, sinon \\<Serveur>\Fennedex\Documents (lu une fois par association)
        Private Function DossierStockage() As String
            ' The default share is set before the query, so a database failure or an empty setting
            ' keeps it; the result is cached for the rest of the association.
            If dossier IsNot Nothing Then Return dossier
            dossier = "\\" & PublicVar.ServerName & "\Fennedex\Documents"
            Try
                Using con As New SqlConnection(PublicVar.DataSRC)
                    con.Open()
                    Using cmd As New SqlCommand("SELECT TOP 1 DossierStockage FROM DiComConfig", con)
                        Dim v As String = If(cmd.ExecuteScalar(), "").ToString().Trim()
                        If v <> "" Then dossier = v
                    End Using
                End Using
            Catch
            End Try
            Return dossier
        End Function

        ''' <summary>
        ''' C-FIND Modality Worklist : une réponse en attente par patient dont le nom et le code répondent
        ''' aux clés PatientName / PatientID (jokers * et ?), puis le statut final.
        ''' </summary>
        Private Sub Chercher(pc As Byte, id As Integer, classe As String, ds As Byte(), expl As Boolean)
            ' Keys become SQL LIKE patterns: * to %, ? to _, and ^ name separators to spaces, e.g.
            ' "DUP*" becomes "DUP%".
            Dim d As Dictionary(Of Integer, Byte()) = LireElements(ds, 0, ds.Length, expl)
            Dim nom As String = Texte(d, &H100010).Replace("^", " ").Trim().Replace("*", "%").Replace("?", "_")
            Dim code As String = Texte(d, &H100020).Replace("*", "%").Replace("?", "_")
            Dim modalite As String = ""
            ' The modality of the first scheduled step item in the query is echoed in every
            ' response.
            If d.ContainsKey(&H400100) Then
                Dim items = LireItems(d(&H400100), 0, d(&H400100).Length, expl)
                If items.Count > 0 Then modalite = Texte(items(0), &H80060)
            End If
            Dim n As Integer = 0
            Try
                Dim sql As String = "SELECT code, patient, ddn, sexe FROM Patient WHERE 1=1"
                ' An empty or all-wildcard key adds no filter, so a query without keys returns
                ' every patient; both parameters are added even when the SQL does not use them.
                If nom.Trim("%"c) <> "" Then sql &= " AND patient LIKE @nom"
                ' The code is cast to text so LIKE can match it.
                If code.Trim("%"c) <> "" Then sql &= " AND CAST(code AS NVARCHAR(20)) LIKE @code"
                Using con As New SqlConnection(PublicVar.DataSRC)
                    con.Open()
                    Using cmd As New SqlCommand(sql & " ORDER BY patient", con)
                        cmd.Parameters.AddWithValue("@nom", nom)
                        cmd.Parameters.AddWithValue("@code", code)
                        Using dr As SqlDataReader = cmd.ExecuteReader()
                            While dr.Read()
                                ' Each matching row is sent at once as a pending response (&HFF00)
                                ' carrying its data set, while the reader is still open.
                                Repondre(pc, &H8020, id, classe, &HFF00, Nothing, ReponseWorklist(dr, modalite, expl))
                                n += 1
                            End While
                        End Using
                    End Using
                End Using
            Catch ex As Exception
                ' On failure, pending responses already sent stand and this failure status ends
                ' the query; Return skips the success status and log.
                Repondre(pc, &H8020, id, classe, &HC001, Nothing) ' traitement impossible
                Journal("ERROR", appelant, "C-FIND : " & ex.Message)
                Return
            End Try
            ' Final success status, with no data set.
            Repondre(pc, &H8020, id, classe, 0, Nothing)
            Journal("C-FIND", appelant, "Worklist : " & n & " patient(s) envoyé(s) (nom """ & Texte(d, &H100010) & """, ID """ & Texte(d, &H100020) & """).")
        End Sub

        Private Function ReponseWorklist(dr As IDataRecord, modalite As String, expl As Boolean) As Byte()
            Dim m As New MemoryStream
            Dim ddn As String = If(IsDBNull(dr("ddn")), "", CDate(dr("ddn")).ToString("yyyyMMdd"))
            Dim sexe As String = If(dr("sexe"), "").ToString().Trim()
            ' Sex normalised: "M" or "1" gives M, empty stays empty, any other value gives F.
            sexe = If(sexe = "M" OrElse sexe = "1", "M", If(sexe = "", "", "F"))
            EcrireTexte(m, &H80005, "CS", "ISO_IR 100", expl)
            EcrireTexte(m, &H100010, "PN", dr("patient").ToString().Trim(), expl)
            EcrireTexte(m, &H100020, "LO", dr("code").ToString(), expl)
            ' String comparison: a date before 1754 is sent empty, e.g. "17530101" < "1754" is
            ' true.
            EcrireTexte(m, &H100030, "DA", If(ddn < "1754", "", ddn), expl)
            EcrireTexte(m, &H100040, "CS", sexe, expl)
            ' Étape programmée : aujourd'hui, sur l'appareil qui interroge
            Dim etape As New MemoryStream
            EcrireTexte(etape, &H80060, "CS", modalite, expl)
            EcrireTexte(etape, &H400001, "AE", appelant, expl)
            EcrireTexte(etape, &H400002, "DA", DateTime.Today.ToString("yyyyMMdd"), expl)
            Dim item As New MemoryStream
            ' The item header is written implicit (tag and 4-byte length, empty VR unused) as item
            ' headers have no VR, and the sequence gets a defined length.
            EcrireElement(item, &HFFFEE000, "", etape.ToArray(), False)
            EcrireElement(m, &H400100, "SQ", item.ToArray(), expl)
            Return m.ToArray()
        End Function

#End Region

    End Class

End Namespace
