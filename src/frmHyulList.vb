' Shows rows from the hhy table in a spread grid and lets the user pick some of them by checkbox,
' returning the picks as slash-joined codes and names. The grid is split into six bands of four
' columns, one per hy_group value, and each grid row holds two entries of a band. Typing words in
' txt_Seek and pressing Enter checks the first entry per band whose caption starts with each word.
' btn_Add walks every checkbox column and builds hyCodes and hyNames, expanding entries tagged "1"
' into their sub-codes from hysk. It then sets hyAdded and closes the form.
Imports DevComponents.DotNetBar.Controls
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class frmHyulList

    ''' <summary>
    ''' Filters the list when chk_All is unchecked: only hhy rows joined through hyh with yh_code
    ''' equal to this value are shown, so it must be set before Environment_Setting.
    ''' </summary>
    Public ysCode As String = ""
    ''' <summary>
    ''' Filled by btn_Add as slash-separated codes such as "A1/B2"; reset to empty on cancel.
    ''' </summary>
    Public hyCodes As String = ""
    Public hyNames As String = ""
    ''' <summary>
    ''' True only after btn_Add has collected at least one checked entry with a non-empty code.
    ''' </summary>
    Public hyAdded As Boolean = False
    Dim ComCh As Boolean = False

    '2023-06-16 혈명조회
    Public Sub Environment_Setting()
        ' The combo is filled before the list is loaded.
        comboSet()
        ListLoad()
    End Sub

    ''' <summary>
    ''' Combo keys "0" to "5" match the band numbers used by hyulSeek, and "9" means all bands.
    ''' </summary>
    Private Sub comboSet()
        With com_Part
            Dim comboSource As New Dictionary(Of String, String)
            comboSource.Add("9", "전  체")
            comboSource.Add("0", "기  타")
            comboSource.Add("1", "두경부")
            comboSource.Add("2", "흉복부")
            comboSource.Add("3", "요배부")
            comboSource.Add("4", "상지부")
            comboSource.Add("5", "하지부")

            ' Binding a BindingSource over the dictionary exposes KeyValuePair items, so "Value"
            ' is shown and "Key" becomes SelectedValue.
            .DataSource = New BindingSource(comboSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            ' Index 0 is the "9" entry, so a search covers every band until the user picks a part.
            .SelectedIndex = 0
        End With

    End Sub

    '2023-06-16 혈명조회
    Private Sub ListLoad()
        ' The grid is disabled while it is being rebuilt, so clicks cannot reach half-filled rows.
        spr_Hy.Enabled = False
        hyhList()
        spr_Hy.Enabled = True
    End Sub

    ''' <summary>
    ''' Every value pasted into SQL text in this form passes through here; a Nothing value becomes
    ''' an empty string before escaping.
    ''' </summary>
    Private Shared Function SqlValue(ByVal value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    '2023-03-05 혈명리스트
    Private Function hyhList() As Boolean

        ' Rebuilds the grid from the query and returns False when there are no rows, after
        ' clearing the grid.
        Dim myTable As New DataTable
        Dim mySql As String

        Dim PRow As Integer = 0

        ' One row counter per band: how many grid rows that band has used so far.
        Dim PCol0 As Integer = 0
        Dim PCol4 As Integer = 0
        Dim PCol8 As Integer = 0
        Dim PCol12 As Integer = 0
        Dim PCol16 As Integer = 0
        Dim PCol20 As Integer = 0

        Dim ToCol As Integer = 0

        ' One toggle per band: 0 means the next entry opens a new row on the left pair, and 1
        ' means it fills the right pair of the current row.
        Dim Rc0 As Integer = 0
        Dim Rc4 As Integer = 0
        Dim Rc8 As Integer = 0
        Dim Rc12 As Integer = 0
        Dim Rc16 As Integer = 0
        Dim Rc20 As Integer = 0
        '
        Dim ReadCode As String = ""
        Dim ReadNum As String = ""
        Dim ReadMyung As String = ""
        Dim ReadGroup As String = ""
        Dim ReadGroupName As String = ""


        ' Checked means every hhy row; unchecked means only rows linked to ysCode through hyh with
        ' yh_gubun 'A'.
        If chk_All.Checked Then
            mySql = ""
            mySql += vbLf + "SELECT * "
            mySql += vbLf + "FROM hhy "
            mySql += vbLf + "ORDER BY hy_group ASC, hy_index ASC, hy_myung ASC "
        Else
            mySql = ""
            mySql += vbLf + "SELECT * "
            mySql += vbLf + "FROM hyh, hhy "
            mySql += vbLf + "WHERE yh_hcode = hy_code "
            mySql += vbLf + "  AND yh_code = '" + SqlValue(ysCode) + "' "
            mySql += vbLf + "  AND yh_gubun = 'A' "
            mySql += vbLf + "ORDER BY hy_group ASC, hy_myung ASC "
        End If

        myTable = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, mySql, pelnodexModCommon.modCommon.WSREC.DBDir)

        ' With no rows the grid is cleared and the function returns.
        If myTable.Rows.Count = 0 Then
            spr_Hy.Sheets(0).RowCount = 0
            myTable = Nothing
            hyhList = False
            Exit Function
        End If


        With spr_Hy

            ' The grid is emptied first, so a reload never keeps rows or checks from the previous
            ' list.
            .Sheets(0).RowCount = 0

            For Each KorR1 As DataRow In myTable.Rows

                ' On the first row this adds the single row the sheet needs to begin; later growth
                ' is done by the RowCount check below.
                If .Sheets(0).RowCount < PRow Then .Sheets(0).AddRows(PRow, 1) Else If .Sheets(0).RowCount = 0 Then .Sheets(0).AddRows(0, 1)

                ReadCode = Trim("" & KorR1("hy_code") & "")
                ReadNum = Trim("" & KorR1("hy_index") & "")
                ReadMyung = Trim("" & KorR1("hy_myung") & "")
                ReadGroup = Trim("" & KorR1("hy_group") & "")
                ReadGroupName = Trim("" & KorR1("hy_groupname") & "")

                ' Group "01" to "05" map to column bands 4, 8, 12, 16 and 20, and any other group,
                ' including "00" or empty, goes to band 0. Example for three "02" entries: the
                ' first sets PCol8 to 1 and goes to row 0, column 8; the second stays on row 0,
                ' column 10 and resets Rc8 to 0; the third moves to row 1, column 8.
                Select Case Trim(ReadGroup)
                    Case "01"
                        If Rc4 = 0 Then
                            PCol4 += 1
                        End If
                        PRow = PCol4
                        If Rc4 = 1 Then ToCol = 6 Else ToCol = 4
                        Rc4 += 1
                        If Rc4 > 1 Then Rc4 = 0
                    Case "02"
                        If Rc8 = 0 Then
                            PCol8 += 1
                        End If
                        PRow = PCol8
                        If Rc8 = 1 Then ToCol = 10 Else ToCol = 8
                        Rc8 += 1
                        If Rc8 > 1 Then Rc8 = 0
                    Case "03"
                        If Rc12 = 0 Then
                            PCol12 += 1
                        End If
                        PRow = PCol12
                        If Rc12 = 1 Then ToCol = 14 Else ToCol = 12
                        Rc12 += 1
                        If Rc12 > 1 Then Rc12 = 0
                    Case "04"
                        If Rc16 = 0 Then
                            PCol16 += 1
                        End If
                        PRow = PCol16
                        If Rc16 = 1 Then ToCol = 18 Else ToCol = 16
                        Rc16 += 1
                        If Rc16 > 1 Then Rc16 = 0
                    Case "05"
                        If Rc20 = 0 Then
                            PCol20 += 1
                        End If
                        PRow = PCol20
                        If Rc20 = 1 Then ToCol = 22 Else ToCol = 20
                        Rc20 += 1
                        If Rc20 > 1 Then Rc20 = 0
                    Case Else
                        If Rc0 = 0 Then
                            PCol0 += 1
                        End If
                        PRow = PCol0
                        If Rc0 = 1 Then ToCol = 2 Else ToCol = 0
                        Rc0 += 1
                        If Rc0 > 1 Then Rc0 = 0
                End Select

                ' Bands fill independently, so the sheet height is the longest band's row count.
                ' Five "01" entries, for example, need three rows.
                If PRow > .Sheets(0).RowCount Then .Sheets(0).RowCount = PRow

                ' The checkbox caption holds the name and the next column holds the code; btn_Add
                ' and spreadHyulSeek read them back from these positions.
                Dim P0 As New CheckBoxCellType()
                P0.Caption = ReadMyung
                .Sheets(0).Cells(PRow - 1, ToCol).CellType = P0

                .Sheets(0).Cells(PRow - 1, ToCol + 1).Value = ReadCode
                ' An hy_index of "1" paints the pair yellow and stores "1" in the tag. btn_Add
                ' reads that tag to replace the entry with its sub-codes.
                If Trim(ReadNum) = "1" Then
                    .Sheets(0).Cells(PRow - 1, ToCol).BackColor = System.Drawing.Color.Yellow
                    .Sheets(0).Cells(PRow - 1, ToCol + 1).BackColor = System.Drawing.Color.Yellow
                    .Sheets(0).Cells(PRow - 1, ToCol).Tag = ReadNum
                End If

            Next

        End With

        myTable = Nothing

        Return True

    End Function

    '2023-03-05 하부혈명(1차혈명)
    Private Function hySubSeek(ByVal shyCode As String, Optional ByVal hyCodes As String = "", Optional ByRef hyNames As String = "") As String
        ' Appends each sub-code of shyCode from hysk (hy_index '1', in hy_seq then hy_skcode
        ' order) to hyCodes and returns it. The matching names go into hyNames through ByRef.
        ' Example: hyCodes "A1" with sub-codes B1 and B2 returns "A1/B1/B2".
        Dim myTable As New DataTable
        Dim mySql As String
        Dim task As String = ""
        Dim tname As String = ""
        '
        mySql = ""
        mySql += vbLf + "SELECT * FROM hysk "
        mySql += vbLf + "WHERE hy_code = '" + SqlValue(shyCode) + "' "
        mySql += vbLf + "   AND hy_index = '1' "
        mySql += vbLf + "ORDER BY hy_seq ASC, hy_skcode ASC "
        myTable = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, mySql, pelnodexModCommon.modCommon.WSREC.DBDir)
        ' With no sub rows, both strings come back unchanged, so the tagged entry adds nothing.
        If myTable.Rows.Count = 0 Then
            myTable = Nothing
            Return hyCodes
        End If

        For Each KorR1 As DataRow In myTable.Rows
            task = Trim("" & KorR1("hy_skcode") & "")
            ' Each sub-code's name is looked up separately in hhy, one query per code.
            tname = hyNameSeek(task)
            If Trim(hyCodes) = "" Then
                hyCodes = task
            Else
                hyCodes += ("/" + task)
            End If
            '
            If Trim(hyNames) = "" Then
                hyNames = tname
            Else
                hyNames += ("/" + tname)
            End If
        Next

        myTable = Nothing
        Return hyCodes

    End Function

    '2023-03-05 혈명과 유형이 다르다.
    Friend Shared Function hyNameSeek(hyCode As String) As String
        ' Returns the trimmed hy_myung of the first hhy row with this code, or an empty string
        ' when no row matches.
        Dim myTable As New DataTable
        Dim mySql As String
        mySql = ""
        mySql += vbLf + "SELECT * FROM hhy "
        mySql += vbLf + "WHERE hy_code = '" + SqlValue(hyCode) + "' "
        '
        myTable = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, mySql, pelnodexModCommon.modCommon.WSREC.DBDir)
        If myTable.Rows.Count = 0 Then
            hyNameSeek = ""
            Exit Function
        Else
            hyNameSeek = Trim("" & myTable.Rows(0).Item("hy_myung") & "")
        End If

        myTable = Nothing
    End Function

    '2023-03-05 혈명찾기
    Private Sub hyulSeek(ByVal seekCode As String)

        ' Splits the search text on single spaces and runs each word against the selected band, or
        ' all six bands when the part is "9".
        Dim KorArg As String()
        Dim KorSub As String

        Dim Ko0 As Long
        Dim Ko2 As Long
        Dim ReadHy As String = com_Part.SelectedValue
        Dim hSi As Long, hEi As Long
        ' Any value outside "0" to "5" is treated as "9", giving the band range 0 to 5.
        If ReadHy = "0" OrElse ReadHy = "1" OrElse ReadHy = "2" OrElse ReadHy = "3" OrElse ReadHy = "4" OrElse ReadHy = "5" Then
            hSi = Val(ReadHy) : hEi = hSi
        Else
            ReadHy = "9" : hSi = 0 : hEi = 5
        End If
        '
        KorArg = Split(seekCode, " ")
        '
        For Ko0 = 0 To UBound(KorArg)
            ' One word shorter than 2 characters cancels the whole search.
            If Len(KorArg(Ko0)) < 2 Then
                MsgBox("경혈은 2자 이상입력하세요.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
                Exit Sub
            End If
        Next
        '
        For Ko0 = 0 To UBound(KorArg)
            KorSub = KorArg(Ko0)
            '
            If Trim(KorSub) <> "" Then
                ' Each band has its checkbox columns at its start and start plus 2. Band 3, for
                ' example, searches columns 12 and 14.
                For Ko2 = hSi To hEi
                    Dim SC As Long = 0
                    Dim EC As Long = 0
                    Select Case Ko2
                        Case 0 : SC = 0 : EC = 2
                        Case 1 : SC = 4 : EC = 6
                        Case 2 : SC = 8 : EC = 10
                        Case 3 : SC = 12 : EC = 14
                        Case 4 : SC = 16 : EC = 18
                        Case 5 : SC = 20 : EC = 22
                    End Select
                    spreadHyulSeek(SC, EC, KorSub)
                Next
            End If
        Next

    End Sub

    '2023-03-06 혈명찾기 spread
    Private Sub spreadHyulSeek(Col1 As Integer, Col2 As Integer, hyName As String)
        ' Scans rows from the top, testing the left checkbox and then the right one. The first
        ' caption that matches is checked and coloured magenta, and the scan stops, so each word
        ' marks at most one entry per band. Earlier checks are never cleared.
        Dim ToRow As Integer
        Dim tCell As CheckBoxCellType
        With spr_Hy
            For ToRow = 0 To .Sheets(0).RowCount - 1
                tCell = .Sheets(0).Cells(ToRow, Col1).CellType
                If tCell IsNot Nothing Then
                    ' Cells without a cell type, such as unused pairs in a short band, are skipped
                    ' by the Nothing test.
                    If NameLike(tCell.Caption, hyName) Then
                        .Sheets(0).Cells(ToRow, Col1).Value = True
                        .Sheets(0).Cells(ToRow, Col1).ForeColor = System.Drawing.Color.Magenta
                        Exit For
                    End If
                End If
                tCell = .Sheets(0).Cells(ToRow, Col2).CellType
                If tCell IsNot Nothing Then
                    If NameLike(tCell.Caption, hyName) Then
                        .Sheets(0).Cells(ToRow, Col2).Value = True
                        .Sheets(0).Cells(ToRow, Col2).ForeColor = System.Drawing.Color.Magenta
                        Exit For
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Case-insensitive prefix test using Like. Characters such as ? # [ in the search word act as
    ''' pattern symbols.
    ''' </summary>
    Friend Shared Function NameLike(ByVal caption As String, ByVal hyName As String) As Boolean
        Try
            ' A malformed pattern, such as an unclosed "[", makes Like throw ArgumentException,
            ' which is reported as no match.
            Return UCase(Trim(caption)) Like UCase(hyName) & "*"
        Catch ex As ArgumentException
            Return False
        End Try
    End Function

#Region "--------------------------------------이벤트-------------------------------------------"
    ''' <summary>
    ''' Switching between all rows and the ysCode subset rebuilds the grid and drops any checks.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(sender As Object, e As EventArgs) Handles chk_All.CheckedChanged
        ListLoad()
    End Sub

    Private Sub com_Part_DropDown(sender As Object, e As EventArgs) Handles com_Part.DropDown
        ComCh = True
    End Sub

    Private Sub com_Part_SelectedIndexChanged(sender As Object, e As EventArgs) Handles com_Part.SelectedIndexChanged
        If ComCh = True Then
            ComCh = False
        End If
    End Sub


    ''' <summary>
    ''' Collects every checked entry in row-major order, left to right across bands. On success it
    ''' closes the form; otherwise it shows a message and stays open.
    ''' </summary>
    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Add.Click
        Dim tCol As Integer
        Dim tRow As Integer
        Dim rCell As CheckBoxCellType
        Dim hyCode As String = ""
        Dim hyName As String = ""
        '
        Dim ckCheck As Boolean = False
        '
        Dim rTag As String = ""
        '
        If spr_Hy.Sheets(0).RowCount = 0 Then
            pelnodexModCommon.modCommon.Msg("추가할 코드가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        '
        ckCheck = False
        ' Both results are rebuilt from scratch on each click.
        hyCodes = ""
        hyNames = ""
        With spr_Hy.Sheets(0)
            For tRow = 0 To .RowCount - 1
                ' Stepping by 2 visits only checkbox columns; each code sits in the column just
                ' after its checkbox.
                For tCol = 0 To .ColumnCount - 1 Step 2
                    rCell = .Cells(tRow, tCol).CellType
                    If rCell IsNot Nothing Then
                        ' A checkbox never clicked holds Nothing, which compares equal to False,
                        ' so it is skipped as well.
                        If .Cells(tRow, tCol).Value = False Then Continue For
                        hyName = rCell.Caption
                        rTag = Trim(.Cells(tRow, tCol).Tag)
                        ' Codes are uppercased, while names keep the caption as shown.
                        hyCode = UCase(.Cells(tRow, tCol + 1).Value)
                        If Not (Trim(hyCode) = "") Then
                            ' A tagged entry contributes only its sub-codes and names, not its own
                            ' code.
                            If Trim(rTag) = "1" Then
                                hyCodes = hySubSeek(hyCode, hyCodes, hyNames)
                            Else
                                If Trim(hyCodes) = "" Then
                                    hyCodes = hyCode
                                Else
                                    hyCodes += ("/" + hyCode)
                                End If
                                If Trim(hyNames) = "" Then
                                    hyNames = hyName
                                Else
                                    hyNames += ("/" + hyName)
                                End If
                            End If
                            '
                            ckCheck = True
                        End If
                    End If
                Next tCol
            Next tRow
            '
        End With
        '
        If ckCheck = False Then
            ' The form stays open so the user can select entries and try again.
            pelnodexModCommon.modCommon.Msg("선택된 혈명이 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        Else
            hyAdded = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Cancel leaves hyAdded False, so the empty hyCodes is not taken as a selection.
    ''' </summary>
    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        hyCodes = ""
        hyAdded = False
        Me.Close()
    End Sub

    Private Sub spr_Hy_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles spr_Hy.ButtonClicked
        Dim KSheet As SheetView = spr_Hy.Sheets(0)
        If KSheet.RowCount = 0 Then Exit Sub
        Dim KorCell As CheckBoxCellType = KSheet.Cells(e.Row, e.Column).CellType
        If KorCell IsNot Nothing Then
            ' Keeps the colour in step with the check state, using the same magenta as search hits
            ' and black when cleared.
            KSheet.Cells(e.Row, e.Column).ForeColor = CType(IIf(KSheet.Cells(e.Row, e.Column).Value = True, System.Drawing.Color.Magenta, System.Drawing.Color.Black), System.Drawing.Color)
            KSheet = Nothing
        End If

    End Sub

    Private Sub txt_Seek_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Seek.KeyDown
        Dim seekCode As String
        Select Case e.KeyCode
            Case Keys.Enter
                ' Replace is repeated until no double space remains, so Split yields no empty word.
                seekCode = Replace(Trim(txt_Seek.Text), "  ", " ")
                Do While InStr(seekCode, "  ") > 0
                    seekCode = Replace(seekCode, "  ", " ")
                Loop
                ' Text that is blank after trimming starts no search.
                If Not Trim(seekCode) = "" Then
                    hyulSeek(seekCode)
                End If
        End Select
    End Sub

#End Region

End Class
