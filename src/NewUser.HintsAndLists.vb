Imports System.IO
Imports ExcelDataReader

Partial Public Class NewUser
    Inherits System.Windows.Forms.Form

#Region "Ghi chú"
    ' Each field shows its own hint in txt_ghichu when clicked, as txt_ngaysinh_Click does.
    Private Sub txt_hovaten_Click(sender As Object, e As EventArgs) Handles txt_hovaten.Click
        ' txt_ghichu is one shared hint line. Each handler in this region sets both its Text and
        ' its ForeColor, so the line always shows the hint of the last control clicked, and any
        ' earlier colour is replaced by blue.
        txt_ghichu.Text = "Vui lòng nhập họ và tên đầy đủ của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_email_Click(sender As Object, e As EventArgs) Handles txt_email.Click
        txt_ghichu.Text = "Vui lòng nhập địa chỉ email của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_trinhdo_Click(sender As Object, e As EventArgs) Handles txt_trinhdo.Click
        txt_ghichu.Text = "Vui lòng nhập trình độ học vấn của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_masonv_Click(sender As Object, e As EventArgs) Handles txt_masonv.Click
        txt_ghichu.Text = "Vui lòng nhập mã số nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_cmnd_Click(sender As Object, e As EventArgs) Handles txt_cmnd.Click
        txt_ghichu.Text = "Vui lòng nhập số CMND/CCCD/Passport của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_noicap_Click(sender As Object, e As EventArgs) Handles txt_noicap.Click
        txt_ghichu.Text = "Vui lòng nhập nơi cấp CMND/CCCD/Passport của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_chuyenmon_Click(sender As Object, e As EventArgs) Handles txt_chuyenmon.Click
        txt_ghichu.Text = "Vui lòng nhập chuyên môn của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_truong_Click(sender As Object, e As EventArgs) Handles txt_truong.Click
        txt_ghichu.Text = "Vui lòng nhập trường đào tạo của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_vanbangbosung_Click(sender As Object, e As EventArgs) Handles txt_vanbangbosung.Click
        txt_ghichu.Text = "Vui lòng nhập văn bằng bổ sung của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_diachi_tt_Click(sender As Object, e As EventArgs) Handles txt_diachi_tt.Click
        txt_ghichu.Text = "Vui lòng nhập số nhà, tên đường của địa chỉ thường trú"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_diachi_nq_Click(sender As Object, e As EventArgs) Handles txt_diachi_nq.Click
        txt_ghichu.Text = "Vui lòng nhập số nhà, tên đường của nguyên quán"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_luongthuviec_Click(sender As Object, e As EventArgs) Handles txt_luongthuviec.Click
        ' The three salary hints ask for digits only. btn_in passes these boxes through loclayso
        ' before binding them, not as raw text.
        txt_ghichu.Text = "Vui lòng nhập lương thử việc của nhân viên (chỉ nhập số)"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_luongchinhthuc_Click(sender As Object, e As EventArgs) Handles txt_luongchinhthuc.Click
        txt_ghichu.Text = "Vui lòng nhập lương chính thức của nhân viên (chỉ nhập số)"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_luongbhxh_Click(sender As Object, e As EventArgs) Handles txt_luongbhxh.Click
        txt_ghichu.Text = "Vui lòng nhập lương đóng BHXH của nhân viên (chỉ nhập số)"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_sobank_Click(sender As Object, e As EventArgs) Handles txt_sobank.Click
        txt_ghichu.Text = "Vui lòng nhập số tài khoản ngân hàng của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_tenbank_Click(sender As Object, e As EventArgs) Handles txt_tenbank.Click
        txt_ghichu.Text = "Vui lòng nhập tên ngân hàng của tài khoản nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_sohdld1_Click(sender As Object, e As EventArgs) Handles txt_sohdld1.Click
        ' btn_gethdld can also fill the three contract-number boxes through laysotiep. That
        ' overwrites whatever was typed here.
        txt_ghichu.Text = "Vui lòng nhập số HĐLĐ lần 1 của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_sohdld2_Click(sender As Object, e As EventArgs) Handles txt_sohdld2.Click
        txt_ghichu.Text = "Vui lòng nhập số HĐLĐ lần 2 của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_sohdld3_Click(sender As Object, e As EventArgs) Handles txt_sohdld3.Click
        txt_ghichu.Text = "Vui lòng nhập số HĐLĐ lần 3 của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_soqdnv_Click(sender As Object, e As EventArgs) Handles txt_soqdnv.Click
        ' btn_getqdnv fills this box the same way, with a "QD" number from laysotiep.
        txt_ghichu.Text = "Vui lòng nhập số quyết định nghỉ việc của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_url_filescan_Click(sender As Object, e As EventArgs) Handles txt_url_filescan.Click
        ' The box's text is stored as Url_FileScan when btn_in writes the row.
        txt_ghichu.Text = "Vui lòng chọn file scan hồ sơ (PDF) của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_quoctich_Click(sender As Object, e As EventArgs) Handles cb_quoctich.Click
        txt_ghichu.Text = "Vui lòng chọn quốc tịch của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_TP_tt_Click(sender As Object, e As EventArgs) Handles cb_TP_tt.Click
        txt_ghichu.Text = "Vui lòng chọn tỉnh/thành phố của địa chỉ thường trú"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_QH_tt_Click(sender As Object, e As EventArgs) Handles cb_QH_tt.Click
        txt_ghichu.Text = "Vui lòng chọn quận/huyện của địa chỉ thường trú"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_PX_tt_Click(sender As Object, e As EventArgs) Handles cb_PX_tt.Click
        txt_ghichu.Text = "Vui lòng chọn phường/xã của địa chỉ thường trú"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_TP_nq_Click(sender As Object, e As EventArgs) Handles cb_TP_nq.Click
        txt_ghichu.Text = "Vui lòng chọn tỉnh/thành phố của nguyên quán"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_QH_nq_Click(sender As Object, e As EventArgs) Handles cb_QH_nq.Click
        txt_ghichu.Text = "Vui lòng chọn quận/huyện của nguyên quán"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_PX_nq_Click(sender As Object, e As EventArgs) Handles cb_PX_nq.Click
        txt_ghichu.Text = "Vui lòng chọn phường/xã của nguyên quán"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_phongban_Click(sender As Object, e As EventArgs) Handles cb_phongban.Click
        ' cb_phongban and cb_chucvu are among the fields btn_in requires, together with the name,
        ' birth date, phone and employee code.
        txt_ghichu.Text = "Vui lòng chọn bộ phận làm việc của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_chucvu_Click(sender As Object, e As EventArgs) Handles cb_chucvu.Click
        txt_ghichu.Text = "Vui lòng chọn chức vụ của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_sothangthuviec_Click(sender As Object, e As EventArgs) Handles cb_sothangthuviec.Click
        txt_ghichu.Text = "Vui lòng chọn số tháng thử việc của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_loaihdld1_Click(sender As Object, e As EventArgs) Handles cb_loaihdld1.Click
        txt_ghichu.Text = "Vui lòng chọn loại HĐLĐ lần 1 của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_loaihdld2_Click(sender As Object, e As EventArgs) Handles cb_loaihdld2.Click
        txt_ghichu.Text = "Vui lòng chọn loại HĐLĐ lần 2 của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_loaihdld3_Click(sender As Object, e As EventArgs) Handles cb_loaihdld3.Click
        txt_ghichu.Text = "Vui lòng chọn loại HĐLĐ lần 3 của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub cb_nop_vanbang_Click(sender As Object, e As EventArgs) Handles cb_nop_vanbang.Click
        txt_ghichu.Text = "Đánh dấu khi nhân viên đã nộp văn bằng"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub Radio_nam_Click(sender As Object, e As EventArgs) Handles Radio_nam.Click
        ' Both buttons of a pair show the same hint, because the question belongs to the pair. The
        ' same holds for the marital, division and company pairs below.
        txt_ghichu.Text = "Vui lòng chọn giới tính của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub Radio_nu_Click(sender As Object, e As EventArgs) Handles Radio_nu.Click
        txt_ghichu.Text = "Vui lòng chọn giới tính của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub Radio_docthan_Click(sender As Object, e As EventArgs) Handles Radio_docthan.Click
        txt_ghichu.Text = "Vui lòng chọn tình trạng hôn nhân của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub Radio_lapgiadinh_Click(sender As Object, e As EventArgs) Handles Radio_lapgiadinh.Click
        txt_ghichu.Text = "Vui lòng chọn tình trạng hôn nhân của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub Radio_resort_Click(sender As Object, e As EventArgs) Handles Radio_resort.Click
        txt_ghichu.Text = "Vui lòng chọn khối làm việc của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub Radio_lua_Click(sender As Object, e As EventArgs) Handles Radio_lua.Click
        txt_ghichu.Text = "Vui lòng chọn khối làm việc của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub Radio_28_Click(sender As Object, e As EventArgs) Handles Radio_28.Click
        txt_ghichu.Text = "Vui lòng chọn công ty của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub Radio_41_Click(sender As Object, e As EventArgs) Handles Radio_41.Click
        txt_ghichu.Text = "Vui lòng chọn công ty của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub
