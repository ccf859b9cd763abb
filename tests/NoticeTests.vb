''' <summary>
''' Drives the program's notice pop-ups and the password change the way a user triggers them.
''' KhiDangNghe lists this machine in IP_Online and starts the Chat listener around a job, and
''' always undoes both. ChoPopup then pumps the message loop until a Notice shows the expected text,
''' so what the listener receives can reach the pop-up on this thread. AccountManagerTests fills
''' AccountManager's boxes, reads the answer through MsgBoxes and checks the Login table directly.
''' These tests share the SQL object, the IP_Online and Log tables and the default form instances,
''' so each test restores what it changes.
''' </summary>
Public Class NoticeTests
    Inherits ProgramTest

    ''' <summary>
    ''' Lists this machine in IP_Online and listens, as Login does, while the job runs; the notices
    ''' come to this thread, as they come to the program's UI thread.
    ''' </summary>
    Private Shared Sub KhiDangNghe(viec As Action)
        ' IP_Online is emptied first, so the row inserted next is the only listed machine.
        SQL.ExecQuery("DELETE FROM IP_Online;")
        SQL.AddParam("@ip", GetIPAddress())
        SQL.ExecQuery("INSERT INTO IP_Online (ip) VALUES (@ip);")
        ' The row above points at the listener only if this machine's address is loopback.
        Assert.Equal("127.0.0.1", GetIPAddress())
        ' The listener starts before the job, so notices sent during the job have somewhere to
        ' arrive.
        Forms.Chat.Startlisten()
        Try
            viec()
        Finally
            ' Closing happens even when the job throws, so a failing test leaves no listener open
            ' for the next one.
            Forms.Chat.Closesocket()
            SQL.ExecQuery("DELETE FROM IP_Online;")
            ' ToList copies OpenForms first, because closing a form removes it from that
            ' collection while it is being enumerated.
            Application.OpenForms.OfType(Of Notice)().ToList().ForEach(Sub(p) p.Close())
        End Try
    End Sub

    ''' <summary>Lets the program handle what came in until the pop-up shows the text.</summary>
    Private Shared Function ChoPopup(noidung As String) As Notice
        ' Polls 100 times, 100 ms apart, so about ten seconds; DoEvents lets the UI thread process
        ' what arrived. On timeout it returns Nothing and the caller's NotNull fails.
        For i = 1 To 100
            Application.DoEvents()
            ' A pop-up counts only if it is visible and its text matches exactly, so a hidden or
            ' stale Notice is ignored.
            Dim popup = Application.OpenForms.OfType(Of Notice)().FirstOrDefault(Function(f) f.Visible AndAlso f.RichTextBox1.Text = noidung)
            If popup IsNot Nothing Then Return popup
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub LogAddReachesThePopUpThroughTheListener()
        KhiDangNghe(Sub()
                        LogAdd("admin", " đã thêm mới NLĐ[99901]:Thử Thông Báo thành công!")
                        ' The shown text is the user in brackets followed by the info that LogAdd
                        ' was given, whose leading space is kept.
                        Dim popup = ChoPopup("[admin] đã thêm mới NLĐ[99901]:Thử Thông Báo thành công!")
                        Assert.NotNull(popup)
                        Assert.Equal(".:THÔNG BÁO:.", popup.lb_title.Text)
                        ' Exactly one Log row proves that the same call both logs and notifies.
                        Assert.Equal(1, SQL.truyvan("SELECT * FROM Log WHERE Username = 'admin' AND Info LIKE '%Thử Thông Báo%'", SQL.DBCon).Rows.Count)
                    End Sub)
    End Sub

    ''' <summary>A chat message pops up while Chat is hidden, only where the settings say NoticeChat=1.</summary>
    <Fact>
    Public Sub AChatMessagePopsUpOnlyWithNoticeChatSet()
        Notice_Run("admin", "Chào cả nhà", 0)
        Assert.True(Forms.Notice.Visible)
        Forms.Notice.Close()
        ' The settings object in use is kept so the Finally block can put it back.
        Dim caidat = SQL.objIniFile
        Dim tep = IO.Path.GetTempFileName()
        ' The file has only the section header, so NoticeChat is absent and the pop-up must stay
        ' hidden.
        IO.File.WriteAllText(tep, "[RalreMex]" & vbLf)
        SQL.objIniFile = New clsINI(tep)
        Try
            Notice_Run("admin", "Chào cả nhà", 0)
            Assert.DoesNotContain(Application.OpenForms.OfType(Of Notice)(), Function(p) p.Visible)
        Finally
            SQL.objIniFile = caidat
            IO.File.Delete(tep)
        End Try
    End Sub

    ''' <summary>
    ''' CheckIPOnline keeps a listed machine whose listener answers and drops one whose port is
    ''' closed. "localhost" lists this machine under another name than its own address.
    ''' </summary>
    <Fact>
    Public Sub CheckIPOnlineDropsAMachineThatDoesNotListen()
        ' Worked case: with the listener up, the row stays (1); with no listener, it is dropped
        ' (0).
        For Each nghe In {True, False}
            SQL.AddParam("@ip", "localhost")
            SQL.ExecQuery("DELETE FROM IP_Online; INSERT INTO IP_Online (ip) VALUES (@ip);")
            If nghe Then Forms.Chat.Startlisten()
            CheckIPOnline()
            Forms.Chat.Closesocket()
            Assert.Equal(If(nghe, 1, 0), SQL.truyvan("SELECT * FROM IP_Online", SQL.DBCon).Rows.Count)
        Next
        SQL.ExecQuery("DELETE FROM IP_Online;")
    End Sub

    <Fact>
    Public Sub SavesInARowRefillOnePopUp()
        ' Removes the three ids beforehand, so each save adds a new record.
        Xoa("93101", "93102", "93103")
        KhiDangNghe(Sub()
                        Using hop As New MsgBoxes
                            Dim f = MoManHinh()
                            Try
                                For Each ma In {"93101", "93102", "93103"}
                                    f.cb_infofake.Checked = True
                                    f.txt_hovaten.Text = "Thử Liên Tiếp"
                                    f.txt_masonv.Text = ma
                                    f.btn_AddNew.PerformClick()
                                    ' Each save must report success before the next one starts.
                                    Assert.Equal("Đã thêm nhân viên thành công!", hop.LastText())
                                Next
                                Assert.NotNull(ChoPopup("[admin] đã thêm mới NLĐ[93103]:Thử Liên Tiếp thành công!"))
                                ' Three notices arrived, yet only one Notice form exists: later
                                ' notices refill it.
                                Assert.Single(Application.OpenForms.OfType(Of Notice)())
                                For Each ma In {"93101", "93102", "93103"}
                                    ' One DataWork row per id means no save was repeated.
                                    Assert.Equal(1, Dem("DataWork", ma))
                                Next
                            Finally
                                f.cb_infofake.Checked = False
                                Dong()
                            End Try
                        End Using
                    End Sub)
    End Sub
End Class

Public Class AccountManagerTests
    Inherits ProgramTest

    ''' <summary>
    ''' The caller's MsgBoxes must exist before the click, because the handler ends in a modal
    ''' message box.
    ''' </summary>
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
        ' Exactly one matching Login row means the given password is the current one.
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
        ' Puts the original password back with SQL, so other tests still log in as nhanvien.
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
        ' After a refusal the original password must still work.
        Assert.True(DungMatKhau("nhanvien@123"))
        Forms.AccountManager.Close()
    End Sub
End Class
