''' <summary>
''' Envoi par WhatsApp : ouvre la conversation du numéro avec le message dans l'application WhatsApp,
''' le fichier est joint par l'utilisateur.
''' </summary>
Public Module AppSend
    Public Sub WhatsAppSend(Phone As String, Message As String, FilePath As Object)
        Dim Texte = Message & If(FilePath Is Nothing, "", CStr(FilePath))
        Process.Start("whatsapp://send?phone=" & Uri.EscapeDataString(Phone) & "&text=" & Uri.EscapeDataString(Texte))
    End Sub
End Module
