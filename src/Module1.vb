Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

' Accès aux données, utilitaires généraux et recherches métier.
Public Module Module1

#Region "Accès aux données"
    ' Ferme le lecteur et la connexion précédents, puis exécute la requête dans RD.
    Public Sub Conn(dataSource As String, sql As String)
        CloseConn()
        con = New SqlConnection(dataSource)
        con.Open()
        CMD = New SqlCommand(sql, con) With {.CommandTimeout = 300}
        RD = CMD.ExecuteReader()
    End Sub

    ' Ouvre con et prépare CMD sans l'exécuter (adapter, paramètres ou ExecuteReader ensuite).
    Public Sub ConnDT(dataSource As String, sql As String)
        CloseConn()
        con = New SqlConnection(dataSource)
        con.Open()
        CMD = New SqlCommand(sql, con) With {.CommandTimeout = 300}
    End Sub

    ' Exécute un lot sans résultat puis ferme.
    Public Sub ConnQ(dataSource As String, sql As String)
        Using cn As New SqlConnection(dataSource), cm As New SqlCommand(sql, cn) With {.CommandTimeout = 300}
            cn.Open()
            cm.ExecuteNonQuery()
        End Using
    End Sub

    ' Version OLE DB de ConnDT pour l'import Access.
    Public Sub ConnAc(dataSource As String, sql As String)
        If conAc IsNot Nothing Then conAc.Close()
        conAc = New OleDbConnection(dataSource)
        conAc.Open()
        CmdAc = New OleDbCommand(sql, conAc)
    End Sub

    Private Sub CloseConn()
        Try
            If RD IsNot Nothing AndAlso Not RD.IsClosed Then RD.Close()
            If con IsNot Nothing Then con.Close()
        Catch
        End Try
    End Sub

    ' Première valeur d'une requête paramétrée (Nothing si aucune ligne)
    Private Function Scalar(sql As String, ParamArray prm() As Object) As Object
        Using cn As New SqlConnection(DataSRC), cm As New SqlCommand(sql, cn)
            For i = 0 To prm.Length - 1 Step 2
                cm.Parameters.AddWithValue(CStr(prm(i)), prm(i + 1))
            Next
            cn.Open()
            Dim v = cm.ExecuteScalar()
            Return If(IsDBNull(v), Nothing, v)
        End Using
    End Function
#End Region

