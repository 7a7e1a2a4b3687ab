' Remplace DevComponents DotNetBar (PanelEx, TextBoxX, styles et énumérations) : seuls les membres utilisés par Fennedex.
Imports System.Drawing.Drawing2D

Namespace DevComponents.DotNetBar

    Public Enum eBorderSide
        None = 0
        Bottom = 8
        All = 15
    End Enum
    Public Enum eBorderType
        None = 0
        SingleLine = 1
        DoubleLine
        Etched
        RaisedInner
        DashLine
        DashedLine
        RoundRectangle
    End Enum
    Public Enum eColorSchemePart
        ItemText = 1
        MenuItemText
        BarDockedText
        ItemTextColor
        ForeColor
        Black
        ButtonText
        ControlText
        PanelBorder = 53
        PanelText = 54
    End Enum
    Public Enum eCornerType
        Square = 1
        Rounded = 2
    End Enum
    Public Enum eDotNetBarStyle
        StyleManagerControlled
        Windows7
        Office2010
        OfficeMobile2014
        Metro
        Office2019
        VS2010
        VS2005
    End Enum
    Public Enum eGradientType
        Radial = 1
    End Enum
    Public Enum eShortcut
        AltDown = 1
        AltDownArrow
    End Enum
    Public Enum eStyleBorderType
        Solid = 1
    End Enum
    Public Enum eStyleTextAlignment
        Center = 1
    End Enum
    Public Enum eStyleTextTrimming
        EllipsisCharacter = 1
    End Enum

    ' Style d'élément : simple porteur de valeurs (TextBoxX.Border, BackgroundStyle...)
    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackColorGradientAngle As Integer
        Public Property BackColorGradientType As eGradientType
        Public Property BorderColor As Color
        Public Property BorderColor2 As Color
        Public Property BorderColorLight As Color
        Public Property BorderColorLight2 As Color
        Public Property BorderGradientAngle As Integer
        Public Property BorderTop As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderTopColor As Color
        Public Property BorderLeftColor As Color
        Public Property BorderRightColor As Color
        Public Property BorderBottomColor As Color
        Public Property BorderTopWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property CornerDiameter As Integer = 4
        Public Property CornerType As eCornerType = eCornerType.Square
        Public Property CornerTypeTopLeft As eCornerType
        Public Property CornerTypeTopRight As eCornerType
        Public Property CornerTypeBottomLeft As eCornerType
        Public Property CornerTypeBottomRight As eCornerType
        Public Property Font As Font
        Public Property TextColor As Color
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextTrimming As eStyleTextTrimming
        Public Property HideMnemonic As Boolean
        Public Property UseMnemonic As Boolean
    End Class

    ' Couleur d'un style de PanelEx : redessine le panneau quand elle change
    Public Class ItemStyleColor
        Private ReadOnly Owner As Control
        Private C As Color
        Friend Sub New(o As Control)
            Owner = o
        End Sub
        Public Property Color As Color
            Get
                Return C
            End Get
            Set(v As Color)
                C = v
                Owner.Invalidate(True)
            End Set
        End Property
        ''' <summary>
        ''' This is never read here, so the colour comes only from Color. In DotNetBar, a scheme
        ''' part set here takes the colour from the current colour scheme.
        ''' </summary>
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    Public Class ItemStyle
        Friend Sub New(o As Control)
            BackColor1 = New ItemStyleColor(o) : BackColor2 = New ItemStyleColor(o)
            BorderColor = New ItemStyleColor(o) : ForeColor = New ItemStyleColor(o)
        End Sub
        Public ReadOnly Property BackColor1 As ItemStyleColor
        Public ReadOnly Property BackColor2 As ItemStyleColor
        Public ReadOnly Property BorderColor As ItemStyleColor
        Public ReadOnly Property ForeColor As ItemStyleColor
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public Property LineAlignment As StringAlignment = StringAlignment.Center
        Public Property Border As eBorderType
        Public Property BorderDashStyle As DashStyle
        Public Property BorderSide As eBorderSide = eBorderSide.All
        Public Property BorderWidth As Integer = 1
        Public Property CornerDiameter As Integer = 4
        Public Property CornerType As eCornerType = eCornerType.Square
        Public Property Font As Font
        Public Property GradientAngle As Integer = 90
        Public Property TextTrimming As StringTrimming = StringTrimming.None
    End Class

    ' Panneau peint : dégradé, bordure, coins arrondis, texte ; sert aussi de bouton plat
    Public Class PanelEx
        Inherits Panel
        Private Down As Boolean
        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            ' Fond transparent : les étiquettes filles (fond hérité) laissent voir le dégradé, les coins le parent
            BackColor = Color.Transparent
            Style = New ItemStyle(Me) : StyleMouseDown = New ItemStyle(Me)
        End Sub
        Public ReadOnly Property Style As ItemStyle
        Public ReadOnly Property StyleMouseDown As ItemStyle
        ''' <summary>
        ''' CanvasColor, ColorSchemeStyle and DisabledBackColor are stored but never read. A
        ''' disabled panel is instead painted by Grise, which blends each channel halfway toward
        ''' 230, so a channel of 30 becomes (30 + 230) \ 2 = 130.
        ''' </summary>
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color

        Friend Shared Function RoundRect(r As Rectangle, d As Integer) As GraphicsPath
            Dim p As New GraphicsPath
            d = Math.Min(d, Math.Min(r.Width, r.Height))
            If d < 2 Then p.AddRectangle(r) : Return p
            p.AddArc(r.X, r.Y, d, d, 180, 90)
            p.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            p.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            p.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            p.CloseFigure()
            Return p
        End Function

        Private Function Grise(c As Color) As Color
            If Enabled Then Return c
            Return Color.FromArgb(c.A, (c.R + 230) \ 2, (c.G + 230) \ 2, (c.B + 230) \ 2)
        End Function

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            Dim g = e.Graphics, s = Style, r = ClientRectangle
            If r.Width < 1 OrElse r.Height < 1 Then Return
            MyBase.OnPaintBackground(e)
            Dim c1 = s.BackColor1.Color, c2 = s.BackColor2.Color
            If Down AndAlso Not StyleMouseDown.BackColor1.Color.IsEmpty Then c1 = StyleMouseDown.BackColor1.Color : c2 = StyleMouseDown.BackColor2.Color
            If c1.IsEmpty Then c1 = c2
            If c2.IsEmpty Then c2 = c1
            If c1.IsEmpty Then c1 = BackColor : c2 = BackColor
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim round = s.CornerType = eCornerType.Rounded OrElse s.Border = eBorderType.RoundRectangle
            Dim br = New Rectangle(r.X, r.Y, r.Width - 1, r.Height - 1)
            Using p = RoundRect(br, If(round, s.CornerDiameter, 0)),
                  b As New LinearGradientBrush(New Rectangle(r.X - 1, r.Y - 1, r.Width + 2, r.Height + 2), Grise(c1), Grise(c2), s.GradientAngle)
                g.FillPath(b, p)
                If s.Border <> eBorderType.None AndAlso s.BorderSide <> eBorderSide.None AndAlso s.BorderWidth > 0 Then
                    Dim bc = s.BorderColor.Color
                    If bc.IsEmpty Then bc = SystemColors.ControlDark
                    Using pen As New Pen(Grise(bc), s.BorderWidth)
                        ' Only the two dash types change the pen. DoubleLine, Etched and
                        ' RaisedInner, which the library draws in their own styles, come out here
                        ' as one solid line. A BorderSide other than All draws at most the bottom
                        ' edge.
                        If s.Border = eBorderType.DashLine OrElse s.Border = eBorderType.DashedLine Then pen.DashStyle = DashStyle.Dash
                        pen.Alignment = PenAlignment.Inset
                        If s.BorderSide = eBorderSide.All Then
                            g.DrawPath(pen, p)
                        ElseIf (s.BorderSide And eBorderSide.Bottom) <> 0 Then
                            g.DrawLine(pen, 0, r.Bottom - 1, r.Right, r.Bottom - 1)
                        End If
                    End Using
                End If
            End Using
            If Text.Trim = "" Then Return
            Dim fc = s.ForeColor.Color
            If fc.IsEmpty Then fc = ForeColor
            If Not Enabled Then fc = SystemColors.GrayText
            Using sf As New StringFormat With {.Alignment = s.Alignment, .LineAlignment = s.LineAlignment, .Trimming = s.TextTrimming},
                  tb As New SolidBrush(fc)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                Dim tr = New Rectangle(r.X + Padding.Left, r.Y + Padding.Top, r.Width - Padding.Horizontal, r.Height - Padding.Vertical)
                g.DrawString(Text, If(s.Font, Font), tb, tr, sf)
            End Using
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e) : Invalidate()
        End Sub
        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e) : Invalidate(True)
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Down = True : Invalidate(True) : MyBase.OnMouseDown(e)
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            Down = False : Invalidate(True) : MyBase.OnMouseUp(e)
        End Sub
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls
    Public Class TextBoxX
        Inherits TextBox
        ''' <summary>
        ''' The Border style is stored but never applied, so the text box keeps its standard border,
        ''' whereas DotNetBar's TextBoxX paints its border from this style.
        ''' </summary>
        Public ReadOnly Property Border As New ElementStyle
        Public Property PreventEnterBeep As Boolean
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If PreventEnterBeep AndAlso Not Multiline AndAlso e.KeyChar = ChrW(13) Then e.Handled = True
        End Sub
    End Class
End Namespace

' Espace de noms importé mais inutilisé par le programme
Namespace DevComponents.DotNetBar.SuperGrid.Style
    Public Class SuperGridStyleMarker
    End Class
End Namespace
