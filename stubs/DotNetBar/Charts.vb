' Remplace DevComponents.DotNetBar.Charts (ChartControl et camemberts) : seuls les membres utilisés par Fennedex, dessin GDI+.
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar.Charts.Style

Namespace DevComponents.DotNetBar.Charts.Style
    Public Enum Alignment
        BottomCenter = 1
        MiddleCenter
    End Enum
    Public Enum Tbool
        NotSet
        [True]
        [False]
    End Enum
    Public Class Background
        Public Property Color1 As Color
    End Class
    Public Class BorderColor
        Public Property Top As Color
        Public Property Left As Color
        Public Property Right As Color
        Public Property Bottom As Color
    End Class
    Public Class Thickness
        Public Property Top As Integer
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
    End Class
    Public Class Padding
        Public Property Top As Integer
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
    End Class
    Public Class DropShadowStyle
        Public Property Enabled As Tbool
    End Class
    ' Style visuel commun (graphique, conteneur, légende, titre)
    Public Class VisualStyle
        Public Property Background As Background
        Public Property BorderColor As BorderColor
        Public Property BorderThickness As Thickness
        Public Property Padding As Padding
        Public Property Margin As Padding
        Public ReadOnly Property DropShadow As New DropShadowStyle
        Public Property Alignment As Alignment
        Public Property Font As Font
        Public Property TextColor As Color
    End Class
    Public Class VisualStyles
        Public ReadOnly Property [Default] As New VisualStyle
    End Class
    Public Class ScrollBarStyle
        Public Property ArrowBackground As Background
        Public Property ThumbBackground As Background
    End Class
    Public Class ScrollBarStyles
        Public ReadOnly Property MouseOver As New ScrollBarStyle
        Public ReadOnly Property SelectedMouseOver As New ScrollBarStyle
    End Class
    Public Class DefaultVisualStyleSet
        Public ReadOnly Property HScrollBarVisualStyles As New ScrollBarStyles
        Public ReadOnly Property VScrollBarVisualStyles As New ScrollBarStyles
    End Class
    ''' <summary>
    ''' Alignment, AlignVerticalItems, MaxVerticalPct and Placement are stored but never read by
    ''' this stub's drawing. The legend always goes in a centred band at the bottom or in a box in
    ''' the bottom-right corner, whereas the DotNetBar chart lays its legend out by these settings.
    ''' </summary>
    Public Class ChartLegend
        Public Property Alignment As Alignment
        Public Property AlignVerticalItems As Boolean
        Public ReadOnly Property ChartLegendVisualStyles As New VisualStyles
        Public Property Direction As Direction
        Public Property MaxVerticalPct As Double
        Public Property Placement As Placement
        Public Property Visible As Boolean
    End Class
    Public Class ChartPanelSettings
        Public ReadOnly Property ChartContainers As New List(Of PieChart)
        Public ReadOnly Property Legend As New ChartLegend
        Public Property Name As String
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Charts
    Public Enum Direction
        Horizontal
        Vertical
    End Enum
    Public Enum Placement
        Outside
        FarInside
    End Enum
    Public Enum SeriesType
        Pie
    End Enum
    Public Enum XyAlignment
        Near
        Top
    End Enum

    Public Class PieSeriesPoint
        Public Property ValueX As Object
        Public Property ValueY As Object()
    End Class
    Public Class PieSeries
        Public Property Name As String
        Public ReadOnly Property SeriesPoints As New List(Of PieSeriesPoint)
        Public Property SeriesType As SeriesType
    End Class
    Public Class ChartTitle
        Public ReadOnly Property ChartTitleVisualStyle As New VisualStyle
        Public Property Name As String
        Public Property Text As String
        ''' <summary>
        ''' XyAlignment is never read here: every title is stacked at the top and centred.
        ''' </summary>
        Public Property XyAlignment As XyAlignment
    End Class
    Public Class PieChart
        Public ReadOnly Property ChartSeries As New List(Of PieSeries)
        Public ReadOnly Property ChartVisualStyle As New VisualStyle
        Public ReadOnly Property ContainerVisualStyles As New VisualStyles
        Public Property IsExploded As Boolean
        Public ReadOnly Property Legend As New ChartLegend
        Public Property Name As String
        Public ReadOnly Property Titles As New List(Of ChartTitle)
    End Class

    ' Contrôle graphique : dessine ses camemberts, titres et légendes avec GDI+
    Public Class ChartControl
        Inherits Control
        Private Shared ReadOnly Palette As Color() = {Color.FromArgb(79, 129, 189), Color.FromArgb(192, 80, 77), Color.FromArgb(155, 187, 89),
            Color.FromArgb(128, 100, 162), Color.FromArgb(75, 172, 198), Color.FromArgb(247, 150, 70), Color.FromArgb(44, 77, 117), Color.FromArgb(119, 44, 42)}
        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub
        Public ReadOnly Property ChartPanel As New ChartPanelSettings
        Public ReadOnly Property DefaultVisualStyles As New DefaultVisualStyleSet
        Public Property LicenseKey As String

        Private Shared Function Deflate(r As Rectangle, p As Padding) As Rectangle
            If p Is Nothing Then Return r
            Return New Rectangle(r.X + p.Left, r.Y + p.Top, r.Width - p.Left - p.Right, r.Height - p.Top - p.Bottom)
        End Function
        ' Fond et bordure d'une zone selon son style
        Private Shared Sub Box(g As Graphics, r As Rectangle, s As VisualStyle)
            If s.Background IsNot Nothing Then Using b As New SolidBrush(s.Background.Color1) : g.FillRectangle(b, r) : End Using
            ' Only the top border colour and top thickness are read, and they are drawn on all
            ' four sides. The DotNetBar style carries a colour and a thickness for each side.
            If s.BorderColor Is Nothing OrElse s.BorderThickness Is Nothing OrElse s.BorderThickness.Top <= 0 Then Return
            Using p As New Pen(s.BorderColor.Top, s.BorderThickness.Top)
                g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.Clear(BackColor)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            For Each pc In ChartPanel.ChartContainers
                DrawPie(g, pc, New Rectangle(0, 0, Width - 4, Height - 4))
            Next
        End Sub

        Private Sub DrawPie(g As Graphics, pc As PieChart, r As Rectangle)
            Dim cs = pc.ContainerVisualStyles.Default
            If cs.DropShadow.Enabled = Tbool.True Then
                Using b As New SolidBrush(Color.FromArgb(60, Color.Black)) : g.FillRectangle(b, New Rectangle(r.X + 3, r.Y + 3, r.Width, r.Height)) : End Using
            End If
            Box(g, r, cs)
            Dim a = Deflate(r, cs.Padding)
            ' Titres en haut
            For Each t In pc.Titles
                Dim ts = t.ChartTitleVisualStyle, f = If(ts.Font, Font)
                Dim h = CInt(g.MeasureString(t.Text, f, a.Width).Height) + If(ts.Padding Is Nothing, 0, ts.Padding.Top + ts.Padding.Bottom)
                Using b As New SolidBrush(If(ts.TextColor.IsEmpty, Color.Black, ts.TextColor)), sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    g.DrawString(t.Text, f, b, New Rectangle(a.X, a.Y, a.Width, h), sf)
                End Using
                a = New Rectangle(a.X, a.Y + h, a.Width, a.Height - h)
            Next
            Dim pts As New List(Of PieSeriesPoint)
            For Each s In pc.ChartSeries
                pts.AddRange(s.SeriesPoints)
            Next
            ' Légende : bande sous le graphique (horizontale) ou cadre dans le coin bas droit (verticale)
            Dim lg = pc.Legend, ls = lg.ChartLegendVisualStyles.Default, sw = Font.Height
            Dim lr As Rectangle = Rectangle.Empty
            If lg.Visible AndAlso pts.Count > 0 Then
                Dim lp = If(ls.Padding, New Padding), lm = If(ls.Margin, New Padding)
                Dim iw = 0
                For Each p In pts
                    iw = Math.Max(iw, CInt(g.MeasureString(CStr(p.ValueX), Font).Width) + sw + 8)
                Next
                If lg.Direction = Direction.Horizontal Then
                    Dim w = Math.Min(a.Width - lm.Left - lm.Right, iw * pts.Count + lp.Left + lp.Right), h = sw + 4 + lp.Top + lp.Bottom
                    lr = New Rectangle(a.X + (a.Width - w) \ 2, a.Bottom - h - lm.Bottom, w, h)
                    a = New Rectangle(a.X, a.Y, a.Width, lr.Top - lm.Top - a.Y)
                Else
                    Dim w = iw + lp.Left + lp.Right, h = (sw + 4) * pts.Count + lp.Top + lp.Bottom
                    lr = New Rectangle(a.Right - w - lm.Right, a.Bottom - h - lm.Bottom, w, h)
                End If
            End If
            ' Zone du camembert
            Box(g, a, pc.ChartVisualStyle)
            Dim total = 0.0
            For Each p In pts
                total += Val(p.ValueY(0))
            Next
            Dim pa = Deflate(a, pc.ChartVisualStyle.Padding), ex = If(pc.IsExploded, 6, 0)
            Dim dm = Math.Min(pa.Width, pa.Height) - 2 * ex - 4
            If total > 0 AndAlso dm > 10 Then
                Dim pr As New Rectangle(pa.X + (pa.Width - dm) \ 2, pa.Y + (pa.Height - dm) \ 2, dm, dm)
                Dim start = -90.0F
                For i = 0 To pts.Count - 1
                    Dim sweep = CSng(Val(pts(i).ValueY(0)) / total * 360), mid = (start + sweep / 2) * Math.PI / 180
                    Dim sr = pr
                    sr.Offset(CInt(ex * Math.Cos(mid)), CInt(ex * Math.Sin(mid)))
                    Using b As New SolidBrush(Palette(i Mod Palette.Length)), p As New Pen(Color.White, 1.5F)
                        g.FillPie(b, sr, start, sweep) : g.DrawPie(p, sr, start, sweep)
                    End Using
                    start += sweep
                Next
            End If
            ' Éléments de la légende
            If lr.IsEmpty Then Return
            Box(g, lr, ls)
            Dim lp2 = If(ls.Padding, New Padding), x = lr.X + lp2.Left, y = lr.Y + lp2.Top + 2
            Using tb As New SolidBrush(If(ls.TextColor.IsEmpty, Color.Black, ls.TextColor))
                For i = 0 To pts.Count - 1
                    Using b As New SolidBrush(Palette(i Mod Palette.Length)) : g.FillRectangle(b, x, y, sw - 2, sw - 2) : End Using
                    g.DrawString(CStr(pts(i).ValueX), Font, tb, x + sw, y - 1)
                    If lg.Direction = Direction.Horizontal Then x += (lr.Width - lp2.Left - lp2.Right) \ pts.Count Else y += sw + 4
                Next
            End Using
        End Sub
    End Class
End Namespace
