' A lookup form that searches the yakga table by name, code or site and fills the sprSeek grid
' with one row per distinct code. It hands the double-clicked code back through the public pyCode
' field. Pressing Enter in txtSeek reads both combo boxes and the trimmed text, pads a numeric
' code, and calls ListLoad. Other code may also call ListLoad directly before showing the form.
' The caller reads pyCode after the form closes; it stays unset if the form is closed through
' cmdExit.
Option Strict Off
Option Explicit On

Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports pelnodexModComRecord.modComRecord

Public Class frm비급여코드조회
    ''' <summary>
    ''' Assigned only when a row with a non-blank code is double-clicked, so it keeps its previous
    ''' value if nothing is picked.
    ''' </summary>
    Public pyCode As String
    Public Sub New()
        InitializeComponent()
        TxtSelectALL(txtSeek)
    End Sub
    Private Sub frmYakgaBigubSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FocusHighLight(Me)
        SpreadSetCursor(Me)
        ' A search mode preset by the caller is kept, but cmbBigubIndex is always reset to its
        ' first entry on load.
        If cmbSeek.SelectedIndex < 0 Then cmbSeek.SelectedIndex = 0
        cmbBigubIndex.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Returns False when no rows match or any row fails to read, True otherwise. seekIndex 0 is a
    ''' partial name match, 1 is a code match and 2 is a partial site match. bigupIndex 0 keeps only
    ''' one fixed ya_bigub value, and any other index keeps rows with a non-empty ya_ymd.
    ''' </summary>
    Public Function ListLoad(ByVal seekIndex As Integer, ByVal seekCode As String, Optional ByVal bigupIndex As Integer = 0, Optional ByVal oneSeek As Boolean = False) As Boolean
        Dim ListNo As Integer
        Dim tmpCode As String
        Dim setSQL As String
        Dim yakgaRec As YakgaRecord
        Dim seekTable As DataTable

        tmpCode = ""

        sprSeek.ActiveSheet.RowCount = 0
        ' Doubles backslashes and single quotes so the text stays inside the quoted SQL literals
        ' built below.
        seekCode = Replace(Replace(seekCode, "\", "\\"), "'", "''")
        setSQL = " SELECT * FROM yakga "

        Select Case bigupIndex
            Case 0 : setSQL = setSQL & " WHERE ya_bigub = '삭제(비급여전환)' "
            Case Else : setSQL = setSQL & " WHERE ya_ymd <> '' "
        End Select

        Select Case seekIndex
            Case 0
                setSQL = setSQL & " AND ya_myung LIKE '%" & seekCode & "%'"

                setSQL = setSQL & " ORDER BY ya_myung ASC, ya_code ASC, ya_ymd DESC "
            Case 1
                If oneSeek = True Then
                    setSQL = setSQL & " AND ya_code = '" & seekCode & "' "
                Else
                    ' Without oneSeek this is a lower bound, so "00000123" lists that code and
                    ' every code sorting after it.
                    setSQL = setSQL & " AND ya_code >= '" & seekCode & "' "
                End If

                setSQL = setSQL & " ORDER BY ya_code ASC, ya_ymd DESC "
            Case 2
                setSQL = setSQL & " AND ya_site LIKE '%" & seekCode & "%'"

                setSQL = setSQL & " ORDER BY ya_site ASC, ya_code ASC, ya_ymd DESC "
        End Select

        seekTable = My_SELECT(myCon, setSQL, WSREC.DBDir)

        ' The grid was already emptied above, so a miss leaves it blank.
        If seekTable.Rows.Count = 0 Then
            ListLoad = False
            Exit Function
        End If

        With sprSeek.ActiveSheet()
            For Each r As DataRow In seekTable.Rows()
                Application.DoEvents()
                ' Grows the sheet in blocks of 10000 rows instead of one row at a time; the excess
                ' is trimmed after the loop.
                If .RowCount <= ListNo Then
                    .RowCount += 10000
                End If
                Try

                    yakgaRec.Code = Trim(r.Item("ya_code") & "")
                    yakgaRec.Myung = Trim(r.Item("ya_myung") & "")
                    yakgaRec.Sungbun = Trim(r.Item("ya_sungbun") & "")
                    yakgaRec.Bunryu = Trim(r.Item("ya_bunryu") & "")
                    yakgaRec.Fixed = Trim(r.Item("ya_fixed") & "")
                    yakgaRec.Danwi = Trim(r.Item("ya_danwi") & "")
                    yakgaRec.Etc3 = Trim(r.Item("ya_etc3") & "")
                    yakgaRec.Site = Trim(r.Item("ya_site") & "")

                    ' Only the previous kept code is compared. Because each ORDER BY sorts ya_ymd
                    ' descending after the code, the newest row of an adjacent run of duplicates
                    ' is the one shown.
                    If Trim(tmpCode) = Trim(yakgaRec.Code) Then Continue For

                    .Cells(ListNo, 0).Value = yakgaRec.Code
                    .Cells(ListNo, 1).Value = yakgaRec.Myung
                    .Cells(ListNo, 2).Value = yakgaRec.Sungbun
                    .Cells(ListNo, 3).Value = yakgaRec.Bunryu
                    .Cells(ListNo, 4).Value = yakgaRec.Fixed
                    .Cells(ListNo, 5).Value = yakgaRec.Danwi
                    .Cells(ListNo, 6).Value = yakgaRec.Etc3 & " " & yakgaRec.Site
                    ListNo += 1
                    tmpCode = yakgaRec.Code

                Catch
                    ' A failure mid-loop leaves the rows already written and the padded RowCount
                    ' in place.
                    ListLoad = False
                    Exit Function
                End Try
            Next

            .RowCount = ListNo
        End With
        seekTable = Nothing
        ListLoad = True
    End Function
    Private Sub sprSeek_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSeek.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        Dim setCode As String

        With sprSeek.ActiveSheet
            If .RowCount = 0 Then Exit Sub
            ' Takes column 0 of the active row, which holds ya_code.
            setCode = Trim(.Cells(.ActiveRowIndex, 0).Value)

            If setCode = "" Then Exit Sub

            pyCode = setCode

            Me.Close()
        End With
    End Sub
    Private Sub txtSeek_Enter(sender As Object, e As EventArgs) Handles txtSeek.Enter
        Select Case cmbSeek.SelectedIndex
            ' Name and site searches switch the input method to Hangul, and code searches switch
            ' it to Alpha.
            Case 0, 2 : txtSeek.ImeMode = Windows.Forms.ImeMode.Hangul
            Case Else : txtSeek.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub
    Private Sub txtSeek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSeek.KeyDown
        If e.KeyCode <> Windows.Forms.Keys.Enter Then Exit Sub

        Dim seekIndex As Integer
        Dim seekCode As String
        Dim bigupIndex As Integer

        seekIndex = cmbSeek.SelectedIndex
        bigupIndex = cmbBigubIndex.SelectedIndex
        seekCode = Trim(txtSeek.Text)

        ' For a code search, numeric input is zero-padded to eight characters, so "123" becomes
        ' "00000123" before the string comparison.
        If seekIndex = 1 And IsNumeric(seekCode) Then
            seekCode = Format(Val(seekCode), "00000000")
        End If

        ' The Boolean result is ignored; an empty grid is the only sign of no match.
        ListLoad(seekIndex, seekCode, bigupIndex, False)
    End Sub
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
