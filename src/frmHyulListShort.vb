' Shows a given list of codes and names as a grid of checkboxes and lets the user tick entries, or
' tick them by typing names into a search box, then collects the ticked codes and names into
' slash-separated strings. The constructor only stores the list; Environment_Setting must be
' called afterwards to fill the grid. Entries whose index is "1" are tinted yellow and tagged, and
' on Add they are replaced by their sub-codes read from the hysk table. After the form closes, a
' caller reads hyAdded, hyCodes and hyNames.
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Public Class frmHyulListShort
    Public ysCode As String = ""
    ''' <summary>
    ''' Filled by btn_Add_Click with codes joined by "/"; hyNames holds the matching names in the
    ''' same order.
    ''' </summary>
    Public hyCodes As String = ""
    Public hyNames As String = ""
    ''' <summary>
    ''' Set to True only when Add found at least one ticked entry; stays False if the form is closed
    ''' any other way.
    ''' </summary>
    Public hyAdded As Boolean = False

    Private ReadOnly hyList As List(Of HhyModel)
    Public Sub New(hyList As List(Of HhyModel))
        InitializeComponent()
        Me.hyList = hyList
    End Sub

    Public Sub Environment_Setting()

        SpreadSetCursor(Me)

        Call ListLoad()

    End Sub

    Private Sub ListLoad()

        ' The grid is disabled while rows are rebuilt and re-enabled afterwards.
        spr_Hy.Enabled = False
        Call hyhList()
        spr_Hy.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns one HhyModel per joined hyh/hhy row with yh_gubun 'A' for the given code, sorted by
    ''' name; it returns an empty list when nothing matches.
    ''' </summary>
    Friend Shared Function GetHyhList(ysCode As String) As List(Of HhyModel)
        Dim result As New List(Of HhyModel)
        Dim SQL As String
        SQL = ""
        SQL = String.Format(vbCrLf + _
                "SELECT hy_code, hy_myung, hy_index FROM hyh, hhy " + vbCrLf + _
                "WHERE yh_hcode = hy_code " + vbCrLf + _
                "AND yh_code = '{0}' " + vbCrLf + _
                "AND yh_gubun = 'A' " + vbCrLf + _
                "ORDER BY hy_myung ASC ", SqlText(ysCode))
        Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each r As DataRow In dt.Rows
                Dim model As New HhyModel(r)
                result.Add(model)
            Next
        End If
        dt.Dispose()
        Return result
    End Function

    ''' <summary>
    ''' Lays out two entries per row, each using a checkbox column and the code column to its right.
    ''' SeCol cycles 0, 2, then back to 0, so five entries fill three rows and the fifth sits at row
    ''' 2, columns 0 and 1. Returns False, leaving an empty grid, when the list is empty.
    ''' </summary>
    Private Function hyhList() As Boolean
        Dim SpreadView As SheetView = spr_Hy.Sheets(0)
        Dim SeCol As Integer
        SpreadView.RowCount = 0
        If hyList.Count = 0 Then
            Return False
        End If
        SeCol = 0
        For Each model As HhyModel In hyList
            ' A new row is added for the first entry and whenever SeCol has wrapped back to 0;
            ' otherwise the entry goes into the second pair of the current last row.
            If SpreadView.RowCount = 0 Then
                SpreadView.AddRows(0, 1)
            ElseIf SeCol = 0 Then
                SpreadView.AddRows(SpreadView.RowCount, 1)
            End If
            Dim chk As New CheckBoxCellType()
            chk.Caption = model.myung
            SpreadView.Cells(SpreadView.RowCount - 1, SeCol).CellType = chk
            SpreadView.Cells(SpreadView.RowCount - 1, SeCol + 1).Value = model.code
            If model.index = "1" Then
                SpreadView.Cells(SpreadView.RowCount - 1, SeCol).BackColor = Color.Yellow
                SpreadView.Cells(SpreadView.RowCount - 1, SeCol + 1).BackColor = Color.Yellow
                ' The Tag marks the entry for sub-code expansion when Add is pressed; untagged
                ' cells read as "" there.
                SpreadView.Cells(SpreadView.RowCount - 1, SeCol).Tag = model.index
            End If
            SeCol += 2
            If SeCol > 3 Then SeCol = 0
        Next

        Return True
    End Function
    ''' <summary>
    ''' Every space-separated token must be at least two characters long before any box is ticked,
    ''' so one short token cancels the whole search.
    ''' </summary>
    Private Sub hyulSeek(seekCode As String)
        Dim ii As Long
        Dim seekArr() As String
        Dim myung As String
        seekArr = Split(seekCode, " ")
        For ii = 0 To UBound(seekArr)
            If Len(seekArr(ii)) < 2 Then
                Call Msg("경혈은 2자 이상입력하세요.!!", MessageBoxButtons.OK, 1, "")

                Exit Sub
            End If
        Next
        For ii = 0 To UBound(seekArr)
            myung = seekArr(ii)
            ' Tokens are normally non-empty because the caller trims and collapses spaces, but
            ' blank ones are still skipped.
            If Trim(myung) = "" Then GoTo SEEKNEXT
            Call spreadHyulSeek(0, 2, myung)
SEEKNEXT:
        Next
    End Sub

    ''' <summary>
    ''' Scans rows top to bottom, testing Col1 before Col2 in each row, and ticks only the first
    ''' caption that matches, so a name matching several entries ticks just one.
    ''' </summary>
    Private Sub spreadHyulSeek(Col1 As Integer, Col2 As Integer, hyName As String)
        Dim Row As Integer
        Dim hc As CheckBoxCellType
        For Row = 0 To spr_Hy.Sheets(0).RowCount - 1
            hc = spr_Hy.Sheets(0).Cells(Row, Col1).CellType
            If hc IsNot Nothing AndAlso frmHyulList.NameLike(hc.Caption, hyName) Then
                spr_Hy.Sheets(0).Cells(Row, Col1).Value = True
                Exit Sub
            End If
            hc = spr_Hy.Sheets(0).Cells(Row, Col2).CellType
            If hc IsNot Nothing AndAlso frmHyulList.NameLike(hc.Caption, hyName) Then
                spr_Hy.Sheets(0).Cells(Row, Col2).Value = True
                Exit Sub
            End If
        Next
    End Sub


    ''' <summary>
    ''' Appends the sub-codes of shyCode, ordered by hy_seq then hy_skcode, to hyCodes and returns
    ''' the result. Their names are appended to hyNames through ByRef. If no rows are found, both
    ''' strings come back unchanged.
    ''' </summary>
    Private Function hySubSeek(shyCode As String, Optional hyCodes As String = "", Optional ByRef hyNames As String = "") As String
        Dim data As New DataTable
        Dim SQL As String
        Dim hycode As String, hyMyung As String

        hycode = ""
        hyMyung = ""

        SQL = ""
        SQL = SQL &
        vbLf & "SELECT * FROM hysk "
        SQL = SQL &
        vbLf & "WHERE hy_code = '" & SqlText(shyCode) & "' "
        SQL = SQL &
        vbLf & "   AND hy_index = '1' "
        SQL = SQL &
        vbLf & "ORDER BY hy_seq ASC, hy_skcode ASC "
        data = My_SELECT(myCon, SQL, WSREC.DBDir)
        If data.Rows.Count = 0 Then
            data = Nothing
            hySubSeek = hyCodes
            Exit Function
        End If

        For Each dr As DataRow In data.Rows
            hycode = Trim(dr("hy_skcode") & "")
            ' Runs one extra query per sub-code to fetch its name; an unknown code adds an empty
            ' name, which keeps the two lists aligned.
            hyMyung = hyNameSeek(hycode)
            If Trim(hyCodes) = "" Then
                hyCodes = hycode
            Else
                hyCodes = hyCodes + "/" + hycode
            End If
            If Trim(hyNames) = "" Then
                hyNames = hyMyung
            Else
                hyNames = hyNames + "/" + hyMyung
            End If
        Next dr

        data = Nothing
        Return hyCodes
    End Function

    ''' <summary>
    ''' Returns the trimmed hy_myung of the first matching hhy row, or "" when the code is not
    ''' found.
    ''' </summary>
    Public Function hyNameSeek(hyCode As String) As String
        Dim data As New DataTable
        Dim SQL As String
        SQL = ""
        SQL = SQL &
            vbLf & "SELECT * FROM hhy "
        SQL = SQL &
            vbLf & "WHERE hy_code = '" & SqlText(hyCode) & "' "

        data = My_SELECT(myCon, SQL, WSREC.DBDir)
        If data.Rows.Count = 0 Then
            hyNameSeek = ""
            Exit Function
        Else
            hyNameSeek = Trim(data.Rows(0)("hy_myung") & "")
        End If
        data = Nothing
        Return hyNameSeek
    End Function

    Private Sub txt_Seek_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Seek.KeyDown
        Dim seekCode As String
        Select Case e.KeyCode
            Case Keys.Enter
                ' Runs of spaces are collapsed to single spaces, so Split in hyulSeek yields one
                ' token per word.
                seekCode = Replace(Trim(txt_Seek.Text), "  ", " ")
                Do While InStr(seekCode, "  ") > 0
                    seekCode = Replace(seekCode, "  ", " ")
                Loop
                If Trim(seekCode) = "" Then
                Else
                    Call hyulSeek(seekCode)
                End If
        End Select
    End Sub

    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Add.Click
        If spr_Hy.Sheets(0).RowCount = 0 Then
            Call Msg("추가할 코드가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim hR As Long, hC As Long
        Dim hyName As String
        Dim Checked As Boolean = False
        Dim hycode As String
        Dim index As String
        ' Both result strings are reset on every press, so an earlier press that found nothing
        ' leaves nothing behind.
        hyCodes = ""
        hyNames = ""
        With spr_Hy.Sheets(0)
            For hR = 0 To .RowCount - 1
                ' Steps over checkbox columns only; the code for a checkbox is read from the
                ' column to its right.
                For hC = 0 To .ColumnCount - 1 Step 2
                    Dim ty As CheckBoxCellType = .Cells(hR, hC).CellType
                    If ty IsNot Nothing Then
                        If .Cells(hR, hC).Value = False Then GoTo NextLoop

                        hyName = ty.Caption
                        index = Trim(.Cells(hR, hC).Tag)
                        ' Codes are upper-cased before they are added, and an entry with a blank
                        ' code is skipped and does not count as ticked.
                        hycode = UCase(.Cells(hR, hC + 1).Value)
                        If Trim(hycode) = "" Then GoTo NextLoop

                        If Trim(index) = "1" Then
                            ' The form's hyNames is passed by reference here, so hySubSeek extends
                            ' it in place while the extended hyCodes comes back as its return
                            ' value.
                            hyCodes = hySubSeek(hycode, hyCodes, hyNames)
                        Else
                            If Trim(hyCodes) = "" Then
                                hyCodes = hycode
                            Else
                                hyCodes = hyCodes & "/" & hycode
                            End If
                            If Trim(hyNames) = "" Then
                                hyNames = hyName
                            Else
                                hyNames = hyNames & "/" & hyName
                            End If
                        End If
                        ' Set even when a tagged entry had no sub-codes, so the form can close
                        ' with unchanged strings.
                        Checked = True
                    End If
NextLoop:
                Next hC
            Next hR
        End With
        If Checked = False Then
            Call Msg("선택된 혈명이 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        Else
            hyAdded = True
            Me.Close()
        End If
    End Sub

    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    Private Sub spr_Hy_CellClick(sender As Object, e As CellClickEventArgs) Handles spr_Hy.CellClick
        Dim rowIndex As Integer
        Dim colIndex As Integer
        rowIndex = e.Row
        colIndex = e.Column
        If spr_Hy.Sheets(0).RowCount < 1 OrElse e.ColumnHeader OrElse e.RowHeader Then Exit Sub
        Select Case colIndex
            Case 0, 2, 4, 6, 8, 10, 12, 14, 16, 18, 20, 22
                ' The colour update is queued with BeginInvoke so it runs after this handler
                ' returns and reads the checkbox value once the click has been handled: magenta
                ' when ticked, black otherwise.
                Me.BeginInvoke(New MethodInvoker(Sub()
                                                     If spr_Hy.Sheets(0).Cells(rowIndex, colIndex).Value = True Then
                                                         spr_Hy.Sheets(0).Cells(rowIndex, colIndex).ForeColor = Color.Magenta
                                                     Else
                                                         spr_Hy.Sheets(0).Cells(rowIndex, colIndex).ForeColor = Color.Black
                                                     End If
                                                 End Sub))
        End Select
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes for use inside a quoted SQL literal, for example a'b
    ''' becomes a''b.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function
End Class
