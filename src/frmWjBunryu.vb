''' <summary>
''' Shows two string lists in separate rows of a table panel and hides the row of any empty list.
''' The form closes itself on OK, on Escape, or five seconds after loading through a timer that
''' fires once.
''' </summary>
Public Class frmWjBunryu

    Sub New(ListBunryu As List(Of String), nmsgList As List(Of String))
        InitializeComponent()
        ListBunryu.ForEach(Sub(x) lbList.Items.Add(x))
        nmsgList.ForEach(Sub(x) lbNmsg.Items.Add(x))
        Dim hasList = ListBunryu.Count > 0
        Dim hasNmsg = nmsgList.Count > 0

        ' Each row shows only if its list has items, and the form grows by 200 only when both rows
        ' show.
        Me.tblpnl.Rows(0).Visible = hasList
        Me.tblpnl.Rows(1).Visible = hasNmsg
        If hasList Then
            If hasNmsg Then
                Me.Height = Me.Height + 200
            End If
        End If
    End Sub

    Private WithEvents Timer As New Timer

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    Private Sub frmWjBunryu_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stopping and disposing the timer on close keeps a late Tick from calling Close again.
        Timer.Stop()
        Timer.Dispose()
        MyBase.Dispose()
    End Sub

    Private Sub frmWjBunryu_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmWjBunryu_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The interval is in milliseconds, so 5000 gives the five-second auto-close.
        Timer.Interval = 5000
        Timer.Start()
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        ' Stopping first keeps Tick from firing again while Close runs.
        Timer.Stop()
        Timer.Enabled = False
        Me.Close()
    End Sub
End Class
