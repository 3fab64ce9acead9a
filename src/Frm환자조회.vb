' A patient search window that lets a user filter, page through and pick a patient row, while a
' PatientSearchController does the querying and deciding. The controller is handed in through
' SetController and pushes results back through one of the two LoadData overloads. Typing in
' txtSearch reports each edit to the controller, and pressing Enter runs a search. Scrolling to
' the bottom of the grid asks for the next page. Enter or a double-click on the grid calls the
' controller's SelectChart, and the window closes when that returns True. Grid cells are addressed
' through ColDict, which maps header labels to column indexes.
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports pelnodexModComRecord
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports FarPoint.Win.Spread
Imports DataTable = System.Data.DataTable

Public Class Frm환자조회
    Implements IPatientSearch
    ''' <summary>
    ''' Used by every search, paging and selection handler, so SetController must run before the
    ''' form receives input.
    ''' </summary>
    Private _cont As PatientSearchController
    ''' <summary>
    ''' Stays False until Shown, so setting SelectedIndex in SetComboBox does not clear the text or
    ''' start a query.
    ''' </summary>
    Private _loadChk As Boolean
    Private _colDict As Dictionary(Of String, Integer)
    ''' <summary>
    ''' Created over the first sheet in the constructor; LoadData with a DataTable calls Save before
    ''' rebinding and SetColumnsInfo after it.
    ''' </summary>
    Private _colManager As PatientSearchColumnManager
    Private ReadOnly Property Sv As SheetView
        Get
            Return sprWj.Sheets(0)
        End Get
    End Property

    ''' <summary>
    ''' Built on first access and never rebuilt, so the header labels present at that moment decide
    ''' every later lookup.
    ''' </summary>
    Private ReadOnly Property ColDict As Dictionary(Of String, Integer)
        Get
            If _colDict Is Nothing Then
                _colDict = GetColDictByColumnHeader()
            End If
            Return _colDict
        End Get
    End Property

    Private Sub IPatientSearch_SetComboBox() Implements IPatientSearch.SetComboBox
        For Each item In [Enum].GetValues(GetType(PatientSearch))
            cmbSearch.Properties.Items.Add(item)
        Next

        cmbSearch.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Each Case indexes ColDict, so a header label missing from the sheet raises
    ''' KeyNotFoundException. Both phone columns select the same kind, and any unlisted column
    ''' leaves the kind unchanged.
    ''' </summary>
    Private Sub SpreadColumnHeaderRightClickEvent(column As Integer)
        Select Case column
            Case ColDict("차트번호")
                SearchKind = PatientSearch.차트번호
            Case ColDict("유형")
                SearchKind = PatientSearch.유형
            Case ColDict("수진자명")
                SearchKind = PatientSearch.수진자명
            Case ColDict("피보성명")
                SearchKind = PatientSearch.피보험자성명
            Case ColDict("생년월일")
                SearchKind = PatientSearch.생년월일
            Case ColDict("전화번호"), ColDict("휴대폰번호")
                SearchKind = PatientSearch.전화번호
            Case ColDict("최초내원일")
                SearchKind = PatientSearch.최초내원일
            Case ColDict("최종내원일")
                SearchKind = PatientSearch.최종내원일
        End Select
        txtSearch.Focus()
    End Sub

    Private Sub SelectChart()
        If _cont.SelectChart() Then Close()
    End Sub

    ''' <summary>
    ''' If column 3 is labelled 수진자명, then dict("수진자명") = 3. Blank labels are skipped, and for a
    ''' repeated label the last index wins.
    ''' </summary>
    Private Function GetColDictByColumnHeader() As Dictionary(Of String, Integer)
        Dim dict As New Dictionary(Of String, Integer)
        For i = 0 To Sv.ColumnCount - 1
            Dim colHeaderLabel = Sv.ColumnHeader.Columns(i).Label
            If colHeaderLabel <> "" Then
                dict(colHeaderLabel) = i
            End If
        Next
        Return dict
    End Function

    Private Sub sprWj_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprWj.TopChange
        Dim bottomRow = sprWj.GetViewportBottomRow(0)
        ' bottomRow > 0 keeps an empty grid from requesting more rows; True asks the controller to
        ' append the next page.
        If bottomRow > 0 AndAlso bottomRow = Sv.RowCount Then
            _cont.LoadData(True)
        End If
    End Sub

    Private Sub sprWj_KeyDown(sender As Object, e As KeyEventArgs) Handles sprWj.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectChart()
        End If
    End Sub

    Private Sub sprWj_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprWj.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        SelectChart()
    End Sub

    ''' <summary>
    ''' Wired with AddHandler in the constructor. On a header cell a right-click changes the search
    ''' kind, and any other button sorts through SpreadSort.
    ''' </summary>
    Private Sub sprWj_CellClick(s As Object, e As CellClickEventArgs)
        If e.ColumnHeader AndAlso e.ColumnHeader Then
            If e.Button = MouseButtons.Right Then
                SpreadColumnHeaderRightClickEvent(e.Column)
            Else
                modComSpread.SpreadSort(s, e)
            End If
        End If
    End Sub

    Private Sub cmbSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSearch.SelectedIndexChanged
        If _loadChk Then
            ' Setting Text also raises EditValueChanged, so SetSearchKind receives the empty text
            ' before the unfiltered search runs under the newly chosen kind.
            txtSearch.Text = Nothing
            _cont.LoadData(txtSearch.Text)
            txtSearch.Focus()
        End If
    End Sub

    Private Sub txtSearch_Enter(sender As Object, e As EventArgs) Handles txtSearch.Enter
        ' Switches input to the Korean IME so names can be typed directly.
        Me.txtSearch.ImeMode = ImeMode.Hangul
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            _cont.LoadData(txtSearch.Text)
            ' Focus moves to the grid only when rows exist, so that Enter there can select one.
            If Sv.RowCount > 0 Then
                sprWj.Focus()
            End If
        End If
    End Sub

    Private Sub txtSearch_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearch.EditValueChanged
        _cont.SetSearchKind(txtSearch.Text)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub Frm인적조회_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        _loadChk = True
        txtSearch.Focus()
    End Sub

    Public Sub New()
        InitializeComponent()
        _colManager = New PatientSearchColumnManager(Sv)
        modComSpread.SpreadSetCursor(Me)
        modCommon.TxtSelectALL(txtSearch)
        AddHandler sprWj.CellClick, AddressOf sprWj_CellClick
    End Sub

    Private Function IPatientSearch_GetSelectedValue() As PatientSearchValue Implements IPatientSearch.GetSelectedValue
        ' Returns Nothing on an empty grid; otherwise it reads three cells of the active row
        ' through CStr.
        If Sv.RowCount = 0 Then
            Return Nothing
        End If

        Dim index As Integer = Sv.ActiveRowIndex

        Return New PatientSearchValue() With {
            .Chart = CStr(Sv.Cells(index, ColDict("차트번호")).Value),
            .SuName = CStr(Sv.Cells(index, ColDict("수진자명")).Value),
            .Yuhyung = CStr(Sv.Cells(index, ColDict("유형")).Value)
        }
    End Function

    Public Sub SetSearchInfoText(kind As PatientSearch) Implements IPatientSearch.SetSearchInfoText
        If SearchKind = Nothing AndAlso SearchKind <> kind Then
            lblInfo.Text = kind.ToString
            lblInfo.Visible = True
        Else
            lblInfo.Text = Nothing
            lblInfo.Visible = False
        End If
    End Sub

    Public Property SearchKind As PatientSearch Implements IPatientSearch.SearchKind
        Get
            ' Combo items are the enum values added in SetComboBox, so CInt turns the selected
            ' item back into its numeric value.
            Return CInt(cmbSearch.EditValue)
        End Get
        Set(value As PatientSearch)
            cmbSearch.EditValue = value
        End Set
    End Property

    Public Sub SetController(controller As PatientSearchController) Implements IPatientSearch.SetController
        _cont = controller
    End Sub

    Public Sub LoadData(dT As DataTable, isFirstLoad As Boolean) Implements IPatientSearch.LoadData
        ' Column layout is saved before rebinding and reapplied after. A first load clears the
        ' columns so that binding recreates them from the table.
        _colManager.Save()
        If isFirstLoad Then
            Sv.ColumnCount = 0
        End If
        Sv.DataSource = dT
        _colManager.SetColumnsInfo()
    End Sub

    Public Sub LoadData(joinData As IEnumerable(Of (WjModel, BhModel)), nextRead As Boolean) Implements IPatientSearch.LoadData
        ' False replaces the existing rows and True appends. With 40 rows and 20 items, RowCount
        ' becomes 60 and writing starts at row 40.
        If Not nextRead Then
            Sv.RowCount = 0
        End If

        Dim row = Sv.RowCount

        ' Layout is suspended while every cell is written, then resumed once after the loop.
        sprWj.SuspendLayout()
        Sv.RowCount += joinData.Count
        For Each item In joinData
            Dim wj = item.Item1
            Dim bh = item.Item2
            Sv.Cells(row, ColDict("차트번호")).Value = wj.chart
            Sv.Cells(row, ColDict("유형")).Value = bh.yuhyung
            Sv.Cells(row, ColDict("수진자명")).Value = wj.suname
            Sv.Cells(row, ColDict("피보성명")).Value = bh.piboname
            CellX(Sv, row, ColDict("생년월일")).Value = modCommon.sFormat(wj.birthday, "0000-00-00")
            Sv.Cells(row, ColDict("성")).Value = wj.sex
            ' Age is computed from today's date as a yyyyMMdd string together with the stored
            ' birthday.
            CellX(Sv, row, ColDict("나이")).Value = modCommon.AgeCalculate2(Now.ToString("yyyyMMdd"), wj.birthday)
            Sv.Cells(row, ColDict("전화번호")).Value = wj.tel
            Sv.Cells(row, ColDict("휴대폰번호")).Value = wj.hptel
            CellX(Sv, row, ColDict("최초내원일")).Value = modCommon.sFormat(wj.fymd, "0000-00-00")
            CellX(Sv, row, ColDict("최종내원일")).Value = modCommon.sFormat(wj.lymd, "0000-00-00")
            Sv.Cells(row, ColDict("종별")).Value = bh.jongbl
            Sv.Cells(row, ColDict("진")).Value = wj.jinchal
            Sv.Cells(row, ColDict("기타")).Value = wj.xray
            Sv.Cells(row, ColDict("주소")).Value = wj.juso
            row += 1
        Next
        sprWj.ResumeLayout()
    End Sub

    Sub SetSearchText(value As String) Implements IPatientSearch.SetSearchText
        ' Assigns only on a change, so setting the same text does not raise EditValueChanged and
        ' call SetSearchKind again.
        If txtSearch.Text <> value Then
            txtSearch.Text = value
        End If
    End Sub
End Class
