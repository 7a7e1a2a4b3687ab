Imports System.Net
Imports System.Net.Sockets

Namespace DicomServer

    ''' <summary>
    ''' Démarre et arrête l'écoute TCP du serveur DICOM ; chaque association est traitée sur son propre thread.
    ''' </summary>
    Public Module DicomServerManager

        Private ecoute As TcpListener

        ' Lève une exception si le port est déjà pris
        Public Sub Demarrer(port As Integer, aeTitle As String)
            Arreter()
            Dim l As New TcpListener(IPAddress.Any, port)
            l.Start()
            ecoute = l
            Dim t As New Threading.Thread(Sub() Ecouter(l, aeTitle)) With {.IsBackground = True}
            t.Start()
        End Sub

        ' Sans effet si le serveur est déjà arrêté
        Public Sub Arreter()
            Dim l As TcpListener = ecoute
            ecoute = Nothing
            If l IsNot Nothing Then l.Stop()
        End Sub

        Private Sub Ecouter(l As TcpListener, aeTitle As String)
            Try
                Do
                    Dim client As TcpClient = l.AcceptTcpClient()
                    Dim t As New Threading.Thread(Sub() Call New RendaVanDicomService(client, aeTitle).Traiter()) With {.IsBackground = True}
                    t.Start()
                Loop
            Catch
                ' Arreter a fermé l'écoute
            End Try
        End Sub

    End Module

End Namespace
