''' <summary>
''' Exercises the login form and two sets of shared helpers. DangNhap fills and submits the shared
''' Login form. A correct pair must set Userlogin and Permisson, hide Login, show cPanel and list
''' this machine's address in IP_Online, while a wrong or empty pair leaves Login visible with a
''' message. SQLControlTests checks that AddParam values reach the next ExecQuery and that
''' HasException and RecordCount describe only the latest query. ModuleLoginRuleTests pins the
''' validation, number and spelling functions with tables of inputs and expected results.
''' </summary>
Public Class LoginTests
    Inherits ProgramTest
    Private Shared Function DangNhap(user As String, pass As String, hop As MsgBoxes) As Login
        Dim f = Forms.Login
        f.Show()
        f.txt_username.Text = user
        f.txt_password.Text = pass
        ' The form is returned so each test can check whether the login hid it or left it open.
        f.btn_login.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub RightPairOpensCPanelAndMarksThisMachineOnline()
        Using hop As New MsgBoxes
            Dim f = DangNhap("admin", "admin@123", hop)
            Try
                ' A successful login must raise no message box at all.
                Assert.Empty(hop.Texts)
                Assert.Equal("admin", Userlogin)
                Assert.True(Permisson)
                Assert.False(f.Visible)
                Assert.True(Forms.cPanel.Visible)
                ' Exactly one IP_Online row for this machine's address is expected, so the login
                ' must not leave duplicates.
                Assert.Equal(1, SQL.truyvan("SELECT ip FROM IP_Online WHERE ip = '" & GetIPAddress() & "'", SQL.DBCon).Rows.Count)
            Finally
                ' Closing the socket and hiding cPanel undo what the login started, before the
                ' next test runs.
                Forms.Chat.Closesocket()
                Forms.cPanel.Hide()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("admin", "sai", "Tên đăng nhập hoặc mật khẩu không đúng!")>
    <InlineData("", "admin@123", "Vui lòng nhập tên đăng nhập và mật khẩu!")>
    <InlineData("nhanvien", "", "Vui lòng nhập tên đăng nhập và mật khẩu!")>
    Public Sub WrongOrEmptyPairIsRefused(user As String, pass As String, message As String)
        ' Userlogin is cleared first, so the Null assertion shows that a refused login leaves it
        ' unset.
        Userlogin = Nothing
        Using hop As New MsgBoxes
            Dim f = DangNhap(user, pass, hop)
            Assert.Equal(message, hop.LastText())
            Assert.Null(Userlogin)
            Assert.True(f.Visible)
            f.Hide()
        End Using
    End Sub
End Class

Public Class SQLControlTests
    Inherits ProgramTest
    <Fact>
    Public Sub ParameterisedQueryReadsRows()
        SQL.AddParam("@khoi", "Khối Lụa")
        ' The parameter is added as @khoi but used as @KHOI, so this relies on the names matching
        ' regardless of case.
        SQL.ExecQuery("SELECT Distinct Bo_phan FROM Posion WHERE Khoi=@KHOI;")
        Assert.False(SQL.HasException())
        Assert.True(SQL.RecordCount > 0)
        ' RecordCount must equal the row count of the DBDT table the same query filled.
        Assert.Equal(SQL.RecordCount, SQL.DBDT.Rows.Count)
    End Sub

    <Fact>
    Public Sub BadQueryIsReportedByHasException()
        SQL.ExecQuery("SELECT * FROM Khong_co_bang;")
        Assert.True(SQL.HasException())
        ' A failed query leaves RecordCount at 0, and the good query after it clears HasException,
        ' so the flag reflects only the latest call.
        Assert.Equal(0, SQL.RecordCount)
        SQL.ExecQuery("SELECT 1;")
        Assert.False(SQL.HasException())
    End Sub
End Class

Public Class ModuleLoginRuleTests
    Inherits ProgramTest
    <Theory>
    <InlineData("29/02/2024", True)>
    <InlineData("29/02/1900", False)>
    <InlineData("31/04/2021", False)>
    <InlineData("31/12/2021", True)>
    <InlineData("01/13/2021", False)>
    Public Sub CheckdateKnowsMonthLengthsAndLeapYears(ngay As String, ok As Boolean)
        ' Dates are read day first. A 29th of February passes in 2024, which divides by 4, and
        ' fails in 1900, which divides by 100 but not by 400. April has no 31st, and month 13
        ' fails.
        Assert.Equal(ok, checkdate(ngay))
    End Sub

    <Theory>
    <InlineData("0981234567", True)>
    <InlineData("098123456", False)>
    <InlineData("0121234567", False)>
    <InlineData("0591234567", True)>
    Public Sub ChecksdtTakesListedPrefixesOfTenDigits(sdt As String, ok As Boolean)
        ' Only ten-digit numbers with listed prefixes pass: 098 and 059 pass, 012 fails, and nine
        ' digits fail.
        Assert.Equal(ok, checksdt(sdt))
    End Sub

    <Theory>
    <InlineData("an.nguyen@congty.vn", True)>
    <InlineData("an.nguyen@congty", False)>
    <InlineData("an.nguyen.congty.vn", False)>
    Public Sub CheckemailNeedsAtAndDot(email As String, ok As Boolean)
        Assert.Equal(ok, checkemail(email))
    End Sub

    <Fact>
    Public Sub LoclaysoKeepsDigitsOnly()
        ' Every non-digit is dropped and the rest read as a number: NV-0123 gives 123, dotted
        ' thousands give 15000000, and no digits give 0.
        Assert.Equal(123, loclayso("NV-0123"))
        Assert.Equal(15000000, loclayso("15.000.000"))
        Assert.Equal(0, loclayso("không"))
    End Sub

    <Theory>
    <InlineData("150000", "Một trăm năm mươi nghìn ")>
    <InlineData("1250000", "Một triệu hai trăm năm mươi nghìn ")>
    <InlineData("21", "Hai mươi mốt ")>
    <InlineData("105", "Một trăm linh năm ")>
    <InlineData("12000000", "Mười hai triệu ")>
    <InlineData("15", "Mười lăm ")>
    <InlineData("5", "Năm ")>
    Public Sub VNDSpellsAmounts(so As String, chu As String)
        ' Each spelling ends with a space; 105 uses linh for the empty tens place, and a final one
        ' or five after a tens word becomes mốt or lăm.
        Assert.Equal(chu, VND(so))
    End Sub

    <Fact>
    Public Sub RemoveUnicodeDropsMarks()
        Assert.Equal("Da Nang", RemoveUnicode("Đà Nẵng"))
    End Sub
End Class
