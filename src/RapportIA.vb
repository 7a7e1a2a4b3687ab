Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Microsoft.ML.OnnxRuntime
Imports Microsoft.ML.OnnxRuntime.Tensors
Imports Newtonsoft.Json.Linq

' Une zone repérée par le modèle local, en pixels de l'image d'origine
Public Class DetectionIA
    ''' <summary>
    ''' Name taken from the model's names list, or "Classe N" when the index has no name.
    ''' </summary>
    Public Classe As String
    ''' <summary>
    ''' Left empty by the detector, and while it is empty the report omits the "Dent" prefix.
    ''' </summary>
    Public Dent As String = ""
    Public X As Single, Y As Single, L As Single, H As Single
    Public Score As Single
End Class

' Détection locale (modèle YOLOv8 ONNX du dossier IA à côté de l'exe) et compte rendu JSON
Public Module RapportIA
    Public ReadOnly CheminModele As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "IA", "dental.onnx")
    ''' <summary>
    ''' Fallback names used when the model has no "names" metadata. The position in the array is the
    ''' class index in the output tensor.
    ''' </summary>
    Public ReadOnly ClassesIA As String() = {"Deep Caries", "Caries", "Periapical Lesion", "Impacted"}
    ''' <summary>
    ''' Intersection-over-union above which a lower-scoring box of the same class is dropped.
    ''' </summary>
    Const SEUIL_NMS As Single = 0.45F

    Public Function AnalyserRadio(imagePath As String, seuil As Single) As List(Of DetectionIA)
        If Not File.Exists(CheminModele) Then Throw New FileNotFoundException("Modèle IA introuvable : " & CheminModele)
        Using session As New InferenceSession(CheminModele)
            Dim entree = session.InputMetadata.First()
            Dim dims = entree.Value.Dimensions
            ' Input dimensions are read as NCHW, so index 2 is the height and index 3 the width. A
            ' dynamic dimension reported as zero or negative falls back to 640.
            Dim th As Integer = If(dims(2) > 0, dims(2), 640), tw As Integer = If(dims(3) > 0, dims(3), 640)
            ' Noms des classes du modèle (métadonnées "names" d'un export YOLOv8) sinon les quatre classes connues
            Dim noms = ClassesIA
            Dim meta As String = Nothing
            If session.ModelMetadata.CustomMetadataMap.TryGetValue("names", meta) Then
                ' Takes every single-quoted string in order of appearance, so {0: 'A', 1: 'B'}
                ' gives A then B.
                Dim ms = Regex.Matches(meta, "'([^']*)'")
                If ms.Count > 0 Then noms = ms.Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
            End If
            Dim ratio As Single, padX As Single, padY As Single, largeur As Integer, hauteur As Integer
            ' ratio, the pads and the source size come back by reference and go unchanged to
            ' DecoderSortie, which needs them to map boxes back onto the original image.
            Dim tenseur = PreparerImage(imagePath, tw, th, ratio, padX, padY, largeur, hauteur)
            Using res = session.Run({NamedOnnxValue.CreateFromTensor(entree.Key, tenseur)})
                Dim sortie = res.First().AsTensor(Of Single)()
                Dim sdims = sortie.Dimensions.ToArray()
                ' The output is read as [1, channels, candidates]: sdims(1) is 4 plus the class
                ' count, and sdims(2) is the number of candidate boxes.
                Return DecoderSortie(sortie.ToArray(), sdims(1), sdims(2), noms, seuil, ratio, padX, padY, largeur, hauteur)
            End Using
        End Using
    End Function

    ' Letterbox de l'image dans l'entrée du modèle (gris 114), RGB normalisé 0-1 en CHW
    Public Function PreparerImage(imagePath As String, tw As Integer, th As Integer, ByRef ratio As Single, ByRef padX As Single, ByRef padY As Single, ByRef largeur As Integer, ByRef hauteur As Integer) As DenseTensor(Of Single)
        Dim data(3 * th * tw - 1) As Single, plan = th * tw
        Using src As New Bitmap(imagePath), bmp As New Bitmap(tw, th, PixelFormat.Format24bppRgb)
            largeur = src.Width : hauteur = src.Height
            ' Example: fitting a 1280x960 image into 640x640 gives ratio min(0.5, 0.667) = 0.5 and
            ' a 640x480 scaled image, with padX 0 and padY 80, so the image is centred between
            ' grey bands.
            ratio = Math.Min(CSng(tw) / largeur, CSng(th) / hauteur)
            Dim nw = CInt(Math.Round(largeur * ratio)), nh = CInt(Math.Round(hauteur * ratio))
            padX = (tw - nw) / 2.0F : padY = (th - nh) / 2.0F
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.FromArgb(114, 114, 114))
                g.InterpolationMode = Drawing2D.InterpolationMode.Bilinear
                g.DrawImage(src, New Rectangle(CInt(Math.Floor(padX)), CInt(Math.Floor(padY)), nw, nh))
            End Using
            Dim bd = bmp.LockBits(New Rectangle(0, 0, tw, th), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            ' GDI+ pads each row, so the stride can exceed tw*3. That is why pixels are addressed
            ' with bd.Stride rather than the width.
            Dim octets(bd.Stride * th - 1) As Byte
            Marshal.Copy(bd.Scan0, octets, 0, octets.Length)
            bmp.UnlockBits(bd)
            For yy = 0 To th - 1
                For xx = 0 To tw - 1
                    Dim i = yy * bd.Stride + xx * 3 ' BGR
                    Dim k = yy * tw + xx
                    ' Bytes are stored as B, G, R, so offset 2 goes to the first (red) plane. Each
                    ' plane holds th*tw values.
                    data(k) = octets(i + 2) / 255.0F
                    data(plan + k) = octets(i + 1) / 255.0F
                    data(2 * plan + k) = octets(i) / 255.0F
                Next
            Next
        End Using
        Return New DenseTensor(Of Single)(data, New Integer() {1, 3, th, tw})
    End Function

    ' Sortie YOLOv8 [1, 4+nc, n] : cx, cy, w, h puis un score par classe, ramenés en pixels de l'image
    Public Function DecoderSortie(sortie As Single(), canaux As Integer, n As Integer, noms As String(), seuil As Single, ratio As Single, padX As Single, padY As Single, largeur As Integer, hauteur As Integer) As List(Of DetectionIA)
        Dim candidats As New List(Of DetectionIA)()
        For j = 0 To n - 1
            Dim meilleure = -1, score = 0.0F
            ' The values are channel-major: channel c of candidate j is at c*n + j. Because the
            ' score starts at 0 and the comparison is strict, a candidate whose class scores are
            ' all zero keeps meilleure at -1 and is skipped.
            For c = 4 To canaux - 1
                If sortie(c * n + j) > score Then score = sortie(c * n + j) : meilleure = c - 4
            Next
            If meilleure < 0 OrElse score < seuil Then Continue For
            ' Undoes the letterbox: with padY 80 and ratio 0.5, a centre at model y 320 becomes
            ' (320 - 80) / 0.5 = 480 in the original image.
            Dim cx = (sortie(j) - padX) / ratio, cy = (sortie(n + j) - padY) / ratio
            Dim w = sortie(2 * n + j) / ratio, h = sortie(3 * n + j) / ratio
            Dim x1 = Math.Max(0, cx - w / 2), y1 = Math.Max(0, cy - h / 2)
            Dim x2 = Math.Min(largeur, cx + w / 2), y2 = Math.Min(hauteur, cy + h / 2)
            ' Boxes left with no area after clamping to the image are dropped.
            If x2 <= x1 OrElse y2 <= y1 Then Continue For
            candidats.Add(New DetectionIA With {.Classe = If(meilleure < noms.Length, noms(meilleure), "Classe " & meilleure), .X = x1, .Y = y1, .L = x2 - x1, .H = y2 - y1, .Score = score})
        Next
        ' Suppression des chevauchements, classe par classe
        Dim retenus As New List(Of DetectionIA)()
        ' Boxes are taken from the highest score down. Each one is kept unless an already kept box
        ' of the same class overlaps it beyond SEUIL_NMS, so boxes of different classes never
        ' suppress each other.
        For Each d In candidats.OrderByDescending(Function(k) k.Score)
            If Not retenus.Any(Function(r) r.Classe = d.Classe AndAlso Recouvrement(r, d) > SEUIL_NMS) Then retenus.Add(d)
        Next
        Return retenus
    End Function

    Private Function Recouvrement(a As DetectionIA, b As DetectionIA) As Single
        Dim iw = Math.Min(a.X + a.L, b.X + b.L) - Math.Max(a.X, b.X), ih = Math.Min(a.Y + a.H, b.Y + b.H) - Math.Max(a.Y, b.Y)
        If iw <= 0 OrElse ih <= 0 Then Return 0
        ' Example: two 10x10 boxes shifted 5 px horizontally give an intersection of 50 over 100 +
        ' 100 - 50 = 150, about 0.33. That is below 0.45, so both are kept.
        Return iw * ih / (a.L * a.H + b.L * b.H - iw * ih)
    End Function

    ' Compte rendu aux clés lues par FrmDentalAI.AfficherCompteRendu, à partir des seules détections locales
    Public Function GenererCompteRenduJson(detections As List(Of DetectionIA)) As String
        Dim caries As New JArray(), abces As New JArray(), incluses As New JArray(), urgences As New JArray(), details As New JArray()
        ' A Nothing list is treated as empty and produces the no-anomaly observation.
        For Each d In If(detections, New List(Of DetectionIA)())
            ' Example: class "Caries" with score 0.874, a box at 12,34 of size 56x78 and no tooth
            ' gives "Carie (confiance 87 %, zone 12,34 56x78 px)".
            Dim txt = If(String.IsNullOrEmpty(d.Dent), "", "Dent " & d.Dent & " : ") & $"{LibelleClasse(d.Classe)} (confiance {CInt(d.Score * 100)} %, zone {CInt(d.X)},{CInt(d.Y)} {CInt(d.L)}x{CInt(d.H)} px)"
            ' Class names other than the four known ones, such as names from model metadata,
            ' appear only in details_par_dent.
            Select Case d.Classe
                Case "Deep Caries", "Caries" : caries.Add(txt)
                Case "Periapical Lesion" : abces.Add(txt)
                Case "Impacted" : incluses.Add(txt)
            End Select
            ' Deep caries and periapical lesions are listed as urgent in addition to their own
            ' category.
            If d.Classe = "Deep Caries" OrElse d.Classe = "Periapical Lesion" Then urgences.Add(txt & " : à contrôler cliniquement")
            details.Add(txt)
        Next
        Dim nb = If(detections Is Nothing, 0, detections.Count)
        ' dents_absentes, implants, dents_devitalisees and couronnes are always written as empty
        ' arrays.
        Dim o As New JObject From {
            {"dents_absentes", New JArray()}, {"implants", New JArray()}, {"dents_devitalisees", New JArray()}, {"couronnes", New JArray()},
            {"dents_incluses", incluses}, {"caries", caries}, {"abces", abces}, {"urgences", urgences}, {"details_par_dent", details},
            {"observations", If(nb = 0, "Aucune anomalie repérée par l'analyse locale.", $"{nb} zone(s) repérée(s) par l'analyse locale ; numérotation des dents à confirmer par le praticien.")}}
        Return o.ToString(Newtonsoft.Json.Formatting.None)
    End Function

    Private Function LibelleClasse(classe As String) As String
        Select Case classe
            Case "Deep Caries" : Return "Carie profonde"
            Case "Caries" : Return "Carie"
            Case "Periapical Lesion" : Return "Lésion périapicale"
            Case "Impacted" : Return "Dent incluse"
        End Select
        ' An unknown class is returned unchanged as its own label.
        Return classe
    End Function
End Module
