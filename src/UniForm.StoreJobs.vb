Partial Public Class UniForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Says which date box the calendar zlich writes into: 1 declare, 2 receive, 3 issue, 4 return.
    ''' </summary>
    Dim Typelich As Integer

#Region "Khai báo"
    ''' <summary>
    ''' Only suggests a code in txt_madp. Nothing is written to the database until btn_add_Click
    ''' checks the code and inserts it.
    ''' </summary>
    Private Sub btn_get_Click(sender As Object, e As EventArgs) Handles btn_get.Click
        ' Proposes "DP" and the highest three-digit number among the DP codes plus one: DP001 and
        ' DP004 give DP005.
        Dim hn As Integer = 0
        ' The pattern DP% matches every code that starts with DP, so the loop sees all of them
        ' whatever their length.
        SQL.AddParam("@ma", "DP%")
        SQL.ExecQuery("SELECT ID_Un FROM UniForm_ID WHERE ID_Un LIKE @ma ;")
        If SQL.HasException(True) Then Exit Sub
        For i As Integer = 0 To SQL.DBDT.Rows.Count - 1
            ' Val reads the last three characters as a number, so DP012 gives 12. A tail with no
            ' leading digits, such as the bare code DP, reads as 0 and never raises hn.
            If hn < Val(Microsoft.VisualBasic.Right(SQL.DBDT.Rows(i)(0).ToString, 3)) Then
                hn = Val(Microsoft.VisualBasic.Right(SQL.DBDT.Rows(i)(0).ToString, 3))
            End If
        Next i
        ' With no DP codes, hn stays 0 and DP001 is proposed. The 000 pattern pads but does not
        ' cut, so a highest number of 999 gives DP1000.
        txt_madp.Text = "DP" & Format((hn + 1), "000")
    End Sub

    ''' <summary>
    ''' Declares a new uniform type in this order: field check, duplicate-code check, insert, log,
    ''' reset. Each step that fails stops the rest with a message.
    ''' </summary>
    Private Sub btn_add_Click(sender As Object, e As EventArgs) Handles btn_add.Click
        ' Or evaluates every part, so checkdate runs even when a text box is already empty. The
        ' date must pass checkdate here because CDate later converts the same text.
        If Trim(txt_madp.Text) = "" Or Trim(txt_tendp.Text) = "" Or Trim(txt_dongia.Text) = "" Or Trim(txt_donvitinh.Text) = "" Or checkdate(txt_ngaykhaibao.Text) = False Then
            MessageBox.Show("Vui lòng nhập đầy đủ thông tin đồng phục!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' The code is trimmed for both the lookup and the insert, so " DP005" and "DP005" count as
        ' the same code.
        SQL.AddParam("@id", Trim(txt_madp.Text))
        SQL.ExecQuery("SELECT ID_Un FROM UniForm_ID WHERE ID_Un = @id ;")
        If SQL.HasException(True) Then Exit Sub
        ' Any existing row with this code blocks the insert.
        If SQL.RecordCount > 0 Then
            MessageBox.Show("Mã đồng phục đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' Each query gets its own full set of AddParam calls, so the @id of the duplicate check is
        ' added again here.
        SQL.AddParam("@id", Trim(txt_madp.Text))
        SQL.AddParam("@ten", Trim(txt_tendp.Text))
        SQL.AddParam("@size", lb_size_kb.Text)
        ' The price box shows grouped digits such as "150,000", so its text goes through loclayso
        ' before it is stored in Giatien.
        SQL.AddParam("@gia", loclayso(txt_dongia.Text))
        SQL.AddParam("@donvi", Trim(txt_donvitinh.Text))
        ' The date box holds dd/MM/yyyy text, which CDate turns into a Date for Ngaynhap.
        SQL.AddParam("@ngay", CDate(txt_ngaykhaibao.Text))
        SQL.AddParam("@lock", cb_lock_kb.Checked)
        SQL.ExecQuery("INSERT INTO UniForm_ID (ID_Un, Name_Un, Size, Giatien, Donvi, Ngaynhap, Lock) VALUES (@id, @ten, @size, @gia, @donvi, @ngay, @lock);")
        If SQL.HasException(True) Then Exit Sub
        ' The log line is written only after the insert reports no exception.
        LogAdd(Userlogin, "Khai báo đồng phục [" & Trim(txt_madp.Text) & "] " & Trim(txt_tendp.Text) & " - Size " & lb_size_kb.Text)
        MessageBox.Show("Đã khai báo đồng phục thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        ' Clears the declare tab so the next declaration starts from empty fields.
        khoitaokhaibao()
    End Sub

    ''' <summary>
    ''' Saves the type that lv_id_Click loaded. Unlike btn_add_Click, the code box is not checked,
    ''' and the lock check runs before the update.
    ''' </summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        If Trim(txt_tendp.Text) = "" Or Trim(txt_dongia.Text) = "" Or Trim(txt_donvitinh.Text) = "" Or checkdate(txt_ngaykhaibao.Text) = False Then
            MessageBox.Show("Vui lòng nhập đầy đủ thông tin đồng phục!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' The code is used as lv_id_Click filled it, without Trim.
        SQL.AddParam("@id", txt_madp.Text)
        SQL.ExecQuery("SELECT Lock FROM UniForm_ID WHERE ID_Un = @id ;")
        If SQL.HasException(True) Then Exit Sub
        ' daKhoa reads the Lock value from the SELECT just above, so no other query may run
        ' between them. When no row has this code, daKhoa returns False and the save goes ahead.
        If daKhoa() Then Exit Sub
        SQL.AddParam("@id", txt_madp.Text)
        SQL.AddParam("@ten", Trim(txt_tendp.Text))
        SQL.AddParam("@size", lb_size_kb.Text)
        SQL.AddParam("@gia", loclayso(txt_dongia.Text))
        SQL.AddParam("@donvi", Trim(txt_donvitinh.Text))
        SQL.AddParam("@ngay", CDate(txt_ngaykhaibao.Text))
        SQL.AddParam("@lock", cb_lock_kb.Checked)
        ' The receipts and issues carry the type's name and size too, and the stock list matches
        ' issues on them, so they follow the type.
        SQL.ExecQuery("UPDATE UniForm_ID SET Name_Un = @ten, Size = @size, Giatien = @gia, Donvi = @donvi, Ngaynhap = @ngay, Lock = @lock WHERE ID_Un = @id ;" &
                      "UPDATE UniForm_kho SET Name_Un = @ten, Size = @size WHERE ID_Un = @id ; UPDATE UniForm_xuat SET Name_Un = @ten, Size = @size WHERE ID_Un = @id ;")
        If SQL.HasException(True) Then Exit Sub
        LogAdd(Userlogin, "Sửa đồng phục [" & txt_madp.Text & "] " & Trim(txt_tendp.Text))
        MessageBox.Show("Đã lưu đồng phục thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        khoitaokhaibao()
    End Sub

    Private Sub btn_reset_Click(sender As Object, e As EventArgs) Handles btn_reset.Click
        khoitaokhaibao()
    End Sub

    ''' <summary>
    ''' Picks the clicked uniform type into the fields of the open tab: all of it on the declare tab
    ''' (for saving), its code, name, unit and size on the receive and issue tabs.
    ''' </summary>
    Private Sub lv_id_Click(sender As Object, e As EventArgs) Handles lv_id.Click
        ' Sub-item 0 of the clicked row holds ID_Un. The item is read from SelectedItems(0), so
        ' the handler expects a row to be selected when the click arrives.
        SQL.AddParam("@id", lv_id.SelectedItems(0).SubItems(0).Text)
        SQL.ExecQuery("SELECT * FROM UniForm_ID WHERE ID_Un = @id ;")
        If SQL.HasException(True) Then Exit Sub
        ' Zero or several matching rows leave every field as it was.
        If SQL.RecordCount <> 1 Then Exit Sub
        Dim row As DataRow = SQL.DBDT.Rows(0)
        Dim size As String = row.Item("Size").ToString()
        ' Each tab panel is tested on its own, so every visible panel among declare, receive and
        ' issue is filled from the same row.
        If Panel_khaibao.Visible = True Then
            txt_madp.Text = row.Item("ID_Un").ToString()
            txt_tendp.Text = row.Item("Name_Un").ToString()
            txt_dongia.Text = row.Item("Giatien").ToString()
            txt_donvitinh.Text = row.Item("Donvi").ToString()
            ' ngayhienthi turns the stored date into dd/MM/yyyy text, or into an empty string for
            ' a NULL date.
            txt_ngaykhaibao.Text = ngayhienthi(row.Item("Ngaynhap"))
            If size = "Free Size" Then radio_free_kb.Checked = True
            If size = "S" Then radio_s_kb.Checked = True
            If size = "M" Then radio_m_kb.Checked = True
            If size = "L" Then radio_l_kb.Checked = True
            If size = "XL" Then radio_xl_kb.Checked = True
            If size = "XXL" Then radio_xxl_kb.Checked = True
            If size = "XXXL" Then radio_xxxl_kb.Checked = True
            ' With add and get hidden, Save is the only way to write, so a clicked type is edited
            ' rather than declared again.
            btn_add.Visible = False
            btn_get.Visible = False
            ' The Lock text, such as "True", is converted to a Boolean. Save then shows when the
            ' type is unlocked or when the user has Permisson.
            cb_lock_kb.Checked = CType(row.Item("Lock").ToString(), Boolean)
            btn_Save.Visible = (cb_lock_kb.Checked = False Or Permisson = True)
        End If
        ' The receive tab takes only the code, name, unit and size. The quantity, receipt code and
        ' date stay as typed.
        If Panel_nhapkho.Visible = True Then
            txt_madp_nk.Text = row.Item("ID_Un").ToString()
            txt_tendp_nk.Text = row.Item("Name_Un").ToString()
            lb_donvitinh_nk.Text = row.Item("Donvi").ToString()
            If size = "Free Size" Then radio_free.Checked = True
            If size = "S" Then radio_s.Checked = True
            If size = "M" Then radio_m.Checked = True
            If size = "L" Then radio_l.Checked = True
            If size = "XL" Then radio_xl.Checked = True
            If size = "XXL" Then radio_xxl.Checked = True
            If size = "XXXL" Then radio_xxxl.Checked = True
        End If
        If Panel_xuatkho.Visible = True Then
            txt_madp_xk.Text = row.Item("ID_Un").ToString()
            txt_tendp_xk.Text = row.Item("Name_Un").ToString()
            lb_donvi_xk.Text = row.Item("Donvi").ToString()
            If size = "Free Size" Then radio_free_xk.Checked = True
            If size = "S" Then radio_s_xk.Checked = True
            If size = "M" Then radio_m_xk.Checked = True
            If size = "L" Then radio_l_xk.Checked = True
            If size = "XL" Then radio_xl_xk.Checked = True
            If size = "XXL" Then radio_xxl_xk.Checked = True
            If size = "XXXL" Then radio_xxxl_xk.Checked = True
            ' Setting Checked on a radio button that is already checked raises no CheckedChanged,
            ' so Sizedp_xk is called directly to make lb_size_xk match the loaded size.
            Call Sizedp_xk()
        End If
    End Sub
#End Region

#Region "Nhập kho"
    ''' <summary>
    ''' Records a receipt into UniForm_kho under the code in txt_makho, with the quantity and size
    ''' chosen on the receive tab.
    ''' </summary>
    Private Sub btn_add_nk_Click(sender As Object, e As EventArgs) Handles btn_add_nk.Click
        ' A loclayso result below 1 rejects an empty or zero quantity. The date must pass
        ' checkdate before CDate converts it.
        If Trim(txt_madp_nk.Text) = "" Or loclayso(txt_soluong_nk.Text) < 1 Or checkdate(txt_ngaynhapkho.Text) = False Then
            MessageBox.Show("Vui lòng chọn đồng phục và nhập số lượng, ngày nhập!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' txt_makho supplies ID_Kho, the key that lv_khodp_Click and btn_save_nk_Click use to find
        ' this receipt again.
        SQL.AddParam("@kho", txt_makho.Text)
        SQL.AddParam("@id", txt_madp_nk.Text)
        SQL.AddParam("@ten", txt_tendp_nk.Text)
        SQL.AddParam("@soluong", loclayso(txt_soluong_nk.Text))
        SQL.AddParam("@size", lb_size_nk.Text)
        SQL.AddParam("@ngay", CDate(txt_ngaynhapkho.Text))
        ' The lock box sets the receipt's first Lock value. A locked receipt can later be saved
        ' only by a user with Permisson.
        SQL.AddParam("@lock", cb_khoa_nk.Checked)
        SQL.ExecQuery("INSERT INTO UniForm_kho (ID_Kho, ID_Un, Name_Un, Soluong, Size, Ngaynhap, Lock) VALUES (@kho, @id, @ten, @soluong, @size, @ngay, @lock);")
        If SQL.HasException(True) Then Exit Sub
        LogAdd(Userlogin, "Nhập kho [" & txt_makho.Text & "]: " & loclayso(txt_soluong_nk.Text) & " " & txt_tendp_nk.Text & " [" & txt_madp_nk.Text & "]")
        MessageBox.Show("Đã nhập kho thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        khoitaonhapkho()
    End Sub

    ''' <summary>
    ''' Loads one receipt for editing. Sub-item 5 of the clicked row holds ID_Kho, the receipt's
    ''' key.
    ''' </summary>
    Private Sub lv_khodp_Click(sender As Object, e As EventArgs) Handles lv_khodp.Click
        SQL.AddParam("@kho", lv_khodp.SelectedItems(0).SubItems(5).Text)
        ' The LEFT JOIN keeps the receipt even when its type has no row in UniForm_ID. Donvi is
        ' then NULL and shows as an empty string.
        SQL.ExecQuery("SELECT k.*, i.Donvi FROM UniForm_kho k LEFT JOIN UniForm_ID i ON i.ID_Un = k.ID_Un WHERE k.ID_Kho = @kho ;")
        If SQL.HasException(True) Then Exit Sub
        ' Only a single matching receipt fills the fields.
        If SQL.RecordCount <> 1 Then Exit Sub
        Dim row As DataRow = SQL.DBDT.Rows(0)
        txt_makho.Text = row.Item("ID_Kho").ToString()
        txt_madp_nk.Text = row.Item("ID_Un").ToString()
        txt_tendp_nk.Text = row.Item("Name_Un").ToString()
        txt_soluong_nk.Text = row.Item("Soluong").ToString()
        lb_donvitinh_nk.Text = row.Item("Donvi").ToString()
        txt_ngaynhapkho.Text = ngayhienthi(row.Item("Ngaynhap"))
        Dim size As String = row.Item("Size").ToString()
        If size = "Free Size" Then radio_free.Checked = True
        If size = "S" Then radio_s.Checked = True
        If size = "M" Then radio_m.Checked = True
        If size = "L" Then radio_l.Checked = True
        If size = "XL" Then radio_xl.Checked = True
        If size = "XXL" Then radio_xxl.Checked = True
        If size = "XXXL" Then radio_xxxl.Checked = True
        ' Hiding the add button leaves Save as the path for this receipt, so it is updated in
        ' place rather than inserted again.
        btn_add_nk.Visible = False
        cb_khoa_nk.Checked = CType(row.Item("Lock").ToString(), Boolean)
        ' Save shows for an unlocked receipt, or for any receipt when the user has Permisson.
        btn_save_nk.Visible = (cb_khoa_nk.Checked = False Or Permisson = True)
    End Sub

    ''' <summary>
    ''' Updates the receipt whose code is in txt_makho, after the same field check as
    ''' btn_add_nk_Click and then the lock check.
    ''' </summary>
    Private Sub btn_save_nk_Click(sender As Object, e As EventArgs) Handles btn_save_nk.Click
        If Trim(txt_madp_nk.Text) = "" Or loclayso(txt_soluong_nk.Text) < 1 Or checkdate(txt_ngaynhapkho.Text) = False Then
            MessageBox.Show("Vui lòng chọn đồng phục và nhập số lượng, ngày nhập!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        SQL.AddParam("@kho", txt_makho.Text)
        SQL.ExecQuery("SELECT Lock FROM UniForm_kho WHERE ID_Kho = @kho ;")
        If SQL.HasException(True) Then Exit Sub
        ' The lock is read from the stored receipt, not from cb_khoa_nk. Unticking the box
        ' therefore cannot open a locked receipt to a user without Permisson.
        If daKhoa() Then Exit Sub
        SQL.AddParam("@kho", txt_makho.Text)
        SQL.AddParam("@id", txt_madp_nk.Text)
        SQL.AddParam("@ten", txt_tendp_nk.Text)
        SQL.AddParam("@soluong", loclayso(txt_soluong_nk.Text))
        SQL.AddParam("@size", lb_size_nk.Text)
        SQL.AddParam("@ngay", CDate(txt_ngaynhapkho.Text))
        SQL.AddParam("@lock", cb_khoa_nk.Checked)
        ' The type code, name, quantity, size, date and lock are all rewritten, while ID_Kho stays
        ' the key.
        SQL.ExecQuery("UPDATE UniForm_kho SET ID_Un = @id, Name_Un = @ten, Soluong = @soluong, Size = @size, Ngaynhap = @ngay, Lock = @lock WHERE ID_Kho = @kho ;")
        If SQL.HasException(True) Then Exit Sub
        LogAdd(Userlogin, "Sửa nhập kho [" & txt_makho.Text & "]: " & loclayso(txt_soluong_nk.Text) & " " & txt_tendp_nk.Text & " [" & txt_madp_nk.Text & "]")
        MessageBox.Show("Đã lưu nhập kho thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        khoitaonhapkho()
    End Sub

    Private Sub btn_reset_nk_Click(sender As Object, e As EventArgs) Handles btn_reset_nk.Click
        khoitaonhapkho()
    End Sub
#End Region

#Region "Xuất kho"
    ''' <summary>
    ''' Records an issue of a uniform type to an employee. Both the type and the employee code are
    ''' required.
    ''' </summary>
    Private Sub btn_add_xk_Click(sender As Object, e As EventArgs) Handles btn_add_xk.Click
        If Trim(txt_madp_xk.Text) = "" Or Trim(txt_manv_xk.Text) = "" Or loclayso(txt_soluong_xk.Text) < 1 Or checkdate(txt_ngayxuat.Text) = False Then
            MessageBox.Show("Vui lòng chọn đồng phục, nhân viên và nhập số lượng, ngày xuất!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' txt_maxuat supplies ID_Xuat, the key that lv_xk_Click, lv_timkiem_Click and
        ' btn_add_ht_Click use to find this issue again.
        SQL.AddParam("@xuat", txt_maxuat.Text)
        SQL.AddParam("@id", txt_madp_xk.Text)
        SQL.AddParam("@ten", txt_tendp_xk.Text)
        SQL.AddParam("@manv", txt_manv_xk.Text)
        SQL.AddParam("@tennv", txt_tennv_xk.Text)
        SQL.AddParam("@soluong", loclayso(txt_soluong_xk.Text))
        SQL.AddParam("@size", lb_size_xk.Text)
        SQL.AddParam("@ngay", CDate(txt_ngayxuat.Text))
        SQL.AddParam("@lock", cb_lock_xk.Checked)
        ' A new issue starts as not returned, with no lost items and no compensation: Refurn
        ' false, Soluongmat 0 and Tienmat 0. btn_find_Click and the issued report list only rows
        ' with Refurn false, so the issue appears there until btn_add_ht_Click marks it returned.
        SQL.ExecQuery("INSERT INTO UniForm_xuat (ID_Xuat, ID_Un, Name_Un, User_ID, User_Name, Soluong, Size, Ngayxuat, Refurn, Soluongmat, Tienmat, Lock) VALUES (@xuat, @id, @ten, @manv, @tennv, @soluong, @size, @ngay, false, 0, 0, @lock);")
        If SQL.HasException(True) Then Exit Sub
        LogAdd(Userlogin, "Xuất kho [" & txt_maxuat.Text & "]: " & loclayso(txt_soluong_xk.Text) & " " & txt_tendp_xk.Text & " cho [" & txt_manv_xk.Text & "] " & txt_tennv_xk.Text)
        MessageBox.Show("Đã xuất kho thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        ' Resets the issue tab after a successful insert.
        khoitaoxuatkho()
    End Sub

    ''' <summary>
    ''' On the issue tab the clicked issue goes into the issue fields for saving; on the return tab
    ''' it is picked for return, as lv_timkiem_Click does.
    ''' </summary>
    Private Sub lv_xk_Click(sender As Object, e As EventArgs) Handles lv_xk.Click
        ' Sub-item 7 of the clicked row holds ID_Xuat, which matches the column layout of
        ' lv_timkiem.
        SQL.AddParam("@xuat", lv_xk.SelectedItems(0).SubItems(7).Text)
        ' The join brings the type's unit Donvi and price Giatien along with the issue. A missing
        ' type leaves both NULL, and they show as empty strings.
        SQL.ExecQuery("SELECT x.*, i.Donvi, i.Giatien FROM UniForm_xuat x LEFT JOIN UniForm_ID i ON i.ID_Un = x.ID_Un WHERE x.ID_Xuat = @xuat ;")
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount <> 1 Then Exit Sub
        Dim row As DataRow = SQL.DBDT.Rows(0)
        Dim size As String = row.Item("Size").ToString()
        ' The lock is read once here and used by both tabs below.
        Dim khoa As Boolean = CType(row.Item("Lock").ToString(), Boolean)
        If Panel_xuatkho.Visible = True Then
            txt_maxuat.Text = row.Item("ID_Xuat").ToString()
            txt_madp_xk.Text = row.Item("ID_Un").ToString()
            txt_tendp_xk.Text = row.Item("Name_Un").ToString()
            txt_manv_xk.Text = row.Item("User_ID").ToString()
            txt_tennv_xk.Text = row.Item("User_Name").ToString()
            txt_soluong_xk.Text = row.Item("Soluong").ToString()
            lb_donvi_xk.Text = row.Item("Donvi").ToString()
            txt_ngayxuat.Text = ngayhienthi(row.Item("Ngayxuat"))
            If size = "Free Size" Then radio_free_xk.Checked = True
            If size = "S" Then radio_s_xk.Checked = True
            If size = "M" Then radio_m_xk.Checked = True
            If size = "L" Then radio_l_xk.Checked = True
            If size = "XL" Then radio_xl_xk.Checked = True
            If size = "XXL" Then radio_xxl_xk.Checked = True
            If size = "XXXL" Then radio_xxxl_xk.Checked = True
            ' As in lv_id_Click, this direct call refreshes lb_size_xk even when the matching
            ' radio button was already checked.
            Call Sizedp_xk()
            btn_add_xk.Visible = False
            cb_lock_xk.Checked = khoa
            ' Save is offered for an unlocked issue, or for any issue when the user has Permisson.
            btn_save_xk.Visible = (khoa = False Or Permisson = True)
        End If
        ' On the return tab, the whole issue fills the return fields. The price from UniForm_ID
        ' goes into txt_dongia_ht, the unit price that the compensation uses.
        If Panel_hoantra.Visible = True Then
            txt_maxuat_ht.Text = row.Item("ID_Xuat").ToString()
            txt_manv_ht.Text = row.Item("User_ID").ToString()
            txt_tennv_ht.Text = row.Item("User_Name").ToString()
            txt_madp_ht.Text = row.Item("ID_Un").ToString()
            txt_tendp_ht.Text = row.Item("Name_Un").ToString()
            txt_soluongmuon_ht.Text = row.Item("Soluong").ToString()
            txt_dongia_ht.Text = row.Item("Giatien").ToString()
            lb_donvimuon_ht.Text = row.Item("Donvi").ToString()
            lb_donvi_ht.Text = row.Item("Donvi").ToString()
            lb_donvimat_ht.Text = row.Item("Donvi").ToString()
            If size = "Free Size" Then radio_free_ht.Checked = True
            If size = "S" Then radio_s_ht.Checked = True
            If size = "M" Then radio_m_ht.Checked = True
            If size = "L" Then radio_l_ht.Checked = True
            If size = "XL" Then radio_xl_ht.Checked = True
            If size = "XXL" Then radio_xxl_ht.Checked = True
            If size = "XXXL" Then radio_xxxl_ht.Checked = True
            cb_lock_ht.Checked = khoa
            ' The return button follows the same rule as Save: it shows for an unlocked issue, and
            ' for a locked one only when the user has Permisson.
            btn_add_ht.Visible = (khoa = False Or Permisson = True)
        End If
    End Sub

    ''' <summary>
    ''' Updates the issue in txt_maxuat. Refurn, Soluongmat and Tienmat are not in the UPDATE, so
    ''' editing an issue keeps its return details.
    ''' </summary>
    Private Sub btn_save_xk_Click(sender As Object, e As EventArgs) Handles btn_save_xk.Click
        If Trim(txt_madp_xk.Text) = "" Or Trim(txt_manv_xk.Text) = "" Or loclayso(txt_soluong_xk.Text) < 1 Or checkdate(txt_ngayxuat.Text) = False Then
            MessageBox.Show("Vui lòng chọn đồng phục, nhân viên và nhập số lượng, ngày xuất!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        SQL.AddParam("@xuat", txt_maxuat.Text)
        SQL.ExecQuery("SELECT Lock FROM UniForm_xuat WHERE ID_Xuat = @xuat ;")
        If SQL.HasException(True) Then Exit Sub
        ' daKhoa must read the Lock from the SELECT just above before any other query runs.
        If daKhoa() Then Exit Sub
        SQL.AddParam("@xuat", txt_maxuat.Text)
        SQL.AddParam("@id", txt_madp_xk.Text)
        SQL.AddParam("@ten", txt_tendp_xk.Text)
        SQL.AddParam("@manv", txt_manv_xk.Text)
        SQL.AddParam("@tennv", txt_tennv_xk.Text)
        SQL.AddParam("@soluong", loclayso(txt_soluong_xk.Text))
        SQL.AddParam("@size", lb_size_xk.Text)
        SQL.AddParam("@ngay", CDate(txt_ngayxuat.Text))
        SQL.AddParam("@lock", cb_lock_xk.Checked)
        SQL.ExecQuery("UPDATE UniForm_xuat SET ID_Un = @id, Name_Un = @ten, User_ID = @manv, User_Name = @tennv, Soluong = @soluong, Size = @size, Ngayxuat = @ngay, Lock = @lock WHERE ID_Xuat = @xuat ;")
        If SQL.HasException(True) Then Exit Sub
        LogAdd(Userlogin, "Sửa xuất kho [" & txt_maxuat.Text & "]: " & loclayso(txt_soluong_xk.Text) & " " & txt_tendp_xk.Text & " cho [" & txt_manv_xk.Text & "] " & txt_tennv_xk.Text)
        MessageBox.Show("Đã lưu xuất kho thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        khoitaoxuatkho()
    End Sub

    Private Sub btn_reset_xk_Click(sender As Object, e As EventArgs) Handles btn_reset_xk.Click
        khoitaoxuatkho()
    End Sub
#End Region

#Region "Hoàn trả"
    ''' <summary>
    ''' Marks an issue as returned by updating the issue row; no new row is added.
    ''' </summary>
    Private Sub btn_add_ht_Click(sender As Object, e As EventArgs) Handles btn_add_ht.Click
        ' The returned quantity must be filled in, yet only the lost quantity and the compensation
        ' are stored.
        If Trim(txt_maxuat_ht.Text) = "" Or Trim(txt_soluong_ht.Text) = "" Or checkdate(txt_ngaytra.Text) = False Then
            MessageBox.Show("Vui lòng chọn lần xuất kho và nhập số lượng trả, ngày trả!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        SQL.AddParam("@xuat", txt_maxuat_ht.Text)
        SQL.ExecQuery("SELECT Lock FROM UniForm_xuat WHERE ID_Xuat = @xuat ;")
        If SQL.HasException(True) Then Exit Sub
        ' A locked issue blocks the return for a user without Permisson, and daKhoa shows the
        ' message.
        If daKhoa() Then Exit Sub
        SQL.AddParam("@xuat", txt_maxuat_ht.Text)
        SQL.AddParam("@ngay", CDate(txt_ngaytra.Text))
        SQL.AddParam("@mat", loclayso(txt_soluongmat_ht.Text))
        ' The compensation box shows grouped digits such as "150,000", and loclayso gives the
        ' number stored in Tienmat.
        SQL.AddParam("@tien", loclayso(txt_tiendenbu_ht.Text))
        SQL.AddParam("@lock", cb_lock_ht.Checked)
        ' Setting Refurn to true removes the issue from btn_find_Click and from the issued report.
        ' It also adds the issue to the returned report and its VND total.
        SQL.ExecQuery("UPDATE UniForm_xuat SET Refurn = true, Ngaytra = @ngay, Soluongmat = @mat, Tienmat = @tien, Lock = @lock WHERE ID_Xuat = @xuat ;")
        If SQL.HasException(True) Then Exit Sub
        LogAdd(Userlogin, "Hoàn trả [" & txt_maxuat_ht.Text & "]: " & txt_tendp_ht.Text & " của [" & txt_manv_ht.Text & "] " & txt_tennv_ht.Text & ", mất " & loclayso(txt_soluongmat_ht.Text))
        MessageBox.Show("Đã hoàn trả thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        ' Resets the return tab after the update.
        khoitaohoantra()
    End Sub

    ''' <summary>
    ''' Example: 5 issued and 3 returned give 2 lost. The compensation is then 2 times the unit
    ''' price in txt_dongia_ht.
    ''' </summary>
    Private Sub btn_mat_Click(sender As Object, e As EventArgs) Handles btn_mat.Click
        ' Lost = issued less returned; setting it recomputes the compensation.
        txt_soluongmat_ht.Text = loclayso(txt_soluongmuon_ht.Text) - loclayso(txt_soluong_ht.Text)
    End Sub

    Private Sub btn_reset_ht_Click(sender As Object, e As EventArgs) Handles btn_reset_ht.Click
        khoitaohoantra()
    End Sub
#End Region

    ''' <summary>
    ''' Reads the Lock of the row just selected into SQL.DBDT: True (with a message) when it is locked
    ''' and this user has no Permisson, so the change is refused.
    ''' </summary>
    Private Function daKhoa() As Boolean
        ' AndAlso stops at the first false part, so the Boolean conversion runs only when exactly
        ' one row came back. Zero rows, as for a code not yet in the table, count as not locked.
        If SQL.RecordCount = 1 AndAlso CType(SQL.DBDT.Rows(0)(0).ToString(), Boolean) AndAlso Permisson = False Then
            MessageBox.Show("Dữ liệu đã bị khóa, chỉ quản trị viên mới được sửa!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' A stored date as dd/MM/yyyy for the date boxes.
    ''' </summary>
    Private Function ngayhienthi(ngay As Object) As String
        ' A NULL date gives an empty box instead of reaching CDate.
        If IsDBNull(ngay) Then Return ""
        Dim d As Date = CDate(ngay)
        ' Day and month are padded to two digits but the year is not, so day 7 of month 3 gives
        ' "07/03/" followed by the year.
        Return Format(d.Day, "00") & "/" & Format(d.Month, "00") & "/" & d.Year
    End Function

#Region "Size"
    ''' <summary>
    ''' Each receive-tab size button calls Sizedp, once for the button being cleared and once for
    ''' the button being set.
    ''' </summary>
    Private Sub radio_free_CheckedChanged(sender As Object, e As EventArgs) Handles radio_free.CheckedChanged
        Sizedp()
    End Sub
    Private Sub radio_s_CheckedChanged(sender As Object, e As EventArgs) Handles radio_s.CheckedChanged
        Sizedp()
    End Sub
    Private Sub radio_m_CheckedChanged(sender As Object, e As EventArgs) Handles radio_m.CheckedChanged
        Sizedp()
    End Sub
    Private Sub radio_l_CheckedChanged(sender As Object, e As EventArgs) Handles radio_l.CheckedChanged
        Sizedp()
    End Sub
    Private Sub radio_xl_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xl.CheckedChanged
        Sizedp()
    End Sub
    Private Sub radio_xxl_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xxl.CheckedChanged
        Sizedp()
    End Sub
    Private Sub radio_xxxl_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xxxl.CheckedChanged
        Sizedp()
    End Sub

    ''' <summary>
    ''' The declare-tab size buttons call Sizedp_kb in the same way.
    ''' </summary>
    Private Sub radio_free_kb_CheckedChanged(sender As Object, e As EventArgs) Handles radio_free_kb.CheckedChanged
        Sizedp_kb()
    End Sub
    Private Sub radio_s_kb_CheckedChanged(sender As Object, e As EventArgs) Handles radio_s_kb.CheckedChanged
        Sizedp_kb()
    End Sub
    Private Sub radio_m_kb_CheckedChanged(sender As Object, e As EventArgs) Handles radio_m_kb.CheckedChanged
        Sizedp_kb()
    End Sub
    Private Sub radio_l_kb_CheckedChanged(sender As Object, e As EventArgs) Handles radio_l_kb.CheckedChanged
        Sizedp_kb()
    End Sub
    Private Sub radio_xl_kb_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xl_kb.CheckedChanged
        Sizedp_kb()
    End Sub
    Private Sub radio_xxl_kb_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xxl_kb.CheckedChanged
        Sizedp_kb()
    End Sub
    Private Sub radio_xxxl_kb_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xxxl_kb.CheckedChanged
        Sizedp_kb()
    End Sub

    ''' <summary>
    ''' The issue-tab size buttons call Sizedp_xk in the same way.
    ''' </summary>
    Private Sub radio_free_xk_CheckedChanged(sender As Object, e As EventArgs) Handles radio_free_xk.CheckedChanged
        Sizedp_xk()
    End Sub
    Private Sub radio_s_xk_CheckedChanged(sender As Object, e As EventArgs) Handles radio_s_xk.CheckedChanged
        Sizedp_xk()
    End Sub
    Private Sub radio_m_xk_CheckedChanged(sender As Object, e As EventArgs) Handles radio_m_xk.CheckedChanged
        Sizedp_xk()
    End Sub
    Private Sub radio_l_xk_CheckedChanged(sender As Object, e As EventArgs) Handles radio_l_xk.CheckedChanged
        Sizedp_xk()
    End Sub
    Private Sub radio_xl_xk_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xl_xk.CheckedChanged
        Sizedp_xk()
    End Sub
    Private Sub radio_xxl_xk_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xxl_xk.CheckedChanged
        Sizedp_xk()
    End Sub
    Private Sub radio_xxxl_xk_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xxxl_xk.CheckedChanged
        Sizedp_xk()
    End Sub

    ''' <summary>
    ''' Puts the size picked on the issue tab into lb_size_xk.
    ''' </summary>
    Private Sub Sizedp_xk()
        ' When no button is checked, the label keeps its previous text.
        If radio_free_xk.Checked = True Then lb_size_xk.Text = "Free Size"
        If radio_s_xk.Checked = True Then lb_size_xk.Text = "S"
        If radio_m_xk.Checked = True Then lb_size_xk.Text = "M"
        If radio_l_xk.Checked = True Then lb_size_xk.Text = "L"
        If radio_xl_xk.Checked = True Then lb_size_xk.Text = "XL"
        If radio_xxl_xk.Checked = True Then lb_size_xk.Text = "XXL"
        If radio_xxxl_xk.Checked = True Then lb_size_xk.Text = "XXXL"
    End Sub
#End Region

#Region "Lịch"
    ''' <summary>
    ''' Each calendar button opens zlich under its date box (or closes it), on the box's date or today.
    ''' </summary>
    Private Sub molich(loai As Integer, o As MaskedTextBox)
        ' A second click on any calendar button closes zlich, even when it was opened for another
        ' box.
        If zlich.Visible = True Then
            zlich.Visible = False
            ' Typelich 0 matches no Case in zlich_DateSelected, so a closed calendar writes into
            ' no box.
            Typelich = 0
        Else
            zlich.Visible = True
            Typelich = loai
            ' Takes the point 3 pixels below the box's bottom edge and converts it from the
            ' parent's coordinates to screen coordinates, then to the form's client coordinates.
            ' The calendar therefore lands under the box whichever container holds it.
            zlich.Location = Me.PointToClient(o.Parent.PointToScreen(New Point(o.Left, o.Bottom + 3)))
            ' An empty or invalid box opens the calendar on today. Otherwise it opens on the box's
            ' own date, which checkdate has already accepted, so CDate can read it.
            If checkdate(o.Text) = False Then
                zlich.SelectionEnd = Today
            Else
                zlich.SelectionEnd = CDate(o.Text)
            End If
        End If
    End Sub

    Private Sub btn_lich_kb_Click(sender As Object, e As EventArgs) Handles btn_lich_kb.Click
        molich(1, txt_ngaykhaibao)
    End Sub
    Private Sub btn_lich_nk_Click(sender As Object, e As EventArgs) Handles btn_lich_nk.Click
        molich(2, txt_ngaynhapkho)
    End Sub
    Private Sub btn_lich_xk_Click(sender As Object, e As EventArgs) Handles btn_lich_xk.Click
        molich(3, txt_ngayxuat)
    End Sub
    Private Sub btn_lich_ht_Click(sender As Object, e As EventArgs) Handles btn_lich_ht.Click
        molich(4, txt_ngaytra)
    End Sub

    ''' <summary>
    ''' Writes the picked date into the box that Typelich chooses, in the same dd/MM/yyyy form as
    ''' ngayhienthi, then closes the calendar.
    ''' </summary>
    Private Sub zlich_DateSelected(sender As Object, e As DateRangeEventArgs) Handles zlich.DateSelected
        ' Only the start of the range is used, so selecting several days writes the first one.
        Dim dateValue As Date = e.Start.Date
        Dim ngay As String = Format(dateValue.Day, "00") & "/" & Format(dateValue.Month, "00") & "/" & dateValue.Year
        Select Case Typelich
            Case 1
                txt_ngaykhaibao.Text = ngay
            Case 2
                txt_ngaynhapkho.Text = ngay
            Case 3
                txt_ngayxuat.Text = ngay
            Case 4
                txt_ngaytra.Text = ngay
        End Select
        ' Typelich is kept after closing, and molich sets it again on the next opening.
        zlich.Visible = False
    End Sub

    ''' <summary>
    ''' Moving the pointer off the calendar closes it without a date, the same way lv_timkiem hides.
    ''' </summary>
    Private Sub zlich_MouseLeave(sender As Object, e As EventArgs) Handles zlich.MouseLeave
        zlich.Visible = False
    End Sub

    ''' <summary>
    ''' "  /  /" is the text of an empty date mask. Clicking such a box puts the caret at the start,
    ''' so typing fills the day first.
    ''' </summary>
    Private Sub txt_ngaykhaibao_Click(sender As Object, e As EventArgs) Handles txt_ngaykhaibao.Click
        If txt_ngaykhaibao.Text = "  /  /" Then txt_ngaykhaibao.SelectionStart = 0
    End Sub
    Private Sub txt_ngaynhapkho_Click(sender As Object, e As EventArgs) Handles txt_ngaynhapkho.Click
        If txt_ngaynhapkho.Text = "  /  /" Then txt_ngaynhapkho.SelectionStart = 0
    End Sub
    Private Sub txt_ngayxuat_Click(sender As Object, e As EventArgs) Handles txt_ngayxuat.Click
        If txt_ngayxuat.Text = "  /  /" Then txt_ngayxuat.SelectionStart = 0
    End Sub
    Private Sub txt_ngaytra_Click(sender As Object, e As EventArgs) Handles txt_ngaytra.Click
        If txt_ngaytra.Text = "  /  /" Then txt_ngaytra.SelectionStart = 0
    End Sub

    ''' <summary>
    ''' An empty mask is allowed; a typed date that fails checkdate is cleared after the message.
    ''' </summary>
    Private Sub kiemtrangay(o As MaskedTextBox)
        ' The empty mask text passes this check, so a date box may be left empty until a save
        ' handler tests it with checkdate. A typed date that fails is cleared back to the empty
        ' mask.
        If o.Text <> "  /  /" And checkdate(o.Text) = False Then
            MessageBox.Show("Ngày không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            o.Clear()
        End If
    End Sub
    Private Sub txt_ngaykhaibao_Leave(sender As Object, e As EventArgs) Handles txt_ngaykhaibao.Leave
        kiemtrangay(txt_ngaykhaibao)
    End Sub
    Private Sub txt_ngaynhapkho_Leave(sender As Object, e As EventArgs) Handles txt_ngaynhapkho.Leave
        kiemtrangay(txt_ngaynhapkho)
    End Sub
    Private Sub txt_ngayxuat_Leave(sender As Object, e As EventArgs) Handles txt_ngayxuat.Leave
        kiemtrangay(txt_ngayxuat)
    End Sub
    Private Sub txt_ngaytra_Leave(sender As Object, e As EventArgs) Handles txt_ngaytra.Leave
        kiemtrangay(txt_ngaytra)
    End Sub
#End Region

#Region "Số"
    ''' <summary>
    ''' Unlike the quantity boxes that use chiso, the price box also takes '.'.
    ''' </summary>
    Private Sub txt_dongia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_dongia.KeyPress
        Dim maphim As Integer = Asc(e.KeyChar)
        e.Handled = Not (maphim >= 48 And maphim <= 57 Or maphim = 8 Or maphim = 46)
    End Sub

    ''' <summary>
    ''' Uses the same grouping as the compensation box: 150000 becomes "150,000" and the caret moves
    ''' to the end. Setting Text raises this handler again with the grouped text.
    ''' </summary>
    Private Sub txt_dongia_TextChanged(sender As Object, e As EventArgs) Handles txt_dongia.TextChanged
        If IsNumeric(txt_dongia.Text) Then
            Dim giatri As Double = CDbl(txt_dongia.Text)
            txt_dongia.Text = giatri.ToString("###,###,###")
            txt_dongia.SelectionStart = txt_dongia.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' The return tab's unit price box, which lv_xk_Click fills from Giatien, is grouped the same
    ''' way.
    ''' </summary>
    Private Sub txt_dongia_ht_TextChanged(sender As Object, e As EventArgs) Handles txt_dongia_ht.TextChanged
        If IsNumeric(txt_dongia_ht.Text) Then
            Dim giatri As Double = CDbl(txt_dongia_ht.Text)
            txt_dongia_ht.Text = giatri.ToString("###,###,###")
            txt_dongia_ht.SelectionStart = txt_dongia_ht.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' The quantity boxes take digits and backspace only.
    ''' </summary>
    Private Sub chiso(e As KeyPressEventArgs)
        ' Allows codes 48 to 57 for digits and 8 for backspace. The '.' key (46) is left out, so
        ' quantities are whole numbers.
        Dim maphim As Integer = Asc(e.KeyChar)
        e.Handled = Not (maphim >= 48 And maphim <= 57 Or maphim = 8)
    End Sub
    Private Sub txt_soluong_nk_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_soluong_nk.KeyPress
        chiso(e)
    End Sub
    Private Sub txt_soluong_xk_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_soluong_xk.KeyPress
        chiso(e)
    End Sub
    Private Sub txt_soluong_ht_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_soluong_ht.KeyPress
        chiso(e)
    End Sub
    Private Sub txt_soluongmat_ht_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_soluongmat_ht.KeyPress
        chiso(e)
    End Sub
#End Region
End Class
