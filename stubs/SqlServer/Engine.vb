' Moteur de la doublure de SQL Server : exécute le T-SQL du programme sur SQLite (Microsoft.Data.Sqlite).
' Contrat utilisé par le serveur TDS (Program.vb, Tds*.vb).
Public Enum ColKind : Int : BigInt : SmallInt : TinyInt : Bit : Float : [Decimal] : DateTime : NVarChar : VarBinary : End Enum

Public Class ColInfo
    Public Name As String
    Public Kind As ColKind
    Public Precision As Byte = 18
    Public Scale As Byte = 0
End Class

Public Interface IBatchSink
    Sub ResultSet(columns As List(Of ColInfo), rows As List(Of Object()))
    Sub RowCount(count As Integer)
    Sub Info(message As String)
End Interface

Public Class EngineParam
    Public Name As String
    Public Value As Object
End Class

Public Class EngineError
    Inherits Exception
    Public Number As Integer
    <ThreadStatic> Friend Shared Last As EngineError ' levée dans une fonction appelée par SQLite
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
        Last = Me
    End Sub
End Class
