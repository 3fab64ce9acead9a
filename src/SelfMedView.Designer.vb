<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelfMedView
    Inherits DevExpress.XtraEditors.XtraForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblChart = New DevExpress.XtraEditors.LabelControl()
        Me.lblWeibgu = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.dteSDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.dteEDate = New DevExpress.XtraEditors.DateEdit()
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.sprJy = New FarPoint.Win.Spread.FpSpread()
        Me.sprJy_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.dteSDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJy_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblChart)
        Me.PanelControl1.Controls.Add(Me.lblWeibgu)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.dteSDate)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.dteEDate)
        Me.PanelControl1.Controls.Add(Me.btnSearch)
        Me.PanelControl1.Controls.Add(Me.btnExit)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(900, 34)
        Me.PanelControl1.TabIndex = 0
        '
        'lblChart
        '
        Me.lblChart.Location = New System.Drawing.Point(8, 10)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(180, 14)
        Me.lblChart.TabIndex = 4
        Me.lblChart.Text = ""
        '
        'lblWeibgu
        '
        Me.lblWeibgu.Location = New System.Drawing.Point(195, 10)
        Me.lblWeibgu.Name = "lblWeibgu"
        Me.lblWeibgu.Size = New System.Drawing.Size(40, 14)
        Me.lblWeibgu.TabIndex = 5
        Me.lblWeibgu.Text = ""
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(250, 10)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(56, 14)
        Me.LabelControl1.TabIndex = 6
        Me.LabelControl1.Text = "조회기간"
        '
        'dteSDate
        '
        Me.dteSDate.EditValue = Nothing
        Me.dteSDate.Location = New System.Drawing.Point(310, 6)
        Me.dteSDate.Name = "dteSDate"
        Me.dteSDate.Properties.DisplayFormat.FormatString = "yyyy-MM-dd"
        Me.dteSDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dteSDate.Properties.EditFormat.FormatString = "yyyy-MM-dd"
        Me.dteSDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dteSDate.Size = New System.Drawing.Size(100, 22)
        Me.dteSDate.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(415, 10)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(10, 14)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "~"
        '
        'dteEDate
        '
        Me.dteEDate.EditValue = Nothing
        Me.dteEDate.Location = New System.Drawing.Point(430, 6)
        Me.dteEDate.Name = "dteEDate"
        Me.dteEDate.Properties.DisplayFormat.FormatString = "yyyy-MM-dd"
        Me.dteEDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dteEDate.Properties.EditFormat.FormatString = "yyyy-MM-dd"
        Me.dteEDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dteEDate.Size = New System.Drawing.Size(100, 22)
        Me.dteEDate.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(540, 5)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(64, 24)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "조회"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(608, 5)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(64, 24)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "종료"
        '
        'sprJy
        '
        Me.sprJy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprJy.Location = New System.Drawing.Point(0, 34)
        Me.sprJy.Name = "sprJy"
        Me.sprJy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprJy_Sheet1})
        Me.sprJy.Size = New System.Drawing.Size(900, 466)
        Me.sprJy.TabIndex = 1
        '
        'sprJy_Sheet1
        '
        Me.sprJy_Sheet1.Reset()
        Me.sprJy_Sheet1.SheetName = "Sheet1"
        Me.sprJy_Sheet1.ColumnCount = 6
        Me.sprJy_Sheet1.RowCount = 0
        Me.sprJy_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.sprJy_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.sprJy_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprJy_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "수량"
        Me.sprJy_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "횟수"
        Me.sprJy_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "일수"
        Me.sprJy_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJy_Sheet1.Columns.Get(0).Label = "일자"
        Me.sprJy_Sheet1.Columns.Get(0).Locked = True
        Me.sprJy_Sheet1.Columns.Get(0).Tag = "일자"
        Me.sprJy_Sheet1.Columns.Get(0).Width = 80.0!
        Me.sprJy_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJy_Sheet1.Columns.Get(1).Label = "코드"
        Me.sprJy_Sheet1.Columns.Get(1).Locked = True
        Me.sprJy_Sheet1.Columns.Get(1).Tag = "코드"
        Me.sprJy_Sheet1.Columns.Get(1).Width = 80.0!
        Me.sprJy_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJy_Sheet1.Columns.Get(2).Label = "명칭"
        Me.sprJy_Sheet1.Columns.Get(2).Locked = True
        Me.sprJy_Sheet1.Columns.Get(2).Tag = "명칭"
        Me.sprJy_Sheet1.Columns.Get(2).Width = 250.0!
        Me.sprJy_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprJy_Sheet1.Columns.Get(3).Label = "수량"
        Me.sprJy_Sheet1.Columns.Get(3).Locked = True
        Me.sprJy_Sheet1.Columns.Get(3).Tag = "수량"
        Me.sprJy_Sheet1.Columns.Get(3).Width = 50.0!
        Me.sprJy_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprJy_Sheet1.Columns.Get(4).Label = "횟수"
        Me.sprJy_Sheet1.Columns.Get(4).Locked = True
        Me.sprJy_Sheet1.Columns.Get(4).Tag = "횟수"
        Me.sprJy_Sheet1.Columns.Get(4).Width = 50.0!
        Me.sprJy_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprJy_Sheet1.Columns.Get(5).Label = "일수"
        Me.sprJy_Sheet1.Columns.Get(5).Locked = True
        Me.sprJy_Sheet1.Columns.Get(5).Tag = "일수"
        Me.sprJy_Sheet1.Columns.Get(5).Width = 50.0!
        Me.sprJy_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprJy_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '
        'SelfMedView
        '
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.sprJy)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "SelfMedView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SelfMed"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.dteSDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJy_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWeibgu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dteSDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dteEDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sprJy As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprJy_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
