Public Class NoticeTests
    Inherits ProgramTest

    Private Shared Function ChoPopup() As Notice
        For i = 1 To 100
            Dim popup = Application.OpenForms.OfType(Of Notice)().FirstOrDefault(Function(f) f.Visible)
            If popup IsNot Nothing Then Return popup
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub LogAddReachesThePopUpThroughTheListener()
        SQL.ExecQuery("DELETE FROM IP_Online;")
        SQL.AddParam("@ip", GetIPAddress())
        SQL.ExecQuery("INSERT INTO IP_Online (ip) VALUES (@ip);")
        Assert.Equal("127.0.0.1", GetIPAddress())
        Forms.Chat.Startlisten()
        Try
            LogAdd("admin", " đã thêm mới NLĐ[99901]:Thử Thông Báo thành công!")
            Dim popup = ChoPopup()
            Assert.NotNull(popup)
            popup.Invoke(Sub()
                             Assert.Equal(".:THÔNG BÁO:.", popup.lb_title.Text)
                             Assert.Equal("[admin] đã thêm mới NLĐ[99901]:Thử Thông Báo thành công!", popup.RichTextBox1.Text)
                             popup.Close()
                         End Sub)
            Assert.Equal(1, SQL.truyvan("SELECT * FROM Log WHERE Username = 'admin' AND Info LIKE '%Thử Thông Báo%'", SQL.DBCon).Rows.Count)
        Finally
            Forms.Chat.Closesocket()
            SQL.ExecQuery("DELETE FROM IP_Online;")
        End Try
    End Sub
End Class

Public Class AccountManagerTests
    Inherits ProgramTest

    Private Shared Function DoiMatKhau(cu As String, moi As String, xacnhan As String, hop As MsgBoxes) As String
        Dim f = Forms.AccountManager
        f.Show()
        f.txt_matkhaucu.Text = cu
        f.txt_matkhaumoi.Text = moi
        f.txt_xacnhan.Text = xacnhan
        f.btn_doimatkhau.PerformClick()
        Return hop.LastText()
    End Function

    Private Shared Function DungMatKhau(pass As String) As Boolean
        SQL.AddParam("@password", pass)
        SQL.ExecQuery("SELECT * FROM Login WHERE Username='nhanvien' And Password=@password;")
        Return SQL.RecordCount = 1
    End Function

    <Fact>
    Public Sub ChangedPasswordReplacesTheOldOne()
        Userlogin = "nhanvien"
        Using hop As New MsgBoxes
            Assert.Equal("Đổi mật khẩu thành công!", DoiMatKhau("nhanvien@123", "moi@456", "moi@456", hop))
        End Using
        Assert.True(DungMatKhau("moi@456"))
        Assert.False(DungMatKhau("nhanvien@123"))
        SQL.ExecQuery("UPDATE Login SET Password='nhanvien@123' WHERE Username='nhanvien';")
    End Sub

    <Theory>
    <InlineData("sai", "moi@456", "moi@456", "Mật khẩu cũ không đúng!")>
    <InlineData("nhanvien@123", "moi@456", "khac", "Mật khẩu xác nhận không khớp!")>
    Public Sub WrongOldPasswordOrMismatchIsRefused(cu As String, moi As String, xacnhan As String, message As String)
        Userlogin = "nhanvien"
        Using hop As New MsgBoxes
            Assert.Equal(message, DoiMatKhau(cu, moi, xacnhan, hop))
        End Using
        Assert.True(DungMatKhau("nhanvien@123"))
        Forms.AccountManager.Close()
    End Sub
End Class
