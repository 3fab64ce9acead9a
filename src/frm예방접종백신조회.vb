' Shows vaccine lot records from the irlotno table in a spread grid and returns the row the user
' picks. VcSearch builds the query from irR.lopperid, irR.VcnCode and an optional extra condition,
' then fills the grid. Right-clicking the header of column 0, 1 or 3 shows a filter text box over
' that column. Pressing Enter in that box runs VcSearch with a matching condition. Double-clicking
' a row writes the row's values into irR.ReCode and closes the form, so irR carries both the
' filter input and the picked result.
Option Explicit On
Option Strict Off
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports System.Data.Odbc
Public Class frm예방접종백신조회
    ''' <summary>
    ''' VcSearch reads its filter fields from this record, and the double-click handler writes the
    ''' picked row back into it.
    ''' </summary>
    Friend irR As pelnodexModComRecord.modComRecord.IRLotNoRecord
    ''' <summary>
    ''' Header text boxes are placed over their columns now, and again after any resize, horizontal
    ''' scroll or column width change, so they stay aligned with the grid.
    ''' </summary>
    Private Sub frmIRYsSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        FocusHighLight(Me)
        SpreadSetCursor(Me)
        Call ControlsLocation()
        AddHandler sprYs.Resize,
            Sub(snd, args)
                Call ControlsLocation()
            End Sub
        AddHandler sprYs.LeftChange,
            Sub(snd, args)
                Call ControlsLocation()
            End Sub
        AddHandler sprYs.ColumnWidthChanged,
            Sub(snd, args)
                Call ControlsLocation()
            End Sub
    End Sub
    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal, e.g.
    ''' O'Neil becomes O''Neil; Nothing gives "".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function
    ''' <summary>
    ''' A non-empty strWhere is appended after AND and must carry its own ORDER BY, because the
    ''' default ORDER BY usrcode is added only when strWhere is empty.
    ''' </summary>
    Public Function VcSearch(Optional ByVal strWhere As String = "") As Boolean
        Dim mySQL As String
        mySQL = "SELECT * FROM irlotno" &
            "  WHERE 1=1 "
        ' lopperid acts as a lower bound (>=), while vcncode must match exactly.
        If Not irR.lopperid = "" Then
            mySQL &= " AND lopperid >= '" & SqlText(irR.lopperid) & "' "
        End If
        If Not irR.VcnCode = "" Then
            mySQL &= " AND vcncode = '" & SqlText(irR.VcnCode) & "'"
        End If
        If Not strWhere = "" Then
            mySQL &= "AND " & strWhere
        Else
            mySQL += "ORDER BY usrcode "
        End If
        Dim myDT As DataTable = My_SELECT(myCon, mySQL, WSREC.DBDir)
        ' With no rows, the grid keeps its previous contents, a message is shown and the function
        ' returns False.
        If (myDT.Rows.Count > 0) Then                                           '데이타 건수가 0보다 크면 
            With sprYs.ActiveSheet
                Dim num As Integer
                ' Setting RowCount to zero first drops the old rows before the grid is resized for
                ' the new result.
                .RowCount = 0
                .RowCount = myDT.Rows.Count
                For Each myR As DataRow In myDT.Rows
                    .Cells(num, 0).Value = Trim(myR.Item("usrcode"))
                    .Cells(num, 1).Value = Trim(myR.Item("lotno"))
                    .Cells(num, 2).Value = Trim(myR.Item("vacode"))
                    .Cells(num, 3).Value = Trim(myR.Item("vaname"))
                    .Cells(num, 4).Value = Trim(myR.Item("lopperid"))
                    .Cells(num, 5).Value = Trim(myR.Item("vendorcode"))
                    .Cells(num, 6).Value = Trim(myR.Item("vendorname"))
                    .Cells(num, 7).Value = Trim(myR.Item("unit"))
                    num += 1
                Next
            End With
            VcSearch = True
        Else                                                                '데이타가 없으면
            DevComponents.DotNetBar.MessageBoxEx.Show("등록된 예방접종 백신이 없습니다", "한 빛 데 이 타 (주)", MessageBoxButtons.OK, MessageBoxIcon.Information)
            VcSearch = False
        End If
    End Function
    ''' <summary>
    ''' Joins the trimmed cells of the active row with "|", e.g. cells A, B, C give "A|B|C" once the
    ''' trailing pipe is cut.
    ''' </summary>
    Private Sub sprYs_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprYs.CellDoubleClick
        If e.ColumnHeader = False Then
            irR.ReCode = ""
            With sprYs.ActiveSheet
                For j As Integer = 0 To .ColumnCount - 1
                    irR.ReCode &= Trim(.Cells(.ActiveRowIndex, j).Value) & "|"
                Next
            End With
            If Len(irR.ReCode) >= 1 Then irR.ReCode = Strings.Left(irR.ReCode, Len(irR.ReCode) - 1)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only columns 0, 1 and 3 have filter boxes.
    ''' </summary>
    Private Sub ControlsLocation()
        SprHeader_Ctrl(sprYs, 0, txtUsrCode, 0, -1)
        SprHeader_Ctrl(sprYs, 1, txtLotNo, 0, -1)
        SprHeader_Ctrl(sprYs, 3, txtVaName, 0, -1)
    End Sub

    ''' <summary>
    ''' A right-click on other header columns does nothing; for 0, 1 and 3 only the matching box is
    ''' shown, cleared and focused.
    ''' </summary>
    Private Sub sprYs_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprYs.CellClick
        SprSort(sender, e)                          '컬럼 클릭시 소팅
        If e.Button = MouseButtons.Right And e.ColumnHeader = True Then
            Select Case e.Column
                Case 0
                    txtLotNo.Visible = False
                    txtVaName.Visible = False
                    txtUsrCode.Visible = True
                    txtUsrCode.Text = ""
                    txtUsrCode.Focus()
                Case 1
                    txtUsrCode.Visible = False
                    txtVaName.Visible = False
                    txtLotNo.Visible = True
                    txtLotNo.Text = ""
                    txtLotNo.Focus()
                Case 3
                    txtUsrCode.Visible = False
                    txtLotNo.Visible = False
                    txtVaName.Visible = True
                    txtVaName.Text = ""
                    txtVaName.Focus()
                Case Else
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The usercode is formatted as an 8-digit number: "123" becomes "00000123", and non-numeric
    ''' text becomes "00000000" through Val. Lot numbers filter as a lower bound and vaccine names
    ''' as a substring. The box is hidden only when rows were found, so after a miss it stays open
    ''' for another try.
    ''' </summary>
    Private Sub txtUsrCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUsrCode.KeyDown, txtLotNo.KeyDown, txtVaName.KeyDown
        Dim strWhere As String = ""
        If e.KeyCode = Keys.Enter Then
            Select Case sender.Name
                Case txtUsrCode.Name
                    strWhere = " Usrcode ='" & Trim(Strings.Format(Val(txtUsrCode.Text), "00000000")) & "' "
                    strWhere &= " ORDER BY usrcode "
                Case txtLotNo.Name
                    strWhere = " lotno >= '" & SqlText(Trim(txtLotNo.Text)) & "' "
                    strWhere &= " ORDER BY lotno "
                Case txtVaName.Name
                    strWhere = " vaname LIKE '%" & SqlText(txtVaName.Text) & "%' "
                    strWhere &= " ORDER BY vaname "
            End Select
            If VcSearch(strWhere) Then
                sender.Visible = False
            End If
        End If
    End Sub
End Class
