' Stand-in de l'outil adb d'Android : le téléphone qui passe les appels est un appareil qu'on ne peut pas
' avoir ici. Chaque commande reçue est ajoutée au journal $ADB_LOG (adb.log par défaut) et reçoit la
' réponse qu'adb donnerait.
Imports System.IO

Module Program
    Function Main(args As String()) As Integer
        Dim Journal = If(Environment.GetEnvironmentVariable("ADB_LOG"), "adb.log")
        File.AppendAllText(Journal, String.Join(" ", args) & vbLf)
        Select Case If(args.Length > 0, args(0), "")
            Case "tcpip" : Console.WriteLine("restarting in TCP mode port: " & args(1))
            Case "connect" : Console.WriteLine("connected to " & args(1))
            Case "devices" : Console.WriteLine("List of devices attached")
            Case "shell" : Console.WriteLine("Starting: Intent { " & String.Join(" ", args.Skip(1)) & " }")
            Case Else
                Console.Error.WriteLine("adb: unknown command " & String.Join(" ", args))
                Return 1
        End Select
        Return 0
    End Function
End Module
