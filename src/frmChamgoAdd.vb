Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports pelnodexModComSpread

''' <summary>
''' 참고 추가: picks or types the 참고 (remark) for one item (ysCode / jyDup) of a visit. The phrases
''' listed are the 약속코드 (table so) of kind spGubun ("5" 참고사항, "6" 조제참고 …). Modeless: the
''' result goes back through myDelegate, invoked as
''' myDelegate(spGubun, ysCode, jyDup, ysMyung, spCode, spChamgo, prevRow)
''' where spCode is the so_code of the chosen phrase ("" for free text) and spChamgo the remark text.
''' </summary>
Public Class frmChamgoAdd
    Public spGubun As String
    Public ysCode As String
    Public jyDup As Integer
    Public ysMyung As String
    Public prevRow As Integer = -1
    Public myDelegate As System.Delegate

    ' The code holds only while the text is still the phrase it came with.
    Private _spCode As String = ""
    Private _codeText As String = ""

    Private ReadOnly Property Sv As SheetView
        Get
            Return sprSo.Sheets(0)
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        modCommon.TxtSelectALL(Me.txtChamgo)
    End Sub

    ''' <summary>
    ''' Shows the item and visit, loads the phrases of kind spGubun (한방 ones when Hanbang) and the
    ''' current remark. False (after a message) when the phrases cannot be read.
    ''' </summary>
    Public Function firstSetting(Saup As String, Weibgu As String, Chart As String, Yuhung As String, Jinchal As String,
                                 Ymd As String, Symd As String, Eymd As String, chungData As Boolean, Hanbang As Boolean,
                                 spCode As String, spChamgo As String) As Boolean
        Select Case spGubun
            Case "5" : Me.Text = "참고사항"
            Case "6" : Me.Text = "조제참고"
            Case Else : Me.Text = "참고"
        End Select
        lblItem.Text = $"{ysCode} {ysMyung}"
        _spCode = spCode & ""
        _codeText = Trim(spChamgo & "")
        txtChamgo.Text = _codeText

        Dim dt As New DataTable
        Try
            lblPatient.Text = $"{modCommon.wjSunameSeek(Chart)}({Chart})  {modCommon.sFormat(Ymd, "0000-00-00")}  {If(Weibgu = "1", "입원", "외래")}"
            modCommon.TableCreate(myCon, "", WSREC.DBDir, "so")
            Dim sql As String = "SELECT so_code, so_name, so_myung FROM `" & Replace(WSREC.DBDir & "", "`", "``") & "`.so " &
                                "WHERE so_gubun = @gubun AND IFNULL(so_etc1, '') " & If(Hanbang, "=", "<>") & " 'Y' ORDER BY so_code"
            Using cmd As New MySqlCommand(sql, myCon)
                cmd.Parameters.AddWithValue("@gubun", spGubun & "")
                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        Catch ex As Exception
            MessageBoxEx.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try

        Sv.RowCount = dt.Rows.Count
        For i As Integer = 0 To dt.Rows.Count - 1
            Sv.Cells(i, 0).Value = Trim(dt.Rows(i)("so_code") & "")
            Sv.Cells(i, 1).Value = Trim(dt.Rows(i)("so_name") & "")
            Sv.Cells(i, 2).Value = Trim(dt.Rows(i)("so_myung") & "")
            If _spCode <> "" AndAlso Trim(dt.Rows(i)("so_code") & "") = _spCode Then Sv.SetActiveCell(i, 0)
        Next
        Return True
    End Function

    ''' <summary>Takes the phrase of a row and hands it back.</summary>
    Private Sub PickRow(row As Integer)
        If row < 0 OrElse row >= Sv.RowCount Then Exit Sub
        _spCode = Sv.Cells(row, 0).Value & ""
        ' The text is so_myung, or the name when a phrase has no text.
        Dim myung As String = Sv.Cells(row, 2).Value & ""
        _codeText = If(myung <> "", myung, Sv.Cells(row, 1).Value & "")
        txtChamgo.Text = _codeText
        SendResult()
    End Sub

    Private Sub SendResult()
        Dim chamgo As String = Trim(txtChamgo.Text)
        Dim code As String = If(chamgo = _codeText, _spCode, "")

        myDelegate?.DynamicInvoke(spGubun, ysCode, jyDup, ysMyung, code, chamgo, prevRow)
        Me.Close()
    End Sub

    Private Sub frmChamgoAdd_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        modComSpread.SpreadSetCursor(Me)
        If Sv.RowCount > 0 Then sprSo.Focus() Else txtChamgo.Focus()
    End Sub

    Private Sub sprSo_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprSo.CellDoubleClick
        If e.ColumnHeader = False Then PickRow(e.Row)
    End Sub

    Private Sub sprSo_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSo.KeyDown
        If e.KeyCode = Keys.Enter Then PickRow(Sv.ActiveRowIndex)
    End Sub

    Private Sub txtChamgo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtChamgo.KeyDown
        If e.KeyCode = Keys.Enter Then SendResult()
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        SendResult()
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
