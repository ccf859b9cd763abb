''' <summary>
''' Checks a user against the Login table. A right pair sets Userlogin and Permisson, records this
''' machine in IP_Online, starts the notice listener and opens cPanel.
''' </summary>
Public Class Login
    Private Sub btn_login_Click(sender As Object, e As EventArgs) Handles btn_login.Click
        If txt_username.Text = "" Or txt_password.Text = "" Then
            MsgBox("Vui lòng nhập tên đăng nhập và mật khẩu!", MsgBoxStyle.Exclamation, "Đăng nhập")
            Exit Sub
        End If
        SQL.AddParam("@username", txt_username.Text)
        SQL.AddParam("@password", txt_password.Text)
        SQL.ExecQuery("SELECT * FROM Login WHERE Username=@username And Password=@password;")
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount <> 1 Then
            MsgBox("Tên đăng nhập hoặc mật khẩu không đúng!", MsgBoxStyle.Critical, "Đăng nhập")
            Exit Sub
        End If
        Userlogin = SQL.DBDT.Rows(0)("Username").ToString
        Permisson = CBool(SQL.DBDT.Rows(0)("Admin"))
        SQL.AddParam("@ip", GetIPAddress())
        SQL.ExecQuery("DELETE FROM IP_Online WHERE ip=@ip;")
        SQL.AddParam("@ip", GetIPAddress())
        SQL.ExecQuery("INSERT INTO IP_Online (ip) VALUES (@ip);")
        Chat.Startlisten()
        txt_password.Clear()
        Me.Hide()
        cPanel.Show()
    End Sub

    Private Sub Login_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Start.Close()
    End Sub
End Class
