' A modal form lists claim patients in a spread and hands back the one double-clicked.
' GiData.GetGiList reads rows for a type and visit flag and wraps each in a GiModel. The
' constructor titles the form, hides columns that don't fit inpatient or outpatient, and fills the
' grid through ListLoad. ListLoad keeps each GiModel in its row's first-cell Tag, which the
' double-click copies into gi before closing.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

''' <summary>
''' 청구환자 리스트
''' </summary>
Public Class frm청구환자리스트
    ''' Class 데이터 로더
    Public Class GiData
        Public Shared Function GetGiList(ByVal database As String, ByVal tableName As String, ByVal yuhyung As String, ByVal weibgu As String) As List(Of GiModel)
            ' A missing table gives Nothing, while a query with no rows gives an empty list;
            ' ListShow treats both as no data.
            If Not TableExists(database, tableName) Then
                Return Nothing
            End If

            Dim selGiSql As String = ""
            Dim liGi As New List(Of GiModel)

            selGiSql = "
SELECT gi_chart, gi_suname, gi_yuhyung, gi_inymd, gi_ibymd, gi_chymd, gi_teymd 
FROM {0} 
WHERE gi_yuhyung = '{1}'
AND gi_weibgu = '{2}'"
            ' The two filter values are escaped because they sit inside quoted SQL literals; the
            ' table name goes in as given.
            selGiSql = String.Format(selGiSql, tableName, MySqlHelper.EscapeString(yuhyung & ""), MySqlHelper.EscapeString(weibgu & ""))
            Dim dT As DataTable = My_SELECT(myCon, selGiSql, database)
            If dT.Rows.Count = 0 Then
                dT.Dispose()
                Return liGi
            End If

            For Each dR As DataRow In dT.Rows
                Dim gi As New GiModel(dR)
                liGi.Add(gi)
            Next
            dT.Dispose()

            Return liGi
        End Function
    End Class
    ''' 해당데이터 바인딩
    Public Structure GiModel
        Public chart As String '차트번호
        Public suname As String '수진자명
        Public yuhyung As String '유형
        Public inYmd As String '진료일자
        Public ibYmd As String '입원일자
        Public chYmd As String '청구시작일자
        Public teYmd As String '청구종료일자

        Public Sub New(ByVal dR As DataRow)
            ' Appending "" makes each field a string even when its column is DBNull.
            Me.chart = Trim(dR("gi_chart") & "")
            Me.suname = Trim(dR("gi_suname") & "")
            Me.yuhyung = Trim(dR("gi_yuhyung") & "")
            Me.inYmd = Trim(dR("gi_inymd") & "")
            Me.ibYmd = Trim(dR("gi_ibymd") & "")
            Me.chYmd = Trim(dR("gi_chymd") & "")
            Me.teYmd = Trim(dR("gi_teymd") & "")
        End Sub
    End Structure

    ''' <summary>
    ''' This is the row the caller reads after ShowDialog returns. It stays at its default unless a
    ''' data row was double-clicked.
    ''' </summary>
    Friend gi As GiModel
    Private ReadOnly Property sv As SheetView
        Get
            Return spr.Sheets(0)
        End Get
    End Property
    ''' 생성자
    Public Sub New(ByVal Ym As String, ByVal weibgu As String, ByVal yuhyung As String, ByVal giList As List(Of GiModel))
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' Ym is split by position: "123456" gives year "1234" and month "56".
        Dim year As String = Strings.Left(Ym, 4)
        Dim month As String = Mid(Ym, 5, 2)
        Me.pnlTitle.Text = String.Format("{0}년 {1}월 {2} {3}청구환자 리스트",
                                         year,
                                         month,
                                         CodeMyungSeek("유형", yuhyung, False, "", False),
                                         If(weibgu = "1", "입원", "외래"))

        ' Inpatient (weibgu "1") hides the visit-date column. Any other value hides the admission
        ' and claim start/end columns.
        If weibgu = "1" Then
            sv.Columns("진료일자").Visible = False
        Else
            Dim list As String() = {"입원일자", "청구시작일자", "청구종료일자"}
            For Each ls As String In list
                sv.Columns(ls).Visible = False
            Next
        End If

        ListLoad(giList)

    End Sub

    ''' 데이터 셋팅
    Public Function ListLoad(ByVal giList As List(Of GiModel))
        ' Resetting to 0 first drops rows from an earlier load before the sheet is sized to the
        ' new list.
        sv.RowCount = 0
        sv.RowCount = giList.Count

        Dim i As Integer = -1
        For Each gi As GiModel In giList
            i += 1
            ' The whole record rides in column 0's Tag, so the double-click handler gets it back
            ' without rebuilding it from cell text.
            sv.Cells(i, 0).Tag = gi
            sv.Cells(i, sv.Columns("차트번호").Index).Value = gi.chart
            sv.Cells(i, sv.Columns("유형").Index).Value = gi.yuhyung
            sv.Cells(i, sv.Columns("수진자명").Index).Value = gi.suname
            sv.Cells(i, sv.Columns("입원일자").Index).Value = sFormat(gi.ibYmd, "0000-00-00")
            sv.Cells(i, sv.Columns("청구시작일자").Index).Value = sFormat(gi.chYmd, "0000-00-00")
            sv.Cells(i, sv.Columns("청구종료일자").Index).Value = sFormat(gi.teYmd, "0000-00-00")
            sv.Cells(i, sv.Columns("진료일자").Index).Value = sFormat(gi.inYmd, "0000-00-00")
        Next gi

        Return True
    End Function

    Private Sub spr_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles spr.CellDoubleClick
        ' Header double-clicks are ignored, so only data rows can pick a patient.
        If e.ColumnHeader = False Then
            Me.gi = sv.Cells(e.Row, 0).Tag
            Me.Close()
        End If
    End Sub

    Private Sub spr_CellClick(sender As Object, e As CellClickEventArgs) Handles spr.CellClick
        ' On headers, a left click sorts and a right click calls SprSearchShow for that column;
        ' clicks on data cells do nothing here.
        If e.ColumnHeader Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                    SpreadSort(sender, e)
                Case Windows.Forms.MouseButtons.Right
                    SprSearchShow(sender, 0, e.Column, 0)
            End Select
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Closing this way leaves gi unset, so ListShow returns a default GiModel.
        Me.Close()
    End Sub
End Class
