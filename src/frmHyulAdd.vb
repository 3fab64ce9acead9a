' Shows code lists in the tabbed spread sprHy and lets the user collect codes into the sprCode
' grid, then hands them to the controller. On Shown it restores the saved combo choices, selects
' the saved sheet, asks the controller to load that sheet's data and may open a column search;
' ViewData then fills the active sheet through the nested ViewDataToSheetview class.
' Double-clicking a row either copies its code and name into sprCode, skipping duplicates, or
' passes the code to the controller, and btnAdd hands the collected codes to the controller before
' closing. The 분류별 sheet is drawn as collapsible groups whose cell and row tags
' SpreadNode_ButtonClicked reads to hide or show member rows. FormLoadChk stays False until setup
' ends, so events raised while loading neither save settings nor reload the list.
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win.Spread

Public Class frmHyulAdd
    Implements IHyulAdd
    Dim cont As Controller.HyulAddController
    Dim mySet As New My.MySettings

    Private Sub SetController(ByVal cont As Controller.HyulAddController) Implements IHyulAdd.SetController
        Me.cont = cont
    End Sub

    ''' <summary>
    ''' Set True only at the end of frmHyulAdd_Shown; the combo and active-sheet handlers check it
    ''' so that assignments made during setup do not trigger a settings save or a second ListLoad.
    ''' </summary>
    Dim FormLoadChk As Boolean = False

    Public Sub New()
        InitializeComponent()
        SpreadSetCursor(Me)
        ' Both grids start empty; sprCode grows one row per HyInsert call.
        sprHy.Sheets(0).RowCount = 0
        sprCode.Sheets(0).RowCount = 0

        ' Wired by hand rather than with Handles; the handler only acts on checkbox cells tagged
        ' as group nodes, which only the 분류별 rendering creates.
        AddHandler sprHy.ButtonClicked, AddressOf SpreadNode_ButtonClicked
    End Sub

    Private Sub frmHyulAdd_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub ComboSet_Base()
        ' One entry per sheet, so the saved text in cmbBaseSheet can be passed straight to
        ' sprHy.Sheets by name in SetDefaultActiveSheet.
        For Each sheet As SheetView In sprHy.Sheets
            cmbBaseSheet.Items.Add(sheet.SheetName)
        Next
    End Sub

    Private Sub ComboSet_SearchShow()
        cmbSearchShow.Items.AddRange(New Object() {"사용안함", "코드", "명칭"})
    End Sub

    Private Sub SettingLoad()
        ComboSet_Base()
        ComboSet_SearchShow()
        ' Setting Text fires SelectedIndexChanged, which is harmless here because FormLoadChk is
        ' still False.
        cmbBaseSheet.Text = mySet.HyulAdd_SheetBase
        cmbSearchShow.Text = mySet.HyulAdd_SearchShow
        ' With no saved value, or one that is not in the list, the first item is selected instead.
        If cmbBaseSheet.Text = "" Then
            cmbBaseSheet.SelectedIndex = 0
        End If
        If cmbSearchShow.Text = "" Then
            cmbSearchShow.SelectedIndex = 0
        End If
    End Sub

    Private Sub SetDefaultActiveSheet()
        sprHy.ActiveSheet = sprHy.Sheets(cmbBaseSheet.Text)
    End Sub

    Private Sub SetDefaultSearchShow()
        ' For "코드" the column named "경혈코드" is looked up; the click is replayed as a right-button
        ' click on that column's header so sprHy_CellClick opens the search. "사용안함" does nothing.
        Select Case cmbSearchShow.Text
            Case "코드", "명칭"
                Dim colName As String = "경혈" & cmbSearchShow.Text
                Dim rmid As String = sprHy.ActiveSheet.Columns(colName).Index
                sprHy_CellClick(Nothing, New CellClickEventArgs(sprHy.GetRootWorkbook, 0, CInt(rmid), 0, 0, Windows.Forms.MouseButtons.Right, True, False))
        End Select
    End Sub

    Private Sub SettingSave()
        mySet.HyulAdd_SheetBase = cmbBaseSheet.Text
        mySet.HyulAdd_SearchShow = cmbSearchShow.Text
        mySet.Save()
    End Sub

    ''' <summary>
    ''' One handler for both combos; after loading it saves both values on each change.
    ''' </summary>
    Private Sub cmbBaseSheet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBaseSheet.SelectedIndexChanged, cmbSearchShow.SelectedIndexChanged
        If FormLoadChk Then
            SettingSave()
        End If
    End Sub

    Private Sub frmHyulAdd_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        'MySetting
        SettingLoad()
        ' Switching the sheet here raises ActiveSheetChanged, but ListLoad is called explicitly on
        ' the next line because FormLoadChk blocks the handler until setup is done.
        SetDefaultActiveSheet()
        ListLoad()
        SetDefaultSearchShow()

        FormLoadChk = True
    End Sub

    Private Sub ListLoad()
        sprHy.Enabled = False
        ' The view kind follows the sheet position: 0 해당코드, 1 복합, 2 단일, 3 분류별. Any other index
        ' loads nothing. The spread is disabled while the controller loads so clicks are not
        ' processed mid-load.
        Select Case sprHy.ActiveSheetIndex
            Case 0
                cont.ViewData(HyAddViewKind.해당코드)
            Case 1
                cont.ViewData(HyAddViewKind.복합)
            Case 2
                cont.ViewData(HyAddViewKind.단일)
            Case 3
                cont.ViewData(HyAddViewKind.분류별)
        End Select
        sprHy.Enabled = True
    End Sub

    Friend Sub SpreadNode_ButtonClicked(sender As Object, e As EditorNotifyEventArgs)
        Dim mTemp As SheetView
        Dim spd As FpSpread
        Dim iRow As Integer

        Dim sTag2() As String

        spd = CType(sender, FpSpread)
        mTemp = spd.ActiveSheet

        ' Toggles the visibility of member rows below a group heading. Headings carry a tag such
        ' as "Node_03" and members a row tag "Node_03_0_0" (prefix, group, column, visible flag).
        ' The loop walks down until a cell tag differs or another checkbox heading is reached, so
        ' a group's rows must follow its heading.
        With mTemp
            ''체크박스가 아니면 나간다
            If Not TypeOf mTemp.Cells(e.Row, e.Column).CellType Is CellType.CheckBoxCellType Then Exit Sub
            Dim cellTag As Object = mTemp.Cells(e.Row, e.Column).Tag
            ' A tagged HhyModel in this cell means an ordinary data cell, not a node, so it is
            ' ignored.
            If cellTag Is Nothing OrElse TypeOf cellTag Is String Then
                '체크박스 클리어 상태일때
                Dim rTag As String

                'rtag -> Node_D1_1_1
                rTag = CStr(spd.ActiveSheet.Cells(e.Row, e.Column).Tag)

                ''노드가 아니면 나가기
                If Microsoft.VisualBasic.Mid(rTag, 1, 4) <> "Node" Then Exit Sub

                Select Case mTemp.Cells(e.Row, e.Column).Value
                    Case False
                        '한개씩 조정
                        '체크박스 Value 가 false -> true

                        For iRow = (e.Row + 1) To mTemp.RowCount - 1
                            ''tag가 틀린것
                            If mTemp.Cells(iRow, e.Column).Tag <> rTag Then Exit Sub
                            ''체크박스이면
                            If TypeOf mTemp.Cells(iRow, e.Column).CellType Is CellType.CheckBoxCellType Then Exit Sub

                            ' Example: row tag "Node_03_0_1" splits into {"Node","03","0","1"}; it
                            ' matches heading "Node_03" on group "03", and the row is re-tagged
                            ' "Node_03_0_0" and hidden.
                            sTag2 = Split(mTemp.Rows(iRow).Tag, "_")
                            If UBound(sTag2) < 3 Then Exit Sub
                            If sTag2(1) = Split(rTag, "_")(1) AndAlso (CDbl(sTag2(2)) = e.Column Or sTag2(3) = "1") Then
                                mTemp.Rows(iRow).Tag = sTag2(0) & "_" & sTag2(1) & "_" & e.Column & "_" & "0"
                                mTemp.Rows(iRow).Visible = False
                            End If
                        Next

                    Case True
                        '해당 클릭 칼럼이 보이는것들을 감춘다
                        For iRow = (e.Row + 1) To mTemp.RowCount - 1
                            If TypeOf mTemp.Cells(iRow, e.Column).CellType Is CellType.CheckBoxCellType Then Exit Sub
                            If mTemp.Cells(iRow, e.Column).Tag <> rTag Then Exit Sub

                            sTag2 = Split(mTemp.Rows(iRow).Tag, "_")

                            If UBound(sTag2) < 3 Then Exit Sub

                            ' Only rows currently flagged "0" for this group and column are made
                            ' visible and re-flagged "1".
                            If sTag2(1) & sTag2(2) = Split(rTag, "_")(1) & e.Column AndAlso (CDbl(sTag2(2)) = e.Column And sTag2(3) = "0") Then
                                mTemp.Rows(iRow).Tag = sTag2(0) & "_" & sTag2(1) & "_" & e.Column & "_" & "1"
                                mTemp.Rows(iRow).Visible = True
                            End If

                        Next
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reloads the newly selected sheet's list only after the form has finished its first load.
    ''' </summary>
    Private Sub sprHy_ActiveSheetChanged(sender As Object, e As EventArgs) Handles sprHy.ActiveSheetChanged
        If FormLoadChk Then
            ListLoad()
        End If
    End Sub

    Private Sub sprHy_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprHy.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        Dim sv = sprHy.ActiveSheet
        If sv.RowCount = 0 Then Exit Sub
        ' Column 1's Tag holds the HhyModel placed there by ViewDataToSheetview; heading rows in
        ' the group view have no model there, so hy is Nothing and nothing happens.
        Dim hy = CType(sv.Cells(e.Row, 1).Tag, HhyModel)

        If hy Is Nothing OrElse hy.index = "" Then Exit Sub
        ' index "1" rows go to the controller by code; all others are added directly to sprCode
        ' with code and name.
        If hy.index = "1" Then
            cont.HySubInsert(hy.code)
        Else
            HyInsert(hy.code, hy.myung)
        End If
    End Sub

    ''' <summary>
    ''' Compares the trimmed, upper-cased column 0 of every sprCode row with the upper-cased hyCode;
    ''' hyCode itself is not trimmed.
    ''' </summary>
    Private Function CodeExist(hyCode As String) As Boolean
        '중복

        Dim sv = sprCode.Sheets(0)
        For i As Integer = 0 To sv.RowCount - 1
            If UCase(Trim(sv.Cells(i, 0).Value)) = UCase(hyCode) Then
                Return True
            End If
        Next

        Return False
    End Function

    Private Sub sprCode_KeyDown(sender As Object, e As KeyEventArgs) Handles sprCode.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim sv = sprCode.Sheets(0)
            If sv.RowCount = 0 Then Exit Sub
            ' Deletes only the active row of sprCode.
            sv.RemoveRows(sv.ActiveRowIndex, 1)
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim sv = sprCode.Sheets(0)
        If sv.RowCount = 0 Then
            Msg("추가할 코드가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim lst As New List(Of String)
        ' Blank codes are skipped; for rows "A1", "" and "B2" HyCodes becomes "A1", tab, "B2".
        For i As Integer = 0 To sv.RowCount - 1
            Dim s = Trim(sv.Cells(i, 0).Value)
            If s = "" Then Continue For
            lst.Add(s)
        Next

        cont.HyCodes = Join(lst.ToArray, vbTab)
        ' HyAdded is set before closing so the controller can tell an add from a plain close.
        cont.HyAdded = True
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click

        '외부에서 경혈을 추가할수 있기때문에 disposing 하면 안된다
        Me.Close()
    End Sub

    Private Sub sprHy_CellClick(sender As Object, e As CellClickEventArgs) Handles sprHy.CellClick
        Dim sv = sprHy.ActiveSheet
        ' The group sheet has no search; elsewhere only a right-click on a column header opens the
        ' search dialog.
        If sv.SheetName = "분류별" Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.ColumnHeader Then
            ShowSheetSearch(sv, e, 1, FrmSpreadSearch.SelectInfo.[True], True)
            Exit Sub
        End If

    End Sub

    Public Sub ViewData(hyList As List(Of HhyModel), kind As HyAddViewKind) Implements IHyulAdd.ViewData
        ' Renders into whichever sheet is active, so the active sheet must already match kind; the
        ' helper's images are released right after drawing.
        Dim v As New ViewDataToSheetview(sprHy.ActiveSheet, hyList, kind)
        v.ViewData()
        v.Dispose()
    End Sub

    Private Sub HyInsert(hyCode As String, hyName As String) Implements IHyulAdd.HyInsert
        ' Duplicates, compared without case, are refused with a message and the grid is left
        ' unchanged.
        If CodeExist(hyCode) Then
            Msg("이미 등록된 코드입니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        With sprCode.Sheets(0)
            ' The new row index equals the old RowCount, so the code lands in the row just added.
            Dim rwid = .RowCount
            .RowCount += 1

            .Cells(rwid, 0).Value = hyCode
            .Cells(rwid, 1).Value = hyName
        End With
    End Sub

    Private Sub 선택된경혈을약수가로전송_Click(sender As Object, e As EventArgs) Handles 선택된경혈을약수가로전송.Click
        cont.SendHyulToHys()
    End Sub

    Private Sub sprCode_CellClick(sender As Object, e As CellClickEventArgs) Handles sprCode.CellClick
        ' Right-click on a data cell first moves the active cell to the clicked cell so the menu
        ' applies to it; the controller then decides whether to show the menu.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not e.ColumnHeader Then
            If sprCode.Sheets(0).RowCount = 0 Then Exit Sub
            SetActiveCell_RClick(sender, e)
            cont.ShowCodeContextMenu()
        End If
    End Sub

    Public Sub ShowCodeContextMenu() Implements IHyulAdd.ShowCodeContextMenu
        ctmsCode.Show(System.Windows.Forms.Cursor.Position)
    End Sub

    Public Function ShowYesNoMessage(message As String) As DialogResult Implements IHyulAdd.ShowYesNoMessage
        Return Msg(message, MessageBoxButtons.YesNo, 2, "")
    End Function

    ''' <summary>
    ''' Writes a list of HhyModel into one sheet, either as flat rows or as collapsible groups; row
    ''' is the next row to fill and advances as rows are written.
    ''' </summary>
    Public Class ViewDataToSheetview
        Private ReadOnly sv As SheetView
        Private ReadOnly hyList As List(Of HhyModel)
        Private ReadOnly kind As HyAddViewKind
        Private row As Integer
        Private ReadOnly plusImg As Image
        Private ReadOnly minusImg As Image

        Public Sub New(sv As SheetView, hyList As List(Of HhyModel), kind As HyAddViewKind)
            Me.sv = sv
            Me.hyList = hyList
            Me.kind = kind
            ' Clearing first drops old rows; the count is then preset to one row per item, and the
            ' group view adds one more row per heading.
            sv.RowCount = 0
            sv.RowCount = hyList.Count

            ' The node pictures are only decoded for the group view, which is also the only case
            ' where Dispose has images to release.
            If kind = HyAddViewKind.분류별 Then
                Dim plusHex = "89504E470D0A1A0A0000000D49484452000000140000001408060000008D891D0D000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000004F49444154384F631805B4074A1B7DFE2363A830F90064C8D667B2603C4C0D046942C7C806A263A836DC00A4086600213C7006A2636403D031541BF100A4892417110243C340640C151E0534030C0C00F54BBEE5CF89779B0000000049454E44AE426082"
                Dim minusHex = "89504E470D0A1A0A0000000D49484452000000140000001408060000008D891D0D000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000002D49444154384F631805A3603082B7322AFF49C1506DB80148D1FF7A75A2F0C019480A866A1B05A36010010606009FA971A13F94BC3D0000000049454E44AE426082"
                plusImg = ImgLoad(Hex_To_Bytes(plusHex))
                minusImg = ImgLoad(Hex_To_Bytes(minusHex))
            End If
        End Sub

        Friend Sub ViewData()
            If kind = HyAddViewKind.분류별 Then
                ViewData_Group()
            Else
                ViewData_Base()
            End If
        End Sub

        Private Sub ViewData_Base()
            For Each hy As HhyModel In hyList
                sv.Cells(row, 1).Tag = hy
                ' Each row stores its HhyModel in column 1's Tag for double-click lookup; index
                ' "1" rows are labelled 복합 and drawn in blue.
                sv.Cells(row, 0).Value = IIf(hy.index = "1", "복합", "단일")
                sv.Cells(row, 1).Value = hy.code
                sv.Cells(row, 2).Value = hy.myung
                sv.Cells(row, 3).Value = hy.groupname
                sv.Cells(row, 4).Value = hy.index
                sv.Cells(row, 5).Value = hy.group

                If hy.index = "1" Then
                    sv.Cells(row, 0, row, sv.ColumnCount - 1).ForeColor = Color.Blue
                End If
                row += 1
            Next
        End Sub

        Private Sub ViewData_Group()
            ' A heading row is inserted whenever the group code changes from the previous item, so
            ' items must arrive sorted by group; if not, a group gets several headings. Example:
            ' groups A, A, B give 3 item rows plus 2 headings, 5 rows in all.
            Dim group As String = Nothing
            For Each hy As HhyModel In hyList

                ' Blank group codes and names are replaced on the model objects themselves, so all
                ' ungrouped items fall under one "00" heading.
                If hy.group = "" Then hy.group = "00"
                If hy.groupname = "" Then hy.groupname = "미등록"
                If group <> hy.group Then
                    sv.RowCount += 1
                    CreateNode(sv, row, 0, hy.group, hy.groupname, minusImg, plusImg)
                    sv.Cells(row, 0).Locked = False
                    ' The heading spans columns 0 to 2, and its group code is also written to
                    ' column 3.
                    sv.AddSpanCell(row, 0, 1, 3)

                    sv.Cells(row, 3).Value = hy.group
                    group = hy.group
                    row += 1
                End If

                ' Member rows start hidden with row tag "Node_<group>_0_0", which
                ' SpreadNode_ButtonClicked later flips to show them.
                ADDSubNode(sv, row, 0, hy.group)
                sv.Cells(row, 1).Tag = hy
                sv.Cells(row, 1).Value = hy.code
                sv.Cells(row, 2).Value = hy.myung
                sv.Cells(row, 3).Value = hy.group
                sv.Cells(row, 4).Value = hy.index
                row += 1

            Next
        End Sub

        Friend Sub CreateNode(Sv As SheetView, Row As Integer, Col As Integer, NodeKey As String, Optional NodeCaption As String = "", _
                     Optional TruePicture As Bitmap = Nothing, Optional FalsePicture As Bitmap = Nothing, Optional PicSize As Size = Nothing)

            Dim mCheck = New CellType.CheckBoxCellType With {.Caption = NodeCaption}
            Dim mTrue As Bitmap
            Dim mFalse As Bitmap

            ' A Size parameter left at its default compares equal to Nothing, so pictures are
            ' scaled to 16 by 16 unless a size is given.
            If PicSize = Nothing Then
                PicSize = New Size(16, 16)
            End If
            mTrue = New Bitmap(TruePicture, PicSize)
            mFalse = New Bitmap(FalsePicture, PicSize)

            With Sv
                mCheck.Picture(FarPoint.Win.CheckBoxPictureIndex.[True]) = mTrue
                mCheck.Picture(FarPoint.Win.CheckBoxPictureIndex.TruePressed) = mTrue
                mCheck.Picture(FarPoint.Win.CheckBoxPictureIndex.[False]) = mFalse
                mCheck.Picture(FarPoint.Win.CheckBoxPictureIndex.FalsePressed) = mFalse
                .Cells(Row, Col).CellType = mCheck
                ' The "Node_" prefix is what SpreadNode_ButtonClicked checks before treating the
                ' checkbox as a group heading.
                .Cells(Row, Col).Tag = "Node_" & NodeKey
            End With
        End Sub

        Friend Sub ADDSubNode(Sv As SheetView, Row As Integer, Col As Integer, NodeKey As String, Optional CellText As String = "", Optional RowsVisible As Boolean = False)
            With Sv
                .Cells(Row, Col).Tag = "Node_" & NodeKey
                .Cells(Row, Col).Value = CellText
                .Rows(Row).Visible = RowsVisible
                ' The flag at the end is "0" when the row starts hidden and "1" when visible; for
                ' column 0 and key "03", hidden, the tag is "Node_03_0_0".
                .Rows(Row).Tag = "Node_" & NodeKey & "_" & Col & "_" & IIf(RowsVisible = False, "0", "1")
                .Cells(Row, Col).ForeColor = Color.Silver
            End With
        End Sub

        Public Sub Dispose()
            ' Both images are created together in the constructor, so checking plusImg is enough
            ' to know minusImg exists.
            If plusImg Is Nothing = False Then
                plusImg.Dispose()
                minusImg.Dispose()
            End If
        End Sub
    End Class

    Public Iterator Function GetSelectedHhys() As IEnumerable(Of HhyModel) Implements IHyulAdd.GetSelectedHhys
        Dim sv = sprCode.Sheets(0)
        ' Iterator: rows are read only as the caller enumerates, using the current selection in
        ' sprCode; cells are looked up by the column names "경혈코드" and "경혈명칭".
        Dim rows = GetSelectionRowList(sv)
        For Each rwid In rows
            Dim hy As New HhyModel
            hy.code = Trim(CellX(sv, rwid, "경혈코드").Value)
            hy.myung = Trim(CellX(sv, rwid, "경혈명칭").Value)
            ' Rows with a blank code are skipped, so the sequence can be empty even when rows are
            ' selected.
            If String.IsNullOrWhiteSpace(hy.code) Then Continue For

            '선택된 경혈이 없을수있다
            Yield hy
        Next

    End Function

End Class
