Imports FarPoint.Win.Spread
Imports pelnodexModCommon
Imports pelnodexModComSpread

''' <summary>
''' 우편번호 및 도로명주소 검색 화면 (AddressSearchController 의 view)
''' </summary>
Public Class frm우편번호조회
    Implements IAddressSearch

    ''' <summary>
    ''' Set only through SetController. The radio and combo handlers do nothing while it is Nothing,
    ''' but SearchAsync, SelectJuso and the paging handler call it without that check.
    ''' </summary>
    Private _cont As AddressSearchController
    ''' <summary>
    ''' Backs IsLoading. Search, row selection, the radio and combo handlers and paging all return
    ''' early while it is True, so no second request starts while one is running.
    ''' </summary>
    Private _isLoading As Boolean
    ' True while the controller writes to a control, so its change handler does not search.
    Private _setting As Boolean
    ' 시도 combo item text -> 2-digit key
    Private ReadOnly _sidoKeys As New Dictionary(Of String, String)

    ''' <summary>
    ''' The results grid's first sheet. Display writes each address into one row of it, and
    ''' SelectedAddress reads that row back.
    ''' </summary>
    Private ReadOnly Property Sv As SheetView
        Get
            Return sprPost.Sheets(0)
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        modComSpread.SpreadSetCursor(Me)
        modCommon.TxtSelectALL(txtSearch)
    End Sub

    Public Sub SetController(controller As AddressSearchController) Implements IAddressSearch.SetController
        _cont = controller
    End Sub

    Public Property SearchKind As AddressSearchKind Implements IAddressSearch.SearchKind
        Get
            ' If the radio value is empty or is not a member name, TryParse fails and the getter
            ' returns the enum's default (zero) value.
            Dim kind As AddressSearchKind
            ' The radio values are the enum member names.
            [Enum].TryParse(Of AddressSearchKind)(rgKind.EditValue & "", kind)
            Return kind
        End Get
        Set(value As AddressSearchKind)
            ' _setting stops rgKind_SelectedIndexChanged from calling GubunChanged when the
            ' controller sets the kind itself. Because that handler is skipped, the combo's
            ' visibility is updated directly afterwards.
            _setting = True
            rgKind.EditValue = value.ToString
            _setting = False
            ChangeVisibleSidoControl()
        End Set
    End Property

    Public Property SearchText As String Implements IAddressSearch.SearchText
        Get
            Return txtSearch.Text
        End Get
        Set(value As String)
            txtSearch.Text = value
        End Set
    End Property

    Public ReadOnly Property Sido As String Implements IAddressSearch.Sido
        Get
            Dim key As String = ""
            ' If no item is selected, or its text was never added through AddSidoComboBox, the
            ' getter returns "".
            _sidoKeys.TryGetValue(cmbSido.EditValue & "", key)
            Return key
        End Get
    End Property

    Public Property IsLoading As Boolean Implements IAddressSearch.IsLoading
        Get
            Return _isLoading
        End Get
        Set(value As Boolean)
            _isLoading = value
            ' Ending a load resets the cursor and also clears lblMessage, which removes any
            ' message written while the load was running.
            Me.Cursor = If(value, Cursors.WaitCursor, Cursors.Default)
            lblMessage.Text = If(value, "검색 중입니다...", "")
        End Set
    End Property

    Public ReadOnly Property SelectedAddress As AddressModel Implements IAddressSearch.SelectedAddress
        Get
            ' Column 0's Tag holds the AddressModel that Display stored there. With no rows or no
            ' active row the result is Nothing.
            If Sv.RowCount = 0 OrElse Sv.ActiveRowIndex < 0 Then Return Nothing
            Return TryCast(Sv.Cells(Sv.ActiveRowIndex, 0).Tag, AddressModel)
        End Get
    End Property

    Public Sub Display(addressList As List(Of AddressModel), Optional isAdd As Boolean = False) Implements IAddressSearch.Display
        ' A next API page is appended; anything else replaces the rows.
        If Not isAdd Then Sv.RowCount = 0
        ' Writing starts at the current row count, so an appended page goes below the existing
        ' rows. For example, 20 rows plus a page of 10 fills rows 20 to 29 and leaves RowCount at
        ' 30.
        Dim row = Sv.RowCount

        Sv.RowCount += addressList.Count
        For Each addr In addressList
            Sv.Cells(row, 0).Value = addr.Post
            Sv.Cells(row, 0).Tag = addr
            Sv.Cells(row, 1).Value = addr.Myung
            Sv.Cells(row, 2).Value = addr.YakChing
            Sv.Cells(row, 3).Value = addr.Bunji
            Sv.Cells(row, 4).Value = addr.Dong
            Sv.Cells(row, 5).Value = addr.Apt
            row += 1
        Next

        ' Only a replaced list moves the cursor to the first row. Appending a page leaves the
        ' user's position where it is.
        If Not isAdd AndAlso Sv.RowCount > 0 Then Sv.SetActiveCell(0, 0)
    End Sub

    Public Sub DisplayMessage(msg As String) Implements IAddressSearch.DisplayMessage
        lblMessage.Text = msg
    End Sub

    Public Sub FocusSearchTextBox() Implements IAddressSearch.FocusSearchTextBox
        txtSearch.Focus()
        txtSearch.SelectAll()
    End Sub

    Public Sub AddSidoComboBox(items As Dictionary(Of String, String)) Implements IAddressSearch.AddSidoComboBox
        _setting = True
        For Each item In items
            ' The map is keyed by the display text. If two keys share the same text, the later key
            ' wins in _sidoKeys, but the combo still gets both items.
            _sidoKeys(item.Value) = item.Key
            cmbSido.Properties.Items.Add(item.Value)
        Next
        ' The first item is selected while _setting is True, so filling the combo does not start a
        ' 시도 search.
        If cmbSido.Properties.Items.Count > 0 Then cmbSido.SelectedIndex = 0
        _setting = False
    End Sub

    Public Sub ChangeVisibleSidoControl() Implements IAddressSearch.ChangeVisibleSidoControl
        ' 시도 is chosen only for 도로명; 지번 and API search the whole country.
        cmbSido.Visible = (SearchKind = AddressSearchKind.도로명)
    End Sub

    Private Async Function SearchAsync() As Task
        ' The grid gets focus only when the search returned rows. Otherwise focus stays where it
        ' was, for example in the text box.
        If _isLoading Then Return
        Await _cont.Search()
        If Sv.RowCount > 0 Then sprPost.Focus()
    End Function

    Private Sub SelectJuso()
        ' The controller's JusoSelected is called with no arguments. A row picked while a search
        ' is running is ignored.
        If _isLoading Then Return
        _cont.JusoSelected()
    End Sub

    Private Async Sub frm우편번호조회_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The caller's postal code or text is searched at once; otherwise the user types first.
        If String.IsNullOrWhiteSpace(SearchText) Then
            FocusSearchTextBox()
        Else
            Await SearchAsync()
        End If
    End Sub

    Private Async Sub rgKind_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rgKind.SelectedIndexChanged
        ' The same three guards are used in cmbSido_SelectedIndexChanged.
        If _setting OrElse _cont Is Nothing OrElse _isLoading Then Return
        Await _cont.GubunChanged()
    End Sub

    Private Async Sub cmbSido_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSido.SelectedIndexChanged
        If _setting OrElse _cont Is Nothing OrElse _isLoading Then Return
        Await _cont.SidoSelectedIndexChanged()
    End Sub

    Private Async Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking Enter as handled keeps the text box from processing the key itself before
            ' the search runs.
            e.Handled = True
            Await SearchAsync()
        End If
    End Sub

    Private Async Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Await SearchAsync()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub sprPost_KeyDown(sender As Object, e As KeyEventArgs) Handles sprPost.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectJuso()
        End If
    End Sub

    Private Sub sprPost_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprPost.CellDoubleClick
        If e.ColumnHeader Then Return
        ' SelectedAddress reads the Tag in column 0 of the active row, so a double-click on any
        ' column moves the active cell to column 0 of that row first.
        Sv.SetActiveCell(e.Row, 0)
        SelectJuso()
    End Sub

    Private Async Sub sprPost_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprPost.TopChange
        ' Reaching the last row asks the API for its next page (other kinds are not paged).
        If _isLoading OrElse SearchKind <> AddressSearchKind.API OrElse Sv.RowCount = 0 Then Return
        ' This fires when the scroll position changes. For example, with 50 rows loaded, a
        ' viewport whose bottom row is 49 asks the controller for the next page.
        If sprPost.GetViewportBottomRow(0) >= Sv.RowCount - 1 Then
            Await _cont.SearchNext()
        End If
    End Sub
End Class
