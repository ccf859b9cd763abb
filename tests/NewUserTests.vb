Imports System.Reflection

''' <summary>
''' The staff screen NewUser as cPanel opens it: add (full and quick), find by code, update, resign,
''' the field aids and the avatar; then the rules they rest on. Codes 93xxx belong to these tests.
''' </summary>
Public Class NewUserTests
    Inherits ProgramTest

    ''' <summary>Raises the control's Leave as the focus moving away would.</summary>
    Private Shared Sub Roi(c As Control)
        ' OnLeave is protected, so reflection raises it directly; the handlers that check or tidy
        ' a field on leaving run without any real focus change.
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Picks an entry of a list as the user does.</summary>
    Private Shared Sub Chon(cb As ComboBox, muc As String)
        ' FindStringExact returns -1 for a missing entry, which clears the selection instead of
        ' throwing, so a misspelled entry shows up only in a later assertion.
        cb.SelectedIndex = cb.FindStringExact(muc)
    End Sub

    ''' <summary>Types into a list's box as the user does: on Mono a key press drops its selection.</summary>
    Private Shared Sub Go(cb As ComboBox, chu As String)
        cb.Text = chu
        ' textbox_ctrl is a private field of the ComboBox implementation reached by reflection;
        ' the key press goes to that inner box, and chu must not be empty because chu(0) is read.
        Dim o = GetType(ComboBox).GetField("textbox_ctrl", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(cb)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, {New KeyPressEventArgs(chu(0))})
    End Sub

    Private Shared Sub DienDayDu(f As NewUser, ma As String)
        ' Fills the fields the required check asks for; phone and email are built from the code,
        ' so 93001 gets phone 0981093001 and no two test codes clash.
        f.txt_masonv.Text = ma
        f.txt_hovaten.Text = "Nguyễn Văn An"
        f.txt_ngaysinh.Text = "05/03/1990"
        f.txt_sdt.Text = "09810" & ma
        f.txt_email.Text = ma & "@congty.vn"
        ' The department is picked before the position because the position list is filled from
        ' the chosen department.
        Chon(f.cb_phongban, "Lễ tân")
        Chon(f.cb_chucvu, "Nhân viên Lễ tân")
    End Sub

    ''' <summary>Adds a full record through the form and finds it again, so it is in edit mode.</summary>
    Private Shared Function ThemVaTim(ma As String, hop As MsgBoxes) As NewUser
        Dim f = MoManHinh()
        DienDayDu(f, ma)
        ' A successful add resets the form, so the code is typed and found again to enter edit
        ' mode.
        f.btn_AddNew.PerformClick()
        f.txt_masonv.Text = ma
        f.btn_find_masonv.PerformClick()
        Return f
    End Function

    ' ---- the jobs ----

    <Fact>
    Public Sub AddFullWritesRowsLogAndResets()
        ' Leftovers of earlier runs are removed so the code is free for this add.
        Xoa("93001")
        Using hop As New MsgBoxes
            Dim f = MoManHinh()
            Try
                ' An empty form is refused before anything is written.
                f.btn_AddNew.PerformClick()
                Assert.Equal("Vui lòng nhập đầy đủ các mục (*)!", hop.LastText())
                DienDayDu(f, "93001")
                ' Picking a position fills txt_posion with that position's stored Posion value.
                Assert.Equal("Receptionist", f.txt_posion.Text)
                f.btn_AddNew.PerformClick()
                Assert.Equal("Đã thêm nhân viên thành công!", hop.LastText())
                Assert.Equal(1, Dem("DataWork", "93001"))
                ' The add also creates the employee's Family row, the row the relatives screen
                ' requires.
                Assert.Equal(1, Dem("Family", "93001"))
                SQL.ExecQuery("SELECT * FROM DataWork WHERE Maso_NV='93001';")
                ' DienDayDu fills no company, so Thuoc_congty is set by the add itself; the typed
                ' day-first birth date is stored as a date.
                Assert.Equal("Xí nghiệp Sao Mai", SQL.DBDT.Rows(0)("Thuoc_congty"))
                Assert.Equal(New Date(1990, 3, 5), SQL.DBDT.Rows(0)("Ngaysinh"))
                SQL.ExecQuery("SELECT * FROM Log WHERE Info LIKE '%NLĐ[93001]%';")
                Assert.True(SQL.RecordCount > 0)
                ' Success puts the form back in add mode with an empty code box.
                Assert.Equal("", f.txt_masonv.Text)
                Assert.Equal("Thêm mới", f.Label_trangthai.Text)
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("code", "Mã số nhân viên đã tồn tại!")>
    <InlineData("email", "Email nhân viên đã tồn tại!")>
    <InlineData("phone", "Số điện thoại nhân viên đã tồn tại!")>
    Public Sub AddRefusesTakenCodeEmailOrPhone(which As String, message As String)
        ' Both codes are removed so the first add succeeds and the second clashes only on the
        ' field under test.
        Xoa("93002", "93003")
        Using hop As New MsgBoxes
            Dim f = MoManHinh()
            Try
                DienDayDu(f, "93002")
                f.btn_AddNew.PerformClick()
                DienDayDu(f, "93003")
                ' Each case copies one value of the first employee into the second, keeping the
                ' other two unique.
                If which = "code" Then f.txt_masonv.Text = "93002"
                If which = "email" Then f.txt_email.Text = "93002@congty.vn"
                If which = "phone" Then f.txt_sdt.Text = "0981093002"
                f.btn_AddNew.PerformClick()
                Assert.Equal(message, hop.LastText())
                ' The refused add must leave no DataWork row for the second code.
                Assert.Equal(0, Dem("DataWork", "93003"))
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub QuickModeNeedsOnlyNameAndCode()
        Xoa("93004")
        Using hop As New MsgBoxes
            Dim f = MoManHinh()
            Try
                ' Quick add needs only name and code. The box is unticked again in Finally so
                ' later tests do not inherit it.
                f.cb_infofake.Checked = True
                f.txt_hovaten.Text = "Trần Thị Bình"
                f.btn_AddNew.PerformClick()
                Assert.Equal("Vui lòng nhập đầy đủ các mục (*)!", hop.LastText())
                f.txt_masonv.Text = "93004"
                f.btn_AddNew.PerformClick()
                Assert.Equal("Đã thêm nhân viên thành công!", hop.LastText())
                Assert.Equal(1, Dem("DataWork", "93004"))
            Finally
                f.cb_infofake.Checked = False
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FindByCodeFillsFormAndSwitchesToEdit()
        ' This checks loading a record that the form itself saved.
        Xoa("93005")
        Using hop As New MsgBoxes
            Dim f = ThemVaTim("93005", hop)
            Try
                Assert.Equal("Nguyễn Văn An", f.txt_hovaten.Text)
                Assert.Equal("05/03/1990", f.txt_ngaysinh.Text)
                Assert.Equal("Nhân viên Lễ tân", f.cb_chucvu.Text)
                ' Radio_28 and Radio_resort follow the loaded company and block; the Resigned test
                ' below expects Radio_41 and Radio_lua for its other values.
                Assert.True(f.Radio_28.Checked)
                Assert.True(f.Radio_resort.Checked)
                Assert.Equal("Đang làm việc", f.Label_trangthai.Text)
                Assert.True(f.btn_update.Visible)
                Assert.True(f.btn_out.Visible)
                ' Edit mode swaps the buttons: update and resign show, add hides, and the code box
                ' locks so the key cannot change.
                Assert.False(f.btn_AddNew.Visible)
                Assert.False(f.txt_masonv.Enabled)
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FindByCodeLooksAmongResignedAfterYes()
        Xoa("93006")
        SQL.AddParam("@ma", "93006")
        ' The row goes straight into Resigned with a different company and block, so loading it
        ' must tick the other pair of radios.
        SQL.ExecQuery("INSERT INTO Resigned (Maso_NV, Hoten, Thuoc_congty, Thuockhoi, Luong_thuviec, Luong_chinhthuc, Luong_BHXH) VALUES (@ma, N'Lê Văn Cường', N'Hợp tác xã Bình Minh', N'Khối Lụa', 0, 0, 0);")
        ' Yes answers the question asked when the code is not a current employee, letting the
        ' search continue into Resigned.
        Using hop As New MsgBoxes With {.Answer = DialogResult.Yes}
            Dim f = MoManHinh()
            Try
                f.txt_masonv.Text = "93006"
                f.btn_find_masonv.PerformClick()
                Assert.Equal("Lê Văn Cường", f.txt_hovaten.Text)
                Assert.Equal("Đã nghỉ việc", f.Label_trangthai.Text)
                Assert.True(f.Radio_41.Checked)
                Assert.True(f.Radio_lua.Checked)
                Assert.True(f.btn_in.Visible)
                Assert.False(f.btn_out.Visible)
                ' Moving a loaded radio away from its stored value turns it blue, marking a
                ' pending edit.
                f.Radio_28.Checked = True
                f.Radio_resort.Checked = True
                Assert.Equal(Color.Blue, f.Radio_28.ForeColor)
                Assert.Equal(Color.Blue, f.Radio_resort.ForeColor)
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub UpdateColoursChangesAndSaves()
        ' 93008 is added only so that it owns a phone number 93007 then tries to take.
        Xoa("93007", "93008")
        Using hop As New MsgBoxes
            Dim f = MoManHinh()
            DienDayDu(f, "93008")
            f.btn_AddNew.PerformClick()
            f = ThemVaTim("93007", hop)
            Try
                f.txt_email.Text = "an.moi@congty.vn"
                ' Only the changed field turns blue; untouched fields stay black, and a radio set
                ' back to its stored value returns to black.
                Assert.Equal(Color.Blue, f.txt_email.ForeColor)
                Assert.Equal(Color.Black, f.txt_hovaten.ForeColor)
                Assert.Equal(Color.Black, f.Radio_28.ForeColor)
                f.Radio_41.Checked = True
                Assert.Equal(Color.Blue, f.Radio_41.ForeColor)
                f.Radio_28.Checked = True
                Assert.Equal(Color.Black, f.Radio_41.ForeColor)
                f.txt_sdt.Text = "0981093008"
                f.btn_update.PerformClick()
                ' Update runs the same duplicate phone check as add, while the record's own number
                ' is accepted.
                Assert.Equal("Số điện thoại nhân viên đã tồn tại!", hop.LastText())
                f.txt_sdt.Text = "0981093007"
                f.btn_update.PerformClick()
                Assert.Equal("Đã cập nhật thông tin nhân viên thành công!", hop.LastText())
                SQL.ExecQuery("SELECT Email FROM DataWork WHERE Maso_NV='93007';")
                Assert.Equal("an.moi@congty.vn", SQL.DBDT.Rows(0)("Email"))
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ResignNeedsEndDateThenMovesRow()
        Xoa("93009")
        Using hop As New MsgBoxes
            Dim f = ThemVaTim("93009", hop)
            Try
                ' Resigning without an end date is refused and nothing moves.
                f.btn_out.PerformClick()
                Assert.Equal("Nhập Ngày nghỉ việc của nhân viên trước khi cho nhân viên nghỉ việc!", hop.LastText())
                f.txt_ngaykethuc.Text = "31/12/2024"
                f.btn_out.PerformClick()
                Assert.StartsWith("Bạn đã chuyển nhân viên Nguyễn Văn An (93009)", hop.LastText())
                ' The row must end up in Resigned only.
                Assert.Equal(0, Dem("DataWork", "93009"))
                Assert.Equal(1, Dem("Resigned", "93009"))
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FieldAidsFillAndCheck()
        Using hop As New MsgBoxes
            Dim f = MoManHinh()
            Try
                f.btn_lich_ns.PerformClick()
                Assert.True(f.zlich.Visible)
                f.zlich.SetDate(New Date(2001, 7, 9))
                ' OnDateSelected is protected and is raised by reflection as a click on the date
                ' would; the handler writes the date day first and hides the calendar.
                GetType(MonthCalendar).GetMethod("OnDateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.zlich, {New DateRangeEventArgs(New Date(2001, 7, 9), New Date(2001, 7, 9))})
                Assert.Equal("09/07/2001", f.txt_ngaysinh.Text)
                Assert.False(f.zlich.Visible)
                ' An impossible date is refused on leaving, and the masked box is emptied to its
                ' separators.
                f.txt_ngaysinh.Text = "31/02/2001"
                Roi(f.txt_ngaysinh)
                Assert.Equal("Ngày sinh không đúng. Vui lòng kiểm tra lại!", hop.LastText())
                Assert.Equal("  /  /", f.txt_ngaysinh.Text)
                f.txt_email.Text = "an.congty"
                Roi(f.txt_email)
                Assert.Equal("Email không đúng định dạng. Vui lòng kiểm tra lại!", hop.LastText())
                f.txt_sdt.Text = "0121234567"
                Roi(f.txt_sdt)
                Assert.Equal("Số điện không đúng. Vui lòng kiểm tra lại!", hop.LastText())
                f.txt_luongthuviec.Text = "5000000"
                ' The salary box regroups digits as they are typed; the expected text uses the
                ' same format string, so the group separator of the current culture matches.
                Assert.Equal(5000000.ToString("###,###,###"), f.txt_luongthuviec.Text)
                f.txt_luongthuviec.Text = "."
                ' A lone separator has no digits to format and is left as typed.
                Assert.Equal(".", f.txt_luongthuviec.Text)
                f.txt_masonv.Text = "12"
                Roi(f.txt_masonv)
                ' A short code is zero-padded to five digits on leaving: 12 becomes 00012.
                Assert.Equal("00012", f.txt_masonv.Text)
                f.txt_hovaten.Text = "NGUYỄN văn an"
                Roi(f.txt_hovaten)
                ' On leaving, each word of the name is recased to begin with a capital.
                Assert.Equal("Nguyễn Văn An", f.txt_hovaten.Text)
                Chon(f.cb_TP_nq, "Tỉnh Quảng Nam")
                Chon(f.cb_QH_nq, "Thành phố Hội An")
                Chon(f.cb_PX_nq, "Phường Cẩm Phô")
                ' Each pick writes that unit's code into the text box beside its list.
                Assert.Equal({"49", "503", "20401"}, {f.txt_code_TP_nq.Text, f.txt_code_QH_nq.Text, f.txt_code_PX_nq.Text})
                f.Radio_lua.Checked = True
                Assert.Equal("Khối Lụa", f.txt_thuockhoi.Text)
                ' Radio_lua sets txt_thuockhoi and reloads the departments for that block, which
                ' has no Lễ tân department.
                Assert.Equal(0, CType(f.cb_phongban.DataSource, DataTable).Select("Bo_phan='Lễ tân'").Length)
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FirstEntryOfAFreshListCanBePicked()
        Dim f = MoManHinh()
        Try
            ' The screen opens on Tỉnh Quảng Nam with its districts loaded and none chosen; a
            ' mistyped district is cleared on leaving, and the first one can then be picked again.
            For lan = 1 To 2
                ' Each pass must fill the district code, enable the ward list and load its rows.
                f.cb_QH_tt.SelectedIndex = 0
                Assert.NotEqual("", f.txt_code_QH_tt.Text)
                Assert.True(f.cb_PX_tt.Enabled)
                Assert.NotEmpty(CType(f.cb_PX_tt.DataSource, DataTable).Rows)
                ' Text matching no district is cleared on leaving, together with the district
                ' code.
                f.cb_QH_tt.Text = "Không có"
                Roi(f.cb_QH_tt)
                Assert.Equal("", f.txt_code_QH_tt.Text)
            Next
            Chon(f.cb_phongban, "Lễ tân")
            f.cb_chucvu.SelectedIndex = 0
            ' The first position of the list fills txt_posion just as any later pick does.
            Assert.Equal("Front Office Manager", f.txt_posion.Text)
        Finally
            Dong()
        End Try
    End Sub

    <Fact>
    Public Sub AMistypedEntryAfterAPickLeavesItsBoxEmptyAndThePickCanBeMadeAgain()
        Dim f = MoManHinh()
        Try
            ' A full chain of three picks is made first so the mistyped entry below replaces a
            ' real selection.
            Chon(f.cb_TP_tt, "Thành phố Đà Nẵng")
            Chon(f.cb_QH_tt, "Quận Sơn Trà")
            Chon(f.cb_PX_tt, "Phường Phước Mỹ")
            ' The code is kept to compare after the same district is picked again.
            Dim ma = f.txt_code_QH_tt.Text
            ' Go types text rather than selecting, so the earlier selection is dropped the way a
            ' key press drops it.
            Go(f.cb_QH_tt, "Quận Không Có")
            Roi(f.cb_QH_tt)
            Assert.Equal(-1, f.cb_QH_tt.SelectedIndex)
            ' Leaving with unmatched text clears that box and the ward box below it, and disables
            ' the ward list.
            Assert.Equal("", f.cb_QH_tt.Text & f.cb_PX_tt.Text)
            Assert.Equal("", f.txt_code_QH_tt.Text)
            Assert.False(f.cb_PX_tt.Enabled)
            Chon(f.cb_QH_tt, "Quận Sơn Trà")
            Assert.Equal(ma, f.txt_code_QH_tt.Text)
            Assert.True(f.cb_PX_tt.Enabled)
            Assert.NotEmpty(CType(f.cb_PX_tt.DataSource, DataTable).Rows)

            Chon(f.cb_TP_nq, "Tỉnh Quảng Nam")
            Chon(f.cb_QH_nq, "Thành phố Tam Kỳ")
            Chon(f.cb_PX_nq, "Phường Tân Thạnh")
            ma = f.txt_code_TP_nq.Text
            ' At province level the clearing cascades two levels: district and ward empty and the
            ' district list is disabled.
            Go(f.cb_TP_nq, "Tỉnh Không Có")
            Roi(f.cb_TP_nq)
            Assert.Equal(-1, f.cb_TP_nq.SelectedIndex)
            Assert.Equal("", f.cb_TP_nq.Text & f.cb_QH_nq.Text & f.cb_PX_nq.Text)
            Assert.Equal("", f.txt_code_TP_nq.Text)
            Assert.False(f.cb_QH_nq.Enabled)
            Chon(f.cb_TP_nq, "Tỉnh Quảng Nam")
            Assert.Equal(ma, f.txt_code_TP_nq.Text)
            Assert.True(f.cb_QH_nq.Enabled)

            Chon(f.cb_phongban, "Lễ tân")
            ' Index 1 is used so that the mistyped entry replaces a pick other than the first.
            f.cb_chucvu.SelectedIndex = 1
            Dim chucvu = f.cb_chucvu.Text
            Dim posion = f.txt_posion.Text
            Go(f.cb_chucvu, "Thủ kho")
            Roi(f.cb_chucvu)
            Assert.Equal(-1, f.cb_chucvu.SelectedIndex)
            Assert.Equal("", f.cb_chucvu.Text)
            ' An unmatched position also clears txt_posion, and picking the saved position
            ' restores the same value.
            Assert.Equal("", f.txt_posion.Text)
            Chon(f.cb_chucvu, chucvu)
            Assert.Equal(posion, f.txt_posion.Text)
        Finally
            Dong()
        End Try
    End Sub

    <Fact>
    Public Sub StoredAvatarShowsAndMissingScanIsRefused()
        Xoa("93010")
        Dim anh = IO.Path.Combine(IO.Path.GetTempPath(), "nu93010.jpg")
        ' A 4-by-4 bitmap saved as JPEG gives a real image file at the stored path for the avatar
        ' box to load.
        Using b As New Bitmap(4, 4)
            b.Save(anh, Imaging.ImageFormat.Jpeg)
        End Using
        SQL.AddParam("@ma", "93010")
        SQL.AddParam("@anh", anh)
        ' Url_FileScan points at a file that does not exist, so opening the scan must be refused.
        SQL.ExecQuery("INSERT INTO DataWork (Maso_NV, Hoten, Url_Avatar, Url_FileScan, Luong_thuviec, Luong_chinhthuc, Luong_BHXH) VALUES (@ma, N'Phạm Thị Dung', @anh, '/khong/co.pdf', 0, 0, 0);")
        Using hop As New MsgBoxes
            Dim f = MoManHinh()
            Try
                f.txt_masonv.Text = "93010"
                f.btn_find_masonv.PerformClick()
                ' A loadable avatar shows the image box and hides the error image.
                Assert.True(f.img_avatar_show.Visible)
                Assert.False(f.img_avatar_error.Visible)
                Assert.NotNull(f.img_avatar_show.Image)
                f.btn_openpdf.PerformClick()
                Assert.StartsWith("Tập tin hồ sơ scan chưa được thiết lập", hop.LastText())
            Finally
                Dong()
                IO.File.Delete(anh)
            End Try
        End Using
    End Sub

    ' ---- the rules ----

    <Theory>
    <InlineData("hovaten")>
    <InlineData("ngaysinh")>
    <InlineData("sdt")>
    <InlineData("phongban")>
    <InlineData("chucvu")>
    Public Sub EachRequiredFieldIsNeeded(bo As String)
        Xoa("93011")
        Using hop As New MsgBoxes
            Dim f = MoManHinh()
            Try
                DienDayDu(f, "93011")
                ' Each case empties exactly one field, so every listed field is needed on its own
                ' to block the add.
                Select Case bo
                    Case "hovaten" : f.txt_hovaten.Clear()
                    Case "ngaysinh" : f.txt_ngaysinh.Clear()
                    Case "sdt" : f.txt_sdt.Clear()
                    ' The lists are emptied through Text, which leaves them with no selected text
                    ' for the check.
                    Case "phongban" : f.cb_phongban.Text = ""
                    Case "chucvu" : f.cb_chucvu.Text = ""
                End Select
                f.btn_AddNew.PerformClick()
                Assert.Equal("Vui lòng nhập đầy đủ các mục (*)!", hop.LastText())
                Assert.Equal(0, Dem("DataWork", "93011"))
            Finally
                Dong()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DuplicateChecksLookInBothTables()
        Xoa("93012")
        SQL.AddParam("@ma", "93012")
        ' The values exist only in Resigned, so each check returning False shows it also searches
        ' Resigned; False means taken.
        SQL.ExecQuery("INSERT INTO Resigned (Maso_NV, Email, So_dien_thoai) VALUES (@ma, '93012@congty.vn', '0981093012');")
        Assert.False(kiemtramasonv("93012"))
        Assert.False(kiemtraemail("93012@congty.vn"))
        Assert.False(kiemtrasdt("0981093012"))
        ' An empty email counts as free, and an unused code passes.
        Assert.True(kiemtraemail(""))
        Assert.True(kiemtramasonv("93099"))
        ' With TypeData 1 the Resigned email counts as belonging to another employee, since the
        ' code passed is 93099.
        TypeData = 1
        Assert.False(kiemtraemailupdate("93012@congty.vn", "93099"))
    End Sub

    <Fact>
    Public Sub TypeDataChoosesTheTableOfTheUpdateChecks()
        Xoa("93013")
        SQL.AddParam("@ma", "93013")
        SQL.ExecQuery("INSERT INTO Resigned (Maso_NV, Email, So_dien_thoai) VALUES (@ma, '93013@congty.vn', '0981093013');")
        ' With TypeData 2 the values count as the record's own for code 93013 and pass; with
        ' TypeData 1 the same values count as taken.
        TypeData = 2
        Assert.True(kiemtraemailupdate("93013@congty.vn", "93013"))
        Assert.True(kiemtrasdtupdate("0981093013", "93013"))
        TypeData = 1
        Assert.False(kiemtraemailupdate("93013@congty.vn", "93013"))
        Assert.False(kiemtrasdtupdate("0981093013", "93013"))
        ' TypeData is set back to 0 so the value chosen here does not carry into later tests.
        TypeData = 0
    End Sub
End Class

''' <summary>The staff screen as cPanel opens it, and the rows its tests add, for every NewUser test.</summary>
Friend Module ManHinhNhanSu
    ''' <summary>
    ''' Each code is deleted from all three tables with one parameterised statement per table, so a
    ''' test starts clean whatever an earlier run left.
    ''' </summary>
    Friend Sub Xoa(ParamArray maso() As String)
        For Each ma In maso
            For Each bang In {"DataWork", "Resigned", "Family"}
                SQL.AddParam("@ma", ma)
                SQL.ExecQuery("DELETE FROM " & bang & " WHERE Maso_NV=@ma;")
            Next
        Next
    End Sub

    Friend Function Dem(bang As String, ma As String) As Integer
        SQL.AddParam("@ma", ma)
        ' RecordCount after the query gives how many rows hold the code, so Dem returns 0 or 1 for
        ' a table keyed by code.
        SQL.ExecQuery("SELECT * FROM " & bang & " WHERE Maso_NV=@ma;")
        Return SQL.RecordCount
    End Function

    ''' <summary>cPanel's button opens the screen; showing it resets it (NewUser_VisibleChanged).</summary>
    Friend Function MoManHinh() As NewUser
        ' Userlogin is set first, as a login would, before the screen opens.
        Userlogin = "admin"
        Forms.cPanel.Show()
        ' The screen is reached through cPanel's button, as a user reaches it.
        Forms.cPanel.btn_nhansu.PerformClick()
        Return Forms.NewUser
    End Function

    Friend Sub Dong()
        ' Both forms are hidden rather than closed so the next MoManHinh can show them again.
        Forms.NewUser.Hide()
        Forms.cPanel.Hide()
    End Sub
End Module
