' Lists form codes and names in a spreadsheet dialog and hands back the code of the double-clicked
' row. MrFormList fetches the list, shows the dialog modally, then copies the dialog's mrfCode
' before disposing it.
Option Explicit On

Imports FarPoint.Win.Spread
Imports pelnodexModCommon
Imports pelnodexModComSpread

Public Class frmMrfCode : Inherits DevComponents.DotNetBar.OfficeForm
    ''' <summary>
    ''' Stays Nothing when the dialog is closed without a valid double-click.
    ''' </summary>
    Friend mrfCode As String

    ''' <summary>
    ''' MrfModel를 리스트로 받아서 보여준다
    ''' </summary>
    ''' <param name="mrfList"></param>
    Friend Sub New(mrfList As List(Of MrfModel))
        InitializeComponent()
        modComSpread.SpreadSetCursor(Me)

        ListLoad(mrfList)
    End Sub
    Private ReadOnly Property sv As SheetView
        Get
            Return spr.Sheets(0)
        End Get
    End Property

    Friend Function ListLoad(mrfList As List(Of MrfModel))
        Dim i As Integer = -1
        ' Sizing the rows first lets the counter, which starts at -1 and is bumped before each
        ' write, fill rows 0 to Count-1.
        sv.RowCount = mrfList.Count
        For Each item As MrfModel In mrfList
            i += 1

            sv.Cells(i, sv.Columns("서식코드").Index).Value = item.code
            sv.Cells(i, sv.Columns("서식명칭").Index).Value = item.name
        Next
        Return True
    End Function
    Private Sub spr_CellClick(sender As Object, e As CellClickEventArgs) Handles spr.CellClick
        If e.ColumnHeader Then
            modCommon.SprSearchShow(spr, 0, e.Column, 0)
        End If
    End Sub

    Private Sub spr_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles spr.CellDoubleClick
        If e.ColumnHeader = True Then Return
        If sv.RowCount = 0 Then Return

        mrfCode = Trim(sv.Cells(e.Row, sv.Columns("서식코드").Index).Value)
        ' A blank code keeps the dialog open so the user can pick again.
        If mrfCode = "" Then Return

        Me.Close()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class

Public Class MrFormList
    Public mrfCode As String

    Public Function Show() As Boolean
        Dim mrfList As List(Of MrfModel) = MrfViewModel.GetMrFormList()

        ' An empty table returns False without opening the dialog; otherwise the result is True
        ' even if nothing was chosen, so callers check mrfCode.
        If mrfList.Count = 0 Then Return False

        Dim frm As New frmMrfCode(mrfList)
        frm.ShowDialog()

        mrfCode = frm.mrfCode
        frm.Dispose()
        Return True
    End Function


End Class