#Region "Nombres et textes"
    ' Nombre d'un texte formaté "#,##" ou d'une valeur de la base, sans séparateurs de milliers.
    Public Function RepINT(value As Object) As Double
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        If Not TypeOf value Is String Then
            Try
                Return Convert.ToDouble(value)
            Catch
                Return 0
            End Try
        End If
        Dim s = Regex.Replace(CStr(value).Replace(CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, ""), "\s", "")
        Dim d As Double
        If Double.TryParse(s, NumberStyles.Float, CultureInfo.CurrentCulture, d) Then Return d
        If Double.TryParse(s.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
        Return Val(s)
    End Function

    ' Entier tolérant: 0 pour "" ou un texte non numérique.
    Public Function ValInt(value As Object) As Integer
        Dim d = RepINT(value)
        If d > Integer.MaxValue OrElse d < Integer.MinValue Then Return 0
        Return CInt(d)
    End Function

    ' Décimal tolérant d'un prix (virgule ou point).
    Public Function ValDec(value As Object) As Decimal
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        If Not TypeOf value Is String Then Return CDec(RepINT(value))
        Dim s = Regex.Replace(CStr(value), "\s", "")
        ' Avec virgule et point, le premier des deux sépare les milliers
        If s.Contains(",") AndAlso s.Contains(".") Then s = s.Replace(If(s.IndexOf(","c) < s.IndexOf("."c), ",", "."), "")
        Dim d As Decimal
        If Decimal.TryParse(s.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
        Return CDec(Val(s.Replace(",", ".")))
    End Function

    ' Nettoie un nom ou un texte de recherche (espaces). Les apostrophes restent.
    Public Function Rep(text As String) As String
        If text Is Nothing Then Return ""
        Return Regex.Replace(text, "\s+", " ").Trim()
    End Function

    Private ReadOnly Unites() As String = {"", "un", "deux", "trois", "quatre", "cinq", "six", "sept", "huit", "neuf", "dix",
        "onze", "douze", "treize", "quatorze", "quinze", "seize", "dix-sept", "dix-huit", "dix-neuf"}
    Private ReadOnly Dizaines() As String = {"", "", "vingt", "trente", "quarante", "cinquante", "soixante", "", "quatre-vingt", ""}

    Private Function Lt100(n As Integer) As String
        If n < 20 Then Return Unites(n)
        Dim t = n \ 10, u = n Mod 10
        If t = 7 OrElse t = 9 Then t -= 1 : u += 10
        If u = 0 Then Return Dizaines(t) & If(t = 8, "s", "")
        If (u = 1 OrElse u = 11) AndAlso t < 8 Then Return Dizaines(t) & " et " & Unites(u)
        Return Dizaines(t) & "-" & Unites(u)
    End Function

    ' pluriel = False devant "mille" (deux cent mille, quatre-vingt mille)
    Private Function Lt1000(n As Integer, pluriel As Boolean) As String
        Dim c = n \ 100, r = n Mod 100
        Dim s = If(c = 0, "", If(c = 1, "cent", Unites(c) & " cent"))
        If r = 0 Then Return s & If(c > 1 AndAlso pluriel, "s", "")
        Dim t = If(r = 80 AndAlso Not pluriel, "quatre-vingt", Lt100(r))
        Return If(s = "", t, s & " " & t)
    End Function

    ' Montant en lettres (factures): 1250 -> "mille deux cent cinquante"
    Public Function NBLT(n As Long) As String
        If n = 0 Then Return "zéro"
        If n < 0 Then Return "moins " & NBLT(-n)
        Dim p As New List(Of String)
        Dim mrd = n \ 1000000000L, mio = CInt((n \ 1000000) Mod 1000), k = CInt((n \ 1000) Mod 1000), r = CInt(n Mod 1000)
        If mrd > 0 Then p.Add(NBLT(mrd) & If(mrd > 1, " milliards", " milliard"))
        If mio > 0 Then p.Add(Lt1000(mio, True) & If(mio > 1, " millions", " million"))
        If k > 0 Then p.Add(If(k = 1, "mille", Lt1000(k, False) & " mille"))
        If r > 0 Then p.Add(Lt1000(r, True))
        Return String.Join(" ", p)
    End Function

    ' Créneau d'une demi-heure en "HH:mm": NH 16 = 08:00 (comme FrmRDV.GetTimeFromNH)
    Public Function GetHeure(nh As Integer) As String
        Return Date.Today.AddMinutes(nh * 30).ToString("HH:mm")
    End Function

    ' Libellé du type de soin (ListSoin.types / Soins.typess)
    Public Function TypeAct(code As String) As String
        If Not IsNumeric(code) Then Return code
        Select Case CInt(code)
            Case 0 : Return "Soins"
            Case 1 : Return "Prothèse"
            Case 2 : Return "Chirurgie"
            Case 3 : Return "ODF"
            Case 4 : Return "Radiologie"
            Case 5 : Return "Extra"
            Case 6 : Return "Rendez-vous"
            Case Else : Return code
        End Select
    End Function

    Private ReadOnly Alea As New Random()
    ' Code application à 6 chiffres, jamais de 0 en tête (garde 6 chiffres après CInt)
    Public Function GenererCode6Chiffres() As String
        SyncLock Alea
            Return Alea.Next(100000, 1000000).ToString()
        End SyncLock
    End Function
#End Region

#Region "Interface, dossiers, processus"
    ' Coins arrondis pour un bouton ou une image
    Public Sub RoundButton(ctrl As Control)
        Dim d = Math.Min(20, Math.Min(ctrl.Width, ctrl.Height))
        If d < 2 Then Exit Sub
        Dim G As New GraphicsPath
        G.StartFigure()
        G.AddArc(0, 0, d, d, 180, 90)
        G.AddArc(ctrl.Width - d, 0, d, d, 270, 90)
        G.AddArc(ctrl.Width - d, ctrl.Height - d, d, d, 0, 90)
        G.AddArc(0, ctrl.Height - d, d, d, 90, 90)
        G.CloseFigure()
        ctrl.Region = New Region(G)
    End Sub

    ' Crée le dossier du partage s'il manque; sans erreur si le partage est injoignable
    Public Sub TestFolder(path As String)
        Try
            If Not Directory.Exists(path) Then Directory.CreateDirectory(path)
        Catch
        End Try
    End Sub

    Public Function IsPrinterInstalled(printerName As String) As Boolean
        If String.IsNullOrEmpty(printerName) Then Return False
        For Each p As String In Printing.PrinterSettings.InstalledPrinters
            If p = printerName Then Return True
        Next
        Return False
    End Function

    Public Function IfProgramOpen(processName As String) As Boolean
        Return Process.GetProcessesByName(processName).Length > 0
    End Function

    ' Ouvre un document avec le programme associé. Sous Linux, Process.Start d'un document lève
    ' « Access denied » (Mono 6.8, même avec xdg-open) : le document est confié à xdg-open.
    Public Sub OuvrirDocument(chemin As String)
        If Environment.OSVersion.Platform <> PlatformID.Unix Then
            Process.Start(chemin)
        Else
            Process.Start(New ProcessStartInfo("xdg-open", """" & chemin.Replace("\", "/") & """") With {.UseShellExecute = False})
        End If
    End Sub

    ' Lance adb (fenêtre cachée), attend la fin et rend sa sortie
    Public Function RunADB(adbPath As String, arguments As String) As String
        ' Mono (Unix) découpe les arguments comme un shell : les apostrophes vont telles quelles au shell de l'appareil
        If Environment.OSVersion.Platform = PlatformID.Unix Then arguments = arguments.Replace("'", "\'")
        Dim psi As New ProcessStartInfo(adbPath, arguments) With {
            .UseShellExecute = False, .CreateNoWindow = True, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(psi)
            Dim o = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            Return o
        End Using
    End Function

    ' Connexion au partage \\server (Windows: net use). Sous Linux le partage est un dossier local (MONO_IOMAP).
    Public Sub ConnecterServeurSMB(server As String)
        If String.IsNullOrWhiteSpace(server) Then Throw New ArgumentException("Serveur non défini")
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Exit Sub
        If Directory.Exists("\\" & server & "\Fennedex") Then Exit Sub
        Using p = Process.Start(New ProcessStartInfo("net", "use \\" & server & "\Fennedex") With {.UseShellExecute = False, .CreateNoWindow = True})
            p.WaitForExit(5000)
        End Using
    End Sub

    ' Journal des suppressions: une ligne ajoutée à \\Serveur\Fennedex\deleted\<type>.txt
    Public Sub SaveDeleted(kind As String, logLine As String)
        AppendLog("deleted", kind, logLine)
    End Sub

    ' Journal des modifications: \\Serveur\Fennedex\saves\<type>.txt
    Public Sub SaveSaved(kind As String, logLine As String)
        AppendLog("saves", kind, logLine)
    End Sub

    Private Sub AppendLog(folder As String, kind As String, logLine As String)
        Dim dir = "\\" & ServerName & "\Fennedex\" & folder
        TestFolder(dir)
        File.AppendAllText(Path.Combine(dir, kind & ".txt"), logLine & vbCrLf)
    End Sub
#End Region

#Region "Recherches métier"
    ' Reste à payer du patient (vue CoutVersReste)
    Public Function SoldePat(codeP As Object) As Double
        If Not IsNumeric(codeP) Then Return 0
        Return RepINT(Scalar("Select SUM(Reste) from CoutVersReste where codep=@c", "@c", CInt(codeP)))
    End Function

    Public Function PatExist(codeP As Object) As Boolean
        If codeP Is Nothing OrElse Not IsNumeric(codeP) Then Return False
        Return ValInt(Scalar("Select COUNT(*) from Patient where code=@c", "@c", CInt(codeP))) > 0
    End Function

    ' Prochain RDV du patient après maintenant: "jj/mm/aaaa à HH:mm", "" si aucun
    Public Function PatNexRDV(codeP As Object) As String
        If Not IsNumeric(codeP) Then Return ""
        Using cn As New SqlConnection(DataSRC), cm As New SqlCommand("Select TOP 1 drdv, nh from Planning where codep=@c and (drdv>@d or (drdv=@d and nh>@nh)) order by drdv, nh", cn)
            cm.Parameters.AddWithValue("@c", CInt(codeP))
            cm.Parameters.AddWithValue("@d", Date.Today)
            cm.Parameters.AddWithValue("@nh", (Now.Hour * 60 + Now.Minute) \ 30)
            cn.Open()
            Using r = cm.ExecuteReader()
                If Not r.Read() Then Return ""
                Return CDate(r(0)).ToString("dd/MM/yyyy") & " à " & GetHeure(ValInt(r(1)))
            End Using
        End Using
    End Function

    ' Code application du praticien (Profils.rdvapp) -> IdMed et MedAppToRDV
    Public Sub GetMedApp(medName As String)
        Dim v = Scalar("Select rdvapp from Profils where nom=@n", "@n", If(medName, ""))
        IdMed = If(v Is Nothing, "", v.ToString().Trim())
        MedAppToRDV = IdMed
    End Sub

    ' Téléphone du praticien (pro sinon perso), "" si aucun
    Public Function GetMedNum(medName As Object) As String
        Dim v = Scalar("Select ISNULL(NULLIF(telpro,''), telperso) from Profils where nom=@n", "@n", If(medName, "").ToString())
        Return If(v Is Nothing, "", v.ToString().Trim())
    End Function

    Public Function GetUserType(medName As String) As Integer
        Return ValInt(Scalar("Select type from Profils where nom=@n", "@n", If(medName, "")))
    End Function

    ' Numéro du dernier RDV inséré
    Public Function GetLastNumRDV() As String
        Return ValInt(Scalar("Select MAX(num) from Planning")).ToString()
    End Function

    ' Prochain numéro de facture de l'année en cours
    Public Function LoadNewFact() As Integer
        Return ValInt(Scalar("Select MAX(numf) from Fact where year(datef)=@y", "@y", Date.Today.Year)) + 1
    End Function

    Public Sub SaveFact(numFact As String, dateF As String, codeP As String, ttc As Integer, factNum As String)
        Using cn As New SqlConnection(DataSRC), cm As New SqlCommand("Insert into Fact (numf, datef, codep, ttc, factnum) Values (@numf, @datef, @codep, @ttc, @factnum)", cn)
            cm.Parameters.AddWithValue("@numf", ValInt(numFact))
            cm.Parameters.AddWithValue("@datef", dateF)
            cm.Parameters.AddWithValue("@codep", ValInt(codeP))
            cm.Parameters.AddWithValue("@ttc", ttc)
            cm.Parameters.AddWithValue("@factnum", factNum)
            cn.Open()
            cm.ExecuteNonQuery()
        End Using
    End Sub

    ' Numéro de l'article de pharmacie, 0 si inconnu
    Public Function GetNumArtPH(art As String) As Integer
        If String.IsNullOrWhiteSpace(art) Then Return 0
        Return ValInt(Scalar("Select TOP 1 num from ArticlePH where art=@a", "@a", art))
    End Function

    ' Stock = achats - distributions (comme la vue UpdateStock)
    Public Sub UpdateArticlePH(numArt As Object)
        Dim n = ValInt(numArt)
        If n = 0 Then Exit Sub
        Using cn As New SqlConnection(DataSRC), cm As New SqlCommand("Update ArticlePH set stock = (Select ISNULL(SUM(qte),0) from AchatPH where numartph=@n) - (Select ISNULL(SUM(qte),0) from DistPH where numartph=@n) where num=@n", cn)
            cm.Parameters.AddWithValue("@n", n)
            cn.Open()
            cm.ExecuteNonQuery()
        End Using
    End Sub
#End Region

    ''' <summary>
    ''' Remplacement dans le texte lu sur la carte d'identité, espaces de bord retirés.
    ''' </summary>
    Public Function RepBio(Texte As String, Cherche As String, Remplace As String) As String
        Return Texte.Replace(Cherche, Remplace).Trim()
    End Function

    ' Lettres arabes et leur orthographe française ; "بن" s'écrit Ben et l'article "ال" El.
    Private ReadOnly LettresFr As New Dictionary(Of Char, String) From {
        {"ا"c, "a"}, {"أ"c, "a"}, {"إ"c, "i"}, {"آ"c, "a"}, {"ء"c, ""}, {"ؤ"c, "ou"}, {"ئ"c, "i"}, {"ب"c, "b"}, {"ت"c, "t"},
        {"ث"c, "th"}, {"ج"c, "dj"}, {"ح"c, "h"}, {"خ"c, "kh"}, {"د"c, "d"}, {"ذ"c, "dh"}, {"ر"c, "r"}, {"ز"c, "z"},
        {"س"c, "s"}, {"ش"c, "ch"}, {"ص"c, "s"}, {"ض"c, "d"}, {"ط"c, "t"}, {"ظ"c, "dh"}, {"ع"c, "a"}, {"غ"c, "gh"},
        {"ف"c, "f"}, {"ق"c, "k"}, {"ك"c, "k"}, {"ل"c, "l"}, {"م"c, "m"}, {"ن"c, "n"}, {"ه"c, "h"}, {"و"c, "ou"},
        {"ي"c, "i"}, {"ى"c, "a"}, {"ة"c, "a"}}

    ''' <summary>
    ''' Nom arabe en lettres latines, orthographe française, chaque mot avec une majuscule.
    ''' </summary>
    Public Function TranslitArabeVersFrancais(Texte As String) As String
        Dim Mots As New List(Of String)
        For Each Mot In Texte.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim Fr As String
            If Mot = "بن" Then
                Fr = "ben"
            Else
                Dim Article = Mot.StartsWith("ال") AndAlso Mot.Length > 2
                If Article Then Mot = Mot.Substring(2)
                Fr = String.Concat(Mot.Select(Function(C) If(LettresFr.ContainsKey(C), LettresFr(C), If(Char.IsLetterOrDigit(C) AndAlso C < ChrW(128), CStr(C), ""))))
                If Article Then Fr = "el " & Fr
            End If
            If Fr <> "" Then Mots.Add(String.Join(" ", Fr.Split(" "c).Select(Function(M) Char.ToUpper(M(0)) & M.Substring(1))))
        Next
        Return String.Join(" ", Mots)
    End Function
End Module
