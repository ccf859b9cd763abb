''' <summary>
''' The uniform store screen on seeded rows of its own: staff of two test companies, uniform types
''' TD001 (received 30 last month and 20 this month, 12 out, 3 returned with 2 lost), TD002 and
''' TD003 (nothing received), receipts N001 and N004 this month and issues X001, X002 and X007.
''' Each test opens the screen as a new user sees it and removes its rows afterwards.
''' </summary>
Public Class UniFormTests
    Inherits ProgramTest
    Implements IDisposable

    ''' <summary>
    ''' Staff of both companies are deleted by name in the constructor and in Dispose, so only these
    ''' test rows are touched.
    ''' </summary>
    Private Const CongTy As String = "Công ty Thử Đồng Phục"
    Private Const CongTy2 As String = "Hợp tác xã Thử Đồng Phục"
    ''' <summary>
    ''' Year-month prefix with no zero padding, matching the codes the screen builds.
    ''' </summary>
    Private ReadOnly Thang As String = Today.Year & "-" & Today.Month & "-"
    ''' <summary>
    ''' AddMonths(-1) takes both year and month from the same earlier date, so in January it gives
    ''' December of the previous year.
    ''' </summary>
    Private ReadOnly ThangTruoc As String = Today.AddMonths(-1).Year & "-" & Today.AddMonths(-1).Month & "-"

    Public Sub New()
        ' Five employees: four in the first company, spread over two divisions and three
        ' departments, and one in the second.
        Chay("DELETE FROM DataWork WHERE Thuoc_congty IN ('" & CongTy & "', '" & CongTy2 & "');" &
             "INSERT INTO DataWork (Maso_NV, Hoten, Thuoc_congty, Thuockhoi, Bophan) VALUES " &
             "('90001', 'Nguyễn Văn An', '" & CongTy & "', 'Khối Resort', 'Lễ tân')," &
             "('90002', 'Trần Thị Bình', '" & CongTy & "', 'Khối Resort', 'Lễ tân')," &
             "('90003', 'Lê Văn Cường', '" & CongTy & "', 'Khối Resort', 'Buồng phòng')," &
             "('90004', 'Phạm Thị Dung', '" & CongTy & "', 'Khối Lụa', 'Dệt')," &
             "('90005', 'Hoàng Văn Em', '" & CongTy2 & "', 'Khối Lụa', 'Nhuộm');")
        XoaDongPhuc()
        ' TD001 has 30 + 20 received, 12 out on X001, and X002 returned with 2 lost (2 × 150,000 =
        ' 300000). TD002 has 10 received and 2 out on X007. TD003 has nothing. N009 carries last
        ' month's prefix and date.
        Chay("INSERT INTO UniForm_ID (ID_Un, Name_Un, Size, Giatien, Donvi, Ngaynhap) VALUES " &
             "('TD001', 'Áo thử', 'M', 150000, 'Cái', '2020-01-01'), ('TD002', 'Quần thử', 'L', 200000, 'Cái', '2020-01-02')," &
             "('TD003', 'Giày thử', 'Free Size', 50000, 'Đôi', '2020-01-03');" &
             "INSERT INTO UniForm_kho (ID_Kho, ID_Un, Name_Un, Soluong, Size, Ngaynhap) VALUES " &
             "('" & ThangTruoc & "N009', 'TD001', 'Áo thử', 30, 'M', CURRENT_DATE - 31)," &
             "('" & Thang & "N001', 'TD001', 'Áo thử', 20, 'M', CURRENT_DATE)," &
             "('" & Thang & "N004', 'TD002', 'Quần thử', 10, 'L', CURRENT_DATE);" &
             "INSERT INTO UniForm_xuat (ID_Xuat, ID_Un, Name_Un, User_ID, User_Name, Soluong, Size, Ngayxuat, Refurn, Ngaytra, Soluongmat, Tienmat) VALUES " &
             "('" & Thang & "X001', 'TD001', 'Áo thử', '90001', 'Nguyễn Văn An', 12, 'M', CURRENT_DATE, false, NULL, 0, 0)," &
             "('" & Thang & "X002', 'TD001', 'Áo thử', '90002', 'Trần Thị Bình', 3, 'M', CURRENT_DATE, true, CURRENT_DATE, 2, 300000)," &
             "('" & Thang & "X007', 'TD002', 'Quần thử', '90001', 'Nguyễn Văn An', 2, 'L', CURRENT_DATE, false, NULL, 0, 0);")
        Userlogin = "admin"
        Permisson = True
    End Sub

    ''' <summary>
    ''' Closes the screen, then deletes the staff of both companies and all TD rows. Permisson is
    ''' not changed by these tests, so it is not restored.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim f = Forms.UniForm
        f.Hide()
        f.Dispose()
        Chay("DELETE FROM DataWork WHERE Thuoc_congty IN ('" & CongTy & "', '" & CongTy2 & "');")
        XoaDongPhuc()
    End Sub

    ''' <summary>
    ''' Fails the test at once when SQL.Exception is not empty, so a broken seed statement is
    ''' reported where it happens.
    ''' </summary>
    Private Shared Sub Chay(lenh As String)
        SQL.ExecQuery(lenh)
        Assert.Equal("", SQL.Exception)
    End Sub

    ''' <summary>
    ''' Matches the TD prefix in types, receipts and issues.
    ''' </summary>
    Private Shared Sub XoaDongPhuc()
        Chay("DELETE FROM UniForm_ID WHERE ID_Un LIKE 'TD%'; DELETE FROM UniForm_kho WHERE ID_Un LIKE 'TD%';" &
             "DELETE FROM UniForm_xuat WHERE ID_Un LIKE 'TD%';")
    End Sub

    Private Shared Function MoManHinh() As UniForm
        Dim f = Forms.UniForm
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Searches only the top-level nodes and matches on the end of the text, because the counts
    ''' come before the company name. Single fails on zero or two matches.
    ''' </summary>
    Private Shared Function Nut(tv As TreeView, duoi As String) As TreeNode
        Return tv.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text.EndsWith(duoi))
    End Function

    ''' <summary>
    ''' Returns every subitem text of the single row whose column cot equals giatri.
    ''' </summary>
    Private Shared Function Dong(lv As ListView, cot As Integer, giatri As String) As String()
        Dim itm = lv.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(cot).Text = giatri)
        Return itm.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
    End Function

    Private Shared Sub BamVao(lv As ListView, cot As Integer, giatri As String)
        lv.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(cot).Text = giatri).Selected = True
        ' OnClick is protected, so it is invoked by reflection after selecting the row. This is
        ' how the screen's list-click handling is reached.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lv, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub TreeCountsCompaniesDivisionsDepartmentsAndEmployees()
        Dim f = MoManHinh()
        Dim ct = Nut(f.tv_ds, "] " & CongTy)
        Assert.Equal("[Nv:4][Khối:2] " & CongTy, ct.Text)
        Assert.Equal({"Khối Lụa [Bp:1][Nv:1]", "Khối Resort [Bp:2][Nv:3]"}, ct.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(s) s).ToArray())
        Dim resort = ct.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text.StartsWith("Khối Resort"))
        Dim letan = resort.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text.StartsWith("Lễ tân"))
        Assert.Equal("Lễ tân [2]", letan.Text)
        Assert.Equal({"90001 - Nguyễn Văn An", "90002 - Trần Thị Bình"}, letan.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(s) s).ToArray())
        Assert.Equal({"1", "2", "3", "4"}, {CStr(ct.Tag), CStr(resort.Tag), CStr(letan.Tag), CStr(letan.Nodes(0).Tag)})
        Assert.Equal("[Nv:1][Khối:1] " & CongTy2, Nut(f.tv_ds, "] " & CongTy2).Text)
        Dim tong = SQL.truyvan("SELECT * FROM DataWork", SQL.DBCon).Rows.Count
        ' The total counts every DataWork row, not only the test companies, so the expected figure
        ' is queried.
        Assert.Equal("Tổng nhân viên: [" & tong & "]", f.lb_soluongnhanvien.Text)
    End Sub

    <Fact>
    Public Sub TickedEmployeesGoIntoTheListAndTheListButtonShowsThem()
        Dim f = MoManHinh()
        Dim ct = Nut(f.tv_ds, "] " & CongTy)
        Dim resort = ct.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text.StartsWith("Khối Resort"))
        ' Ticking the Resort division lists its three employees. Unticking Lễ tân then removes
        ' 90001 and 90002.
        resort.Checked = True
        Assert.Equal({"90001 - Nguyễn Văn An", "90002 - Trần Thị Bình", "90003 - Lê Văn Cường"}, f.lv_ds.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToArray())
        resort.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text.StartsWith("Lễ tân")).Checked = False
        Assert.Equal({"90003 - Lê Văn Cường"}, f.lv_ds.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Using hop As New MsgBoxes
            f.btn_dschon.PerformClick()
            ' The list button shows a single message holding the ticked employee.
            Assert.Equal({"90003 - Lê Văn Cường"}, hop.Texts.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ShowHideExpandsThenCollapsesTheTree()
        Dim f = MoManHinh()
        Dim ct = Nut(f.tv_ds, "] " & CongTy)
        ' The tree starts collapsed. The first click expands both the company and its first
        ' division, and the second click collapses the company again.
        Assert.False(ct.IsExpanded)
        f.btn_show_hide.PerformClick()
        Assert.True(ct.IsExpanded And ct.Nodes(0).IsExpanded)
        f.btn_show_hide.PerformClick()
        Assert.False(ct.IsExpanded)
    End Sub

    <Fact>
    Public Sub EachTabShowsItsPanelTitleAndLists()
        Dim f = MoManHinh()
        ' Each entry holds a tab button, its panel, its title and the group boxes that tab shows.
        Dim tabs = {
            (f.btn_nhapkho, f.Panel_nhapkho, "NHẬP KHO ĐỒNG PHỤC", {f.gr_dphienco}),
            (f.btn_xuatkho, f.Panel_xuatkho, "XUẤT KHO ĐỒNG PHỤC", {f.gr_caythumuc, f.gr_xuatkho}),
            (f.btn_hoantra, f.Panel_hoantra, "HOÀN TRẢ ĐỒNG PHỤC", {f.gr_xuatkho}),
            (f.btn_khaibao, f.Panel_khaibao, "KHAI BÁO ĐỒNG PHỤC", {f.gr_caythumuc})}
        For Each t In tabs
            t.Item1.PerformClick()
            Assert.Equal(t.Item3, f.lb_Title.Text)
            ' Only the clicked tab's panel is visible. Every other panel and every group box not
            ' listed must be hidden.
            For Each p In {f.Panel_khaibao, f.Panel_nhapkho, f.Panel_xuatkho, f.Panel_hoantra}
                Assert.Equal(p Is t.Item2, p.Visible)
            Next
            For Each g In {f.gr_caythumuc, f.gr_dphienco, f.gr_xuatkho}
                Assert.Equal(t.Item4.Contains(g), g.Visible)
            Next
            If t.Item1 Is f.btn_xuatkho Then
                ' The issues list covers neither the tree nor the stock list.
                Assert.False(f.gr_xuatkho.Bounds.IntersectsWith(New Rectangle(f.gr_caythumuc.Location + f.tv_ds.Location, f.tv_ds.Size)))
                Assert.False(f.gr_xuatkho.Bounds.IntersectsWith(f.gr_dsdp.Bounds))
            End If
            ' On every tab the stock list stays visible, the panel sits on img_bg, and the active
            ' button turns this grey.
            Assert.True(f.gr_dsdp.Visible)
            Assert.Same(f.img_bg, t.Item2.Parent)
            Assert.Equal(Color.FromArgb(158, 155, 155), t.Item1.BackColor)
        Next
    End Sub

    <Fact>
    Public Sub StockListShowsTotalIssuedRemainingAndPrice()
        Dim f = MoManHinh()
        ' 30 + 20 received; 12 still out; 2 lost of the 3 returned: 50 - 12 - 2 = 36.
        Assert.Equal({"TD001", "Áo thử", "M", "50", "12", "36", "150.000"}, Dong(f.lv_id, 0, "TD001").Take(7))
        ' TD002: 10 received minus 2 out leaves 8. TD003 shows zeros and still has its price
        ' formatted with dots.
        Assert.Equal({"TD002", "Quần thử", "L", "10", "2", "8", "200.000"}, Dong(f.lv_id, 0, "TD002").Take(7))
        Assert.Equal({"TD003", "Giày thử", "Free Size", "0", "0", "0", "50.000"}, Dong(f.lv_id, 0, "TD003").Take(7))
        Dim tong = SQL.truyvan("SELECT * FROM UniForm_ID", SQL.DBCon).Rows.Count
        ' The label counts every UniForm_ID row, so the expected number is queried.
        Assert.Equal("Tổng mã đồng phục: [" & tong & "]", f.lb_totalid_dp.Text)
    End Sub

    <Fact>
    Public Sub ReceiptIssueAndReturnListsShowTheirRows()
        Dim f = MoManHinh()
        f.btn_nhapkho.PerformClick()
        ' Column 5 of the receipt list holds the receipt code.
        Assert.Equal({"TD002", "Quần thử", "10", "L"}, Dong(f.lv_khodp, 5, Thang & "N004").Take(4).ToArray())
        ' All three TD receipts are listed, including last month's N009.
        Assert.Equal(3, f.lv_khodp.Items.Cast(Of ListViewItem).Count(Function(i) i.Text.StartsWith("TD")))
        f.btn_hoantra.PerformClick()
        ' The issue list holds the unreturned X001 and X007, and the return list holds only X002.
        ' The label counts every row in the return list.
        Assert.Equal({"TD001", "Áo thử", "Nguyễn Văn An", "90001", "12", "M"}, Dong(f.lv_xk, 7, Thang & "X001").Take(6).ToArray())
        Assert.Equal(2, f.lv_xk.Items.Cast(Of ListViewItem).Count(Function(i) i.Text.StartsWith("TD")))
        Assert.Equal({"TD001", "Áo thử", "Trần Thị Bình", "90002", "3", "M"}, Dong(f.lv_ht, 7, Thang & "X002").Take(6).ToArray())
        Assert.Equal(1, f.lv_ht.Items.Cast(Of ListViewItem).Count(Function(i) i.Text.StartsWith("TD")))
        Assert.Equal("Hiện có: [" & f.lv_ht.Items.Count & "] đợt đã hoàn trả", f.lb_total_ht.Text)
    End Sub

    <Fact>
    Public Sub NextCodesFollowThisMonthsHighestNumber()
        Dim f = MoManHinh()
        f.btn_nhapkho.PerformClick()
        ' N001 and N004 this month (last month's N009 does not count) give N005.
        Assert.Equal(Thang & "N005", f.txt_makho.Text)
        f.btn_xuatkho.PerformClick()
        ' The highest issue number this month is X007, so X008 is proposed.
        Assert.Equal(Thang & "X008", f.txt_maxuat.Text)
    End Sub

    <Fact>
    Public Sub FindListsUnreturnedIssuesAndPickFillsTheReturnForm()
        Dim f = MoManHinh()
        f.btn_hoantra.PerformClick()
        ' Typing an employee code fills in the name.
        f.txt_manv_ht.Text = "90001"
        Assert.Equal("Nguyễn Văn An", f.txt_tennv_ht.Text)
        Using hop As New MsgBoxes
            f.btn_find.PerformClick()
            ' Finds 90001's unreturned issues X001 and X007 and shows them in lv_timkiem, in code
            ' order.
            Assert.Equal("Tìm thấy [2] lần xuất kho đối với mã nhân viên [90001]!", hop.LastText())
            Assert.True(f.lv_timkiem.Visible)
            Assert.Equal({Thang & "X001", Thang & "X007"}, f.lv_timkiem.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(7).Text).ToArray())
            ' Picking X007 reports the choice and fills the return form with its type, quantity,
            ' unit and size. The L radio button follows the size.
            BamVao(f.lv_timkiem, 7, Thang & "X007")
            Assert.Equal("Đã chọn mã xuất kho: " & Thang & "X007", hop.LastText())
        End Using
        Assert.Equal({Thang & "X007", "TD002", "Quần thử", "2", "Cái", "L"},
                     {f.txt_maxuat_ht.Text, f.txt_madp_ht.Text, f.txt_tendp_ht.Text, f.txt_soluongmuon_ht.Text, f.lb_donvimuon_ht.Text, f.lb_size_ht.Text})
        Assert.True(f.radio_l_ht.Checked)
        Using hop As New MsgBoxes
            ' Clicking a returned issue in the return list also fills the form with that issue's
            ' employee and figures.
            BamVao(f.lv_ht, 7, Thang & "X002")
        End Using
        Assert.Equal({"90002", "Trần Thị Bình", "TD001", "3", "M"},
                     {f.txt_manv_ht.Text, f.txt_tennv_ht.Text, f.txt_madp_ht.Text, f.txt_soluongmuon_ht.Text, f.lb_size_ht.Text})
    End Sub

    <Fact>
    Public Sub CompensationIsLostTimesPrice()
        Dim f = MoManHinh()
        f.btn_hoantra.PerformClick()
        f.txt_dongia_ht.Text = "200000"
        f.txt_soluongmat_ht.Text = "3"
        ' 3 lost × 200,000 is shown as 600.000. A loss of 0 leaves the compensation blank.
        Assert.Equal("600.000", f.txt_tiendenbu_ht.Text)
        f.txt_soluongmat_ht.Text = "0"
        Assert.Equal("", f.txt_tiendenbu_ht.Text)
        f.txt_tiendenbu_ht.Text = "."
        ' A lone "." cannot be read as a number and is left as typed.
        Assert.Equal(".", f.txt_tiendenbu_ht.Text)
    End Sub
End Class
