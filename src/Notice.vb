''' <summary>
''' The pop-up that Notice_Run fills and shows in the corner of the screen.
''' </summary>
Public Class Notice
    Private Sub Notice_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim man As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Location = New Point(man.Right - Me.Width - 10, man.Bottom - Me.Height - 10)
    End Sub
End Class
