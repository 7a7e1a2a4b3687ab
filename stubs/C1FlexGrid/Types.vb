' Remplace ComponentOne C1FlexGrid (C1.Win.C1FlexGrid) : énumérations, styles, plages et arguments d'événements.
Imports System.Data

Namespace C1.Win.C1FlexGrid.Util.BaseControls
    Public Enum BorderStyleEnum
        None = 0
        FixedSingle = 1
        Fixed3D = 2
        Light3D = 3
        XpThemes = 4
        Solid = 5
    End Enum
End Namespace

Namespace C1.Win.C1FlexGrid
    Public Enum AllowMergingEnum
        None = 0
        Free = 1
        RestrictRows = 2
        RestrictCols = 3
        RestrictAll = 4
        FixedOnly = 5
        Spill = 6
        Nodes = 7
        Custom = 8
    End Enum
    Public Enum DrawModeEnum
        Normal = 0
        OwnerDraw = 1
    End Enum
    <Flags> Public Enum DrawCellFlags
        Background = 1
        Border = 2
        Content = 4
        All = 7
    End Enum
    Public Enum EditFlags
        None = 0
    End Enum
    Public Enum ImageAlignEnum
        LeftTop = 0
        LeftCenter = 1
        LeftBottom = 2
        CenterTop = 3
        CenterCenter = 4
        CenterBottom = 5
        RightTop = 6
        RightCenter = 7
        RightBottom = 8
    End Enum
    <Flags> Public Enum TreeStyleFlags
        None = 0
        Lines = 1
        Symbols = 2
        ButtonBar = 4
    End Enum

    ' Style de cellule : couleurs vides et police absente = hérités de la grille
    Public Class CellStyle
        Friend Grid As C1FlexGrid
        Private _font As Font
        Public ReadOnly Property Name As String
        Public Property ForeColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property ImageAlign As ImageAlignEnum = ImageAlignEnum.LeftCenter
        Friend HasImageAlign As Boolean
        Friend Sub New(g As C1FlexGrid, n As String)
            Grid = g : Name = n
        End Sub
        Public Property Font As Font
            Get
                Return If(_font, Grid.Font)
            End Get
            Set(value As Font)
                _font = value : Grid.Repaint()
            End Set
        End Property
        Friend ReadOnly Property OwnFont As Font
            Get
                Return _font
            End Get
        End Property
    End Class

    Public Class CellStyleCollection
        Private ReadOnly g As C1FlexGrid
        Private ReadOnly d As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)
        Friend Sub New(grid As C1FlexGrid)
            g = grid
        End Sub
        ' Renvoie le style existant s'il porte déjà ce nom
        Public Function Add(name As String) As CellStyle
            If Not d.ContainsKey(name) Then d(name) = New CellStyle(g, name)
            Return d(name)
        End Function
        Default Public ReadOnly Property Item(name As String) As CellStyle
            Get
                Dim s As CellStyle = Nothing
                d.TryGetValue(name, s)
                Return s
            End Get
        End Property
        Public Sub Remove(name As String)
            d.Remove(name)
        End Sub
    End Class

    Public Structure CellRange
        Friend Grid As C1FlexGrid
        Public r1, c1, r2, c2 As Integer
        Friend Sub New(g As C1FlexGrid, ra As Integer, ca As Integer, rb As Integer, cb As Integer)
            Grid = g : r1 = ra : c1 = ca : r2 = rb : c2 = cb
        End Sub
        Public ReadOnly Property TopRow As Integer
            Get
                Return Math.Min(r1, r2)
            End Get
        End Property
        Public ReadOnly Property BottomRow As Integer
            Get
                Return Math.Max(r1, r2)
            End Get
        End Property
        Public ReadOnly Property LeftCol As Integer
            Get
                Return Math.Min(c1, c2)
            End Get
        End Property
        Public ReadOnly Property RightCol As Integer
            Get
                Return Math.Max(c1, c2)
            End Get
        End Property
        ' Donnée utilisateur, écrite dans la grille pour chaque cellule de la plage
        Public Property UserData As Object
            Get
                Dim d = Grid.CD(TopRow, LeftCol, False)
                Return If(d Is Nothing, Nothing, d.UserData)
            End Get
            Set(value As Object)
                For r = TopRow To BottomRow
                    For c = LeftCol To RightCol
                        Grid.CD(r, c, True).UserData = value
                    Next
                Next
            End Set
        End Property
    End Structure

    Public Class Tree
        Public Property Column As Integer = -1
        Public Property Style As TreeStyleFlags
        Public Property LineColor As Color = Color.DarkGray
    End Class

    Public Class RowColEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer
        Public Property Cancel As Boolean
        Public Sub New(r As Integer, c As Integer)
            Row = r : Col = c
        End Sub
    End Class

    Public Class BeforeMouseDownEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public Property Cancel As Boolean
        Public Sub New(b As MouseButtons, xx As Integer, yy As Integer)
            Button = b : X = xx : Y = yy
        End Sub
    End Class

    Public Class SortColEventArgs
        Inherits EventArgs
        Public ReadOnly Property Col As Integer
        Public Property Cancel As Boolean
        Public Sub New(c As Integer)
            Col = c
        End Sub
    End Class

    Public Class OwnerDrawCellEventArgs
        Inherits EventArgs
        Private ReadOnly g As C1FlexGrid
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer
        Public ReadOnly Property Bounds As Rectangle
        Public Property Text As String
        Public Property Image As Image
        Public Property Style As CellStyle
        Public Property Handled As Boolean
        Friend Sub New(grid As C1FlexGrid, gr As Graphics, r As Integer, c As Integer, b As Rectangle, t As String, s As CellStyle)
            g = grid : Graphics = gr : Row = r : Col = c : Bounds = b : Text = t : Style = s
        End Sub
        Public Sub DrawCell()
            DrawCell(DrawCellFlags.All)
        End Sub
        ' Dessine les parties demandées de la cellule avec le Text courant
        Public Sub DrawCell(flags As DrawCellFlags)
            g.PaintCell(Graphics, Row, Col, Bounds, Text, flags)
        End Sub
    End Class
