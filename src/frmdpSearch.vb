' Lists DpModel records from DpRepository in a spread grid and passes the double-clicked one to
' the callback given at construction. Gubun must be set before DataQuery runs, because the query
' uses it. Each row keeps its model in the Tag of its column-0 cell, and the double-click handler
' reads it back from there.
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Public Class frmdpSearch
    Public Gubun As String
    Public Recode As String
    ''' <summary>
    ''' Receives the chosen model. It is null-tolerant, since the call uses ?.Invoke.
    ''' </summary>
    Private action As System.Action(Of DpModel)
    Private ReadOnly Property Sv As FarPoint.Win.Spread.SheetView
        Get
            Return Me.Sprdp.ActiveSheet
        End Get
    End Property
    Public Sub New(action As System.Action(Of DpModel))

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Me.action = action
    End Sub
    Public Function DataQuery(Code As String) As Boolean
        Dim catList As List(Of DpModel) = DpRepository.GetModels(Gubun, Code)
        Dim lRow = -1

        ' Clears the old rows first, so an empty result leaves the grid blank and returns False.
        Sv.RowCount = 0
        If catList.Count <= 0 Then
            Return False
        End If
        For Each pX As DpModel In catList
            lRow = lRow + 1
            Sv.RowCount += 1
            ' Column 0's Tag holds the whole model, so selection can return more than the
            ' displayed code, number and name.
            Sv.Cells(lRow, 0).Tag = pX
            Sv.Cells(lRow, 0).Value = pX.code
            Sv.Cells(lRow, 1).Value = pX.yoyangkiho
            Sv.Cells(lRow, 2).Value = pX.myung
        Next
        Return True
    End Function

    Private Sub Sprdp_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles Sprdp.CellDoubleClick
        ' With no rows, no Tag exists to cast, so the handler stops here.
        If Sv.RowCount = 0 Then Return

        Dim model As DpModel = CType(Sv.Cells(Sv.ActiveRowIndex, 0).Tag, DpModel)
        action?.Invoke(model)
        Me.Close()

    End Sub

    ''' <summary>
    ''' "03" switches the headings to a licence number and a doctor's name. Any other code uses
    ''' care-institution headings.
    ''' </summary>
    Public Sub ChangedGubunSpread(gubun As String)
        With Sprdp.ActiveSheet
            If gubun = "03" Then
                .ColumnHeader.Columns(1).Label = "면허번호"
                .ColumnHeader.Columns(2).Label = "의사성명"
            Else
                .ColumnHeader.Columns(1).Label = "요양기호"
                .ColumnHeader.Columns(2).Label = "요양기관명칭"
            End If
        End With
    End Sub

    Private Sub frmdpSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        SpreadSetCursor(Me)
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        ' Closes without invoking the callback, so the caller receives no selection.
        Dispose()
    End Sub

    Private Sub Sprdp_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles Sprdp.CellClick
        ' Right-clicking a column header opens the shared search box for that column, set to
        ' starts-with matching.
        If e.ColumnHeader And e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call modCommon.SprSearchShow(Sprdp, Sprdp.ActiveSheetIndex, e.Column, pelnodexModCommon.FrmSpreadSearch.SelectInfo.CheckStartWith)
        End If
    End Sub
End Class
