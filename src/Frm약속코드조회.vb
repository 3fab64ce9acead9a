' Shows a list of SoModel records in the grid and hands the picked one back to the controller. The
' constructor gives the controller this form before calling ctr.ViewData. ViewData fills one row
' per record and keeps the record in column 0's Tag. Double-click or Enter reads that Tag from the
' active row and passes it to cont.CallbackModel.
Imports System.Windows.Forms
Imports torneNor.Controller
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Public Class Frm약속코드조회
    Private cont As 약속코드조회Controller
    Private ReadOnly Property Sv As SheetView
        Get
            Return Me.spr.Sheets(0)
        End Get
    End Property

    Sub New(ByVal ctr As 약속코드조회Controller)

        InitializeComponent()
        SpreadSetCursor(Me)

        cont = ctr

        '컨트롤러에 뷰 셋팅
        ctr.SetView(Me)
        ctr.ViewData()

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub Frm약속코드조회_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.spr.Focus()
    End Sub

    '스프레드에서 클릭하면 그 내역을 넘겨주는 부분
    Private Sub spr_CellClick(sender As Object, e As CellClickEventArgs) Handles spr.CellClick

        cont.Event_SpreadSearch(e)

    End Sub

    Private Sub spr_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles spr.CellDoubleClick
        ' Header double-clicks are ignored.
        If e.ColumnHeader Then Exit Sub

        CallBackModel()

    End Sub

    Private Sub spr_KeyDown(sender As Object, e As KeyEventArgs) Handles spr.KeyDown

        If e.KeyCode = Keys.Enter Then
            CallBackModel()
        End If

    End Sub

    '선택한 하나 클릭 --> 다시 그 내역의 model 을 되돌려 준다.
    Private Sub CallBackModel()

        ' An empty grid has no record to return.
        If Me.Sv.RowCount = 0 Then
            Exit Sub
        End If

        Dim row = Me.Sv.ActiveRowIndex
        ' The cast depends on ViewData having tagged every row.
        Dim So As SoModel = Me.Sv.Cells(row, 0).Tag

        cont.CallbackModel(So)

    End Sub


    Friend Sub ViewData(ByVal soList As List(Of SoModel))

        ' Resetting to zero first drops the old rows and tags.
        Me.Sv.RowCount = 0
        Me.Sv.RowCount = soList.Count

        Dim row As Integer

        For Each item In soList

            ' row starts at 0, so three items fill rows 0, 1 and 2.
            CellX(Me.Sv, row, 0).Tag = item

            CellX(Me.Sv, row, "코드").Value = item.code
            CellX(Me.Sv, row, "명칭").Value = item.name
            CellX(Me.Sv, row, "내용").Value = item.myung

            row += 1
        Next

    End Sub
End Class
