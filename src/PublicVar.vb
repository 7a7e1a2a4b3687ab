Imports System.Data.SqlClient
Imports System.Data.OleDb

' Variables globales du programme, rechargées par LoadPublicVarAsync (INI du poste + table Config).
Public Module PublicVar
    ' Base de données
    Public DataSRC As String = ""
    Public SSQL As String
    Public con As SqlConnection
    Public CMD As SqlCommand
    Public RD As SqlDataReader
    Public ServerName As String = ""
    Public DBName As String = "G5"
    Public Instance As String = "SQLEXPRESS"
    ''' <summary>
    ''' Full path of the workstation INI file next to the executable. Every IniVal read uses it, and
    ''' WebSend reads its [Web] Site key directly.
    ''' </summary>
    Public LocalINI As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Fennedex.ini")
    Public MySQLSRC2 As String = ""

    ' Formats
    Public FDT As String = "yyyy-MM-dd"
    ''' <summary>
    ''' Uses a space for thousands and a comma for decimals, so 1234.5 formatted with "N2" gives "1
    ''' 234,50".
    ''' </summary>
    Public FormatSepM As IFormatProvider = New Globalization.NumberFormatInfo With {.NumberGroupSeparator = " ", .NumberDecimalSeparator = ","}

    ' Import Access
    Public DataSRCAc As String
    Public SSQLAc As String
    Public conAc As OleDbConnection
    Public CmdAc As OleDbCommand

    ' Utilisateur et clinique (table Config)
    Public UserName As String = ""
    Public UserType As Integer
    Public IdClinic As String = ""
    Public Ville As String = ""
    Public InfosDr As String = ""
    Public InfosSuite As String = ""
    Public Foot As String = ""
    Public LockNum As Boolean
    Public LockRDV As Boolean
    Public LockModifVers As Boolean
    Public BackCaisse As Boolean
    Public ListMeds As New List(Of String)

    ' Echanges entre formulaires
    Public FromFrm As String = ""
    Public NumPat As String = ""
    Public NumPatRDV As String = ""
    Public MedRDV As String = ""
    Public PatName As String = ""
    Public IdMed As String = ""
    Public MedAppToRDV As String = ""

    ' Affichage
    Public ClrRDV As Integer
    Public IsDark As Boolean
    Private _tip As ToolTip
    ' Créé au premier usage, sur le fil de l'interface
    Public ReadOnly Property myToolTip As ToolTip
        Get
            If _tip Is Nothing Then _tip = New ToolTip()
            Return _tip
        End Get
    End Property

    ' Imprimantes et marges
    Public A4Printer As String = ""
    Public A5Printer As String = ""
    Public TKPrinter As String = ""
    Public TKType As String = "0"
    Public TKMrgLeft As Integer
    Public TkMrgTop As Integer
    Public A5MrgLeft As Integer

    ''' <summary>
    ''' Returns def when the key is missing or empty, so a key that is present with an empty value
    ''' behaves like an absent one.
    ''' </summary>
    Private Function IniVal(section As String, key As String, def As String) As String
        Dim s = INI.ReadINI(LocalINI, section, key)
        Return If(s = "", def, s)
    End Function

    ' Chaîne SQL Server: l'instance DEFAULT est le serveur seul.
    Public Function BuildDataSRC(server As String, inst As String, db As String) As String
        ' Example: server "PC1" with instance "SQLEXPRESS" gives "PC1\SQLEXPRESS", while "" or
        ' "default" in any case gives just "PC1". The 5-second connect timeout limits how long an
        ' unreachable server holds up LoadConfig.
        Dim src = If(inst = "" OrElse inst.Equals("DEFAULT", StringComparison.OrdinalIgnoreCase), server, server & "\" & inst)
        Return "Data Source=" & src & ";Initial Catalog=" & db & ";User ID=sa;Password=YOUR_PASSWORD;TrustServerCertificate=True;Connect Timeout=5"
    End Function

    ' Recharge l'INI puis la table Config et la liste des praticiens; ne lève rien si la base est injoignable.
    Public Async Function LoadPublicVarAsync() As Task
        ServerName = IniVal("ConStr", "ServerName", "Server")
        DBName = IniVal("ConStr", "DB", "G5")
        Instance = IniVal("ConStr", "Inst", "SQLEXPRESS")
        DataSRC = BuildDataSRC(ServerName, Instance, DBName)
        ' Val reads the leading number of the text and gives 0 for non-numeric text, so "3" gives
        ' 3 and "abc" gives 0. The margins below are parsed the same way.
        ClrRDV = CInt(Val(IniVal("RDV", "ColorConfirm", "0")))
        ' Only "True", in any letter case, turns the dark theme on. Any other value, including
        ' "1", leaves it off.
        IsDark = IniVal("Theme", "Dark", "False").Equals("True", StringComparison.OrdinalIgnoreCase)
        MySQLSRC2 = IniVal("Web", "MySQL", "")
        A4Printer = IniVal("Print", "A4", "")
        A5Printer = IniVal("Print", "A5", "")
        TKPrinter = IniVal("Print", "TK", "")
        TKType = IniVal("Print", "TKType", "0")
        TKMrgLeft = CInt(Val(IniVal("Print", "TKMrgLeft", "0")))
        TkMrgTop = CInt(Val(IniVal("Print", "TKMrgTop", "0")))
        A5MrgLeft = CInt(Val(IniVal("Print", "A5MrgLeft", "0")))
        Dim src = DataSRC
        Try
            ' The INI values are already assigned before this call. If the database fails, they
            ' stay in effect, and any Config field or list not yet read keeps its previous value.
            Await Task.Run(Sub() LoadConfig(src))
        Catch
            ' Base injoignable: FrmErrConnect le signale
        End Try
    End Function

    Private Sub LoadConfig(src As String)
        Using cn As New SqlConnection(src)
            cn.Open()
            ' Config is read by column position with Select *, so the column order of the table
            ' decides which value lands in which variable. Only the first row is used, and an
            ' empty table changes nothing.
            Using cm As New SqlCommand("Select * from Config", cn), r = cm.ExecuteReader()
                If r.Read() Then
                    Dim F = Function(i As Integer) r(i).ToString()
                    InfosDr = F(1) : InfosSuite = F(2)
                    ' LockRDV and BackCaisse are set when their column text equals "1", and
                    ' LockNum and LockModifVers are set when it does not.
                    LockRDV = F(11) = "1"
                    LockNum = F(13) <> "1"
                    LockModifVers = F(20) <> "1"
                    BackCaisse = F(21) = "1"
                    ' Example: "0042" gives Val 42 and IdClinic "42". "0", an empty value or a
                    ' non-numeric value gives "", which WebSend treats as having no clinic code.
                    IdClinic = If(Val(F(23)) = 0, "", CStr(Val(F(23))))
                    Foot = F(24) : Ville = F(25)
                End If
            End Using
            Dim meds As New List(Of String)
            Using cm As New SqlCommand("Select nom from Profils where type in (1,2) and active=1 order by nom", cn), r = cm.ExecuteReader()
                While r.Read()
                    meds.Add(r(0).ToString())
                End While
            End Using
            ' The list is built separately and swapped in only after the query finishes, so a
            ' failure leaves the previous list in place.
            ListMeds = meds
        End Using
    End Sub
End Module
