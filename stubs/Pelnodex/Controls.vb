' Stand-in for the maker's pelnodexControls library (UserFlyOutPanel, WebAPI), which can't be had here.
Namespace pelnodexControls

    ''' <summary>A panel that pops up beside TargetControl when it is clicked, and hides when clicked again.</summary>
    Public Class UserFlyOutPanel
        Inherits Panel

        Private _target As Control

        Public Property TargetControl As Control
            Get
                Return _target
            End Get
            Set(value As Control)
                If _target IsNot Nothing Then RemoveHandler _target.Click, AddressOf TargetClicked
                _target = value
                If _target IsNot Nothing Then AddHandler _target.Click, AddressOf TargetClicked
            End Set
        End Property

        Public Sub New()
            BorderStyle = BorderStyle.FixedSingle
        End Sub

        Private Sub TargetClicked(sender As Object, e As EventArgs)
            Visible = Not Visible
            If Visible Then
                BringToFront()
                Focus()
            End If
        End Sub
    End Class

    ''' <summary>The maker's web API helpers; nothing of them is called by the dialogs.</summary>
    Public NotInheritable Class WebAPI
    End Class

End Namespace
