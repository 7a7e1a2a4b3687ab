' Remplace le fournisseur OLE DB Jet/ACE (System.Data.OleDb), absent de Mono, pour l'import de
' l'ancienne base RENDAVAN4 (FrmConfig) : les tables Access sont lues dans le fichier SQLite
' donné par "Data Source" (le mot de passe Jet est ignoré). Compilé dans Fennedex.exe, ce type
' passe avant celui de System.Data.dll.
Imports System.Data.Common
Imports System.Globalization
Imports Microsoft.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend Db As SqliteConnection
        Public Property ConnectionString As String

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Shared Sub New()
            SQLitePCL.raw.SetProvider(New SQLitePCL.SQLite3Provider_e_sqlite3())
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Db Is Nothing, ConnectionState.Closed, Db.State)
            End Get
        End Property

        Public Sub Open()
            Dim Cs As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim Fic = CStr(Cs("Data Source"))
            If Not IO.File.Exists(Fic) Then Throw New IO.FileNotFoundException("Fichier de base introuvable : " & Fic, Fic)
            ' No Provider keyword is needed and the file always opens read-only, whereas the real
            ' OleDbConnection rejects a connection string that names no provider.
            Db = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = Fic, .Mode = SqliteOpenMode.ReadOnly}.ToString())
            Db.Open()
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then Db.Dispose() : Db = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ''' <summary>
    ''' Only holds the text and the connection: there are no Execute methods or Parameters, unlike
    ''' the real OleDbCommand.
    ''' </summary>
    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ' Comme le vrai : ouvre et referme la connexion si elle est fermée ; colonnes typées comme
        ' Access les rend (Date/Heure, Entier long, Monétaire, Réel double, Texte).
        Public Function Fill(dataTable As DataTable) As Integer
            Dim Cn = SelectCommand.Connection
            Dim Fermee = Cn.State <> ConnectionState.Open
            If Fermee Then Cn.Open()
            Try
                Using Cm = Cn.Db.CreateCommand()
                    Cm.CommandText = SelectCommand.CommandText
                    Using R = Cm.ExecuteReader()
                        Dim Types(R.FieldCount - 1) As Type
                        For I = 0 To R.FieldCount - 1
                            Types(I) = TypeAccess(R.GetDataTypeName(I))
                            Dim Nom = R.GetName(I), N = 0
                            ' Columns are added on every call, a name already taken getting a
                            ' numeric suffix, so a second Fill into the same table adds new
                            ' columns instead of reusing the existing ones as the real adapter
                            ' does.
                            While dataTable.Columns.Contains(If(N = 0, Nom, Nom & N))
                                N += 1
                            End While
                            dataTable.Columns.Add(If(N = 0, Nom, Nom & N), Types(I))
                        Next
                        Dim Lignes = 0
                        While R.Read()
                            Dim V(R.FieldCount - 1) As Object
                            For I = 0 To R.FieldCount - 1
                                V(I) = If(R.IsDBNull(I), DBNull.Value, Valeur(R.GetValue(I), Types(I)))
                            Next
                            dataTable.Rows.Add(V)
                            Lignes += 1
                        End While
                        Return Lignes
                    End Using
                End Using
            Finally
                If Fermee Then Cn.Close()
            End Try
        End Function

        ' Type déclaré de la colonne SQLite (ou classe de stockage d'une expression) -> type Access
        Private Shared Function TypeAccess(Decl As String) As Type
            Dim D = UCase(Decl)
            If D.Contains("DATE") OrElse D.Contains("TIME") Then Return GetType(Date)
            If D.Contains("INT") OrElse D.Contains("COUNTER") Then Return GetType(Integer)
            If D.Contains("CURRENCY") OrElse D.Contains("MONEY") OrElse D.Contains("DEC") OrElse D.Contains("NUM") Then Return GetType(Decimal)
            If D.Contains("REAL") OrElse D.Contains("DOUB") OrElse D.Contains("FLOA") Then Return GetType(Double)
            Return GetType(String)
        End Function

        Private Shared Function Valeur(V As Object, T As Type) As Object
            If T Is GetType(Date) AndAlso TypeOf V Is String Then Return Date.Parse(CStr(V), CultureInfo.InvariantCulture)
            Return Convert.ChangeType(V, T, CultureInfo.InvariantCulture)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
