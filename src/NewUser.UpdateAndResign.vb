' Two actions on an employee record shown in the form: saving edits, and moving the employee to
' the resigned table. Both handlers run the same checks first: required fields, then email and
' phone uniqueness, each helper given the employee code. Then Fixngay runs and every field is
' added as a parameter on the shared SQL helper before ExecQuery. On success, each handler writes
' a log entry through LogAdd and reloads the form with khoitaodulieu; on a database error, it
' exits before either.
Imports System.Data.SqlClient

Partial Public Class NewUser
    Inherits System.Windows.Forms.Form

#Region "Cập nhật thông tin NLĐ mysql"
    ''' <summary>
    ''' Does nothing while cb_infofake is checked. Otherwise the checks run in order and stop at the
    ''' first failure, so a duplicate email is reported before the phone is checked.
    ''' </summary>
    Private Sub btn_update_Click(sender As Object, e As EventArgs) Handles btn_update.Click
        If cb_infofake.Checked Then
        Else
            ' "  /  /" is the text of the masked birth-date box with no digits typed, so a box
            ' with only separators counts as empty. Only the phone number is trimmed; a name made
            ' only of spaces passes this check.
            If txt_hovaten.Text = "" Or txt_ngaysinh.Text = "  /  /" Or Trim(txt_sdt.Text) = "" Or txt_masonv.Text = "" Or cb_phongban.Text = "" Or cb_chucvu.Text = "" Then
                MessageBox.Show("Vui lòng nhập đầy đủ các mục (*)!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ElseIf kiemtraemailupdate(txt_email.Text, txt_masonv.Text) = False Then
                ' kiemtraemailupdate and kiemtrasdtupdate each take the value and the employee
                ' code; a False result blocks the save with the matching message.
                MessageBox.Show("Email nhân viên đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ElseIf kiemtrasdtupdate(txt_sdt.Text, txt_masonv.Text) = False Then
                MessageBox.Show("Số điện thoại nhân viên đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Else
                ' Fixngay is called before any parameter is added. The date values bound below
                ' (ngaysinh, ngaycap, ngaythuviec, ngayhdld1 to 3, ngayketthuc) are form-level
                ' variables, not text box contents, so this call must stay ahead of the AddParam
                ' block.
                Fixngay()
                SQL.AddParam("@masonv", txt_masonv.Text)
                SQL.AddParam("@hovaten", txt_hovaten.Text)
                ' The same full name is stored twice: as typed in Hoten, and passed through
                ' RemoveUnicode into Name.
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
                ' Convert.ToByte on a Boolean gives 1 when the box is checked and 0 when not, so
                ' Nop_CMND and Nop_Vanbang are stored as 0/1 flags.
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
                ' The three salary fields (trial, official, social insurance) are passed through
                ' loclayso before binding. The other text boxes are bound as raw text.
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
                ' Edit_by comes from the txt_Userlogin box, while the log entry written after the
                ' update uses the Userlogin variable.
                SQL.AddParam("@editby", txt_Userlogin.Text)
                Dim bangsua As String
                ' TypeData picks the table to update. Only 2 selects Resigned; 1 and any other
                ' value, for example 0, fall back to DataWork.
                Select Case TypeData
                    Case 1
                        bangsua = "DataWork"
                    Case 2
                        bangsua = "Resigned"
                    Case Else
                        bangsua = "DataWork"
                End Select
                ' The table name is concatenated into the SQL, but it can only be one of the two
                ' literals chosen above. Every value goes in as a parameter. The row is matched by
                ' Maso_NV from txt_masonv, so the employee code itself is never changed by this
                ' statement.
                SQL.ExecQuery("UPDATE " & bangsua & " SET Hoten=@hovaten, Name=@name, Ngaysinh=@ngaysinh, Gioitinh=@gioitinh, So_dien_thoai=@sdt, Email=@email, So_CMND=@socmnd, Ngaycap=@ngaycap, Noicap=@noicap,Quoctich=@quoctich, Tinhtrang=@tinhtrang, Trinhdo=@trinhdo, Chuyenmon=@chuyenmon, Truong_daotao=@truong, Trinhdo_TA=@trinhdotienganh, Vanbang_bosung=@vanbangbosung, Nop_CMND=@nopcmnd, Nop_Vanbang=@nopvanbang, Tinh_TT=@tinhtt, QuanHuyen_TT=@quanhuyentt, PhuongXa_TT=@phuongxatt, Diachi_TT=@diachitt, Tinh_NQ=@tinhnq, QuanHuyen_NQ=@quanhuyennq, PhuongXa_NQ=@phuongxanq, Diachi_NQ=@diachinq, Thuockhoi=@thuockhoi, Bophan=@bophan, Chucvu=@chucvu, Posion=@posion ,Luong_thuviec=@luongthuviec, Ngaythuviec=@ngaythuviec, Sothang_thuviec=@sothangthuviec, Luong_chinhthuc=@luongchinhthuc, Ngay_HDLD1=@ngayhdld1, So_HDLD1=@sohdld1, Loai_HDLD1=@loaihdld1, Ngay_HDLD2=@ngayhdld2, So_HDLD2=@sohdld2, Loai_HDLD2=@loaihdld2, Ngay_HDLD3=@ngayhdld3, So_HDLD3=@sohdld3, Loai_HDLD3=@loaihdld3, Luong_BHXH=@luongbhxh, Maso_BHXH=@masobhxh, So_Bank=@sobank, Ten_Bank=@tenbank, Url_Avatar=@urlavatar, Url_FileScan=@urlfilescan, Thuoc_congty=@thuoccongty, Ngayketthuc=@ngayketthuc, So_QDNV=@soqdnv, Edit_by=@editby WHERE Maso_NV=@masonv;", False)
                ' On a database error, leaves before the success message, the log entry and the
                ' reload, so the form keeps the user's edits.
                If SQL.HasException(True) Then Exit Sub
                MessageBox.Show("Đã cập nhật thông tin nhân viên thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                LogAdd(Userlogin, " đã cập nhật thông tin NLĐ[" & txt_masonv.Text & "]:" & txt_hovaten.Text & " thành công!")
                ' Reloads the form data only after the update went through.
                khoitaodulieu()
            End If
        End If

    End Sub
#End Region

#Region "Chuyển NLĐ sang trạng thái nghỉ việc"
    ''' <summary>
    ''' Copies the employee's current form data into Resigned, then removes the row from DataWork.
    ''' Unlike the update handler, it has no cb_infofake branch.
    ''' </summary>
    Private Sub btn_out_Click(sender As Object, e As EventArgs) Handles btn_out.Click
        If txt_hovaten.Text = "" Or txt_ngaysinh.Text = "  /  /" Or Trim(txt_sdt.Text) = "" Or txt_masonv.Text = "" Or cb_phongban.Text = "" Or cb_chucvu.Text = "" Then
            MessageBox.Show("Vui lòng nhập đầy đủ các mục (*)!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf kiemtraemailupdate(txt_email.Text, txt_masonv.Text) = False Then
            MessageBox.Show("Email nhân viên đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf kiemtrasdtupdate(txt_sdt.Text, txt_masonv.Text) = False Then
            MessageBox.Show("Số điện thoại nhân viên đã tồn tại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ElseIf txt_ngaykethuc.Text = "  /  /" Then
            MessageBox.Show("Nhập Ngày nghỉ việc của nhân viên trước khi cho nhân viên nghỉ việc!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            ' Same preparation as the update: the dates come from Fixngay, and the parameter set
            ' matches the update's one for one.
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
            ' Columns and VALUES pair by position, Maso_NV first and Edit_by last. A new field
            ' must be added at the same place in both lists, and as a parameter above.
            SQL.ExecQuery("INSERT INTO Resigned (Maso_NV, Hoten, Name, Ngaysinh, Gioitinh, So_dien_thoai, Email, So_CMND, Ngaycap, Noicap,Quoctich, Tinhtrang, Trinhdo, Chuyenmon, Truong_daotao, Trinhdo_TA, Vanbang_bosung, Nop_CMND, Nop_Vanbang, Tinh_TT, QuanHuyen_TT, PhuongXa_TT, Diachi_TT, Tinh_NQ, QuanHuyen_NQ, PhuongXa_NQ, Diachi_NQ, Thuockhoi, Bophan, Chucvu, Posion ,Luong_thuviec, Ngaythuviec, Sothang_thuviec, Luong_chinhthuc, Ngay_HDLD1, So_HDLD1, Loai_HDLD1, Ngay_HDLD2, So_HDLD2, Loai_HDLD2, Ngay_HDLD3, So_HDLD3, Loai_HDLD3, Luong_BHXH, Maso_BHXH, So_Bank, Ten_Bank, Url_Avatar, Url_FileScan, Thuoc_congty, Ngayketthuc, So_QDNV, Edit_by) VALUES (@masonv,@hovaten,@name,@ngaysinh,@gioitinh,@sdt,@email,@socmnd, @ngaycap,@noicap,@quoctich, @tinhtrang,@trinhdo,@chuyenmon,@truong,@trinhdotienganh,@vanbangbosung,@nopcmnd,@nopvanbang,@tinhtt,@quanhuyentt,@phuongxatt,@diachitt,@tinhnq,@quanhuyennq,@phuongxanq,@diachinq,@thuockhoi,@bophan,@chucvu,@posion,@luongthuviec,@ngaythuviec,@sothangthuviec,@luongchinhthuc, @ngayhdld1,@sohdld1,@loaihdld1, @ngayhdld2,@sohdld2,@loaihdld2, @ngayhdld3,@sohdld3,@loaihdld3,@luongbhxh,@masobhxh,@sobank,@tenbank,@urlavatar,@urlfilescan,@thuoccongty, @ngayketthuc,@soqdnv,@editby);", False)
            ' If the insert fails, the handler stops here and the DataWork row is never deleted,
            ' so the employee stays active.
            If SQL.HasException(True) Then Exit Sub
            ' The delete gets its own employee-code parameter and runs only after the insert
            ' succeeded.
            SQL.AddParam("@Manv", txt_masonv.Text)
            ' Insert comes before delete, so no step leaves the employee in neither table. If this
            ' delete fails, the handler exits with the record in both DataWork and Resigned, and
            ' no log entry is written.
            SQL.ExecQuery("DELETE FROM DataWork WHERE Maso_NV=@manv;", False)
            If SQL.HasException(True) Then Exit Sub
            MessageBox.Show("Bạn đã chuyển nhân viên " & txt_hovaten.Text & " (" & txt_masonv.Text & ") sang trạng thái nghỉ việc thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' The log entry and the reload below run only after both statements succeeded.
            LogAdd(Userlogin, " đã chuyển NLĐ[" & txt_masonv.Text & "]:" & txt_hovaten.Text & " sang nghỉ việc thành công!")
            khoitaodulieu()
        End If


    End Sub
#End Region

End Class
