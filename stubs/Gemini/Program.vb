' Doublure du service Google Gemini (POST .../models/<modèle>:generateContent) utilisé par FrmDentalAI.
' Écoute sur 127.0.0.1 (port en argument, 8085 par défaut) ; le compte rendu JSON renvoyé décrit
' les vues reçues (nombre, libellés, tailles), sans aucune lecture radiologique réelle.
Imports System.Net
Imports System.Text
Imports System.Text.Encodings.Web
Imports System.Text.Json
Imports System.Text.Json.Nodes
Imports System.Text.RegularExpressions

''' <summary>
''' Unlike the Google service, which requires an API key and generates text with the named model,
''' this listener checks no key and builds its answer only from the request it receives.
''' </summary>
Module Program
    ReadOnly Options As New JsonSerializerOptions With {.Encoder = JavaScriptEncoder.UnsafeRelaxedJsonEscaping}

    Sub Main(args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 8085)
        Dim ecoute As New HttpListener()
        ecoute.Prefixes.Add($"http://127.0.0.1:{port}/")
        ecoute.Start()
        Console.WriteLine($"Doublure Gemini sur http://127.0.0.1:{port}/v1beta")
        Do
            Dim ctx = ecoute.GetContext()
            Try
                Traiter(ctx)
            Catch ex As Exception
                Repondre(ctx, 500, New JsonObject From {{"error", New JsonObject From {{"code", 500}, {"message", ex.Message}}}})
            End Try
        Loop
    End Sub

    Sub Traiter(ctx As HttpListenerContext)
        Dim m = Regex.Match(ctx.Request.Url.AbsolutePath, "/models/([^/:]+):generateContent$")
        If ctx.Request.HttpMethod <> "POST" OrElse Not m.Success Then
            Repondre(ctx, 404, New JsonObject From {{"error", New JsonObject From {{"code", 404}, {"message", "Not found"}}}})
            Return
        End If
        Dim corps As String
        Using lecteur As New IO.StreamReader(ctx.Request.InputStream, Encoding.UTF8)
            corps = lecteur.ReadToEnd()
        End Using
        Dim rapport = Rapporter(JsonNode.Parse(corps), m.Groups(1).Value)
        Console.WriteLine($"{Date.Now:HH:mm:ss} {m.Groups(1).Value} : {corps.Length} octets reçus")
        Dim texte As New JsonObject From {{"text", rapport.ToJsonString(Options)}}
        ' The envelope carries no usageMetadata, which the real generateContent response includes
        ' with its token counts.
        Repondre(ctx, 200, New JsonObject From {
            {"candidates", New JsonArray(New JsonObject From {{"content", New JsonObject From {{"parts", New JsonArray(texte)}, {"role", "model"}}}, {"finishReason", "STOP"}})},
            {"modelVersion", m.Groups(1).Value}})
    End Sub

    ' Compte rendu aux clés lues par AfficherCompteRendu, décrivant la requête reçue
    Function Rapporter(req As JsonNode, modele As String) As JsonObject
        Dim details As New JsonArray(), libelle = "", nbTextes = 0, nbCar = 0, nbVues = 0, total = 0L
        ' Only the first entry of contents is read, so any further turns of a multi-turn request
        ' are ignored.
        For Each part In req("contents")(0)("parts").AsArray()
            If part("text") IsNot Nothing Then
                Dim t = part("text").GetValue(Of String)()
                nbTextes += 1 : nbCar += t.Length
                Dim mt = Regex.Match(t, "^-+\s*(.*?)\s*-+\s*$", RegexOptions.Multiline)
                libelle = If(mt.Success, mt.Groups(1).Value, "")
            ElseIf part("inline_data") IsNot Nothing Then
                Dim octets = Convert.FromBase64String(part("inline_data")("data").GetValue(Of String)())
                Dim l = 0, h = 0
                TailleJpeg(octets, l, h)
                nbVues += 1 : total += octets.Length
                details.Add($"Vue {nbVues}{If(libelle = "", "", " (" & libelle & ")")} : {part("inline_data")("mime_type")} {l} x {h} px, {Math.Ceiling(octets.Length / 1024.0)} Ko")
                libelle = ""
            End If
        Next
        Return New JsonObject From {
            {"dents_absentes", New JsonArray()}, {"implants", New JsonArray()}, {"dents_devitalisees", New JsonArray()},
            {"couronnes", New JsonArray()}, {"dents_incluses", New JsonArray()}, {"caries", New JsonArray()},
            {"abces", New JsonArray()}, {"urgences", New JsonArray()}, {"details_par_dent", details},
            {"observations", $"Réponse du service de remplacement local ({modele}) : {nbVues} vue(s) reçue(s), {Math.Ceiling(total / 1024.0)} Ko d'images, {nbTextes} consigne(s) de {nbCar} caractères. Aucune lecture radiologique réelle."}}
    End Function

    ' Largeur et hauteur lues dans l'en-tête SOF d'un JPEG (0 si introuvable)
    Sub TailleJpeg(b As Byte(), ByRef l As Integer, ByRef h As Integer)
        Dim i = 2
        While i + 9 < b.Length AndAlso b(i) = &HFF
            Dim marqueur = b(i + 1), lg = b(i + 2) * 256 + b(i + 3)
            If marqueur >= &HC0 AndAlso marqueur <= &HCF AndAlso marqueur <> &HC4 AndAlso marqueur <> &HC8 AndAlso marqueur <> &HCC Then
                h = b(i + 5) * 256 + b(i + 6) : l = b(i + 7) * 256 + b(i + 8)
                Return
            End If
            i += 2 + lg
        End While
    End Sub

    Sub Repondre(ctx As HttpListenerContext, code As Integer, json As JsonObject)
        Dim octets = Encoding.UTF8.GetBytes(json.ToJsonString(Options))
        ctx.Response.StatusCode = code
        ctx.Response.ContentType = "application/json; charset=utf-8"
        ctx.Response.OutputStream.Write(octets, 0, octets.Length)
        ctx.Response.Close()
    End Sub
End Module
