' Holds the form's print document, a counter starting at zero and a shared random generator; the
' constructor builds the designer controls.
Imports DevComponents.DotNetBar
Imports C1.Win.C1FlexGrid
Imports System.Net.Mail
Imports System.Xml.XPath
Imports System.Security.Cryptography
Imports System.Drawing.Text
Imports System.Drawing.Printing

Partial Public Class FrmConfig

    Private WithEvents PD As New PrintDocument
    Dim VPrg As Integer = 0
    ''' <summary>
    ''' Shared, so every instance draws from one sequence instead of each creating its own
    ''' time-seeded generator.
    ''' </summary>
    Private Shared rnd As New System.Random

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
