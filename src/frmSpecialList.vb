' Shows special-code qualification records in a FarPoint spread sheet and passes user actions on
' as events. The buttons and the special-code radio group only raise events. The listener reads
' the filter properties, which wrap the editor controls, and sends results back through
' DisplayList or Clear. Every sheet write goes through Sv, the spread's first sheet.
Imports pelnodexModCommon
Imports pelnodexModComRecord
Imports pelnodexModComSpread
Imports FarPoint.Win.Spread
Imports DevExpressLib.SimpleButtonL
Imports DevExpressLib.ComboBoxEditL.Extensions
Public Class frmSpecialList : Implements ISpecialList
    '업무화면의 이벤트 처리를 위함
    Public Event SpecialCodeSelectedChanged() Implements ISpecialList.SpecialCodeSelectedChanged
    Public Event OnSearched() Implements ISpecialList.OnSearched
    Public Event OnPrintClicked() Implements ISpecialList.OnPrintClicked
    Public Event OnExcelSaveClicked() Implements ISpecialList.OnExcelSaveClicked

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        RaiseEvent OnSearched()
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        RaiseEvent OnExcelSaveClicked()
    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        RaiseEvent OnPrintClicked()
    End Sub
    Private Sub rgSpecialKiho_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rgSpecialCode.SelectedIndexChanged
        RaiseEvent SpecialCodeSelectedChanged()
    End Sub
    ''' <summary>
    ''' Weibgu "2" shows only the visit-date column and "1" shows only the three admission columns;
    ''' any other value hides all four.
    ''' </summary>
    Private Sub VisibleSprColumns()
        Sv.Columns("진료일자").Visible = (Weibgu = "2")
        Sv.Columns("입원일자").Visible = (Weibgu = "1")
        Sv.Columns("입원시작일자").Visible = (Weibgu = "1")
        Sv.Columns("입원종료일자").Visible = (Weibgu = "1")
    End Sub
    Public Sub New()
        InitializeComponent()

    End Sub

    Public ReadOnly Property Sv As SheetView Implements ISpecialList.Sv
        Get
            Return FpSpread1.Sheets(0)
        End Get
    End Property

    Public Property Weibgu As String Implements ISpecialList.Weibgu
        Get
            Return rgWeib.EditValue
        End Get
        Set(value As String)
            rgWeib.EditValue = value
        End Set
    End Property
    Public Property SearchDate As Date Implements ISpecialList.SearchDate
        Get
            Return dteYm.EditValue
        End Get
        Set(value As Date)
            dteYm.EditValue = value
        End Set
    End Property

    Public Property Saup As String Implements ISpecialList.Saup
        Get
            Dim sVal As String = cmbSaup.GetValue
            ' Nothing and an empty string both compare equal to Nothing for VB strings, so either
            ' one falls back to "01".
            Return IIf(sVal = Nothing, "01", sVal)
        End Get
        Set(value As String)
            cmbSaup.SetValue(value)
        End Set
    End Property

    Public Property SpecialCodeSearchType As SpecialCodeSearchType Implements ISpecialList.SpecialCodeSearchType
        Get
            Dim eVal As SpecialCodeSearchType
            ' If EditValue is empty or not an enum name, TryParse fails and eVal keeps the enum's
            ' default (zero) member instead of throwing.
            [Enum].TryParse(Of SpecialCodeSearchType)(rgSpecialCode.EditValue, eVal)
            Return eVal
        End Get
        Set(value As SpecialCodeSearchType)
            ' The enum name is stored so that the getter's TryParse can turn it back into the same
            ' value.
            rgSpecialCode.EditValue = value.ToString
        End Set
    End Property

    Public Sub AddComboBoxSaup(saups As List(Of String)) Implements ISpecialList.AddComboBoxSaup
        saups.ForEach(Sub(x) cmbSaup.AddItem(x, $"{x} 사업자"))
        ' Selecting the first item lets Saup return a real code rather than the "01" fallback.
        If cmbSaup.Properties.Items.Count > 0 Then cmbSaup.SelectedIndex = 0
    End Sub

    Public Sub DisplayList(scList As IEnumerable(Of SpecialListModel)) Implements ISpecialList.DisplayList
        ' Setting the row count to zero first drops the old rows, along with the colours and
        ' borders earlier calls placed on them.
        Sv.RowCount = 0
        With Sv
            ' Each record takes max(1, JsList.Count) rows; for example, records with 0, 1 and 3
            ' diseases give 3 + (0 + 0 + 2) = 5 rows.
            .RowCount = scList.Count + scList.Sum(Function(x) If(x.JsList.Count = 0, 0, x.JsList.Count - 1))
            VisibleSprColumns()
            Dim idx = 0, no = 1
            Dim dateConverter = Function(x As String) sFormat(x, "0000-00-00")
            For Each o In scList
                CellX(Sv, idx, "No").Value = no
                CellX(Sv, idx, "차트번호").Value = o.Chart
                CellX(Sv, idx, "수진자명").Value = o.SuName
                CellX(Sv, idx, "성").Value = o.Sex
                CellX(Sv, idx, "나이").Value = o.Age

                CellX(Sv, idx, "진료일자").Value = dateConverter(o.Ymd)
                CellX(Sv, idx, "입원일자").Value = dateConverter(o.Ibymd)
                CellX(Sv, idx, "입원시작일자").Value = dateConverter(o.StartYmd)
                CellX(Sv, idx, "입원종료일자").Value = dateConverter(o.EndYmd)

                CellX(Sv, idx, "자격확인구분").Value = CsText.GetNmsgDisIndex(o.Index)
                CellX(Sv, idx, "자격확인등록일자").Value = dateConverter(o.Symd)
                CellX(Sv, idx, "자격확인종료일자").Value = dateConverter(o.Eymd)
                CellX(Sv, idx, "자격확인특정기호").Value = o.SpecialKiho
                CellX(Sv, idx, "자격확인등록번호").Value = o.Number
                ' ridx keeps the record's first row so its whole block can be shaded after the
                ' disease rows advance idx.
                Dim ridx = idx
                If o.JsList.Count = 0 Then
                    idx += 1
                Else
                    ' The record fields sit only on the block's first row, and the following
                    ' disease rows leave them blank.
                    For Each j In o.JsList
                        CellX(Sv, idx, "상병코드").Value = j.SkCode
                        CellX(Sv, idx, "상병명칭").Value = j.SkName
                        CellX(Sv, idx, "상병개시일자").Value = dateConverter(j.Ymd)
                        CellX(Sv, idx, "상병특정기호").Value = j.SpecialCode

                        idx += 1
                    Next
                End If

                If Not o.IsSpecialCodeExists Then
                    ' The shaded range runs from the record's first row to its last row, idx - 1.
                    CellX(Sv, ridx, 0, idx - 1, "자격확인등록번호").BackColor = Color.FromArgb(255, 224, 224)
                End If
                ' Each record advances idx by at least one, so this always holds here; a sky-blue
                ' border across all columns marks the block's last row.
                If idx > 0 Then
                    Dim uidx = idx - 1

                    BorderSet(Sv, uidx, 0, uidx, Sv.ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(Color.SkyBlue), False, False, False, True)
                End If

                ' no counts records rather than rows, so multi-disease blocks keep a single
                ' number.
                no += 1
            Next
        End With
    End Sub

    Public Sub Clear() Implements ISpecialList.Clear
        Sv.RowCount = 0
    End Sub
End Class
