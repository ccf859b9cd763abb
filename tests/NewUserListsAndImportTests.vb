Imports System.IO.Compression
Imports System.Reflection

''' <summary>
''' The staff screen as cPanel opens it: the two staff lists and the name search in List_Find, the
''' return of a resigned employee, the next contract and decision numbers, and the import of
''' positions from an Excel file. Codes 94xxx belong to these tests.
''' </summary>
Public Class NewUserListsAndImportTests
    Inherits ProgramTest

    ''' <summary>A row with what the form needs to load it and to pass the required-field check.</summary>
    Private Shared Sub Them(bang As String, ma As String, hoten As String, Optional cot As String = "Url_Avatar", Optional giatri As Object = "")
        ' Xoa first clears the code from every table, so a rerun cannot leave it in the other
        ' table or insert it twice.
        Xoa(ma)
        SQL.AddParam("@ma", ma)
        SQL.AddParam("@hoten", hoten)
        ' Phone and email are derived from the code: the phone is 09810 followed by the five-digit
        ' code, ten digits in all, so each test code gets values no other row uses.
        SQL.AddParam("@sdt", "09810" & ma)
        SQL.AddParam("@email", ma & "@congty.vn")
        ' cot and giatri add one extra column per call. By default Url_Avatar receives an empty
        ' string; callers pass a contract number, a decision number or an end date instead.
        SQL.AddParam("@giatri", giatri)
        ' Either DataWork or Resigned is passed as bang, so both tables must have every column
        ' listed here.
        SQL.ExecQuery("INSERT INTO " & bang & " (Maso_NV, Hoten, Ngaysinh, So_dien_thoai, Email, Thuockhoi, Bophan, Chucvu, Nop_CMND, Nop_Vanbang, Luong_thuviec, Luong_chinhthuc, Luong_BHXH, " & cot & ") VALUES (@ma, @hoten, '1991-04-02', @sdt, @email, N'Khối Resort', N'Lễ tân', N'Nhân viên Lễ tân', false, false, 0, 0, 0, @giatri);")
    End Sub

    Private Shared Function MaTrongDanhSach(f As NewUser) As String()
        ' The list must be bound to a DataTable with a Maso_NV column for this to read its codes.
        Return CType(f.List_Find.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("Maso_NV").ToString).ToArray()
    End Function

    Private Shared Function ThangNay() As String
        ' No zero padding is added: year 2024 month 3 gives 2024-3-, which must match the prefix
        ' the program gives contract and decision numbers.
        Return Today.Year & "-" & Today.Month & "-"
    End Function

    <Fact>
    Public Sub ListsShowCurrentOrResignedStaffAndHideOnLeave()
        Them("DataWork", "94001", "Võ Thị Hạnh")
        Them("Resigned", "94002", "Khổng Minh Triết")
        Using hop As New MsgBoxes
            Dim f = MoManHinh()
            Try
                ' The current-staff list holds DataWork codes only, and the resigned list holds
                ' Resigned codes only.
                f.btn_dshienco.PerformClick()
                Assert.True(f.List_Find.Visible)
                Assert.Contains("94001", MaTrongDanhSach(f))
                Assert.DoesNotContain("94002", MaTrongDanhSach(f))
                Assert.Equal("Họ và tên", f.List_Find.Columns(1).HeaderText)
                f.btn_dsnghiviec.PerformClick()
                Assert.Contains("94002", MaTrongDanhSach(f))
                Assert.DoesNotContain("94001", MaTrongDanhSach(f))
                ' OnMouseLeave is protected, so reflection raises it as the pointer leaving the
                ' list would; the list then hides.
                GetType(Control).GetMethod("OnMouseLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.List_Find, {EventArgs.Empty})
                Assert.False(f.List_Find.Visible)
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FindByNameLooksAmongResignedAfterYes()
        Them("DataWork", "94003", "Võ Thị Hạnh")
        Them("Resigned", "94004", "Khổng Minh Triết")
        ' Yes answers the question asked when a name is not among current staff, letting the
        ' search go on to Resigned.
        Using hop As New MsgBoxes With {.Answer = DialogResult.Yes}
            Dim f = MoManHinh()
            Try
                ' An empty name is refused and the list stays hidden.
                f.btn_find_hoten.PerformClick()
                Assert.Equal("Họ và tên chưa nhập. Vui lòng kiểm tra lại!", hop.LastText())
                Assert.False(f.List_Find.Visible)
                ' A part of the full name is enough to match.
                f.txt_hovaten.Text = "Thị Hạnh"
                f.btn_find_hoten.PerformClick()
                Assert.Contains("94003", MaTrongDanhSach(f))
                f.txt_hovaten.Text = "Minh Triết"
                f.btn_find_hoten.PerformClick()
                ' A name held only in Resigned first brings the notice about the current list,
                ' then the resigned code is listed after the Yes reply.
                Assert.StartsWith("Không tìm thấy thông tin nhân viên trong danh sách hiện tại", hop.LastText())
                Assert.Contains("94004", MaTrongDanhSach(f))
                f.txt_hovaten.Text = "Không Ai Tên Này"
                f.btn_find_hoten.PerformClick()
                ' A name found in neither table ends with its own message.
                Assert.Equal("Họ và tên này không tồn tại trong hệ thống!", hop.LastText())
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ReturnToWorkMovesRowFromResigned()
        Them("Resigned", "94005", "Lý Thị Xuân", "Ngayketthuc", New Date(2024, 12, 31))
        Using hop As New MsgBoxes With {.Answer = DialogResult.Yes}
            Dim f = MoManHinh()
            Try
                f.txt_masonv.Text = "94005"
                f.btn_find_masonv.PerformClick()
                ' Loading a Resigned code shows btn_in, the button that moves the employee back to
                ' work.
                Assert.True(f.btn_in.Visible)
                ' Clearing the phone shows that the move back still applies the required-field
                ' check.
                f.txt_sdt.Clear()
                f.btn_in.PerformClick()
                Assert.Equal("Vui lòng nhập đầy đủ các mục (*)!", hop.LastText())
                f.txt_sdt.Text = "0981094005"
                f.btn_in.PerformClick()
                Assert.StartsWith("Bạn đã chuyển nhân viên Lý Thị Xuân (94005) sang trạng thái đang làm việc", hop.LastText())
                ' After the move the code must sit in exactly one table: one row in DataWork and
                ' none in Resigned.
                Assert.Equal(1, Dem("DataWork", "94005"))
                Assert.Equal(0, Dem("Resigned", "94005"))
                SQL.ExecQuery("SELECT Info FROM Log ORDER BY Time DESC LIMIT 1;")
                Assert.Contains("NLĐ[94005]:Lý Thị Xuân sang đang làm việc", SQL.DBDT.Rows(0)(0).ToString)
                ' The form then resets to add mode with an empty code box.
                Assert.Equal("", f.txt_masonv.Text)
                Assert.Equal("Thêm mới", f.Label_trangthai.Text)
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub NextContractAndDecisionNumbersFollowTheHighestThisMonth()
        ' Each highest number is seeded in a different table: HD907 in DataWork's So_HDLD2 and
        ' QD909 in Resigned's So_QDNV. The expected next numbers, HD908 and QD910, are each one
        ' higher.
        Them("DataWork", "94006", "Võ Thị Hạnh", "So_HDLD2", ThangNay() & "HD907")
        Them("Resigned", "94007", "Khổng Minh Triết", "So_QDNV", ThangNay() & "QD909")
        Using hop As New MsgBoxes
            Dim f = MoManHinh()
            Try
                f.txt_masonv.Text = "94006"
                f.btn_find_masonv.PerformClick()
                ' The contract button refuses until a contract round is chosen; choosing Lần 3
                ' sends the new number to txt_sohdld3.
                f.btn_gethdld.PerformClick()
                Assert.Equal("Vui lòng chọn lần HĐLĐ trước khi lấy số!", hop.LastText())
                f.cb_lanhdld.SelectedIndex = f.cb_lanhdld.FindStringExact("Lần 3")
                f.btn_gethdld.PerformClick()
                Assert.Equal(ThangNay() & "HD908", f.txt_sohdld3.Text)
                f.btn_getqdnv.PerformClick()
                Assert.Equal(ThangNay() & "QD910", f.txt_soqdnv.Text)
            Finally
                Dong()
            End Try
        End Using
    End Sub

    ''' <summary>A workbook of one sheet, its cells as inline strings: enough for ExcelDataReader.</summary>
    Private Shared Sub TaoExcel(tep As String, ParamArray dong()() As String)
        ' The cell reference is a letter from code 65 + c, so c = 0 gives A and c = 3 gives D,
        ' followed by the 1-based row; inline strings need no shared-strings part.
        Dim o = Function(r As Integer, c As Integer, v As String) "<c r=""" & ChrW(65 + c) & r & """ t=""inlineStr""><is><t>" & v & "</t></is></c>"
        ' Select's row index is 0-based, so the first array, the header, becomes row 1.
        Dim bang = String.Concat(dong.Select(Function(d, r) "<row r=""" & (r + 1) & """>" & String.Concat(d.Select(Function(v, c) o(r + 1, c, v))) & "</row>"))
        ' The relationship Ids link the parts: the root relation points at the workbook, whose
        ' sheet r1 points at worksheets/sheet1.xml where the rows are written.
        Dim phan As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/></Types>"},
            {"_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""r1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""S"" sheetId=""1"" r:id=""r1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""r1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" & bang & "</sheetData></worksheet>"}}
        ' File.Delete raises no error when the file is absent, so the first run works as well as a
        ' rerun.
        IO.File.Delete(tep)
        ' Disposing the archive writes its central directory and closes the file, so the workbook
        ' is complete only after this Using ends.
        Using zip As New ZipArchive(IO.File.Create(tep), ZipArchiveMode.Create)
            For Each p In phan
                Using w As New IO.StreamWriter(zip.CreateEntry(p.Key).Open())
                    w.Write(p.Value)
                End Using
            Next
        End Using
    End Sub

    ''' <summary>Answers the program's file dialog with a path, as the user typing it and pressing Open.</summary>
    Private Class ChonTep
        Implements IDisposable
        ''' <summary>
        ''' hop is the program's own dialog; the timer reads its private child controls by
        ''' reflection, and they are usable only while the dialog is on screen.
        ''' </summary>
        Private ReadOnly hop As FileDialog, duongdan As String
        ''' <summary>
        ''' The timer is enabled as soon as the object is built, so it must be created just before
        ''' the click that opens the dialog. It keeps ticking every 50 ms while the modal dialog
        ''' runs its own message loop.
        ''' </summary>
        Private WithEvents dongho As New Timer With {.Interval = 50, .Enabled = True}

        Public Sub New(hop As FileDialog, duongdan As String)
            Me.hop = hop
            Me.duongdan = duongdan
        End Sub

        Private Sub dongho_Tick(sender As Object, e As EventArgs) Handles dongho.Tick
            Dim ten = CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(hop), ComboBox)
            ' Until the dialog's form exists and is visible there is nothing to type into, so the
            ' tick returns and waits for the next one.
            If ten.FindForm() Is Nothing OrElse Not ten.FindForm().Visible Then Return
            ' The timer stops before typing so the path is entered and Open pressed only once.
            dongho.Enabled = False
            ten.Text = duongdan
            CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(hop), Button).PerformClick()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Disposing stops the timer even if the dialog never appeared, so it cannot fire into
            ' later tests.
            dongho.Dispose()
        End Sub
    End Class

    <Fact>
    Public Sub ImportAddsPositionsFromExcelAndReloadsDepartments()
        Dim tep = IO.Path.Combine(IO.Path.GetTempPath(), "vitri94.xlsx")
        ' Removing earlier Spa 94 rows keeps the import count of 2 and the two-row read true on a
        ' rerun.
        SQL.ExecQuery("DELETE FROM Posion WHERE Bo_phan=N'Spa 94';")
        ' The first row is a header; each data row gives block, department, position and Posion in
        ' that column order.
        TaoExcel(tep, {"Khối", "Bộ phận", "Chức vụ", "Posion"},
                 {"Khối Resort", "Spa 94", "Kỹ thuật viên Spa", "Spa Therapist"},
                 {"Khối Resort", "Spa 94", "Quản lý Spa", "Spa Manager"})
        Using hop As New MsgBoxes
            Dim f = MoManHinh()
            Try
                ' ChonTep is created before the click so its timer is already running when
                ' btn_Dataload opens OpenFileData.
                Using chon As New ChonTep(f.OpenFileData, tep)
                    f.btn_Dataload.PerformClick()
                End Using
                ' Only the file name, not the temp path, goes into txt_Datalink.
                Assert.Equal("vitri94.xlsx", f.txt_Datalink.Text)
                Assert.Equal("Đã nạp 2 vị trí từ tập tin vitri94.xlsx!", hop.LastText())
                SQL.ExecQuery("SELECT Chuc_vu, Posion FROM Posion WHERE Khoi=N'Khối Resort' And Bo_phan=N'Spa 94' ORDER BY Posion;")
                Assert.Equal({"Spa Manager", "Spa Therapist"}, SQL.DBDT.Rows.Cast(Of DataRow).Select(Function(r) r("Posion").ToString).ToArray())
                ' Spa 94 must appear exactly once in cb_phongban's source, showing the department
                ' list is reloaded after the import without duplicates.
                Assert.Equal(1, CType(f.cb_phongban.DataSource, DataTable).Select("Bo_phan='Spa 94'").Length)
            Finally
                Dong()
                ' Cleanup sits in Finally so the seeded positions and the temp file are removed
                ' even when an assertion fails.
                SQL.ExecQuery("DELETE FROM Posion WHERE Bo_phan=N'Spa 94';")
                IO.File.Delete(tep)
            End Try
        End Using
    End Sub
End Class
