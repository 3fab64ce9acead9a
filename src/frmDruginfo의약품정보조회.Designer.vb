<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDruginfo의약품정보조회
    Inherits DevComponents.DotNetBar.OfficeForm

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
    '이 프로시저는 Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDruginfo의약품정보조회))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.OptDrug7 = New System.Windows.Forms.RadioButton()
        Me.OptDrug6 = New System.Windows.Forms.RadioButton()
        Me.OptDrug5 = New System.Windows.Forms.RadioButton()
        Me.OptDrug4 = New System.Windows.Forms.RadioButton()
        Me.OptDrug3 = New System.Windows.Forms.RadioButton()
        Me.OptDrug2 = New System.Windows.Forms.RadioButton()
        Me.OptDrug1 = New System.Windows.Forms.RadioButton()
        Me.OptDrug0 = New System.Windows.Forms.RadioButton()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.chromeMediInfo = New CefSharp.WinForms.ChromiumWebBrowser()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.Controls.Add(Me.OptDrug7)
        Me.PanelEx1.Controls.Add(Me.OptDrug6)
        Me.PanelEx1.Controls.Add(Me.OptDrug5)
        Me.PanelEx1.Controls.Add(Me.OptDrug4)
        Me.PanelEx1.Controls.Add(Me.OptDrug3)
        Me.PanelEx1.Controls.Add(Me.OptDrug2)
        Me.PanelEx1.Controls.Add(Me.OptDrug1)
        Me.PanelEx1.Controls.Add(Me.OptDrug0)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(980, 29)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 274
        Me.PanelEx1.Visible = False
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdExit.Location = New System.Drawing.Point(902, 3)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 23)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdExit.TabIndex = 8
        Me.cmdExit.Text = "종료"
        '
        'OptDrug7
        '
        Me.OptDrug7.AutoSize = True
        Me.OptDrug7.Location = New System.Drawing.Point(530, 6)
        Me.OptDrug7.Name = "OptDrug7"
        Me.OptDrug7.Size = New System.Drawing.Size(74, 16)
        Me.OptDrug7.TabIndex = 7
        Me.OptDrug7.TabStop = True
        Me.OptDrug7.Text = "OptDrug7"
        Me.OptDrug7.UseVisualStyleBackColor = True
        '
        'OptDrug6
        '
        Me.OptDrug6.AutoSize = True
        Me.OptDrug6.Location = New System.Drawing.Point(456, 6)
        Me.OptDrug6.Name = "OptDrug6"
        Me.OptDrug6.Size = New System.Drawing.Size(74, 16)
        Me.OptDrug6.TabIndex = 6
        Me.OptDrug6.TabStop = True
        Me.OptDrug6.Text = "OptDrug6"
        Me.OptDrug6.UseVisualStyleBackColor = True
        '
        'OptDrug5
        '
        Me.OptDrug5.AutoSize = True
        Me.OptDrug5.Location = New System.Drawing.Point(382, 6)
        Me.OptDrug5.Name = "OptDrug5"
        Me.OptDrug5.Size = New System.Drawing.Size(74, 16)
        Me.OptDrug5.TabIndex = 5
        Me.OptDrug5.TabStop = True
        Me.OptDrug5.Text = "OptDrug5"
        Me.OptDrug5.UseVisualStyleBackColor = True
        '
        'OptDrug4
        '
        Me.OptDrug4.AutoSize = True
        Me.OptDrug4.Location = New System.Drawing.Point(308, 6)
        Me.OptDrug4.Name = "OptDrug4"
        Me.OptDrug4.Size = New System.Drawing.Size(74, 16)
        Me.OptDrug4.TabIndex = 4
        Me.OptDrug4.TabStop = True
        Me.OptDrug4.Text = "OptDrug4"
        Me.OptDrug4.UseVisualStyleBackColor = True
        '
        'OptDrug3
        '
        Me.OptDrug3.AutoSize = True
        Me.OptDrug3.Location = New System.Drawing.Point(234, 6)
        Me.OptDrug3.Name = "OptDrug3"
        Me.OptDrug3.Size = New System.Drawing.Size(74, 16)
        Me.OptDrug3.TabIndex = 3
        Me.OptDrug3.TabStop = True
        Me.OptDrug3.Text = "OptDrug3"
        Me.OptDrug3.UseVisualStyleBackColor = True
        '
        'OptDrug2
        '
        Me.OptDrug2.AutoSize = True
        Me.OptDrug2.Location = New System.Drawing.Point(160, 6)
        Me.OptDrug2.Name = "OptDrug2"
        Me.OptDrug2.Size = New System.Drawing.Size(74, 16)
        Me.OptDrug2.TabIndex = 2
        Me.OptDrug2.TabStop = True
        Me.OptDrug2.Text = "OptDrug2"
        Me.OptDrug2.UseVisualStyleBackColor = True
        '
        'OptDrug1
        '
        Me.OptDrug1.AutoSize = True
        Me.OptDrug1.Location = New System.Drawing.Point(86, 6)
        Me.OptDrug1.Name = "OptDrug1"
        Me.OptDrug1.Size = New System.Drawing.Size(74, 16)
        Me.OptDrug1.TabIndex = 1
        Me.OptDrug1.TabStop = True
        Me.OptDrug1.Text = "OptDrug1"
        Me.OptDrug1.UseVisualStyleBackColor = True
        '
        'OptDrug0
        '
        Me.OptDrug0.AutoSize = True
        Me.OptDrug0.Location = New System.Drawing.Point(12, 6)
        Me.OptDrug0.Name = "OptDrug0"
        Me.OptDrug0.Size = New System.Drawing.Size(74, 16)
        Me.OptDrug0.TabIndex = 0
        Me.OptDrug0.TabStop = True
        Me.OptDrug0.Text = "OptDrug0"
        Me.OptDrug0.UseVisualStyleBackColor = True
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx2.Controls.Add(Me.chromeMediInfo)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 29)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(980, 879)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 278
        '
        'chromeMediInfo
        '
        Me.chromeMediInfo.ActivateBrowserOnCreation = True
        Me.chromeMediInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chromeMediInfo.Location = New System.Drawing.Point(0, 0)
        Me.chromeMediInfo.Name = "chromeMediInfo"
        Me.chromeMediInfo.Size = New System.Drawing.Size(980, 879)
        Me.chromeMediInfo.TabIndex = 0
        '
        'frmDruginfo의약품정보조회
        '
        Me.ClientSize = New System.Drawing.Size(980, 908)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frmDruginfo의약품정보조회"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DrugInfo 의약품정보조회"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.PanelEx2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents OptDrug7 As RadioButton
    Friend WithEvents OptDrug6 As RadioButton
    Friend WithEvents OptDrug5 As RadioButton
    Friend WithEvents OptDrug4 As RadioButton
    Friend WithEvents OptDrug3 As RadioButton
    Friend WithEvents OptDrug2 As RadioButton
    Friend WithEvents OptDrug1 As RadioButton
    Friend WithEvents OptDrug0 As RadioButton
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chromeMediInfo As CefSharp.WinForms.ChromiumWebBrowser
End Class
