Imports Word = Microsoft.Office.Interop.Word

''' <summary>
''' Each print as a user makes it: an employee's fields on NewUser, Print opened by its button, the
''' options ticked, the job's button clicked. Files land under Export\year\month beside the program.
''' </summary>
Public Class PrintTests
    Inherits ProgramTest
    Implements IDisposable

    ''' <summary>
    ''' The same name fills NewUser and is expected in file names, log text and document content.
    ''' </summary>
    Private Const Ten As String = "Lê Thị Hoa"

    ''' <summary>
    ''' The handlers read the templates from Application.StartupPath\Form and write under its
    ''' Export; under the test host that is the host's folder, so the templates go there first.
    ''' </summary>
    Shared Sub New()
        ' Export is cleared once per run, so the tests that check a file is absent see only this
        ' run's output.
        Dim ra = IO.Path.Combine(Application.StartupPath, "Export")
        If IO.Directory.Exists(ra) Then IO.Directory.Delete(ra, True)
        ' Copies the templates from the test assembly's folder, overwriting any older copies.
        My.Computer.FileSystem.CopyDirectory(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(PrintTests).Assembly.Location), "Form"),
                                             IO.Path.Combine(Application.StartupPath, "Form"), True)
    End Sub

    ''' <summary>
    ''' Fills every field that any print job reads, then opens Print from NewUser's button and
    ''' checks that it became visible.
    ''' </summary>
    Private Shared Function MoPrint() As Print
        Userlogin = "admin"
        Dim nv = Forms.NewUser
        nv.Show()
        nv.txt_masonv.Text = "09001"
        nv.txt_hovaten.Text = Ten
        nv.txt_ngaysinh.Text = "02/05/1995"
        nv.txt_cmnd.Text = "201234567"
        nv.txt_ngaycap.Text = "10/10/2015"
        nv.txt_noicap.Text = "CA Quảng Nam"
        nv.cb_chucvu.Text = "Nhân viên"
        nv.txt_luongthuviec.Text = "8000000"
        nv.txt_luongchinhthuc.Text = "9500000"
        nv.txt_luongbhxh.Text = "6500000"
        ' Dates are dd/MM/yyyy. This one gives the offer letter's folder, Export\2022\3.
        nv.txt_ngaythuviec.Text = "15/03/2022"
        ' Gives contract 1's folder, Export\2022\5.
        nv.txt_ngayhdld1.Text = "15/05/2022"
        nv.txt_sohdld1.Text = "HD-01"
        nv.cb_loaihdld1.Text = "1 năm"
        ' Gives contract 3's folder, Export\2025\5.
        nv.txt_ngayhdld3.Text = "15/05/2025"
        nv.txt_sohdld3.Text = "HD-03"
        nv.cb_loaihdld3.Text = "Không thời hạn"
        ' Gives the resignation's folder, Export\2025\6.
        nv.txt_ngaykethuc.Text = "20/06/2025"
        nv.txt_soqdnv.Text = "QD-07"
        nv.txt_sobank.Text = "0123456789"
        nv.txt_tenbank.Text = "Vietcombank"
        nv.btn_print.PerformClick()
        Dim f = Forms.Print
        Assert.True(f.Visible)
        Return f
    End Function

    ''' <summary>Ticks the file types, clicks the job's button and returns the message shown.</summary>
    Private Shared Function In_(nut As Func(Of Print, Button), docx As Boolean, pdf As Boolean, Optional thucnhan As Boolean = False) As String
        ' Each call reopens Print through NewUser, so no option carries over from an earlier call.
        Dim f = MoPrint()
        f.cb_docx.Checked = docx
        f.cb_pdf.Checked = pdf
        ' Both radio buttons are set, so exactly one amount is chosen: the actual salary when
        ' thucnhan is set, otherwise the BHXH amount.
        f.rd_thucnhan.Checked = thucnhan
        f.rd_bhxh.Checked = Not thucnhan
        Using hop As New MsgBoxes
            nut(f).PerformClick()
            Return hop.LastText()
        End Using
    End Function

    ''' <summary>Print and NewUser close after each test, so a later test opens them afresh.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes the class instance after each test, so this runs after each print.
        Forms.Print.Hide()
        Dong()
    End Sub

    Private Shared Function DuongDan(nam As Integer, thang As Integer, ten As String) As String
        ' The path has no extension, and the month is not zero-padded: CStr(3) gives "3", as in
        ' Export\2022\3.
        Return IO.Path.Combine(Application.StartupPath, "Export", CStr(nam), CStr(thang), ten & "_" & PrintTests.Ten)
    End Function

    Private Shared Function DaGhiLog(viec As String) As Boolean
        ' The expected Info starts with a space, like the text passed to LogAdd.
        SQL.AddParam("@info", " đã in " & viec & " cho NLĐ[09001]:" & Ten & " thành công!")
        SQL.ExecQuery("SELECT * FROM Log WHERE Username='admin' AND Info=@info;")
        Return SQL.RecordCount > 0
    End Function

    Private Shared Function CoChu(docx As String, chu As String) As Boolean
        ' Opens the file in a Word instance through interop and returns whether Find located the
        ' text.
        Return New Word.Application().Documents.Open(docx).Content.Find.Execute(FindText:=chu)
    End Function

    <Fact>
    Public Sub OfferLetterKeepsOnlyTheDocx()
        Dim tep = DuongDan(2022, 3, "Harbor View - Offer Letter")
        Dim msg = In_(Function(f) f.btn_print_offer, True, False)
        Assert.StartsWith("Đã in OFFER LETTER cho nhân viên " & Ten & " thành công!.File xuất ra lưu tại ", msg)
        Assert.EndsWith(".docx", msg)
        Assert.True(IO.File.Exists(tep & ".docx"))
        ' Only docx was ticked, so the pdf must not be kept.
        Assert.False(IO.File.Exists(tep & ".pdf"))
        Assert.True(CoChu(tep & ".docx", Ten))
        ' No placeholder is left unfilled.
        Assert.False(CoChu(tep & ".docx", "[FULLNAME]"))
        Assert.True(DaGhiLog("OFFER LETTER"))
    End Sub

    <Fact>
    Public Sub Contract1KeepsOnlyThePdf()
        Dim tep = DuongDan(2022, 5, "Lotus Garden - Offer Letter")
        Dim msg = In_(Function(f) f.btn_print_contact_1, False, True)
        ' Compares only the path after StartupPath, with slashes normalised on both sides, so the
        ' message's absolute prefix does not matter.
        Assert.EndsWith(tep.Replace("/", "\").Substring(Application.StartupPath.Length) & ".pdf", msg.Replace("/", "\"))
        Assert.False(IO.File.Exists(tep & ".docx"))
        Assert.True(IO.File.Exists(tep & ".pdf"))
        Assert.True(DaGhiLog("HĐLĐ lần 1"))
    End Sub

    <Fact>
    Public Sub Contract3KeepsBothAndNamesTheFolder()
        Dim tep = DuongDan(2025, 5, "Sample Resort - Offer Letter")
        Dim msg = In_(Function(f) f.btn_print_contact_3, True, True)
        ' With both types kept, the message ends with the folder rather than a file.
        Assert.EndsWith("\Export\2025\5", msg)
        Assert.True(IO.File.Exists(tep & ".docx"))
        Assert.True(IO.File.Exists(tep & ".pdf"))
        ' The contracts print the BHXH amount unless rd_thucnhan is chosen.
        Assert.True(CoChu(tep & ".docx", "6.500.000"))
        Assert.True(DaGhiLog("HĐLĐ Lần 3"))
    End Sub

    <Fact>
    Public Sub ResignationKeepsNoFile()
        Dim tep = DuongDan(2025, 6, "Maple Court - Resignation")
        ' With neither type ticked, the message carries no path and no file remains.
        Assert.Equal("Đã in QĐNV cho nhân viên " & Ten & " thành công!", In_(Function(f) f.btn_print_leave, False, False))
        Assert.False(IO.File.Exists(tep & ".docx"))
        Assert.False(IO.File.Exists(tep & ".pdf"))
        Assert.True(DaGhiLog("QĐNV"))
    End Sub

    <Fact>
    Public Sub SalaryPrintsTheChosenAmountInFiguresAndWords()
        ' The salary letter files under today's year and month, not under any of the employee's
        ' dates.
        Dim tep = DuongDan(Today.Year, Today.Month, "Harbor View - Salary")
        Dim msg = In_(Function(f) f.btn_print_salary, True, True, thucnhan:=True)
        Assert.Equal("Đã in XÁC NHẬN LƯƠNG cho nhân viên " & Ten & " thành công!.File xuất ra lưu tại " & Application.StartupPath & "\Export\" & Today.Year & "\" & Today.Month, msg)
        Assert.True(IO.File.Exists(tep & ".pdf"))
        ' The chosen actual salary, 9500000, appears grouped with dots and in words.
        Assert.True(CoChu(tep & ".docx", "9.500.000 đồng"))
        Assert.True(CoChu(tep & ".docx", "Chín triệu năm trăm nghìn đồng"))
        ' The BHXH amount, 6500000, must be absent because rd_thucnhan was chosen.
        Assert.False(CoChu(tep & ".docx", "6.500.000"))
        Assert.True(DaGhiLog("XÁC NHẬN LƯƠNG"))
    End Sub

    ''' <summary>
    ''' The date checks let year 0000 through, but no date has it: the handler names that error,
    ''' and the loading screen it started is gone.
    ''' </summary>
    <Theory>
    <InlineData("btn_print_offer", "txt_ngaythuviec")>
    <InlineData("btn_print_contact_1", "txt_ngayhdld1")>
    <InlineData("btn_print_contact_3", "txt_ngayhdld3")>
    <InlineData("btn_print_leave", "txt_ngaykethuc")>
    Public Sub AnUnreadableDateShowsItsOwnErrorAndEndsTheLoadingScreen(nut As String, truong As String)
        Dim f = MoPrint()
        Forms.NewUser.Controls.Find(truong, True).Single().Text = "15/03/0000"
        Using hop As New MsgBoxes
            DirectCast(f.Controls.Find(nut, True).Single(), Button).PerformClick()
            ' The message names the bad date itself.
            Assert.Contains("15/03/0000", hop.LastText())
        End Using
        ' The background work started by the click must have ended.
        Assert.False(lenh.IsAlive)
    End Sub

    <Theory>
    <InlineData("btn_print_offer", "txt_ngaythuviec", "Thông tin về lương thử việc, ngày thử việc, lương thử việc chưa cập nhật!")>
    <InlineData("btn_print_leave", "txt_ngaykethuc", "Thông tin về Họ tên nhân viên, ngày nghỉ việc, số quyết định nghỉ việc chưa được cập nhật !")>
    <InlineData("btn_print_salary", "txt_luongbhxh", "Thông tin về Họ tên nhân viên, lương chính thức, lương BHXH chưa được cập nhật !")>
    Public Sub MissingDataIsRefused(nut As String, truong As String, message As String)
        Dim f = MoPrint()
        ' With rd_bhxh chosen, the salary check reads txt_luongbhxh, which is blanked in one case.
        f.rd_bhxh.Checked = True
        Forms.NewUser.Controls.Find(truong, True).Single().Text = ""
        ' Log is emptied, so the count below shows that a refused print writes nothing.
        SQL.ExecQuery("DELETE FROM Log;")
        Using hop As New MsgBoxes
            DirectCast(f.Controls.Find(nut, True).Single(), Button).PerformClick()
            Assert.Equal(message, hop.LastText())
        End Using
        SQL.ExecQuery("SELECT * FROM Log;")
        Assert.Equal(0, SQL.RecordCount)
    End Sub
End Class
