' A dialog that saves one reminder row for the code held in NPatRap, which the caller sets before
' saving. On load it applies the dark theme, rounds the buttons and fills TxtRap1 with the reasons
' already stored. Once its window handle exists it asks the desktop window manager for a shadow.
' Save checks that a reason was entered, inserts the row into Rappel, then closes.
Imports MySqlConnector
Imports System.Data
Imports System.Data.SqlClient

Public Class FrmRappel2
    ''' <summary>
    ''' Written to the codep column on save; nothing in this form assigns it, so it stays 0 unless
    ''' the caller sets it.
    ''' </summary>
    Public NPatRap As Integer

    ' Ajoutez ces constantes et structures pour gérer l'ombre
    Private Declare Function DwmExtendFrameIntoClientArea Lib "dwmapi.dll" (ByVal hwnd As IntPtr, ByRef margins As MARGINS) As Integer
    Private Declare Function DwmSetWindowAttribute Lib "dwmapi.dll" (ByVal hwnd As IntPtr, ByVal attr As Integer, ByRef attrValue As Integer, ByVal attrSize As Integer) As Integer
    Private Declare Function DwmIsCompositionEnabled Lib "dwmapi.dll" (ByRef enabled As Integer) As Integer

    Private Structure MARGINS
        Public cxLeftWidth As Integer
        Public cxRightWidth As Integer
        Public cyTopHeight As Integer
        Public cyBottomHeight As Integer
    End Structure
    Private Sub FrmRappel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DarkTheme.ApplyDarkTheme(Me)
        Me.Icon = FrmMain.Icon

        RoundButton(CmdCancel)
        RoundButton(CmdSave)
        LoadLists()
        If IsDark Then
            Me.BackColor = DarkTheme.PanClr
        End If
    End Sub
    Private Sub LoadLists()
        ' Conn is called with this query and TD is filled from the shared reader RD. RD is closed
        ' at once so it is free for later queries.
        SSQL = "SELECT DISTINCT motif FROM Rappel WHERE motif <> '' ORDER BY motif"
        Call Conn(DataSRC, SSQL)
        Dim TD As New DataTable
        TD.Load(RD)
        RD.Close()

        With TxtRap1
            .DataSource = TD
            .DisplayMember = "motif"
            .ValueMember = "motif"
            ' Set to -1 after binding so no existing reason is preselected.
            .SelectedIndex = -1
            .Refresh()
        End With
    End Sub
    ''' <summary>
    ''' The DWM calls need a real window handle, so they run here rather than in Load.
    ''' </summary>
    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
        'appliquer l'ombre
        ApplyShadow()
    End Sub
    Private Sub ApplyShadow()
        'Appliquer l'effet d'ombre
        Dim DwmEnabled As Integer
        DwmIsCompositionEnabled(DwmEnabled)

        ' When composition is off, nothing is changed. When it is on, the attribute is set and the
        ' frame is extended one pixel on each side.
        If DwmEnabled <> 0 Then
            Dim ShadowWidth As Integer = 2
            DwmSetWindowAttribute(Me.Handle, 2, ShadowWidth, 4)

            Dim ds As New MARGINS With {
.cxLeftWidth = 1,
.cxRightWidth = 1,
.cyTopHeight = 1,
.cyBottomHeight = 1
}
            DwmExtendFrameIntoClientArea(Me.Handle, ds)
        End If
    End Sub
    ' ---------------------------------------------------------------------------------------------
    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click

        ' A reason made only of spaces counts as empty.
        If Trim(TxtRap1.Text) = "" Then
            MsgBox("Saisissez le motif du rappel.")
            TxtRap1.Focus()
            Exit Sub
        End If

        Dim Bdat As Date = TxtRap2.Value
        SSQL = "Insert into Rappel (codep,motif,daterap,agent,notes) VALUES (@codep,@motif,@daterap,@agent,@notes)"
        Using cn As New SqlConnection(DataSRC)
            cn.Open()
            Using cmd As New SqlCommand(SSQL, cn)
                cmd.Parameters.AddWithValue("@codep", NPatRap)
                cmd.Parameters.AddWithValue("@motif", TxtRap1.Text)
                ' The date is sent as text formatted with FDT, not as a Date value.
                cmd.Parameters.AddWithValue("@daterap", Bdat.ToString(FDT))
                ' Appending "" turns a Nothing user name into an empty string.
                cmd.Parameters.AddWithValue("@agent", UserName & "")
                cmd.Parameters.AddWithValue("@notes", TxtRap3.Text)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        ' If ExecuteNonQuery throws, this line is not reached and the form stays open.
        Me.Close()
    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        Call Me.Close()

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

End Class
