<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWjBunryu
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWjBunryu))
        Me.pnlSideTop = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlSideRight = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbList = New DevComponents.DotNetBar.ListBoxAdv()
        Me.btnOk = New DevComponents.DotNetBar.ButtonX()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tblpnl = New DevExpress.Utils.Layout.TablePanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lbNmsg = New DevComponents.DotNetBar.ListBoxAdv()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.Panel3.SuspendLayout()
        CType(Me.tblpnl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tblpnl.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSideTop
        '
        Me.pnlSideTop.BackColor = System.Drawing.Color.Navy
        Me.pnlSideTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSideTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlSideTop.Name = "pnlSideTop"
        Me.pnlSideTop.Size = New System.Drawing.Size(491, 3)
        Me.pnlSideTop.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 330)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(491, 3)
        Me.Panel1.TabIndex = 18
        '
        'pnlSideRight
        '
        Me.pnlSideRight.BackColor = System.Drawing.Color.Navy
        Me.pnlSideRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSideRight.Location = New System.Drawing.Point(491, 0)
        Me.pnlSideRight.Name = "pnlSideRight"
        Me.pnlSideRight.Size = New System.Drawing.Size(3, 333)
        Me.pnlSideRight.TabIndex = 20
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Navy
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(3, 327)
        Me.Panel2.TabIndex = 21
        '
        'lbList
        '
        Me.lbList.AutoScroll = True
        '
        '
        '
        Me.lbList.BackgroundStyle.Class = "ListBoxAdv"
        Me.lbList.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbList.CheckStateMember = Nothing
        Me.lbList.ContainerControlProcessDialogKey = True
        Me.lbList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbList.DragDropSupport = True
        Me.lbList.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbList.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.lbList.Location = New System.Drawing.Point(0, 52)
        Me.lbList.Name = "lbList"
        Me.lbList.Size = New System.Drawing.Size(482, 91)
        Me.lbList.TabIndex = 23
        Me.lbList.TabStop = False
        '
        'btnOk
        '
        Me.btnOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOk.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOk.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.tblpnl.SetColumn(Me.btnOk, 0)
        Me.btnOk.Location = New System.Drawing.Point(3, 301)
        Me.btnOk.Name = "btnOk"
        Me.tblpnl.SetRow(Me.btnOk, 2)
        Me.btnOk.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnOk.Size = New System.Drawing.Size(482, 23)
        Me.btnOk.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnOk.TabIndex = 25
        Me.btnOk.Text = "확인"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("맑은 고딕", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl1.ImageOptions.SvgImage = CType(resources.GetObject("LabelControl1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(482, 52)
        Me.LabelControl1.TabIndex = 26
        Me.LabelControl1.Text = "환자 분류 정보"
        '
        'Panel3
        '
        Me.tblpnl.SetColumn(Me.Panel3, 0)
        Me.Panel3.Controls.Add(Me.lbList)
        Me.Panel3.Controls.Add(Me.LabelControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.tblpnl.SetRow(Me.Panel3, 0)
        Me.Panel3.Size = New System.Drawing.Size(482, 143)
        Me.Panel3.TabIndex = 27
        '
        'tblpnl
        '
        Me.tblpnl.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 5.0!)})
        Me.tblpnl.Controls.Add(Me.Panel4)
        Me.tblpnl.Controls.Add(Me.btnOk)
        Me.tblpnl.Controls.Add(Me.Panel3)
        Me.tblpnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblpnl.Location = New System.Drawing.Point(3, 3)
        Me.tblpnl.Name = "tblpnl"
        Me.tblpnl.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 30.0!)})
        Me.tblpnl.Size = New System.Drawing.Size(488, 327)
        Me.tblpnl.TabIndex = 28
        '
        'Panel4
        '
        Me.tblpnl.SetColumn(Me.Panel4, 0)
        Me.Panel4.Controls.Add(Me.lbNmsg)
        Me.Panel4.Controls.Add(Me.LabelControl2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 152)
        Me.Panel4.Name = "Panel4"
        Me.tblpnl.SetRow(Me.Panel4, 1)
        Me.Panel4.Size = New System.Drawing.Size(482, 143)
        Me.Panel4.TabIndex = 28
        '
        'lbNmsg
        '
        Me.lbNmsg.AutoScroll = True
        '
        '
        '
        Me.lbNmsg.BackgroundStyle.Class = "ListBoxAdv"
        Me.lbNmsg.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbNmsg.ContainerControlProcessDialogKey = True
        Me.lbNmsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbNmsg.DragDropSupport = True
        Me.lbNmsg.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbNmsg.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.lbNmsg.Location = New System.Drawing.Point(0, 52)
        Me.lbNmsg.Name = "lbNmsg"
        Me.lbNmsg.Size = New System.Drawing.Size(482, 91)
        Me.lbNmsg.TabIndex = 23
        Me.lbNmsg.TabStop = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("맑은 고딕", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl2.ImageOptions.SvgImage = CType(resources.GetObject("LabelControl2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(482, 52)
        Me.LabelControl2.TabIndex = 26
        Me.LabelControl2.Text = "환자 자격 정보"
        '
        'frmWjBunryu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(494, 333)
        Me.Controls.Add(Me.tblpnl)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSideTop)
        Me.Controls.Add(Me.pnlSideRight)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmWjBunryu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "환자분류"
        Me.Panel3.ResumeLayout(False)
        CType(Me.tblpnl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tblpnl.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlSideTop As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents pnlSideRight As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lbList As DevComponents.DotNetBar.ListBoxAdv
    Friend WithEvents btnOk As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tblpnl As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lbNmsg As DevComponents.DotNetBar.ListBoxAdv
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel3 As Panel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
