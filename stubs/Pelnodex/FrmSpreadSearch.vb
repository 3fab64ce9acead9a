' Stand-in for the maker's column find pop-up (pelnodexModCommon.FrmSpreadSearch), written from its callers:
' a small window with one text box over a sheet column. Enter (or 찾기) moves the sheet's active cell to the next
' row whose cell in that column matches the text; SelectInfo says how it matches and whether the row is selected.
Imports FarPoint.Win.Spread

Namespace pelnodexModCommon

    Public Class FrmSpreadSearch
        Inherits Form

        Public Enum SelectInfo
            ' The cell text contains the text; the found cell is selected.
            [False] = 0
            ' The cell text contains the text; the whole found row is selected.
            [True] = 1
            ' The cell text starts with the text; the found cell is selected.
            CheckStartWith = 2
        End Enum

        Public ReadOnly Property Sheet As SheetView
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Mode As SelectInfo
        Public ReadOnly Property StartRow As Integer
        Public ReadOnly Property CloseOnFind As Boolean

        Private ReadOnly txtFind As New TextBox
        Private ReadOnly btnFind As New Button
        Private ReadOnly lblResult As New Label
        Private _lastText As String

        Public Sub New(sheet As SheetView, column As Integer, mode As SelectInfo, Optional startRow As Integer = 0, Optional closeOnFind As Boolean = False)
            Me.Sheet = sheet
            Me.Column = column
            Me.Mode = mode
            Me.StartRow = Math.Max(0, startRow)
            Me.CloseOnFind = closeOnFind

            Dim label = sheet.Columns(column).Label
            Text = "찾기 - " & If(String.IsNullOrEmpty(label), "열 " & (column + 1), label)
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.Manual
            ShowInTaskbar = False
            KeyPreview = True
            ClientSize = New Size(250, 58)

            txtFind.SetBounds(6, 6, 170, 22)
            txtFind.ImeMode = ImeMode.Hangul
            btnFind.SetBounds(182, 5, 62, 24)
            btnFind.Text = "찾기"
            lblResult.SetBounds(6, 34, 238, 18)
            Controls.AddRange(New Control() {txtFind, btnFind, lblResult})
            AcceptButton = btnFind
            AddHandler btnFind.Click, Sub() FindNext(txtFind.Text)
        End Sub

        ' Opens the pop-up for a column of the sheet, at the mouse, over the spread's form.
        Public Shared Function ShowFor(sheet As SheetView, column As Integer, mode As SelectInfo, Optional startRow As Integer = 0, Optional closeOnFind As Boolean = False) As FrmSpreadSearch
            If sheet Is Nothing OrElse column < 0 OrElse column >= sheet.ColumnCount Then Return Nothing
            Dim f As New FrmSpreadSearch(sheet, column, mode, startRow, closeOnFind)
            f.Location = Cursor.Position
            Dim owner = sheet.FpSpread?.FindForm()
            If owner Is Nothing OrElse Not owner.IsHandleCreated Then
                f.Show()
                f.txtFind.Focus()
                Return f
            End If
            ' Closed with its owner, as Windows Forms does; shown once the owner's loop runs (Mono disables the
            ' windows that are open when a modal loop starts, so one shown from a dialog's Shown took no input).
            AddHandler owner.FormClosed, Sub() If Not f.IsDisposed Then f.Close()
            owner.BeginInvoke(New MethodInvoker(Sub()
                                                    If owner.IsDisposed OrElse Not owner.Visible OrElse f.IsDisposed Then Return
                                                    f.Show(owner)
                                                    f.txtFind.Focus()
                                                End Sub))
            Return f
        End Function

        ' Moves the active cell to the next matching row (the same text again goes on after the last hit,
        ' wrapping to the top). Returns the row, or -1 when nothing matches.
        Public Function FindNext(findText As String) As Integer
            findText = Trim(findText)
            If findText = "" Then Return -1
            Dim from = If(findText = _lastText, Sheet.ActiveRowIndex + 1, Sheet.ActiveRowIndex)
            _lastText = findText
            Dim match As Func(Of String, Boolean)
            If Mode = SelectInfo.CheckStartWith Then
                match = Function(s) s.StartsWith(findText, StringComparison.CurrentCultureIgnoreCase)
            Else
                match = Function(s) s.IndexOf(findText, StringComparison.CurrentCultureIgnoreCase) >= 0
            End If
            Dim row = pelnodexModComSpread.modComSpread.FindRow(Sheet, Column, from, StartRow, match)
            If row < 0 Then
                lblResult.Text = "찾는 자료가 없습니다."
                Return -1
            End If
            lblResult.Text = (row + 1) & "행"
            Sheet.ClearSelection()
            If Mode = SelectInfo.[True] Then
                Sheet.AddSelection(row, -1, 1, -1)
            Else
                Sheet.AddSelection(row, Column, 1, 1)
            End If
            Sheet.SetActiveCell(row, Column)
            If CloseOnFind Then
                Close()
                Sheet.FpSpread?.Focus()
            End If
            Return row
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Escape Then Close()
            MyBase.OnKeyDown(e)
        End Sub
    End Class
End Namespace
