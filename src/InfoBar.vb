''' <summary>
''' The one-line notice shown above the page when a pop-up is blocked. A click on it shows its
''' ContextMenuStrip, which holds the pop-up blocker's choices.
''' </summary>
Public Class InfoBar
    Inherits UserControl

    Private ReadOnly lblmessage As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft,
        .Text = "A pop-up was blocked. Click here for options..."}

    Public Sub New()
        Controls.Add(lblmessage)
        AddHandler lblmessage.Click, AddressOf ShowMenu
        AddHandler Click, AddressOf ShowMenu
    End Sub

    ''' <summary>
    ''' When set, the pop-up blocked sound plays each time the bar is shown.
    ''' </summary>
    Public Property PlaySound As Boolean

    Private Sub ShowMenu(ByVal sender As Object, ByVal e As EventArgs)
        If ContextMenuStrip IsNot Nothing Then ContextMenuStrip.Show(Me, New Point(0, Height))
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Visible AndAlso PlaySound Then My.Computer.Audio.Play(My.Resources.Windows_Pop_up_Blocked, AudioPlayMode.Background)
    End Sub
End Class
