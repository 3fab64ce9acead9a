' Shows a patient classification list and passes user actions to a ClassificationController
' supplied through SetController, which must run before any button or combo event, since _cont is
' Nothing until then. The controller reads the chosen value through Classification and sends
' results back through LoadList and AddComboBoxOfClassification. Excel export and printing both
' receive the whole sprWj grid.
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports DevExpressLib.ComboBoxEditL.Extensions

Public Class Frm환자분류리스트
    Implements IClassification

    Private _cont As ClassificationController
    Private _loaded As Boolean
    Private ReadOnly Property Sv As FarPoint.Win.Spread.SheetView
        Get
            Return sprWj.Sheets(0)
        End Get
    End Property

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        _cont.Search()
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        _cont.SaveExcel(sprWj)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        _cont.Print(sprWj)
    End Sub

    Private Sub cmbClas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbClas.SelectedIndexChanged

        ' While _loaded is True, selection changes do not start a classification search.
        If _loaded Then Return

        _cont.SearchClassification()

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public ReadOnly Property Classification As String Implements IClassification.Classification
        Get
            Return cmbClas.GetValue()
        End Get
    End Property

    Public Sub SetController(controller As ClassificationController) Implements IClassification.SetController
        _cont = controller
    End Sub

    Public Sub LoadList(patients As List(Of ClassificationPatient)) Implements IClassification.LoadList
        ' Resetting to zero first discards every previous row before the grid is sized to the new
        ' list, so an empty list leaves an empty grid.
        Sv.RowCount = 0
        Sv.RowCount = patients.Count

        ' Row starts at 0 and advances once per patient, matching the row count set above.
        Dim Row As Integer
        For Each Patient As ClassificationPatient In patients
            CellX(Sv, Row, "차트번호").Value = Patient.Chart
            CellX(Sv, Row, "수진자명").Value = Patient.SuName
            CellX(Sv, Row, "생년월일").Value = sFormat(Patient.Birthday, "0000-00-00")
            CellX(Sv, Row, "성").Value = Patient.Sex
            CellX(Sv, Row, "나이").Value = Patient.Age
            ' Multiple classifications share one cell, for example A and B become "A, B".
            CellX(Sv, Row, "환자분류").Value = String.Join(", ", Patient.Classifications)
            CellX(Sv, Row, "전화번호").Value = Patient.Tel
            CellX(Sv, Row, "휴대폰번호").Value = Patient.HpTel
            CellX(Sv, Row, "최초내원일").Value = sFormat(Patient.Fymd, "0000-00-00")
            CellX(Sv, Row, "최종내원일").Value = sFormat(Patient.Lymd, "0000-00-00")
            CellX(Sv, Row, "진").Value = Patient.Jinchal
            CellX(Sv, Row, "주소").Value = Patient.Juso

            Row += 1
        Next
    End Sub

    Public Sub AddComboBoxOfClassification(classifications As List(Of String)) Implements IClassification.AddComboBoxOfClassification

        ' The "전체" entry is added first, ahead of the supplied classifications.
        cmbClas.AddItem("", "전체")

        For Each item As String In classifications
            cmbClas.AddItem(item)
        Next

    End Sub
End Class
