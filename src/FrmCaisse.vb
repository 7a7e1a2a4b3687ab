' Partial form class that builds its controls through InitializeComponent in the constructor and
' releases the designer's component container when the form is disposed. It also declares control
' references, plus totals, a table, a date and row-tracking fields that the rest of the partial
' class shares; only their starting values are set here.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCaisse
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer created no components, so the check
            ' avoids a null call; it is disposed only on explicit disposal, when disposing is
            ' True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so that the base form is still disposed even if disposing the
            ' component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CopierToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChéqueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FL1 As FlowLayoutPanel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents FL2 As FlowLayoutPanel
    Friend WithEvents AffichageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuV1 As ToolStripMenuItem
    Friend WithEvents MenuV2 As ToolStripMenuItem
    Friend WithEvents MenuV3 As ToolStripMenuItem
    Friend WithEvents LblInfosSoin As Label
    Friend WithEvents LblInfosAAnom As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TxtCaisse6 As Label

#Region "Variable"
    Private TtlCaisse As Double = 0
    Private toolTip As New ToolTip
    Dim currentPrintingRowIndex As Integer = 0
    Dim dtJournalToPrint As DataTable
    Dim dateCaissePrint As Date
    Dim agentPrint As String
    Dim totalGenPrint, totalEspPrint, totalCibPrint, totalChqPrint As Decimal
    Dim subTotalMed As Decimal = 0
    Dim lastMedPrinted As String = ""
#End Region

End Class
