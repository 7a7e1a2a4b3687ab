Imports System.Threading

''' <summary>
''' Aides des tests : base de données du stand-in (démarrée à neuf par scripts/test.sh), fermeture
''' automatique des boîtes de dialogue modales (leur texte est gardé), pages PDF imprimées.
''' </summary>
Public Module Harness
    Private Prepare As Boolean = False

    ''' <summary>Instances par défaut des fenêtres du programme (My.Forms), comme le programme les joint.</summary>
    Friend ReadOnly Property Ecrans As Fennedex.My.MyProject.MyForms
        Get
            Return Fennedex.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Charge PublicVar depuis Fennedex.ini et connecte ADMIN (type 1).</summary>
    Public Sub Init(Optional Utilisateur As String = "ADMIN", Optional Type As Integer = 1)
        Surveiller()
        If Not Prepare Then
            PublicVar.LoadPublicVarAsync().GetAwaiter().GetResult()
            Prepare = True
        End If
        PublicVar.UserName = Utilisateur
        PublicVar.UserType = Type
    End Sub

    ''' <summary>Fait tourner la boucle de messages jusqu'à ce que Fin soit vrai (au plus Secondes).</summary>
    Public Sub Pomper(Fin As Func(Of Boolean), Optional Secondes As Integer = 30)
        Dim Limite = Date.Now.AddSeconds(Secondes)
        While Not Fin() AndAlso Date.Now < Limite
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Public Function Exec(Sql As String, ParamArray P() As Object) As Integer
        Using C As New SqlConnection(PublicVar.DataSRC), Cmd = Commande(Sql, C, P)
            Return Cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function Scalar(Sql As String, ParamArray P() As Object) As Object
        Using C As New SqlConnection(PublicVar.DataSRC), Cmd = Commande(Sql, C, P)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    Public Function Table(Sql As String, ParamArray P() As Object) As DataTable
        Using C As New SqlConnection(PublicVar.DataSRC), Cmd = Commande(Sql, C, P)
            Dim T As New DataTable
            T.Load(Cmd.ExecuteReader())
            Return T
        End Using
    End Function

    ' Les valeurs P sont liées à @p0, @p1...
    Private Function Commande(Sql As String, C As SqlConnection, P() As Object) As SqlCommand
        C.Open()
        Dim Cmd As New SqlCommand(Sql, C)
        For I As Integer = 0 To P.Length - 1
            Cmd.Parameters.AddWithValue("@p" & I, If(P(I), DBNull.Value))
        Next
        Return Cmd
    End Function

    ' Veilleur unique : pendant Dialogues il ferme toute fenêtre modale (après Repondre), le reste du
    ' temps seulement les boîtes de message, pour qu'aucun test ne reste bloqué.
    Private Veilleur As Thread
    Private EnDialogue As Boolean
    Private Reponse As Action(Of Form)
    Private ReadOnly Textes As New List(Of String)

    Private Sub Veiller()
        Dim Attente As IAsyncResult = Nothing, Traitee As Form = Nothing
        Do
            Thread.Sleep(150)
            ' Une réponse en cours n'est pas doublée ; perdue avec sa fenêtre fermée, elle est oubliée.
            If Attente IsNot Nothing AndAlso Not Attente.IsCompleted AndAlso Traitee.Visible Then Continue Do
            Dim Ouvertes As New List(Of Form)
            Try
                Ouvertes = Application.OpenForms.Cast(Of Form)().ToList()
            Catch ex As Exception
            End Try
            For Each F As Form In Ouvertes
                If Not F.Modal OrElse Not F.IsHandleCreated Then Continue For
                If Not Volatile.Read(EnDialogue) AndAlso F.GetType().Name <> "MessageBoxForm" Then Continue For
                Try
                    Traitee = F
                    Attente = F.BeginInvoke(Sub()
                                                Try
                                                    SyncLock Textes
                                                        Textes.Add(F.Text & " | " & TexteDe(F))
                                                    End SyncLock
                                                    If Volatile.Read(EnDialogue) AndAlso Reponse IsNot Nothing Then Reponse(F)
                                                Catch ex As Exception
                                                Finally
                                                    If F.Visible Then F.Close()
                                                End Try
                                            End Sub)
                    If Not Attente.AsyncWaitHandle.WaitOne(10000) Then Exit For
                Catch ex As Exception
                End Try
            Next
        Loop
    End Sub

    Private Sub Surveiller()
        If Veilleur IsNot Nothing Then Exit Sub
        Veilleur = New Thread(AddressOf Veiller) With {.IsBackground = True}
        Veilleur.Start()
    End Sub

    ''' <summary>
    ''' Exécute Action ; chaque boîte modale ouverte entre-temps (MsgBox, InputBox...) est fermée
    ''' après que Repondre a pu la remplir. Renvoie les textes des boîtes fermées.
    ''' </summary>
    Public Function Dialogues(Action As Action, Optional Repondre As Action(Of Form) = Nothing) As List(Of String)
        Surveiller()
        SyncLock Textes
            Textes.Clear()
        End SyncLock
        Reponse = Repondre
        Volatile.Write(EnDialogue, True)
        Try
            Action()
            Application.DoEvents()
        Finally
            Volatile.Write(EnDialogue, False)
            Reponse = Nothing
        End Try
        SyncLock Textes
            Return New List(Of String)(Textes)
        End SyncLock
    End Function

    Private Function TexteDe(C As Control) As String
        ' La boîte de message de Mono dessine son texte elle-même (champ msgbox_text).
        Dim Champ = C.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim S = If(Champ Is Nothing, "", CStr(Champ.GetValue(C)) & " ")
        For Each E As Control In C.Controls
            S &= E.Text & " " & TexteDe(E)
        Next
        Return S
    End Function

    ' Le contrôle C et tous ses descendants (hors C)
    Public Function Tous(C As Control) As IEnumerable(Of Control)
        Return C.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Tous(x)))
    End Function

    ' Boîte de choix de fichier de Mono : nom du fichier saisi puis "Open"
    Public Sub Choisir(B As Form, Fichier As String)
        Dim Liste = Tous(B).ToList()
        Dim Nom = Liste.OfType(Of ComboBox).First(Function(X) X.GetType() Is GetType(ComboBox) AndAlso X.DropDownStyle = ComboBoxStyle.DropDown)
        Nom.Text = Fichier
        Liste.OfType(Of Button).First(Function(X) X.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

    Public Function ImageUnie(Couleur As Color) As String
        Dim Fichier = Path.Combine(Path.GetTempPath(), "image_" & Couleur.Name & ".png")
        Using B As New Bitmap(40, 30), G = Graphics.FromImage(B)
            G.Clear(Couleur)
            B.Save(Fichier, Imaging.ImageFormat.Png)
        End Using
        Return Fichier
    End Function

    Public Function Pixel(Fichier As String) As Integer
        Using B As New Bitmap(Fichier)
            Return B.GetPixel(5, 5).ToArgb()
        End Using
    End Function

    ''' <summary>Texte du plus récent PDF écrit par la file CUPS "PDF" après Depuis (attend jusqu'à 60 s) ;
    ''' d'une page imprimée en image, texte lu par OCR ; ou sortie de Commande sur ce PDF ({0}).</summary>
    Public Function PdfImprime(Depuis As Date, Optional Image As Boolean = False, Optional Commande As String = Nothing) As String
        Dim Dossier = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        For I As Integer = 1 To 120
            If Directory.Exists(Dossier) Then
                Dim F = New DirectoryInfo(Dossier).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime >= Depuis.AddSeconds(-1)).OrderByDescending(Function(x) x.LastWriteTime).FirstOrDefault()
                If F IsNot Nothing AndAlso F.Length > 0 Then
                    Thread.Sleep(500)
                    Dim Lire = If(Commande, If(Image, "pdftoppm -r 150 -png -singlefile ""{0}"" /tmp/page && tesseract /tmp/page.png stdout", "pdftotext -layout ""{0}"" -"))
                    Dim P = Process.Start(New ProcessStartInfo("sh", "-c '" & String.Format(Lire, F.FullName) & "'") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Dim Texte = P.StandardOutput.ReadToEnd()
                    P.WaitForExit()
                    Return Texte
                End If
            End If
            Thread.Sleep(500)
        Next
        Return ""
    End Function
End Module
