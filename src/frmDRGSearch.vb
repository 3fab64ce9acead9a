' Lists every DRG code returned by GetDrCodeList with its name and 청구코드, and lets the user pick
' one. The sheet is filled in the constructor. Double-clicking a data row stores that row's DRG
' code in _Drcode and disposes the form, so the caller reads _Drcode afterwards. It is left unset
' when the exit button closes the form. Right-clicking a column header opens a search over the
' sheet.
Imports pelnodexModCommon.DrRepository
Imports pelnodexModComSpread.modComSpread
Imports pelnodexModCommon.modCommon
Imports FarPoint.Win.Spread

Public Class frmDRGSearch
#Region " Variables "
    Friend cUsrR As pelnodexVarSetup.clsVarSetup.userRecord = New pelnodexVarSetup.clsVarSetup.userRecord
    Private ReadOnly ProgNm As String = "DRG코드조회"
    Public Property _Drcode As String
#End Region

#Region " 공용 속성 "
    Private ReadOnly Property Sv As SheetView
        Get
            Return sprDRG.ActiveSheet
        End Get
    End Property
#End Region

    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        Call InitializeComponent()
        Call ListLoad()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
    End Sub

#Region " Form Events "
    Private Sub frmDRGSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = SetFormText(ProgNm, cUsrR.ID)

    End Sub
#End Region

    Private Sub ListLoad()
        ' Resetting RowCount to zero before growing it one row per item keeps iRow equal to the
        ' new last row index.
        Sv.RowCount = 0
        Dim allData = GetDrCodeList
        Dim iRow = 0

        For Each da In allData
            Sv.RowCount += 1
            CellX(Sv, iRow, "DRG코드").Value = da.Code
            CellX(Sv, iRow, "명칭").Value = da.Myung
            CellX(Sv, iRow, "청구코드").Value = da.Ycode
            iRow += 1
        Next
    End Sub

#Region " Function "
    Private Sub SearchTextInSpread(spread As FpSpread, e As CellClickEventArgs)
        If e.Button = MouseButtons.Right Then
            ShowSheetSearch(spread.ActiveSheet, e)
        End If
    End Sub

    Friend Function SetFormText(ByVal FormText As String, ByVal UserID As String)
        ' The ID is bracketed onto the title only when PassYn is true and the ID is not blank,
        ' e.g. ID A1 gives DRG코드조회[A1].
        If WSREC.PassYn = True AndAlso Trim(UserID) <> "" Then
            SetFormText = FormText & "[" & UserID & "]"
        Else
            SetFormText = FormText
        End If
    End Function
#End Region

#Region " Button Evens "
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub sprDRG_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprDRG.CellDoubleClick
        ' Header double-clicks and an empty sheet leave _Drcode unchanged and keep the form open.
        If e.ColumnHeader = True OrElse Sv.RowCount = 0 Then Exit Sub
        Dim iRow As Integer = Sv.ActiveRowIndex
        Dim ncode As String = CellX(Sv, iRow, "DRG코드").Value
        _Drcode = ncode
        Me.Dispose()
    End Sub

    Private Sub sprDRG_CellClick(sender As Object, e As CellClickEventArgs) Handles sprDRG.CellClick
        If e.ColumnHeader = True Then
            SearchTextInSpread(sender, e)
        End If
    End Sub
#End Region


End Class
