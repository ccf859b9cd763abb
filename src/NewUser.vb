' Edits one employee's record. Each time the form's visibility changes, it decrypts the company
' names from the ini file, shows the logged-in user, and calls khoitaodulieu. That method clears
' every input, restores the default radio choices, hides the controls that act on a loaded record,
' and refills the combo boxes. Each khoitao_ loader runs SQL.ExecQuery and binds SQL.DBDT straight
' after it, before the next loader queries, so a query and its bind must stay together. TypeData
' drives the status label. The masked date fields are checked with checkdate when they lose focus
' and are cleared if invalid.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class NewUser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets the Handles clauses in this class attach to these controls' events.
    ''' </summary>
    Friend WithEvents lb_luongchinhthuc As Label
    Friend WithEvents lb_luongbhxh As Label
    Friend WithEvents lb_masobhxh As Label
    Friend WithEvents lb_sobank As Label
    Friend WithEvents lb_tenbank As Label
    Friend WithEvents lb_ngaythuviec As Label
    Friend WithEvents lb_ngayhdld1 As Label
    Friend WithEvents lb_ngayhdld2 As Label
    Friend WithEvents lb_ngayhdld3 As Label
    Friend WithEvents lb_ngayketthuc As Label
    Friend WithEvents lb_trinhdotienganh As Label
    Friend WithEvents lb_vanbangbosung As Label
    Friend WithEvents lb_sothangthuviec As Label
    Friend WithEvents lb_loaihdld1 As Label
    Friend WithEvents lb_loaihdld2 As Label
    Friend WithEvents lb_loaihdld3 As Label
    Friend WithEvents lb_sohdld1 As Label
    Friend WithEvents lb_sohdld2 As Label
    Friend WithEvents lb_sohdld3 As Label
    Friend WithEvents lb_soqdnv As Label
    Friend WithEvents List_Find As DataGridView
    Friend WithEvents zlich As MonthCalendar
    Friend WithEvents lb_ghichu As Label
    Friend WithEvents btn_Dataload As Button
    Friend WithEvents txt_Datalink As Label
    Friend WithEvents OpenFileData As OpenFileDialog
    Friend WithEvents Gr_thuongtru As GroupBox
    Friend WithEvents GR_nguyenquan As GroupBox
    Friend WithEvents txt_ghichu As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblStat As ToolStripStatusLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_infofake As CheckBox

    ''' <summary>
    ''' The Family and Print windows are closed together with this form so they do not stay open on
    ''' their own.
    ''' </summary>
    Private Sub NewUser_Closed(sender As Object, e As EventArgs) Handles Me.Closed

        Family.Close()
        Print.Close()
    End Sub

    ''' <summary>
    ''' Resets the form to the add-new state. The order matters: TypeData is zeroed before
    ''' check_trangthailamviec runs at the end, and the Khối radio is set before khoitao_bophan
    ''' reads it.
    ''' </summary>
    Private Sub khoitaodulieu()

        Start.UpdateTheme()

        Family.Close()
        Print.Close()

        txt_hovaten.Clear() 'Họ và tên
        txt_ngaysinh.Clear() 'Ngày sinh
        txt_sdt.Clear() 'Số điện thoại
        txt_email.Clear() 'Email
        txt_trinhdo.Clear() 'Trinh do hoc van
        txt_masonv.Clear() 'Mã số nhân viên
        ' The employee number is editable again after a reset, because the form returns to add
        ' mode.
        txt_masonv.Enabled = True
        txt_cmnd.Clear() 'CMND/CCCD/Passport
        txt_chuyenmon.Clear() 'Chuyên ngành
        txt_ngaycap.Clear() 'Ngày cấp chứng minh nhân dân
        txt_noicap.Clear() 'Nơi cấp chứng minh nhân dân
        txt_truong.Clear() 'Nơi đào tạo
        txt_trinhdotienganh.Clear() 'Trinh do tieng anh
        txt_vanbangbosung.Clear() 'Van bang bo sung
        cb_nop_cmnd.Checked = False 'Nop CMND
        cb_nop_vanbang.Checked = False 'Nop Van bang
        txt_diachi_tt.Clear() 'Dia chi thuong tru
        txt_diachi_nq.Clear() 'Dia chi nguyen quan
        txt_luongthuviec.Clear() 'Luong thu viec
        txt_luongbhxh.Clear() 'Luong bao hiem xa hoi khoan 1
        txt_luongchinhthuc.Clear() 'Luong chinh thuc
        txt_mabhxh.Clear() 'Ma bao hiem xa hoi
        txt_sobank.Clear() 'So tai khoan ngan hang
        txt_tenbank.Clear() 'Ten ngan hang
        txt_ngaythuviec.Clear() 'Ngay ky HDLD thu viec
        txt_ngayhdld1.Clear() 'Ngay ky HDLD 1
        txt_ngayhdld2.Clear() 'Ngay ky HDLD 2
        txt_ngayhdld3.Clear() 'Ngay ky HDLD 3
        txt_ngaykethuc.Clear() 'Ngay ket thuc HDLD
        txt_sohdld1.Clear() 'So hop dong lao dong 1
        txt_sohdld2.Clear() 'So hop dong lao dong 2
        txt_sohdld3.Clear() 'So hop dong lao dong 3
        txt_soqdnv.Clear() 'So Quyet dinh nhan vien
        txt_url_avatar.Text = "" 'Link Avatar
        txt_url_filescan.Text = "" 'Link file Scan
        ' TypeData 0 is the add-new case in check_trangthailamviec, which is called at the end of
        ' this method.
        TypeData = 0
        chuthich.SetToolTip(btn_find_hoten, "Tìm kiếm theo Họ và tên")
        chuthich.SetToolTip(btn_find_masonv, "Tìm kiếm theo Mã số nhân viên")

        'Giới tính
        Radio_nam.Checked = True
        ' Each radio default is paired with its text box, and both are set here together: Nam, Độc
        ' thân, Xí nghiệp Sao Mai, Khối Resort.
        txt_gioitinh.Text = "Nam"

        'Tình trạng hôn nhân
        Radio_docthan.Checked = True
        txt_tinhtrang.Text = "Độc thân"

        'Tên công ty
        Radio_28.Checked = True
        txt_cty.Text = "Xí nghiệp Sao Mai"

        'Khối
        Radio_resort.Checked = True
        txt_thuockhoi.Text = "Khối Resort"

        ' In add mode, the update, in and out buttons, the two getters and the contract-count
        ' combo are hidden, and only btn_AddNew is shown.
        btn_update.Visible = False
        btn_in.Visible = False
        btn_out.Visible = False
        img_avatar_no.Visible = True
        img_avatar_show.Visible = False
        img_avatar_error.Visible = False
        btn_gethdld.Visible = False
        btn_getqdnv.Visible = False
        cb_lanhdld.Visible = False
        btn_AddNew.Visible = True
        List_Find.Visible = False
        ' The end-date and decision-number fields are hidden until the form is in a state that
        ' needs them.
        lb_ngayketthuc.Visible = False
        txt_ngaykethuc.Visible = False
        lb_soqdnv.Visible = False
        txt_soqdnv.Visible = False
        btn_lich_kt.Visible = False
        txt_url_filescan.BackColor = Color.FromArgb(240, 240, 240)

        lblStat.Text = copyright
        txt_ghichu.Text = ""

        ' Runs the loaders in order. khoitao_bophan must come after the Radio_resort default
        ' above, because it picks its query from that radio.
        khoitao_quoctich()

        khoitao_TP_tt()
        khoitao_TP_nq()
        khoitao_bophan()

        khoitao_sothangthuviec()

        khoitao_HDLD1()
        khoitao_HDLD2()
        khoitao_HDLD3()

        khoitao_lanhdld()

        check_trangthailamviec()

    End Sub

    ''' <summary>
    ''' Maps TypeData 0, 1 and 2 to a status text and colour. Any other value leaves the label as it
    ''' was.
    ''' </summary>
    Private Sub check_trangthailamviec()

        Select Case TypeData
            Case 0
                Label_trangthai.Text = "Thêm mới"
                Label_trangthai.BackColor = Color.FromArgb(22, 242, 224)
            Case 1
                Label_trangthai.Text = "Đang làm việc"
                Label_trangthai.BackColor = Color.FromArgb(82, 242, 70)
            Case 2
                Label_trangthai.Text = "Đã nghỉ việc"
                Label_trangthai.BackColor = Color.FromArgb(242, 70, 70)
        End Select
    End Sub

    ''' <summary>
    ''' Fills the combo with the distinct non-empty Lan_HDLD values, then clears both Text and
    ''' SelectedIndex so no value is preselected.
    ''' </summary>
    Private Sub khoitao_lanhdld()

        'Lan_HDLD
        SQL.ExecQuery("SELECT Distinct Lan_HDLD FROM HDLD WHERE Lan_HDLD <> '' ;", False)
        If SQL.HasException(True) Then Exit Sub
        cb_lanhdld.DataSource = SQL.DBDT
        cb_lanhdld.DisplayMember = "Lan_HDLD"
        cb_lanhdld.Text = ""
        cb_lanhdld.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' The distinct trial-period values are sorted ascending. Setting Text to "2 tháng" selects the
    ''' matching loaded item when one exists.
    ''' </summary>
    Private Sub khoitao_sothangthuviec()

        'Thu_viec
        SQL.ExecQuery("SELECT Distinct Thu_viec FROM HDLD WHERE Thu_viec <> '' Order by Thu_viec Asc ;", False)
        If SQL.HasException(True) Then Exit Sub
        cb_sothangthuviec.DataSource = SQL.DBDT
        cb_sothangthuviec.DisplayMember = "Thu_viec"
        cb_sothangthuviec.Text = "2 tháng"
    End Sub

    ''' <summary>
    ''' Uses the same query as khoitao_HDLD2 and khoitao_HDLD3; only the target combo and the
    ''' default text differ. Contracts 1 and 2 default to "1 năm", and contract 3 defaults to "Không
    ''' thời hạn".
    ''' </summary>
    Private Sub khoitao_HDLD1()
        'Loai_HDLD
        SQL.ExecQuery("SELECT Distinct Loai_HDLD FROM HDLD WHERE Loai_HDLD <> '' ;", False)
        If SQL.HasException(True) Then Exit Sub
        cb_loaihdld1.DataSource = SQL.DBDT
        cb_loaihdld1.DisplayMember = "Loai_HDLD"
        cb_loaihdld1.ValueMember = "Loai_HDLD"
        cb_loaihdld1.Text = "1 năm"
    End Sub

    Private Sub khoitao_HDLD2()
        'Loai_HDLD
        SQL.ExecQuery("SELECT Distinct Loai_HDLD FROM HDLD WHERE Loai_HDLD <> '' ;", False)
        If SQL.HasException(True) Then Exit Sub
        cb_loaihdld2.DataSource = SQL.DBDT
        cb_loaihdld2.DisplayMember = "Loai_HDLD"
        cb_loaihdld2.ValueMember = "Loai_HDLD"
        cb_loaihdld2.Text = "1 năm"
    End Sub

    Private Sub khoitao_HDLD3()
        'Loai_HDLD
        SQL.ExecQuery("SELECT Distinct Loai_HDLD FROM HDLD WHERE Loai_HDLD <> '' ;", False)
        If SQL.HasException(True) Then Exit Sub
        cb_loaihdld3.DataSource = SQL.DBDT
        cb_loaihdld3.DisplayMember = "Loai_HDLD"
        cb_loaihdld3.ValueMember = "Loai_HDLD"
        cb_loaihdld3.Text = "Không thời hạn"
    End Sub

    ''' <summary>
    ''' Picks the department list by block. When Radio_resort is checked, it queries Khối Resort;
    ''' otherwise it queries Khối Lụa. No department is left selected.
    ''' </summary>
    Private Sub khoitao_bophan()

        If Radio_resort.Checked = True Then
            SQL.ExecQuery("SELECT Distinct Bo_phan FROM Posion WHERE Khoi=N'Khối Resort';", False)
        Else
            SQL.ExecQuery("SELECT Distinct Bo_phan FROM Posion WHERE Khoi=N'Khối Lụa';", False)
        End If

        If SQL.HasException(True) Then Exit Sub
        cb_phongban.DataSource = SQL.DBDT
        cb_phongban.DisplayMember = "Bo_phan"
        cb_phongban.Text = ""
        cb_phongban.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' SELECT * loads every column, but only Quoc_tich is shown. The default is "Việt Nam".
    ''' </summary>
    Private Sub khoitao_quoctich()
        'Quốc tịch
        'Quoc_tich
        SQL.ExecQuery("SELECT * FROM Quoctich Order by Quoc_tich Asc ;", False)
        If SQL.HasException(True) Then Exit Sub
        cb_quoctich.DataSource = SQL.DBDT
        cb_quoctich.DisplayMember = "Quoc_tich"
        cb_quoctich.Text = "Việt Nam"
    End Sub

    ''' <summary>
    ''' The permanent-address province defaults to Tỉnh Quảng Nam. The district selection and both
    ''' code boxes are cleared, and the ward combo is disabled.
    ''' </summary>
    Private Sub khoitao_TP_tt()
        'Tỉnh thành phố
        'Tinh_TP
        SQL.ExecQuery("SELECT Distinct Tinh_TP FROM Address Order by Tinh_TP ;", False)
        If SQL.HasException(True) Then Exit Sub
        cb_TP_tt.DataSource = SQL.DBDT
        cb_TP_tt.DisplayMember = "Tinh_TP"
        cb_TP_tt.ValueMember = "Tinh_TP"

        ' Setting Text selects the province item with this name when the loaded list contains it.
        cb_TP_tt.Text = "Tỉnh Quảng Nam"

        cb_QH_tt.Text = "" 'Code quận huyện
        cb_QH_tt.SelectedIndex = -1
        txt_code_QH_tt.Text = ""

        txt_code_PX_tt.Text = ""  'code phường xã
        cb_PX_tt.Enabled = False

    End Sub

    ''' <summary>
    ''' Unlike the permanent-address loader, the home-town province starts empty, and both the
    ''' district and ward combos are disabled.
    ''' </summary>
    Private Sub khoitao_TP_nq()

        'Tỉnh thành phố
        'Tinh_TP
        SQL.ExecQuery("SELECT Distinct Tinh_TP FROM Address Order by Tinh_TP ;", False)
        If SQL.HasException(True) Then Exit Sub
        ' Wrapping the table in a new BindingSource gives this combo its own current position. Its
        ' selection therefore does not move with any other control bound directly to the same
        ' DataTable.
        cb_TP_nq.DataSource = New BindingSource(SQL.DBDT, Nothing)

        cb_TP_nq.DisplayMember = "Tinh_TP"

        cb_TP_nq.Text = ""
        cb_TP_nq.SelectedIndex = -1

        cb_QH_nq.Text = "" 'Code quận huyện
        cb_QH_nq.SelectedIndex = -1
        txt_code_QH_nq.Text = ""

        txt_code_PX_nq.Text = ""  'code phường xã
        txt_code_TP_nq.Text = "" 'Code tinh thanh pho

        cb_QH_nq.Enabled = False
        cb_PX_nq.Enabled = False
    End Sub

    ''' <summary>
    ''' VisibleChanged fires when the form is shown and again when it is hidden, so the full reset
    ''' in khoitaodulieu runs on both.
    ''' </summary>
    Private Sub NewUser_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Reads the Group and Company keys from the InfoCompany section, passing an empty default,
        ' and decrypts them with AES_Decrypt using PassSecurity.
        Label_tentapdoan.Text = AES_Decrypt(SQL.objIniFile.GetString("InfoCompany", "Group", ""), PassSecurity)
        Label_tencty.Text = AES_Decrypt(SQL.objIniFile.GetString("InfoCompany", "Company", ""), PassSecurity)

        txt_Userlogin.Text = Userlogin
        ' The user name is shown in red when Permisson is True and in blue otherwise.
        If Permisson = True Then
            txt_Userlogin.ForeColor = Color.Red
        Else
            txt_Userlogin.ForeColor = Color.Blue
        End If

        khoitaodulieu()
    End Sub

    Private Sub btn_changepass_Click(sender As Object, e As EventArgs) Handles btn_changepass.Click
        AccountManager.Show()
    End Sub

    Private Sub btn_print_Click(sender As Object, e As EventArgs) Handles btn_print.Click
        Print.Show()
    End Sub

    ''' <summary>
    ''' Opens the household of the employee in txt_masonv; Family reads the number and name from
    ''' this form when it becomes visible.
    ''' </summary>
    Private Sub btn_thannhan_Click(sender As Object, e As EventArgs) Handles btn_thannhan.Click
        Family.Show()
    End Sub

    ''' <summary>
    ''' Closes Family, shows the Login form and closes the chat socket. This form itself is not
    ''' closed here.
    ''' </summary>
    Private Sub btn_thoat_Click(sender As Object, e As EventArgs) Handles btn_thoat.Click
        Family.Close()
        Login.Show()
        Chat.Closesocket()
    End Sub

    Private Sub txt_hovaten_Leave(sender As Object, e As EventArgs) Handles txt_hovaten.Leave
        ' Runs only on non-empty text. Proper case capitalises each word, so "nguyen van a"
        ' becomes "Nguyen Van A".
        If txt_hovaten.Text <> "" Then txt_hovaten.Text = StrConv(txt_hovaten.Text, VbStrConv.ProperCase)
    End Sub

    ' '' '' '' Dia chi tạm trú '' '' ''
    Private Sub txt_diachi_tt_Leave(sender As Object, e As EventArgs) Handles txt_diachi_tt.Leave
        If txt_diachi_tt.Text <> "" Then txt_diachi_tt.Text = StrConv(txt_diachi_tt.Text, VbStrConv.ProperCase)
    End Sub

    ' '' '' '' Dia chi nguyên quán '' '' ''
    Private Sub txt_diachi_nq_Leave(sender As Object, e As EventArgs) Handles txt_diachi_nq.Leave
        If txt_diachi_nq.Text <> "" Then txt_diachi_nq.Text = StrConv(txt_diachi_nq.Text, VbStrConv.ProperCase)
    End Sub

    ''' <summary>
    ''' "  /  /" is the masked box with no digits typed, so an untouched field is not validated.
    ''' Anything else goes to checkdate. If that returns False, a message is shown and the box is
    ''' cleared, so a bad date is never left in place.
    ''' </summary>
    Private Sub txt_ngaysinh_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh.Leave
        If txt_ngaysinh.Text = "  /  /" Then
        Else
            If checkdate(txt_ngaysinh.Text) = False Then
                MessageBox.Show("Ngày sinh không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
                txt_ngaysinh.Clear()
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' When the mask is empty, the caret moves to position 0 so typing fills the mask from the
    ''' first digit. A hint for the field is shown in blue in txt_ghichu.
    ''' </summary>
    Private Sub txt_ngaysinh_Click(sender As Object, e As EventArgs) Handles txt_ngaysinh.Click
        If txt_ngaysinh.Text = "  /  /" Then txt_ngaysinh.SelectionStart = 0
        txt_ghichu.Text = "Nhập thông tin ngày sinh của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Follows the same rule as the birth date: empty mask is skipped, and an invalid date shows a
    ''' message and is cleared.
    ''' </summary>
    Private Sub txt_ngaycap_Leave(sender As Object, e As EventArgs) Handles txt_ngaycap.Leave
        If txt_ngaycap.Text = "  /  /" Then
        Else
            If checkdate(txt_ngaycap.Text) = False Then
                MessageBox.Show("Ngày cấp CMND/CCCD/Passport không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
                txt_ngaycap.Clear()
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the caret to the first mask position and shows the issue-date hint.
    ''' </summary>
    Private Sub txt_ngaycap_Click(sender As Object, e As EventArgs) Handles txt_ngaycap.Click
        If txt_ngaycap.Text = "  /  /" Then txt_ngaycap.SelectionStart = 0
        txt_ghichu.Text = "Vui lòng nhập ngày cấp CMND/CCCD/Passport của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Validates the first contract's signing date with checkdate. The message names contract 1,
    ''' and the box is cleared on failure.
    ''' </summary>
    Private Sub txt_ngayhdld1_Leave(sender As Object, e As EventArgs) Handles txt_ngayhdld1.Leave
        If txt_ngayhdld1.Text = "  /  /" Then
        Else
            If checkdate(txt_ngayhdld1.Text) = False Then
                MessageBox.Show("Ngày ký HĐLĐ lần 1 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
                txt_ngayhdld1.Clear()
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Places the caret at the start of an empty mask and shows the hint for contract 1.
    ''' </summary>
    Private Sub txt_ngayhdld1_Click(sender As Object, e As EventArgs) Handles txt_ngayhdld1.Click
        If txt_ngayhdld1.Text = "  /  /" Then txt_ngayhdld1.SelectionStart = 0
        txt_ghichu.Text = "Vui lòng nhập ngày ký HĐLĐ lần 1 của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Applies the same check to the second contract's signing date.
    ''' </summary>
    Private Sub txt_ngayhdld2_Leave(sender As Object, e As EventArgs) Handles txt_ngayhdld2.Leave
        If txt_ngayhdld2.Text = "  /  /" Then
        Else
            If checkdate(txt_ngayhdld2.Text) = False Then
                MessageBox.Show("Ngày ký HĐLĐ lần 2 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
                txt_ngayhdld2.Clear()
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the hint for contract 2 and resets the caret on an empty mask.
    ''' </summary>
    Private Sub txt_ngayhdld2_Click(sender As Object, e As EventArgs) Handles txt_ngayhdld2.Click
        If txt_ngayhdld2.Text = "  /  /" Then txt_ngayhdld2.SelectionStart = 0
        txt_ghichu.Text = "Vui lòng nhập ngày ký HĐLĐ lần 2 của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Applies the same check to the third contract's signing date. An empty mask is accepted
    ''' without a message.
    ''' </summary>
    Private Sub txt_ngayhdld3_Leave(sender As Object, e As EventArgs) Handles txt_ngayhdld3.Leave
        If txt_ngayhdld3.Text = "  /  /" Then
        Else
            If checkdate(txt_ngayhdld3.Text) = False Then
                MessageBox.Show("Ngày ký HĐLĐ lần 3 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
                txt_ngayhdld3.Clear()
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the hint for contract 3 and resets the caret on an empty mask.
    ''' </summary>
    Private Sub txt_ngayhdld3_Click(sender As Object, e As EventArgs) Handles txt_ngayhdld3.Click
        If txt_ngayhdld3.Text = "  /  /" Then txt_ngayhdld3.SelectionStart = 0
        txt_ghichu.Text = "Vui lòng nhập ngày ký HĐLĐ lần 3 của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

End Class
