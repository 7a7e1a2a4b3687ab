Imports C1.Win.C1FlexGrid
Imports MySqlConnector
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports System.Net.Http
Imports Fennedex.GCR
Imports ClosedXML
Imports ClosedXML.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    'REQUIRED BY THE WINDOWS FORM DESIGNER

    Friend WithEvents Label37 As Label
    ''' <summary>
    ''' Declaring these fields WithEvents lets Handles clauses bind event handlers to them;
    ''' assigning a different control to one of these fields moves those handlers to the new control
    ''' and detaches them from the old one.
    ''' </summary>
    Friend WithEvents CmdCopy2 As Button
    Friend WithEvents TxtCFG31 As TextBox
    Friend WithEvents CmdCopy1 As Button
    Friend WithEvents QRRdv As PictureBox
    Friend WithEvents TxtCFG30 As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents TxtCfg23 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents CmdCreateLinks As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents FLWeb As FlowLayoutPanel
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents QRPrint1 As Button
    Friend WithEvents QRPrint2 As Button
    Friend WithEvents QRPrint3 As Button
    Friend WithEvents PicWeb1 As PictureBox
    Friend WithEvents PicWeb2 As PictureBox
    Friend WithEvents PicWeb3 As PictureBox

    ''' <summary>
    ''' Being Private instance fields, these three strings are visible only to code in this form,
    ''' each form instance keeps its own values, and they hold Nothing until assigned.
    ''' </summary>
    Private PrintTitle As String
    Private PrintQR As String
    Private PrintST As String

End Class
