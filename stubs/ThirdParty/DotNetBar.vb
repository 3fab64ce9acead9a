' Stand-in for DevComponents DotNetBar (OfficeForm, PanelEx, LabelX, ButtonX, TextBoxX, ComboBoxEx, CheckBoxX,
' GroupPanel, ListBoxAdv, ComboItem, MessageBoxEx), which can't be had here. Each control is the Windows Forms
' control it stands for; style-only properties are accepted and kept.

Namespace DevComponents.DotNetBar

    Public Enum eDotNetBarStyle
        StyleManagerControlled
        VS2005
        Office2007
        Office2010
        Office2013
        Office2018
    End Enum

    Public Enum eButtonColor
        Flat
        Orange
        OrangeWithBackground
        BlueWithBackground
        Office2007WithBackground
        Magenta
    End Enum

    Public Enum eCornerType
        Square
        Rounded
        Rectangular
    End Enum

    Public Enum eColorSchemePart
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
        BarBackground
        BarBackground2
        BarDockedBorder
        BarDockedText
    End Enum

    Public Enum eBorderType
        None
        SingleLine
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
        DoubleLine
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
    End Enum

    Public Enum eBackgroundImagePosition
        Stretch
        Tile
    End Enum

    ' Both spellings occur in the designers.
    Public Enum eWatermarkBehavior
        HideNonEmpty
        HideNonFocus
        HideNonFocused
        AlwaysVisible
    End Enum

    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum

    ''' <summary>Border/background style block (BackgroundStyle, Border, GroupPanel.Style): kept, not drawn.</summary>
    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property BorderColor As Color
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderTopWidth As Integer
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextLineAlignment As eStyleTextAlignment
    End Class

    Public Class ItemStyleColor
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ''' <summary>PanelEx.Style: Alignment, Font and MarginLeft place the panel's text; the rest is kept.</summary>
    Public Class ItemStyle
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public Property Font As Font
        Public Property MarginLeft As Integer
        Public Property Border As eBorderType
        Public Property GradientAngle As Integer
        Public Property BackgroundImagePosition As eBackgroundImagePosition
        Public ReadOnly Property BackColor1 As New ItemStyleColor
        Public ReadOnly Property BackColor2 As New ItemStyleColor
        Public ReadOnly Property BorderColor As New ItemStyleColor
        Public ReadOnly Property ForeColor As New ItemStyleColor
    End Class

    Public Class RoundRectangleShapeDescriptor
        Public Property CornerSize As Integer
        Public Sub New(Optional cornerSize As Integer = 2)
            Me.CornerSize = cornerSize
        End Sub
    End Class

    Public Class OfficeForm
        Inherits Form
        ''' <summary>
        ''' Only stored: nothing here turns on a glass frame, unlike DotNetBar's OfficeForm.
        ''' </summary>
        Public Property EnableGlass As Boolean = True
    End Class

    ''' <summary>A Panel that shows its Text (Style.Font, Style.Alignment, Style.MarginLeft) and a single-line border.</summary>
    Public Class PanelEx
        Inherits Panel
        ''' <summary>
        ''' CanvasColor, ColorSchemeStyle and DisabledBackColor are only stored, so the panel paints
        ''' with its plain BackColor and ForeColor whether or not it is enabled.
        ''' </summary>
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New ItemStyle

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Style.Border = eBorderType.SingleLine Then
                e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            End If
            If String.IsNullOrEmpty(Text) Then Return
            Dim r As New Rectangle(Style.MarginLeft, 0, Width - Style.MarginLeft, Height)
            Using sf As New StringFormat With {.Alignment = Style.Alignment, .LineAlignment = StringAlignment.Center,
                                               .HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show}
                Using b As New SolidBrush(ForeColor)
                    e.Graphics.DrawString(Text, If(Style.Font, Font), b, r, sf)
                End Using
            End Using
        End Sub
    End Class

    Public Class ButtonX
        Inherits Button
        ''' <summary>
        ''' ColorTable, Style, Shape and the Symbol properties are only stored, so the button paints
        ''' as a plain Windows Forms button, with no colour table, rounded shape or symbol glyph,
        ''' unlike DotNetBar's ButtonX.
        ''' </summary>
        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        Public Property Shape As RoundRectangleShapeDescriptor
        Public Property Symbol As String = ""
        Public Property SymbolColor As Color
        Public Property SymbolSize As Single

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property
    End Class

    Public Class LabelX
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle

        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
        End Sub

        Public Property TextAlignment As StringAlignment
            Get
                Select Case TextAlign
                    Case ContentAlignment.MiddleCenter : Return StringAlignment.Center
                    Case ContentAlignment.MiddleRight : Return StringAlignment.Far
                    Case Else : Return StringAlignment.Near
                End Select
            End Get
            Set(value As StringAlignment)
                Select Case value
                    Case StringAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                    Case StringAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                    Case Else : TextAlign = ContentAlignment.MiddleLeft
                End Select
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return Font.Bold
            End Get
            Set(value As Boolean)
                Font = New Font(Font, If(value, Font.Style Or FontStyle.Bold, Font.Style And Not FontStyle.Bold))
            End Set
        End Property
    End Class

    Public Class ListBoxAdv
        Inherits ListBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property AutoScroll As Boolean
        Public Property CheckStateMember As String
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DragDropSupport As Boolean
        ' Kept as given; the stand-in checks no licence.
        Public Property LicenseKey As String
    End Class

    ''' <summary>Shows a real Windows Forms message box.</summary>
    Public NotInheritable Class MessageBoxEx
        Private Sub New()
        End Sub

        Public Shared Function Show(text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function

        Public Shared Function Show(text As String, caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
        Public Property DisabledBackColor As Color
        Public Property PreventEnterBeep As Boolean
        Public Property WatermarkBehavior As eWatermarkBehavior
        ''' <summary>
        ''' No watermark is ever drawn here, so WatermarkText and WatermarkBehavior have no effect,
        ''' whereas DotNetBar's TextBoxX shows the watermark text while the box is empty.
        ''' </summary>
        Public Property WatermarkText As String = ""

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If PreventEnterBeep AndAlso e.KeyChar = ChrW(13) AndAlso Not Multiline Then e.Handled = True
        End Sub
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle

        ' The designers ask for owner drawing; the stand-in keeps the value and lets the box draw its own items.
        Public Shadows Property DrawMode As DrawMode
    End Class

    ''' <summary>A CheckBox; with CheckBoxStyle = RadioButton it acts as a radio button among its siblings.</summary>
    Public Class CheckBoxX
        Inherits CheckBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
        Public Property CheckValue As Object

        Private _checkBoxStyle As eCheckBoxStyle
        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return _checkBoxStyle
            End Get
            Set(value As eCheckBoxStyle)
                _checkBoxStyle = value
                AutoCheck = (value = eCheckBoxStyle.CheckBox)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If _checkBoxStyle = eCheckBoxStyle.RadioButton Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso _checkBoxStyle = eCheckBoxStyle.RadioButton AndAlso Parent IsNot Nothing Then
                For Each c In Parent.Controls.OfType(Of CheckBoxX)()
                    If c IsNot Me AndAlso c.CheckBoxStyle = eCheckBoxStyle.RadioButton Then c.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    ''' <summary>A bordered Panel.</summary>
    Public Class GroupPanel
        Inherits Panel
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle

        ''' <summary>
        ''' Text is not drawn, because a Panel shows none, while DotNetBar's GroupPanel shows it as
        ''' a caption; Style and the two mouse styles are only stored.
        ''' </summary>
        Public Sub New()
            BorderStyle = BorderStyle.FixedSingle
        End Sub
    End Class

End Namespace

Namespace DevComponents.Editors

    ''' <summary>An item of a ComboBoxEx; shows its Text.</summary>
    Public Class ComboItem
        Public Property Text As String = ""

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

End Namespace
