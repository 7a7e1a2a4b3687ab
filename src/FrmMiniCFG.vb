Imports System.Drawing.Printing

''' <summary>
''' Réglages de la caisse : imprimantes (choisies parmi les imprimantes installées) et bon de versement,
''' gardés dans PublicVar et enregistrés dans l'INI local, section [Print].
''' </summary>
Public Class FrmMiniCFG

    Private Sub FrmMiniCFG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = FrmMain.Icon
        ' La fenêtre n'est que cachée entre deux ouvertures : les listes sont refaites
        For Each Cbo In {CboA4, CboA5, CboTK}
            Cbo.Items.Clear()
        Next
        CboTK.Items.Add("")
        For Each P As String In PrinterSettings.InstalledPrinters
            CboA4.Items.Add(P)
            CboA5.Items.Add(P)
            CboTK.Items.Add(P)
        Next
        CboA4.SelectedItem = A4Printer
        CboA5.SelectedItem = A5Printer
        CboTK.SelectedItem = TKPrinter
        CboTKType.SelectedIndex = If(Val(TKType) = 1, 1, 0)
        TxtTKMrgLeft.Value = TKMrgLeft
        TxtTKMrgTop.Value = TkMrgTop
        TxtA5MrgLeft.Value = A5MrgLeft
    End Sub

    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        A4Printer = If(CboA4.SelectedItem, "").ToString
        A5Printer = If(CboA5.SelectedItem, "").ToString
        TKPrinter = If(CboTK.SelectedItem, "").ToString
        TKType = CboTKType.SelectedIndex.ToString
        TKMrgLeft = CInt(TxtTKMrgLeft.Value)
        TkMrgTop = CInt(TxtTKMrgTop.Value)
        A5MrgLeft = CInt(TxtA5MrgLeft.Value)
        WriteINI(LocalINI, "Print", "A4", A4Printer)
        WriteINI(LocalINI, "Print", "A5", A5Printer)
        WriteINI(LocalINI, "Print", "TK", TKPrinter)
        WriteINI(LocalINI, "Print", "TKType", TKType)
        WriteINI(LocalINI, "Print", "TKMrgLeft", TKMrgLeft)
        WriteINI(LocalINI, "Print", "TKMrgTop", TkMrgTop)
        WriteINI(LocalINI, "Print", "A5MrgLeft", A5MrgLeft)
        Me.Close()
    End Sub
End Class
