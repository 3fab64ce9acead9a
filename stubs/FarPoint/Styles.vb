' Stand-in for FarPoint Spread for Windows Forms (FarPoint.Win, FarPoint.Win.Spread, .Model): the enums,
' styles, skins, renderers and scroll bars the designers set. They are kept; the grid reads back the colours,
' fonts, alignment, locking, grid lines and borders a user sees, the rest is only stored.

Namespace FarPoint.Win
    Public Enum VisualStyles
        Auto
        [On]
        Off
    End Enum

    Public Enum HorizontalAlignment
        Left
        Center
        Right
    End Enum

    Public Enum VerticalAlignment
        Top
        Center
        Bottom
    End Enum

    Public Enum ButtonTextAlign
        TextBottomPictureTop
        TextTopPictureBottom
        TextLeftPictureRight
        TextRightPictureLeft
    End Enum

    Public Enum CheckBoxPictureIndex
        [False]
        [True]
        Indeterminate
        FalsePressed
        TruePressed
        IndeterminatePressed
        FalseDisabled
        TrueDisabled
        IndeterminateDisabled
    End Enum

    Public Enum ComplexBorderSideStyle
        None
        ThinLine
        MediumLine
        ThickLine
        DoubleLine
        Dotted
        Dashed
    End Enum

    Public Class ComplexBorderSide
        Public Property Style As ComplexBorderSideStyle = ComplexBorderSideStyle.ThinLine
        Public Property Color As Color = Color.Black
        Public Property Width As Integer = 1

        Public Sub New(style As ComplexBorderSideStyle)
            Me.Style = style
        End Sub

        Public Sub New(style As ComplexBorderSideStyle, color As Color)
            Me.Style = style
            Me.Color = color
        End Sub

        Public Sub New(color As Color)
            Me.Color = color
        End Sub

        Public Sub New(color As Color, width As Integer)
            Me.Color = color
            Me.Width = width
        End Sub

        Friend ReadOnly Property Visible As Boolean
            Get
                Return Style <> ComplexBorderSideStyle.None AndAlso Not Color.IsEmpty AndAlso Width > 0
            End Get
        End Property
    End Class

    Public Class ComplexBorder
        Public Property Left As ComplexBorderSide
        Public Property Top As ComplexBorderSide
        Public Property Right As ComplexBorderSide
        Public Property Bottom As ComplexBorderSide
        Public Property Diagonal As ComplexBorderSide
        Public Property DiagonalUp As Boolean
        Public Property DiagonalDown As Boolean

        Public Sub New(side As ComplexBorderSide)
            Me.New(side, side, side, side)
        End Sub

        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide,
                       Optional diagonal As ComplexBorderSide = Nothing, Optional diagonalUp As Boolean = False, Optional diagonalDown As Boolean = False)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
            Me.Diagonal = diagonal
            Me.DiagonalUp = diagonalUp
            Me.DiagonalDown = diagonalDown
        End Sub
    End Class
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    Public Enum SelectionPolicy
        [Single]
        Range
        MultiRange
    End Enum

    Public Enum SelectionUnit
        Cell
        Row
        Column
    End Enum

    ' A block of cells; -1 in Row (or Column) with a count means whole columns (or rows).
    Public Class CellRange
        Public ReadOnly Row As Integer
        Public ReadOnly Column As Integer
        Public ReadOnly RowCount As Integer
        Public ReadOnly ColumnCount As Integer

        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Me.Row = row
            Me.Column = column
            Me.RowCount = rowCount
            Me.ColumnCount = columnCount
        End Sub

        Public Function Contains(r As Integer, c As Integer) As Boolean
            Return (Row = -1 OrElse (r >= Row AndAlso r < Row + RowCount)) AndAlso
                   (Column = -1 OrElse (c >= Column AndAlso c < Column + ColumnCount))
        End Function
    End Class
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    Public Enum OperationMode
        Normal
        [ReadOnly]
        RowMode
        SingleSelect
        MultiSelect
        ExtendedSelect
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum TextTipPolicy
        Off
        Fixed
        Floating
        FixedFocus
    End Enum

    <Flags>
    Public Enum NonEmptyItemFlag
        Data = 1
        Style = 2
        Tag = 4
        Note = 8
    End Enum

    Public Enum PrintOrientation
        Auto
        Portrait
        Landscape
    End Enum

    Public Enum PrintHeader
        Inherit
        Show
        Hide
    End Enum

    Public Enum NoteStyle
        Hidden
        PopupNote
        StickyNote
        CommentIndicator
    End Enum

    Public Enum TabStripPlacement
        WithViewport
        Top
        Bottom
    End Enum

    Public Enum TabStripButtonPolicy
        Never
        AsNeeded
        Always
    End Enum

    Public Enum GridLineType
        None
        Flat
        Raised
        Lowered
    End Enum

    <Flags>
    Public Enum GridLines
        None = 0
        Horizontal = 1
        Vertical = 2
        Both = 3
    End Enum

    ' Where a cursor applies (FpSpread.SetCursor / GetCursor).
    Public Enum CursorType
        Normal
        ColumnHeader
        RowHeader
        Corner
        ColumnResize
        LockedCell
    End Enum

    ' A cell's look: Color.Empty, General and an unset Locked mean "take it from the next level".
    Public Class StyleInfo
        Private _locked As Boolean?
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public Property HorizontalAlignment As CellHorizontalAlignment = CellHorizontalAlignment.General
        Public Property VerticalAlignment As CellVerticalAlignment = CellVerticalAlignment.General
        Public Property CellType As CellType.ICellType
        Public Property Renderer As CellType.ICellRenderer
        Public Property Border As FarPoint.Win.ComplexBorder
        Public Property Parent As String
        Public Property VisualStyles As FarPoint.Win.VisualStyles
        Public Property NoteIndicatorColor As Color = Color.Empty
        Public Property NoteStyle As NoteStyle
        Public Property ImeMode As ImeMode
        Public Property TabStop As Boolean = True

        Public Property Locked As Boolean
            Get
                Return _locked.GetValueOrDefault(False)
            End Get
            Set(value As Boolean)
                _locked = value
            End Set
        End Property

        Friend ReadOnly Property LockedValue As Boolean?
            Get
                Return _locked
            End Get
        End Property
    End Class

    Public Class NamedStyle
        Inherits StyleInfo
        Public Property Name As String

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class NamedStyleCollection
        Inherits System.Collections.ObjectModel.Collection(Of NamedStyle)

        Public Sub AddRange(styles As NamedStyle())
            For Each s In styles
                Add(s)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As NamedStyle
            Get
                Return Me.FirstOrDefault(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    Public Class GridLine
        Public ReadOnly Property Type As GridLineType
        Public ReadOnly Property Color As Color = Color.FromArgb(208, 215, 229)

        Public Sub New(type As GridLineType)
            Me.Type = type
        End Sub

        Public Sub New(type As GridLineType, color As Color)
            Me.Type = type
            Me.Color = color
        End Sub
    End Class

    ' Base of the renderers the designers hand to scroll bars, focus, selection and interface.
    Public Class SpreadRendererBase
        Public Property Name As String
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property ArrowColor As Color = Color.Empty
        Public Property BorderActiveColor As Color = Color.Empty
        Public Property TrackBarBackColor As Color = Color.Empty
        Public Property ScrollBoxBackgroundColor As Color = Color.Empty
        Public Property SheetTabLowerActiveColor As Color = Color.Empty
        Public Property SheetTabLowerNormalColor As Color = Color.Empty
        Public Property SheetTabUpperActiveColor As Color = Color.Empty
        Public Property SheetTabUpperNormalColor As Color = Color.Empty
        Public Property TabStripBackgroundColor As Color = Color.Empty
        Public Property Thickness As Integer = 1
    End Class

    ''' <summary>
    ''' These renderer classes only hold the colours and thickness set on them and paint nothing in
    ''' this stub, whereas Spread's renderers draw the scroll bars, focus frame, selection and
    ''' interface they are named for.
    ''' </summary>
    Public Class FlatScrollBarRenderer
        Inherits SpreadRendererBase
    End Class

    Public Class EnhancedScrollBarRenderer
        Inherits SpreadRendererBase
    End Class

    Public Class FlatFocusIndicatorRenderer
        Inherits SpreadRendererBase
    End Class

    Public Class EnhancedFocusIndicatorRenderer
        Inherits SpreadRendererBase

        Public Sub New()
        End Sub

        Public Sub New(thickness As Integer)
            Me.Thickness = thickness
        End Sub
    End Class

    Public Class DefaultSelectionRenderer
        Inherits SpreadRendererBase
    End Class

    Public Class EnhancedInterfaceRenderer
        Inherits SpreadRendererBase
    End Class

    Public Class StatusBarSkin
        Inherits SpreadRendererBase
        Public Property Font As Font
        Public Property ZoomButtonHoverColor As Color
        Public Property ZoomSliderColor As Color
        Public Property ZoomSliderHoverColor As Color
        Public Property ZoomSliderTrackColor As Color
    End Class

    ' A whole-control look. HeaderBackColor is what the grid paints its headers with.
    Public Class SpreadSkin
        Public Property Name As String
        Public Property DefaultStyle As NamedStyle
        Public Property ColumnHeaderDefaultStyle As NamedStyle
        Public Property RowHeaderDefaultStyle As NamedStyle
        Public Property ColumnFooterDefaultStyle As NamedStyle
        Public Property CornerDefaultStyle As NamedStyle
        Public Property FilterBarDefaultStyle As NamedStyle
        Public Property FilterBarHeaderDefaultStyle As NamedStyle
        Public Property FocusRenderer As SpreadRendererBase
        Public Property InterfaceRenderer As SpreadRendererBase
        Public Property ScrollBarRenderer As SpreadRendererBase
        Public Property SelectionRenderer As SpreadRendererBase
        Public Property StatusBarSkin As StatusBarSkin
        Friend Property HeaderBackColor As Color = Color.FromArgb(240, 240, 240)
        Friend Property SelectionBackColor As Color = Color.FromArgb(204, 224, 255)
    End Class

    Public NotInheritable Class DefaultSpreadSkins
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Each predefined skin here sets only a name and the header and selection colours the grid
        ''' reads, and its default styles and renderers stay Nothing; Spread's built-in skins fill
        ''' those in.
        ''' </summary>
        Public Shared ReadOnly Property Office2007 As SpreadSkin = New SpreadSkin With {.Name = "Office2007", .HeaderBackColor = Color.FromArgb(221, 232, 245), .SelectionBackColor = Color.FromArgb(198, 220, 247)}
        Public Shared ReadOnly Property Office2016White As SpreadSkin = New SpreadSkin With {.Name = "Office2016White"}
        Public Shared ReadOnly Property Office2016Colorful As SpreadSkin = New SpreadSkin With {.Name = "Office2016Colorful", .HeaderBackColor = Color.FromArgb(230, 230, 230)}
        Public Shared ReadOnly Property Classic As SpreadSkin = New SpreadSkin With {.Name = "Classic", .HeaderBackColor = SystemColors.Control}
        Public Shared ReadOnly Property [Default] As SpreadSkin = New SpreadSkin With {.Name = "Default", .HeaderBackColor = SystemColors.Control}
    End Class

    ' A sheet's look: header, data and grid-line colours and which grid lines show.
    Public Class SheetSkin
        Public ReadOnly Property Name As String
        Public ReadOnly Property HeaderBackColor As Color = Color.Empty
        Public ReadOnly Property BackColor As Color = Color.Empty
        Public ReadOnly Property ForeColor As Color = Color.Empty
        Public ReadOnly Property GridLineColor As Color = Color.Empty
        Public ReadOnly Property GridLines As GridLines = GridLines.Both

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        ''' <summary>
        ''' Arguments after gridLines are accepted and dropped in this stub, while FarPoint's
        ''' SheetSkin constructor keeps them as further colours and settings of the sheet.
        ''' </summary>
        Public Sub New(name As String, headerBackColor As Color, backColor As Color, foreColor As Color, gridLineColor As Color,
                       gridLines As GridLines, ParamArray others As Object())
            Me.Name = name
            Me.HeaderBackColor = headerBackColor
            Me.BackColor = backColor
            Me.ForeColor = foreColor
            Me.GridLineColor = gridLineColor
            Me.GridLines = gridLines
        End Sub
    End Class

    Public NotInheritable Class DefaultSkins
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property [Default] As SheetSkin = New SheetSkin("Default")
        Public Shared ReadOnly Property Classic As SheetSkin = New SheetSkin("Classic", SystemColors.Control, Color.Empty, Color.Empty, Color.LightGray, GridLines.Both)
    End Class

    Public Class FpScrollBarButtonCollection
        Public ReadOnly Property Buttons As String

        Public Sub New(buttons As String)
            Me.Buttons = buttons
        End Sub
    End Class

    Public Class HorizontalScrollBar
        Inherits HScrollBar
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Renderer As SpreadRendererBase
    End Class

    Public Class VerticalScrollBar
        Inherits VScrollBar
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Renderer As SpreadRendererBase
    End Class

    Public Class TabStrip
        Public Property ButtonPolicy As TabStripButtonPolicy = TabStripButtonPolicy.AsNeeded
    End Class
End Namespace
