''' <summary>
''' The logged-in user changes their password: the old one must match Login and the new one must be
''' typed twice alike.
''' </summary>
Public Class AccountManager
    Private Sub btn_doimatkhau_Click(sender As Object, e As EventArgs) Handles btn_doimatkhau.Click
        If txt_matkhaucu.Text = "" Or txt_matkhaumoi.Text = "" Then
            MsgBox("Vui lòng nhập mật khẩu cũ và mật khẩu mới!", MsgBoxStyle.Exclamation, "Đổi mật khẩu")
            Exit Sub
        End If
        If txt_matkhaumoi.Text <> txt_xacnhan.Text Then
            MsgBox("Mật khẩu xác nhận không khớp!", MsgBoxStyle.Exclamation, "Đổi mật khẩu")
            Exit Sub
        End If
        SQL.AddParam("@username", Userlogin)
        SQL.AddParam("@password", txt_matkhaucu.Text)
        SQL.AddParam("@newpass", txt_matkhaumoi.Text)
        ' The WHERE clause matches only when both the user and the old password agree, so a wrong
        ' old password updates no row and RETURNING yields no username.
        SQL.ExecQuery("UPDATE Login SET Password=@newpass WHERE Username=@username And Password=@password RETURNING Username;")
        If SQL.HasException(True) Then Exit Sub
        ' Any count other than one, including zero from a mismatch, is reported as a wrong old
        ' password.
        If SQL.RecordCount <> 1 Then
            MsgBox("Mật khẩu cũ không đúng!", MsgBoxStyle.Critical, "Đổi mật khẩu")
            Exit Sub
        End If
        MsgBox("Đổi mật khẩu thành công!", MsgBoxStyle.Information, "Đổi mật khẩu")
        ' Every failure path above exits earlier, leaving the form open with the typed text.
        Me.Close()
    End Sub
End Class
