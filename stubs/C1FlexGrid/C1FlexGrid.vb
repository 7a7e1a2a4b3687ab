' Remplace ComponentOne C1FlexGrid (C1.Win.C1FlexGrid.C1FlexGrid) : grille dessinée à la main pour Mono WinForms.
Imports System.ComponentModel
Imports System.Data
Imports System.Globalization
Imports C1.Win.C1FlexGrid.Classic

Namespace C1.Win.C1FlexGrid
    Friend Class CellData
        Public Value, UserData, Bold As Object
        Public Style As CellStyle
        Public Fore As Color = Color.Empty, Back As Color = Color.Empty
        Public Image As Image
        Public ImgAlign As Integer = -1
    End Class

    Friend Class ColInfo
        Public Data As DataColumn
        Public Width As Integer = -1, Align As Integer = 9, FixedAlign As Integer = -1
        Public Hidden, Merge As Boolean
        Public Format As String = "", Combo As String = ""
    End Class

    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly colL As New List(Of ColInfo)
        Private ReadOnly cells As New Dictionary(Of Long, CellData)
        Private ReadOnly rowH As New Dictionary(Of Integer, Integer)
        Private ReadOnly rowHid As New HashSet(Of Integer)
        Private ReadOnly mergeRows As New HashSet(Of Integer)
        Private nRows As Integer = 50, nFixR As Integer = 1, nFixC As Integer = 1
        Private view As DataView
        Private curRow As Integer = 1, curCol As Integer = 1, selRow As Integer = 1
        Private topR As Integer = 1, leftC As Integer = 1
        Private mRow As Integer = -1, mCol As Integer = -1
        Private sortCol As Integer = -1, sortDesc As Boolean
        Private inPaint, ending As Boolean
        Private editor As Control, editRow, editCol As Integer
        Private ReadOnly vsb As New VScrollBar, hsb As New HScrollBar
        Private _redraw As RedrawSettings = RedrawSettings.flexRDBuffered
        Private _scroll As ScrollBars = ScrollBars.Both

        Public ReadOnly Property Styles As CellStyleCollection
        Public ReadOnly Property Tree As New Tree
        Public Property DrawMode As DrawModeEnum
        Public Property AllowMerging As AllowMergingEnum
        Public Property AllowMergingFixed As AllowMergingEnum
        Public Property Editable As EditableSettings
        Public Property ComboList As String = ""
        Public Property ExplorerBar As ExplorerBarSettings
        Public Property SelectionMode As SelModeSettings
        Public Property GridLines As GridStyleSettings = GridStyleSettings.flexGridFlat
        Public Property GridLinesFixed As GridStyleSettings = GridStyleSettings.flexGridFlat
        Public Property BackColorAlternate As Color = Color.Empty
        Public Property BackColorFixed As Color = SystemColors.Control
        Public Property BackColorBkg As Color = SystemColors.AppWorkspace
        Public Property BackColorSel As Color = SystemColors.Highlight
        Public Property ForeColorFixed As Color = SystemColors.ControlText
        Public Property ForeColorSel As Color = SystemColors.HighlightText
        Public Property GridColor As Color = SystemColors.ControlDark
        Public Property GridColorFixed As Color = SystemColors.ControlDark
        Public Property SheetBorder As Color = Color.Black
        Public Property TreeColor As Color = Color.DarkGray
        Public Property BorderStyle As Util.BaseControls.BorderStyleEnum
        Public Property AllowBigSelection As Boolean = True
        Public Property AllowSelection As Boolean = True
        ''' <summary>
        ''' AllowUserResizing is only stored, and no mouse code in this stub resizes rows or
        ''' columns. The library lets the user drag row and column borders when this setting allows
        ''' it.
        ''' </summary>
        Public Property AllowUserResizing As AllowUserResizeSettings
        Public Property AutoResize As Boolean
        Public Property AutoSizeMode As AutoSizeSettings
        Public Property WordWrap As Boolean
        Public Property EditOptions As EditFlags
        ''' <summary>
        ''' NodeOpenPicture, NodeClosedPicture, Tree and OutlineCol are only stored here, so no
        ''' outline tree is ever drawn, expanded or collapsed. The library draws the outline in the
        ''' column that OutlineCol names.
        ''' </summary>
        Public Property NodeOpenPicture As Image
        Public Property NodeClosedPicture As Image
        Public Property OutlineCol As Integer = -1
        Public Property StyleInfo As String
        Public Property RowHeightMin As Integer

        Public Event OwnerDrawCell(sender As Object, e As OwnerDrawCellEventArgs)
        Public Event BeforeEdit(sender As Object, e As RowColEventArgs)
        Public Event AfterEdit(sender As Object, e As RowColEventArgs)
        Public Event BeforeMouseDown(sender As Object, e As BeforeMouseDownEventArgs)
        Public Event MouseHoverCell(sender As Object, e As EventArgs)
        Public Event AfterSort(sender As Object, e As SortColEventArgs)

        Public Sub New()
            Styles = New CellStyleCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable Or ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, True)
            BackColor = SystemColors.Window
            For i = 1 To 10 : colL.Add(New ColInfo) : Next
            vsb.Visible = False : hsb.Visible = False
            Controls.Add(vsb) : Controls.Add(hsb)
            AddHandler vsb.ValueChanged, Sub()
                                             topR = vsb.Value : Invalidate()
                                         End Sub
            AddHandler hsb.ValueChanged, Sub()
                                             leftC = hsb.Value : Invalidate()
                                         End Sub
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed()
        End Sub

        ' --- modèle ---
        Private Shared Function K(r As Integer, c As Integer) As Long
            Return (CLng(r) << 20) Or c
        End Function
        Friend Function CD(r As Integer, c As Integer, create As Boolean) As CellData
            Dim d As CellData = Nothing
            If Not cells.TryGetValue(K(r, c), d) AndAlso create Then
                Check(r, c) : d = New CellData : cells(K(r, c)) = d
            End If
            Return d
        End Function
        Protected Friend Sub CheckRow(r As Integer)
            If r < 0 OrElse r >= Rows Then Throw New ArgumentOutOfRangeException("row", r, "Index de ligne hors limites")
        End Sub
        Protected Friend Sub CheckCol(c As Integer)
            If c < 0 OrElse c >= colL.Count Then Throw New ArgumentOutOfRangeException("col", c, "Index de colonne hors limites")
        End Sub
        Protected Friend Sub Check(r As Integer, c As Integer)
            CheckRow(r) : CheckCol(c)
        End Sub
        Friend Function ColI(c As Integer) As ColInfo
            CheckCol(c) : Return colL(c)
        End Function
        Friend Sub Repaint()
            If Not inPaint Then Invalidate()
        End Sub
        Private Sub Changed()
            If inPaint Then Return
            curRow = Math.Min(curRow, Rows - 1) : selRow = Math.Min(selRow, Rows - 1) : curCol = Math.Min(curCol, colL.Count - 1)
            If _redraw = 0 Then Return
            UpdateScroll() : Invalidate()
        End Sub

        Public Property Rows As Integer
            Get
                Return If(view Is Nothing, nRows, nFixR + view.Count)
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("Rows")
                If view IsNot Nothing Then
                    ' grille liée : ajoute ou supprime des lignes de données
                    Dim n = Math.Max(0, value - nFixR)
                    While view.Count < n : view.AddNew().EndEdit() : End While
                    While view.Count > n : view(view.Count - 1).Delete() : End While
                Else
                    nRows = value
                    If nFixR > value Then nFixR = value
                End If
                For Each key In cells.Keys.Where(Function(x) (x >> 20) >= value).ToList() : cells.Remove(key) : Next
                For Each key In rowH.Keys.Where(Function(x) x >= value).ToList() : rowH.Remove(key) : Next
                rowHid.RemoveWhere(Function(x) x >= value) : mergeRows.RemoveWhere(Function(x) x >= value)
                Changed()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return colL.Count
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("Cols")
                While colL.Count < value : colL.Add(New ColInfo) : End While
                If colL.Count > value Then colL.RemoveRange(value, colL.Count - value)
                For Each key In cells.Keys.Where(Function(x) (x And &HFFFFF) >= value).ToList() : cells.Remove(key) : Next
                If nFixC > value Then nFixC = value
                Changed()
            End Set
        End Property

        Public Property FixedRows As Integer
            Get
                Return nFixR
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("FixedRows")
                If view Is Nothing AndAlso nRows < value Then nRows = value
                nFixR = value : topR = value : Changed()
            End Set
        End Property

        Public Property FixedCols As Integer
            Get
                Return nFixC
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("FixedCols")
                If view IsNot Nothing Then
                    ' grille liée : les colonnes de données suivent les colonnes fixes
                    While nFixC < value : colL.Insert(0, New ColInfo) : nFixC += 1 : End While
                    While nFixC > value AndAlso colL.Count > 0 AndAlso colL(0).Data Is Nothing : colL.RemoveAt(0) : nFixC -= 1 : End While
                End If
                nFixC = value
                While colL.Count < value : colL.Add(New ColInfo) : End While
                leftC = value : Changed()
            End Set
        End Property

        ' "colL,fixedCols,…" : seuls les deux premiers champs comptent
        Public Property ColumnInfo As String
            Get
                Return $"{Cols},{FixedCols},0,0,0,-1,Columns:"
            End Get
            Set(value As String)
                Dim p = If(value, "").Split(","c)
                If p.Length > 1 Then Cols = CInt(p(0)) : FixedCols = CInt(p(1))
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return If(view Is Nothing, Nothing, If(CObj(view.Table), view))
            End Get
            Set(value As Object)
                EndEdit(False)
                If view IsNot Nothing Then RemoveHandler view.ListChanged, AddressOf ListChanged
                view = Nothing
                cells.Clear() : rowH.Clear() : rowHid.Clear() : mergeRows.Clear() : sortCol = -1
                ' Only a DataTable or a DataView gets bound here. Any other value, such as a list
                ' or a BindingSource, leaves the grid unbound, with its rows cut back to the fixed
                ' rows. The library also binds those other sources.
                Dim t As DataTable = TryCast(value, DataTable)
                Dim dv As DataView = If(TryCast(value, DataView), If(t Is Nothing, Nothing, New DataView(t)))
                Dim n = colL.Count
                colL.Clear()
                For i = 1 To nFixC : colL.Add(New ColInfo) : Next
                If dv Is Nothing Then
                    nRows = nFixR
                    While colL.Count < n : colL.Add(New ColInfo) : End While
                Else
                    ' les réglages de colonnes sont recréés à chaque liaison
                    For Each dc As DataColumn In dv.Table.Columns : colL.Add(New ColInfo With {.Data = dc}) : Next
                    view = dv
                    AddHandler view.ListChanged, AddressOf ListChanged
                End If
                curRow = If(Rows > nFixR, nFixR, -1) : selRow = curRow : curCol = nFixC
                topR = nFixR : leftC = nFixC
                Changed()
            End Set
        End Property
        Private Sub ListChanged(sender As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.ItemChanged Then Repaint() Else Changed()
        End Sub
        Private Function DataCell(r As Integer, c As Integer) As DataColumn
            If view Is Nothing OrElse r < nFixR Then Return Nothing
            Return colL(c).Data
        End Function

        ' Valeur brute de la cellule (Nothing pour DBNull)
        Public Function GetData(r As Integer, c As Integer) As Object
            Check(r, c)
            Dim dc = DataCell(r, c)
            If dc IsNot Nothing Then
                Dim v = view(r - nFixR).Row(dc)
                Return If(IsDBNull(v), Nothing, v)
            End If
            Dim d = CD(r, c, False)
            If (d Is Nothing OrElse d.Value Is Nothing) AndAlso r = 0 AndAlso colL(c).Data IsNot Nothing Then Return colL(c).Data.ColumnName
            Return If(d Is Nothing, Nothing, d.Value)
        End Function
        ''' <summary>
        ''' In this stub SetData always returns True unless it throws. The library's SetData returns
        ''' whether the assignment succeeded.
        ''' </summary>
        Public Function SetData(r As Integer, c As Integer, v As Object) As Boolean
            Check(r, c)
            Dim dc = DataCell(r, c)
            If dc IsNot Nothing Then
                view(r - nFixR).Row(dc) = ToColumn(v, dc)
            Else
                CD(r, c, True).Value = v
            End If
            Repaint()
            Return True
        End Function
        Private Shared Function ToColumn(v As Object, dc As DataColumn) As Object
            If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso CStr(v).Trim() = "") Then
                Return If(dc.DataType Is GetType(String) AndAlso Not dc.AllowDBNull, "", DBNull.Value)
            End If
            If dc.DataType.IsInstanceOfType(v) Then Return v
            Try
                Return Convert.ChangeType(v, dc.DataType, CultureInfo.CurrentCulture)
            Catch ex As FormatException
                Return Convert.ChangeType(v, dc.DataType, CultureInfo.InvariantCulture)
            End Try
        End Function
        Default Public Property Item(r As Integer, c As Integer) As Object
            Get
                Return GetData(r, c)
            End Get
            Set(value As Object)
                SetData(r, c, value)
            End Set
        End Property
        Protected Friend Function GetText(r As Integer, c As Integer) As String
            Dim v = GetData(r, c)
            Return If(v Is Nothing, "", Convert.ToString(v, CultureInfo.CurrentCulture))
        End Function
        ' Texte affiché : ColFormat s'applique aux nombres et aux dates seulement
        Public Function GetDataDisplay(r As Integer, c As Integer) As String
            Dim v = GetData(r, c), f = colL(c).Format
            If f <> "" AndAlso r >= nFixR AndAlso TypeOf v Is IFormattable AndAlso Not TypeOf v Is [Enum] Then
                Return CType(v, IFormattable).ToString(f, CultureInfo.CurrentCulture)
            End If
            Return If(v Is Nothing, "", Convert.ToString(v, CultureInfo.CurrentCulture))
        End Function

        Public Sub SetCellStyle(r As Integer, c As Integer, s As CellStyle)
            CD(r, c, True).Style = s : Repaint()
        End Sub
        Public Sub SetCellStyle(r As Integer, c As Integer, name As String)
            SetCellStyle(r, c, Styles.Add(name))
        End Sub
        Public Sub SetCellImage(r As Integer, c As Integer, img As Image)
            CD(r, c, True).Image = img : Repaint()
        End Sub
        Public Function GetCellRange(r As Integer, c As Integer) As CellRange
            Check(r, c) : Return New CellRange(Me, r, c, r, c)
        End Function
        Public Function GetCellRange(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer) As CellRange
            Check(r1, c1) : Check(r2, c2) : Return New CellRange(Me, r1, c1, r2, c2)
        End Function

        ' Propriétés de cellule (Cell(flexcp…))
        Protected Friend Function GetCellProp(s As CellPropertySettings, r As Integer, c As Integer) As Object
            Check(r, c)
            Dim d = CD(r, c, False)
            Select Case s
                Case CellPropertySettings.flexcpText : Return GetText(r, c)
                Case CellPropertySettings.flexcpBackColor
                    If d Is Nothing Then Return Color.Empty
                    Return If(d.Back.IsEmpty AndAlso d.Style IsNot Nothing, d.Style.BackColor, d.Back)
                Case CellPropertySettings.flexcpForeColor
                    If d Is Nothing Then Return Color.Empty
                    Return If(d.Fore.IsEmpty AndAlso d.Style IsNot Nothing, d.Style.ForeColor, d.Fore)
                Case CellPropertySettings.flexcpFontBold : Return d IsNot Nothing AndAlso d.Bold IsNot Nothing AndAlso CBool(d.Bold)
                Case CellPropertySettings.flexcpPicture : Return d?.Image
                Case CellPropertySettings.flexcpPictureAlignment : Return If(d Is Nothing, 0, d.ImgAlign)
                Case CellPropertySettings.flexcpData : Return d?.UserData
            End Select
            ' This stub handles only the seven cell properties above: any other gives Nothing, and
            ' SetCellProp ignores it. The library supports further cell properties, such as
            ' alignment and font.
            Return Nothing
        End Function
        Protected Friend Sub SetCellProp(s As CellPropertySettings, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer, v As Object)
            Check(r1, c1) : Check(r2, c2)
            For r = Math.Min(r1, r2) To Math.Max(r1, r2)
                For c = Math.Min(c1, c2) To Math.Max(c1, c2)
                    If s = CellPropertySettings.flexcpText Then SetData(r, c, v) : Continue For
                    Dim d = CD(r, c, True)
                    Select Case s
                        Case CellPropertySettings.flexcpBackColor : d.Back = If(v Is Nothing, Color.Empty, CType(v, Color))
                        Case CellPropertySettings.flexcpForeColor : d.Fore = If(v Is Nothing, Color.Empty, CType(v, Color))
                        Case CellPropertySettings.flexcpFontBold : d.Bold = If(v Is Nothing, Nothing, CObj(CBool(v)))
                        Case CellPropertySettings.flexcpPicture : d.Image = CType(v, Image)
                        Case CellPropertySettings.flexcpPictureAlignment : d.ImgAlign = CInt(v)
                        Case CellPropertySettings.flexcpData : d.UserData = v
                    End Select
                Next
            Next
            Repaint()
        End Sub

        ' Efface textes et mises en forme ; garde Rows et Cols
        Public Sub Clear()
            EndEdit(False) : cells.Clear() : Repaint()
        End Sub
        Public Sub AddItem(item As String)
            Dim r = Rows
            Rows = r + 1
            Dim p = If(item, "").Split(ChrW(9))
            For c = 0 To Math.Min(p.Length, colL.Count) - 1
                If p(c) <> "" Then SetData(r, c, p(c))
            Next
        End Sub

        ' --- lignes et colonnes ---
        Private ReadOnly Property DefRowH As Integer
            Get
                Return Math.Max(Font.Height + 4, RowHeightMin)
            End Get
        End Property
        Protected Friend Function GetRowHeight(r As Integer) As Integer
            CheckRow(r)
            Dim h As Integer
            Return If(rowH.TryGetValue(r, h), h, DefRowH)
        End Function
        Protected Friend Sub SetRowHeight(r As Integer, h As Integer)
            CheckRow(r)
            If h < 0 Then rowH.Remove(r) Else rowH(r) = h
            Changed()
        End Sub
        Protected Friend Function GetRowHidden(r As Integer) As Boolean
            CheckRow(r) : Return rowHid.Contains(r)
        End Function
        Protected Friend Sub SetRowHidden(r As Integer, v As Boolean)
            CheckRow(r)
            If v Then rowHid.Add(r) Else rowHid.Remove(r)
            Changed()
        End Sub
        Protected Friend Function GetMergeRow(r As Integer) As Boolean
            CheckRow(r) : Return mergeRows.Contains(r)
        End Function
        Protected Friend Sub SetMergeRow(r As Integer, v As Boolean)
            CheckRow(r)
            If v Then mergeRows.Add(r) Else mergeRows.Remove(r)
            Repaint()
        End Sub
        Protected Friend Function GetColWidth(c As Integer) As Integer
            Dim w = ColI(c).Width
            Return If(w < 0, 64, w)
        End Function
        Protected Friend Sub SetColWidth(c As Integer, w As Integer)
            ColI(c).Width = w : Changed()
        End Sub
        Protected Friend Sub ColChanged()
            Changed()
        End Sub
        Private Function RH(r As Integer) As Integer
            If rowHid.Contains(r) Then Return 0
            Dim h As Integer
            Return If(rowH.TryGetValue(r, h), h, DefRowH)
        End Function
        Private Function CW(c As Integer) As Integer
            Dim ci = colL(c)
            Return If(ci.Hidden, 0, If(ci.Width < 0, 64, ci.Width))
        End Function

        Public Sub AutoSizeCol(c As Integer)
            CheckCol(c)
            Dim w = 0
            For r = 0 To Rows - 1
                If Not rowHid.Contains(r) Then w = Math.Max(w, TextRenderer.MeasureText(GetDataDisplay(r, c), CellFont(r, c)).Width)
            Next
            SetColWidth(c, w + 8)
        End Sub
        Public Sub AutoSizeCols()
            For c = 0 To colL.Count - 1 : AutoSizeCol(c) : Next
        End Sub

        ' --- état courant ---
        Public Property Row As Integer
            Get
                Return curRow
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= Rows Then Throw New ArgumentOutOfRangeException("Row", value, "Index de ligne hors limites")
                curRow = value : selRow = value : Repaint()
            End Set
        End Property
        Public Property Col As Integer
            Get
                Return curCol
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= colL.Count Then Throw New ArgumentOutOfRangeException("Col", value, "Index de colonne hors limites")
                curCol = value : Repaint()
            End Set
        End Property
        Public Property RowSel As Integer
            Get
                Return selRow
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= Rows Then Throw New ArgumentOutOfRangeException("RowSel")
                selRow = value : Repaint()
            End Set
        End Property
        Public ReadOnly Property MouseRow As Integer
            Get
                Return mRow
            End Get
        End Property
        Public ReadOnly Property MouseCol As Integer
            Get
                Return mCol
            End Get
        End Property
        Public Property TopRow As Integer
            Get
                Return topR
            End Get
            Set(value As Integer)
                topR = Math.Max(nFixR, Math.Min(value, Rows - 1)) : UpdateScroll() : Repaint()
            End Set
        End Property
        ''' <summary>
        ''' The c2 and show arguments are ignored here. Only Row, Col and RowSel change, and nothing
        ''' is scrolled into view. The library's Select also sets the column end of the selection
        ''' and, when show is True, brings the cell into view.
        ''' </summary>
        Public Overloads Sub [Select](r1 As Integer, c1 As Integer, Optional r2 As Integer = -1, Optional c2 As Integer = -1, Optional show As Boolean = True)
            Row = r1 : Col = c1
            If r2 >= 0 Then RowSel = r2
        End Sub
        Public Overrides Property Text As String
            Get
                If colL Is Nothing OrElse curRow < 0 OrElse curCol < 0 OrElse curRow >= Rows OrElse curCol >= colL.Count Then Return ""
                Return GetText(curRow, curCol)
            End Get
            Set(value As String)
                If curRow >= 0 AndAlso curCol >= 0 Then SetData(curRow, curCol, value)
            End Set
        End Property
        Public Property Redraw As RedrawSettings
            Get
                Return _redraw
            End Get
            Set(value As RedrawSettings)
                _redraw = value
                If value <> 0 Then Changed()
            End Set
        End Property
        Public Property ScrollBars As ScrollBars
            Get
                Return _scroll
            End Get
            Set(value As ScrollBars)
                _scroll = value : Changed()
            End Set
        End Property
        Public Property MergeCells As MergeSettings
            Get
                Return CType(AllowMerging, MergeSettings)
            End Get
            Set(value As MergeSettings)
                AllowMerging = CType(value, AllowMergingEnum) : Repaint()
            End Set
        End Property

        ' --- fusion : cellules voisines de même texte dans une colonne MergeCol ou une ligne MergeRow ---
        Public Function GetMergedRange(r As Integer, c As Integer) As CellRange
            Check(r, c)
            Dim r1 = r, r2 = r, c1 = c, c2 = c
            Dim fixedCell = r < nFixR OrElse c < nFixC
            If AllowMerging <> AllowMergingEnum.None OrElse (fixedCell AndAlso AllowMergingFixed <> AllowMergingEnum.None) Then
                Dim t = GetText(r, c)
                If t <> "" Then
                    If mergeRows.Contains(r) Then
                        Dim lo = If(c < nFixC, 0, nFixC), hi = If(c < nFixC, nFixC - 1, colL.Count - 1)
                        While c1 > lo AndAlso GetText(r, c1 - 1) = t : c1 -= 1 : End While
                        While c2 < hi AndAlso GetText(r, c2 + 1) = t : c2 += 1 : End While
                    End If
                    If c1 = c2 AndAlso colL(c).Merge Then
                        Dim lo = If(r < nFixR, 0, nFixR), hi = If(r < nFixR, nFixR - 1, Rows - 1)
                        While r1 > lo AndAlso GetText(r1 - 1, c) = t : r1 -= 1 : End While
                        While r2 < hi AndAlso GetText(r2 + 1, c) = t : r2 += 1 : End While
                    End If
                End If
            End If
            Return New CellRange(Me, r1, c1, r2, c2)
        End Function

        ' --- géométrie ---
        Private Function FixedH() As Integer
            Dim h = 0
            For i = 0 To nFixR - 1 : h += RH(i) : Next
            Return h
        End Function
        Private Function FixedW() As Integer
            Dim w = 0
            For i = 0 To nFixC - 1 : w += CW(i) : Next
            Return w
        End Function
        Private Function RowTop(r As Integer) As Integer
            Dim y = 0
            If r < nFixR Then
                For i = 0 To r - 1 : y += RH(i) : Next
                Return y
            End If
            y = FixedH()
            If r >= topR Then
                For i = topR To r - 1 : y += RH(i) : Next
            Else
                For i = r To topR - 1 : y -= RH(i) : Next
            End If
            Return y
        End Function
        Private Function ColLeft(c As Integer) As Integer
            Dim x = 0
            If c < nFixC Then
                For i = 0 To c - 1 : x += CW(i) : Next
                Return x
            End If
            x = FixedW()
            If c >= leftC Then
                For i = leftC To c - 1 : x += CW(i) : Next
            Else
                For i = c To leftC - 1 : x -= CW(i) : Next
            End If
            Return x
        End Function
        Private Function RangeRect(m As CellRange) As Rectangle
            Dim w = 0, h = 0
            For c = m.c1 To m.c2 : w += CW(c) : Next
            For r = m.r1 To m.r2 : h += RH(r) : Next
            Return New Rectangle(ColLeft(m.c1), RowTop(m.r1), w, h)
        End Function
        Private ReadOnly Property ViewW As Integer
            Get
                Return ClientSize.Width - If(vsb.Visible, vsb.Width, 0)
            End Get
        End Property
        Private ReadOnly Property ViewH As Integer
            Get
                Return ClientSize.Height - If(hsb.Visible, hsb.Height, 0)
            End Get
        End Property

        Private Sub HitTest(x As Integer, y As Integer, ByRef hr As Integer, ByRef hc As Integer)
            hr = -1 : hc = -1
            If x >= ViewW OrElse y >= ViewH Then Return
            Dim yy = 0, fh = FixedH()
            Dim r = If(y < fh, 0, topR)
            If y >= fh Then yy = fh
            While r < Rows
                Dim h = RH(r)
                If y >= yy AndAlso y < yy + h Then hr = r : Exit While
                yy += h : r += 1
                If y < fh AndAlso r >= nFixR Then Exit While
            End While
            Dim xx = 0, fw = FixedW()
            Dim c = If(x < fw, 0, leftC)
            If x >= fw Then xx = fw
            While c < colL.Count
                Dim w = CW(c)
                If x >= xx AndAlso x < xx + w Then hc = c : Exit While
                xx += w : c += 1
                If x < fw AndAlso c >= nFixC Then Exit While
            End While
            If hr < 0 OrElse hc < 0 Then hr = -1 : hc = -1
        End Sub

        Private Sub UpdateScroll()
            If inPaint OrElse Not IsHandleCreated AndAlso ClientSize.Width = 0 Then Return
            Dim totH = FixedH(), totW = FixedW()
            For r = nFixR To Rows - 1 : totH += RH(r) : Next
            For c = nFixC To colL.Count - 1 : totW += CW(c) : Next
            Dim wC = ClientSize.Width, hC = ClientSize.Height
            Dim allowV = (_scroll And ScrollBars.Vertical) <> 0, allowH = (_scroll And ScrollBars.Horizontal) <> 0
            Dim needV = allowV AndAlso totH > hC
            Dim needH = allowH AndAlso totW > wC - If(needV, vsb.Width, 0)
            If Not needV AndAlso allowV AndAlso needH AndAlso totH > hC - hsb.Height Then needV = True
            vsb.SetBounds(wC - vsb.Width, 0, vsb.Width, hC - If(needH, hsb.Height, 0))
            hsb.SetBounds(0, hC - hsb.Height, wC - If(needV, vsb.Width, 0), hsb.Height)
            vsb.Visible = needV : hsb.Visible = needH
            If Not needV Then topR = nFixR
            If Not needH Then leftC = nFixC
            topR = Math.Max(nFixR, Math.Min(topR, Math.Max(nFixR, Rows - 1)))
            leftC = Math.Max(nFixC, Math.Min(leftC, Math.Max(nFixC, colL.Count - 1)))
            If needV Then
                Dim n = 0, hh = FixedH()
                For r = Rows - 1 To nFixR Step -1
                    hh += RH(r)
                    If hh > ViewH Then Exit For
                    n += 1
                Next
                vsb.Minimum = nFixR : vsb.Maximum = Rows - 1 : vsb.LargeChange = Math.Max(1, n) : vsb.SmallChange = 1
                vsb.Value = Math.Min(topR, Math.Max(nFixR, Rows - vsb.LargeChange))
            End If
            If needH Then
                Dim n = 0, ww = FixedW()
                For c = colL.Count - 1 To nFixC Step -1
                    ww += CW(c)
                    If ww > ViewW Then Exit For
                    n += 1
                Next
                hsb.Minimum = nFixC : hsb.Maximum = colL.Count - 1 : hsb.LargeChange = Math.Max(1, n) : hsb.SmallChange = 1
                hsb.Value = Math.Min(leftC, Math.Max(nFixC, colL.Count - hsb.LargeChange))
            End If
        End Sub
        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e) : UpdateScroll()
        End Sub
        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e) : Changed()
        End Sub
        Private Sub ShowCell(r As Integer, c As Integer)
            If r >= nFixR AndAlso vsb.Visible Then
                If r < topR Then
                    topR = r
                Else
                    While topR < r AndAlso RowTop(r) + RH(r) > ViewH : topR += 1 : End While
                End If
            End If
            If c >= nFixC AndAlso hsb.Visible Then
                If c < leftC Then
                    leftC = c
                Else
                    While leftC < c AndAlso ColLeft(c) + CW(c) > ViewW : leftC += 1 : End While
                End If
            End If
            UpdateScroll() : Invalidate()
        End Sub

        ' --- dessin ---
        Private Function CellFont(r As Integer, c As Integer) As Font
            Dim d = CD(r, c, False)
            Dim f = If(d?.Style?.OwnFont, Font)
            If d IsNot Nothing AndAlso d.Bold IsNot Nothing AndAlso CBool(d.Bold) <> f.Bold Then
                f = New Font(f, If(CBool(d.Bold), f.Style Or FontStyle.Bold, f.Style And Not FontStyle.Bold))
            End If
            Return f
        End Function
        Private Function IsSel(r As Integer, c As Integer) As Boolean
            If curRow < nFixR OrElse r < nFixR OrElse c < nFixC Then Return False
            If r < Math.Min(curRow, selRow) OrElse r > Math.Max(curRow, selRow) Then Return False
            Return SelectionMode = SelModeSettings.ByRow OrElse c = curCol
        End Function

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If _redraw = 0 Then Return
            Dim g = e.Graphics
            inPaint = True
            Try
                g.Clear(BackColorBkg)
                Dim fh = FixedH(), fw = FixedW(), vw = ViewW, vh = ViewH
                Dim rl As New List(Of Integer), cl As New List(Of Integer)
                For r = 0 To nFixR - 1 : rl.Add(r) : Next
                Dim y = fh
                For r = topR To Rows - 1
                    If y >= vh Then Exit For
                    rl.Add(r) : y += RH(r)
                Next
                For c = 0 To nFixC - 1 : cl.Add(c) : Next
                Dim x = fw
                For c = leftC To colL.Count - 1
                    If x >= vw Then Exit For
                    cl.Add(c) : x += CW(c)
                Next
                Dim done As New HashSet(Of Long)
                For Each r In rl
                    If RH(r) = 0 Then Continue For
                    For Each c In cl
                        If CW(c) = 0 Then Continue For
                        Dim m = GetMergedRange(r, c)
                        If Not done.Add(K(m.r1, m.c1)) Then Continue For
                        Dim b = RangeRect(m)
                        Dim clip = New Rectangle(If(c < nFixC, 0, fw), If(r < nFixR, 0, fh), vw, vh)
                        clip.Width -= clip.X : clip.Height -= clip.Y
                        clip.Intersect(b)
                        If clip.Width <= 0 OrElse clip.Height <= 0 Then Continue For
                        g.SetClip(clip)
                        DrawOne(g, m.r1, m.c1, b)
                        g.ResetClip()
                    Next
                Next
                If BorderStyle <> Util.BaseControls.BorderStyleEnum.None Then g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            Finally
                inPaint = False
            End Try
        End Sub
        Private Sub DrawOne(g As Graphics, r As Integer, c As Integer, b As Rectangle)
            Dim txt = GetDataDisplay(r, c)
            If DrawMode = DrawModeEnum.OwnerDraw Then
                Dim d = CD(r, c, False)
                Dim st = d?.Style
                If st Is Nothing Then st = New CellStyle(Me, "") With {.Font = CellFont(r, c)}
                Dim a As New OwnerDrawCellEventArgs(Me, g, r, c, b, txt, st)
                RaiseEvent OwnerDrawCell(Me, a)
                If a.Handled Then Return
                txt = a.Text
            End If
            PaintCell(g, r, c, b, txt, DrawCellFlags.All)
        End Sub

        Friend Sub PaintCell(g As Graphics, r As Integer, c As Integer, b As Rectangle, txt As String, flags As DrawCellFlags)
            Dim d = CD(r, c, False), st = d?.Style
            Dim fixedCell = r < nFixR OrElse c < nFixC
            Dim sel = IsSel(r, c)
            If (flags And DrawCellFlags.Background) <> 0 Then
                Dim back = If(d Is Nothing, Color.Empty, d.Back)
                If back.IsEmpty AndAlso st IsNot Nothing Then back = st.BackColor
                If back.IsEmpty Then
                    If fixedCell Then
                        back = BackColorFixed
                    ElseIf sel Then
                        back = BackColorSel
                    ElseIf (r - nFixR) Mod 2 = 1 AndAlso Not BackColorAlternate.IsEmpty Then
                        back = BackColorAlternate
                    Else
                        back = BackColor
                    End If
                End If
                Using br As New SolidBrush(back) : g.FillRectangle(br, b) : End Using
            End If
            If (flags And DrawCellFlags.Border) <> 0 AndAlso If(fixedCell, GridLinesFixed, GridLines) <> GridStyleSettings.flexGridNone Then
                Using p As New Pen(If(fixedCell, GridColorFixed, GridColor))
                    g.DrawLine(p, b.Right - 1, b.Top, b.Right - 1, b.Bottom - 1)
                    g.DrawLine(p, b.Left, b.Bottom - 1, b.Right - 1, b.Bottom - 1)
                End Using
            End If
            If (flags And DrawCellFlags.Content) = 0 Then Return
            Dim img = d?.Image
            If img IsNot Nothing Then
                Dim ia = If(d.ImgAlign >= 0, d.ImgAlign, If(st IsNot Nothing, CInt(st.ImageAlign), 1))
                Dim sc = Math.Min(1.0, Math.Min((b.Width - 2) / Math.Max(1, img.Width), (b.Height - 2) / Math.Max(1, img.Height)))
                Dim iw = CInt(img.Width * sc), ih = CInt(img.Height * sc)
                Dim ix = b.X + Choose3(ia \ 3, 1, (b.Width - iw) \ 2, b.Width - iw - 1)
                Dim iy = b.Y + Choose3(ia Mod 3, 1, (b.Height - ih) \ 2, b.Height - ih - 1)
                g.DrawImage(img, New Rectangle(ix, iy, iw, ih))
            End If
            If String.IsNullOrEmpty(txt) Then GoTo Glyph
            Dim fore = If(d Is Nothing, Color.Empty, d.Fore)
            If fore.IsEmpty AndAlso st IsNot Nothing Then fore = st.ForeColor
            If fore.IsEmpty Then fore = If(fixedCell, ForeColorFixed, If(sel, ForeColorSel, ForeColor))
            Dim al = colL(c).Align
            If r < nFixR AndAlso colL(c).FixedAlign >= 0 Then al = colL(c).FixedAlign
            If al < 0 OrElse al > 8 Then al = If(Not fixedCell AndAlso IsNumeric(GetData(r, c)) AndAlso Not TypeOf GetData(r, c) Is String, 7, 1)
            Using sf As New StringFormat
                sf.Alignment = CType(al \ 3, StringAlignment)
                sf.LineAlignment = CType(al Mod 3, StringAlignment)
                sf.Trimming = StringTrimming.EllipsisCharacter
                If Not WordWrap AndAlso Not txt.Contains(vbLf) Then sf.FormatFlags = StringFormatFlags.NoWrap
                Using br As New SolidBrush(fore)
                    g.DrawString(txt, CellFont(r, c), br, New RectangleF(b.X + 2, b.Y + 1, b.Width - 4, b.Height - 2), sf)
                End Using
            End Using
Glyph:
            If r = nFixR - 1 AndAlso c = sortCol AndAlso b.Width > 12 Then
                Dim cx = b.Right - 9, cy = b.Y + b.Height \ 2
                Dim pts = If(sortDesc, {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 3)},
                                       {New Point(cx - 4, cy + 2), New Point(cx + 4, cy + 2), New Point(cx, cy - 3)})
                g.FillPolygon(Brushes.Gray, pts)
            End If
        End Sub
        Private Shared Function Choose3(i As Integer, a As Integer, b As Integer, c As Integer) As Integer
            Return If(i = 0, a, If(i = 1, b, c))
        End Function

        ' --- souris et clavier ---
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            Dim r, c As Integer
            HitTest(e.X, e.Y, r, c)
            Dim changedCell = r <> mRow OrElse c <> mCol
            mRow = r : mCol = c
            MyBase.OnMouseMove(e)
            If changedCell Then RaiseEvent MouseHoverCell(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            EndEdit(True)
            HitTest(e.X, e.Y, mRow, mCol)
            If CanFocus Then Focus()
            Dim a As New BeforeMouseDownEventArgs(e.Button, e.X, e.Y)
            RaiseEvent BeforeMouseDown(Me, a)
            If a.Cancel Then Return
            Dim startCombo = False
            If e.Button = MouseButtons.Left AndAlso mRow >= 0 Then
                ' A header click sorts only a bound data column here, so an unbound grid never
                ' sorts, and no ExplorerBar flag other than flexExSort has any effect. The library
                ' also sorts unbound grids on a header click.
                If mRow < nFixR AndAlso (ExplorerBar And ExplorerBarSettings.flexExSort) <> 0 AndAlso view IsNot Nothing AndAlso colL(mCol).Data IsNot Nothing Then
                    DoSort(mCol)
                ElseIf mRow >= nFixR AndAlso mCol >= nFixC Then
                    curRow = mRow : selRow = mRow : curCol = mCol : Invalidate()
                    startCombo = True
                End If
            End If
            MyBase.OnMouseDown(e)
            ' une liste déroulante s'ouvre au clic
            If startCombo AndAlso Editable <> 0 AndAlso ComboFor(curCol) <> "" AndAlso curRow = mRow AndAlso curCol = mCol Then BeginInvoke(New Action(Sub() StartEdit(Nothing)))
        End Sub
        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            ' ouvert après la fin des messages de souris, qui reprendraient le focus
            If Editable <> 0 AndAlso Editable <> EditableSettings.flexEDKbd AndAlso editor Is Nothing AndAlso mRow = curRow AndAlso mCol = curCol Then BeginInvoke(New Action(Sub() StartEdit(Nothing)))
        End Sub
        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Not vsb.Visible Then Return
            ' trois lignes visibles par cran
            Dim v = vsb.Value, st = -Math.Sign(e.Delta), n = 3, top = vsb.Maximum - vsb.LargeChange + 1
            While n > 0 AndAlso v + st >= vsb.Minimum AndAlso v + st <= top
                v += st
                If Not rowHid.Contains(v) Then n -= 1
            End While
            vsb.Value = v
        End Sub
        Protected Overrides Function IsInputKey(k As Keys) As Boolean
            Select Case k And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End : Return True
            End Select
            Return MyBase.IsInputKey(k)
        End Function
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse editor IsNot Nothing Then Return
            Dim r = curRow, c = curCol, page = Math.Max(1, vsb.LargeChange)
            Select Case e.KeyCode
                Case Keys.Up : r -= 1
                Case Keys.Down : r += 1
                Case Keys.Left : c -= 1
                Case Keys.Right : c += 1
                Case Keys.PageUp : r -= page
                Case Keys.PageDown : r += page
                Case Keys.Home : r = nFixR
                Case Keys.End : r = Rows - 1
                Case Keys.F2
                    If Editable <> 0 Then StartEdit(Nothing)
                    Return
                Case Else : Return
            End Select
            r = Math.Max(nFixR, Math.Min(r, Rows - 1)) : c = Math.Max(nFixC, Math.Min(c, colL.Count - 1))
            If r < Rows AndAlso c < colL.Count Then curRow = r : selRow = r : curCol = c : ShowCell(r, c)
            e.Handled = True
        End Sub
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Editable = 0 OrElse Char.IsControl(e.KeyChar) OrElse editor IsNot Nothing Then Return
            StartEdit(e.KeyChar) : e.Handled = True
        End Sub
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If editor IsNot Nothing Then
                Select Case keyData
                    Case Keys.Enter, Keys.Tab : EndEdit(True, True) : Return True
                    Case Keys.Escape : EndEdit(False, True) : Return True
                End Select
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Private Sub DoSort(c As Integer)
            Dim desc = sortCol = c AndAlso Not sortDesc
            view.Sort = "[" & colL(c).Data.ColumnName.Replace("]", "\]") & "]" & If(desc, " DESC", "")
            sortCol = c : sortDesc = desc
            ' les mises en forme des lignes de données ne suivent pas le tri
            For Each d In cells.Where(Function(p) (p.Key >> 20) >= nFixR).Select(Function(p) p.Value)
                d.Style = Nothing : d.Back = Color.Empty : d.Fore = Color.Empty : d.Bold = Nothing
            Next
            Changed()
            RaiseEvent AfterSort(Me, New SortColEventArgs(c))
        End Sub

        ' --- édition ---
        Private Function ComboFor(c As Integer) As String
            Return If(String.IsNullOrEmpty(ComboList), colL(c).Combo, ComboList)
        End Function
        Private Sub StartEdit(first As Char?)
            Dim r = curRow, c = curCol
            If editor IsNot Nothing OrElse r < nFixR OrElse c < nFixC OrElse r >= Rows OrElse c >= colL.Count Then Return
            Dim a As New RowColEventArgs(r, c)
            RaiseEvent BeforeEdit(Me, a)
            If a.Cancel Then Return
            ShowCell(r, c)
            Dim lst = ComboFor(c), txt = GetText(r, c)
            If lst <> "" Then
                Dim cb As New ComboBox With {.DropDownStyle = If(lst.StartsWith("|"), ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList), .Font = Font}
                cb.Items.AddRange(lst.Split("|"c).Where(Function(s) s <> "").ToArray())
                If cb.DropDownStyle = ComboBoxStyle.DropDown Then cb.Text = txt Else cb.SelectedItem = txt
                AddHandler cb.SelectionChangeCommitted, Sub() BeginInvoke(New Action(Sub() EndEdit(True, True)))
                editor = cb
            Else
                Dim tb As New TextBox With {.BorderStyle = Windows.Forms.BorderStyle.None, .Font = Font, .Text = If(first.HasValue, first.Value.ToString(), txt)}
                tb.SelectionStart = tb.Text.Length
                editor = tb
            End If
            editRow = r : editCol = c
            Dim b = RangeRect(New CellRange(Me, r, c, r, c))
            editor.Bounds = New Rectangle(b.X + 1, b.Y + 1, Math.Max(20, b.Width - 2), Math.Max(editor.Height, b.Height - 2))
            Controls.Add(editor)
            AddHandler editor.Leave, Sub() EndEdit(True)
            editor.Focus()
            If TypeOf editor Is ComboBox Then CType(editor, ComboBox).DroppedDown = True
        End Sub
        ' Valide ou annule l'édition ; AfterEdit part une fois la valeur rangée et l'éditeur fermé
        Private Sub EndEdit(commit As Boolean, Optional refocus As Boolean = False)
            If editor Is Nothing OrElse ending Then Return
            ending = True
            Try
                Dim ed = editor, txt = ed.Text
                editor = Nothing
                If commit Then
                    Try
                        SetData(editRow, editCol, txt)
                    Catch ex As Exception
                        commit = False
                    End Try
                End If
                Controls.Remove(ed)
                BeginInvoke(New Action(AddressOf ed.Dispose))
                If refocus AndAlso CanFocus Then Focus()
                Invalidate()
                If commit Then RaiseEvent AfterEdit(Me, New RowColEventArgs(editRow, editCol))
            Finally
                ending = False
            End Try
        End Sub
    End Class
End Namespace
