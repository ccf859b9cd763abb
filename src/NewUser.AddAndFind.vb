' Backs the NewUser form's add-employee and find-employee actions, plus picking and opening an
' employee's scanned PDF. Adding validates the form, checks that the employee number (and, in the
' full mode, email and phone) is not already used, binds every form field as a parameter on the
' shared SQL object, then inserts a DataWork row followed by a Family row. Finding looks the
' number up in DataWork and, if the user agrees, in Resigned, and records which table matched in
' TypeData. kq_timkiem then reads TypeData, reloads that row into the form and switches it into
' update mode, so TypeData must be set before it runs.
Imports FontAwesome.Sharp
Imports System.Data.SqlClient
Imports MaterialSkin
Imports MaterialSkin.Controls
Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports System.IO
Imports System.Management

Partial Public Class NewUser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both branches queue the same DataWork parameters and run the same two inserts; they differ
    ''' only in how strict the checks before the insert are.
    ''' </summary>
    Private Sub btn_AddNew_Click(sender As Object, e As EventArgs) Handles btn_AddNew.Click
        ' When cb_infofake is checked, only the name and employee number are required, and email
        ' and phone are not checked for duplicates.
        If cb_infofake.Checked = True Then
            ' Or evaluates both sides, and either empty field is enough to show the
            ' required-fields message and skip the insert.
            If txt_hovaten.Text = "" Or txt_masonv.Text = "" Then
                MessageBox.Show("Vui lòng nhập đầy đủ các mục (*)!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Else
                ' kiemtramasonv returns False when the employee number is already taken. Nothing is
                ' queued for the insert before this check.
                If kiemtramasonv(txt_masonv.Text) = False Then
                    MessageBox.Show("Mã số nhân viên đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Return
                End If
                ' Fixngay runs before any of the date variables (ngaysinh, ngaycap, ngaythuviec,
                ' ngayhdld1-3, ngayketthuc) are read into parameters below, so it has to stay
                ' ahead of those AddParam calls.
                Fixngay()
                SQL.AddParam("@masonv", txt_masonv.Text)
                SQL.AddParam("@hovaten", txt_hovaten.Text)
                ' The name is stored twice: as typed for Hoten, and passed through RemoveUnicode
                ' for the Name column.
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


                ' Convert.ToByte turns a checked box into 1 and an unchecked one into 0, which is
                ' the value stored in Nop_CMND and Nop_Vanbang.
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

                ' Salary fields go through loclayso rather than being passed as raw text, and the
                ' same applies to Luong_chinhthuc and Luong_BHXH below.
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

                SQL.AddParam("@ngayketthuc", ngayketthuc)
                SQL.AddParam("@soqdnv", txt_soqdnv.Text)
                ' Edit_by takes the text of txt_Userlogin, while the log entry after the insert
                ' uses the Userlogin value instead.
                SQL.AddParam("@editby", txt_Userlogin.Text)

                ' Each column in this list lines up by position with a parameter in VALUES, so a
                ' column added here needs both a matching AddParam above and a placeholder in the
                ' same position.
                SQL.ExecQuery("INSERT INTO DataWork (Maso_NV, Hoten, Name, Ngaysinh, Gioitinh, So_dien_thoai, Email, So_CMND, Ngaycap, Noicap,Quoctich, Tinhtrang, Trinhdo, Chuyenmon, Truong_daotao, Trinhdo_TA, Vanbang_bosung, Nop_CMND, Nop_Vanbang, Tinh_TT, QuanHuyen_TT, PhuongXa_TT, Diachi_TT, Tinh_NQ, QuanHuyen_NQ, PhuongXa_NQ, Diachi_NQ, Thuockhoi, Bophan, Chucvu, Posion ,Luong_thuviec, Ngaythuviec, Sothang_thuviec, Luong_chinhthuc, Ngay_HDLD1, So_HDLD1, Loai_HDLD1, Ngay_HDLD2, So_HDLD2, Loai_HDLD2, Ngay_HDLD3, So_HDLD3, Loai_HDLD3, Luong_BHXH, Maso_BHXH, So_Bank, Ten_Bank, Url_Avatar, Url_FileScan, Thuoc_congty, Ngayketthuc, So_QDNV, Edit_by) VALUES (@masonv,@hovaten,@name,@ngaysinh,@gioitinh,@sdt,@email,@socmnd, @ngaycap,@noicap,@quoctich, @tinhtrang,@trinhdo,@chuyenmon,@truong,@trinhdotienganh,@vanbangbosung,@nopcmnd,@nopvanbang,@tinhtt,@quanhuyentt,@phuongxatt,@diachitt,@tinhnq,@quanhuyennq,@phuongxanq,@diachinq,@thuockhoi,@bophan,@chucvu,@posion,@luongthuviec,@ngaythuviec,@sothangthuviec,@luongchinhthuc, @ngayhdld1,@sohdld1,@loaihdld1, @ngayhdld2,@sohdld2,@loaihdld2, @ngayhdld3,@sohdld3,@loaihdld3,@luongbhxh,@masobhxh,@sobank,@tenbank,@urlavatar,@urlfilescan,@thuoccongty, @ngayketthuc,@soqdnv,@editby);")
                ' Exiting here skips the success message, the log entry, the Family insert and
                ' khoitaodulieu, so a failed DataWork insert never leaves a Family row behind.
                If SQL.HasException(True) Then Exit Sub
                MessageBox.Show("Đã thêm nhân viên thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' The log entry is written once the DataWork row exists and before the Family row
                ' is attempted.
                LogAdd(Userlogin, " đã thêm mới NLĐ[" + txt_masonv.Text + "]:" + txt_hovaten.Text + " thành công!")
                'Tạo nhân khẩu- Gia đình
                SQL.AddParam("@Manv", txt_masonv.Text)
                SQL.AddParam("@hoten", txt_hovaten.Text)
                ' Is_chuho is passed as the string "False", not as a Boolean.
                SQL.AddParam("@ischuho", "False")

                SQL.ExecQuery("INSERT INTO Family (Maso_NV, Hoten, Is_chuho) VALUES (@manv,@hoten,@ischuho);")
                ' By this point the DataWork row is already written, so an exception here returns
                ' with that row kept and khoitaodulieu not called.
                If SQL.HasException(True) Then Exit Sub
                ' khoitaodulieu runs only after both inserts have succeeded.
                khoitaodulieu()

            End If

        Else
            ' The birth date counts as missing when the box's text equals the literal "  /  /",
            ' that is, the mask separators with no digits. The phone number is trimmed before its
            ' check, so an entry of only spaces is rejected as empty.
            If txt_hovaten.Text = "" Or txt_ngaysinh.Text = "  /  /" Or Trim(txt_sdt.Text) = "" Or txt_masonv.Text = "" Or cb_phongban.Text = "" Or cb_chucvu.Text = "" Then
                MessageBox.Show("Vui lòng nhập đầy đủ các mục (*)!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Else
                ' The duplicate checks run in a fixed order: employee number, then email, then
                ' phone. The first one that fails shows its own message and returns before Fixngay
                ' or any AddParam.
                If kiemtramasonv(txt_masonv.Text) = False Then
                    MessageBox.Show("Mã số nhân viên đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Return
                End If
                ' Email and phone uniqueness are enforced only in this branch. Like kiemtramasonv,
                ' these checks return False when the value already exists.
                If kiemtraemail(txt_email.Text) = False Then
                    MessageBox.Show("Email nhân viên đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Return
                End If
                ' A phone number that passes the empty check above but is already on file stops
                ' here.
                If kiemtrasdt(txt_sdt.Text) = False Then
                    MessageBox.Show("Số điện thoại nhân viên đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Return
                End If
                ' From here on, the steps match the cb_infofake branch exactly, so a change to one
                ' parameter list or INSERT statement has to be made in both places.
                Fixngay()
                SQL.AddParam("@masonv", txt_masonv.Text)
                SQL.AddParam("@hovaten", txt_hovaten.Text)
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
                SQL.AddParam("@ngayketthuc", ngayketthuc)
                SQL.AddParam("@soqdnv", txt_soqdnv.Text)
                SQL.AddParam("@editby", txt_Userlogin.Text)

                SQL.ExecQuery("INSERT INTO DataWork (Maso_NV, Hoten, Name, Ngaysinh, Gioitinh, So_dien_thoai, Email, So_CMND, Ngaycap, Noicap,Quoctich, Tinhtrang, Trinhdo, Chuyenmon, Truong_daotao, Trinhdo_TA, Vanbang_bosung, Nop_CMND, Nop_Vanbang, Tinh_TT, QuanHuyen_TT, PhuongXa_TT, Diachi_TT, Tinh_NQ, QuanHuyen_NQ, PhuongXa_NQ, Diachi_NQ, Thuockhoi, Bophan, Chucvu, Posion ,Luong_thuviec, Ngaythuviec, Sothang_thuviec, Luong_chinhthuc, Ngay_HDLD1, So_HDLD1, Loai_HDLD1, Ngay_HDLD2, So_HDLD2, Loai_HDLD2, Ngay_HDLD3, So_HDLD3, Loai_HDLD3, Luong_BHXH, Maso_BHXH, So_Bank, Ten_Bank, Url_Avatar, Url_FileScan, Thuoc_congty, Ngayketthuc, So_QDNV, Edit_by) VALUES (@masonv,@hovaten,@name,@ngaysinh,@gioitinh,@sdt,@email,@socmnd, @ngaycap,@noicap,@quoctich, @tinhtrang,@trinhdo,@chuyenmon,@truong,@trinhdotienganh,@vanbangbosung,@nopcmnd,@nopvanbang,@tinhtt,@quanhuyentt,@phuongxatt,@diachitt,@tinhnq,@quanhuyennq,@phuongxanq,@diachinq,@thuockhoi,@bophan,@chucvu,@posion,@luongthuviec,@ngaythuviec,@sothangthuviec,@luongchinhthuc, @ngayhdld1,@sohdld1,@loaihdld1, @ngayhdld2,@sohdld2,@loaihdld2, @ngayhdld3,@sohdld3,@loaihdld3,@luongbhxh,@masobhxh,@sobank,@tenbank,@urlavatar,@urlfilescan,@thuoccongty, @ngayketthuc,@soqdnv,@editby);")
                If SQL.HasException(True) Then Exit Sub

                MessageBox.Show("Đã thêm nhân viên thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                LogAdd(Userlogin, " đã thêm mới NLĐ[" + txt_masonv.Text + "]:" + txt_hovaten.Text + " thành công!")
                'Tạo nhân khẩu- Gia đình
                SQL.AddParam("@Manv", txt_masonv.Text)
                SQL.AddParam("@hoten", txt_hovaten.Text)
                SQL.AddParam("@ischuho", "False")

                SQL.ExecQuery("INSERT INTO Family (Maso_NV, Hoten, Is_chuho) VALUES (@manv,@hoten,@ischuho);")
                If SQL.HasException(True) Then Exit Sub
                khoitaodulieu()

            End If

        End If
    End Sub

    ''' <summary>
    ''' When focus leaves the employee-number box, its text is normalised; an empty box is left
    ''' alone.
    ''' </summary>
    Private Sub txt_masonv_Leave(sender As Object, e As EventArgs) Handles txt_masonv.Leave
        If txt_masonv.Text <> "" Then
            ' The "00000" format pads to at least five digits: if loclayso yields 42, the box
            ' shows 00042. A value with more than five digits keeps all of its digits.
            txt_masonv.Text = Format(loclayso(txt_masonv.Text), "00000")
        End If

    End Sub

    ''' <summary>
    ''' txt_url_filescan changes only when the user confirms with OK; cancelling keeps whatever path
    ''' was there before.
    ''' </summary>
    Private Sub btn_upfilepdf_Click(sender As Object, e As EventArgs) Handles btn_upfilepdf.Click
        With OpenFileScan
            .Title = "Chọn file Scan hồ sơ nhân viên"
            .Filter = "File Scan PDF|*.pdf"
            .InitialDirectory = Application.StartupPath
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so browsing does not change relative paths used elsewhere.
            .RestoreDirectory = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txt_url_filescan.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' An empty path and a path with no file behind it get the same message, so Process.Start is
    ''' only reached for an existing file.
    ''' </summary>
    Private Sub btn_openpdf_Click(sender As Object, e As EventArgs) Handles btn_openpdf.Click
        ' FileExists returning False means the path does not point to an existing file.
        If txt_url_filescan.Text = "" Or FileExists(txt_url_filescan.Text) = False Then
            MessageBox.Show("Tập tin hồ sơ scan chưa được thiết lập hoặc không tồn tại. Vui lòng thiết lập lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            Process.Start(txt_url_filescan.Text)
        End If

    End Sub
    ''' <summary>
    ''' The search tries DataWork first and sets TypeData to 1 on a hit. On a miss it asks whether
    ''' to search Resigned: Yes runs that query and sets TypeData to 2 if a row is found, and No
    ''' returns. Only when a row was found do check_trangthailamviec and then kq_timkiem run, in
    ''' that order.
    ''' </summary>
    Private Sub btn_find_masonv_Click(sender As Object, e As EventArgs) Handles btn_find_masonv.Click

        If txt_masonv.Text = "" Then
            MessageBox.Show("Mã nhân viên chưa nhập. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            'Tìm trong bảng DataWork
            SQL.AddParam("@masonv", txt_masonv.Text)
            ' This query only tests whether the employee exists; kq_timkiem runs its own query
            ' later to read the row.
            SQL.ExecQuery("SELECT * FROM Datawork WHERE Maso_NV=@masonv;")
            If SQL.HasException(True) Then Return
            If SQL.RecordCount > 0 Then
                TypeData = 1
            Else
                If SQL.RecordCount < 1 Then
                    ' The question appears only when DataWork has no row for this number.
                    Select Case MsgBox("Không tìm thấy thông tin nhân viên trong danh sách hiện tại, bạn muốn tìm ở danh sách đã nghỉ việc không?", MsgBoxStyle.YesNo)
                        Case vbYes
                            SQL.AddParam("@masonv", txt_masonv.Text)
                            ' The parameter is added again right before this query, following the
                            ' pattern of queuing each query's parameters just before its
                            ' ExecQuery.
                            SQL.ExecQuery("SELECT * FROM Resigned WHERE Maso_NV=@masonv;")
                            If SQL.HasException(True) Then Return
                            If SQL.RecordCount > 0 Then
                                TypeData = 2
                            Else
                                If SQL.RecordCount < 1 Then
                                    ' A number found in neither table returns before
                                    ' check_trangthailamviec and kq_timkiem, so the form keeps its
                                    ' current contents.
                                    MessageBox.Show("Mã nhân viên này không tồn tại trong hệ thống!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                    Return
                                End If

                            End If

                        ' Answering No also returns without loading anything or changing TypeData.
                        Case vbNo
                            Return

                    End Select
                End If

            End If
            'Kiểm tra trạng thái làm việc
            check_trangthailamviec()
            'Hiển thị kết quả
            kq_timkiem()
        End If
    End Sub

    ''' <summary>
    ''' Loads the row for txt_masonv from the table chosen by TypeData into every form control and
    ''' turns the form into edit mode. It relies on the search having just confirmed that the row
    ''' exists.
    ''' </summary>
    Private Sub kq_timkiem()
        Dim tenbang As String
        ' TypeData picks both the table and which of btn_out and btn_in is shown. For example,
        ' TypeData 2 selects Resigned, hides btn_out and shows btn_in. Any other value hides both
        ' buttons and returns without querying.
        Select Case TypeData
            Case 1
                tenbang = "DataWork"
                btn_out.Visible = True
                btn_in.Visible = False

            Case 2
                tenbang = "Resigned"
                btn_out.Visible = False
                btn_in.Visible = True

            Case Else
                btn_out.Visible = False
                btn_in.Visible = False
                Return

        End Select

        'Kêt quả tìm kiếm
        SQL.AddParam("@masonv", txt_masonv.Text)
        ' Only the table name is concatenated into the SQL, and it can only be one of the two
        ' literals set above; the employee number stays a parameter.
        SQL.ExecQuery("SELECT * FROM " & tenbang & " WHERE Maso_NV=@masonv;")
        If SQL.HasException(True) Then Return

        ' Rows(0) assumes at least one row. btn_find_masonv_Click sets TypeData only after
        ' RecordCount > 0 on the same table.
        With SQL.DBDT.Rows(0)
            txt_hovaten.Text = .Item("Hoten").ToString
            txt_ngaysinh.Text = .Item("Ngaysinh").ToString
            txt_sdt.Text = .Item("So_dien_thoai").ToString
            txt_email.Text = .Item("Email").ToString
            txt_sdt.Text = .Item("So_dien_thoai").ToString
            txt_gioitinh.Text = .Item("Gioitinh").ToString
            ' Any gender value other than exactly "Nam", including an empty one, checks Radio_nu.
            ' The marital-status radios below follow the same rule.
            If txt_gioitinh.Text = "Nam" Then
                Radio_nam.Checked = True
            Else
                Radio_nu.Checked = True
            End If

            txt_tinhtrang.Text = .Item("Tinhtrang").ToString
            If txt_tinhtrang.Text = "Độc thân" Then
                Radio_docthan.Checked = True
            Else
                Radio_lapgiadinh.Checked = True
            End If
            txt_trinhdo.Text = .Item("Trinhdo").ToString
            ' The box is overwritten with the stored Maso_NV, so the form shows the number exactly
            ' as it is saved.
            txt_masonv.Text = .Item("Maso_NV").ToString
            cb_quoctich.Text = .Item("Quoctich").ToString
            txt_cmnd.Text = .Item("So_CMND").ToString
            txt_ngaycap.Text = .Item("Ngaycap").ToString
            txt_noicap.Text = .Item("Noicap").ToString
            txt_chuyenmon.Text = .Item("Chuyenmon").ToString
            txt_truong.Text = .Item("Truong_daotao").ToString
            txt_trinhdotienganh.Text = .Item("Trinhdo_TA").ToString
            txt_vanbangbosung.Text = .Item("Vanbang_bosung").ToString
            ' CBool converts the column's text, so the stored value has to be text CBool accepts,
            ' such as True, False or a number. An empty value would throw here before the rest of
            ' the form is filled.
            If CBool(.Item("Nop_CMND").ToString) Then
                cb_nop_cmnd.Checked = True
            Else
                cb_nop_cmnd.Checked = False
            End If
            If CBool(.Item("Nop_Vanbang").ToString) Then
                cb_nop_vanbang.Checked = True
            Else
                cb_nop_vanbang.Checked = False
            End If
            txt_cty.Text = .Item("Thuoc_congty").ToString
            ' Only an exact match with this one company value checks Radio_28; any other text,
            ' including empty, checks Radio_41.
            If txt_cty.Text = "Xí nghiệp Sao Mai" Then
                Radio_28.Checked = True
            Else
                Radio_41.Checked = True
            End If

            'Kiểm tra ảnh
            txt_url_avatar.Text = .Item("Url_Avatar").ToString
            ' The avatar has three states: no stored path shows img_avatar_no, a stored path with
            ' no file shows img_avatar_error, and an existing file is loaded into img_avatar_show.
            ' Exactly one of the three images is left visible in each case.
            If txt_url_avatar.Text <> "" Then
                'Có hình
                If FileExists(txt_url_avatar.Text) = True Then
                    img_avatar_show.Visible = True
                    img_avatar_no.Visible = False
                    img_avatar_error.Visible = False
                    ' Load runs only after FileExists returned True, so a stored path whose file is
                    ' missing shows the error image instead.
                    img_avatar_show.Load(txt_url_avatar.Text)
                Else
                    'Không có tập tin
                    img_avatar_error.Visible = True
                    img_avatar_no.Visible = False
                    img_avatar_show.Visible = False

                End If
            Else
                'Không có địa chỉ url picturesChoosen
                img_avatar_error.Visible = False
                ' An empty Url_Avatar is treated as "no picture set", not as an error.
                img_avatar_no.Visible = True
                img_avatar_show.Visible = False
            End If

            txt_url_filescan.Text = .Item("Url_FileScan").ToString
            cb_TP_tt.Text = .Item("Tinh_TT").ToString
            cb_QH_tt.Text = .Item("QuanHuyen_TT").ToString
            cb_PX_tt.Text = .Item("PhuongXa_TT").ToString
            txt_diachi_tt.Text = .Item("Diachi_TT").ToString
            cb_TP_nq.Text = .Item("Tinh_NQ").ToString
            cb_QH_nq.Text = .Item("QuanHuyen_NQ").ToString
            cb_PX_nq.Text = .Item("Phuongxa_NQ").ToString
            txt_diachi_nq.Text = .Item("Diachi_NQ").ToString
            txt_thuockhoi.Text = .Item("Thuockhoi").ToString
            If txt_thuockhoi.Text = "Khối Resort" Then
                Radio_resort.Checked = True
            Else
                Radio_lua.Checked = True
            End If

            cb_phongban.Text = .Item("Bophan").ToString
            cb_chucvu.Text = .Item("Chucvu").ToString
            txt_posion.Text = .Item("Posion").ToString
            ' Salary and date columns are shown through ToString of the stored value, so their
            ' text follows the stored type's default formatting, not the form's input masks.
            txt_luongthuviec.Text = .Item("Luong_thuviec").ToString
            txt_luongchinhthuc.Text = .Item("Luong_chinhthuc").ToString
            txt_luongbhxh.Text = .Item("Luong_BHXH").ToString
            txt_mabhxh.Text = .Item("Maso_BHXH").ToString
            txt_sobank.Text = .Item("So_Bank").ToString
            txt_tenbank.Text = .Item("Ten_Bank").ToString
            txt_ngaythuviec.Text = .Item("Ngaythuviec").ToString
            cb_sothangthuviec.Text = .Item("Sothang_thuviec").ToString
            txt_ngayhdld1.Text = .Item("Ngay_HDLD1").ToString
            txt_sohdld1.Text = .Item("So_HDLD1").ToString
            cb_loaihdld1.Text = .Item("Loai_HDLD1").ToString
            txt_ngayhdld2.Text = .Item("Ngay_HDLD2").ToString
            txt_sohdld2.Text = .Item("So_HDLD2").ToString
            cb_loaihdld2.Text = .Item("Loai_HDLD2").ToString
            txt_ngayhdld3.Text = .Item("Ngay_HDLD3").ToString
            txt_sohdld3.Text = .Item("So_HDLD3").ToString
            cb_loaihdld3.Text = .Item("Loai_HDLD3").ToString
            txt_ngaykethuc.Text = .Item("Ngayketthuc").ToString
            txt_soqdnv.Text = .Item("So_QDNV").ToString

            'Init button
            btn_AddNew.Visible = False
            ' Hiding btn_AddNew and showing btn_update switches the form from creating a record to
            ' editing the loaded one.
            btn_update.Visible = True
            ' The employee-number box is locked because it identifies the loaded row; changing it
            ' after the search would no longer match the record being edited.
            txt_masonv.Enabled = False

            btn_gethdld.Visible = True
            btn_getqdnv.Visible = True
            cb_lanhdld.Visible = True
            lb_ngayketthuc.Visible = True
            txt_ngaykethuc.Visible = True
            lb_soqdnv.Visible = True
            txt_soqdnv.Visible = True
            btn_lich_kt.Visible = True

        End With
    End Sub


End Class
