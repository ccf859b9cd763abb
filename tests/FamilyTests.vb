''' <summary>
''' Drives the relatives screen the way a user reaches it. ThemNhanVien seeds a matching DataWork
''' and Family row. MoThanNhan shows NewUser, looks the code up and clicks its relatives button, and
''' the tests then work on the Family form that call returns. Each test runs inside a MsgBoxes scope
''' so the text of each message box can be read back through LastText. DongHet runs in every
''' Finally, so the Family form and NewUser are closed or hidden before the next test. The tests
''' cover four cases: saving and reopening a household, the chain that unlocks one relative group
''' after another, paging between the two sets of five groups, and refusal when no Family row
''' exists.
''' </summary>
Public Class FamilyTests
    Inherits ProgramTest

    ''' <summary>Writes the DataWork and Family rows for one employee as NewUser's add does (Family: number, name, not head).</summary>
    Private Shared Sub ThemNhanVien(maso As String, hoten As String)
        ' Both tables are cleared first so a rerun with the same code starts from exactly one
        ' fresh row in each; @ma is added again before every statement because each ExecQuery here
        ' is given its own parameters.
        SQL.AddParam("@ma", maso)
        SQL.ExecQuery("DELETE FROM Family WHERE Maso_NV=@ma;")
        SQL.AddParam("@ma", maso)
        SQL.ExecQuery("DELETE FROM DataWork WHERE Maso_NV=@ma;")
        SQL.AddParam("@ma", maso)
        SQL.AddParam("@ten", hoten)
        SQL.AddParam("@ngaysinh", New Date(1990, 2, 1))
        ' Name and Hoten both receive the name, and the birth date written here is what the
        ' relatives form later shows for the head of household.
        SQL.ExecQuery("INSERT INTO DataWork (Maso_NV, Hoten, Name, Ngaysinh, Gioitinh, So_CMND, Tinh_NQ, QuanHuyen_NQ, PhuongXa_NQ, Thuoc_congty, Thuockhoi, Luong_thuviec, Luong_chinhthuc, Luong_BHXH) VALUES (@ma, @ten, @ten, @ngaysinh, 'Nam', '049090000123', 'Tỉnh Quảng Nam', 'Thành phố Hội An', 'Phường Minh An', 'Xí nghiệp Sao Mai', 'Khối Resort', 0, 0, 0);")
        ' An empty SQL.Exception means success; passing it as the assertion message makes a
        ' failing insert report the database error text.
        Assert.True(SQL.Exception = "", SQL.Exception)
        SQL.AddParam("@manv", maso)
        SQL.AddParam("@hoten", hoten)
        ' Is_chuho is written as the text False, so the employee starts as not head of household;
        ' the first test flips it by ticking cb_nvchuho and saving.
        SQL.AddParam("@ischuho", "False")
        SQL.ExecQuery("INSERT INTO Family (Maso_NV, Hoten, Is_chuho) VALUES (@manv,@hoten,@ischuho);")
        Assert.True(SQL.Exception = "", SQL.Exception)
    End Sub

    ''' <summary>Finds the employee in NewUser and presses its "Thân nhân" button, as a user does.</summary>
    Private Shared Function MoThanNhan(maso As String) As Family
        ' The code is typed and found before the relatives button is pressed, so the button works
        ' on the employee just loaded.
        Dim nv = Forms.NewUser
        nv.Show()
        nv.txt_masonv.Text = maso
        nv.btn_find_masonv.PerformClick()
        nv.btn_thannhan.PerformClick()
        Return Forms.Family
    End Function

    ''' <summary>
    ''' Called from every Finally so a failed assertion leaves no form open for the next test;
    ''' NewUser is only hidden, not closed.
    ''' </summary>
    Private Shared Sub DongHet()
        Forms.Family.Close()
        Forms.NewUser.Hide()
    End Sub

    <Fact>
    Public Sub SavedHouseholdComesBackWhenOpenedAgain()
        Userlogin = "admin"
        ThemNhanVien("FAM01", "Trần Văn Hộ")
        Using hop As New MsgBoxes
            Try
                Dim f = MoThanNhan("FAM01")
                Assert.True(f.Visible)
                Assert.Equal("FAM01", f.txt_masonv.Text)
                ' Ticking cb_nvchuho fills the head's name and birth date from the DataWork row:
                ' ThemNhanVien's year 1990, month 2, day 1 comes back as 01/02/1990, day first.
                f.cb_nvchuho.Checked = True
                Assert.Equal("Trần Văn Hộ", f.txt_hovaten_ch.Text)
                Assert.Equal("01/02/1990", f.txt_ngaysinh_ch.Text)
                f.txt_mahokhau.Text = "HK-77"
                f.cb_quanhe_1.SelectedIndex = 0 ' "Vợ", the first of the list, picked as a user picks it
                f.txt_hovaten_1.Text = "Lê Thị Vợ"
                f.txt_ngaysinh_1.Text = "05/03/1992"
                f.Radio_nu_1.Checked = True
                f.txt_quequan_1.Text = "Hội An"
                ' Typing group 1's hometown is what opened group 2; the second test checks this
                ' chain across all ten groups.
                Assert.True(f.Group_quanhe_2.Enabled)
                ' Group 2 gets no birth date, so the saved Ngaysinh_2 must be NULL and its masked
                ' box shows only separators on reload.
                f.cb_quanhe_2.Text = "Con"
                f.txt_hovaten_2.Text = "Trần Văn Con"
                f.txt_quequan_2.Text = "Tam Kỳ"
                f.btn_save.PerformClick()
                Assert.Equal("Đã lưu thông tin thân nhân thành công!", hop.LastText())
                f.Close()

                ' The row is read straight from the database to prove what the save stored,
                ' independent of what the form still displays.
                Dim R = SQL.truyvan("SELECT * FROM Family WHERE Maso_NV='FAM01'", SQL.DBCon).Rows(0)
                Assert.True(CBool(R("Is_chuho")))
                Assert.Equal(New Date(1992, 3, 5), R("Ngaysinh_1"))
                Assert.True(IsDBNull(R("Ngaysinh_2")))
                ' The newest Log row by Time must name the employee code in brackets followed by
                ' the name after a colon.
                Assert.Equal(" đã cập nhật thân nhân của NLĐ[FAM01]:Trần Văn Hộ thành công!", SQL.truyvan("SELECT Info FROM Log ORDER BY Time DESC LIMIT 1", SQL.DBCon).Rows(0)(0))

                ' Reopening reloads the form from the database, so every assertion below checks a
                ' full round trip.
                f = MoThanNhan("FAM01")
                Assert.True(f.cb_nvchuho.Checked)
                Assert.Equal("HK-77", f.txt_mahokhau.Text)
                Assert.Equal("Vợ", f.cb_quanhe_1.Text)
                Assert.Equal("Lê Thị Vợ", f.txt_hovaten_1.Text)
                Assert.Equal("05/03/1992", f.txt_ngaysinh_1.Text)
                Assert.Equal("Nữ", f.txt_gioitinh_1.Text)
                Assert.Equal("Con", f.cb_quanhe_2.Text)
                Assert.Equal("Trần Văn Con", f.txt_hovaten_2.Text)
                ' This is the masked date box with no digits typed, matching the NULL stored for
                ' relative 2.
                Assert.Equal("  /  /", f.txt_ngaysinh_2.Text)
                ' Stored relatives are locked until "Sửa thông tin" is ticked; the next empty group is open.
                Assert.False(f.Group_quanhe_1.Enabled)
                Assert.False(f.Group_quanhe_2.Enabled)
                Assert.True(f.Group_quanhe_3.Enabled)
                ' Ticking cb_editfamily unlocks every stored group; btn_reset then discards the
                ' unsaved name change, unticks the box and locks the groups again.
                f.cb_editfamily.Checked = True
                Assert.True(f.Group_quanhe_1.Enabled And f.Group_quanhe_2.Enabled)
                f.txt_hovaten_2.Text = "Trần Văn Đổi"
                f.btn_reset.PerformClick()
                Assert.Equal("Trần Văn Con", f.txt_hovaten_2.Text)
                Assert.False(f.cb_editfamily.Checked)
                Assert.False(f.Group_quanhe_2.Enabled)
            Finally
                DongHet()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EachFilledHometownOpensTheNextGroup()
        ThemNhanVien("FAM02", "Phạm Thị Chuỗi")
        Using hop As New MsgBoxes
            Try
                Dim f = MoThanNhan("FAM02")
                ' The two arrays are offset by one: the head's hometown opens group 1, and
                ' relative k's hometown opens group k+1.
                Dim nhom = {f.Group_quanhe_1, f.Group_quanhe_2, f.Group_quanhe_3, f.Group_quanhe_4, f.Group_quanhe_5, f.Group_quanhe_6, f.Group_quanhe_7, f.Group_quanhe_8, f.Group_quanhe_9, f.Group_quanhe_10}
                Dim quequan = {f.txt_quequan_ch, f.txt_quequan_1, f.txt_quequan_2, f.txt_quequan_3, f.txt_quequan_4, f.txt_quequan_5, f.txt_quequan_6, f.txt_quequan_7, f.txt_quequan_8, f.txt_quequan_9}
                ' With no hometown typed yet, all ten groups start disabled.
                Assert.All(nhom, Sub(g) Assert.False(g.Enabled))
                For i = 0 To 9
                    quequan(i).Text = "Quê " & i
                    Assert.True(nhom(i).Enabled)
                    ' Filling a hometown opens only the next group; index 9 opens group 10, the
                    ' last, so there is no group after it to check.
                    If i < 9 Then Assert.False(nhom(i + 1).Enabled)
                Next
            Finally
                DongHet()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PagesShowFiveGroupsInTheSameSlots()
        ThemNhanVien("FAM03", "Võ Văn Trang")
        Using hop As New MsgBoxes
            Try
                Dim f = MoThanNhan("FAM03")
                ' Page 1 is the floor: pressing previous there leaves the label at 1.
                Assert.Equal("1", f.Label_page.Text)
                f.btn_prenvious.PerformClick()
                Assert.Equal("1", f.Label_page.Text)
                Assert.True(f.Group_quanhe_1.Visible And f.Group_quanhe_5.Visible)
                Assert.False(f.Group_quanhe_6.Visible Or f.Group_quanhe_10.Visible)
                ' Next is pressed twice but the label reads 2, so paging stops at the last page.
                f.btn_next.PerformClick()
                f.btn_next.PerformClick()
                Assert.Equal("2", f.Label_page.Text)
                Assert.False(f.Group_quanhe_1.Visible Or f.Group_quanhe_5.Visible)
                Assert.True(f.Group_quanhe_6.Visible And f.Group_quanhe_10.Visible)
                ' Groups 6 to 10 occupy the same slots as groups 1 to 5, so group 7 sits exactly
                ' where group 2 does.
                Assert.Equal(f.Group_quanhe_2.Location, f.Group_quanhe_7.Location)
                f.btn_prenvious.PerformClick()
                Assert.Equal("1", f.Label_page.Text)
                Assert.True(f.Group_quanhe_3.Visible)
            Finally
                DongHet()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EmployeeWithoutFamilyRowIsRefused()
        ThemNhanVien("FAM04", "Đỗ Văn Thiếu")
        ' Only the Family row is removed, so NewUser still finds the employee but the relatives
        ' screen has no household row to load.
        SQL.ExecQuery("DELETE FROM Family WHERE Maso_NV='FAM04';")
        Using hop As New MsgBoxes
            Try
                Dim f = MoThanNhan("FAM04")
                Assert.Equal("Thông tin nhân viên này không tồn tại trong hệ thống thân nhân!", hop.LastText())
                ' After the refusal message the Family form must not be shown.
                Assert.False(f.Visible)
            Finally
                DongHet()
            End Try
        End Using
    End Sub
End Class
