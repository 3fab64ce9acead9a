' Stand-in for FarPoint Spread for Windows Forms (FarPoint.Win.Spread.CellType): the cell types the forms use.
' Each one paints its cell; check boxes toggle True/False, buttons raise ButtonClicked, combo boxes offer their
' items and text cells are edited in place by FpSpread (where not locked).

Namespace FarPoint.Win.Spread.CellType
    ''' <summary>
    ''' This stub declares no members, unlike the FarPoint interface, which declares painting
    ''' members such as PaintCell.
    ''' </summary>
    Public Interface ICellRenderer
    End Interface

    Public Interface ICellType
    End Interface

    Public MustInherit Class BaseCellType
        Implements ICellType, ICellRenderer

        ' What the cell shows for its value.
        Friend Overridable Function Format(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If TypeOf value Is Date Then
                Dim d = CDate(value)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("yyyy-MM-dd"), d.ToString("yyyy-MM-dd HH:mm:ss"))
            End If
            Return value.ToString()
        End Function

        ' What a printed page shows for the value.
        Friend Overridable Function PrintText(value As Object) As String
            Return Format(value)
        End Function

        ' The value stored when the user finishes editing with this text.
        Friend Overridable Function Parse(text As String) As Object
            Return text
        End Function

        ' True where the user may edit the cell in place with a text box.
        Friend Overridable ReadOnly Property EditsText As Boolean
            Get
                Return True
            End Get
        End Property

        Friend Overridable Sub Paint(g As Graphics, r As Rectangle, value As Object, fore As Color, font As Font,
                                     h As CellHorizontalAlignment, v As CellVerticalAlignment, enabled As Boolean)
            FpSpread.DrawText(g, Format(value), r, fore, font, h, v)
        End Sub
    End Class

    Public Class GeneralCellType
        Inherits BaseCellType
        ''' <summary>
        ''' FormatString is stored but never used, so values show as their ToString text. FarPoint's
        ''' GeneralCellType formats values with its FormatString.
        ''' </summary>
        Public Property FormatString As String
    End Class

    Public Class TextCellType
        Inherits BaseCellType
        ''' <summary>
        ''' MaxLength, Multiline and CharacterCasing are kept but not applied, because Parse returns
        ''' the typed text unchanged. FarPoint's text cell limits the length and changes the casing
        ''' of what the user types.
        ''' </summary>
        Public Property MaxLength As Integer = 255
        Public Property Multiline As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property CharacterCasing As CharacterCasing = CharacterCasing.Normal

        Friend Overrides ReadOnly Property EditsText As Boolean
            Get
                Return Not [ReadOnly]
            End Get
        End Property
    End Class

    Public Class FilterBarCellType
        Inherits BaseCellType
        Public Property FormatString As String
    End Class

    ' Pictures a check box shows for each state; Picture(index) or Picture.True and so on.
    Public Class CheckBoxPicture
        Public Property [False] As Image
        Public Property [True] As Image
        Public Property FalsePressed As Image
        Public Property TruePressed As Image
        Public Property FalseDisabled As Image
        Public Property TrueDisabled As Image

        Default Public Property Item(index As FarPoint.Win.CheckBoxPictureIndex) As Image
            Get
                Select Case index
                    Case FarPoint.Win.CheckBoxPictureIndex.True : Return [True]
                    Case FarPoint.Win.CheckBoxPictureIndex.False : Return [False]
                    Case FarPoint.Win.CheckBoxPictureIndex.TruePressed : Return TruePressed
                    Case FarPoint.Win.CheckBoxPictureIndex.FalsePressed : Return FalsePressed
                    Case FarPoint.Win.CheckBoxPictureIndex.TrueDisabled : Return TrueDisabled
                    Case FarPoint.Win.CheckBoxPictureIndex.FalseDisabled : Return FalseDisabled
                End Select
                Return Nothing
            End Get
            Set(value As Image)
                Select Case index
                    Case FarPoint.Win.CheckBoxPictureIndex.True : [True] = value
                    Case FarPoint.Win.CheckBoxPictureIndex.False : [False] = value
                    Case FarPoint.Win.CheckBoxPictureIndex.TruePressed : TruePressed = value
                    Case FarPoint.Win.CheckBoxPictureIndex.FalsePressed : FalsePressed = value
                    Case FarPoint.Win.CheckBoxPictureIndex.TrueDisabled : TrueDisabled = value
                    Case FarPoint.Win.CheckBoxPictureIndex.FalseDisabled : FalseDisabled = value
                End Select
            End Set
        End Property
    End Class

    Public Class CheckBoxCellType
        Inherits BaseCellType
        Public Property Caption As String
        Public Property TextAlign As FarPoint.Win.ButtonTextAlign = FarPoint.Win.ButtonTextAlign.TextRightPictureLeft
        Public ReadOnly Property Picture As New CheckBoxPicture

        Friend Shared Function IsChecked(value As Object) As Boolean
            If value Is Nothing OrElse IsDBNull(value) Then Return False
            If TypeOf value Is Boolean Then Return CBool(value)
            Dim s = value.ToString().Trim()
            Return s.Equals("True", StringComparison.OrdinalIgnoreCase) OrElse s = "1" OrElse s.Equals("Y", StringComparison.OrdinalIgnoreCase)
        End Function

        Friend Overrides Function Format(value As Object) As String
            Return If(IsChecked(value), "True", "False")
        End Function

        Friend Overrides Function Parse(text As String) As Object
            Return IsChecked(text)
        End Function

        Friend Overrides Function PrintText(value As Object) As String
            Return If(IsChecked(value), "V", "") & If(String.IsNullOrEmpty(Caption), "", " " & Caption)
        End Function

        Friend Overrides ReadOnly Property EditsText As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overrides Sub Paint(g As Graphics, r As Rectangle, value As Object, fore As Color, font As Font,
                                   h As CellHorizontalAlignment, v As CellVerticalAlignment, enabled As Boolean)
            Dim checked = IsChecked(value)
            Dim img = Picture(If(checked, FarPoint.Win.CheckBoxPictureIndex.True, FarPoint.Win.CheckBoxPictureIndex.False))
            Dim size = If(img IsNot Nothing, Math.Min(img.Height, r.Height - 2), Math.Min(13, r.Height - 2))
            If size < 4 Then Return
            Dim hasCaption = Not String.IsNullOrEmpty(Caption)
            Dim textFirst = TextAlign = FarPoint.Win.ButtonTextAlign.TextLeftPictureRight
            Dim bx As Integer
            If Not hasCaption AndAlso (h = CellHorizontalAlignment.General OrElse h = CellHorizontalAlignment.Center) Then
                bx = r.X + (r.Width - size) \ 2
            ElseIf textFirst OrElse h = CellHorizontalAlignment.Right Then
                bx = r.Right - size - 3
            Else
                bx = r.X + 3
            End If
            Dim box As New Rectangle(bx, r.Y + (r.Height - size) \ 2, size, size)
            If img IsNot Nothing Then
                g.DrawImage(img, box)
            Else
                ControlPaint.DrawCheckBox(g, box, If(checked, ButtonState.Checked, ButtonState.Normal) Or If(enabled, ButtonState.Flat, ButtonState.Inactive))
            End If
            If hasCaption Then
                Dim tr = If(bx > r.X + r.Width \ 2, New Rectangle(r.X, r.Y, box.Left - r.X - 2, r.Height),
                                                    New Rectangle(box.Right + 2, r.Y, r.Right - box.Right - 2, r.Height))
                FpSpread.DrawText(g, Caption, tr, fore, font, CellHorizontalAlignment.Left, CellVerticalAlignment.Center)
            End If
        End Sub
    End Class

    Public Class ButtonCellType
        Inherits BaseCellType
        Public Property Text As String

        Friend Overrides ReadOnly Property EditsText As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overrides Sub Paint(g As Graphics, r As Rectangle, value As Object, fore As Color, font As Font,
                                   h As CellHorizontalAlignment, v As CellVerticalAlignment, enabled As Boolean)
            Dim b = Rectangle.Inflate(r, -1, -1)
            ControlPaint.DrawButton(g, b, If(enabled, ButtonState.Normal, ButtonState.Inactive))
            FpSpread.DrawText(g, If(Text, Format(value)), b, fore, font, CellHorizontalAlignment.Center, CellVerticalAlignment.Center)
        End Sub
    End Class

    Public Class ComboBoxCellType
        Inherits BaseCellType
        Public Property Items As String() = New String() {}
        ''' <summary>
        ''' Editable is ignored because EditsText is always False. In FarPoint, an editable combo
        ''' box cell lets the user type text that is not in Items.
        ''' </summary>
        Public Property Editable As Boolean

        Friend Overrides ReadOnly Property EditsText As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overrides Sub Paint(g As Graphics, r As Rectangle, value As Object, fore As Color, font As Font,
                                   h As CellHorizontalAlignment, v As CellVerticalAlignment, enabled As Boolean)
            Dim bw = Math.Min(16, r.Width \ 2)
            FpSpread.DrawText(g, Format(value), New Rectangle(r.X, r.Y, r.Width - bw, r.Height), fore, font, h, v)
            ControlPaint.DrawComboButton(g, New Rectangle(r.Right - bw, r.Y + 1, bw - 1, r.Height - 2), If(enabled, ButtonState.Normal, ButtonState.Inactive))
        End Sub
    End Class

    ' Header and corner renderers: kept as set; the grid paints headers itself.
    Public Class EnhancedColumnHeaderRenderer
        Implements ICellRenderer
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property DarkColor As Color
        Public Property LightColor As Color
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property HorizontalAlignment As FarPoint.Win.HorizontalAlignment
        Public Property VerticalAlignment As FarPoint.Win.VerticalAlignment
        Public Property PictureZoomEffect As Boolean
        Public Property RightToLeft As RightToLeft
        Public Property TextRotationAngle As Double
        Public Property ZoomFactor As Single = 1.0!
    End Class

    Public Class EnhancedRowHeaderRenderer
        Inherits EnhancedColumnHeaderRenderer
    End Class

    Public Class EnhancedCornerRenderer
        Inherits EnhancedColumnHeaderRenderer
    End Class
End Namespace
