' Shows a grid of add-on service items beside a PDF viewer of their manual. Clicking an item name
' moves the viewer to that item's page. Clicking the checkbox header or using the context menu
' checks or unchecks every row, and column 0's header Tag holds the last state for header
' toggling. The request action sends the checked item names and cUsrR to a modal request dialog.
Imports DevExpress.XtraEditors
Imports FarPoint.Win.Spread
Imports pelnodexControls
Imports pelnodexModComSpread
Imports pelnodexModCommon

Public Class FrmAddtionalService
  ''' <summary>
  ''' Stays Nothing unless the caller assigns it before showing the form; it is passed on unchanged
  ''' to the request dialog.
  ''' </summary>
  Friend cUsrR As pelnodexVarSetup.clsVarSetup.userRecord = Nothing


  '변경일자 : 2022.05.30
  Dim httpPdfUrl = "http://www.manual-server.example/emr/manual/e클릭부가서비스.pdf"
  Const httpVersionUrl As String = "http://www.manual-server.example/emr/manual/manualVersion.txt"


  Dim fixPath As String
  Dim pdfFileName As String = "e클릭부가서비스.pdf"

  Public Sub New()

    ' 이 호출은 디자이너에 필요합니다.
    InitializeComponent()

    Call modComSpread.SpreadSetCursor(Me)
    ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

  End Sub

  Private Sub FrmAddtionalService_Load(sender As Object, e As EventArgs) Handles Me.Load
    Call SetPDFLoad()
  End Sub


  Private Sub SetPDFLoad()
    Call clsASPdfController.Save.SetUpdate()
    ' The startup-folder copy is used only when clsASPdfController.Save.SetUpdate leaves the
    ' viewer without a document path.
    If pdf.DocumentFilePath = "" Then
      pdf.DocumentFilePath = Application.StartupPath & "\manual\e클릭부가서비스.pdf"
    End If
  End Sub


  Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
    Call Request()
  End Sub

  Private Sub Request()

    Dim listAS As List(Of String) = getASList()

    ' With nothing checked, a message is shown and no dialog opens.
    If listAS.Count = 0 Then
      Call modCommon.Msg("문의할 부가서비스를 선택하세요.", MessageBoxButtons.OK, 1, "")
      Exit Sub
    End If

    Dim rqs As FrmAdditionalServiceRequest

    rqs = New FrmAdditionalServiceRequest(listAS)
    rqs.rUsrR = cUsrR
    rqs.ShowDialog()
    ' Forms shown with ShowDialog are hidden, not disposed, on close, so disposal is done here.
    rqs.Dispose()

  End Sub


  Private Function getASList() As List(Of String)

    Dim listAS As New List(Of String)
    Dim sd As SheetView = sprList.Sheets(0)

    For i As Integer = 0 To sd.RowCount - 1
      ' Column 0 holds the checkboxes. Appending "" turns a Nothing cell value into an empty
      ' string before Trim.
      If sd.Cells(i, 0).Value = True Then
        listAS.Add(Trim(sd.Cells(i, sd.Columns("부가서비스항목").Index).Value & ""))
      End If
    Next

    Return listAS

  End Function

  Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
    Me.Close()
  End Sub

  Private Sub sprList_CellClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellClick


    Dim sd As FarPoint.Win.Spread.SheetView
    sd = sprList.Sheets(0)

    ' A left-click on a name cell (column 1) changes the page, a right-click on any body cell
    ' opens the context menu, and a click on header column 0 toggles all checks.
    If e.ColumnHeader = False And e.Button = MouseButtons.Left And e.Column = 1 Then
      Dim title As String = Trim(sd.Cells(e.Row, 1).Value & "")
      Call SetpdfSelect(e.Row, title)
    ElseIf e.ColumnHeader = False And e.Button = MouseButtons.Right Then
      If e.Row < 0 Or e.Column < 0 Then Exit Sub
      Call modComSpread.SetActiveCell_RClick(sender, e)
      cmsMenu.Show(MousePosition)
    ElseIf e.ColumnHeader = True And e.Column = 0 Then

      ' Only a Tag of "0" checks all rows. Any other Tag, including one never set, unchecks them,
      ' so the first header click clears the list.
      If Trim(sd.ColumnHeader.Columns(0).Tag & "") = "0" Then
        Call SetListAllCheck(True)
      Else
        Call SetListAllCheck(False)
      End If

    End If

  End Sub

  Private Sub SetpdfSelect(row As Integer, title As String)
    'server page 1 ~  => e클릭 page 2 1번페이지

    If title <> "" Then
      lblTitle.Text = title
    Else
      lblTitle.Text = ""
    End If


    ' Page 1 of the PDF is skipped. For example, row 0 opens page 2 and row 5 jumps to page 8, so
    ' page 7 is never shown. Rows 11–13, and rows above 14, leave the page unchanged.
    Select Case row
      Case 0
        pdf.CurrentPageNumber = 2
      Case 1
        pdf.CurrentPageNumber = 3
      Case 2
        pdf.CurrentPageNumber = 4
      Case 3
        pdf.CurrentPageNumber = 5
      Case 4
        pdf.CurrentPageNumber = 6
      Case 5
        pdf.CurrentPageNumber = 8
      Case 6
        pdf.CurrentPageNumber = 9
      Case 7
        pdf.CurrentPageNumber = 10
      Case 8
        pdf.CurrentPageNumber = 11
      Case 9
        pdf.CurrentPageNumber = 12
      Case 10
        pdf.CurrentPageNumber = 13
      Case 11, 12, 13
      Case 14
        pdf.CurrentPageNumber = 14
    End Select

  End Sub

  Private Sub 선택항목문의하기_Click(sender As Object, e As EventArgs) Handles 선택항목문의하기.Click
    Call Request()
  End Sub

  Private Sub 전체취소_Click(sender As Object, e As EventArgs) Handles 전체취소.Click
    Call SetListAllCheck(False)
  End Sub

  Private Sub 전체선택_Click(sender As Object, e As EventArgs) Handles 전체선택.Click
    Call SetListAllCheck(True)
  End Sub


  Private Sub SetListAllCheck(chkBool As Boolean)
    Dim sd As SheetView = sprList.Sheets(0)
    For i As Integer = 0 To sd.RowCount - 1
      sd.Cells(i, 0).Value = chkBool
    Next
    ' Updating the Tag keeps the header toggle in step with menu-driven select and clear.
    If chkBool = True Then
      sd.ColumnHeader.Columns(0).Tag = "1"
    Else
      sd.ColumnHeader.Columns(0).Tag = "0"
    End If

  End Sub

End Class
