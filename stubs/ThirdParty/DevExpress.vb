' Stand-in for the DevExpress WinForms controls (XtraForm, SimpleButton, LabelControl, TextEdit, ComboBoxEdit,
' DateEdit, RadioGroup, PanelControl, DropDownButton, StackPanel, TablePanel, FluentDesignForm and its container and
' control, DirectXFormContainerControl), which can't be had here. Each control is the Windows Forms control it stands
' for; appearance, skin and option blocks are accepted and kept. The PDF parts are in DevExpressPdf.vb.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Center
    End Enum

    Public Enum FormatType
        None
        Custom
    End Enum

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
    End Class

    Public Class AppearanceObject
        Public Property Font As Font
        Public Property BackColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    Public Class ImageOptions
        Public Property Image As Image
        Public Property SvgImage As Svg.SvgImage
        Public Property SvgImageSize As Size
    End Class

End Namespace

Namespace DevExpress.Utils.Svg

    ' Kept as given by the designers; not drawn.
    Public Class SvgImage
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Enum TextEditStyles
        Standard
        HideTextEditor
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits Collection(Of EditorButton)
        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub
    End Class

    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String
        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub
    End Class

    ''' <summary>RadioGroup.Properties.Items: each item added rebuilds the group's buttons.</summary>
    Public Class RadioGroupItemCollection
        Inherits Collection(Of RadioGroupItem)
        Friend Owner As DevExpress.XtraEditors.RadioGroup

        Public Sub AddRange(items As RadioGroupItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RadioGroupItem)
            MyBase.InsertItem(index, item)
            If Owner IsNot Nothing Then Owner.BuildButtons()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>An editor's Properties block; the designers bracket it with BeginInit/EndInit.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Overridable Property TextEditStyle As TextEditStyles
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Private ReadOnly _owner As ComboBox
        Public ReadOnly Property AppearanceDropDown As New AppearanceObject

        Friend Sub New(owner As ComboBox)
            _owner = owner
        End Sub

        ''' <summary>The box's own items.</summary>
        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return _owner.Items
            End Get
        End Property

        ''' <summary>HideTextEditor makes a pick-only list.</summary>
        Public Overrides Property TextEditStyle As TextEditStyles
            Get
                Return MyBase.TextEditStyle
            End Get
            Set(value As TextEditStyles)
                MyBase.TextEditStyle = value
                _owner.DropDownStyle = If(value = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            End Set
        End Property
    End Class

    Public Class MaskSettings
        Private ReadOnly _values As New Dictionary(Of String, Object)
        Public Sub [Set](name As String, value As Object)
            _values(name) = value
        End Sub
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemButtonEdit
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property MaskSettings As New MaskSettings
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public ReadOnly Property Items As New RadioGroupItemCollection
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum ImageAlignToText
        None
        LeftCenter
        RightCenter
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        Vertical
    End Enum

    Public Enum DropDownArrowStyle
        [Default]
        Show
    End Enum

    Public Class FormIconOptions
        Public Property Image As Image
    End Class

    Public Class XtraForm
        Inherits Form
        ''' <summary>
        ''' IconOptions.Image is kept but never becomes the form's Icon, and LookAndFeel's skin is
        ''' never applied, whereas DevExpress shows that image in the title bar and paints the form
        ''' with the skin.
        ''' </summary>
        Public ReadOnly Property IconOptions As New FormIconOptions
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' ImageOptions is kept but not drawn, so the button shows text only, unlike DevExpress,
        ''' which draws the image beside the text.
        ''' </summary>
        Public ReadOnly Property ImageOptions As New ImageOptions

        Protected Overrides Sub OnCreateControl()
            ' The font is copied once, when the control is created, and Appearance.BackColor and
            ' any later Appearance change are ignored, whereas DevExpress applies appearance
            ' changes as they are made.
            If Appearance.Font IsNot Nothing Then Font = Appearance.Font
            MyBase.OnCreateControl()
        End Sub
    End Class

    Public Class DropDownButton
        Inherits SimpleButton
        ''' <summary>
        ''' Kept only: no arrow or drop-down part is drawn, unlike DevExpress.
        ''' </summary>
        Public Property DropDownArrowStyle As DropDownArrowStyle
    End Class

    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Property ImageAlignToText As ImageAlignToText
        Private _autoSizeMode As LabelAutoSizeMode

        ' Default sizes the label to its text; Vertical keeps the designer's width (and height).
        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                ' With Vertical both sizes stay fixed here, while DevExpress keeps the width and
                ' grows the height to fit the wrapped text.
                AutoSize = (value = LabelAutoSizeMode.Default)
            End Set
        End Property

        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
            AutoSize = True
        End Sub

        Protected Overrides Sub OnCreateControl()
            ' As on SimpleButton, Appearance is read once at creation, and only the font and a
            ' centred horizontal alignment are taken from it; ImageOptions and ImageAlignToText
            ' are never drawn.
            If Appearance.Font IsNot Nothing Then Font = Appearance.Font
            If Appearance.TextOptions.HAlignment = HorzAlignment.Center Then TextAlign = ContentAlignment.MiddleCenter
            MyBase.OnCreateControl()
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class DirectXFormContainerControl
        Inherits Panel
    End Class

    ''' <summary>A TextBox; EditValueChanged follows TextChanged.</summary>
    Public Class TextEdit
        Inherits TextBox
        Public ReadOnly Property Properties As New RepositoryItemTextEdit
        Public Event EditValueChanged As EventHandler

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        Protected Overrides Sub OnCreateControl()
            If Properties.Appearance.Font IsNot Nothing Then Font = Properties.Appearance.Font
            MyBase.OnCreateControl()
        End Sub
    End Class

    ''' <summary>A ComboBox; Properties.Items are its items and EditValue is the selected item.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox
        Public ReadOnly Property Properties As RepositoryItemComboBox

        Public Sub New()
            Properties = New RepositoryItemComboBox(Me)
        End Sub

        Protected Overrides Sub OnCreateControl()
            If Properties.Appearance.Font IsNot Nothing Then Font = Properties.Appearance.Font
            MyBase.OnCreateControl()
        End Sub

        Public Property EditValue As Object
            Get
                If SelectedIndex >= 0 Then Return SelectedItem
                If DropDownStyle = ComboBoxStyle.DropDownList OrElse Text = "" Then Return Nothing
                Return Text
            End Get
            Set(value As Object)
                ' In a pick-only box a value that is not among Items is dropped and EditValue
                ' reads back Nothing, whereas DevExpress ComboBoxEdit does not check EditValue
                ' against its items and keeps showing it.
                For i = 0 To Items.Count - 1
                    If Object.Equals(Items(i), value) Then
                        SelectedIndex = i
                        Return
                    End If
                Next
                SelectedIndex = -1
                If value IsNot Nothing AndAlso DropDownStyle <> ComboBoxStyle.DropDownList Then Text = value.ToString()
            End Set
        End Property
    End Class

    ''' <summary>A date picker; EditValue is the date, or Nothing while no date is set (then the box shows blank).</summary>
    Public Class DateEdit
        Inherits DateTimePicker
        Public ReadOnly Property Properties As New RepositoryItemDateEdit
        Private _hasValue As Boolean = True

        Public Property EditValue As Object
            Get
                Return If(_hasValue, CObj(Value), Nothing)
            End Get
            Set(v As Object)
                If v Is Nothing OrElse TypeOf v Is DBNull Then
                    _hasValue = False
                    ApplyFormat()
                Else
                    DateTime = CDate(v)
                End If
            End Set
        End Property

        Public Property DateTime As Date
            Get
                ' Gives the picker's last date even while EditValue is Nothing, where DevExpress
                ' gives Date.MinValue.
                Return Value
            End Get
            Set(v As Date)
                _hasValue = True
                ApplyFormat()
                ' DateTimePicker throws ArgumentOutOfRangeException for a date before its MinDate,
                ' so Date.MinValue, which DevExpress accepts, fails here.
                Value = v
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            If Not _hasValue Then
                _hasValue = True
                ApplyFormat()
            End If
            MyBase.OnValueChanged(e)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            ApplyFormat()
        End Sub

        ' Shows Properties.DisplayFormat's pattern, or blank while there is no value.
        Private Sub ApplyFormat()
            ' Only DisplayFormat.FormatString is used, whatever its FormatType says, and it stays
            ' while the box has focus; DevExpress switches to EditFormat while editing and takes
            ' typing through MaskSettings, and both are kept here but unused.
            Dim fmt = Properties.DisplayFormat.FormatString
            If Not _hasValue Then
                Format = DateTimePickerFormat.Custom
                CustomFormat = " "
            ElseIf fmt <> "" Then
                Format = DateTimePickerFormat.Custom
                CustomFormat = fmt
            Else
                Format = DateTimePickerFormat.Short
            End If
        End Sub
    End Class

    ''' <summary>A panel of radio buttons, one per Properties.Items entry; EditValue is the checked item's Value.</summary>
    Public Class RadioGroup
        Inherits Panel
        Public ReadOnly Property Properties As New RepositoryItemRadioGroup
        Public Event SelectedIndexChanged As EventHandler
        Private _editValue As Object

        Public Sub New()
            Properties.Items.Owner = Me
        End Sub

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If Object.Equals(_editValue, value) Then Return
                Dim oldIndex = SelectedIndex
                _editValue = value
                CheckButtons()
                ' Only SelectedIndexChanged is raised here; DevExpress RadioGroup also raises
                ' EditValueChanged.
                If SelectedIndex <> oldIndex Then RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                For i = 0 To Properties.Items.Count - 1
                    If Object.Equals(Properties.Items(i).Value, _editValue) Then Return i
                Next
                Return -1
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < Properties.Items.Count, Properties.Items(value).Value, Nothing)
            End Set
        End Property

        Friend Sub BuildButtons()
            Controls.Clear()
            For i = 0 To Properties.Items.Count - 1
                Dim index = i
                Dim rb As New RadioButton With {.Text = Properties.Items(i).Description, .AutoCheck = False}
                AddHandler rb.Click, Sub() SelectedIndex = index
                Controls.Add(rb)
            Next
            CheckButtons()
        End Sub

        Private Sub CheckButtons()
            Dim sel = SelectedIndex
            For i = 0 To Controls.Count - 1
                CType(Controls(i), RadioButton).Checked = (i = sel)
            Next
        End Sub

        Private Sub LayoutButtons()
            If Controls.Count = 0 Then Return
            Dim w = Math.Max(1, ClientSize.Width \ Controls.Count)
            For i = 0 To Controls.Count - 1
                Controls(i).SetBounds(i * w + 2, 0, w - 2, ClientSize.Height)
            Next
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            LayoutButtons()
        End Sub
    End Class

End Namespace

Namespace DevExpress.Utils.Layout

    Public Enum StackPanelLayoutDirection
        LeftToRight
        RightToLeft
    End Enum

    Public Enum TablePanelEntityStyle
        Absolute
        Relative
    End Enum

    ''' <summary>A FlowLayoutPanel that lays its controls out in one line.</summary>
    Public Class StackPanel
        Inherits FlowLayoutPanel
        Implements ISupportInitialize
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        ''' <summary>
        ''' Shadows Panel.BorderStyle and is only stored, so NoBorder and Default draw the same.
        ''' </summary>
        Public Shadows Property BorderStyle As BorderStyles
        Private ReadOnly _stretched As New Dictionary(Of Control, Boolean)

        Public Sub New()
            WrapContents = False
        End Sub

        Public Property LayoutDirection As StackPanelLayoutDirection
            Get
                Return If(FlowDirection = FlowDirection.RightToLeft, StackPanelLayoutDirection.RightToLeft, StackPanelLayoutDirection.LeftToRight)
            End Get
            Set(value As StackPanelLayoutDirection)
                FlowDirection = If(value = StackPanelLayoutDirection.RightToLeft, FlowDirection.RightToLeft, FlowDirection.LeftToRight)
            End Set
        End Property

        ' Kept; the stand-in does not stretch the control.
        Public Sub SetStretched(control As Control, value As Boolean)
            _stretched(control) = value
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public MustInherit Class TablePanelEntity
        Friend Owner As TablePanel
        Public Property Style As TablePanelEntityStyle
        Public Property Value As Single
        Private _visible As Boolean = True

        Protected Sub New(style As TablePanelEntityStyle, value As Single)
            Me.Style = style
            Me.Value = value
        End Sub

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v
                If Owner IsNot Nothing Then Owner.ApplyStyles()
            End Set
        End Property
    End Class

    Public Class TablePanelColumn
        Inherits TablePanelEntity
        Public Sub New(style As TablePanelEntityStyle, width As Single)
            MyBase.New(style, width)
        End Sub
    End Class

    Public Class TablePanelRow
        Inherits TablePanelEntity
        Public Sub New(style As TablePanelEntityStyle, height As Single)
            MyBase.New(style, height)
        End Sub
    End Class

    Public Class TablePanelEntityCollection(Of T As TablePanelEntity)
        Inherits Collection(Of T)
        Private ReadOnly _owner As TablePanel

        Friend Sub New(owner As TablePanel)
            _owner = owner
        End Sub

        Public Sub AddRange(items As T())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            _owner.ApplyStyles()
        End Sub
    End Class

    ''' <summary>A TableLayoutPanel whose Columns and Rows (Relative = percent, Absolute = pixels) can be hidden.</summary>
    Public Class TablePanel
        Inherits TableLayoutPanel
        Implements ISupportInitialize
        Public ReadOnly Property Columns As TablePanelEntityCollection(Of TablePanelColumn)
        Public ReadOnly Property Rows As TablePanelEntityCollection(Of TablePanelRow)
        Private ReadOnly _hidden As New HashSet(Of Control)

        Public Sub New()
            Columns = New TablePanelEntityCollection(Of TablePanelColumn)(Me)
            Rows = New TablePanelEntityCollection(Of TablePanelRow)(Me)
        End Sub

        Friend Sub ApplyStyles()
            ColumnCount = Math.Max(1, Columns.Count)
            RowCount = Math.Max(1, Rows.Count)
            ColumnStyles.Clear()
            For Each c In Columns
                ColumnStyles.Add(New ColumnStyle(KindOf(c), If(c.Visible, c.Value, 0)))
            Next
            RowStyles.Clear()
            For Each r In Rows
                RowStyles.Add(New RowStyle(KindOf(r), If(r.Visible, r.Value, 0)))
            Next
            For Each ctl As Control In Controls
                Dim col = GetColumn(ctl), row = GetRow(ctl)
                Dim hide = (col >= 0 AndAlso col < Columns.Count AndAlso Not Columns(col).Visible) OrElse
                           (row >= 0 AndAlso row < Rows.Count AndAlso Not Rows(row).Visible)
                If hide Then
                    ctl.Visible = False
                    _hidden.Add(ctl)
                ElseIf Not hide AndAlso _hidden.Remove(ctl) Then
                    ctl.Visible = True
                End If
            Next
        End Sub

        Private Shared Function KindOf(e As TablePanelEntity) As SizeType
            Return If(e.Visible AndAlso e.Style = TablePanelEntityStyle.Relative, SizeType.Percent, SizeType.Absolute)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.FluentDesignSystem

    Public Class FluentDesignForm
        Inherits Form
        Public ReadOnly Property IconOptions As New XtraEditors.FormIconOptions
        Public Property ControlContainer As FluentDesignFormContainer
        Public Property FluentDesignFormControl As FluentDesignFormControl
    End Class

    Public Class FluentDesignFormContainer
        Inherits Panel
    End Class

    ''' <summary>The title strip at the top of a FluentDesignForm: shows the form's text.</summary>
    Public Class FluentDesignFormControl
        Inherits Control
        Implements ISupportInitialize
        Private _form As Form

        Public Sub New()
            Dock = DockStyle.Top
            Height = 30
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property FluentDesignForm As Form
            Get
                Return _form
            End Get
            Set(value As Form)
                If _form IsNot Nothing Then RemoveHandler _form.TextChanged, AddressOf FormTextChanged
                _form = value
                If _form IsNot Nothing Then AddHandler _form.TextChanged, AddressOf FormTextChanged
                Invalidate()
            End Set
        End Property

        Private Sub FormTextChanged(sender As Object, e As EventArgs)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _form Is Nothing Then Return
            ' Only the form's text is drawn: there is no icon, no window buttons and no dragging,
            ' all of which the DevExpress title bar provides.
            TextRenderer.DrawText(e.Graphics, _form.Text, Font, New Rectangle(8, 0, Width - 8, Height), ForeColor,
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
