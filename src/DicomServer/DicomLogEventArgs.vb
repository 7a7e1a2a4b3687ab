Namespace DicomServer

    ' Contenu d'un message du journal DICOM (C-STORE, C-FIND, C-ECHO, ERROR...)
    Public Class DicomLogEventArgs
        Inherits EventArgs

        Public Property TypeAction As String
        Public Property DateHeure As DateTime = DateTime.Now
        Public Property CallingAE As String
        Public Property Message As String

    End Class

End Namespace
