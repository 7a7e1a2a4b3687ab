' Remplace ComponentOne C1FlexGridClassic (C1.Win.C1FlexGrid.Classic) : façade VSFlexGrid de la grille.
Imports C1.Win.C1FlexGrid

Namespace C1.Win.C1FlexGrid.Classic
    ' Objets indexeurs pour TextMatrix(r, c), ColWidth(c), …
    Public Class GridIndex1(Of T)
        Private ReadOnly g As Func(Of Integer, T), s As Action(Of Integer, T)
        Friend Sub New(getter As Func(Of Integer, T), setter As Action(Of Integer, T))
            g = getter : s = setter
        End Sub
        Default Public Property Item(i As Integer) As T
            Get
                Return g(i)
            End Get
            Set(value As T)
                s(i, value)
            End Set
        End Property
    End Class
    Public Class GridIndex2(Of T)
        Private ReadOnly g As Func(Of Integer, Integer, T), s As Action(Of Integer, Integer, T)
        Friend Sub New(getter As Func(Of Integer, Integer, T), setter As Action(Of Integer, Integer, T))
            g = getter : s = setter
        End Sub
        Default Public Property Item(r As Integer, c As Integer) As T
            Get
                Return g(r, c)
            End Get
            Set(value As T)
                s(r, c, value)
            End Set
        End Property
    End Class
    Public Class Cell
        Private ReadOnly g As C1FlexGridClassicBase
        Friend Sub New(grid As C1FlexGridClassicBase)
            g = grid
        End Sub
        Default Public Property Item(s As CellPropertySettings, r As Integer, c As Integer) As Object
            Get
                Return g.get_Cell(s, r, c)
            End Get
            Set(value As Object)
                g.set_Cell(s, r, c, value)
            End Set
        End Property
        Default Public Property Item(s As CellPropertySettings, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer) As Object
            Get
                Return g.get_Cell(s, r1, c1)
            End Get
            Set(value As Object)
                g.SetCellProp(s, r1, c1, r2, c2, value)
            End Set
        End Property
    End Class

    ' Accesseurs get_X/set_X appelés tels quels par le programme (à part : BC31061)
    Public Class C1FlexGridClassicBase
        Inherits C1FlexGrid
        Public Function get_TextMatrix(r As Integer, c As Integer) As String
            Return GetText(r, c)
        End Function
        Public Sub set_TextMatrix(r As Integer, c As Integer, v As String)
            SetData(r, c, v)
        End Sub
        Public Function get_Cell(s As CellPropertySettings, r As Integer, c As Integer) As Object
            Return GetCellProp(s, r, c)
        End Function
        Public Sub set_Cell(s As CellPropertySettings, r As Integer, c As Integer, v As Object)
            SetCellProp(s, r, c, r, c, v)
        End Sub
        Public Sub set_ColWidth(c As Integer, w As Integer)
            SetColWidth(c, w)
        End Sub
        Public Sub set_ColAlignment(c As Integer, a As AlignmentSettings)
            ColI(c).Align = a : Repaint()
        End Sub
        Public Sub set_FixedAlignment(c As Integer, a As AlignmentSettings)
            ColI(c).FixedAlign = a : Repaint()
        End Sub
        Public Sub set_ColFormat(c As Integer, f As String)
            ColI(c).Format = If(f, "") : Repaint()
        End Sub
        Public Sub set_ColHidden(c As Integer, v As Boolean)
            ColI(c).Hidden = v : ColChanged()
        End Sub
    End Class

    Public Class C1FlexGridClassic
        Inherits C1FlexGridClassicBase

        Public ReadOnly Property TextMatrix As New GridIndex2(Of String)(AddressOf GetText, Sub(r, c, v) SetData(r, c, v))
        Public ReadOnly Property Cell As New Cell(Me)
        Public ReadOnly Property ColWidth As New GridIndex1(Of Integer)(AddressOf GetColWidth, AddressOf SetColWidth)
        Public ReadOnly Property ColAlignment As New GridIndex1(Of AlignmentSettings)(Function(c) CType(ColI(c).Align, AlignmentSettings), AddressOf set_ColAlignment)
        Public ReadOnly Property FixedAlignment As New GridIndex1(Of AlignmentSettings)(Function(c) CType(ColI(c).FixedAlign, AlignmentSettings), AddressOf set_FixedAlignment)
        Public ReadOnly Property ColFormat As New GridIndex1(Of String)(Function(c) ColI(c).Format, AddressOf set_ColFormat)
        Public ReadOnly Property ColHidden As New GridIndex1(Of Boolean)(Function(c) ColI(c).Hidden, AddressOf set_ColHidden)
        Public ReadOnly Property ColComboList As New GridIndex1(Of String)(Function(c) ColI(c).Combo, Sub(c, v) ColI(c).Combo = If(v, ""))
        Public ReadOnly Property MergeCol As New GridIndex1(Of Boolean)(Function(c) ColI(c).Merge, AddressOf SetMergeCol)
        Public ReadOnly Property RowHeight As New GridIndex1(Of Integer)(AddressOf GetRowHeight, AddressOf SetRowHeight)
        Public ReadOnly Property RowHidden As New GridIndex1(Of Boolean)(AddressOf GetRowHidden, AddressOf SetRowHidden)
        Public ReadOnly Property MergeRow As New GridIndex1(Of Boolean)(AddressOf GetMergeRow, AddressOf SetMergeRow)

        Private Sub SetMergeCol(c As Integer, v As Boolean)
            ColI(c).Merge = v : Repaint()
        End Sub

        ' Propriétés de la cellule courante (Row, Col)
        Public Property CellBackColor As Color
            Get
                Return CType(GetCellProp(CellPropertySettings.flexcpBackColor, Row, Col), Color)
            End Get
            Set(value As Color)
                SetCellProp(CellPropertySettings.flexcpBackColor, Row, Col, Row, Col, value)
            End Set
        End Property
        Public Property CellForeColor As Color
            Get
                Return CType(GetCellProp(CellPropertySettings.flexcpForeColor, Row, Col), Color)
            End Get
            Set(value As Color)
                SetCellProp(CellPropertySettings.flexcpForeColor, Row, Col, Row, Col, value)
            End Set
        End Property
        Public Property CellPicture As Image
            Get
                Return CType(GetCellProp(CellPropertySettings.flexcpPicture, Row, Col), Image)
            End Get
            Set(value As Image)
                SetCellProp(CellPropertySettings.flexcpPicture, Row, Col, Row, Col, value)
            End Set
        End Property
        Public Property CellPictureAlignment As PictureAlignmentSettings
            Get
                Return CType(GetCellProp(CellPropertySettings.flexcpPictureAlignment, Row, Col), PictureAlignmentSettings)
            End Get
            Set(value As PictureAlignmentSettings)
                SetCellProp(CellPropertySettings.flexcpPictureAlignment, Row, Col, Row, Col, CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' The stub ignores equal and extra and just autosizes each column from c1 to c2 in turn,
        ''' whereas in the VSFlexGrid AutoSize method equal gives the columns one shared width and
        ''' extra adds spacing. If c2 is left at -1 or is below c1, only column c1 is sized.
        ''' </summary>
        Public Shadows Sub AutoSize(c1 As Integer, Optional c2 As Integer = -1, Optional equal As Boolean = False, Optional extra As Integer = 0)
            For c = c1 To Math.Max(c1, c2) : AutoSizeCol(c) : Next
        End Sub
    End Class
End Namespace
