''' <summary>
''' The control panel after login: opens the staff screen and the uniform store.
''' </summary>
Public Class cPanel
    Private Sub btn_nhansu_Click(sender As Object, e As EventArgs) Handles btn_nhansu.Click
        NewUser.Show()
    End Sub

    Private Sub btn_dongphuc_Click(sender As Object, e As EventArgs) Handles btn_dongphuc.Click
        UniForm.Show()
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub cPanel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        checkclose()
    End Sub
End Class