#End Region

#Region "Danh sách nhân viên"
    ' The columns List_Find shows; the resigned list adds the end date and the decision number.
    Const cot_danhsach As String = "Maso_NV, Hoten, Ngaysinh, Gioitinh, So_dien_thoai, Email, Thuoc_congty, Thuockhoi, Bophan, Chucvu"

    Private Sub btn_dshienco_Click(sender As Object, e As EventArgs) Handles btn_dshienco.Click
        ' There is no WHERE clause, so every row of DataWork is listed, ordered by employee code.
        SQL.ExecQuery("SELECT " & cot_danhsach & " FROM DataWork Order by Maso_NV ;")
        If SQL.HasException(True) Then Exit Sub
        hienthi_List_Find()
    End Sub

    Private Sub btn_dsnghiviec_Click(sender As Object, e As EventArgs) Handles btn_dsnghiviec.Click
        ' These are the same columns as the current list, plus the end date and the decision
        ' number. hienthi_List_Find gives those two columns their own headings.
        SQL.ExecQuery("SELECT " & cot_danhsach & ", Ngayketthuc, So_QDNV FROM Resigned Order by Maso_NV ;")
        If SQL.HasException(True) Then Exit Sub
        hienthi_List_Find()
    End Sub

    ''' <summary>
    ''' Shows the rows of the last query in List_Find over the form, with Vietnamese headings and
    ''' dates day first.
    ''' </summary>
    Private Sub hienthi_List_Find()
        ' Shown first: Mono makes the columns of a hidden grid only when it is shown.
        List_Find.Visible = True
        List_Find.BringToFront()
        ' The grid binds to SQL.DBDT exactly as the last query left it. That is why this method is
        ' only called right after the ExecQuery whose rows are wanted.
        List_Find.DataSource = SQL.DBDT
        For Each cot As DataGridViewColumn In List_Find.Columns
            ' LCase makes the match ignore the case of the database column names. A column not
            ' listed here keeps its database name as its heading.
            Select Case LCase(cot.DataPropertyName)
                Case "maso_nv" : cot.HeaderText = "Mã số NV"
                Case "hoten" : cot.HeaderText = "Họ và tên"
                Case "ngaysinh" : cot.HeaderText = "Ngày sinh"
                Case "gioitinh" : cot.HeaderText = "Giới tính"
                Case "so_dien_thoai" : cot.HeaderText = "Số điện thoại"
                Case "email" : cot.HeaderText = "Email"
                Case "thuoc_congty" : cot.HeaderText = "Công ty"
                Case "thuockhoi" : cot.HeaderText = "Khối"
                Case "bophan" : cot.HeaderText = "Bộ phận"
                Case "chucvu" : cot.HeaderText = "Chức vụ"
                Case "ngayketthuc" : cot.HeaderText = "Ngày nghỉ việc"
                Case "so_qdnv" : cot.HeaderText = "Số QĐ"
            End Select
            ' The format is set on every column, not only the date ones. String cells are not
            ' IFormattable, so the format leaves them as they are.
            cot.DefaultCellStyle.Format = "dd/MM/yyyy"
        Next
        ' Columns are resized after the headings are replaced, so the widths fit the Vietnamese
        ' headings rather than the column names.
        List_Find.AutoResizeColumns()
    End Sub

    ''' <summary>
    ''' The list is a pop-over and hides when the pointer leaves it, as lv_timkiem does on UniForm.
    ''' </summary>
    Private Sub List_Find_MouseLeave(sender As Object, e As EventArgs) Handles List_Find.MouseLeave
        ' Hiding does not unbind the grid. The next list or search rebinds it to fresh rows.
        List_Find.Visible = False
    End Sub

    ''' <summary>
    ''' Finds staff whose name holds the text in txt_hovaten, first among current staff and then,
    ''' if the user agrees, among resigned staff, as btn_find_masonv does. The matches show in
    ''' List_Find; the form itself is not filled.
    ''' </summary>
    Private Sub btn_find_hoten_Click(sender As Object, e As EventArgs) Handles btn_find_hoten.Click
        ' Only an exactly empty box is refused. Spaces pass and become part of the LIKE pattern.
        If txt_hovaten.Text = "" Then
            MessageBox.Show("Họ và tên chưa nhập. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            ' The % on both sides matches the text anywhere in the name, so "an" finds every name
            ' containing "an".
            SQL.AddParam("@hoten", "%" & txt_hovaten.Text & "%")
            SQL.ExecQuery("SELECT " & cot_danhsach & " FROM DataWork WHERE Hoten LIKE @hoten Order by Maso_NV ;")
            If SQL.HasException(True) Then Return
            ' When current staff match, the resigned search is skipped and those rows go straight
            ' to the list.
            If SQL.RecordCount < 1 Then
                Select Case MsgBox("Không tìm thấy thông tin nhân viên trong danh sách hiện tại, bạn muốn tìm ở danh sách đã nghỉ việc không?", MsgBoxStyle.YesNo)
                    Case vbYes
                        ' The second query gets its own @hoten, added again just before it, like
                        ' every ExecQuery in this file.
                        SQL.AddParam("@hoten", "%" & txt_hovaten.Text & "%")
                        SQL.ExecQuery("SELECT " & cot_danhsach & ", Ngayketthuc, So_QDNV FROM Resigned WHERE Hoten LIKE @hoten Order by Maso_NV ;")
                        If SQL.HasException(True) Then Return
                        ' When neither table matches, the list is not shown. When resigned staff
                        ' match, control falls through to hienthi_List_Find with the resigned rows
                        ' and their two extra columns.
                        If SQL.RecordCount < 1 Then
                            MessageBox.Show("Họ và tên này không tồn tại trong hệ thống!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                            Return
                        End If
                    ' Answering No returns without touching List_Find.
                    Case vbNo
                        Return
                End Select
            End If
            hienthi_List_Find()
        End If
    End Sub
#End Region

#Region "Chuyển NLĐ sang trạng thái đang làm việc"
    ''' <summary>
    ''' The mirror of btn_out: the found resigned employee goes back to current staff. The row is
    ''' written to DataWork from the form and then removed from Resigned.
    ''' </summary>
    Private Sub btn_in_Click(sender As Object, e As EventArgs) Handles btn_in.Click
        ' "  /  /" is what the date mask shows when no digit has been typed. Only txt_sdt is
        ' trimmed, so the other boxes pass with spaces alone. Or evaluates every operand before
        ' the test.
        If txt_hovaten.Text = "" Or txt_ngaysinh.Text = "  /  /" Or Trim(txt_sdt.Text) = "" Or txt_masonv.Text = "" Or cb_phongban.Text = "" Or cb_chucvu.Text = "" Then
            MessageBox.Show("Vui lòng nhập đầy đủ các mục (*)!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf kiemtraemailupdate(txt_email.Text, txt_masonv.Text) = False Then
            MessageBox.Show("Email nhân viên đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf kiemtrasdtupdate(txt_sdt.Text, txt_masonv.Text) = False Then
            MessageBox.Show("Số điện thoại nhân viên đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            ' Fixngay runs before any parameter is added, ahead of ngaysinh, ngaycap and the other
            ' date values bound below.
            Fixngay()
            SQL.AddParam("@masonv", txt_masonv.Text)
            SQL.AddParam("@hovaten", txt_hovaten.Text)
            ' Hoten stores the name as typed, while Name stores the same text passed through
            ' RemoveUnicode.
            SQL.AddParam("@name", RemoveUnicode(txt_hovaten.Text))
            SQL.AddParam("@ngaysinh", ngaysinh)
            SQL.AddParam("@gioitinh", txt_gioitinh.Text)
            SQL.AddParam("@sdt", txt_sdt.Text)
            SQL.AddParam("@email", txt_email.Text)
            SQL.AddParam("@socmnd", txt_cmnd.Text)
            SQL.AddParam("@ngaycap", ngaycap)
            SQL.AddParam("@noicap", txt_noicap.Text)
            SQL.AddParam("@quoctich", cb_quoctich.Text)
            SQL.AddParam("@tinhtrang", txt_tinhtrang.Text)
            SQL.AddParam("@trinhdo", txt_trinhdo.Text)
            SQL.AddParam("@chuyenmon", txt_chuyenmon.Text)
            SQL.AddParam("@truong", txt_truong.Text)
            SQL.AddParam("@trinhdotienganh", txt_trinhdotienganh.Text)
            SQL.AddParam("@vanbangbosung", txt_vanbangbosung.Text)
            ' Convert.ToByte of a Boolean gives 1 for checked and 0 for unchecked.
            SQL.AddParam("@nopcmnd", Convert.ToByte(cb_nop_cmnd.Checked))
            SQL.AddParam("@nopvanbang", Convert.ToByte(cb_nop_vanbang.Checked))
            SQL.AddParam("@tinhtt", cb_TP_tt.Text)
            SQL.AddParam("@quanhuyentt", cb_QH_tt.Text)
            SQL.AddParam("@phuongxatt", cb_PX_tt.Text)
            SQL.AddParam("@diachitt", txt_diachi_tt.Text)
            SQL.AddParam("@tinhnq", cb_TP_nq.Text)
            SQL.AddParam("@quanhuyennq", cb_QH_nq.Text)
            SQL.AddParam("@phuongxanq", cb_PX_nq.Text)
            SQL.AddParam("@diachinq", txt_diachi_nq.Text)
            SQL.AddParam("@thuockhoi", txt_thuockhoi.Text)
            SQL.AddParam("@bophan", cb_phongban.Text)
            SQL.AddParam("@chucvu", cb_chucvu.Text)
            SQL.AddParam("@posion", txt_posion.Text)
            SQL.AddParam("@luongthuviec", loclayso(txt_luongthuviec.Text))
            SQL.AddParam("@ngaythuviec", ngaythuviec)
            SQL.AddParam("@sothangthuviec", cb_sothangthuviec.Text)
            SQL.AddParam("@luongchinhthuc", loclayso(txt_luongchinhthuc.Text))
            SQL.AddParam("@ngayhdld1", ngayhdld1)
            SQL.AddParam("@sohdld1", txt_sohdld1.Text)
            SQL.AddParam("@loaihdld1", cb_loaihdld1.Text)
            SQL.AddParam("@ngayhdld2", ngayhdld2)
            SQL.AddParam("@sohdld2", txt_sohdld2.Text)
            SQL.AddParam("@loaihdld2", cb_loaihdld2.Text)
            SQL.AddParam("@ngayhdld3", ngayhdld3)
            SQL.AddParam("@sohdld3", txt_sohdld3.Text)
            SQL.AddParam("@loaihdld3", cb_loaihdld3.Text)
            SQL.AddParam("@luongbhxh", loclayso(txt_luongbhxh.Text))
            SQL.AddParam("@masobhxh", txt_mabhxh.Text)
            SQL.AddParam("@sobank", txt_sobank.Text)
            SQL.AddParam("@tenbank", txt_tenbank.Text)
            SQL.AddParam("@urlavatar", txt_url_avatar.Text)
            SQL.AddParam("@urlfilescan", txt_url_filescan.Text)
            SQL.AddParam("@thuoccongty", txt_cty.Text)
            ' ngayketthuc and txt_soqdnv are copied into DataWork as they stand on the form, so
            ' the returning employee's row keeps whatever end date and decision number are shown
            ' when the button is pressed.
            SQL.AddParam("@ngayketthuc", ngayketthuc)
            SQL.AddParam("@soqdnv", txt_soqdnv.Text)
            ' Edit_by takes txt_Userlogin.Text, while the log line below uses Userlogin.
            SQL.AddParam("@editby", txt_Userlogin.Text)
            ' Same column and value lists as the insert in btn_out, into DataWork this time.
            SQL.ExecQuery("INSERT INTO DataWork (Maso_NV, Hoten, Name, Ngaysinh, Gioitinh, So_dien_thoai, Email, So_CMND, Ngaycap, Noicap,Quoctich, Tinhtrang, Trinhdo, Chuyenmon, Truong_daotao, Trinhdo_TA, Vanbang_bosung, Nop_CMND, Nop_Vanbang, Tinh_TT, QuanHuyen_TT, PhuongXa_TT, Diachi_TT, Tinh_NQ, QuanHuyen_NQ, PhuongXa_NQ, Diachi_NQ, Thuockhoi, Bophan, Chucvu, Posion ,Luong_thuviec, Ngaythuviec, Sothang_thuviec, Luong_chinhthuc, Ngay_HDLD1, So_HDLD1, Loai_HDLD1, Ngay_HDLD2, So_HDLD2, Loai_HDLD2, Ngay_HDLD3, So_HDLD3, Loai_HDLD3, Luong_BHXH, Maso_BHXH, So_Bank, Ten_Bank, Url_Avatar, Url_FileScan, Thuoc_congty, Ngayketthuc, So_QDNV, Edit_by) VALUES (@masonv,@hovaten,@name,@ngaysinh,@gioitinh,@sdt,@email,@socmnd, @ngaycap,@noicap,@quoctich, @tinhtrang,@trinhdo,@chuyenmon,@truong,@trinhdotienganh,@vanbangbosung,@nopcmnd,@nopvanbang,@tinhtt,@quanhuyentt,@phuongxatt,@diachitt,@tinhnq,@quanhuyennq,@phuongxanq,@diachinq,@thuockhoi,@bophan,@chucvu,@posion,@luongthuviec,@ngaythuviec,@sothangthuviec,@luongchinhthuc, @ngayhdld1,@sohdld1,@loaihdld1, @ngayhdld2,@sohdld2,@loaihdld2, @ngayhdld3,@sohdld3,@loaihdld3,@luongbhxh,@masobhxh,@sobank,@tenbank,@urlavatar,@urlfilescan,@thuoccongty, @ngayketthuc,@soqdnv,@editby);", False)
            ' A failed insert leaves Resigned untouched.
            If SQL.HasException(True) Then Exit Sub
            ' The delete is keyed only by Maso_NV, so every Resigned row with that code is
            ' removed.
            SQL.AddParam("@Manv", txt_masonv.Text)
            SQL.ExecQuery("DELETE FROM Resigned WHERE Maso_NV=@manv;", False)
            If SQL.HasException(True) Then Exit Sub
            ' The message, the log line and the reset run only when both the insert and the delete
            ' reported no error.
            MessageBox.Show("Bạn đã chuyển nhân viên " & txt_hovaten.Text & " (" & txt_masonv.Text & ") sang trạng thái đang làm việc thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            LogAdd(Userlogin, " đã chuyển NLĐ[" & txt_masonv.Text & "]:" & txt_hovaten.Text & " sang đang làm việc thành công!")
            ' khoitaodulieu runs last, and only on this success path.
            khoitaodulieu()
        End If
    End Sub
#End Region

#Region "Lấy số HĐLĐ và số QĐ nghỉ việc"
    ''' <summary>
    ''' Fills the contract number of the round picked in cb_lanhdld with the next free one. Contract
    ''' numbers of all three rounds, current and resigned staff, count as taken.
    ''' </summary>
    Private Sub btn_gethdld_Click(sender As Object, e As EventArgs) Handles btn_gethdld.Click
        ' Case Else catches an empty box or any text other than the three rounds. In that case no
        ' box is filled.
        Select Case cb_lanhdld.Text
            Case "Lần 1"
                ' All three contract columns are passed whichever round is picked, so the rounds
                ' share one counter. If this month's highest is HD003 in So_HDLD2, picking "Lần 1"
                ' fills txt_sohdld1 with a number ending HD004.
                laysotiep({"So_HDLD1", "So_HDLD2", "So_HDLD3"}, "HD", txt_sohdld1)
            Case "Lần 2"
                laysotiep({"So_HDLD1", "So_HDLD2", "So_HDLD3"}, "HD", txt_sohdld2)
            Case "Lần 3"
                laysotiep({"So_HDLD1", "So_HDLD2", "So_HDLD3"}, "HD", txt_sohdld3)
            Case Else
                MessageBox.Show("Vui lòng chọn lần HĐLĐ trước khi lấy số!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Select
    End Sub

    Private Sub btn_getqdnv_Click(sender As Object, e As EventArgs) Handles btn_getqdnv.Click
        ' Only So_QDNV is searched, with the prefix "QD", so decision numbers are counted apart
        ' from contract numbers.
        laysotiep({"So_QDNV"}, "QD", txt_soqdnv)
    End Sub

    ''' <summary>
    ''' Numbers the way Loadmakho numbers receipts: "year-month-" then the letters and three digits,
    ''' one more than the highest this month in the given columns of DataWork and Resigned, so
    ''' HD001 and HD004 give HD005. The column names are only the literals the callers pass.
    ''' </summary>
    Private Sub laysotiep(cot() As String, kyhieu As String, o As TextBox)
        ' hn keeps the highest three-digit suffix found. It starts at 0, so with no match this
        ' month the new number ends in 001.
        Dim hn As Integer = 0
        Dim cau As New List(Of String)
        For Each bang In {"DataWork", "Resigned"}
            For Each c In cot
                ' There is one SELECT per column per table: three columns give six SELECTs, and
                ' one column gives two. All of them share the single @so parameter.
                cau.Add("SELECT " & c & " FROM " & bang & " WHERE " & c & " LIKE @so")
            Next
        Next
        ' Today.Month is not zero-padded, so month 3 gives "-3-". The pattern and the number
        ' written below are built from the same parts, so a saved number is found by the next
        ' search.
        SQL.AddParam("@so", "%" & Today.Year & "-" & Today.Month & "-" & kyhieu & "%")
        ' UNION ALL keeps duplicate values. That does no harm, since only the largest suffix is
        ' used.
        SQL.ExecQuery(String.Join(" UNION ALL ", cau) & " ;")
        If SQL.HasException(True) Then Exit Sub
        For i As Integer = 0 To SQL.DBDT.Rows.Count - 1
            ' Only the last three characters of each match are read as a number, so a value ending
            ' "HD012" gives 12.
            If hn < CInt(Microsoft.VisualBasic.Right(SQL.DBDT.Rows(i)(0).ToString, 3)) Then
                hn = CInt(Microsoft.VisualBasic.Right(SQL.DBDT.Rows(i)(0).ToString, 3))
            End If
        Next i
        ' Format "000" pads the next value: with hn at 4, the box gets the year, month, the
        ' letters and "005".
        o.Text = Today.Year & "-" & Today.Month & "-" & kyhieu & Format((hn + 1), "000")
    End Sub
#End Region

#Region "Nạp danh sách vị trí"
    ''' <summary>
    ''' Reads an Excel file whose first row is the heading (Khối, Bộ phận, Chức vụ, Posion) and adds
    ''' each further row to Posion. The department list then reloads for the chosen division.
    ''' </summary>
    Private Sub btn_Dataload_Click(sender As Object, e As EventArgs) Handles btn_Dataload.Click
        OpenFileData.Title = "Chọn file Excel danh sách vị trí"
        OpenFileData.Filter = "Excel|*.xlsx;*.xls"
        OpenFileData.InitialDirectory = Application.StartupPath
        OpenFileData.RestoreDirectory = True
        ' Cancelling the dialog leaves before the file box, the list or the database is touched.
        If OpenFileData.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' Only the file name is shown, and it is reused in the count message.
        txt_Datalink.Text = Path.GetFileName(OpenFileData.FileName)
        Dim ds As New List(Of ImportClass)
        ' All rows are collected into ds inside the Using blocks, so the file is closed before any
        ' insert starts.
        Using tep = File.Open(OpenFileData.FileName, FileMode.Open, FileAccess.Read)
            ' ExcelReaderFactory.CreateReader picks the format from the file's content. NextResult
            ' is never called, so only the first sheet is read.
            Using doc = ExcelReaderFactory.CreateReader(tep)
                ' The first row is the heading.
                doc.Read()
                While doc.Read()
                    ' An empty row (no division) is skipped.
                    If doc.GetValue(0) IsNot Nothing Then
                        ' Convert.ToString turns an empty cell (Nothing) into an empty string, so
                        ' a blank department, title or position is stored as "". Numeric cells are
                        ' stored as their text.
                        ds.Add(New ImportClass With {
                            .Posion_Khoi = Convert.ToString(doc.GetValue(0)),
                            .Posion_Bo_phan = Convert.ToString(doc.GetValue(1)),
                            .Posion_Chuc_vu = Convert.ToString(doc.GetValue(2)),
                            .Posion_Posion = Convert.ToString(doc.GetValue(3))})
                    End If
                End While
            End Using
        End Using

        ' Each row gets one INSERT and there is no duplicate check, so loading the same file twice
        ' adds its rows again.
        For Each dong In ds
            SQL.AddParam("@khoi", dong.Posion_Khoi)
            SQL.AddParam("@bophan", dong.Posion_Bo_phan)
            SQL.AddParam("@chucvu", dong.Posion_Chuc_vu)
            SQL.AddParam("@posion", dong.Posion_Posion)
            SQL.ExecQuery("INSERT INTO Posion (Khoi, Bo_phan, Chuc_vu, Posion) VALUES (@khoi,@bophan,@chucvu,@posion);")
            ' The first failing insert ends the load. Rows inserted before it stay in Posion, and
            ' the count message and khoitao_bophan are skipped.
            If SQL.HasException(True) Then Exit Sub
        Next
        ' ds.Count is the number of rows read. On this path it equals the number of rows inserted.
        MessageBox.Show("Đã nạp " & ds.Count & " vị trí từ tập tin " & txt_Datalink.Text & "!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        ' khoitao_bophan runs only after every row has been inserted.
        khoitao_bophan()
    End Sub
#End Region

    Private Sub btn_back_Click(sender As Object, e As EventArgs) Handles btn_back.Click
        ' cPanel is shown before Me.Close, so it is already up when this form closes.
        cPanel.Show()
        Me.Close()
    End Sub

End Class
