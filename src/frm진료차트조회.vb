Imports pelnodexModCommon
Imports pelnodexModComSpread

Public Class frm진료차트조회

    ''' <summary>
    ''' Receives the selection as chart number followed by the raw insurance-type code; it is set
    ''' only when a row is chosen, just before the form closes.
    ''' </summary>
    Public jnChart As String          '차트
    ''' [ 전달 받는 사항]
    Public jItem As String           '자료위치
    Public sYm As String            '진료년월
    Public sWeibgu As String        '외래,입원
    Public sYuhyung As String       '외래(1,2,3...), 입원(1,2)
    ''' [ 전달 받는 사항]
    Public firstTrue As Boolean
    ''' <summary>
    ''' Table name built from jItem followed by sYm; every query in jinryoList reads from it.
    ''' </summary>
    Public jrTbl As String
    Public DBName As String
    ''' <summary>
    ''' Search mode: 0 searches by chart number, 1 by patient name and 2 by insurance type. It is -1
    ''' only briefly inside firstSetting. The combo index is always this value plus one, because
    ''' index 0 is the unified search.
    ''' </summary>
    Private SearchIdx As Integer

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        TxtSelectALL(txtSeek)

    End Sub
    Private Sub frm진료차트조회_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtSeek.Focus()
    End Sub

    ''' <summary>
    ''' Returns False when no patient matches. Setting the combo to index 0 raises
    ''' SelectedIndexChanged, which sets SearchIdx to 0. Writing sCode into the text box then lets
    ''' TextChanged pick the real mode before the first query runs.
    ''' </summary>
    Public Function firstSetting(sCode As String) As Boolean

        firstTrue = True
        '첫번째 리스트
        Call ComboSet()
        SearchIdx = -1
        Call choiceComboSetting(sCode, True)

        jrTbl = jItem + sYm
        Call TableCreate(myCon, "jinryo", DBName, jrTbl)

        If jinryoList(sCode) = False Then
            firstSetting = False
        Else
            Dim fGubun As String = "입원"
            If Trim(sWeibgu) = "2" Then fGubun = "외래"

            ' The month is shown by formatting the number as digits, e.g. sYm "123456" becomes
            ' "1234년 56월"; a sWeibgu of "2" gives the 외래 label and any other value gives 입원.
            pnlTitle.Text = " " & Format(Val(sYm), "0000년 00월") & " (" & fGubun & ") 진료환자조회..."

            firstTrue = False
            firstSetting = True
        End If

    End Function

    Private Sub ComboSet()
        With Me.cmbChoice.Items
            .Clear()
            .Add("통합검색")
            .Add("차트번호")
            .Add("수진자명")
            .Add("보험유형")
        End With
    End Sub

    ''' <summary>
    ''' Moving the combo raises SelectedIndexChanged, which recomputes SearchIdx from the new text.
    ''' The text is written afterwards, so TextChanged sees the new combo state.
    ''' </summary>
    Private Sub choiceComboSetting(sCode As String, Optional ByVal focusOn As Boolean = False)

        If focusOn Then
            cmbChoice.SelectedIndex = SearchIdx + 1
            txtSeek.Focus()
        End If

        txtSeek.Text = sCode
    End Sub

    ''' <summary>
    ''' Both combo text and the auto-detected label text pass through here. The unified search entry
    ''' and any unknown text fall back to chart search.
    ''' </summary>
    Private Sub comboIndexSeek(Gubun As String)
        Select Case Trim(Gubun)
            Case "차트", "차트번호"
                SearchIdx = 0
            Case "수진자명"
                SearchIdx = 1
            Case "보험유형", "유형"
                SearchIdx = 2
            Case Else
                SearchIdx = 0
        End Select

    End Sub

    Public Function jinryoList(ByVal sCode As String) As Boolean

        Dim DtJn As DataTable = Nothing
        sprJr.Sheets(0).RowCount = 0

        ' Backslashes are doubled before quotes so that the escaping added for quotes is not
        ' itself escaped again.
        Dim safeCode As String = Replace(Replace(sCode, "\", "\\"), "'", "''")

        Dim sqlJn As String = " SELECT jr_chart, jr_yuhyung, jr_suname, " & Decryptsql("jr_jumin", "jr_jumin") & ", jr_jinchal, jr_piboname, jr_jongbl, jr_saupkiho, jr_jungno, jr_enctype, jr_birthday, jr_sex FROM " & jrTbl & " "
        sqlJn += " WHERE jr_weibgu = '" & sWeibgu & "' "
        If Trim(sYuhyung) <> "" Then
            sqlJn += " AND jr_yuhyung = '" & sYuhyung & "' "
        End If

        Select Case SearchIdx
            Case 1          '성명
                sqlJn += " AND jr_suname LIKE '%" & safeCode & "%' "
                sqlJn += " GROUP BY jr_chart, jr_yuhyung, jr_jinchal "
                sqlJn += " ORDER BY jr_suname ASC, jr_chart ASC "
            Case 2          '유형
                sqlJn += " AND jr_yuhyung = '" & safeCode & "' "
                sqlJn += " GROUP BY jr_chart, jr_yuhyung, jr_jinchal "
                sqlJn += " ORDER BY jr_suname ASC, jr_chart ASC "
            ' Chart search is a lower bound, not a match. "00000123" lists every chart from that
            ' number upward, so the list opens at the wanted patient.
            Case Else       '차트번호
                sqlJn += " AND jr_chart >=  '" & safeCode & "' "
                sqlJn += " GROUP BY jr_chart, jr_yuhyung, jr_jinchal "
                sqlJn += " ORDER BY jr_chart ASC "
        End Select

        DtJn = My_SELECT(myCon, sqlJn, DBName)

        ' An empty result shows a message and leaves the sheet with no rows; callers treat False
        ' as nothing found.
        If DtJn.Rows.Count = 0 Then
            Call Msg("진료환자가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            jinryoList = False
        Else
            Dim wSS As FarPoint.Win.Spread.SheetView = sprJr.Sheets(0)
            wSS.RowCount = DtJn.Rows.Count

            Dim J As Long
            Dim tR As jinryoRecord
            For Each wR As DataRow In DtJn.Rows
                ' Lets the window repaint and process messages once per row while a long list
                ' fills; listLoad disables the input controls around this.
                System.Windows.Forms.Application.DoEvents()

                tR = jrStructure(wR)

                wSS.Cells(J, 0).Value = tR.Chart
                ' Column 1 shows the display name of the type, while column 11 keeps the raw code
                ' that SprEvent appends to the chart number.
                wSS.Cells(J, 1).Value = CodeMyungSeek("유형", tR.Yuhyung, False, "", False)
                wSS.Cells(J, 2).Value = tR.Suname
                ' Birthday digits are formatted by position, e.g. "12345678" becomes "1234-56-78".
                wSS.Cells(J, 3).Value = Format(Val(tR.Birthday), "0000-00-00")
                wSS.Cells(J, 4).Value = tR.Sex
                wSS.Cells(J, 5).Value = tR.Age
                wSS.Cells(J, 6).Value = tR.Jinchal
                wSS.Cells(J, 7).Value = tR.Piboname
                wSS.Cells(J, 8).Value = tR.Jongbl
                wSS.Cells(J, 9).Value = tR.Saupkiho
                wSS.Cells(J, 10).Value = tR.JungNO
                wSS.Cells(J, 11).Value = tR.Yuhyung

                J += 1
            Next
            wSS = Nothing
            jinryoList = True
        End If
    End Function

    Private Function jrStructure(dR As DataRow) As jinryoRecord

        Dim tR As jinryoRecord = New jinryoRecord

        ' Appending an empty string turns a DBNull field into "" before trimming, so empty columns
        ' never raise on conversion.
        tR.Chart = Trim(dR("jr_chart") & "")
        tR.Suname = Trim(dR("jr_suname") & "")
        tR.Yuhyung = Trim(dR("jr_yuhyung") & "")
        tR.Birthday = Trim(dR("jr_birthday") & "")
        tR.Sex = Trim(dR("jr_sex") & "")
        If Trim(tR.Birthday) <> "" Then
            ' Only the first three characters of AgeCalculate's result are kept and Val reads
            ' their leading number. Age stays unset when there is no birthday.
            tR.Age = Val(Microsoft.VisualBasic.Left(AgeCalculate(Format(Date.Now, "yyyyMMdd"), tR.Birthday), 3))
        End If

        tR.Jinchal = Trim(dR("jr_jinchal") & "")
        tR.Piboname = Trim(dR("jr_piboname") & "")
        tR.Jongbl = Trim(dR("jr_jongbl") & "")
        tR.Saupkiho = Trim(dR("jr_saupkiho") & "")
        tR.JungNO = Trim(dR("jr_jungno") & "")

        Return tR

    End Function

    Private Function listLoad() As Boolean

        Dim sCode As String = Trim(txtSeek.Text)
        ' In chart mode a numeric entry is zero-padded to eight digits, e.g. "123" becomes
        ' "00000123", so the string comparison in the query orders correctly.
        If SearchIdx = 0 Then
            If IsNumeric(sCode) = True Then
                sCode = Format(Val(sCode), "00000000")
            End If
        End If

        ' Controls stay disabled during the query because DoEvents in jinryoList would otherwise
        ' let new keystrokes or clicks start another search mid-fill.
        cmbChoice.Enabled = False
        txtSeek.Enabled = False
        sprJr.Enabled = False

        listLoad = jinryoList(sCode)

        sprJr.Enabled = True
        txtSeek.Enabled = True
        cmbChoice.Enabled = True

    End Function

    Private Sub SprEvent()
        Dim wSS As FarPoint.Win.Spread.SheetView = sprJr.Sheets(0)

        If wSS.RowCount = 0 Then Exit Sub

        ' A row with an empty chart cell is ignored, so nothing is returned and the form stays
        ' open.
        Dim Gubun1 As String = Trim(wSS.Cells(wSS.ActiveRowIndex, 0).Value)
        If Gubun1 = "" Then
            Exit Sub
        End If

        Dim Gubun2 As String = Trim(wSS.Cells(wSS.ActiveRowIndex, 11).Value)
        wSS = Nothing

        ' For example, chart "00000123" with type "01" gives "0000012301"; the caller reads
        ' jnChart after the form closes.
        jnChart = Gubun1 + Gubun2
        Me.Close()

    End Sub

    Private Sub sprJr_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprJr.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        Call SprEvent()
    End Sub

    Private Sub sprJr_KeyDown(sender As Object, e As KeyEventArgs) Handles sprJr.KeyDown
        If e.KeyCode = Keys.Enter Then Call SprEvent()
    End Sub

    Private Sub sprJr_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprJr.CellClick

        ' Sorting runs for every click; only a right-click on a column header also changes the
        ' search mode.
        Call SprSort(sender, e)

        '헤더 마우스 오른쪽 버튼  //선택
        If e.Button = MouseButtons.Right And e.ColumnHeader = True Then
            Dim bFlag As Boolean = True
            ' Column 1 maps to type search (2) and column 2 to name search (1), the reverse of
            ' their column order.
            Select Case e.Column
                Case 0      '차트번호순서 - 초기값
                    SearchIdx = 0
                Case 1      '유형순서
                    SearchIdx = 2
                Case 2      '가나다순서
                    SearchIdx = 1
                Case Else
                    bFlag = False
            End Select

            If bFlag = True Then
                ' Clears the search text and moves the combo to the matching mode, ready for a new
                ' query.
                Call choiceComboSetting("", True)
                txtSeek.Focus()
            End If
        End If
    End Sub

    Private Sub txtSeek_TextChanged(sender As Object, e As EventArgs) Handles txtSeek.TextChanged

        ' Auto-detection runs only while the unified search entry is selected; otherwise the combo
        ' choice alone sets the mode.
        If cmbChoice.SelectedIndex <> 0 Or cmbChoice.Text <> "통합검색" Then Exit Sub

        Dim aa As String = txtSeek.Text
        If aa = "" Then Exit Sub

        ' Two digits with a leading zero, e.g. "03", are read as an insurance type; other numbers
        ' such as "3" or "123" are chart numbers, and anything non-numeric is a name.
        If IsNumeric(aa) = True Then
            '차트와 보험유형 구분
            If Len(aa) = 2 AndAlso Mid(aa, 1, 1) = "0" Then
                lblSearchGubun.Text = "보험유형"
            Else
                lblSearchGubun.Text = "차트번호"
            End If
        Else
            lblSearchGubun.Text = "수진자명"
        End If

        Call comboIndexSeek(lblSearchGubun.Text)

    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub txtSeek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSeek.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' After loading, focus moves to the first cell so Enter on the sheet can pick a
                ' row at once.
                Call listLoad()
                Call spreadFocus()
        End Select
    End Sub

    Private Sub spreadFocus(Optional Row As Integer = 0, Optional Col As Integer = 0)
        sprJr.Sheets(0).SetActiveCell(Row, Col)
        sprJr.Focus()
    End Sub

    Private Sub frm진료차트조회_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call SpreadSetCursor(Me)
    End Sub

    Private Sub cmbChoice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChoice.SelectedIndexChanged
        ' The detection label is cleared because an explicit choice replaces any auto-detected
        ' mode.
        lblSearchGubun.Text = ""
        Call comboIndexSeek(cmbChoice.Text)
    End Sub


    ''' <summary>
    ''' One result row as read by jrStructure. Age is kept as text and filled from a numeric value.
    ''' </summary>
    Friend Structure jinryoRecord
        Public Chart As String
        Public Suname As String
        Public Yuhyung As String
        Public Jumin As String
        Public Birthday As String
        Public Sex As String
        Public Age As String
        Public Jinchal As String
        Public Piboname As String
        Public Jongbl As String
        Public Saupkiho As String
        Public JungNO As String

    End Structure
End Class
