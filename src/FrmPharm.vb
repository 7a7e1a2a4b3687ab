' Declares the FrmPharm form's child controls as WithEvents fields, along with plain fields that
' the form keeps between calls. The controls include two C1FlexGridClassic grids, a tab control
' with two pages, DotNetBar panels and a text box, several buttons and a context menu with two
' items.
Imports C1.Win.C1FlexGrid
Imports MySqlConnector
Imports DevComponents.DotNetBar.Controls
Imports System.Drawing.Drawing2D
Imports System.Deployment.Internal.CodeSigning
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPharm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles on these fields attach automatically, and
    ''' assigning a new control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TxtArt11 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TabArt As System.Windows.Forms.TabControl
    Friend WithEvents Tab0 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents FlexArtS As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents FlexDist As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents DistCmdOpen As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents CmdReINV As System.Windows.Forms.PictureBox
    Friend WithEvents CmdOpenHist As System.Windows.Forms.Button
    Friend WithEvents PanelEx11 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PanelEx17 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtHist1 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TxtHist0 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents MenuJrlPrint As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuJrlPrintAchat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuJrlPrintDist As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AchatCmdPrint As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level makes these Private fields, and these four Strings stay Nothing until
    ''' something assigns them.
    ''' </summary>
    Dim PicAch As String
    Dim LstArt As String
    Dim StockA As String
    Dim StockR As String
    ''' <summary>
    ''' Four field groups follow. Each has a DataTable, an Integer row index, an Integer page number
    ''' and a Decimal total, which together can hold a position in a table's rows and a running sum
    ''' across separate calls.
    ''' </summary>
    Private _dtAchats As DataTable
    Private _rowIdx As Integer
    Private _pageNo As Integer
    ''' <summary>
    ''' This Date pair bounds a range, and the Dist group below uses the same layout.
    ''' </summary>
    Private _d1Print As Date
    Private _d2Print As Date
    Private _totalGeneral As Decimal
    Private _dtDist As DataTable
    Private _rowIdxDist As Integer
    Private _pageNoDist As Integer
    Private _d1Dist As Date
    Private _d2Dist As Date
    Private _totalDist As Decimal
    Private _dtBonA As DataTable
    Private _rowIdxBonA As Integer
    Private _pageNoBonA As Integer
    ''' <summary>
    ''' This group holds an Integer number in place of dates and also keeps five header Strings.
    ''' </summary>
    Private _numBonA As Integer
    Private _totalBonA As Decimal
    Private _fourniBonA As String
    Private _dateBonA As String
    Private _bcBonA As String
    Private _blBonA As String
    Private _factBonA As String
    Private _dtDistBenif As DataTable
    Private _rowIdxDistBenif As Integer
    Private _pageNoDistBenif As Integer
    Private _numBonDistBenif As Integer
    Private _totalDistBenif As Decimal
End Class
