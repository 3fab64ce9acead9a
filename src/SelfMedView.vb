Imports FarPoint.Win.Spread
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModComSpread
Imports pelnodexModCommon.modCommon

''' <summary>
''' SelfMed list of one patient over a period (SelfMedController 의 view). Modeless; returns nothing.
''' </summary>
Public Class SelfMedView
    Implements ISelfMed

    Private _cont As SelfMedController

    Private ReadOnly Property Sv As SheetView
        Get
            Return sprJy.Sheets(0)
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        modComSpread.SpreadSetCursor(Me)
    End Sub

    Public Sub SetController(controller As SelfMedController) Implements ISelfMed.SetController
        _cont = controller
    End Sub

    Public Property SDate As Date Implements ISelfMed.SDate
        Get
            Return ReadDate(dteSDate)
        End Get
        Set(value As Date)
            ' A blank ymd reaches here as Date.MinValue: the period then starts today.
            If value = Date.MinValue Then value = Today
            dteSDate.EditValue = value
        End Set
    End Property

    Public Property EDate As Date Implements ISelfMed.EDate
        Get
            Return ReadDate(dteEDate)
        End Get
        Set(value As Date)
            dteEDate.EditValue = value
        End Set
    End Property

    Private Shared Function ReadDate(dte As DevExpress.XtraEditors.DateEdit) As Date
        If TypeOf dte.EditValue Is Date Then Return CDate(dte.EditValue)
        Return Date.MinValue
    End Function

    Public Property ChartText As String Implements ISelfMed.ChartText
        Get
            Return lblChart.Text
        End Get
        Set(value As String)
            lblChart.Text = value
        End Set
    End Property

    Public Property WeibguText As String Implements ISelfMed.WeibguText
        Get
            Return lblWeibgu.Text
        End Get
        Set(value As String)
            lblWeibgu.Text = value
        End Set
    End Property

    ''' <summary>
    ''' One row per record, in the designer's columns.
    ''' </summary>
    Public Sub Display(jyRs As List(Of jyRecord)) Implements ISelfMed.Display
        Sv.RowCount = 0
        If jyRs Is Nothing Then Exit Sub

        Sv.RowCount = jyRs.Count
        For r As Integer = 0 To jyRs.Count - 1
            Sv.Cells(r, Sv.Columns("일자").Index).Value = sFormat(jyRs(r).ymd, "0000-00-00")
            Sv.Cells(r, Sv.Columns("코드").Index).Value = jyRs(r).code
            Sv.Cells(r, Sv.Columns("명칭").Index).Value = jyRs(r).myung
            Sv.Cells(r, Sv.Columns("수량").Index).Value = jyRs(r).qty
            Sv.Cells(r, Sv.Columns("횟수").Index).Value = jyRs(r).cnt
            Sv.Cells(r, Sv.Columns("일수").Index).Value = jyRs(r).days
        Next
    End Sub

    Private Sub SelfMedView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _cont?.FormLoaded()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        _cont?.SearchClicked()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
