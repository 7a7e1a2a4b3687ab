' Remplace DevComponents.Editors.DateTimeAdv (DateTimeInput, MonthCalendarAdv) : seuls les membres utilisés par Fennedex.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar

Namespace DevComponents.Editors.DateTimeAdv

    Public Class InputButtonSettings
        Public Property Shortcut As eShortcut
        Public Property Symbol As String = ""
        Public Property SymbolColor As Color
        Public Property Visible As Boolean
    End Class
    Public Class DateTimeInputColors
        Public Property Highlight As Color
    End Class
    Public Class PopupCalendarSettings
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property CommandsBackgroundStyle As New ElementStyle
        Public ReadOnly Property NavigationBackgroundStyle As New ElementStyle
        Public Property DisplayMonth As Date
    End Class

    ' Saisie de date pouvant être vide (Value = Date.MinValue), bâtie sur le DateTimePicker de Mono
    Public Class DateTimeInput
        Inherits DateTimePicker
        Implements ISupportInitialize
        Private Empty As Boolean, ByCode As Boolean, ByUser As Boolean
        ''' <summary>
        ''' This event shadows DateTimePicker.ValueChanged and also fires when an empty control is
        ''' filled while the underlying date stays the same, as in Value's setter and UserFill.
        ''' </summary>
        Public Shadows Event ValueChanged As EventHandler

        Public Sub New()
            Format = DateTimePickerFormat.Custom
            SetEmpty()
            Dim mc = TryCast(GetType(DateTimePicker).GetField("month_calendar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Me), Windows.Forms.MonthCalendar)
            If mc IsNot Nothing Then AddHandler mc.DateSelected, AddressOf Picked
        End Sub
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonCustom As New InputButtonSettings
        Public ReadOnly Property ButtonDropDown As New InputButtonSettings
        Public ReadOnly Property Colors As New DateTimeInputColors
        Public ReadOnly Property MonthCalendar As New PopupCalendarSettings
        Public Property IsPopupCalendarOpen As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property WatermarkColor As Color
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Format reste Custom : changer Format recrée la fenêtre sous Mono (perte du focus et de la frappe en cours)
        Private Sub SetEmpty()
            Empty = True
            CustomFormat = " "
        End Sub
        Private Sub Fill()
            Empty = False
            CustomFormat = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        End Sub

        ''' <summary>
        ''' Unlike DateTimePicker.Value, which throws ArgumentOutOfRangeException outside MinDate to
        ''' MaxDate, this setter handles out-of-range dates itself. A date before
        ''' DateTimePicker.MinimumDateTime, such as Date.MinValue, empties the control, which then
        ''' reads back as Date.MinValue. Other dates outside the range are clamped, so a date past
        ''' MaxDate is stored as MaxDate.
        ''' </summary>
        Public Shadows Property Value As Date
            Get
                Return If(Empty, Date.MinValue, MyBase.Value)
            End Get
            Set(v As Date)
                If v < DateTimePicker.MinimumDateTime Then
                    If Not Empty Then SetEmpty() : RaiseEvent ValueChanged(Me, EventArgs.Empty)
                    Return
                End If
                If v < MinDate Then v = MinDate
                If v > MaxDate Then v = MaxDate
                Dim wasEmpty = Empty
                Fill()
                ByCode = True
                Try
                    If MyBase.Value = v Then
                        If wasEmpty Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
                    Else
                        MyBase.Value = v
                    End If
                Finally
                    ByCode = False
                End Try
            End Set
        End Property

        ' Texte affiché (date courte) ; en écriture, accepte une date ou une date-heure de la culture
        Public Overrides Property Text As String
            Get
                Return If(Empty, "", MyBase.Value.ToShortDateString())
            End Get
            Set(v As String)
                Dim d As Date
                If String.IsNullOrWhiteSpace(v) Then
                    Value = Date.MinValue
                ElseIf Date.TryParse(v, d) Then
                    Value = d
                End If
            End Set
        End Property

        ' Mono peint toujours le champ en blanc (SystemColors.Window) : un texte clair (thème sombre) y serait illisible
        Public Overrides Property ForeColor As Color
            Get
                Dim c = MyBase.ForeColor
                Return If(c.GetBrightness > 0.6, SystemColors.WindowText, c)
            End Get
            Set(v As Color)
                MyBase.ForeColor = v
            End Set
        End Property

        ' Vrai aussi pendant un changement fait par l'utilisateur (le calendrier déroulant prend le focus sous Mono)
        Public Shadows ReadOnly Property Focused As Boolean
            Get
                Return MyBase.Focused OrElse ByUser
            End Get
        End Property

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            If Not ByCode AndAlso Empty Then Fill()
            ByUser = Not ByCode
            Try
                RaiseEvent ValueChanged(Me, e)
            Finally
                ByUser = False
            End Try
        End Sub

        ' Le DateTimePicker de Mono ne prend pas le focus au clic : sans lui, la saisie au clavier n'arrive pas
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not MyBase.Focused Then Focus()
            MyBase.OnMouseDown(e)
        End Sub
        ' Un chiffre tapé dans un contrôle vide fait apparaître la date cachée, que la saisie modifie
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If Empty AndAlso ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9)) Then
                UserFill()
                GetType(DateTimePicker).GetMethod("SelectPart", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.Invoke(Me, {0})
            End If
            MyBase.OnKeyDown(e)
        End Sub
        ' Jour choisi dans le calendrier de Mono : sur un contrôle vide, le jour caché déjà en place ne change pas Value
        Private Sub Picked(sender As Object, e As DateRangeEventArgs)
            If Empty Then UserFill()
        End Sub
        Private Sub UserFill()
            Fill()
            ByUser = True
            Try
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            Finally
                ByUser = False
            End Try
        End Sub
    End Class

    Public Class DayAppearance
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BorderColor As Color
        Public Property IsBold As Boolean
        Public Property TextColor As Color
    End Class
    Public Class CalendarColors
        ''' <summary>
        ''' The marker colours and WeekOfYear are never read by this stub's painting, so marked
        ''' dates look like ordinary days. DotNetBar colours its marked dates with these settings.
        ''' </summary>
        Public ReadOnly Property AnnualMarker As New DayAppearance
        Public ReadOnly Property Day As New DayAppearance
        Public ReadOnly Property DayLabel As New DayAppearance
        Public ReadOnly Property DayMarker As New DayAppearance
        Public ReadOnly Property MonthlyMarker As New DayAppearance
        Public ReadOnly Property Selection As New DayAppearance
        Public ReadOnly Property Today As New DayAppearance
        Public ReadOnly Property TrailingDay As New DayAppearance
        Public ReadOnly Property Weekend As New DayAppearance
        Public ReadOnly Property WeeklyMarker As New DayAppearance
        Public ReadOnly Property WeekOfYear As New DayAppearance
    End Class

    ' Calendrier mensuel peint (le MonthCalendar de Mono ne dessine rien sous 10,5 pt)
    Public Class MonthCalendarAdv
        Inherits Control
        Public Event ItemClick As EventHandler
        Private Disp As Date = Date.Today, Sel As Date = Date.Today

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property CommandsBackgroundStyle As New ElementStyle
        Public ReadOnly Property NavigationBackgroundStyle As New ElementStyle
        Public ReadOnly Property Colors As New CalendarColors
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DaySize As New Size(24, 15)
        Public Property FirstDayOfWeek As DayOfWeek = DayOfWeek.Sunday
        ''' <summary>
        ''' This value is stored but never read here: a click always selects exactly one day.
        ''' </summary>
        Public Property MaxSelectionCount As Integer = 1
        Public Property MinDate As Date
        Public Property MonthSelectorShortMonthNames As Boolean
        Public Property NavigationButtonSize As New Size(10, 18)
        Public Property DisplayMonth As Date
            Get
                Return Disp
            End Get
            Set(v As Date)
                Disp = New Date(v.Year, v.Month, 1) : Invalidate()
            End Set
        End Property
        Public Property SelectedDate As Date
            Get
                Return Sel
            End Get
            Set(v As Date)
                Sel = v.Date : Invalidate()
            End Set
        End Property
        Private TodayBtn As Boolean
        Public Property TodayButtonVisible As Boolean
            Get
                Return TodayBtn
            End Get
            Set(v As Boolean)
                TodayBtn = v : Invalidate()
            End Set
        End Property

        ' Zones : en-tête, noms des jours, grille 6x7, pied (bouton Aujourd'hui)
        Private Sub Layout2(ByRef head As Rectangle, ByRef labels As Rectangle, ByRef grid As Rectangle, ByRef foot As Rectangle)
            Dim b = BackgroundStyle
            Dim r = New Rectangle(b.BorderLeftWidth, b.BorderTopWidth, Width - b.BorderLeftWidth - b.BorderRightWidth, Height - b.BorderTopWidth - b.BorderBottomWidth)
            Dim nf = If(NavigationBackgroundStyle.Font, Font)
            Dim hh = Math.Max(NavigationButtonSize.Height, nf.Height) + 6, lh = Font.Height + 4
            head = New Rectangle(r.X, r.Y, r.Width, hh)
            labels = New Rectangle(r.X, head.Bottom, r.Width, lh)
            ' Avec le bouton Aujourd'hui, les lignes gardent la hauteur DaySize et la zone des commandes prend le reste
            Dim gh = r.Bottom - labels.Bottom
            If TodayBtn Then gh = Math.Min(gh - Font.Height - 8, 6 * Math.Max(DaySize.Height, Font.Height + 2))
            grid = New Rectangle(r.X, labels.Bottom, r.Width, Math.Max(6, gh))
            foot = New Rectangle(r.X, grid.Bottom, r.Width, If(TodayBtn, r.Bottom - grid.Bottom, 0))
        End Sub

        Private Function FirstCell() As Date
            Return Disp.AddDays(-((CInt(Disp.DayOfWeek) - CInt(FirstDayOfWeek) + 7) Mod 7))
        End Function
        Private Shared Function Cell(grid As Rectangle, i As Integer) As Rectangle
            Dim x0 = grid.X + grid.Width * (i Mod 7) \ 7, x1 = grid.X + grid.Width * (i Mod 7 + 1) \ 7
            Dim y0 = grid.Y + grid.Height * (i \ 7) \ 6, y1 = grid.Y + grid.Height * (i \ 7 + 1) \ 6
            Return New Rectangle(x0, y0, x1 - x0, y1 - y0)
        End Function
        Private Shared Function Pick(ParamArray c() As Color) As Color
            For Each x In c
                If Not x.IsEmpty AndAlso x.A > 0 Then Return x
            Next
            Return Color.Black
        End Function
        Private Shared Function Contrast(c As Color) As Color
            Return If(c.GetBrightness < 0.5, Color.White, Color.Black)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics, b = BackgroundStyle, c = Colors
            Dim head, labels, grid, foot As Rectangle
            Layout2(head, labels, grid, foot)
            Dim bg = Pick(b.BackColor, BackColor, Color.White)
            g.Clear(bg)
            ' Bordures de côté (couleur du côté, sinon BorderColor)
            Using p As New SolidBrush(Pick(b.BorderTopColor, b.BorderColor, bg)) : g.FillRectangle(p, 0, 0, Width, b.BorderTopWidth) : End Using
            Using p As New SolidBrush(Pick(b.BorderBottomColor, b.BorderColor, bg)) : g.FillRectangle(p, 0, Height - b.BorderBottomWidth, Width, b.BorderBottomWidth) : End Using
            Using p As New SolidBrush(Pick(b.BorderLeftColor, b.BorderColor, bg)) : g.FillRectangle(p, 0, 0, b.BorderLeftWidth, Height) : End Using
            Using p As New SolidBrush(Pick(b.BorderRightColor, b.BorderColor, bg)) : g.FillRectangle(p, Width - b.BorderRightWidth, 0, b.BorderRightWidth, Height) : End Using
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Dim sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            ' En-tête : mois et flèches
            Dim n = NavigationBackgroundStyle, nbg = Pick(n.BackColor, SystemColors.ActiveCaption)
            Dim nr = Rectangle.Inflate(head, -1, -1)
            Using p = PanelEx.RoundRect(nr, If(n.CornerType = eCornerType.Rounded, n.CornerDiameter, 0)), br As New SolidBrush(nbg)
                g.FillPath(br, p)
            End Using
            Dim ntc = Pick(n.TextColor, Contrast(nbg))
            Dim title = Disp.ToString("MMMM yyyy")
            Using br As New SolidBrush(ntc)
                g.DrawString(Char.ToUpper(title(0)) & title.Substring(1), If(n.Font, Font), br, head, sf)
                Dim w = NavigationButtonSize.Width, cy = head.Y + head.Height \ 2, h = Math.Min(NavigationButtonSize.Height, head.Height - 4) \ 2
                g.FillPolygon(br, {New Point(head.X + 6, cy), New Point(head.X + 6 + w, cy - h), New Point(head.X + 6 + w, cy + h)})
                g.FillPolygon(br, {New Point(head.Right - 6, cy), New Point(head.Right - 6 - w, cy - h), New Point(head.Right - 6 - w, cy + h)})
            End Using
            ' Noms des jours
            Dim bold As New Font(Font, FontStyle.Bold)
            Using br As New SolidBrush(Pick(c.DayLabel.BackColor, bg)) : g.FillRectangle(br, labels) : End Using
            Dim names = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.AbbreviatedDayNames
            Using br As New SolidBrush(Pick(c.DayLabel.TextColor, Contrast(Pick(c.DayLabel.BackColor, bg))))
                For i = 0 To 6
                    Dim cr = Cell(labels, i)
                    g.DrawString(names((i + CInt(FirstDayOfWeek)) Mod 7).TrimEnd("."c), If(c.DayLabel.IsBold, bold, Font), br, New Rectangle(cr.X, labels.Y, cr.Width, labels.Height), sf)
                Next
            End Using
            ' Grille des jours
            Dim d = FirstCell()
            For i = 0 To 41
                Dim cr = Cell(grid, i), a = c.Day
                If d.Month <> Disp.Month Then
                    a = c.TrailingDay
                ElseIf d = Sel Then
                    a = c.Selection
                ElseIf d = Date.Today Then
                    a = c.Today
                ElseIf d.DayOfWeek = DayOfWeek.Saturday OrElse d.DayOfWeek = DayOfWeek.Sunday Then
                    a = c.Weekend
                End If
                Dim back = Pick(a.BackColor, c.Day.BackColor, bg)
                Dim txt = If(a Is c.Selection, Pick(a.TextColor, Color.White), If(a Is c.TrailingDay, Pick(a.TextColor, Color.Gray), Pick(a.TextColor, c.Day.TextColor, Contrast(back))))
                Dim ir = Rectangle.Inflate(cr, -1, -1)
                Using br As New LinearGradientBrush(New Rectangle(ir.X, ir.Y - 1, Math.Max(1, ir.Width), ir.Height + 2), back, Pick(a.BackColor2, back), 90)
                    If a Is c.Selection OrElse a Is c.Today Then
                        Using p = PanelEx.RoundRect(ir, 6) : g.FillPath(br, p) : End Using
                    Else
                        g.FillRectangle(br, cr)
                    End If
                End Using
                Using br As New SolidBrush(txt)
                    g.DrawString(d.Day.ToString, If(a.IsBold OrElse c.Day.IsBold, bold, Font), br, cr, sf)
                End Using
                d = d.AddDays(1)
            Next
            ' Pied : bouton Aujourd'hui
            If TodayBtn Then
                Dim cb = CommandsBackgroundStyle, fbg = Pick(cb.BackColor, SystemColors.Control)
                Using br As New SolidBrush(fbg) : g.FillRectangle(br, foot) : End Using
                Using br As New SolidBrush(Pick(cb.TextColor, Contrast(fbg)))
                    g.DrawString("Aujourd'hui", Font, br, foot, sf)
                End Using
            End If
            bold.Dispose() : sf.Dispose()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim head, labels, grid, foot As Rectangle
            Layout2(head, labels, grid, foot)
            If head.Contains(e.Location) Then
                If e.X < head.X + NavigationButtonSize.Width + 16 Then DisplayMonth = Disp.AddMonths(-1)
                If e.X > head.Right - NavigationButtonSize.Width - 16 Then DisplayMonth = Disp.AddMonths(1)
            ElseIf TodayBtn AndAlso foot.Contains(e.Location) Then
                Choose(Date.Today)
            ElseIf grid.Contains(e.Location) Then
                For i = 0 To 41
                    If Cell(grid, i).Contains(e.Location) Then Choose(FirstCell().AddDays(i)) : Exit For
                Next
            End If
        End Sub
        Private Sub Choose(d As Date)
            If d < MinDate.Date Then Return
            Disp = New Date(d.Year, d.Month, 1)
            SelectedDate = d
            RaiseEvent ItemClick(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
