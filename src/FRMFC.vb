' Declares part of a Windows Forms form class: designer-style control fields for panels, two
' date-time inputs and labels, plus private state fields for tables, text, amounts and counters.
' No methods appear here.
Imports System.ComponentModel
Imports System.Diagnostics.Eventing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Reflection.Emit
Imports ClosedXML
Imports ClosedXML.Excel
Imports Microsoft.Office.Interop
Imports MySqlConnector
Imports Newtonsoft.Json.Linq
Imports QRCoder
Imports Tesseract

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmFC
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to each control's events. Friend makes the controls
    ''' reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents PNL1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents SMDt2 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents SMDt1 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents SMListMed As System.Windows.Forms.Label
    Friend WithEvents PanelEx19 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx20 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PNL2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PNL3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PNL4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PNL5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PNL6 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtSM11 As System.Windows.Forms.Label
    Friend WithEvents TxtSM22 As System.Windows.Forms.Label
    Friend WithEvents TxtSM33 As System.Windows.Forms.Label
    Friend WithEvents TxtSM44 As System.Windows.Forms.Label
    Friend WithEvents TxtSM55 As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim declares a Private field. SQ, NFc and StatYear are typed Object, so they
    ''' start as Nothing and any member access on them is late bound.
    ''' </summary>
    Dim C As System.Drawing.Color
    Dim SQ As Object
    ''' <summary>
    ''' TTCF is a Double, but the Fact totals below are Decimal, so moving values between them needs
    ''' a conversion.
    ''' </summary>
    Dim TTCF As Double
    Dim NFc As Object
    Private NumCharge As Integer

    Dim StatYear As Object
    Private DocChargeSource As Object

    ''' <summary>
    ''' FactDt stays Nothing until it is assigned, and the Decimal and Integer fields start at zero.
    ''' </summary>
    Private FactDt As System.Data.DataTable
    Private FactNumTxt As String
    Private FactDateTxt As String
    Private FactTTC As Decimal
    Private FactHT As Decimal
    Private FactTVA As Decimal
    Private FactTBR As Decimal
    Private FactLettres As String
    Private FactPatNom As String
    Private FactPatInfo As String
    Private FactRow As Integer
    Private FactPage As Integer
End Class