End Namespace

Namespace C1.Win.C1FlexGrid.Classic
    ' Valeurs numériques de VSFlexGrid
    Public Enum AlignmentSettings
        flexAlignLeftTop = 0
        flexAlignLeftCenter = 1
        flexAlignLeftBottom = 2
        flexAlignCenterTop = 3
        flexAlignCenterCenter = 4
        flexAlignCenterBottom = 5
        flexAlignRightTop = 6
        flexAlignRightCenter = 7
        flexAlignRightBottom = 8
        flexAlignGeneral = 9
    End Enum
    ''' <summary>
    ''' This stub defines only a few of the VSFlexGrid cell property settings, so other settings,
    ''' such as cell alignment, have no member here.
    ''' </summary>
    Public Enum CellPropertySettings
        flexcpText = 0
        flexcpPicture = 3
        flexcpPictureAlignment = 4
        flexcpBackColor = 6
        flexcpForeColor = 7
        flexcpFontBold = 13
        flexcpData = 20
    End Enum
    Public Enum EditableSettings
        flexEDNone = 0
        flexEDKbd = 1
        flexEDKbdMouse = 2
        None = 0
        Kbd = 1
        KbdMouse = 2
    End Enum
    Public Enum ExplorerBarSettings
        flexExNone = 0
        flexExSort = 1
        flexExMove = 2
        flexExSortAndMove = 3
        flexExSortShow = 5
        flexExSortShowAndMove = 7
        None = 0
        Sort = 1
        SortShow = 5
    End Enum
    Public Enum SelModeSettings
        flexSelectionFree = 0
        flexSelectionByRow = 1
        flexSelectionByColumn = 2
        Free = 0
        ByRow = 1
        ByColumn = 2
    End Enum
    Public Enum MergeSettings
        flexMergeNever = 0
        flexMergeFree = 1
        flexMergeRestrictRows = 2
        flexMergeRestrictColumns = 3
        flexMergeRestrictAll = 4
        flexMergeFixedOnly = 5
    End Enum
    Public Enum GridStyleSettings
        flexGridNone = 0
        flexGridFlat = 1
        flexGridInset = 2
        flexGridRaised = 3
    End Enum
    Public Enum AutoSizeSettings
        flexAutoSizeColWidth = 0
        flexAutoSizeRowHeight = 1
    End Enum
    Public Enum AllowUserResizeSettings
        None = 0
        Columns = 1
        Rows = 2
        Both = 3
    End Enum
    Public Enum PictureAlignmentSettings
        flexPicAlignLeftTop = 0
        flexPicAlignLeftCenter = 1
        flexPicAlignLeftBottom = 2
        flexPicAlignCenterTop = 3
        flexPicAlignCenterCenter = 4
        flexPicAlignCenterBottom = 5
        flexPicAlignRightTop = 6
        flexPicAlignRightCenter = 7
        flexPicAlignRightBottom = 8
    End Enum
    Public Enum RedrawSettings
        flexRDNone = 0
        flexRDDirect = 1
        flexRDBuffered = 2
        [False] = 0
        [True] = 1
    End Enum
End Namespace
