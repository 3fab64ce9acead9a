Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports pelnodexModComSpread

''' <summary>
''' 기타코드(kt / hkt) 조회. Groups are the "NN00" rows, items the other rows of the chosen group.
''' </summary>
Public Class frm기타코드조회
    Public Structure KtParam
        ''' <summary>"kt" or "hkt"</summary>
        Public kt_or_hkt As String
        ''' <summary>The chosen 4-character kt_code (group + item); "" when closed without a pick.</summary>
        Public RECODE As String
        ''' <summary>The 2-character group shown.</summary>
        Public Gubun As String
    End Structure

    Public P_kt As KtParam
    Private SearchGubun As String    '코드,명칭

    Public Sub New()
        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()
        P_kt.RECODE = ""
        modCommon.TxtSelectALL(Me.txtSprCode, Me.txtSprMyung)
    End Sub

    Private Sub frmKtSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modComSpread.SpreadSetCursor(Me)                    '마우스 커서 변경
        modCommon.FocusHighLight(Me)                        '포커스 있는 도구의 배경색을 변경
        Call ControlsLocation()
        AddHandler Me.sprKt.Resize, AddressOf ControlsLocation
        AddHandler Me.sprKt.LeftChange, AddressOf ControlsLocation
        AddHandler Me.sprKt.ColumnWidthChanged, AddressOf ControlsLocation
        CheckKtGroup()
    End Sub

    Private ReadOnly Property KtTable As String
        Get
            ' Only the two known tables; anything else reads kt.
            Dim tbl As String = If(P_kt.kt_or_hkt = "hkt", "hkt", "kt")
            Return "`" & Replace(WSREC.DBDir & "", "`", "``") & "`." & tbl
        End Get
    End Property

    Private Function KtSelect(sql As String, ParamArray params() As MySqlParameter) As DataTable
        Dim dt As New DataTable
        Using cmd As New MySqlCommand(sql, myCon)
            cmd.Parameters.AddRange(params)
            Using da As New MySqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Fills cmbGubun with the groups ("NN name"). A group the caller wrote into cmbGubun before
    ''' Load (only its first two characters count) is chosen; otherwise the first group.
    ''' </summary>
    Private Sub CheckKtGroup()
        Dim preset As String = Trim(cmbGubun.Text)
        Dim dt As DataTable = KtSelect("SELECT kt_code, kt_myung FROM " & KtTable &
                                       " WHERE MID(kt_code, 3, 2) = '00' ORDER BY kt_code ASC")

        cmbGubun.Items.Clear()
        For Each row As DataRow In dt.Rows
            cmbGubun.Items.Add(Strings.Left(row("kt_code") & "", 2) & " " & Trim(row("kt_myung") & ""))
        Next

        Dim idx As Integer = If(cmbGubun.Items.Count > 0 AndAlso preset = "", 0, -1)
        If preset <> "" Then
            For i As Integer = 0 To cmbGubun.Items.Count - 1
                If Strings.Left(cmbGubun.Items(i).ToString, 2) = Strings.Left(preset, 2) Then
                    idx = i
                    Exit For
                End If
            Next
        End If

        If idx >= 0 Then
            cmbGubun.SelectedIndex = idx            'SelectedIndexChanged 에서 조회
        ElseIf preset <> "" Then
            ' A group without a header row still lists its items.
            cmbGubun.Text = preset
            P_kt.Gubun = Strings.Left(preset, 2)
            CodeQuery()
        Else
            MessageBoxEx.Show("기타코드등록에 코드구분(NN00)을 등록하세요.!!", "기타코드조회", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Function CodeQuery(Optional Value As String = "") As Boolean
        Dim Sql As String
        Dim dt As DataTable
        Dim params As New List(Of MySqlParameter) From {New MySqlParameter("@gubun", P_kt.Gubun & "")}

        Sql = " SELECT kt_code, kt_myung FROM " & KtTable
        Sql += " WHERE LEFT(kt_code, 2) = @gubun "
        Sql += " AND MID(kt_code, 3, 2) <> '00' "
        If SearchGubun = "코드" Then '검색조건 코드
            Sql += " AND MID(kt_code, 3, 2) >= @value "
            params.Add(New MySqlParameter("@value", Trim(Value)))
        ElseIf SearchGubun = "명칭" Then '검색조건 명칭
            Sql += " AND kt_myung LIKE @value "
            params.Add(New MySqlParameter("@value", "%" & Trim(Value) & "%"))
        End If
        Sql += " ORDER BY kt_code ASC "

        dt = KtSelect(Sql, params.ToArray)

        With sprKt.ActiveSheet
            .RowCount = dt.Rows.Count
            For iRow As Integer = 0 To dt.Rows.Count - 1
                .Cells(iRow, 0).Value = Mid(Trim(dt.Rows(iRow)("kt_code") & ""), 3)   '코드
                .Cells(iRow, 1).Value = Trim(dt.Rows(iRow)("kt_myung") & "")          '명칭
            Next
        End With
        Return dt.Rows.Count > 0
    End Function

    Private Sub cmbGubun_GotFocus(sender As Object, e As EventArgs) Handles cmbGubun.GotFocus
        Me.txtSprCode.Visible = False
        Me.txtSprMyung.Visible = False
    End Sub

    Private Sub cmbGubun_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGubun.SelectedIndexChanged
        If cmbGubun.SelectedIndex < 0 Then Exit Sub
        P_kt.Gubun = Strings.Left(cmbGubun.Items(cmbGubun.SelectedIndex).ToString, 2)
        CodeQuery()
    End Sub

    Private Sub sprKt_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprKt.CellClick
        modComSpread.SprSort(CType(sender, FpSpread), e)
        If e.Button = Windows.Forms.MouseButtons.Right And e.ColumnHeader Then      '우측마우스 클릭시
            Me.txtSprCode.Visible = False
            Me.txtSprMyung.Visible = False
            Select Case e.Column
                Case 0
                    Me.txtSprCode.Visible = True
                    Me.txtSprCode.Focus()
                Case 1
                    Me.txtSprMyung.Visible = True
                    Me.txtSprMyung.Focus()
            End Select
        End If
    End Sub

    Private Sub SprEvent()
        With sprKt.ActiveSheet
            If .RowCount = 0 OrElse .ActiveRowIndex < 0 Then Exit Sub
            P_kt.RECODE = P_kt.Gubun & .Cells(.ActiveRowIndex, 0).Value
            Me.Close()
        End With
    End Sub

    Private Sub sprKt_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprKt.CellDoubleClick
        If e.ColumnHeader = False Then SprEvent()
    End Sub

    Private Sub sprKt_KeyDown(sender As Object, e As KeyEventArgs) Handles sprKt.KeyDown
        If e.KeyCode = Keys.Enter Then SprEvent()
    End Sub

    Private Sub txtSpr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSprMyung.KeyDown, txtSprCode.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim box As Control = CType(sender, Control)

        SearchGubun = If(box Is txtSprCode, "코드", "명칭")
        Dim found As Boolean = CodeQuery(box.Text)
        SearchGubun = ""                '초기화

        If Not found Then               '찾는 코드가 없으면
            box.Focus()
            sender.SelectAll()
        Else
            box.Text = ""               '값 초기화
            box.Visible = False
            sprKt.Focus()               '스프레드로 포커스 이동
            sprKt.ActiveSheet.SetActiveCell(0, 0)
        End If
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub ControlsLocation()
        Call modComSpread.SprHeader_Ctrl(Me.sprKt, 0, Me.txtSprCode, 0, -1)
        Call modComSpread.SprHeader_Ctrl(Me.sprKt, 1, Me.txtSprMyung, 0, -1)
    End Sub
End Class
