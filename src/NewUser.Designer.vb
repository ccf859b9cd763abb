<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NewUser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel_Info = New System.Windows.Forms.Panel()
        Me.img_bg = New System.Windows.Forms.PictureBox()
        Me.Label_tentapdoan = New System.Windows.Forms.Label()
        Me.Label_tencty = New System.Windows.Forms.Label()
        Me.btn_back = New System.Windows.Forms.Button()
        Me.Group_UserInfo = New System.Windows.Forms.GroupBox()
        Me.img_UserInfo = New System.Windows.Forms.PictureBox()
        Me.Label_xinchaoban = New System.Windows.Forms.Label()
        Me.txt_Userlogin = New System.Windows.Forms.Label()
        Me.btn_changepass = New System.Windows.Forms.Button()
        Me.btn_thoat = New System.Windows.Forms.Button()
        Me.Panel_NewUser = New System.Windows.Forms.Panel()
        Me.zlich = New System.Windows.Forms.MonthCalendar()
        Me.List_Find = New System.Windows.Forms.DataGridView()
        Me.Label_Thongtinnhanvien = New System.Windows.Forms.Label()
        Me.Label_status = New System.Windows.Forms.Label()
        Me.Label_trangthai = New System.Windows.Forms.Label()
        Me.lb_masonv = New System.Windows.Forms.Label()
        Me.txt_masonv = New System.Windows.Forms.TextBox()
        Me.btn_find_masonv = New System.Windows.Forms.Button()
        Me.lb_hoten = New System.Windows.Forms.Label()
        Me.txt_hovaten = New System.Windows.Forms.TextBox()
        Me.btn_find_hoten = New System.Windows.Forms.Button()
        Me.lb_ngaysinh = New System.Windows.Forms.Label()
        Me.txt_ngaysinh = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_ns = New System.Windows.Forms.Button()
        Me.lb_sex = New System.Windows.Forms.Label()
        Me.Panel_Sex = New System.Windows.Forms.Panel()
        Me.Radio_nam = New System.Windows.Forms.RadioButton()
        Me.Radio_nu = New System.Windows.Forms.RadioButton()
        Me.lb_status = New System.Windows.Forms.Label()
        Me.Panel_status = New System.Windows.Forms.Panel()
        Me.Radio_docthan = New System.Windows.Forms.RadioButton()
        Me.Radio_lapgiadinh = New System.Windows.Forms.RadioButton()
        Me.lb_sdt = New System.Windows.Forms.Label()
        Me.txt_sdt = New System.Windows.Forms.MaskedTextBox()
        Me.lb_email = New System.Windows.Forms.Label()
        Me.txt_email = New System.Windows.Forms.TextBox()
        Me.lb_quoctich = New System.Windows.Forms.Label()
        Me.cb_quoctich = New System.Windows.Forms.ComboBox()
        Me.lb_trinhdo = New System.Windows.Forms.Label()
        Me.txt_trinhdo = New System.Windows.Forms.TextBox()
        Me.lb_chuyenmon = New System.Windows.Forms.Label()
        Me.txt_chuyenmon = New System.Windows.Forms.TextBox()
        Me.lb_truong = New System.Windows.Forms.Label()
        Me.txt_truong = New System.Windows.Forms.TextBox()
        Me.lb_trinhdotienganh = New System.Windows.Forms.Label()
        Me.txt_trinhdotienganh = New System.Windows.Forms.TextBox()
        Me.lb_vanbangbosung = New System.Windows.Forms.Label()
        Me.txt_vanbangbosung = New System.Windows.Forms.TextBox()
        Me.cb_nop_cmnd = New System.Windows.Forms.CheckBox()
        Me.cb_nop_vanbang = New System.Windows.Forms.CheckBox()
        Me.lb_cmnd = New System.Windows.Forms.Label()
        Me.txt_cmnd = New System.Windows.Forms.TextBox()
        Me.lb_ngaycap = New System.Windows.Forms.Label()
        Me.txt_ngaycap = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_cmnd = New System.Windows.Forms.Button()
        Me.lb_noicap = New System.Windows.Forms.Label()
        Me.txt_noicap = New System.Windows.Forms.TextBox()
        Me.Gr_thuongtru = New System.Windows.Forms.GroupBox()
        Me.Label_code_TT = New System.Windows.Forms.Label()
        Me.lb_tinh_tt = New System.Windows.Forms.Label()
        Me.cb_TP_tt = New System.Windows.Forms.ComboBox()
        Me.txt_code_TP_tt = New System.Windows.Forms.Label()
        Me.lb_quanhuyen_tt = New System.Windows.Forms.Label()
        Me.cb_QH_tt = New System.Windows.Forms.ComboBox()
        Me.txt_code_QH_tt = New System.Windows.Forms.Label()
        Me.lb_phuongxa_tt = New System.Windows.Forms.Label()
        Me.cb_PX_tt = New System.Windows.Forms.ComboBox()
        Me.txt_code_PX_tt = New System.Windows.Forms.Label()
        Me.lb_diachi_tt = New System.Windows.Forms.Label()
        Me.txt_diachi_tt = New System.Windows.Forms.TextBox()
        Me.GR_nguyenquan = New System.Windows.Forms.GroupBox()
        Me.Label_codeNQ = New System.Windows.Forms.Label()
        Me.lb_tinh_nq = New System.Windows.Forms.Label()
        Me.cb_TP_nq = New System.Windows.Forms.ComboBox()
        Me.txt_code_TP_nq = New System.Windows.Forms.Label()
        Me.lb_quanhuyen_nq = New System.Windows.Forms.Label()
        Me.cb_QH_nq = New System.Windows.Forms.ComboBox()
        Me.txt_code_QH_nq = New System.Windows.Forms.Label()
        Me.lb_phuongxa_nq = New System.Windows.Forms.Label()
        Me.cb_PX_nq = New System.Windows.Forms.ComboBox()
        Me.txt_code_PX_nq = New System.Windows.Forms.Label()
        Me.lb_diachi_nq = New System.Windows.Forms.Label()
        Me.txt_diachi_nq = New System.Windows.Forms.TextBox()
        Me.Group_thuoccongty = New System.Windows.Forms.GroupBox()
        Me.Radio_28 = New System.Windows.Forms.RadioButton()
        Me.Radio_41 = New System.Windows.Forms.RadioButton()
        Me.Panel_thuockhoi = New System.Windows.Forms.Panel()
        Me.Radio_resort = New System.Windows.Forms.RadioButton()
        Me.Radio_lua = New System.Windows.Forms.RadioButton()
        Me.lb_bophan = New System.Windows.Forms.Label()
        Me.cb_phongban = New System.Windows.Forms.ComboBox()
        Me.lb_chucvu = New System.Windows.Forms.Label()
        Me.cb_chucvu = New System.Windows.Forms.ComboBox()
        Me.Label_Posion = New System.Windows.Forms.Label()
        Me.txt_posion = New System.Windows.Forms.Label()
        Me.lb_luongthuviec = New System.Windows.Forms.Label()
        Me.txt_luongthuviec = New System.Windows.Forms.TextBox()
        Me.lb_luongchinhthuc = New System.Windows.Forms.Label()
        Me.txt_luongchinhthuc = New System.Windows.Forms.TextBox()
        Me.lb_luongbhxh = New System.Windows.Forms.Label()
        Me.txt_luongbhxh = New System.Windows.Forms.TextBox()
        Me.lb_masobhxh = New System.Windows.Forms.Label()
        Me.txt_mabhxh = New System.Windows.Forms.TextBox()
        Me.lb_sobank = New System.Windows.Forms.Label()
        Me.txt_sobank = New System.Windows.Forms.TextBox()
        Me.lb_tenbank = New System.Windows.Forms.Label()
        Me.txt_tenbank = New System.Windows.Forms.TextBox()
        Me.lb_ngaythuviec = New System.Windows.Forms.Label()
        Me.txt_ngaythuviec = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_tv = New System.Windows.Forms.Button()
        Me.lb_sothangthuviec = New System.Windows.Forms.Label()
        Me.cb_sothangthuviec = New System.Windows.Forms.ComboBox()
        Me.lb_ngayhdld1 = New System.Windows.Forms.Label()
        Me.txt_ngayhdld1 = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_hdld1 = New System.Windows.Forms.Button()
        Me.lb_sohdld1 = New System.Windows.Forms.Label()
        Me.txt_sohdld1 = New System.Windows.Forms.TextBox()
        Me.lb_loaihdld1 = New System.Windows.Forms.Label()
        Me.cb_loaihdld1 = New System.Windows.Forms.ComboBox()
        Me.lb_ngayhdld2 = New System.Windows.Forms.Label()
        Me.txt_ngayhdld2 = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_hdld2 = New System.Windows.Forms.Button()
        Me.lb_sohdld2 = New System.Windows.Forms.Label()
        Me.txt_sohdld2 = New System.Windows.Forms.TextBox()
        Me.lb_loaihdld2 = New System.Windows.Forms.Label()
        Me.cb_loaihdld2 = New System.Windows.Forms.ComboBox()
        Me.lb_ngayhdld3 = New System.Windows.Forms.Label()
        Me.txt_ngayhdld3 = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_hdld3 = New System.Windows.Forms.Button()
        Me.lb_sohdld3 = New System.Windows.Forms.Label()
        Me.txt_sohdld3 = New System.Windows.Forms.TextBox()
        Me.lb_loaihdld3 = New System.Windows.Forms.Label()
        Me.cb_loaihdld3 = New System.Windows.Forms.ComboBox()
        Me.lb_ngayketthuc = New System.Windows.Forms.Label()
        Me.txt_ngaykethuc = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_kt = New System.Windows.Forms.Button()
        Me.lb_soqdnv = New System.Windows.Forms.Label()
        Me.txt_soqdnv = New System.Windows.Forms.TextBox()
        Me.btn_getqdnv = New System.Windows.Forms.Button()
        Me.cb_lanhdld = New System.Windows.Forms.ComboBox()
        Me.btn_gethdld = New System.Windows.Forms.Button()
        Me.img_avatar_show = New System.Windows.Forms.PictureBox()
        Me.img_avatar_no = New System.Windows.Forms.PictureBox()
        Me.img_avatar_error = New System.Windows.Forms.PictureBox()
        Me.Label_size = New System.Windows.Forms.Label()
        Me.btn_loadavatar = New System.Windows.Forms.Button()
        Me.txt_url_avatar = New System.Windows.Forms.TextBox()
        Me.txt_url_filescan = New System.Windows.Forms.TextBox()
        Me.btn_upfilepdf = New System.Windows.Forms.Button()
        Me.btn_openpdf = New System.Windows.Forms.Button()
        Me.txt_gioitinh = New System.Windows.Forms.TextBox()
        Me.txt_tinhtrang = New System.Windows.Forms.TextBox()
        Me.txt_thuockhoi = New System.Windows.Forms.TextBox()
        Me.txt_cty = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_AddNew = New System.Windows.Forms.Button()
        Me.btn_update = New System.Windows.Forms.Button()
        Me.btn_out = New System.Windows.Forms.Button()
        Me.btn_in = New System.Windows.Forms.Button()
        Me.btn_reset = New System.Windows.Forms.Button()
        Me.btn_thannhan = New System.Windows.Forms.Button()
        Me.btn_print = New System.Windows.Forms.Button()
        Me.btn_dshienco = New System.Windows.Forms.Button()
        Me.btn_dsnghiviec = New System.Windows.Forms.Button()
        Me.cb_infofake = New System.Windows.Forms.CheckBox()
        Me.lb_ghichu = New System.Windows.Forms.Label()
        Me.txt_ghichu = New System.Windows.Forms.Label()
        Me.btn_Dataload = New System.Windows.Forms.Button()
        Me.txt_Datalink = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStat = New System.Windows.Forms.ToolStripStatusLabel()
        Me.chuthich = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileAvatar = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileScan = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileData = New System.Windows.Forms.OpenFileDialog()
        Me.Panel_Info.SuspendLayout()
        Me.Group_UserInfo.SuspendLayout()
        Me.Panel_NewUser.SuspendLayout()
        Me.Panel_Sex.SuspendLayout()
        Me.Panel_status.SuspendLayout()
        Me.Gr_thuongtru.SuspendLayout()
        Me.GR_nguyenquan.SuspendLayout()
        Me.Group_thuoccongty.SuspendLayout()
        Me.Panel_thuockhoi.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Info
        '
        Me.Panel_Info.Controls.Add(Me.img_bg)
        Me.Panel_Info.Controls.Add(Me.Label_tentapdoan)
        Me.Panel_Info.Controls.Add(Me.Label_tencty)
        Me.Panel_Info.Controls.Add(Me.btn_back)
        Me.Panel_Info.Controls.Add(Me.Group_UserInfo)
        Me.Panel_Info.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Info.Name = "Panel_Info"
        Me.Panel_Info.Size = New System.Drawing.Size(1300, 60)
        '
        'img_bg
        '
        Me.img_bg.Location = New System.Drawing.Point(5, 5)
        Me.img_bg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.img_bg.Name = "img_bg"
        Me.img_bg.Size = New System.Drawing.Size(50, 50)
        Me.img_bg.TabStop = False
        '
        'Label_tentapdoan
        '
        Me.Label_tentapdoan.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold)
        Me.Label_tentapdoan.Location = New System.Drawing.Point(65, 6)
        Me.Label_tentapdoan.Name = "Label_tentapdoan"
        Me.Label_tentapdoan.Size = New System.Drawing.Size(600, 22)
        Me.Label_tentapdoan.Text = ""
        '
        'Label_tencty
        '
        Me.Label_tencty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Bold)
        Me.Label_tencty.Location = New System.Drawing.Point(65, 32)
        Me.Label_tencty.Name = "Label_tencty"
        Me.Label_tencty.Size = New System.Drawing.Size(600, 22)
        Me.Label_tencty.Text = ""
        '
        'btn_back
        '
        Me.btn_back.Location = New System.Drawing.Point(770, 14)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(90, 32)
        Me.btn_back.TabIndex = 0
        Me.btn_back.Text = "Quay lại"
        Me.btn_back.UseVisualStyleBackColor = True
        '
        'Group_UserInfo
        '
        Me.Group_UserInfo.Controls.Add(Me.img_UserInfo)
        Me.Group_UserInfo.Controls.Add(Me.Label_xinchaoban)
        Me.Group_UserInfo.Controls.Add(Me.txt_Userlogin)
        Me.Group_UserInfo.Controls.Add(Me.btn_changepass)
        Me.Group_UserInfo.Controls.Add(Me.btn_thoat)
        Me.Group_UserInfo.Location = New System.Drawing.Point(870, 0)
        Me.Group_UserInfo.Name = "Group_UserInfo"
        Me.Group_UserInfo.Size = New System.Drawing.Size(425, 58)
        Me.Group_UserInfo.Text = ""
        '
        'img_UserInfo
        '
        Me.img_UserInfo.Location = New System.Drawing.Point(8, 14)
        Me.img_UserInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.img_UserInfo.Name = "img_UserInfo"
        Me.img_UserInfo.Size = New System.Drawing.Size(36, 36)
        Me.img_UserInfo.TabStop = False
        '
        'Label_xinchaoban
        '
        Me.Label_xinchaoban.Location = New System.Drawing.Point(50, 24)
        Me.Label_xinchaoban.Name = "Label_xinchaoban"
        Me.Label_xinchaoban.Size = New System.Drawing.Size(65, 18)
        Me.Label_xinchaoban.Text = "Xin chào:"
        '
        'txt_Userlogin
        '
        Me.txt_Userlogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold)
        Me.txt_Userlogin.Location = New System.Drawing.Point(115, 24)
        Me.txt_Userlogin.Name = "txt_Userlogin"
        Me.txt_Userlogin.Size = New System.Drawing.Size(120, 18)
        Me.txt_Userlogin.Text = ""
        '
        'btn_changepass
        '
        Me.btn_changepass.Location = New System.Drawing.Point(240, 16)
        Me.btn_changepass.Name = "btn_changepass"
        Me.btn_changepass.Size = New System.Drawing.Size(88, 32)
        Me.btn_changepass.TabIndex = 1
        Me.btn_changepass.Text = "Đổi mật khẩu"
        Me.btn_changepass.UseVisualStyleBackColor = True
        '
        'btn_thoat
        '
        Me.btn_thoat.Location = New System.Drawing.Point(332, 16)
        Me.btn_thoat.Name = "btn_thoat"
        Me.btn_thoat.Size = New System.Drawing.Size(88, 32)
        Me.btn_thoat.TabIndex = 2
        Me.btn_thoat.Text = "Đăng xuất"
        Me.btn_thoat.UseVisualStyleBackColor = True
        '
        'Panel_NewUser
        '
        Me.Panel_NewUser.Controls.Add(Me.zlich)
        Me.Panel_NewUser.Controls.Add(Me.List_Find)
        Me.Panel_NewUser.Controls.Add(Me.Label_Thongtinnhanvien)
        Me.Panel_NewUser.Controls.Add(Me.Label_status)
        Me.Panel_NewUser.Controls.Add(Me.Label_trangthai)
        Me.Panel_NewUser.Controls.Add(Me.lb_masonv)
        Me.Panel_NewUser.Controls.Add(Me.txt_masonv)
        Me.Panel_NewUser.Controls.Add(Me.btn_find_masonv)
        Me.Panel_NewUser.Controls.Add(Me.lb_hoten)
        Me.Panel_NewUser.Controls.Add(Me.txt_hovaten)
        Me.Panel_NewUser.Controls.Add(Me.btn_find_hoten)
        Me.Panel_NewUser.Controls.Add(Me.lb_ngaysinh)
        Me.Panel_NewUser.Controls.Add(Me.txt_ngaysinh)
        Me.Panel_NewUser.Controls.Add(Me.btn_lich_ns)
        Me.Panel_NewUser.Controls.Add(Me.lb_sex)
        Me.Panel_NewUser.Controls.Add(Me.Panel_Sex)
        Me.Panel_NewUser.Controls.Add(Me.lb_status)
        Me.Panel_NewUser.Controls.Add(Me.Panel_status)
        Me.Panel_NewUser.Controls.Add(Me.lb_sdt)
        Me.Panel_NewUser.Controls.Add(Me.txt_sdt)
        Me.Panel_NewUser.Controls.Add(Me.lb_email)
        Me.Panel_NewUser.Controls.Add(Me.txt_email)
        Me.Panel_NewUser.Controls.Add(Me.lb_quoctich)
        Me.Panel_NewUser.Controls.Add(Me.cb_quoctich)
        Me.Panel_NewUser.Controls.Add(Me.lb_trinhdo)
        Me.Panel_NewUser.Controls.Add(Me.txt_trinhdo)
        Me.Panel_NewUser.Controls.Add(Me.lb_chuyenmon)
        Me.Panel_NewUser.Controls.Add(Me.txt_chuyenmon)
        Me.Panel_NewUser.Controls.Add(Me.lb_truong)
        Me.Panel_NewUser.Controls.Add(Me.txt_truong)
        Me.Panel_NewUser.Controls.Add(Me.lb_trinhdotienganh)
        Me.Panel_NewUser.Controls.Add(Me.txt_trinhdotienganh)
        Me.Panel_NewUser.Controls.Add(Me.lb_vanbangbosung)
        Me.Panel_NewUser.Controls.Add(Me.txt_vanbangbosung)
        Me.Panel_NewUser.Controls.Add(Me.cb_nop_cmnd)
        Me.Panel_NewUser.Controls.Add(Me.cb_nop_vanbang)
        Me.Panel_NewUser.Controls.Add(Me.lb_cmnd)
        Me.Panel_NewUser.Controls.Add(Me.txt_cmnd)
        Me.Panel_NewUser.Controls.Add(Me.lb_ngaycap)
        Me.Panel_NewUser.Controls.Add(Me.txt_ngaycap)
        Me.Panel_NewUser.Controls.Add(Me.btn_lich_cmnd)
        Me.Panel_NewUser.Controls.Add(Me.lb_noicap)
        Me.Panel_NewUser.Controls.Add(Me.txt_noicap)
        Me.Panel_NewUser.Controls.Add(Me.Gr_thuongtru)
        Me.Panel_NewUser.Controls.Add(Me.GR_nguyenquan)
        Me.Panel_NewUser.Controls.Add(Me.Group_thuoccongty)
        Me.Panel_NewUser.Controls.Add(Me.Panel_thuockhoi)
        Me.Panel_NewUser.Controls.Add(Me.lb_bophan)
        Me.Panel_NewUser.Controls.Add(Me.cb_phongban)
        Me.Panel_NewUser.Controls.Add(Me.lb_chucvu)
        Me.Panel_NewUser.Controls.Add(Me.cb_chucvu)
        Me.Panel_NewUser.Controls.Add(Me.Label_Posion)
        Me.Panel_NewUser.Controls.Add(Me.txt_posion)
        Me.Panel_NewUser.Controls.Add(Me.lb_luongthuviec)
        Me.Panel_NewUser.Controls.Add(Me.txt_luongthuviec)
        Me.Panel_NewUser.Controls.Add(Me.lb_luongchinhthuc)
        Me.Panel_NewUser.Controls.Add(Me.txt_luongchinhthuc)
        Me.Panel_NewUser.Controls.Add(Me.lb_luongbhxh)
        Me.Panel_NewUser.Controls.Add(Me.txt_luongbhxh)
        Me.Panel_NewUser.Controls.Add(Me.lb_masobhxh)
        Me.Panel_NewUser.Controls.Add(Me.txt_mabhxh)
        Me.Panel_NewUser.Controls.Add(Me.lb_sobank)
        Me.Panel_NewUser.Controls.Add(Me.txt_sobank)
        Me.Panel_NewUser.Controls.Add(Me.lb_tenbank)
        Me.Panel_NewUser.Controls.Add(Me.txt_tenbank)
        Me.Panel_NewUser.Controls.Add(Me.lb_ngaythuviec)
        Me.Panel_NewUser.Controls.Add(Me.txt_ngaythuviec)
        Me.Panel_NewUser.Controls.Add(Me.btn_lich_tv)
        Me.Panel_NewUser.Controls.Add(Me.lb_sothangthuviec)
        Me.Panel_NewUser.Controls.Add(Me.cb_sothangthuviec)
        Me.Panel_NewUser.Controls.Add(Me.lb_ngayhdld1)
        Me.Panel_NewUser.Controls.Add(Me.txt_ngayhdld1)
        Me.Panel_NewUser.Controls.Add(Me.btn_lich_hdld1)
        Me.Panel_NewUser.Controls.Add(Me.lb_sohdld1)
        Me.Panel_NewUser.Controls.Add(Me.txt_sohdld1)
        Me.Panel_NewUser.Controls.Add(Me.lb_loaihdld1)
        Me.Panel_NewUser.Controls.Add(Me.cb_loaihdld1)
        Me.Panel_NewUser.Controls.Add(Me.lb_ngayhdld2)
        Me.Panel_NewUser.Controls.Add(Me.txt_ngayhdld2)
        Me.Panel_NewUser.Controls.Add(Me.btn_lich_hdld2)
        Me.Panel_NewUser.Controls.Add(Me.lb_sohdld2)
        Me.Panel_NewUser.Controls.Add(Me.txt_sohdld2)
        Me.Panel_NewUser.Controls.Add(Me.lb_loaihdld2)
        Me.Panel_NewUser.Controls.Add(Me.cb_loaihdld2)
        Me.Panel_NewUser.Controls.Add(Me.lb_ngayhdld3)
        Me.Panel_NewUser.Controls.Add(Me.txt_ngayhdld3)
        Me.Panel_NewUser.Controls.Add(Me.btn_lich_hdld3)
        Me.Panel_NewUser.Controls.Add(Me.lb_sohdld3)
        Me.Panel_NewUser.Controls.Add(Me.txt_sohdld3)
        Me.Panel_NewUser.Controls.Add(Me.lb_loaihdld3)
        Me.Panel_NewUser.Controls.Add(Me.cb_loaihdld3)
        Me.Panel_NewUser.Controls.Add(Me.lb_ngayketthuc)
        Me.Panel_NewUser.Controls.Add(Me.txt_ngaykethuc)
        Me.Panel_NewUser.Controls.Add(Me.btn_lich_kt)
        Me.Panel_NewUser.Controls.Add(Me.lb_soqdnv)
        Me.Panel_NewUser.Controls.Add(Me.txt_soqdnv)
        Me.Panel_NewUser.Controls.Add(Me.btn_getqdnv)
        Me.Panel_NewUser.Controls.Add(Me.cb_lanhdld)
        Me.Panel_NewUser.Controls.Add(Me.btn_gethdld)
        Me.Panel_NewUser.Controls.Add(Me.img_avatar_show)
        Me.Panel_NewUser.Controls.Add(Me.img_avatar_no)
        Me.Panel_NewUser.Controls.Add(Me.img_avatar_error)
        Me.Panel_NewUser.Controls.Add(Me.Label_size)
        Me.Panel_NewUser.Controls.Add(Me.btn_loadavatar)
        Me.Panel_NewUser.Controls.Add(Me.txt_url_avatar)
        Me.Panel_NewUser.Controls.Add(Me.txt_url_filescan)
        Me.Panel_NewUser.Controls.Add(Me.btn_upfilepdf)
        Me.Panel_NewUser.Controls.Add(Me.btn_openpdf)
        Me.Panel_NewUser.Controls.Add(Me.txt_gioitinh)
        Me.Panel_NewUser.Controls.Add(Me.txt_tinhtrang)
        Me.Panel_NewUser.Controls.Add(Me.txt_thuockhoi)
        Me.Panel_NewUser.Controls.Add(Me.txt_cty)
        Me.Panel_NewUser.Controls.Add(Me.Panel1)
        Me.Panel_NewUser.Controls.Add(Me.lb_ghichu)
        Me.Panel_NewUser.Controls.Add(Me.txt_ghichu)
        Me.Panel_NewUser.Controls.Add(Me.btn_Dataload)
        Me.Panel_NewUser.Controls.Add(Me.txt_Datalink)
        Me.Panel_NewUser.Location = New System.Drawing.Point(0, 60)
        Me.Panel_NewUser.Name = "Panel_NewUser"
        Me.Panel_NewUser.Size = New System.Drawing.Size(1300, 718)
        '
        'zlich
        '
        Me.zlich.Location = New System.Drawing.Point(297, 82)
        Me.zlich.MaxSelectionCount = 1
        Me.zlich.Name = "zlich"
        Me.zlich.TabIndex = 3
        Me.zlich.Visible = False
        '
        'List_Find
        '
        Me.List_Find.Location = New System.Drawing.Point(10, 35)
        Me.List_Find.AllowUserToAddRows = False
        Me.List_Find.ReadOnly = True
        Me.List_Find.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.List_Find.Name = "List_Find"
        Me.List_Find.Size = New System.Drawing.Size(1010, 420)
        Me.List_Find.TabIndex = 4
        Me.List_Find.Visible = False
        '
        'Label_Thongtinnhanvien
        '
        Me.Label_Thongtinnhanvien.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold)
        Me.Label_Thongtinnhanvien.Location = New System.Drawing.Point(10, 6)
        Me.Label_Thongtinnhanvien.Name = "Label_Thongtinnhanvien"
        Me.Label_Thongtinnhanvien.Size = New System.Drawing.Size(400, 24)
        Me.Label_Thongtinnhanvien.Text = "THÔNG TIN NHÂN VIÊN"
        '
        'Label_status
        '
        Me.Label_status.Location = New System.Drawing.Point(1030, 8)
        Me.Label_status.Name = "Label_status"
        Me.Label_status.Size = New System.Drawing.Size(80, 20)
        Me.Label_status.Text = "Trạng thái:"
        '
        'Label_trangthai
        '
        Me.Label_trangthai.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Bold)
        Me.Label_trangthai.Location = New System.Drawing.Point(1110, 5)
        Me.Label_trangthai.Name = "Label_trangthai"
        Me.Label_trangthai.Size = New System.Drawing.Size(175, 25)
        Me.Label_trangthai.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_trangthai.Text = ""
        '
        'lb_masonv
        '
        Me.lb_masonv.Location = New System.Drawing.Point(10, 43)
        Me.lb_masonv.Name = "lb_masonv"
        Me.lb_masonv.Size = New System.Drawing.Size(105, 18)
        Me.lb_masonv.Text = "Mã số NV (*)"
        '
        'txt_masonv
        '
        Me.txt_masonv.Location = New System.Drawing.Point(115, 40)
        Me.txt_masonv.Name = "txt_masonv"
        Me.txt_masonv.Size = New System.Drawing.Size(155, 22)
        Me.txt_masonv.TabIndex = 5
        '
        'btn_find_masonv
        '
        Me.btn_find_masonv.Location = New System.Drawing.Point(275, 39)
        Me.btn_find_masonv.Name = "btn_find_masonv"
        Me.btn_find_masonv.Size = New System.Drawing.Size(55, 24)
        Me.btn_find_masonv.TabIndex = 6
        Me.btn_find_masonv.Text = "Tìm"
        Me.btn_find_masonv.UseVisualStyleBackColor = True
        '
        'lb_hoten
        '
        Me.lb_hoten.Location = New System.Drawing.Point(10, 73)
        Me.lb_hoten.Name = "lb_hoten"
        Me.lb_hoten.Size = New System.Drawing.Size(105, 18)
        Me.lb_hoten.Text = "Họ và tên (*)"
        '
        'txt_hovaten
        '
        Me.txt_hovaten.Location = New System.Drawing.Point(115, 70)
        Me.txt_hovaten.Name = "txt_hovaten"
        Me.txt_hovaten.Size = New System.Drawing.Size(155, 22)
        Me.txt_hovaten.TabIndex = 7
        '
        'btn_find_hoten
        '
        Me.btn_find_hoten.Location = New System.Drawing.Point(275, 69)
        Me.btn_find_hoten.Name = "btn_find_hoten"
        Me.btn_find_hoten.Size = New System.Drawing.Size(55, 24)
        Me.btn_find_hoten.TabIndex = 8
        Me.btn_find_hoten.Text = "Tìm"
        Me.btn_find_hoten.UseVisualStyleBackColor = True
        '
        'lb_ngaysinh
        '
        Me.lb_ngaysinh.Location = New System.Drawing.Point(10, 103)
        Me.lb_ngaysinh.Name = "lb_ngaysinh"
        Me.lb_ngaysinh.Size = New System.Drawing.Size(105, 18)
        Me.lb_ngaysinh.Text = "Ngày sinh (*)"
        '
        'txt_ngaysinh
        '
        Me.txt_ngaysinh.Location = New System.Drawing.Point(115, 100)
        Me.txt_ngaysinh.Mask = "00/00/0000"
        Me.txt_ngaysinh.Name = "txt_ngaysinh"
        Me.txt_ngaysinh.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngaysinh.TabIndex = 9
        '
        'btn_lich_ns
        '
        Me.btn_lich_ns.Location = New System.Drawing.Point(220, 99)
        Me.btn_lich_ns.Name = "btn_lich_ns"
        Me.btn_lich_ns.Size = New System.Drawing.Size(28, 24)
        Me.btn_lich_ns.TabIndex = 10
        Me.btn_lich_ns.Text = "..."
        Me.btn_lich_ns.UseVisualStyleBackColor = True
        '
        'lb_sex
        '
        Me.lb_sex.Location = New System.Drawing.Point(10, 133)
        Me.lb_sex.Name = "lb_sex"
        Me.lb_sex.Size = New System.Drawing.Size(105, 18)
        Me.lb_sex.Text = "Giới tính"
        '
        'Panel_Sex
        '
        Me.Panel_Sex.Controls.Add(Me.Radio_nam)
        Me.Panel_Sex.Controls.Add(Me.Radio_nu)
        Me.Panel_Sex.Location = New System.Drawing.Point(115, 127)
        Me.Panel_Sex.Name = "Panel_Sex"
        Me.Panel_Sex.Size = New System.Drawing.Size(215, 26)
        '
        'Radio_nam
        '
        Me.Radio_nam.Location = New System.Drawing.Point(3, 3)
        Me.Radio_nam.Name = "Radio_nam"
        Me.Radio_nam.Size = New System.Drawing.Size(60, 20)
        Me.Radio_nam.TabIndex = 11
        Me.Radio_nam.Text = "Nam"
        '
        'Radio_nu
        '
        Me.Radio_nu.Location = New System.Drawing.Point(80, 3)
        Me.Radio_nu.Name = "Radio_nu"
        Me.Radio_nu.Size = New System.Drawing.Size(60, 20)
        Me.Radio_nu.TabIndex = 12
        Me.Radio_nu.Text = "Nữ"
        '
        'lb_status
        '
        Me.lb_status.Location = New System.Drawing.Point(10, 163)
        Me.lb_status.Name = "lb_status"
        Me.lb_status.Size = New System.Drawing.Size(105, 18)
        Me.lb_status.Text = "Hôn nhân"
        '
        'Panel_status
        '
        Me.Panel_status.Controls.Add(Me.Radio_docthan)
        Me.Panel_status.Controls.Add(Me.Radio_lapgiadinh)
        Me.Panel_status.Location = New System.Drawing.Point(115, 157)
        Me.Panel_status.Name = "Panel_status"
        Me.Panel_status.Size = New System.Drawing.Size(215, 26)
        '
        'Radio_docthan
        '
        Me.Radio_docthan.Location = New System.Drawing.Point(3, 3)
        Me.Radio_docthan.Name = "Radio_docthan"
        Me.Radio_docthan.Size = New System.Drawing.Size(75, 20)
        Me.Radio_docthan.TabIndex = 13
        Me.Radio_docthan.Text = "Độc thân"
        '
        'Radio_lapgiadinh
        '
        Me.Radio_lapgiadinh.Location = New System.Drawing.Point(80, 3)
        Me.Radio_lapgiadinh.Name = "Radio_lapgiadinh"
        Me.Radio_lapgiadinh.Size = New System.Drawing.Size(130, 20)
        Me.Radio_lapgiadinh.TabIndex = 14
        Me.Radio_lapgiadinh.Text = "Đã lập gia đình"
        '
        'lb_sdt
        '
        Me.lb_sdt.Location = New System.Drawing.Point(10, 193)
        Me.lb_sdt.Name = "lb_sdt"
        Me.lb_sdt.Size = New System.Drawing.Size(105, 18)
        Me.lb_sdt.Text = "Số điện thoại (*)"
        '
        'txt_sdt
        '
        Me.txt_sdt.Location = New System.Drawing.Point(115, 190)
        Me.txt_sdt.Mask = "0000000000"
        Me.txt_sdt.Name = "txt_sdt"
        Me.txt_sdt.Size = New System.Drawing.Size(120, 22)
        Me.txt_sdt.TabIndex = 15
        '
        'lb_email
        '
        Me.lb_email.Location = New System.Drawing.Point(10, 223)
        Me.lb_email.Name = "lb_email"
        Me.lb_email.Size = New System.Drawing.Size(105, 18)
        Me.lb_email.Text = "Email"
        '
        'txt_email
        '
        Me.txt_email.Location = New System.Drawing.Point(115, 220)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(215, 22)
        Me.txt_email.TabIndex = 16
        '
        'lb_quoctich
        '
        Me.lb_quoctich.Location = New System.Drawing.Point(10, 253)
        Me.lb_quoctich.Name = "lb_quoctich"
        Me.lb_quoctich.Size = New System.Drawing.Size(105, 18)
        Me.lb_quoctich.Text = "Quốc tịch"
        '
        'cb_quoctich
        '
        Me.cb_quoctich.Location = New System.Drawing.Point(115, 250)
        Me.cb_quoctich.Name = "cb_quoctich"
        Me.cb_quoctich.Size = New System.Drawing.Size(215, 22)
        Me.cb_quoctich.TabIndex = 17
        '
        'lb_trinhdo
        '
        Me.lb_trinhdo.Location = New System.Drawing.Point(10, 283)
        Me.lb_trinhdo.Name = "lb_trinhdo"
        Me.lb_trinhdo.Size = New System.Drawing.Size(105, 18)
        Me.lb_trinhdo.Text = "Trình độ"
        '
        'txt_trinhdo
        '
        Me.txt_trinhdo.Location = New System.Drawing.Point(115, 280)
        Me.txt_trinhdo.Name = "txt_trinhdo"
        Me.txt_trinhdo.Size = New System.Drawing.Size(215, 22)
        Me.txt_trinhdo.TabIndex = 18
        '
        'lb_chuyenmon
        '
        Me.lb_chuyenmon.Location = New System.Drawing.Point(10, 313)
        Me.lb_chuyenmon.Name = "lb_chuyenmon"
        Me.lb_chuyenmon.Size = New System.Drawing.Size(105, 18)
        Me.lb_chuyenmon.Text = "Chuyên môn"
        '
        'txt_chuyenmon
        '
        Me.txt_chuyenmon.Location = New System.Drawing.Point(115, 310)
        Me.txt_chuyenmon.Name = "txt_chuyenmon"
        Me.txt_chuyenmon.Size = New System.Drawing.Size(215, 22)
        Me.txt_chuyenmon.TabIndex = 19
        '
        'lb_truong
        '
        Me.lb_truong.Location = New System.Drawing.Point(10, 343)
        Me.lb_truong.Name = "lb_truong"
        Me.lb_truong.Size = New System.Drawing.Size(105, 18)
        Me.lb_truong.Text = "Trường đào tạo"
        '
        'txt_truong
        '
        Me.txt_truong.Location = New System.Drawing.Point(115, 340)
        Me.txt_truong.Name = "txt_truong"
        Me.txt_truong.Size = New System.Drawing.Size(215, 22)
        Me.txt_truong.TabIndex = 20
        '
        'lb_trinhdotienganh
        '
        Me.lb_trinhdotienganh.Location = New System.Drawing.Point(10, 373)
        Me.lb_trinhdotienganh.Name = "lb_trinhdotienganh"
        Me.lb_trinhdotienganh.Size = New System.Drawing.Size(105, 18)
        Me.lb_trinhdotienganh.Text = "Trình độ tiếng Anh"
        '
        'txt_trinhdotienganh
        '
        Me.txt_trinhdotienganh.Location = New System.Drawing.Point(115, 370)
        Me.txt_trinhdotienganh.Name = "txt_trinhdotienganh"
        Me.txt_trinhdotienganh.Size = New System.Drawing.Size(215, 22)
        Me.txt_trinhdotienganh.TabIndex = 21
        '
        'lb_vanbangbosung
        '
        Me.lb_vanbangbosung.Location = New System.Drawing.Point(10, 403)
        Me.lb_vanbangbosung.Name = "lb_vanbangbosung"
        Me.lb_vanbangbosung.Size = New System.Drawing.Size(105, 18)
        Me.lb_vanbangbosung.Text = "Văn bằng bổ sung"
        '
        'txt_vanbangbosung
        '
        Me.txt_vanbangbosung.Location = New System.Drawing.Point(115, 400)
        Me.txt_vanbangbosung.Name = "txt_vanbangbosung"
        Me.txt_vanbangbosung.Size = New System.Drawing.Size(215, 22)
        Me.txt_vanbangbosung.TabIndex = 22
        '
        'cb_nop_cmnd
        '
        Me.cb_nop_cmnd.Location = New System.Drawing.Point(10, 432)
        Me.cb_nop_cmnd.Name = "cb_nop_cmnd"
        Me.cb_nop_cmnd.Size = New System.Drawing.Size(140, 20)
        Me.cb_nop_cmnd.TabIndex = 23
        Me.cb_nop_cmnd.Text = "Đã nộp CMND/CCCD"
        '
        'cb_nop_vanbang
        '
        Me.cb_nop_vanbang.Location = New System.Drawing.Point(160, 432)
        Me.cb_nop_vanbang.Name = "cb_nop_vanbang"
        Me.cb_nop_vanbang.Size = New System.Drawing.Size(140, 20)
        Me.cb_nop_vanbang.TabIndex = 24
        Me.cb_nop_vanbang.Text = "Đã nộp văn bằng"
        '
        'lb_cmnd
        '
        Me.lb_cmnd.Location = New System.Drawing.Point(345, 43)
        Me.lb_cmnd.Name = "lb_cmnd"
        Me.lb_cmnd.Size = New System.Drawing.Size(105, 18)
        Me.lb_cmnd.Text = "CMND/CCCD"
        '
        'txt_cmnd
        '
        Me.txt_cmnd.Location = New System.Drawing.Point(450, 40)
        Me.txt_cmnd.Name = "txt_cmnd"
        Me.txt_cmnd.Size = New System.Drawing.Size(235, 22)
        Me.txt_cmnd.TabIndex = 25
        '
        'lb_ngaycap
        '
        Me.lb_ngaycap.Location = New System.Drawing.Point(345, 73)
        Me.lb_ngaycap.Name = "lb_ngaycap"
        Me.lb_ngaycap.Size = New System.Drawing.Size(105, 18)
        Me.lb_ngaycap.Text = "Ngày cấp"
        '
        'txt_ngaycap
        '
        Me.txt_ngaycap.Location = New System.Drawing.Point(450, 70)
        Me.txt_ngaycap.Mask = "00/00/0000"
        Me.txt_ngaycap.Name = "txt_ngaycap"
        Me.txt_ngaycap.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngaycap.TabIndex = 26
        '
        'btn_lich_cmnd
        '
        Me.btn_lich_cmnd.Location = New System.Drawing.Point(555, 69)
        Me.btn_lich_cmnd.Name = "btn_lich_cmnd"
        Me.btn_lich_cmnd.Size = New System.Drawing.Size(28, 24)
        Me.btn_lich_cmnd.TabIndex = 27
        Me.btn_lich_cmnd.Text = "..."
        Me.btn_lich_cmnd.UseVisualStyleBackColor = True
        '
        'lb_noicap
        '
        Me.lb_noicap.Location = New System.Drawing.Point(345, 103)
        Me.lb_noicap.Name = "lb_noicap"
        Me.lb_noicap.Size = New System.Drawing.Size(105, 18)
        Me.lb_noicap.Text = "Nơi cấp"
        '
        'txt_noicap
        '
        Me.txt_noicap.Location = New System.Drawing.Point(450, 100)
        Me.txt_noicap.Name = "txt_noicap"
        Me.txt_noicap.Size = New System.Drawing.Size(235, 22)
        Me.txt_noicap.TabIndex = 28
        '
        'Gr_thuongtru
        '
        Me.Gr_thuongtru.Controls.Add(Me.Label_code_TT)
        Me.Gr_thuongtru.Controls.Add(Me.lb_tinh_tt)
        Me.Gr_thuongtru.Controls.Add(Me.cb_TP_tt)
        Me.Gr_thuongtru.Controls.Add(Me.txt_code_TP_tt)
        Me.Gr_thuongtru.Controls.Add(Me.lb_quanhuyen_tt)
        Me.Gr_thuongtru.Controls.Add(Me.cb_QH_tt)
        Me.Gr_thuongtru.Controls.Add(Me.txt_code_QH_tt)
        Me.Gr_thuongtru.Controls.Add(Me.lb_phuongxa_tt)
        Me.Gr_thuongtru.Controls.Add(Me.cb_PX_tt)
        Me.Gr_thuongtru.Controls.Add(Me.txt_code_PX_tt)
        Me.Gr_thuongtru.Controls.Add(Me.lb_diachi_tt)
        Me.Gr_thuongtru.Controls.Add(Me.txt_diachi_tt)
        Me.Gr_thuongtru.Location = New System.Drawing.Point(345, 130)
        Me.Gr_thuongtru.Name = "Gr_thuongtru"
        Me.Gr_thuongtru.Size = New System.Drawing.Size(345, 145)
        Me.Gr_thuongtru.Text = "Địa chỉ thường trú"
        '
        'Label_code_TT
        '
        Me.Label_code_TT.Location = New System.Drawing.Point(285, 14)
        Me.Label_code_TT.Name = "Label_code_TT"
        Me.Label_code_TT.Size = New System.Drawing.Size(50, 14)
        Me.Label_code_TT.Text = "Mã"
        '
        'lb_tinh_tt
        '
        Me.lb_tinh_tt.Location = New System.Drawing.Point(8, 33)
        Me.lb_tinh_tt.Name = "lb_tinh_tt"
        Me.lb_tinh_tt.Size = New System.Drawing.Size(80, 18)
        Me.lb_tinh_tt.Text = "Tỉnh/TP"
        '
        'cb_TP_tt
        '
        Me.cb_TP_tt.Location = New System.Drawing.Point(90, 30)
        Me.cb_TP_tt.Name = "cb_TP_tt"
        Me.cb_TP_tt.Size = New System.Drawing.Size(190, 22)
        Me.cb_TP_tt.TabIndex = 29
        '
        'txt_code_TP_tt
        '
        Me.txt_code_TP_tt.Location = New System.Drawing.Point(285, 33)
        Me.txt_code_TP_tt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_code_TP_tt.Name = "txt_code_TP_tt"
        Me.txt_code_TP_tt.Size = New System.Drawing.Size(52, 18)
        Me.txt_code_TP_tt.Text = ""
        '
        'lb_quanhuyen_tt
        '
        Me.lb_quanhuyen_tt.Location = New System.Drawing.Point(8, 61)
        Me.lb_quanhuyen_tt.Name = "lb_quanhuyen_tt"
        Me.lb_quanhuyen_tt.Size = New System.Drawing.Size(80, 18)
        Me.lb_quanhuyen_tt.Text = "Quận/Huyện"
        '
        'cb_QH_tt
        '
        Me.cb_QH_tt.Location = New System.Drawing.Point(90, 58)
        Me.cb_QH_tt.Name = "cb_QH_tt"
        Me.cb_QH_tt.Size = New System.Drawing.Size(190, 22)
        Me.cb_QH_tt.TabIndex = 30
        '
        'txt_code_QH_tt
        '
        Me.txt_code_QH_tt.Location = New System.Drawing.Point(285, 61)
        Me.txt_code_QH_tt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_code_QH_tt.Name = "txt_code_QH_tt"
        Me.txt_code_QH_tt.Size = New System.Drawing.Size(52, 18)
        Me.txt_code_QH_tt.Text = ""
        '
        'lb_phuongxa_tt
        '
        Me.lb_phuongxa_tt.Location = New System.Drawing.Point(8, 89)
        Me.lb_phuongxa_tt.Name = "lb_phuongxa_tt"
        Me.lb_phuongxa_tt.Size = New System.Drawing.Size(80, 18)
        Me.lb_phuongxa_tt.Text = "Phường/Xã"
        '
        'cb_PX_tt
        '
        Me.cb_PX_tt.Location = New System.Drawing.Point(90, 86)
        Me.cb_PX_tt.Name = "cb_PX_tt"
        Me.cb_PX_tt.Size = New System.Drawing.Size(190, 22)
        Me.cb_PX_tt.TabIndex = 31
        '
        'txt_code_PX_tt
        '
        Me.txt_code_PX_tt.Location = New System.Drawing.Point(285, 89)
        Me.txt_code_PX_tt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_code_PX_tt.Name = "txt_code_PX_tt"
        Me.txt_code_PX_tt.Size = New System.Drawing.Size(52, 18)
        Me.txt_code_PX_tt.Text = ""
        '
        'lb_diachi_tt
        '
        Me.lb_diachi_tt.Location = New System.Drawing.Point(8, 117)
        Me.lb_diachi_tt.Name = "lb_diachi_tt"
        Me.lb_diachi_tt.Size = New System.Drawing.Size(80, 18)
        Me.lb_diachi_tt.Text = "Địa chỉ"
        '
        'txt_diachi_tt
        '
        Me.txt_diachi_tt.Location = New System.Drawing.Point(90, 114)
        Me.txt_diachi_tt.Name = "txt_diachi_tt"
        Me.txt_diachi_tt.Size = New System.Drawing.Size(247, 22)
        Me.txt_diachi_tt.TabIndex = 32
        '
        'GR_nguyenquan
        '
        Me.GR_nguyenquan.Controls.Add(Me.Label_codeNQ)
        Me.GR_nguyenquan.Controls.Add(Me.lb_tinh_nq)
        Me.GR_nguyenquan.Controls.Add(Me.cb_TP_nq)
        Me.GR_nguyenquan.Controls.Add(Me.txt_code_TP_nq)
        Me.GR_nguyenquan.Controls.Add(Me.lb_quanhuyen_nq)
        Me.GR_nguyenquan.Controls.Add(Me.cb_QH_nq)
        Me.GR_nguyenquan.Controls.Add(Me.txt_code_QH_nq)
        Me.GR_nguyenquan.Controls.Add(Me.lb_phuongxa_nq)
        Me.GR_nguyenquan.Controls.Add(Me.cb_PX_nq)
        Me.GR_nguyenquan.Controls.Add(Me.txt_code_PX_nq)
        Me.GR_nguyenquan.Controls.Add(Me.lb_diachi_nq)
        Me.GR_nguyenquan.Controls.Add(Me.txt_diachi_nq)
        Me.GR_nguyenquan.Location = New System.Drawing.Point(345, 280)
        Me.GR_nguyenquan.Name = "GR_nguyenquan"
        Me.GR_nguyenquan.Size = New System.Drawing.Size(345, 145)
        Me.GR_nguyenquan.Text = "Nguyên quán"
        '
        'Label_codeNQ
        '
        Me.Label_codeNQ.Location = New System.Drawing.Point(285, 14)
        Me.Label_codeNQ.Name = "Label_codeNQ"
        Me.Label_codeNQ.Size = New System.Drawing.Size(50, 14)
        Me.Label_codeNQ.Text = "Mã"
        '
        'lb_tinh_nq
        '
        Me.lb_tinh_nq.Location = New System.Drawing.Point(8, 33)
        Me.lb_tinh_nq.Name = "lb_tinh_nq"
        Me.lb_tinh_nq.Size = New System.Drawing.Size(80, 18)
        Me.lb_tinh_nq.Text = "Tỉnh/TP"
        '
        'cb_TP_nq
        '
        Me.cb_TP_nq.Location = New System.Drawing.Point(90, 30)
        Me.cb_TP_nq.Name = "cb_TP_nq"
        Me.cb_TP_nq.Size = New System.Drawing.Size(190, 22)
        Me.cb_TP_nq.TabIndex = 33
        '
        'txt_code_TP_nq
        '
        Me.txt_code_TP_nq.Location = New System.Drawing.Point(285, 33)
        Me.txt_code_TP_nq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_code_TP_nq.Name = "txt_code_TP_nq"
        Me.txt_code_TP_nq.Size = New System.Drawing.Size(52, 18)
        Me.txt_code_TP_nq.Text = ""
        '
        'lb_quanhuyen_nq
        '
        Me.lb_quanhuyen_nq.Location = New System.Drawing.Point(8, 61)
        Me.lb_quanhuyen_nq.Name = "lb_quanhuyen_nq"
        Me.lb_quanhuyen_nq.Size = New System.Drawing.Size(80, 18)
        Me.lb_quanhuyen_nq.Text = "Quận/Huyện"
        '
        'cb_QH_nq
        '
        Me.cb_QH_nq.Location = New System.Drawing.Point(90, 58)
        Me.cb_QH_nq.Name = "cb_QH_nq"
        Me.cb_QH_nq.Size = New System.Drawing.Size(190, 22)
        Me.cb_QH_nq.TabIndex = 34
        '
        'txt_code_QH_nq
        '
        Me.txt_code_QH_nq.Location = New System.Drawing.Point(285, 61)
        Me.txt_code_QH_nq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_code_QH_nq.Name = "txt_code_QH_nq"
        Me.txt_code_QH_nq.Size = New System.Drawing.Size(52, 18)
        Me.txt_code_QH_nq.Text = ""
        '
        'lb_phuongxa_nq
        '
        Me.lb_phuongxa_nq.Location = New System.Drawing.Point(8, 89)
        Me.lb_phuongxa_nq.Name = "lb_phuongxa_nq"
        Me.lb_phuongxa_nq.Size = New System.Drawing.Size(80, 18)
        Me.lb_phuongxa_nq.Text = "Phường/Xã"
        '
        'cb_PX_nq
        '
        Me.cb_PX_nq.Location = New System.Drawing.Point(90, 86)
        Me.cb_PX_nq.Name = "cb_PX_nq"
        Me.cb_PX_nq.Size = New System.Drawing.Size(190, 22)
        Me.cb_PX_nq.TabIndex = 35
        '
        'txt_code_PX_nq
        '
        Me.txt_code_PX_nq.Location = New System.Drawing.Point(285, 89)
        Me.txt_code_PX_nq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_code_PX_nq.Name = "txt_code_PX_nq"
        Me.txt_code_PX_nq.Size = New System.Drawing.Size(52, 18)
        Me.txt_code_PX_nq.Text = ""
        '
        'lb_diachi_nq
        '
        Me.lb_diachi_nq.Location = New System.Drawing.Point(8, 117)
        Me.lb_diachi_nq.Name = "lb_diachi_nq"
        Me.lb_diachi_nq.Size = New System.Drawing.Size(80, 18)
        Me.lb_diachi_nq.Text = "Địa chỉ"
        '
        'txt_diachi_nq
        '
        Me.txt_diachi_nq.Location = New System.Drawing.Point(90, 114)
        Me.txt_diachi_nq.Name = "txt_diachi_nq"
        Me.txt_diachi_nq.Size = New System.Drawing.Size(247, 22)
        Me.txt_diachi_nq.TabIndex = 36
        '
        'Group_thuoccongty
        '
        Me.Group_thuoccongty.Controls.Add(Me.Radio_28)
        Me.Group_thuoccongty.Controls.Add(Me.Radio_41)
        Me.Group_thuoccongty.Location = New System.Drawing.Point(345, 430)
        Me.Group_thuoccongty.Name = "Group_thuoccongty"
        Me.Group_thuoccongty.Size = New System.Drawing.Size(345, 48)
        Me.Group_thuoccongty.Text = "Thuộc công ty"
        '
        'Radio_28
        '
        Me.Radio_28.Location = New System.Drawing.Point(10, 20)
        Me.Radio_28.Name = "Radio_28"
        Me.Radio_28.Size = New System.Drawing.Size(150, 20)
        Me.Radio_28.TabIndex = 37
        Me.Radio_28.Text = "Xí nghiệp Sao Mai"
        '
        'Radio_41
        '
        Me.Radio_41.Location = New System.Drawing.Point(170, 20)
        Me.Radio_41.Name = "Radio_41"
        Me.Radio_41.Size = New System.Drawing.Size(170, 20)
        Me.Radio_41.TabIndex = 38
        Me.Radio_41.Text = "Hợp tác xã Bình Minh"
        '
        'Panel_thuockhoi
        '
        Me.Panel_thuockhoi.Controls.Add(Me.Radio_resort)
        Me.Panel_thuockhoi.Controls.Add(Me.Radio_lua)
        Me.Panel_thuockhoi.Location = New System.Drawing.Point(810, 37)
        Me.Panel_thuockhoi.Name = "Panel_thuockhoi"
        Me.Panel_thuockhoi.Size = New System.Drawing.Size(210, 26)
        '
        'Radio_resort
        '
        Me.Radio_resort.Location = New System.Drawing.Point(3, 3)
        Me.Radio_resort.Name = "Radio_resort"
        Me.Radio_resort.Size = New System.Drawing.Size(100, 20)
        Me.Radio_resort.TabIndex = 39
        Me.Radio_resort.Text = "Khối Resort"
        '
        'Radio_lua
        '
        Me.Radio_lua.Location = New System.Drawing.Point(110, 3)
        Me.Radio_lua.Name = "Radio_lua"
        Me.Radio_lua.Size = New System.Drawing.Size(95, 20)
        Me.Radio_lua.TabIndex = 40
        Me.Radio_lua.Text = "Khối Lụa"
        '
        'lb_bophan
        '
        Me.lb_bophan.Location = New System.Drawing.Point(700, 73)
        Me.lb_bophan.Name = "lb_bophan"
        Me.lb_bophan.Size = New System.Drawing.Size(105, 18)
        Me.lb_bophan.Text = "Bộ phận (*)"
        '
        'cb_phongban
        '
        Me.cb_phongban.Location = New System.Drawing.Point(810, 70)
        Me.cb_phongban.Name = "cb_phongban"
        Me.cb_phongban.Size = New System.Drawing.Size(210, 22)
        Me.cb_phongban.TabIndex = 41
        '
        'lb_chucvu
        '
        Me.lb_chucvu.Location = New System.Drawing.Point(700, 103)
        Me.lb_chucvu.Name = "lb_chucvu"
        Me.lb_chucvu.Size = New System.Drawing.Size(105, 18)
        Me.lb_chucvu.Text = "Chức vụ (*)"
        '
        'cb_chucvu
        '
        Me.cb_chucvu.Location = New System.Drawing.Point(810, 100)
        Me.cb_chucvu.Name = "cb_chucvu"
        Me.cb_chucvu.Size = New System.Drawing.Size(210, 22)
        Me.cb_chucvu.TabIndex = 42
        '
        'Label_Posion
        '
        Me.Label_Posion.Location = New System.Drawing.Point(700, 133)
        Me.Label_Posion.Name = "Label_Posion"
        Me.Label_Posion.Size = New System.Drawing.Size(105, 18)
        Me.Label_Posion.Text = "Mã vị trí"
        '
        'txt_posion
        '
        Me.txt_posion.Location = New System.Drawing.Point(810, 131)
        Me.txt_posion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_posion.Name = "txt_posion"
        Me.txt_posion.Size = New System.Drawing.Size(210, 22)
        Me.txt_posion.Text = ""
        '
        'lb_luongthuviec
        '
        Me.lb_luongthuviec.Location = New System.Drawing.Point(700, 163)
        Me.lb_luongthuviec.Name = "lb_luongthuviec"
        Me.lb_luongthuviec.Size = New System.Drawing.Size(105, 18)
        Me.lb_luongthuviec.Text = "Lương thử việc"
        '
        'txt_luongthuviec
        '
        Me.txt_luongthuviec.Location = New System.Drawing.Point(810, 160)
        Me.txt_luongthuviec.Name = "txt_luongthuviec"
        Me.txt_luongthuviec.Size = New System.Drawing.Size(210, 22)
        Me.txt_luongthuviec.TabIndex = 43
        '
        'lb_luongchinhthuc
        '
        Me.lb_luongchinhthuc.Location = New System.Drawing.Point(700, 193)
        Me.lb_luongchinhthuc.Name = "lb_luongchinhthuc"
        Me.lb_luongchinhthuc.Size = New System.Drawing.Size(105, 18)
        Me.lb_luongchinhthuc.Text = "Lương chính thức"
        '
        'txt_luongchinhthuc
        '
        Me.txt_luongchinhthuc.Location = New System.Drawing.Point(810, 190)
        Me.txt_luongchinhthuc.Name = "txt_luongchinhthuc"
        Me.txt_luongchinhthuc.Size = New System.Drawing.Size(210, 22)
        Me.txt_luongchinhthuc.TabIndex = 44
        '
        'lb_luongbhxh
        '
        Me.lb_luongbhxh.Location = New System.Drawing.Point(700, 223)
        Me.lb_luongbhxh.Name = "lb_luongbhxh"
        Me.lb_luongbhxh.Size = New System.Drawing.Size(105, 18)
        Me.lb_luongbhxh.Text = "Lương BHXH"
        '
        'txt_luongbhxh
        '
        Me.txt_luongbhxh.Location = New System.Drawing.Point(810, 220)
        Me.txt_luongbhxh.Name = "txt_luongbhxh"
        Me.txt_luongbhxh.Size = New System.Drawing.Size(210, 22)
        Me.txt_luongbhxh.TabIndex = 45
        '
        'lb_masobhxh
        '
        Me.lb_masobhxh.Location = New System.Drawing.Point(700, 253)
        Me.lb_masobhxh.Name = "lb_masobhxh"
        Me.lb_masobhxh.Size = New System.Drawing.Size(105, 18)
        Me.lb_masobhxh.Text = "Mã số BHXH"
        '
        'txt_mabhxh
        '
        Me.txt_mabhxh.Location = New System.Drawing.Point(810, 250)
        Me.txt_mabhxh.Name = "txt_mabhxh"
        Me.txt_mabhxh.Size = New System.Drawing.Size(210, 22)
        Me.txt_mabhxh.TabIndex = 46
        '
        'lb_sobank
        '
        Me.lb_sobank.Location = New System.Drawing.Point(700, 283)
        Me.lb_sobank.Name = "lb_sobank"
        Me.lb_sobank.Size = New System.Drawing.Size(105, 18)
        Me.lb_sobank.Text = "Số tài khoản"
        '
        'txt_sobank
        '
        Me.txt_sobank.Location = New System.Drawing.Point(810, 280)
        Me.txt_sobank.Name = "txt_sobank"
        Me.txt_sobank.Size = New System.Drawing.Size(210, 22)
        Me.txt_sobank.TabIndex = 47
        '
        'lb_tenbank
        '
        Me.lb_tenbank.Location = New System.Drawing.Point(700, 313)
        Me.lb_tenbank.Name = "lb_tenbank"
        Me.lb_tenbank.Size = New System.Drawing.Size(105, 18)
        Me.lb_tenbank.Text = "Tên ngân hàng"
        '
        'txt_tenbank
        '
        Me.txt_tenbank.Location = New System.Drawing.Point(810, 310)
        Me.txt_tenbank.Name = "txt_tenbank"
        Me.txt_tenbank.Size = New System.Drawing.Size(210, 22)
        Me.txt_tenbank.TabIndex = 48
        '
        'lb_ngaythuviec
        '
        Me.lb_ngaythuviec.Location = New System.Drawing.Point(700, 343)
        Me.lb_ngaythuviec.Name = "lb_ngaythuviec"
        Me.lb_ngaythuviec.Size = New System.Drawing.Size(105, 18)
        Me.lb_ngaythuviec.Text = "Ngày thử việc"
        '
        'txt_ngaythuviec
        '
        Me.txt_ngaythuviec.Location = New System.Drawing.Point(810, 340)
        Me.txt_ngaythuviec.Mask = "00/00/0000"
        Me.txt_ngaythuviec.Name = "txt_ngaythuviec"
        Me.txt_ngaythuviec.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngaythuviec.TabIndex = 49
        '
        'btn_lich_tv
        '
        Me.btn_lich_tv.Location = New System.Drawing.Point(915, 339)
        Me.btn_lich_tv.Name = "btn_lich_tv"
        Me.btn_lich_tv.Size = New System.Drawing.Size(28, 24)
        Me.btn_lich_tv.TabIndex = 50
        Me.btn_lich_tv.Text = "..."
        Me.btn_lich_tv.UseVisualStyleBackColor = True
        '
        'lb_sothangthuviec
        '
        Me.lb_sothangthuviec.Location = New System.Drawing.Point(700, 373)
        Me.lb_sothangthuviec.Name = "lb_sothangthuviec"
        Me.lb_sothangthuviec.Size = New System.Drawing.Size(105, 18)
        Me.lb_sothangthuviec.Text = "Số tháng thử việc"
        '
        'cb_sothangthuviec
        '
        Me.cb_sothangthuviec.Location = New System.Drawing.Point(810, 370)
        Me.cb_sothangthuviec.Name = "cb_sothangthuviec"
        Me.cb_sothangthuviec.Size = New System.Drawing.Size(210, 22)
        Me.cb_sothangthuviec.TabIndex = 51
        '
        'lb_ngayhdld1
        '
        Me.lb_ngayhdld1.Location = New System.Drawing.Point(700, 403)
        Me.lb_ngayhdld1.Name = "lb_ngayhdld1"
        Me.lb_ngayhdld1.Size = New System.Drawing.Size(105, 18)
        Me.lb_ngayhdld1.Text = "Ngày HĐLĐ lần 1"
        '
        'txt_ngayhdld1
        '
        Me.txt_ngayhdld1.Location = New System.Drawing.Point(810, 400)
        Me.txt_ngayhdld1.Mask = "00/00/0000"
        Me.txt_ngayhdld1.Name = "txt_ngayhdld1"
        Me.txt_ngayhdld1.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngayhdld1.TabIndex = 52
        '
        'btn_lich_hdld1
        '
        Me.btn_lich_hdld1.Location = New System.Drawing.Point(915, 399)
        Me.btn_lich_hdld1.Name = "btn_lich_hdld1"
        Me.btn_lich_hdld1.Size = New System.Drawing.Size(28, 24)
        Me.btn_lich_hdld1.TabIndex = 53
        Me.btn_lich_hdld1.Text = "..."
        Me.btn_lich_hdld1.UseVisualStyleBackColor = True
        '
        'lb_sohdld1
        '
        Me.lb_sohdld1.Location = New System.Drawing.Point(950, 403)
        Me.lb_sohdld1.Name = "lb_sohdld1"
        Me.lb_sohdld1.Size = New System.Drawing.Size(45, 18)
        Me.lb_sohdld1.Text = "Số HĐ"
        '
        'txt_sohdld1
        '
        Me.txt_sohdld1.Location = New System.Drawing.Point(995, 400)
        Me.txt_sohdld1.Name = "txt_sohdld1"
        Me.txt_sohdld1.Size = New System.Drawing.Size(120, 22)
        Me.txt_sohdld1.TabIndex = 54
        '
        'lb_loaihdld1
        '
        Me.lb_loaihdld1.Location = New System.Drawing.Point(1120, 403)
        Me.lb_loaihdld1.Name = "lb_loaihdld1"
        Me.lb_loaihdld1.Size = New System.Drawing.Size(35, 18)
        Me.lb_loaihdld1.Text = "Loại"
        '
        'cb_loaihdld1
        '
        Me.cb_loaihdld1.Location = New System.Drawing.Point(1155, 400)
        Me.cb_loaihdld1.Name = "cb_loaihdld1"
        Me.cb_loaihdld1.Size = New System.Drawing.Size(130, 22)
        Me.cb_loaihdld1.TabIndex = 55
        '
        'lb_ngayhdld2
        '
        Me.lb_ngayhdld2.Location = New System.Drawing.Point(700, 433)
        Me.lb_ngayhdld2.Name = "lb_ngayhdld2"
        Me.lb_ngayhdld2.Size = New System.Drawing.Size(105, 18)
        Me.lb_ngayhdld2.Text = "Ngày HĐLĐ lần 2"
        '
        'txt_ngayhdld2
        '
        Me.txt_ngayhdld2.Location = New System.Drawing.Point(810, 430)
        Me.txt_ngayhdld2.Mask = "00/00/0000"
        Me.txt_ngayhdld2.Name = "txt_ngayhdld2"
        Me.txt_ngayhdld2.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngayhdld2.TabIndex = 56
        '
        'btn_lich_hdld2
        '
        Me.btn_lich_hdld2.Location = New System.Drawing.Point(915, 429)
        Me.btn_lich_hdld2.Name = "btn_lich_hdld2"
        Me.btn_lich_hdld2.Size = New System.Drawing.Size(28, 24)
        Me.btn_lich_hdld2.TabIndex = 57
        Me.btn_lich_hdld2.Text = "..."
        Me.btn_lich_hdld2.UseVisualStyleBackColor = True
        '
        'lb_sohdld2
        '
        Me.lb_sohdld2.Location = New System.Drawing.Point(950, 433)
        Me.lb_sohdld2.Name = "lb_sohdld2"
        Me.lb_sohdld2.Size = New System.Drawing.Size(45, 18)
        Me.lb_sohdld2.Text = "Số HĐ"
        '
        'txt_sohdld2
        '
        Me.txt_sohdld2.Location = New System.Drawing.Point(995, 430)
        Me.txt_sohdld2.Name = "txt_sohdld2"
        Me.txt_sohdld2.Size = New System.Drawing.Size(120, 22)
        Me.txt_sohdld2.TabIndex = 58
        '
        'lb_loaihdld2
        '
        Me.lb_loaihdld2.Location = New System.Drawing.Point(1120, 433)
        Me.lb_loaihdld2.Name = "lb_loaihdld2"
        Me.lb_loaihdld2.Size = New System.Drawing.Size(35, 18)
        Me.lb_loaihdld2.Text = "Loại"
        '
        'cb_loaihdld2
        '
        Me.cb_loaihdld2.Location = New System.Drawing.Point(1155, 430)
        Me.cb_loaihdld2.Name = "cb_loaihdld2"
        Me.cb_loaihdld2.Size = New System.Drawing.Size(130, 22)
        Me.cb_loaihdld2.TabIndex = 59
        '
        'lb_ngayhdld3
        '
        Me.lb_ngayhdld3.Location = New System.Drawing.Point(700, 463)
        Me.lb_ngayhdld3.Name = "lb_ngayhdld3"
        Me.lb_ngayhdld3.Size = New System.Drawing.Size(105, 18)
        Me.lb_ngayhdld3.Text = "Ngày HĐLĐ lần 3"
        '
        'txt_ngayhdld3
        '
        Me.txt_ngayhdld3.Location = New System.Drawing.Point(810, 460)
        Me.txt_ngayhdld3.Mask = "00/00/0000"
        Me.txt_ngayhdld3.Name = "txt_ngayhdld3"
        Me.txt_ngayhdld3.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngayhdld3.TabIndex = 60
        '
        'btn_lich_hdld3
        '
        Me.btn_lich_hdld3.Location = New System.Drawing.Point(915, 459)
        Me.btn_lich_hdld3.Name = "btn_lich_hdld3"
        Me.btn_lich_hdld3.Size = New System.Drawing.Size(28, 24)
        Me.btn_lich_hdld3.TabIndex = 61
        Me.btn_lich_hdld3.Text = "..."
        Me.btn_lich_hdld3.UseVisualStyleBackColor = True
        '
        'lb_sohdld3
        '
        Me.lb_sohdld3.Location = New System.Drawing.Point(950, 463)
        Me.lb_sohdld3.Name = "lb_sohdld3"
        Me.lb_sohdld3.Size = New System.Drawing.Size(45, 18)
        Me.lb_sohdld3.Text = "Số HĐ"
        '
        'txt_sohdld3
        '
        Me.txt_sohdld3.Location = New System.Drawing.Point(995, 460)
        Me.txt_sohdld3.Name = "txt_sohdld3"
        Me.txt_sohdld3.Size = New System.Drawing.Size(120, 22)
        Me.txt_sohdld3.TabIndex = 62
        '
        'lb_loaihdld3
        '
        Me.lb_loaihdld3.Location = New System.Drawing.Point(1120, 463)
        Me.lb_loaihdld3.Name = "lb_loaihdld3"
        Me.lb_loaihdld3.Size = New System.Drawing.Size(35, 18)
        Me.lb_loaihdld3.Text = "Loại"
        '
        'cb_loaihdld3
        '
        Me.cb_loaihdld3.Location = New System.Drawing.Point(1155, 460)
        Me.cb_loaihdld3.Name = "cb_loaihdld3"
        Me.cb_loaihdld3.Size = New System.Drawing.Size(130, 22)
        Me.cb_loaihdld3.TabIndex = 63
        '
        'lb_ngayketthuc
        '
        Me.lb_ngayketthuc.Location = New System.Drawing.Point(700, 493)
        Me.lb_ngayketthuc.Name = "lb_ngayketthuc"
        Me.lb_ngayketthuc.Size = New System.Drawing.Size(105, 18)
        Me.lb_ngayketthuc.Text = "Ngày nghỉ việc"
        '
        'txt_ngaykethuc
        '
        Me.txt_ngaykethuc.Location = New System.Drawing.Point(810, 490)
        Me.txt_ngaykethuc.Mask = "00/00/0000"
        Me.txt_ngaykethuc.Name = "txt_ngaykethuc"
        Me.txt_ngaykethuc.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngaykethuc.TabIndex = 64
        '
        'btn_lich_kt
        '
        Me.btn_lich_kt.Location = New System.Drawing.Point(915, 489)
        Me.btn_lich_kt.Name = "btn_lich_kt"
        Me.btn_lich_kt.Size = New System.Drawing.Size(28, 24)
        Me.btn_lich_kt.TabIndex = 65
        Me.btn_lich_kt.Text = "..."
        Me.btn_lich_kt.UseVisualStyleBackColor = True
        '
        'lb_soqdnv
        '
        Me.lb_soqdnv.Location = New System.Drawing.Point(950, 493)
        Me.lb_soqdnv.Name = "lb_soqdnv"
        Me.lb_soqdnv.Size = New System.Drawing.Size(45, 18)
        Me.lb_soqdnv.Text = "Số QĐ"
        '
        'txt_soqdnv
        '
        Me.txt_soqdnv.Location = New System.Drawing.Point(995, 490)
        Me.txt_soqdnv.Name = "txt_soqdnv"
        Me.txt_soqdnv.Size = New System.Drawing.Size(120, 22)
        Me.txt_soqdnv.TabIndex = 66
        '
        'btn_getqdnv
        '
        Me.btn_getqdnv.Location = New System.Drawing.Point(1120, 489)
        Me.btn_getqdnv.Name = "btn_getqdnv"
        Me.btn_getqdnv.Size = New System.Drawing.Size(165, 24)
        Me.btn_getqdnv.TabIndex = 67
        Me.btn_getqdnv.Text = "Lấy số QĐ nghỉ việc"
        Me.btn_getqdnv.UseVisualStyleBackColor = True
        '
        'cb_lanhdld
        '
        Me.cb_lanhdld.Location = New System.Drawing.Point(995, 520)
        Me.cb_lanhdld.Name = "cb_lanhdld"
        Me.cb_lanhdld.Size = New System.Drawing.Size(120, 22)
        Me.cb_lanhdld.TabIndex = 68
        '
        'btn_gethdld
        '
        Me.btn_gethdld.Location = New System.Drawing.Point(1120, 519)
        Me.btn_gethdld.Name = "btn_gethdld"
        Me.btn_gethdld.Size = New System.Drawing.Size(165, 24)
        Me.btn_gethdld.TabIndex = 69
        Me.btn_gethdld.Text = "Lấy số HĐLĐ"
        Me.btn_gethdld.UseVisualStyleBackColor = True
        '
        'img_avatar_show
        '
        Me.img_avatar_show.Location = New System.Drawing.Point(1070, 40)
        Me.img_avatar_show.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_avatar_show.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.img_avatar_show.Name = "img_avatar_show"
        Me.img_avatar_show.Size = New System.Drawing.Size(184, 214)
        Me.img_avatar_show.TabStop = False
        '
        'img_avatar_no
        '
        Me.img_avatar_no.Location = New System.Drawing.Point(1070, 40)
        Me.img_avatar_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_avatar_no.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.img_avatar_no.Name = "img_avatar_no"
        Me.img_avatar_no.Size = New System.Drawing.Size(184, 214)
        Me.img_avatar_no.TabStop = False
        '
        'img_avatar_error
        '
        Me.img_avatar_error.Location = New System.Drawing.Point(1070, 40)
        Me.img_avatar_error.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_avatar_error.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.img_avatar_error.Name = "img_avatar_error"
        Me.img_avatar_error.Size = New System.Drawing.Size(184, 214)
        Me.img_avatar_error.TabStop = False
        '
        'Label_size
        '
        Me.Label_size.Location = New System.Drawing.Point(1070, 256)
        Me.Label_size.Name = "Label_size"
        Me.Label_size.Size = New System.Drawing.Size(184, 16)
        Me.Label_size.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_size.Text = "Ảnh 184 x 214"
        '
        'btn_loadavatar
        '
        Me.btn_loadavatar.Location = New System.Drawing.Point(1070, 274)
        Me.btn_loadavatar.Name = "btn_loadavatar"
        Me.btn_loadavatar.Size = New System.Drawing.Size(184, 26)
        Me.btn_loadavatar.TabIndex = 70
        Me.btn_loadavatar.Text = "Chọn ảnh đại diện"
        Me.btn_loadavatar.UseVisualStyleBackColor = True
        '
        'txt_url_avatar
        '
        Me.txt_url_avatar.Location = New System.Drawing.Point(1035, 305)
        Me.txt_url_avatar.ReadOnly = True
        Me.txt_url_avatar.Name = "txt_url_avatar"
        Me.txt_url_avatar.Size = New System.Drawing.Size(250, 22)
        Me.txt_url_avatar.TabIndex = 71
        '
        'txt_url_filescan
        '
        Me.txt_url_filescan.Location = New System.Drawing.Point(1035, 335)
        Me.txt_url_filescan.ReadOnly = True
        Me.txt_url_filescan.Name = "txt_url_filescan"
        Me.txt_url_filescan.Size = New System.Drawing.Size(250, 22)
        Me.txt_url_filescan.TabIndex = 72
        '
        'btn_upfilepdf
        '
        Me.btn_upfilepdf.Location = New System.Drawing.Point(1035, 362)
        Me.btn_upfilepdf.Name = "btn_upfilepdf"
        Me.btn_upfilepdf.Size = New System.Drawing.Size(122, 26)
        Me.btn_upfilepdf.TabIndex = 73
        Me.btn_upfilepdf.Text = "Chọn file scan"
        Me.btn_upfilepdf.UseVisualStyleBackColor = True
        '
        'btn_openpdf
        '
        Me.btn_openpdf.Location = New System.Drawing.Point(1163, 362)
        Me.btn_openpdf.Name = "btn_openpdf"
        Me.btn_openpdf.Size = New System.Drawing.Size(122, 26)
        Me.btn_openpdf.TabIndex = 74
        Me.btn_openpdf.Text = "Mở file scan"
        Me.btn_openpdf.UseVisualStyleBackColor = True
        '
        'txt_gioitinh
        '
        Me.txt_gioitinh.Location = New System.Drawing.Point(10, 470)
        Me.txt_gioitinh.Name = "txt_gioitinh"
        Me.txt_gioitinh.Size = New System.Drawing.Size(100, 22)
        Me.txt_gioitinh.TabIndex = 75
        Me.txt_gioitinh.Visible = False
        '
        'txt_tinhtrang
        '
        Me.txt_tinhtrang.Location = New System.Drawing.Point(120, 470)
        Me.txt_tinhtrang.Name = "txt_tinhtrang"
        Me.txt_tinhtrang.Size = New System.Drawing.Size(100, 22)
        Me.txt_tinhtrang.TabIndex = 76
        Me.txt_tinhtrang.Visible = False
        '
        'txt_thuockhoi
        '
        Me.txt_thuockhoi.Location = New System.Drawing.Point(230, 470)
        Me.txt_thuockhoi.Name = "txt_thuockhoi"
        Me.txt_thuockhoi.Size = New System.Drawing.Size(100, 22)
        Me.txt_thuockhoi.TabIndex = 77
        Me.txt_thuockhoi.Visible = False
        '
        'txt_cty
        '
        Me.txt_cty.Location = New System.Drawing.Point(340, 470)
        Me.txt_cty.Name = "txt_cty"
        Me.txt_cty.Size = New System.Drawing.Size(100, 22)
        Me.txt_cty.TabIndex = 78
        Me.txt_cty.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn_AddNew)
        Me.Panel1.Controls.Add(Me.btn_update)
        Me.Panel1.Controls.Add(Me.btn_out)
        Me.Panel1.Controls.Add(Me.btn_in)
        Me.Panel1.Controls.Add(Me.btn_reset)
        Me.Panel1.Controls.Add(Me.btn_thannhan)
        Me.Panel1.Controls.Add(Me.btn_print)
        Me.Panel1.Controls.Add(Me.btn_dshienco)
        Me.Panel1.Controls.Add(Me.btn_dsnghiviec)
        Me.Panel1.Controls.Add(Me.cb_infofake)
        Me.Panel1.Location = New System.Drawing.Point(0, 575)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1300, 42)
        '
        'btn_AddNew
        '
        Me.btn_AddNew.Location = New System.Drawing.Point(10, 5)
        Me.btn_AddNew.Name = "btn_AddNew"
        Me.btn_AddNew.Size = New System.Drawing.Size(110, 32)
        Me.btn_AddNew.TabIndex = 79
        Me.btn_AddNew.Text = "Thêm mới"
        Me.btn_AddNew.UseVisualStyleBackColor = True
        '
        'btn_update
        '
        Me.btn_update.Location = New System.Drawing.Point(125, 5)
        Me.btn_update.Name = "btn_update"
        Me.btn_update.Size = New System.Drawing.Size(110, 32)
        Me.btn_update.TabIndex = 80
        Me.btn_update.Text = "Cập nhật"
        Me.btn_update.UseVisualStyleBackColor = True
        '
        'btn_out
        '
        Me.btn_out.Location = New System.Drawing.Point(240, 5)
        Me.btn_out.Name = "btn_out"
        Me.btn_out.Size = New System.Drawing.Size(110, 32)
        Me.btn_out.TabIndex = 81
        Me.btn_out.Text = "Nghỉ việc"
        Me.btn_out.UseVisualStyleBackColor = True
        '
        'btn_in
        '
        Me.btn_in.Location = New System.Drawing.Point(355, 5)
        Me.btn_in.Name = "btn_in"
        Me.btn_in.Size = New System.Drawing.Size(110, 32)
        Me.btn_in.TabIndex = 82
        Me.btn_in.Text = "Đi làm lại"
        Me.btn_in.UseVisualStyleBackColor = True
        '
        'btn_reset
        '
        Me.btn_reset.Location = New System.Drawing.Point(470, 5)
        Me.btn_reset.Name = "btn_reset"
        Me.btn_reset.Size = New System.Drawing.Size(110, 32)
        Me.btn_reset.TabIndex = 83
        Me.btn_reset.Text = "Làm mới"
        Me.btn_reset.UseVisualStyleBackColor = True
        '
        'btn_thannhan
        '
        Me.btn_thannhan.Location = New System.Drawing.Point(585, 5)
        Me.btn_thannhan.Name = "btn_thannhan"
        Me.btn_thannhan.Size = New System.Drawing.Size(110, 32)
        Me.btn_thannhan.TabIndex = 84
        Me.btn_thannhan.Text = "Thân nhân"
        Me.btn_thannhan.UseVisualStyleBackColor = True
        '
        'btn_print
        '
        Me.btn_print.Location = New System.Drawing.Point(700, 5)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(110, 32)
        Me.btn_print.TabIndex = 85
        Me.btn_print.Text = "In hồ sơ"
        Me.btn_print.UseVisualStyleBackColor = True
        '
        'btn_dshienco
        '
        Me.btn_dshienco.Location = New System.Drawing.Point(815, 5)
        Me.btn_dshienco.Name = "btn_dshienco"
        Me.btn_dshienco.Size = New System.Drawing.Size(110, 32)
        Me.btn_dshienco.TabIndex = 86
        Me.btn_dshienco.Text = "DS đang làm"
        Me.btn_dshienco.UseVisualStyleBackColor = True
        '
        'btn_dsnghiviec
        '
        Me.btn_dsnghiviec.Location = New System.Drawing.Point(930, 5)
        Me.btn_dsnghiviec.Name = "btn_dsnghiviec"
        Me.btn_dsnghiviec.Size = New System.Drawing.Size(110, 32)
        Me.btn_dsnghiviec.TabIndex = 87
        Me.btn_dsnghiviec.Text = "DS nghỉ việc"
        Me.btn_dsnghiviec.UseVisualStyleBackColor = True
        '
        'cb_infofake
        '
        Me.cb_infofake.Location = New System.Drawing.Point(1055, 12)
        Me.cb_infofake.Name = "cb_infofake"
        Me.cb_infofake.Size = New System.Drawing.Size(235, 20)
        Me.cb_infofake.TabIndex = 88
        Me.cb_infofake.Text = "Nhập nhanh (họ tên và mã số)"
        '
        'lb_ghichu
        '
        Me.lb_ghichu.Location = New System.Drawing.Point(10, 628)
        Me.lb_ghichu.Name = "lb_ghichu"
        Me.lb_ghichu.Size = New System.Drawing.Size(60, 18)
        Me.lb_ghichu.Text = "Ghi chú:"
        '
        'txt_ghichu
        '
        Me.txt_ghichu.Location = New System.Drawing.Point(75, 628)
        Me.txt_ghichu.Name = "txt_ghichu"
        Me.txt_ghichu.Size = New System.Drawing.Size(1000, 18)
        Me.txt_ghichu.Text = ""
        '
        'btn_Dataload
        '
        Me.btn_Dataload.Location = New System.Drawing.Point(10, 655)
        Me.btn_Dataload.Name = "btn_Dataload"
        Me.btn_Dataload.Size = New System.Drawing.Size(180, 28)
        Me.btn_Dataload.TabIndex = 89
        Me.btn_Dataload.Text = "Nạp danh sách vị trí"
        Me.btn_Dataload.UseVisualStyleBackColor = True
        '
        'txt_Datalink
        '
        Me.txt_Datalink.Location = New System.Drawing.Point(200, 661)
        Me.txt_Datalink.Name = "txt_Datalink"
        Me.txt_Datalink.Size = New System.Drawing.Size(800, 18)
        Me.txt_Datalink.Text = ""
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStat})
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'lblStat
        '
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(0, 17)
        Me.lblStat.Text = ""
        '
        'NewUser
        '
        Me.ClientSize = New System.Drawing.Size(1300, 800)
        Me.Controls.Add(Me.Panel_Info)
        Me.Controls.Add(Me.Panel_NewUser)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "NewUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thông tin nhân viên"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel_thuockhoi.ResumeLayout(False)
        Me.Panel_thuockhoi.PerformLayout()
        Me.Group_thuoccongty.ResumeLayout(False)
        Me.Group_thuoccongty.PerformLayout()
        Me.GR_nguyenquan.ResumeLayout(False)
        Me.GR_nguyenquan.PerformLayout()
        Me.Gr_thuongtru.ResumeLayout(False)
        Me.Gr_thuongtru.PerformLayout()
        Me.Panel_status.ResumeLayout(False)
        Me.Panel_status.PerformLayout()
        Me.Panel_Sex.ResumeLayout(False)
        Me.Panel_Sex.PerformLayout()
        Me.Panel_NewUser.ResumeLayout(False)
        Me.Panel_NewUser.PerformLayout()
        Me.Group_UserInfo.ResumeLayout(False)
        Me.Group_UserInfo.PerformLayout()
        Me.Panel_Info.ResumeLayout(False)
        Me.Panel_Info.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents img_bg As PictureBox
    Friend WithEvents Panel_Info As Panel
    Friend WithEvents Label_tencty As Label
    Friend WithEvents Label_tentapdoan As Label
    Friend WithEvents Panel_NewUser As Panel
    Friend WithEvents Label_Thongtinnhanvien As Label
    Friend WithEvents Group_UserInfo As GroupBox
    Friend WithEvents img_UserInfo As PictureBox
    Friend WithEvents btn_thoat As Button
    Friend WithEvents txt_Userlogin As Label
    Friend WithEvents Label_xinchaoban As Label
    Friend WithEvents btn_changepass As Button
    Friend WithEvents txt_hovaten As TextBox
    Friend WithEvents txt_ngaysinh As MaskedTextBox
    Friend WithEvents txt_sdt As MaskedTextBox
    Friend WithEvents txt_email As TextBox
    Friend WithEvents Panel_Sex As Panel
    Friend WithEvents Radio_nu As RadioButton
    Friend WithEvents Radio_nam As RadioButton
    Friend WithEvents Panel_status As Panel
    Friend WithEvents Radio_lapgiadinh As RadioButton
    Friend WithEvents Radio_docthan As RadioButton
    Friend WithEvents txt_trinhdo As TextBox
    Friend WithEvents txt_masonv As TextBox
    Friend WithEvents cb_quoctich As ComboBox
    Friend WithEvents txt_cmnd As TextBox
    Friend WithEvents txt_ngaycap As MaskedTextBox
    Friend WithEvents txt_noicap As TextBox
    Friend WithEvents txt_chuyenmon As TextBox
    Friend WithEvents txt_truong As TextBox
    Friend WithEvents txt_vanbangbosung As TextBox
    Friend WithEvents txt_trinhdotienganh As TextBox
    Friend WithEvents cb_TP_tt As ComboBox
    Friend WithEvents cb_QH_tt As ComboBox
    Friend WithEvents cb_PX_tt As ComboBox
    Friend WithEvents txt_diachi_tt As TextBox
    Friend WithEvents cb_TP_nq As ComboBox
    Friend WithEvents cb_QH_nq As ComboBox
    Friend WithEvents cb_PX_nq As ComboBox
    Friend WithEvents txt_diachi_nq As TextBox
End Class
