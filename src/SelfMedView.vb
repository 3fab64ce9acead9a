Imports System.Reflection
Imports FarPoint.Win.Spread
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModComSpread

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
    ''' One row per record, one column per public field or property of jyRecord (header = its name).
    ''' </summary>
    Public Sub Display(jyRs As List(Of jyRecord)) Implements ISelfMed.Display
        Dim members As New List(Of MemberInfo)
        members.AddRange(GetType(jyRecord).GetFields(BindingFlags.Public Or BindingFlags.Instance))
        members.AddRange(GetType(jyRecord).GetProperties(BindingFlags.Public Or BindingFlags.Instance).
                         Where(Function(p) p.CanRead AndAlso p.GetIndexParameters().Length = 0))

        Sv.RowCount = 0
        Sv.ColumnCount = members.Count
        For c As Integer = 0 To members.Count - 1
            Sv.Columns.Get(c).Label = members(c).Name
        Next
        If jyRs Is Nothing Then Exit Sub

        Sv.RowCount = jyRs.Count
        For r As Integer = 0 To jyRs.Count - 1
            Dim rec As Object = jyRs(r)
            For c As Integer = 0 To members.Count - 1
                Dim value As Object
                If TypeOf members(c) Is FieldInfo Then
                    value = CType(members(c), FieldInfo).GetValue(rec)
                Else
                    value = CType(members(c), PropertyInfo).GetValue(rec, Nothing)
                End If
                Sv.Cells(r, c).Value = If(TypeOf value Is Date, CDate(value).ToString("yyyy-MM-dd"), Convert.ToString(value))
            Next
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
