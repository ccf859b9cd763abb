''' <summary>
''' The uniform store's jobs as a user does them on the screen: declare a type, receive it, issue it
''' to an employee picked in the tree, take it back with some lost; and a locked type that only a
''' user with Permisson can change. Each test starts from type DP007 (shirt, M, 150,000) and staff
''' of a test company of its own, and removes its rows afterwards.
''' </summary>
Public Class UniFormEntryTests
    Inherits ProgramTest
    Implements IDisposable

    Private Const CongTy As String = "Công ty Thử Kho Đồng Phục"
    ''' <summary>
    ''' Year and month with no zero padding, followed by a dash, so month three gives "-3-" and not
    ''' "-03-". Every receipt and issue code the tests seed or expect starts with this prefix.
    ''' </summary>
    Private ReadOnly Thang As String = Today.Year & "-" & Today.Month & "-"

    ''' <summary>
    ''' Deletes this company's staff before inserting them, so a run that failed before Dispose does
    ''' not leave duplicates behind. It then seeds one type and sets the login state that the screen
    ''' reads when it opens.
    ''' </summary>
    Public Sub New()
        Chay("DELETE FROM DataWork WHERE Thuoc_congty = '" & CongTy & "';" &
             "INSERT INTO DataWork (Maso_NV, Hoten, Thuoc_congty, Thuockhoi, Bophan) VALUES " &
             "('91001', 'Đỗ Văn Giang', '" & CongTy & "', 'Khối Resort', 'Lễ tân')," &
             "('91002', 'Vũ Thị Hoa', '" & CongTy & "', 'Khối Lụa', 'Dệt');")
        ' Clears leftover DP rows first, so the fixed DP007 insert cannot collide with a row left
        ' by an aborted run.
        XoaDongPhuc()
        Chay("INSERT INTO UniForm_ID (ID_Un, Name_Un, Size, Giatien, Donvi, Ngaynhap) VALUES ('DP007', 'Áo kho', 'M', 150000, 'Cái', '2020-01-01');")
        Userlogin = "admin"
        ' Must be set before MoManHinh. The lock test sets it to False before opening the screen,
        ' so the screen opens without the permission.
        Permisson = True
    End Sub

    ''' <summary>
    ''' Closes the screen used by the test, then removes the same staff and DP rows the constructor
    ''' created, along with any DP rows the test added, such as DP008.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim f = Forms.UniForm
        f.Hide()
        f.Dispose()
        Chay("DELETE FROM DataWork WHERE Thuoc_congty = '" & CongTy & "';")
        XoaDongPhuc()
        ' Restored because the lock test turns it off, and later tests expect an admin with the
        ' permission.
        Permisson = True
    End Sub

    ''' <summary>
    ''' Fails the test as soon as SQL.Exception is not empty, so a broken setup statement is
    ''' reported where it happens rather than as wrong stock figures later.
    ''' </summary>
    Private Shared Sub Chay(lenh As String)
        SQL.ExecQuery(lenh)
        Assert.Equal("", SQL.Exception)
    End Sub

    ''' <summary>
    ''' Asserts that exactly one row came back, so a missing or duplicated row fails here instead of
    ''' returning the wrong record.
    ''' </summary>
    Private Shared Function Mot(lenh As String) As DataRow
        SQL.ExecQuery(lenh)
        Assert.Equal(1, SQL.RecordCount)
        Return SQL.DBDT.Rows(0)
    End Function

    ''' <summary>
    ''' Matches on the DP prefix in all three tables, so types, receipts and issues added during a
    ''' test are removed too.
    ''' </summary>
    Private Shared Sub XoaDongPhuc()
        Chay("DELETE FROM UniForm_ID WHERE ID_Un LIKE 'DP%'; DELETE FROM UniForm_kho WHERE ID_Un LIKE 'DP%';" &
             "DELETE FROM UniForm_xuat WHERE ID_Un LIKE 'DP%';")
    End Sub

    Private Sub NhapSan(soluong As Integer)
        ' Receipt code is the month prefix plus N901, dated today, for the given quantity of
        ' DP007.
        Chay("INSERT INTO UniForm_kho (ID_Kho, ID_Un, Name_Un, Soluong, Size, Ngaynhap) VALUES ('" & Thang & "N901', 'DP007', 'Áo kho', " & soluong & ", 'M', CURRENT_DATE);")
    End Sub

    ''' <summary>Issue X901: 3 of DP007 to 91001, not returned.</summary>
    Private Sub XuatSan()
        ' Refurn is false and nothing is lost, so these 3 count as issued. Against a receipt of
        ' 20, the stock list shows 3 issued and 17 remaining.
        Chay("INSERT INTO UniForm_xuat (ID_Xuat, ID_Un, Name_Un, User_ID, User_Name, Soluong, Size, Ngayxuat, Refurn, Soluongmat, Tienmat) VALUES " &
             "('" & Thang & "X901', 'DP007', 'Áo kho', '91001', 'Đỗ Văn Giang', 3, 'M', CURRENT_DATE, false, 0, 0);")
    End Sub

    ''' <summary>
    ''' Shows the shared UniForm instance, which Dispose later hides and disposes.
    ''' </summary>
    Private Shared Function MoManHinh() As UniForm
        Dim f = Forms.UniForm
        f.Show()
        Return f
    End Function

    ''' <summary>ID, name, size, total, issued, remaining of a row of the stock list.</summary>
    Private Shared Function Ton(f As UniForm, ma As String) As String()
        ' Single fails if the code is absent or listed twice. Take(6) keeps ID, name, size, total,
        ' issued and remaining, and drops the price and any later columns.
        Dim itm = f.lv_id.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(0).Text = ma)
        Return itm.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(6).Select(Function(s) s.Text).ToArray()
    End Function

    Private Shared Sub BamVao(lv As ListView, cot As Integer, giatri As String)
        ' Selects the one row whose column cot equals giatri, then raises Click on the list, since
        ' the screen fills its fields when the list is clicked.
        lv.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(cot).Text = giatri).Selected = True
        Bam(lv)
    End Sub

    Private Shared Sub Bam(c As Control)
        ' OnClick is protected on Control, so it is reached by reflection. This raises Click on
        ' any control, including a hidden button, where PerformClick would do nothing.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function TatCa(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        ' Flattens the tree depth first, with each node listed before its children, so a node at
        ' any level can be found by its text.
        Return nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(TatCa(n.Nodes)))
    End Function

    ''' <summary>
    ''' Passes the prefix as a parameter with a trailing %, and is true when any Log row's Info
    ''' starts with it.
    ''' </summary>
    Private Shared Function DaGhi(dau As String) As Boolean
        SQL.AddParam("@info", dau & "%")
        SQL.ExecQuery("SELECT * FROM Log WHERE Info LIKE @info ;")
        Return SQL.RecordCount > 0
    End Function

    <Fact>
    Public Sub DeclareProposesTheNextCodeAddsTheTypeAndRefusesATakenCode()
        Dim f = MoManHinh()
        f.btn_get.PerformClick()
        Assert.Equal("DP008", f.txt_madp.Text)
        f.txt_tendp.Text = "Quần kho"
        f.txt_dongia.Text = "200000"
        ' The price field reformats what is typed with dot thousands separators, while the
        ' database keeps the plain number 200000.
        Assert.Equal("200.000", f.txt_dongia.Text)
        f.txt_donvitinh.Text = "Cái"
        f.radio_l_kb.Checked = True
        ' Message texts are read with hop.LastText inside the Using block, right after the click
        ' that should raise them.
        Using hop As New MsgBoxes
            f.btn_add.PerformClick()
            Assert.Equal("Đã khai báo đồng phục thành công!", hop.LastText())
        End Using
        Dim row = Mot("SELECT * FROM UniForm_ID WHERE ID_Un = 'DP008'")
        ' Size L comes from the radio button, the entry date is today, and a new type starts
        ' unlocked.
        Assert.Equal({"Quần kho", "L", "200000", "Cái", Today.ToString("yyyy-MM-dd"), "False"},
                     {row("Name_Un").ToString(), row("Size").ToString(), row("Giatien").ToString(), row("Donvi").ToString(), CDate(row("Ngaynhap")).ToString("yyyy-MM-dd"), row("Lock").ToString()})
        ' A type with no receipts appears in the stock list with total, issued and remaining all
        ' 0.
        Assert.Equal({"DP008", "Quần kho", "L", "0", "0", "0"}, Ton(f, "DP008"))
        ' The code field is emptied after a successful declaration.
        Assert.Equal("", f.txt_madp.Text)
        Assert.True(DaGhi("Khai báo đồng phục [DP008]"))
        ' DP007 already exists, so this add is refused. Blanking the name then gives the
        ' missing-fields message.
        f.txt_madp.Text = "DP007"
        f.txt_tendp.Text = "Áo khác"
        f.txt_dongia.Text = "1"
        f.txt_donvitinh.Text = "Cái"
        Using hop As New MsgBoxes
            f.btn_add.PerformClick()
            Assert.Equal("Mã đồng phục đã tồn tại!", hop.LastText())
            f.txt_tendp.Text = ""
            f.btn_add.PerformClick()
            Assert.Equal("Vui lòng nhập đầy đủ thông tin đồng phục!", hop.LastText())
        End Using
    End Sub

    <Fact>
    Public Sub ReceivePicksTheTypeAndAddsStockUnderTheProposedCode()
        Dim f = MoManHinh()
        f.btn_nhapkho.PerformClick()
        ' Keeps the proposed receipt code, which the form replaces after saving.
        Dim ma = f.txt_makho.Text
        BamVao(f.lv_id, 0, "DP007")
        ' Clicking DP007 in the stock list copies its code, name, unit and size into the receipt
        ' form.
        Assert.Equal({"DP007", "Áo kho", "Cái", "M"}, {f.txt_madp_nk.Text, f.txt_tendp_nk.Text, f.lb_donvitinh_nk.Text, f.lb_size_nk.Text})
        f.txt_soluong_nk.Text = "20"
        Using hop As New MsgBoxes
            f.btn_add_nk.PerformClick()
            Assert.Equal("Đã nhập kho thành công!", hop.LastText())
        End Using
        Dim row = Mot("SELECT * FROM UniForm_kho WHERE ID_Kho = '" & ma & "'")
        Assert.Equal({"DP007", "Áo kho", "20", "M"}, {row("ID_Un").ToString(), row("Name_Un").ToString(), row("Soluong").ToString(), row("Size").ToString()})
        ' With no issues, 20 received gives 20 total, 0 issued and 20 remaining.
        Assert.Equal({"DP007", "Áo kho", "M", "20", "0", "20"}, Ton(f, "DP007"))
        ' Column 5 of the receipt list holds the receipt code.
        Assert.Contains(f.lv_khodp.Items.Cast(Of ListViewItem), Function(i) i.SubItems(5).Text = ma)
        ' After saving, a new receipt code is proposed for the next entry.
        Assert.NotEqual(ma, f.txt_makho.Text)
        Assert.True(DaGhi("Nhập kho [" & ma & "]"))
    End Sub

    <Fact>
    Public Sub IssueGoesToTheEmployeePickedInTheTreeAndLowersTheStock()
        NhapSan(20)
        Dim f = MoManHinh()
        f.btn_xuatkho.PerformClick()
        Dim ma = f.txt_maxuat.Text
        Using hop As New MsgBoxes
            ' The selection is made inside a MsgBoxes block, so any message the tree selection
            ' raises is captured. The employee's code and name go into the issue form.
            f.tv_ds.SelectedNode = TatCa(f.tv_ds.Nodes).Single(Function(n) n.Text = "91001 - Đỗ Văn Giang")
        End Using
        BamVao(f.lv_id, 0, "DP007")
        Assert.Equal({"91001", "Đỗ Văn Giang", "DP007", "M"}, {f.txt_manv_xk.Text, f.txt_tennv_xk.Text, f.txt_madp_xk.Text, f.lb_size_xk.Text})
        Using hop As New MsgBoxes
            f.txt_soluong_xk.Text = "3"
            f.btn_add_xk.PerformClick()
            Assert.Equal("Đã xuất kho thành công!", hop.LastText())
        End Using
        Dim row = Mot("SELECT * FROM UniForm_xuat WHERE ID_Xuat = '" & ma & "'")
        Assert.Equal({"DP007", "91001", "Đỗ Văn Giang", "3", "M", "False"},
                     {row("ID_Un").ToString(), row("User_ID").ToString(), row("User_Name").ToString(), row("Soluong").ToString(), row("Size").ToString(), row("Refurn").ToString()})
        ' Issuing 3 of 20 gives 3 issued and 17 remaining.
        Assert.Equal({"DP007", "Áo kho", "M", "20", "3", "17"}, Ton(f, "DP007"))
        Assert.True(DaGhi("Xuất kho [" & ma & "]"))
    End Sub

    <Fact>
    Public Sub AnIssuePickedOnTheIssueTabIsChangedAndSaved()
        NhapSan(20)
        XuatSan()
        Dim f = MoManHinh()
        f.btn_xuatkho.PerformClick()
        ' The issue list is visible on the issue tab, and column 7 holds the issue code that
        ' BamVao matches.
        Assert.True(f.lv_xk.Visible)
        BamVao(f.lv_xk, 7, Thang & "X901")
        Assert.Equal({Thang & "X901", "DP007", "91001", "Đỗ Văn Giang", "3", "M"}, {f.txt_maxuat.Text, f.txt_madp_xk.Text, f.txt_manv_xk.Text, f.txt_tennv_xk.Text, f.txt_soluong_xk.Text, f.lb_size_xk.Text})
        f.txt_soluong_xk.Text = "5"
        Using hop As New MsgBoxes
            f.btn_save_xk.PerformClick()
            Assert.Equal("Đã lưu xuất kho thành công!", hop.LastText())
        End Using
        ' The stored quantity is now 5. The stock list reports 20, 5, 15, so the issued figure
        ' follows the saved row.
        Assert.Equal("5", Mot("SELECT Soluong FROM UniForm_xuat WHERE ID_Xuat = '" & Thang & "X901'")(0).ToString())
        Assert.Equal({"DP007", "Áo kho", "M", "20", "5", "15"}, Ton(f, "DP007"))
        Assert.True(DaGhi("Sửa xuất kho [" & Thang & "X901]"))
    End Sub

    <Fact>
    Public Sub ReturnWithOneLostRecordsTheLossAndItsCompensation()
        NhapSan(20)
        XuatSan()
        Dim f = MoManHinh()
        f.btn_hoantra.PerformClick()
        ' Before the return: 20 received, 3 out, 17 remaining.
        Assert.Equal({"DP007", "Áo kho", "M", "20", "3", "17"}, Ton(f, "DP007"))
        BamVao(f.lv_xk, 7, Thang & "X901")
        ' Picking X901 fills the return form with the issue code, employee, borrowed quantity and
        ' the type's price, which is shown formatted.
        Assert.Equal({Thang & "X901", "91001", "3", "150.000", "M"}, {f.txt_maxuat_ht.Text, f.txt_manv_ht.Text, f.txt_soluongmuon_ht.Text, f.txt_dongia_ht.Text, f.lb_size_ht.Text})
        f.txt_soluong_ht.Text = "2"
        ' With 3 borrowed and 2 returned, the loss button sets lost to 3 - 2 = 1 and compensation
        ' to 1 × 150,000, shown as 150.000.
        f.btn_mat.PerformClick()
        Assert.Equal({"1", "150.000"}, {f.txt_soluongmat_ht.Text, f.txt_tiendenbu_ht.Text})
        Using hop As New MsgBoxes
            f.btn_add_ht.PerformClick()
            Assert.Equal("Đã hoàn trả thành công!", hop.LastText())
        End Using
        Dim row = Mot("SELECT * FROM UniForm_xuat WHERE ID_Xuat = '" & Thang & "X901'")
        ' The issue is marked returned, dated today, with 1 lost and 150000 stored unformatted.
        Assert.Equal({"True", Today.ToString("yyyy-MM-dd"), "1", "150000"},
                     {row("Refurn").ToString(), CDate(row("Ngaytra")).ToString("yyyy-MM-dd"), row("Soluongmat").ToString(), row("Tienmat").ToString()})
        ' A returned issue no longer counts as out, so issued is 0. The lost one still lowers the
        ' stock: 20 - 1 = 19.
        Assert.Equal({"DP007", "Áo kho", "M", "20", "0", "19"}, Ton(f, "DP007"))
        Assert.Contains(f.lv_ht.Items.Cast(Of ListViewItem), Function(i) i.SubItems(7).Text = Thang & "X901")
        Assert.True(DaGhi("Hoàn trả [" & Thang & "X901]"))
    End Sub

    <Fact>
    Public Sub ALockedTypeIsChangedOnlyWithPermissonAndKeepsItsStockFigures()
        NhapSan(20)
        XuatSan()
        ' Locks DP007 and adds a returned issue X902 with 1 lost. X901 still has 3 out, so
        ' remaining is 20 - 3 - 1 = 16.
        Chay("UPDATE UniForm_ID SET Lock = true WHERE ID_Un = 'DP007';" &
             "INSERT INTO UniForm_xuat (ID_Xuat, ID_Un, Name_Un, User_ID, User_Name, Soluong, Size, Ngayxuat, Refurn, Soluongmat, Tienmat) VALUES " &
             "('" & Thang & "X902', 'DP007', 'Áo kho', '91002', 'Vũ Thị Hoa', 2, 'M', CURRENT_DATE, true, 1, 150000);")
        Permisson = False
        Dim f = MoManHinh()
        Assert.Equal({"DP007", "Áo kho", "M", "20", "3", "16"}, Ton(f, "DP007"))
        ' Without the permission, clicking a locked type shows its lock box ticked and hides the
        ' Save button.
        BamVao(f.lv_id, 0, "DP007")
        Assert.True(f.cb_lock_kb.Checked)
        Assert.False(f.btn_Save.Visible)
        f.txt_tendp.Text = "Áo đổi"
        Using hop As New MsgBoxes
            ' Bam raises Click on the hidden button. The save is refused with the lock message,
            ' and the name in the database stays unchanged.
            Bam(f.btn_Save)
            Assert.Equal("Dữ liệu đã bị khóa, chỉ quản trị viên mới được sửa!", hop.LastText())
        End Using
        Assert.Equal("Áo kho", Mot("SELECT Name_Un FROM UniForm_ID WHERE ID_Un = 'DP007'")(0).ToString())
        Permisson = True
        ' Resets the form and picks the type again with the permission back on, so Save is shown.
        f.btn_reset.PerformClick()
        BamVao(f.lv_id, 0, "DP007")
        Assert.True(f.btn_Save.Visible)
        f.txt_tendp.Text = "Áo đổi"
        f.radio_l_kb.Checked = True
        Using hop As New MsgBoxes
            f.btn_Save.PerformClick()
            Assert.Equal("Đã lưu đồng phục thành công!", hop.LastText())
        End Using
        Assert.Equal("Áo đổi", Mot("SELECT Name_Un FROM UniForm_ID WHERE ID_Un = 'DP007'")(0).ToString())
        ' The new name and size replace the old ones in the stock list, while 20, 3 and 16 stay
        ' the same.
        Assert.Equal({"DP007", "Áo đổi", "L", "20", "3", "16"}, Ton(f, "DP007"))
        ' The receipt row's name and size are updated as well.
        Assert.Equal("Áo đổi L", Mot("SELECT Name_Un || ' ' || Size FROM UniForm_kho WHERE ID_Un = 'DP007'")(0).ToString())
    End Sub
End Class
