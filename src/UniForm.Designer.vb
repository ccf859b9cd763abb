Partial Class UniForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Uniform_chuthich As ToolTip
    Friend WithEvents lv_ds As ListView
    Friend WithEvents lb_footer As Label
    Friend WithEvents img_bg As PictureBox
    Friend WithEvents lb_soluongnhanvien As Label
    Friend WithEvents btn_show_hide As Button
    Friend WithEvents btn_dschon As Button
    Friend WithEvents tv_ds As TreeView
    Friend WithEvents Panel_Title As Panel
    Friend WithEvents lb_Title As Label
    Friend WithEvents Group_UserInfo As GroupBox
    Friend WithEvents btn_changepass As Button
    Friend WithEvents img_UserInfo As PictureBox
    Friend WithEvents btn_thoat As Button
    Friend WithEvents txt_Userlogin As Label
    Friend WithEvents Label_xinchaoban As Label
    Friend WithEvents Panel_control As Panel
    Friend WithEvents btn_back As Button
    Friend WithEvents btn_hoantra As FontAwesome.Sharp.IconButton
    Friend WithEvents btn_nhapkho As FontAwesome.Sharp.IconButton
    Friend WithEvents btn_xuatkho As FontAwesome.Sharp.IconButton
    Friend WithEvents btn_khaibao As FontAwesome.Sharp.IconButton
    Friend WithEvents Panel_khaibao As Panel
    Friend WithEvents lb_madp As Label
    Friend WithEvents lb_tendp As Label
    Friend WithEvents txt_madp As TextBox
    Friend WithEvents txt_tendp As TextBox
    Friend WithEvents lb_giatien As Label
    Friend WithEvents lb_ngaykhaibao As Label
    Friend WithEvents txt_dongia As TextBox
    Friend WithEvents btn_lich_kb As Button
    Friend WithEvents txt_ngaykhaibao As MaskedTextBox
    Friend WithEvents btn_get As FontAwesome.Sharp.IconButton
    Friend WithEvents zlich As MonthCalendar
    Friend WithEvents btn_reset As FontAwesome.Sharp.IconButton
    Friend WithEvents btn_Save As FontAwesome.Sharp.IconButton
    Friend WithEvents btn_add As FontAwesome.Sharp.IconButton
    Friend WithEvents lb_vnd As Label
    Friend WithEvents lv_bophan As ListView
    Friend WithEvents txt_thuockhoi As Label
    Friend WithEvents lv_id As ListView
    Friend WithEvents Panel_nhapkho As Panel
    Friend WithEvents btn_reset_nk As FontAwesome.Sharp.IconButton
    Friend WithEvents btn_save_nk As FontAwesome.Sharp.IconButton
    Friend WithEvents btn_add_nk As FontAwesome.Sharp.IconButton
    Friend WithEvents btn_lich_nk As Button
    Friend WithEvents txt_ngaynhapkho As MaskedTextBox
    Friend WithEvents lb_ngaynhap As Label
    Friend WithEvents lb_soluong_nk As Label
    Friend WithEvents txt_tendp_nk As TextBox
    Friend WithEvents lb_tendp_nk As Label
    Friend WithEvents txt_madp_nk As TextBox
    Friend WithEvents lb_madp_nk As Label
    Friend WithEvents txt_donvitinh As TextBox
    Friend WithEvents lb_donvi_nk As Label
    Friend WithEvents lb_donvitinh As Label
    Friend WithEvents lb_donvitinh_nk As Label
    Friend WithEvents gr_size As System.Windows.Forms.GroupBox

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lv_timkiem = New System.Windows.Forms.ListView()
        Me.zlich = New System.Windows.Forms.MonthCalendar()
        Me.Panel_Title = New System.Windows.Forms.Panel()
        Me.lb_Title = New System.Windows.Forms.Label()
        Me.Panel_hoantra = New System.Windows.Forms.Panel()
        Me.lb_manv_ht = New System.Windows.Forms.Label()
        Me.txt_manv_ht = New System.Windows.Forms.TextBox()
        Me.btn_find = New FontAwesome.Sharp.IconButton()
        Me.lb_tennv_ht = New System.Windows.Forms.Label()
        Me.txt_tennv_ht = New System.Windows.Forms.TextBox()
        Me.lb_maxuat_ht = New System.Windows.Forms.Label()
        Me.txt_maxuat_ht = New System.Windows.Forms.TextBox()
        Me.txt_madp_ht = New System.Windows.Forms.TextBox()
        Me.lb_tendp_ht = New System.Windows.Forms.Label()
        Me.txt_tendp_ht = New System.Windows.Forms.TextBox()
        Me.lb_soluong_ht = New System.Windows.Forms.Label()
        Me.txt_soluongmuon_ht = New System.Windows.Forms.TextBox()
        Me.lb_donvimuon_ht = New System.Windows.Forms.Label()
        Me.txt_soluong_ht = New System.Windows.Forms.TextBox()
        Me.lb_donvi_ht = New System.Windows.Forms.Label()
        Me.lb_soluongmat_ht = New System.Windows.Forms.Label()
        Me.txt_soluongmat_ht = New System.Windows.Forms.TextBox()
        Me.lb_donvimat_ht = New System.Windows.Forms.Label()
        Me.btn_mat = New FontAwesome.Sharp.IconButton()
        Me.label_dongia = New System.Windows.Forms.Label()
        Me.txt_dongia_ht = New System.Windows.Forms.TextBox()
        Me.lb_tiendenbu_ht = New System.Windows.Forms.Label()
        Me.txt_tiendenbu_ht = New System.Windows.Forms.TextBox()
        Me.lb_ngaytra = New System.Windows.Forms.Label()
        Me.txt_ngaytra = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_ht = New System.Windows.Forms.Button()
        Me.gr_size_ht = New System.Windows.Forms.GroupBox()
        Me.radio_free_ht = New System.Windows.Forms.RadioButton()
        Me.radio_s_ht = New System.Windows.Forms.RadioButton()
        Me.radio_m_ht = New System.Windows.Forms.RadioButton()
        Me.radio_l_ht = New System.Windows.Forms.RadioButton()
        Me.radio_xl_ht = New System.Windows.Forms.RadioButton()
        Me.radio_xxl_ht = New System.Windows.Forms.RadioButton()
        Me.radio_xxxl_ht = New System.Windows.Forms.RadioButton()
        Me.lb_size_ht = New System.Windows.Forms.Label()
        Me.cb_lock_ht = New System.Windows.Forms.CheckBox()
        Me.btn_add_ht = New FontAwesome.Sharp.IconButton()
        Me.btn_reset_ht = New FontAwesome.Sharp.IconButton()
        Me.Panel_xuatkho = New System.Windows.Forms.Panel()
        Me.lb_maxuat = New System.Windows.Forms.Label()
        Me.txt_maxuat = New System.Windows.Forms.TextBox()
        Me.txt_madp_xk = New System.Windows.Forms.TextBox()
        Me.lb_tendp_xk = New System.Windows.Forms.Label()
        Me.txt_tendp_xk = New System.Windows.Forms.TextBox()
        Me.lb_manv_xk = New System.Windows.Forms.Label()
        Me.txt_manv_xk = New System.Windows.Forms.TextBox()
        Me.lb_tennv_xk = New System.Windows.Forms.Label()
        Me.txt_tennv_xk = New System.Windows.Forms.TextBox()
        Me.lb_soluong_xk = New System.Windows.Forms.Label()
        Me.txt_soluong_xk = New System.Windows.Forms.TextBox()
        Me.lb_donvi_xk = New System.Windows.Forms.Label()
        Me.lb_ngayxuat = New System.Windows.Forms.Label()
        Me.txt_ngayxuat = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_xk = New System.Windows.Forms.Button()
        Me.gr_size_xk = New System.Windows.Forms.GroupBox()
        Me.radio_free_xk = New System.Windows.Forms.RadioButton()
        Me.radio_s_xk = New System.Windows.Forms.RadioButton()
        Me.radio_m_xk = New System.Windows.Forms.RadioButton()
        Me.radio_l_xk = New System.Windows.Forms.RadioButton()
        Me.radio_xl_xk = New System.Windows.Forms.RadioButton()
        Me.radio_xxl_xk = New System.Windows.Forms.RadioButton()
        Me.radio_xxxl_xk = New System.Windows.Forms.RadioButton()
        Me.lb_size_xk = New System.Windows.Forms.Label()
        Me.cb_lock_xk = New System.Windows.Forms.CheckBox()
        Me.btn_add_xk = New FontAwesome.Sharp.IconButton()
        Me.btn_save_xk = New FontAwesome.Sharp.IconButton()
        Me.btn_reset_xk = New FontAwesome.Sharp.IconButton()
        Me.Panel_nhapkho = New System.Windows.Forms.Panel()
        Me.lb_makho = New System.Windows.Forms.Label()
        Me.txt_makho = New System.Windows.Forms.TextBox()
        Me.lb_madp_nk = New System.Windows.Forms.Label()
        Me.txt_madp_nk = New System.Windows.Forms.TextBox()
        Me.lb_tendp_nk = New System.Windows.Forms.Label()
        Me.txt_tendp_nk = New System.Windows.Forms.TextBox()
        Me.lb_soluong_nk = New System.Windows.Forms.Label()
        Me.txt_soluong_nk = New System.Windows.Forms.TextBox()
        Me.lb_donvi_nk = New System.Windows.Forms.Label()
        Me.lb_donvitinh_nk = New System.Windows.Forms.Label()
        Me.lb_ngaynhap = New System.Windows.Forms.Label()
        Me.txt_ngaynhapkho = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_nk = New System.Windows.Forms.Button()
        Me.gr_size = New System.Windows.Forms.GroupBox()
        Me.radio_free = New System.Windows.Forms.RadioButton()
        Me.radio_s = New System.Windows.Forms.RadioButton()
        Me.radio_m = New System.Windows.Forms.RadioButton()
        Me.radio_l = New System.Windows.Forms.RadioButton()
        Me.radio_xl = New System.Windows.Forms.RadioButton()
        Me.radio_xxl = New System.Windows.Forms.RadioButton()
        Me.radio_xxxl = New System.Windows.Forms.RadioButton()
        Me.lb_size_nk = New System.Windows.Forms.Label()
        Me.cb_khoa_nk = New System.Windows.Forms.CheckBox()
        Me.btn_add_nk = New FontAwesome.Sharp.IconButton()
        Me.btn_save_nk = New FontAwesome.Sharp.IconButton()
        Me.btn_reset_nk = New FontAwesome.Sharp.IconButton()
        Me.Panel_khaibao = New System.Windows.Forms.Panel()
        Me.lb_madp = New System.Windows.Forms.Label()
        Me.txt_madp = New System.Windows.Forms.TextBox()
        Me.btn_get = New FontAwesome.Sharp.IconButton()
        Me.lb_tendp = New System.Windows.Forms.Label()
        Me.txt_tendp = New System.Windows.Forms.TextBox()
        Me.lb_giatien = New System.Windows.Forms.Label()
        Me.txt_dongia = New System.Windows.Forms.TextBox()
        Me.lb_vnd = New System.Windows.Forms.Label()
        Me.lb_donvitinh = New System.Windows.Forms.Label()
        Me.txt_donvitinh = New System.Windows.Forms.TextBox()
        Me.lb_ngaykhaibao = New System.Windows.Forms.Label()
        Me.txt_ngaykhaibao = New System.Windows.Forms.MaskedTextBox()
        Me.btn_lich_kb = New System.Windows.Forms.Button()
        Me.gr_size_kb = New System.Windows.Forms.GroupBox()
        Me.radio_free_kb = New System.Windows.Forms.RadioButton()
        Me.radio_s_kb = New System.Windows.Forms.RadioButton()
        Me.radio_m_kb = New System.Windows.Forms.RadioButton()
        Me.radio_l_kb = New System.Windows.Forms.RadioButton()
        Me.radio_xl_kb = New System.Windows.Forms.RadioButton()
        Me.radio_xxl_kb = New System.Windows.Forms.RadioButton()
        Me.radio_xxxl_kb = New System.Windows.Forms.RadioButton()
        Me.lb_size_kb = New System.Windows.Forms.Label()
        Me.cb_lock_kb = New System.Windows.Forms.CheckBox()
        Me.btn_add = New FontAwesome.Sharp.IconButton()
        Me.btn_Save = New FontAwesome.Sharp.IconButton()
        Me.btn_reset = New FontAwesome.Sharp.IconButton()
        Me.lv_bophan = New System.Windows.Forms.ListView()
        Me.txt_thuockhoi = New System.Windows.Forms.Label()
        Me.gr_xuatkho = New System.Windows.Forms.GroupBox()
        Me.lb_total_xk = New System.Windows.Forms.Label()
        Me.lv_xk = New System.Windows.Forms.ListView()
        Me.lb_Title_Hoantra = New System.Windows.Forms.Label()
        Me.lb_total_ht = New System.Windows.Forms.Label()
        Me.lv_ht = New System.Windows.Forms.ListView()
        Me.gr_dphienco = New System.Windows.Forms.GroupBox()
        Me.lv_khodp = New System.Windows.Forms.ListView()
        Me.lb_dskhohienco = New System.Windows.Forms.Label()
        Me.gr_dsdp = New System.Windows.Forms.GroupBox()
        Me.lv_id = New System.Windows.Forms.ListView()
        Me.lb_totalid_dp = New System.Windows.Forms.Label()
        Me.gr_caythumuc = New System.Windows.Forms.GroupBox()
        Me.tv_ds = New System.Windows.Forms.TreeView()
        Me.btn_show_hide = New System.Windows.Forms.Button()
        Me.btn_dschon = New System.Windows.Forms.Button()
        Me.lb_soluongnhanvien = New System.Windows.Forms.Label()
        Me.lv_ds = New System.Windows.Forms.ListView()
        Me.btn_report = New FontAwesome.Sharp.IconButton()
        Me.Panel_control = New System.Windows.Forms.Panel()
        Me.btn_khaibao = New FontAwesome.Sharp.IconButton()
        Me.btn_nhapkho = New FontAwesome.Sharp.IconButton()
        Me.btn_xuatkho = New FontAwesome.Sharp.IconButton()
        Me.btn_hoantra = New FontAwesome.Sharp.IconButton()
        Me.btn_back = New System.Windows.Forms.Button()
        Me.Group_UserInfo = New System.Windows.Forms.GroupBox()
        Me.img_UserInfo = New System.Windows.Forms.PictureBox()
        Me.Label_xinchaoban = New System.Windows.Forms.Label()
        Me.txt_Userlogin = New System.Windows.Forms.Label()
        Me.btn_changepass = New System.Windows.Forms.Button()
        Me.btn_thoat = New System.Windows.Forms.Button()
        Me.lb_footer = New System.Windows.Forms.Label()
        Me.img_bg = New System.Windows.Forms.PictureBox()
        Me.Uniform_chuthich = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel_Title.SuspendLayout()
        Me.Panel_hoantra.SuspendLayout()
        Me.gr_size_ht.SuspendLayout()
        Me.Panel_xuatkho.SuspendLayout()
        Me.gr_size_xk.SuspendLayout()
        Me.Panel_nhapkho.SuspendLayout()
        Me.gr_size.SuspendLayout()
        Me.Panel_khaibao.SuspendLayout()
        Me.gr_size_kb.SuspendLayout()
        Me.gr_xuatkho.SuspendLayout()
        Me.gr_dphienco.SuspendLayout()
        Me.gr_dsdp.SuspendLayout()
        Me.gr_caythumuc.SuspendLayout()
        Me.Panel_control.SuspendLayout()
        Me.Group_UserInfo.SuspendLayout()
        CType(Me.img_UserInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_bg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lv_timkiem
        '
        Me.lv_timkiem.FullRowSelect = True
        Me.lv_timkiem.GridLines = True
        Me.lv_timkiem.HideSelection = False
        Me.lv_timkiem.Location = New System.Drawing.Point(313, 197)
        Me.lv_timkiem.Name = "lv_timkiem"
        Me.lv_timkiem.Size = New System.Drawing.Size(613, 243)
        Me.lv_timkiem.TabIndex = 0
        Me.lv_timkiem.View = System.Windows.Forms.View.Details
        Me.lv_timkiem.Visible = False
        '
        'zlich
        '
        Me.zlich.Location = New System.Drawing.Point(459, 150)
        Me.zlich.Name = "zlich"
        Me.zlich.Visible = False
        '
        'Panel_Title
        '
        Me.Panel_Title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Title.Controls.Add(Me.lb_Title)
        Me.Panel_Title.Location = New System.Drawing.Point(459, 12)
        Me.Panel_Title.Name = "Panel_Title"
        Me.Panel_Title.Size = New System.Drawing.Size(518, 97)
        Me.Panel_Title.TabIndex = 2
        '
        'lb_Title
        '
        Me.lb_Title.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lb_Title.Name = "lb_Title"
        Me.lb_Title.Text = "KHAI BÁO ĐỒNG PHỤC"
        Me.lb_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_hoantra
        '
        Me.Panel_hoantra.Controls.Add(Me.lb_manv_ht)
        Me.Panel_hoantra.Controls.Add(Me.txt_manv_ht)
        Me.Panel_hoantra.Controls.Add(Me.btn_find)
        Me.Panel_hoantra.Controls.Add(Me.lb_tennv_ht)
        Me.Panel_hoantra.Controls.Add(Me.txt_tennv_ht)
        Me.Panel_hoantra.Controls.Add(Me.lb_maxuat_ht)
        Me.Panel_hoantra.Controls.Add(Me.txt_maxuat_ht)
        Me.Panel_hoantra.Controls.Add(Me.txt_madp_ht)
        Me.Panel_hoantra.Controls.Add(Me.lb_tendp_ht)
        Me.Panel_hoantra.Controls.Add(Me.txt_tendp_ht)
        Me.Panel_hoantra.Controls.Add(Me.lb_soluong_ht)
        Me.Panel_hoantra.Controls.Add(Me.txt_soluongmuon_ht)
        Me.Panel_hoantra.Controls.Add(Me.lb_donvimuon_ht)
        Me.Panel_hoantra.Controls.Add(Me.txt_soluong_ht)
        Me.Panel_hoantra.Controls.Add(Me.lb_donvi_ht)
        Me.Panel_hoantra.Controls.Add(Me.lb_soluongmat_ht)
        Me.Panel_hoantra.Controls.Add(Me.txt_soluongmat_ht)
        Me.Panel_hoantra.Controls.Add(Me.lb_donvimat_ht)
        Me.Panel_hoantra.Controls.Add(Me.btn_mat)
        Me.Panel_hoantra.Controls.Add(Me.label_dongia)
        Me.Panel_hoantra.Controls.Add(Me.txt_dongia_ht)
        Me.Panel_hoantra.Controls.Add(Me.lb_tiendenbu_ht)
        Me.Panel_hoantra.Controls.Add(Me.txt_tiendenbu_ht)
        Me.Panel_hoantra.Controls.Add(Me.lb_ngaytra)
        Me.Panel_hoantra.Controls.Add(Me.txt_ngaytra)
        Me.Panel_hoantra.Controls.Add(Me.btn_lich_ht)
        Me.Panel_hoantra.Controls.Add(Me.gr_size_ht)
        Me.Panel_hoantra.Controls.Add(Me.cb_lock_ht)
        Me.Panel_hoantra.Controls.Add(Me.btn_add_ht)
        Me.Panel_hoantra.Controls.Add(Me.btn_reset_ht)
        Me.Panel_hoantra.Location = New System.Drawing.Point(339, 115)
        Me.Panel_hoantra.Name = "Panel_hoantra"
        Me.Panel_hoantra.Size = New System.Drawing.Size(518, 499)
        Me.Panel_hoantra.TabIndex = 3
        Me.Panel_hoantra.Visible = False
        '
        'lb_manv_ht
        '
        Me.lb_manv_ht.Location = New System.Drawing.Point(20, 15)
        Me.lb_manv_ht.Name = "lb_manv_ht"
        Me.lb_manv_ht.Size = New System.Drawing.Size(120, 20)
        Me.lb_manv_ht.Text = "Mã nhân viên:"
        '
        'txt_manv_ht
        '
        Me.txt_manv_ht.Location = New System.Drawing.Point(145, 12)
        Me.txt_manv_ht.Name = "txt_manv_ht"
        Me.txt_manv_ht.Size = New System.Drawing.Size(100, 22)
        Me.txt_manv_ht.TabIndex = 1
        '
        'btn_find
        '
        Me.btn_find.Location = New System.Drawing.Point(250, 10)
        Me.btn_find.Name = "btn_find"
        Me.btn_find.Size = New System.Drawing.Size(110, 26)
        Me.btn_find.TabIndex = 2
        Me.btn_find.Text = "Tìm"
        '
        'lb_tennv_ht
        '
        Me.lb_tennv_ht.Location = New System.Drawing.Point(20, 48)
        Me.lb_tennv_ht.Name = "lb_tennv_ht"
        Me.lb_tennv_ht.Size = New System.Drawing.Size(120, 20)
        Me.lb_tennv_ht.Text = "Tên nhân viên:"
        '
        'txt_tennv_ht
        '
        Me.txt_tennv_ht.Location = New System.Drawing.Point(145, 45)
        Me.txt_tennv_ht.Name = "txt_tennv_ht"
        Me.txt_tennv_ht.Size = New System.Drawing.Size(265, 22)
        Me.txt_tennv_ht.TabIndex = 4
        '
        'lb_maxuat_ht
        '
        Me.lb_maxuat_ht.Location = New System.Drawing.Point(20, 81)
        Me.lb_maxuat_ht.Name = "lb_maxuat_ht"
        Me.lb_maxuat_ht.Size = New System.Drawing.Size(120, 20)
        Me.lb_maxuat_ht.Text = "Mã xuất / Mã ĐP:"
        '
        'txt_maxuat_ht
        '
        Me.txt_maxuat_ht.Location = New System.Drawing.Point(145, 78)
        Me.txt_maxuat_ht.Name = "txt_maxuat_ht"
        Me.txt_maxuat_ht.Size = New System.Drawing.Size(130, 22)
        Me.txt_maxuat_ht.TabIndex = 6
        '
        'txt_madp_ht
        '
        Me.txt_madp_ht.Location = New System.Drawing.Point(280, 78)
        Me.txt_madp_ht.Name = "txt_madp_ht"
        Me.txt_madp_ht.Size = New System.Drawing.Size(130, 22)
        Me.txt_madp_ht.TabIndex = 7
        '
        'lb_tendp_ht
        '
        Me.lb_tendp_ht.Location = New System.Drawing.Point(20, 114)
        Me.lb_tendp_ht.Name = "lb_tendp_ht"
        Me.lb_tendp_ht.Size = New System.Drawing.Size(120, 20)
        Me.lb_tendp_ht.Text = "Tên đồng phục:"
        '
        'txt_tendp_ht
        '
        Me.txt_tendp_ht.Location = New System.Drawing.Point(145, 111)
        Me.txt_tendp_ht.Name = "txt_tendp_ht"
        Me.txt_tendp_ht.Size = New System.Drawing.Size(265, 22)
        Me.txt_tendp_ht.TabIndex = 9
        '
        'lb_soluong_ht
        '
        Me.lb_soluong_ht.Location = New System.Drawing.Point(20, 147)
        Me.lb_soluong_ht.Name = "lb_soluong_ht"
        Me.lb_soluong_ht.Size = New System.Drawing.Size(120, 20)
        Me.lb_soluong_ht.Text = "SL mượn / trả:"
        '
        'txt_soluongmuon_ht
        '
        Me.txt_soluongmuon_ht.Location = New System.Drawing.Point(145, 144)
        Me.txt_soluongmuon_ht.Name = "txt_soluongmuon_ht"
        Me.txt_soluongmuon_ht.Size = New System.Drawing.Size(60, 22)
        Me.txt_soluongmuon_ht.TabIndex = 11
        '
        'lb_donvimuon_ht
        '
        Me.lb_donvimuon_ht.Location = New System.Drawing.Point(210, 147)
        Me.lb_donvimuon_ht.Name = "lb_donvimuon_ht"
        Me.lb_donvimuon_ht.Size = New System.Drawing.Size(50, 20)
        Me.lb_donvimuon_ht.Text = ""
        '
        'txt_soluong_ht
        '
        Me.txt_soluong_ht.Location = New System.Drawing.Point(265, 144)
        Me.txt_soluong_ht.Name = "txt_soluong_ht"
        Me.txt_soluong_ht.Size = New System.Drawing.Size(60, 22)
        Me.txt_soluong_ht.TabIndex = 13
        '
        'lb_donvi_ht
        '
        Me.lb_donvi_ht.Location = New System.Drawing.Point(330, 147)
        Me.lb_donvi_ht.Name = "lb_donvi_ht"
        Me.lb_donvi_ht.Size = New System.Drawing.Size(50, 20)
        Me.lb_donvi_ht.Text = ""
        '
        'lb_soluongmat_ht
        '
        Me.lb_soluongmat_ht.Location = New System.Drawing.Point(20, 180)
        Me.lb_soluongmat_ht.Name = "lb_soluongmat_ht"
        Me.lb_soluongmat_ht.Size = New System.Drawing.Size(120, 20)
        Me.lb_soluongmat_ht.Text = "Số lượng mất:"
        '
        'txt_soluongmat_ht
        '
        Me.txt_soluongmat_ht.Location = New System.Drawing.Point(145, 177)
        Me.txt_soluongmat_ht.Name = "txt_soluongmat_ht"
        Me.txt_soluongmat_ht.Size = New System.Drawing.Size(60, 22)
        Me.txt_soluongmat_ht.TabIndex = 16
        '
        'lb_donvimat_ht
        '
        Me.lb_donvimat_ht.Location = New System.Drawing.Point(210, 180)
        Me.lb_donvimat_ht.Name = "lb_donvimat_ht"
        Me.lb_donvimat_ht.Size = New System.Drawing.Size(50, 20)
        Me.lb_donvimat_ht.Text = ""
        '
        'btn_mat
        '
        Me.btn_mat.Location = New System.Drawing.Point(265, 175)
        Me.btn_mat.Name = "btn_mat"
        Me.btn_mat.Size = New System.Drawing.Size(110, 26)
        Me.btn_mat.TabIndex = 18
        Me.btn_mat.Text = "Tính số mất"
        '
        'label_dongia
        '
        Me.label_dongia.Location = New System.Drawing.Point(20, 213)
        Me.label_dongia.Name = "label_dongia"
        Me.label_dongia.Size = New System.Drawing.Size(120, 20)
        Me.label_dongia.Text = "Đơn giá:"
        '
        'txt_dongia_ht
        '
        Me.txt_dongia_ht.Location = New System.Drawing.Point(145, 210)
        Me.txt_dongia_ht.Name = "txt_dongia_ht"
        Me.txt_dongia_ht.Size = New System.Drawing.Size(130, 22)
        Me.txt_dongia_ht.TabIndex = 20
        '
        'lb_tiendenbu_ht
        '
        Me.lb_tiendenbu_ht.Location = New System.Drawing.Point(20, 246)
        Me.lb_tiendenbu_ht.Name = "lb_tiendenbu_ht"
        Me.lb_tiendenbu_ht.Size = New System.Drawing.Size(120, 20)
        Me.lb_tiendenbu_ht.Text = "Tiền đền bù:"
        '
        'txt_tiendenbu_ht
        '
        Me.txt_tiendenbu_ht.Location = New System.Drawing.Point(145, 243)
        Me.txt_tiendenbu_ht.Name = "txt_tiendenbu_ht"
        Me.txt_tiendenbu_ht.Size = New System.Drawing.Size(130, 22)
        Me.txt_tiendenbu_ht.TabIndex = 22
        '
        'lb_ngaytra
        '
        Me.lb_ngaytra.Location = New System.Drawing.Point(20, 279)
        Me.lb_ngaytra.Name = "lb_ngaytra"
        Me.lb_ngaytra.Size = New System.Drawing.Size(120, 20)
        Me.lb_ngaytra.Text = "Ngày trả:"
        '
        'txt_ngaytra
        '
        Me.txt_ngaytra.Location = New System.Drawing.Point(145, 276)
        Me.txt_ngaytra.Mask = "00/00/0000"
        Me.txt_ngaytra.Name = "txt_ngaytra"
        Me.txt_ngaytra.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngaytra.TabIndex = 24
        '
        'btn_lich_ht
        '
        Me.btn_lich_ht.Location = New System.Drawing.Point(250, 275)
        Me.btn_lich_ht.Name = "btn_lich_ht"
        Me.btn_lich_ht.Size = New System.Drawing.Size(30, 24)
        Me.btn_lich_ht.TabIndex = 25
        Me.btn_lich_ht.Text = "..."
        '
        'gr_size_ht
        '
        Me.gr_size_ht.Controls.Add(Me.radio_free_ht)
        Me.gr_size_ht.Controls.Add(Me.radio_s_ht)
        Me.gr_size_ht.Controls.Add(Me.radio_m_ht)
        Me.gr_size_ht.Controls.Add(Me.radio_l_ht)
        Me.gr_size_ht.Controls.Add(Me.radio_xl_ht)
        Me.gr_size_ht.Controls.Add(Me.radio_xxl_ht)
        Me.gr_size_ht.Controls.Add(Me.radio_xxxl_ht)
        Me.gr_size_ht.Controls.Add(Me.lb_size_ht)
        Me.gr_size_ht.Location = New System.Drawing.Point(20, 312)
        Me.gr_size_ht.Name = "gr_size_ht"
        Me.gr_size_ht.Size = New System.Drawing.Size(470, 90)
        Me.gr_size_ht.TabIndex = 26
        Me.gr_size_ht.TabStop = False
        Me.gr_size_ht.Text = "Size"
        '
        'radio_free_ht
        '
        Me.radio_free_ht.AutoSize = False
        Me.radio_free_ht.Location = New System.Drawing.Point(10, 22)
        Me.radio_free_ht.Name = "radio_free_ht"
        Me.radio_free_ht.Size = New System.Drawing.Size(80, 24)
        Me.radio_free_ht.TabIndex = 0
        Me.radio_free_ht.Text = "Free Size"
        '
        'radio_s_ht
        '
        Me.radio_s_ht.AutoSize = False
        Me.radio_s_ht.Location = New System.Drawing.Point(95, 22)
        Me.radio_s_ht.Name = "radio_s_ht"
        Me.radio_s_ht.Size = New System.Drawing.Size(40, 24)
        Me.radio_s_ht.TabIndex = 1
        Me.radio_s_ht.Text = "S"
        '
        'radio_m_ht
        '
        Me.radio_m_ht.AutoSize = False
        Me.radio_m_ht.Location = New System.Drawing.Point(140, 22)
        Me.radio_m_ht.Name = "radio_m_ht"
        Me.radio_m_ht.Size = New System.Drawing.Size(40, 24)
        Me.radio_m_ht.TabIndex = 2
        Me.radio_m_ht.Text = "M"
        '
        'radio_l_ht
        '
        Me.radio_l_ht.AutoSize = False
        Me.radio_l_ht.Location = New System.Drawing.Point(185, 22)
        Me.radio_l_ht.Name = "radio_l_ht"
        Me.radio_l_ht.Size = New System.Drawing.Size(40, 24)
        Me.radio_l_ht.TabIndex = 3
        Me.radio_l_ht.Text = "L"
        '
        'radio_xl_ht
        '
        Me.radio_xl_ht.AutoSize = False
        Me.radio_xl_ht.Location = New System.Drawing.Point(230, 22)
        Me.radio_xl_ht.Name = "radio_xl_ht"
        Me.radio_xl_ht.Size = New System.Drawing.Size(45, 24)
        Me.radio_xl_ht.TabIndex = 4
        Me.radio_xl_ht.Text = "XL"
        '
        'radio_xxl_ht
        '
        Me.radio_xxl_ht.AutoSize = False
        Me.radio_xxl_ht.Location = New System.Drawing.Point(280, 22)
        Me.radio_xxl_ht.Name = "radio_xxl_ht"
        Me.radio_xxl_ht.Size = New System.Drawing.Size(50, 24)
        Me.radio_xxl_ht.TabIndex = 5
        Me.radio_xxl_ht.Text = "XXL"
        '
        'radio_xxxl_ht
        '
        Me.radio_xxxl_ht.AutoSize = False
        Me.radio_xxxl_ht.Location = New System.Drawing.Point(335, 22)
        Me.radio_xxxl_ht.Name = "radio_xxxl_ht"
        Me.radio_xxxl_ht.Size = New System.Drawing.Size(60, 24)
        Me.radio_xxxl_ht.TabIndex = 6
        Me.radio_xxxl_ht.Text = "XXXL"
        '
        'lb_size_ht
        '
        Me.lb_size_ht.Location = New System.Drawing.Point(10, 55)
        Me.lb_size_ht.Name = "lb_size_ht"
        Me.lb_size_ht.Size = New System.Drawing.Size(200, 20)
        Me.lb_size_ht.Text = ""
        '
        'cb_lock_ht
        '
        Me.cb_lock_ht.Location = New System.Drawing.Point(20, 410)
        Me.cb_lock_ht.Name = "cb_lock_ht"
        Me.cb_lock_ht.Size = New System.Drawing.Size(150, 24)
        Me.cb_lock_ht.TabIndex = 27
        Me.cb_lock_ht.Text = "Khóa dữ liệu"
        '
        'btn_add_ht
        '
        Me.btn_add_ht.Location = New System.Drawing.Point(20, 445)
        Me.btn_add_ht.Name = "btn_add_ht"
        Me.btn_add_ht.Size = New System.Drawing.Size(110, 36)
        Me.btn_add_ht.TabIndex = 28
        Me.btn_add_ht.Text = "Hoàn trả"
        '
        'btn_reset_ht
        '
        Me.btn_reset_ht.Location = New System.Drawing.Point(140, 445)
        Me.btn_reset_ht.Name = "btn_reset_ht"
        Me.btn_reset_ht.Size = New System.Drawing.Size(110, 36)
        Me.btn_reset_ht.TabIndex = 29
        Me.btn_reset_ht.Text = "Làm mới"
        '
        'Panel_xuatkho
        '
        Me.Panel_xuatkho.Controls.Add(Me.lb_maxuat)
        Me.Panel_xuatkho.Controls.Add(Me.txt_maxuat)
        Me.Panel_xuatkho.Controls.Add(Me.txt_madp_xk)
        Me.Panel_xuatkho.Controls.Add(Me.lb_tendp_xk)
        Me.Panel_xuatkho.Controls.Add(Me.txt_tendp_xk)
        Me.Panel_xuatkho.Controls.Add(Me.lb_manv_xk)
        Me.Panel_xuatkho.Controls.Add(Me.txt_manv_xk)
        Me.Panel_xuatkho.Controls.Add(Me.lb_tennv_xk)
        Me.Panel_xuatkho.Controls.Add(Me.txt_tennv_xk)
        Me.Panel_xuatkho.Controls.Add(Me.lb_soluong_xk)
        Me.Panel_xuatkho.Controls.Add(Me.txt_soluong_xk)
        Me.Panel_xuatkho.Controls.Add(Me.lb_donvi_xk)
        Me.Panel_xuatkho.Controls.Add(Me.lb_ngayxuat)
        Me.Panel_xuatkho.Controls.Add(Me.txt_ngayxuat)
        Me.Panel_xuatkho.Controls.Add(Me.btn_lich_xk)
        Me.Panel_xuatkho.Controls.Add(Me.gr_size_xk)
        Me.Panel_xuatkho.Controls.Add(Me.cb_lock_xk)
        Me.Panel_xuatkho.Controls.Add(Me.btn_add_xk)
        Me.Panel_xuatkho.Controls.Add(Me.btn_save_xk)
        Me.Panel_xuatkho.Controls.Add(Me.btn_reset_xk)
        Me.Panel_xuatkho.Location = New System.Drawing.Point(339, 115)
        Me.Panel_xuatkho.Name = "Panel_xuatkho"
        Me.Panel_xuatkho.Size = New System.Drawing.Size(518, 499)
        Me.Panel_xuatkho.TabIndex = 4
        Me.Panel_xuatkho.Visible = False
        '
        'lb_maxuat
        '
        Me.lb_maxuat.Location = New System.Drawing.Point(20, 20)
        Me.lb_maxuat.Name = "lb_maxuat"
        Me.lb_maxuat.Size = New System.Drawing.Size(120, 20)
        Me.lb_maxuat.Text = "Mã xuất / Mã ĐP:"
        '
        'txt_maxuat
        '
        Me.txt_maxuat.Location = New System.Drawing.Point(145, 17)
        Me.txt_maxuat.Name = "txt_maxuat"
        Me.txt_maxuat.Size = New System.Drawing.Size(130, 22)
        Me.txt_maxuat.TabIndex = 1
        '
        'txt_madp_xk
        '
        Me.txt_madp_xk.Location = New System.Drawing.Point(280, 17)
        Me.txt_madp_xk.Name = "txt_madp_xk"
        Me.txt_madp_xk.Size = New System.Drawing.Size(130, 22)
        Me.txt_madp_xk.TabIndex = 2
        '
        'lb_tendp_xk
        '
        Me.lb_tendp_xk.Location = New System.Drawing.Point(20, 55)
        Me.lb_tendp_xk.Name = "lb_tendp_xk"
        Me.lb_tendp_xk.Size = New System.Drawing.Size(120, 20)
        Me.lb_tendp_xk.Text = "Tên đồng phục:"
        '
        'txt_tendp_xk
        '
        Me.txt_tendp_xk.Location = New System.Drawing.Point(145, 52)
        Me.txt_tendp_xk.Name = "txt_tendp_xk"
        Me.txt_tendp_xk.Size = New System.Drawing.Size(265, 22)
        Me.txt_tendp_xk.TabIndex = 4
        '
        'lb_manv_xk
        '
        Me.lb_manv_xk.Location = New System.Drawing.Point(20, 90)
        Me.lb_manv_xk.Name = "lb_manv_xk"
        Me.lb_manv_xk.Size = New System.Drawing.Size(120, 20)
        Me.lb_manv_xk.Text = "Mã nhân viên:"
        '
        'txt_manv_xk
        '
        Me.txt_manv_xk.Location = New System.Drawing.Point(145, 87)
        Me.txt_manv_xk.Name = "txt_manv_xk"
        Me.txt_manv_xk.Size = New System.Drawing.Size(100, 22)
        Me.txt_manv_xk.TabIndex = 6
        '
        'lb_tennv_xk
        '
        Me.lb_tennv_xk.Location = New System.Drawing.Point(20, 125)
        Me.lb_tennv_xk.Name = "lb_tennv_xk"
        Me.lb_tennv_xk.Size = New System.Drawing.Size(120, 20)
        Me.lb_tennv_xk.Text = "Tên nhân viên:"
        '
        'txt_tennv_xk
        '
        Me.txt_tennv_xk.Location = New System.Drawing.Point(145, 122)
        Me.txt_tennv_xk.Name = "txt_tennv_xk"
        Me.txt_tennv_xk.Size = New System.Drawing.Size(265, 22)
        Me.txt_tennv_xk.TabIndex = 8
        '
        'lb_soluong_xk
        '
        Me.lb_soluong_xk.Location = New System.Drawing.Point(20, 160)
        Me.lb_soluong_xk.Name = "lb_soluong_xk"
        Me.lb_soluong_xk.Size = New System.Drawing.Size(120, 20)
        Me.lb_soluong_xk.Text = "Số lượng:"
        '
        'txt_soluong_xk
        '
        Me.txt_soluong_xk.Location = New System.Drawing.Point(145, 157)
        Me.txt_soluong_xk.Name = "txt_soluong_xk"
        Me.txt_soluong_xk.Size = New System.Drawing.Size(100, 22)
        Me.txt_soluong_xk.TabIndex = 10
        '
        'lb_donvi_xk
        '
        Me.lb_donvi_xk.Location = New System.Drawing.Point(250, 160)
        Me.lb_donvi_xk.Name = "lb_donvi_xk"
        Me.lb_donvi_xk.Size = New System.Drawing.Size(100, 20)
        Me.lb_donvi_xk.Text = ""
        '
        'lb_ngayxuat
        '
        Me.lb_ngayxuat.Location = New System.Drawing.Point(20, 195)
        Me.lb_ngayxuat.Name = "lb_ngayxuat"
        Me.lb_ngayxuat.Size = New System.Drawing.Size(120, 20)
        Me.lb_ngayxuat.Text = "Ngày xuất:"
        '
        'txt_ngayxuat
        '
        Me.txt_ngayxuat.Location = New System.Drawing.Point(145, 192)
        Me.txt_ngayxuat.Mask = "00/00/0000"
        Me.txt_ngayxuat.Name = "txt_ngayxuat"
        Me.txt_ngayxuat.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngayxuat.TabIndex = 13
        '
        'btn_lich_xk
        '
        Me.btn_lich_xk.Location = New System.Drawing.Point(250, 191)
        Me.btn_lich_xk.Name = "btn_lich_xk"
        Me.btn_lich_xk.Size = New System.Drawing.Size(30, 24)
        Me.btn_lich_xk.TabIndex = 14
        Me.btn_lich_xk.Text = "..."
        '
        'gr_size_xk
        '
        Me.gr_size_xk.Controls.Add(Me.radio_free_xk)
        Me.gr_size_xk.Controls.Add(Me.radio_s_xk)
        Me.gr_size_xk.Controls.Add(Me.radio_m_xk)
        Me.gr_size_xk.Controls.Add(Me.radio_l_xk)
        Me.gr_size_xk.Controls.Add(Me.radio_xl_xk)
        Me.gr_size_xk.Controls.Add(Me.radio_xxl_xk)
        Me.gr_size_xk.Controls.Add(Me.radio_xxxl_xk)
        Me.gr_size_xk.Controls.Add(Me.lb_size_xk)
        Me.gr_size_xk.Location = New System.Drawing.Point(20, 230)
        Me.gr_size_xk.Name = "gr_size_xk"
        Me.gr_size_xk.Size = New System.Drawing.Size(470, 90)
        Me.gr_size_xk.TabIndex = 15
        Me.gr_size_xk.TabStop = False
        Me.gr_size_xk.Text = "Size"
        '
        'radio_free_xk
        '
        Me.radio_free_xk.AutoSize = False
        Me.radio_free_xk.Location = New System.Drawing.Point(10, 22)
        Me.radio_free_xk.Name = "radio_free_xk"
        Me.radio_free_xk.Size = New System.Drawing.Size(80, 24)
        Me.radio_free_xk.TabIndex = 0
        Me.radio_free_xk.Text = "Free Size"
        '
        'radio_s_xk
        '
        Me.radio_s_xk.AutoSize = False
        Me.radio_s_xk.Location = New System.Drawing.Point(95, 22)
        Me.radio_s_xk.Name = "radio_s_xk"
        Me.radio_s_xk.Size = New System.Drawing.Size(40, 24)
        Me.radio_s_xk.TabIndex = 1
        Me.radio_s_xk.Text = "S"
        '
        'radio_m_xk
        '
        Me.radio_m_xk.AutoSize = False
        Me.radio_m_xk.Location = New System.Drawing.Point(140, 22)
        Me.radio_m_xk.Name = "radio_m_xk"
        Me.radio_m_xk.Size = New System.Drawing.Size(40, 24)
        Me.radio_m_xk.TabIndex = 2
        Me.radio_m_xk.Text = "M"
        '
        'radio_l_xk
        '
        Me.radio_l_xk.AutoSize = False
        Me.radio_l_xk.Location = New System.Drawing.Point(185, 22)
        Me.radio_l_xk.Name = "radio_l_xk"
        Me.radio_l_xk.Size = New System.Drawing.Size(40, 24)
        Me.radio_l_xk.TabIndex = 3
        Me.radio_l_xk.Text = "L"
        '
        'radio_xl_xk
        '
        Me.radio_xl_xk.AutoSize = False
        Me.radio_xl_xk.Location = New System.Drawing.Point(230, 22)
        Me.radio_xl_xk.Name = "radio_xl_xk"
        Me.radio_xl_xk.Size = New System.Drawing.Size(45, 24)
        Me.radio_xl_xk.TabIndex = 4
        Me.radio_xl_xk.Text = "XL"
        '
        'radio_xxl_xk
        '
        Me.radio_xxl_xk.AutoSize = False
        Me.radio_xxl_xk.Location = New System.Drawing.Point(280, 22)
        Me.radio_xxl_xk.Name = "radio_xxl_xk"
        Me.radio_xxl_xk.Size = New System.Drawing.Size(50, 24)
        Me.radio_xxl_xk.TabIndex = 5
        Me.radio_xxl_xk.Text = "XXL"
        '
        'radio_xxxl_xk
        '
        Me.radio_xxxl_xk.AutoSize = False
        Me.radio_xxxl_xk.Location = New System.Drawing.Point(335, 22)
        Me.radio_xxxl_xk.Name = "radio_xxxl_xk"
        Me.radio_xxxl_xk.Size = New System.Drawing.Size(60, 24)
        Me.radio_xxxl_xk.TabIndex = 6
        Me.radio_xxxl_xk.Text = "XXXL"
        '
        'lb_size_xk
        '
        Me.lb_size_xk.Location = New System.Drawing.Point(10, 55)
        Me.lb_size_xk.Name = "lb_size_xk"
        Me.lb_size_xk.Size = New System.Drawing.Size(200, 20)
        Me.lb_size_xk.Text = ""
        '
        'cb_lock_xk
        '
        Me.cb_lock_xk.Location = New System.Drawing.Point(20, 330)
        Me.cb_lock_xk.Name = "cb_lock_xk"
        Me.cb_lock_xk.Size = New System.Drawing.Size(150, 24)
        Me.cb_lock_xk.TabIndex = 16
        Me.cb_lock_xk.Text = "Khóa dữ liệu"
        '
        'btn_add_xk
        '
        Me.btn_add_xk.Location = New System.Drawing.Point(20, 370)
        Me.btn_add_xk.Name = "btn_add_xk"
        Me.btn_add_xk.Size = New System.Drawing.Size(110, 36)
        Me.btn_add_xk.TabIndex = 17
        Me.btn_add_xk.Text = "Thêm"
        '
        'btn_save_xk
        '
        Me.btn_save_xk.Location = New System.Drawing.Point(140, 370)
        Me.btn_save_xk.Name = "btn_save_xk"
        Me.btn_save_xk.Size = New System.Drawing.Size(110, 36)
        Me.btn_save_xk.TabIndex = 18
        Me.btn_save_xk.Text = "Lưu"
        '
        'btn_reset_xk
        '
        Me.btn_reset_xk.Location = New System.Drawing.Point(260, 370)
        Me.btn_reset_xk.Name = "btn_reset_xk"
        Me.btn_reset_xk.Size = New System.Drawing.Size(110, 36)
        Me.btn_reset_xk.TabIndex = 19
        Me.btn_reset_xk.Text = "Làm mới"
        '
        'Panel_nhapkho
        '
        Me.Panel_nhapkho.Controls.Add(Me.lb_makho)
        Me.Panel_nhapkho.Controls.Add(Me.txt_makho)
        Me.Panel_nhapkho.Controls.Add(Me.lb_madp_nk)
        Me.Panel_nhapkho.Controls.Add(Me.txt_madp_nk)
        Me.Panel_nhapkho.Controls.Add(Me.lb_tendp_nk)
        Me.Panel_nhapkho.Controls.Add(Me.txt_tendp_nk)
        Me.Panel_nhapkho.Controls.Add(Me.lb_soluong_nk)
        Me.Panel_nhapkho.Controls.Add(Me.txt_soluong_nk)
        Me.Panel_nhapkho.Controls.Add(Me.lb_donvi_nk)
        Me.Panel_nhapkho.Controls.Add(Me.lb_donvitinh_nk)
        Me.Panel_nhapkho.Controls.Add(Me.lb_ngaynhap)
        Me.Panel_nhapkho.Controls.Add(Me.txt_ngaynhapkho)
        Me.Panel_nhapkho.Controls.Add(Me.btn_lich_nk)
        Me.Panel_nhapkho.Controls.Add(Me.gr_size)
        Me.Panel_nhapkho.Controls.Add(Me.cb_khoa_nk)
        Me.Panel_nhapkho.Controls.Add(Me.btn_add_nk)
        Me.Panel_nhapkho.Controls.Add(Me.btn_save_nk)
        Me.Panel_nhapkho.Controls.Add(Me.btn_reset_nk)
        Me.Panel_nhapkho.Location = New System.Drawing.Point(339, 115)
        Me.Panel_nhapkho.Name = "Panel_nhapkho"
        Me.Panel_nhapkho.Size = New System.Drawing.Size(518, 499)
        Me.Panel_nhapkho.TabIndex = 5
        Me.Panel_nhapkho.Visible = False
        '
        'lb_makho
        '
        Me.lb_makho.Location = New System.Drawing.Point(20, 20)
        Me.lb_makho.Name = "lb_makho"
        Me.lb_makho.Size = New System.Drawing.Size(120, 20)
        Me.lb_makho.Text = "Mã nhập kho:"
        '
        'txt_makho
        '
        Me.txt_makho.Location = New System.Drawing.Point(145, 17)
        Me.txt_makho.Name = "txt_makho"
        Me.txt_makho.Size = New System.Drawing.Size(150, 22)
        Me.txt_makho.TabIndex = 1
        '
        'lb_madp_nk
        '
        Me.lb_madp_nk.Location = New System.Drawing.Point(20, 55)
        Me.lb_madp_nk.Name = "lb_madp_nk"
        Me.lb_madp_nk.Size = New System.Drawing.Size(120, 20)
        Me.lb_madp_nk.Text = "Mã đồng phục:"
        '
        'txt_madp_nk
        '
        Me.txt_madp_nk.Location = New System.Drawing.Point(145, 52)
        Me.txt_madp_nk.Name = "txt_madp_nk"
        Me.txt_madp_nk.Size = New System.Drawing.Size(150, 22)
        Me.txt_madp_nk.TabIndex = 3
        '
        'lb_tendp_nk
        '
        Me.lb_tendp_nk.Location = New System.Drawing.Point(20, 90)
        Me.lb_tendp_nk.Name = "lb_tendp_nk"
        Me.lb_tendp_nk.Size = New System.Drawing.Size(120, 20)
        Me.lb_tendp_nk.Text = "Tên đồng phục:"
        '
        'txt_tendp_nk
        '
        Me.txt_tendp_nk.Location = New System.Drawing.Point(145, 87)
        Me.txt_tendp_nk.Name = "txt_tendp_nk"
        Me.txt_tendp_nk.Size = New System.Drawing.Size(265, 22)
        Me.txt_tendp_nk.TabIndex = 5
        '
        'lb_soluong_nk
        '
        Me.lb_soluong_nk.Location = New System.Drawing.Point(20, 125)
        Me.lb_soluong_nk.Name = "lb_soluong_nk"
        Me.lb_soluong_nk.Size = New System.Drawing.Size(120, 20)
        Me.lb_soluong_nk.Text = "Số lượng:"
        '
        'txt_soluong_nk
        '
        Me.txt_soluong_nk.Location = New System.Drawing.Point(145, 122)
        Me.txt_soluong_nk.Name = "txt_soluong_nk"
        Me.txt_soluong_nk.Size = New System.Drawing.Size(100, 22)
        Me.txt_soluong_nk.TabIndex = 7
        '
        'lb_donvi_nk
        '
        Me.lb_donvi_nk.Location = New System.Drawing.Point(250, 125)
        Me.lb_donvi_nk.Name = "lb_donvi_nk"
        Me.lb_donvi_nk.Size = New System.Drawing.Size(55, 20)
        Me.lb_donvi_nk.Text = "Đơn vị:"
        '
        'lb_donvitinh_nk
        '
        Me.lb_donvitinh_nk.Location = New System.Drawing.Point(310, 125)
        Me.lb_donvitinh_nk.Name = "lb_donvitinh_nk"
        Me.lb_donvitinh_nk.Size = New System.Drawing.Size(100, 20)
        Me.lb_donvitinh_nk.Text = ""
        '
        'lb_ngaynhap
        '
        Me.lb_ngaynhap.Location = New System.Drawing.Point(20, 160)
        Me.lb_ngaynhap.Name = "lb_ngaynhap"
        Me.lb_ngaynhap.Size = New System.Drawing.Size(120, 20)
        Me.lb_ngaynhap.Text = "Ngày nhập:"
        '
        'txt_ngaynhapkho
        '
        Me.txt_ngaynhapkho.Location = New System.Drawing.Point(145, 157)
        Me.txt_ngaynhapkho.Mask = "00/00/0000"
        Me.txt_ngaynhapkho.Name = "txt_ngaynhapkho"
        Me.txt_ngaynhapkho.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngaynhapkho.TabIndex = 11
        '
        'btn_lich_nk
        '
        Me.btn_lich_nk.Location = New System.Drawing.Point(250, 156)
        Me.btn_lich_nk.Name = "btn_lich_nk"
        Me.btn_lich_nk.Size = New System.Drawing.Size(30, 24)
        Me.btn_lich_nk.TabIndex = 12
        Me.btn_lich_nk.Text = "..."
        '
        'gr_size
        '
        Me.gr_size.Controls.Add(Me.radio_free)
        Me.gr_size.Controls.Add(Me.radio_s)
        Me.gr_size.Controls.Add(Me.radio_m)
        Me.gr_size.Controls.Add(Me.radio_l)
        Me.gr_size.Controls.Add(Me.radio_xl)
        Me.gr_size.Controls.Add(Me.radio_xxl)
        Me.gr_size.Controls.Add(Me.radio_xxxl)
        Me.gr_size.Controls.Add(Me.lb_size_nk)
        Me.gr_size.Location = New System.Drawing.Point(20, 195)
        Me.gr_size.Name = "gr_size"
        Me.gr_size.Size = New System.Drawing.Size(470, 90)
        Me.gr_size.TabIndex = 13
        Me.gr_size.TabStop = False
        Me.gr_size.Text = "Size"
        '
        'radio_free
        '
        Me.radio_free.AutoSize = False
        Me.radio_free.Location = New System.Drawing.Point(10, 22)
        Me.radio_free.Name = "radio_free"
        Me.radio_free.Size = New System.Drawing.Size(80, 24)
        Me.radio_free.TabIndex = 0
        Me.radio_free.Text = "Free Size"
        '
        'radio_s
        '
        Me.radio_s.AutoSize = False
        Me.radio_s.Location = New System.Drawing.Point(95, 22)
        Me.radio_s.Name = "radio_s"
        Me.radio_s.Size = New System.Drawing.Size(40, 24)
        Me.radio_s.TabIndex = 1
        Me.radio_s.Text = "S"
        '
        'radio_m
        '
        Me.radio_m.AutoSize = False
        Me.radio_m.Location = New System.Drawing.Point(140, 22)
        Me.radio_m.Name = "radio_m"
        Me.radio_m.Size = New System.Drawing.Size(40, 24)
        Me.radio_m.TabIndex = 2
        Me.radio_m.Text = "M"
        '
        'radio_l
        '
        Me.radio_l.AutoSize = False
        Me.radio_l.Location = New System.Drawing.Point(185, 22)
        Me.radio_l.Name = "radio_l"
        Me.radio_l.Size = New System.Drawing.Size(40, 24)
        Me.radio_l.TabIndex = 3
        Me.radio_l.Text = "L"
        '
        'radio_xl
        '
        Me.radio_xl.AutoSize = False
        Me.radio_xl.Location = New System.Drawing.Point(230, 22)
        Me.radio_xl.Name = "radio_xl"
        Me.radio_xl.Size = New System.Drawing.Size(45, 24)
        Me.radio_xl.TabIndex = 4
        Me.radio_xl.Text = "XL"
        '
        'radio_xxl
        '
        Me.radio_xxl.AutoSize = False
        Me.radio_xxl.Location = New System.Drawing.Point(280, 22)
        Me.radio_xxl.Name = "radio_xxl"
        Me.radio_xxl.Size = New System.Drawing.Size(50, 24)
        Me.radio_xxl.TabIndex = 5
        Me.radio_xxl.Text = "XXL"
        '
        'radio_xxxl
        '
        Me.radio_xxxl.AutoSize = False
        Me.radio_xxxl.Location = New System.Drawing.Point(335, 22)
        Me.radio_xxxl.Name = "radio_xxxl"
        Me.radio_xxxl.Size = New System.Drawing.Size(60, 24)
        Me.radio_xxxl.TabIndex = 6
        Me.radio_xxxl.Text = "XXXL"
        '
        'lb_size_nk
        '
        Me.lb_size_nk.Location = New System.Drawing.Point(10, 55)
        Me.lb_size_nk.Name = "lb_size_nk"
        Me.lb_size_nk.Size = New System.Drawing.Size(200, 20)
        Me.lb_size_nk.Text = ""
        '
        'cb_khoa_nk
        '
        Me.cb_khoa_nk.Location = New System.Drawing.Point(20, 300)
        Me.cb_khoa_nk.Name = "cb_khoa_nk"
        Me.cb_khoa_nk.Size = New System.Drawing.Size(150, 24)
        Me.cb_khoa_nk.TabIndex = 14
        Me.cb_khoa_nk.Text = "Khóa dữ liệu"
        '
        'btn_add_nk
        '
        Me.btn_add_nk.Location = New System.Drawing.Point(20, 340)
        Me.btn_add_nk.Name = "btn_add_nk"
        Me.btn_add_nk.Size = New System.Drawing.Size(110, 36)
        Me.btn_add_nk.TabIndex = 15
        Me.btn_add_nk.Text = "Thêm"
        '
        'btn_save_nk
        '
        Me.btn_save_nk.Location = New System.Drawing.Point(140, 340)
        Me.btn_save_nk.Name = "btn_save_nk"
        Me.btn_save_nk.Size = New System.Drawing.Size(110, 36)
        Me.btn_save_nk.TabIndex = 16
        Me.btn_save_nk.Text = "Lưu"
        '
        'btn_reset_nk
        '
        Me.btn_reset_nk.Location = New System.Drawing.Point(260, 340)
        Me.btn_reset_nk.Name = "btn_reset_nk"
        Me.btn_reset_nk.Size = New System.Drawing.Size(110, 36)
        Me.btn_reset_nk.TabIndex = 17
        Me.btn_reset_nk.Text = "Làm mới"
        '
        'Panel_khaibao
        '
        Me.Panel_khaibao.Controls.Add(Me.lb_madp)
        Me.Panel_khaibao.Controls.Add(Me.txt_madp)
        Me.Panel_khaibao.Controls.Add(Me.btn_get)
        Me.Panel_khaibao.Controls.Add(Me.lb_tendp)
        Me.Panel_khaibao.Controls.Add(Me.txt_tendp)
        Me.Panel_khaibao.Controls.Add(Me.lb_giatien)
        Me.Panel_khaibao.Controls.Add(Me.txt_dongia)
        Me.Panel_khaibao.Controls.Add(Me.lb_vnd)
        Me.Panel_khaibao.Controls.Add(Me.lb_donvitinh)
        Me.Panel_khaibao.Controls.Add(Me.txt_donvitinh)
        Me.Panel_khaibao.Controls.Add(Me.lb_ngaykhaibao)
        Me.Panel_khaibao.Controls.Add(Me.txt_ngaykhaibao)
        Me.Panel_khaibao.Controls.Add(Me.btn_lich_kb)
        Me.Panel_khaibao.Controls.Add(Me.gr_size_kb)
        Me.Panel_khaibao.Controls.Add(Me.cb_lock_kb)
        Me.Panel_khaibao.Controls.Add(Me.btn_add)
        Me.Panel_khaibao.Controls.Add(Me.btn_Save)
        Me.Panel_khaibao.Controls.Add(Me.btn_reset)
        Me.Panel_khaibao.Controls.Add(Me.lv_bophan)
        Me.Panel_khaibao.Controls.Add(Me.txt_thuockhoi)
        Me.Panel_khaibao.Location = New System.Drawing.Point(339, 115)
        Me.Panel_khaibao.Name = "Panel_khaibao"
        Me.Panel_khaibao.Size = New System.Drawing.Size(518, 499)
        Me.Panel_khaibao.TabIndex = 6
        '
        'lb_madp
        '
        Me.lb_madp.Location = New System.Drawing.Point(20, 20)
        Me.lb_madp.Name = "lb_madp"
        Me.lb_madp.Size = New System.Drawing.Size(120, 20)
        Me.lb_madp.Text = "Mã đồng phục:"
        '
        'txt_madp
        '
        Me.txt_madp.Location = New System.Drawing.Point(145, 17)
        Me.txt_madp.Name = "txt_madp"
        Me.txt_madp.Size = New System.Drawing.Size(150, 22)
        Me.txt_madp.TabIndex = 1
        '
        'btn_get
        '
        Me.btn_get.Location = New System.Drawing.Point(300, 15)
        Me.btn_get.Name = "btn_get"
        Me.btn_get.Size = New System.Drawing.Size(110, 26)
        Me.btn_get.TabIndex = 2
        Me.btn_get.Text = "Lấy mã mới"
        '
        'lb_tendp
        '
        Me.lb_tendp.Location = New System.Drawing.Point(20, 55)
        Me.lb_tendp.Name = "lb_tendp"
        Me.lb_tendp.Size = New System.Drawing.Size(120, 20)
        Me.lb_tendp.Text = "Tên đồng phục:"
        '
        'txt_tendp
        '
        Me.txt_tendp.Location = New System.Drawing.Point(145, 52)
        Me.txt_tendp.Name = "txt_tendp"
        Me.txt_tendp.Size = New System.Drawing.Size(265, 22)
        Me.txt_tendp.TabIndex = 4
        '
        'lb_giatien
        '
        Me.lb_giatien.Location = New System.Drawing.Point(20, 90)
        Me.lb_giatien.Name = "lb_giatien"
        Me.lb_giatien.Size = New System.Drawing.Size(120, 20)
        Me.lb_giatien.Text = "Đơn giá:"
        '
        'txt_dongia
        '
        Me.txt_dongia.Location = New System.Drawing.Point(145, 87)
        Me.txt_dongia.Name = "txt_dongia"
        Me.txt_dongia.Size = New System.Drawing.Size(150, 22)
        Me.txt_dongia.TabIndex = 6
        '
        'lb_vnd
        '
        Me.lb_vnd.Location = New System.Drawing.Point(300, 90)
        Me.lb_vnd.Name = "lb_vnd"
        Me.lb_vnd.Size = New System.Drawing.Size(50, 20)
        Me.lb_vnd.Text = "VNĐ"
        '
        'lb_donvitinh
        '
        Me.lb_donvitinh.Location = New System.Drawing.Point(20, 125)
        Me.lb_donvitinh.Name = "lb_donvitinh"
        Me.lb_donvitinh.Size = New System.Drawing.Size(120, 20)
        Me.lb_donvitinh.Text = "Đơn vị tính:"
        '
        'txt_donvitinh
        '
        Me.txt_donvitinh.Location = New System.Drawing.Point(145, 122)
        Me.txt_donvitinh.Name = "txt_donvitinh"
        Me.txt_donvitinh.Size = New System.Drawing.Size(150, 22)
        Me.txt_donvitinh.TabIndex = 9
        '
        'lb_ngaykhaibao
        '
        Me.lb_ngaykhaibao.Location = New System.Drawing.Point(20, 160)
        Me.lb_ngaykhaibao.Name = "lb_ngaykhaibao"
        Me.lb_ngaykhaibao.Size = New System.Drawing.Size(120, 20)
        Me.lb_ngaykhaibao.Text = "Ngày khai báo:"
        '
        'txt_ngaykhaibao
        '
        Me.txt_ngaykhaibao.Location = New System.Drawing.Point(145, 157)
        Me.txt_ngaykhaibao.Mask = "00/00/0000"
        Me.txt_ngaykhaibao.Name = "txt_ngaykhaibao"
        Me.txt_ngaykhaibao.Size = New System.Drawing.Size(100, 22)
        Me.txt_ngaykhaibao.TabIndex = 11
        '
        'btn_lich_kb
        '
        Me.btn_lich_kb.Location = New System.Drawing.Point(250, 156)
        Me.btn_lich_kb.Name = "btn_lich_kb"
        Me.btn_lich_kb.Size = New System.Drawing.Size(30, 24)
        Me.btn_lich_kb.TabIndex = 12
        Me.btn_lich_kb.Text = "..."
        '
        'gr_size_kb
        '
        Me.gr_size_kb.Controls.Add(Me.radio_free_kb)
        Me.gr_size_kb.Controls.Add(Me.radio_s_kb)
        Me.gr_size_kb.Controls.Add(Me.radio_m_kb)
        Me.gr_size_kb.Controls.Add(Me.radio_l_kb)
        Me.gr_size_kb.Controls.Add(Me.radio_xl_kb)
        Me.gr_size_kb.Controls.Add(Me.radio_xxl_kb)
        Me.gr_size_kb.Controls.Add(Me.radio_xxxl_kb)
        Me.gr_size_kb.Controls.Add(Me.lb_size_kb)
        Me.gr_size_kb.Location = New System.Drawing.Point(20, 195)
        Me.gr_size_kb.Name = "gr_size_kb"
        Me.gr_size_kb.Size = New System.Drawing.Size(470, 90)
        Me.gr_size_kb.TabIndex = 13
        Me.gr_size_kb.TabStop = False
        Me.gr_size_kb.Text = "Size"
        '
        'radio_free_kb
        '
        Me.radio_free_kb.AutoSize = False
        Me.radio_free_kb.Location = New System.Drawing.Point(10, 22)
        Me.radio_free_kb.Name = "radio_free_kb"
        Me.radio_free_kb.Size = New System.Drawing.Size(80, 24)
        Me.radio_free_kb.TabIndex = 0
        Me.radio_free_kb.Text = "Free Size"
        '
        'radio_s_kb
        '
        Me.radio_s_kb.AutoSize = False
        Me.radio_s_kb.Location = New System.Drawing.Point(95, 22)
        Me.radio_s_kb.Name = "radio_s_kb"
        Me.radio_s_kb.Size = New System.Drawing.Size(40, 24)
        Me.radio_s_kb.TabIndex = 1
        Me.radio_s_kb.Text = "S"
        '
        'radio_m_kb
        '
        Me.radio_m_kb.AutoSize = False
        Me.radio_m_kb.Location = New System.Drawing.Point(140, 22)
        Me.radio_m_kb.Name = "radio_m_kb"
        Me.radio_m_kb.Size = New System.Drawing.Size(40, 24)
        Me.radio_m_kb.TabIndex = 2
        Me.radio_m_kb.Text = "M"
        '
        'radio_l_kb
        '
        Me.radio_l_kb.AutoSize = False
        Me.radio_l_kb.Location = New System.Drawing.Point(185, 22)
        Me.radio_l_kb.Name = "radio_l_kb"
        Me.radio_l_kb.Size = New System.Drawing.Size(40, 24)
        Me.radio_l_kb.TabIndex = 3
        Me.radio_l_kb.Text = "L"
        '
        'radio_xl_kb
        '
        Me.radio_xl_kb.AutoSize = False
        Me.radio_xl_kb.Location = New System.Drawing.Point(230, 22)
        Me.radio_xl_kb.Name = "radio_xl_kb"
        Me.radio_xl_kb.Size = New System.Drawing.Size(45, 24)
        Me.radio_xl_kb.TabIndex = 4
        Me.radio_xl_kb.Text = "XL"
        '
        'radio_xxl_kb
        '
        Me.radio_xxl_kb.AutoSize = False
        Me.radio_xxl_kb.Location = New System.Drawing.Point(280, 22)
        Me.radio_xxl_kb.Name = "radio_xxl_kb"
        Me.radio_xxl_kb.Size = New System.Drawing.Size(50, 24)
        Me.radio_xxl_kb.TabIndex = 5
        Me.radio_xxl_kb.Text = "XXL"
        '
        'radio_xxxl_kb
        '
        Me.radio_xxxl_kb.AutoSize = False
        Me.radio_xxxl_kb.Location = New System.Drawing.Point(335, 22)
        Me.radio_xxxl_kb.Name = "radio_xxxl_kb"
        Me.radio_xxxl_kb.Size = New System.Drawing.Size(60, 24)
        Me.radio_xxxl_kb.TabIndex = 6
        Me.radio_xxxl_kb.Text = "XXXL"
        '
        'lb_size_kb
        '
        Me.lb_size_kb.Location = New System.Drawing.Point(10, 55)
        Me.lb_size_kb.Name = "lb_size_kb"
        Me.lb_size_kb.Size = New System.Drawing.Size(200, 20)
        Me.lb_size_kb.Text = ""
        '
        'cb_lock_kb
        '
        Me.cb_lock_kb.Location = New System.Drawing.Point(20, 300)
        Me.cb_lock_kb.Name = "cb_lock_kb"
        Me.cb_lock_kb.Size = New System.Drawing.Size(150, 24)
        Me.cb_lock_kb.TabIndex = 14
        Me.cb_lock_kb.Text = "Khóa dữ liệu"
        '
        'btn_add
        '
        Me.btn_add.Location = New System.Drawing.Point(20, 340)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(110, 36)
        Me.btn_add.TabIndex = 15
        Me.btn_add.Text = "Thêm"
        '
        'btn_Save
        '
        Me.btn_Save.Location = New System.Drawing.Point(140, 340)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(110, 36)
        Me.btn_Save.TabIndex = 16
        Me.btn_Save.Text = "Lưu"
        '
        'btn_reset
        '
        Me.btn_reset.Location = New System.Drawing.Point(260, 340)
        Me.btn_reset.Name = "btn_reset"
        Me.btn_reset.Size = New System.Drawing.Size(110, 36)
        Me.btn_reset.TabIndex = 17
        Me.btn_reset.Text = "Làm mới"
        '
        'lv_bophan
        '
        Me.lv_bophan.FullRowSelect = True
        Me.lv_bophan.GridLines = True
        Me.lv_bophan.HideSelection = False
        Me.lv_bophan.Location = New System.Drawing.Point(20, 390)
        Me.lv_bophan.Name = "lv_bophan"
        Me.lv_bophan.Size = New System.Drawing.Size(200, 90)
        Me.lv_bophan.TabIndex = 18
        Me.lv_bophan.View = System.Windows.Forms.View.Details
        Me.lv_bophan.Visible = False
        '
        'txt_thuockhoi
        '
        Me.txt_thuockhoi.Location = New System.Drawing.Point(230, 390)
        Me.txt_thuockhoi.Name = "txt_thuockhoi"
        Me.txt_thuockhoi.Size = New System.Drawing.Size(200, 20)
        Me.txt_thuockhoi.Text = ""
        Me.txt_thuockhoi.Visible = False
        '
        'gr_xuatkho
        '
        Me.gr_xuatkho.Controls.Add(Me.lb_total_xk)
        Me.gr_xuatkho.Controls.Add(Me.lv_xk)
        Me.gr_xuatkho.Controls.Add(Me.lb_Title_Hoantra)
        Me.gr_xuatkho.Controls.Add(Me.lb_total_ht)
        Me.gr_xuatkho.Controls.Add(Me.lv_ht)
        Me.gr_xuatkho.Location = New System.Drawing.Point(3, 12)
        Me.gr_xuatkho.Name = "gr_xuatkho"
        Me.gr_xuatkho.Size = New System.Drawing.Size(330, 619)
        Me.gr_xuatkho.TabIndex = 7
        Me.gr_xuatkho.TabStop = False
        Me.gr_xuatkho.Text = "Xuất kho / Hoàn trả"
        Me.gr_xuatkho.Visible = False
        '
        'lb_total_xk
        '
        Me.lb_total_xk.Location = New System.Drawing.Point(6, 20)
        Me.lb_total_xk.Name = "lb_total_xk"
        Me.lb_total_xk.Size = New System.Drawing.Size(318, 20)
        Me.lb_total_xk.Text = ""
        '
        'lv_xk
        '
        Me.lv_xk.FullRowSelect = True
        Me.lv_xk.GridLines = True
        Me.lv_xk.HideSelection = False
        Me.lv_xk.Location = New System.Drawing.Point(6, 42)
        Me.lv_xk.Name = "lv_xk"
        Me.lv_xk.Size = New System.Drawing.Size(318, 260)
        Me.lv_xk.TabIndex = 1
        Me.lv_xk.View = System.Windows.Forms.View.Details
        '
        'lb_Title_Hoantra
        '
        Me.lb_Title_Hoantra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lb_Title_Hoantra.Location = New System.Drawing.Point(6, 310)
        Me.lb_Title_Hoantra.Name = "lb_Title_Hoantra"
        Me.lb_Title_Hoantra.Size = New System.Drawing.Size(318, 20)
        Me.lb_Title_Hoantra.Text = "DANH SÁCH ĐÃ HOÀN TRẢ"
        '
        'lb_total_ht
        '
        Me.lb_total_ht.Location = New System.Drawing.Point(6, 332)
        Me.lb_total_ht.Name = "lb_total_ht"
        Me.lb_total_ht.Size = New System.Drawing.Size(318, 20)
        Me.lb_total_ht.Text = ""
        '
        'lv_ht
        '
        Me.lv_ht.FullRowSelect = True
        Me.lv_ht.GridLines = True
        Me.lv_ht.HideSelection = False
        Me.lv_ht.Location = New System.Drawing.Point(6, 354)
        Me.lv_ht.Name = "lv_ht"
        Me.lv_ht.Size = New System.Drawing.Size(318, 259)
        Me.lv_ht.TabIndex = 4
        Me.lv_ht.View = System.Windows.Forms.View.Details
        '
        'gr_dphienco
        '
        Me.gr_dphienco.Controls.Add(Me.lv_khodp)
        Me.gr_dphienco.Controls.Add(Me.lb_dskhohienco)
        Me.gr_dphienco.Location = New System.Drawing.Point(3, 12)
        Me.gr_dphienco.Name = "gr_dphienco"
        Me.gr_dphienco.Size = New System.Drawing.Size(330, 619)
        Me.gr_dphienco.TabIndex = 8
        Me.gr_dphienco.TabStop = False
        Me.gr_dphienco.Text = "Đồng phục đã nhập kho"
        Me.gr_dphienco.Visible = False
        '
        'lv_khodp
        '
        Me.lv_khodp.FullRowSelect = True
        Me.lv_khodp.GridLines = True
        Me.lv_khodp.HideSelection = False
        Me.lv_khodp.Location = New System.Drawing.Point(6, 20)
        Me.lv_khodp.Name = "lv_khodp"
        Me.lv_khodp.Size = New System.Drawing.Size(318, 565)
        Me.lv_khodp.TabIndex = 0
        Me.lv_khodp.View = System.Windows.Forms.View.Details
        '
        'lb_dskhohienco
        '
        Me.lb_dskhohienco.Location = New System.Drawing.Point(6, 590)
        Me.lb_dskhohienco.Name = "lb_dskhohienco"
        Me.lb_dskhohienco.Size = New System.Drawing.Size(318, 20)
        Me.lb_dskhohienco.Text = ""
        '
        'gr_dsdp
        '
        Me.gr_dsdp.Controls.Add(Me.lv_id)
        Me.gr_dsdp.Controls.Add(Me.lb_totalid_dp)
        Me.gr_dsdp.Location = New System.Drawing.Point(863, 12)
        Me.gr_dsdp.Name = "gr_dsdp"
        Me.gr_dsdp.Size = New System.Drawing.Size(400, 619)
        Me.gr_dsdp.TabIndex = 9
        Me.gr_dsdp.TabStop = False
        Me.gr_dsdp.Text = "Danh sách đồng phục"
        '
        'lv_id
        '
        Me.lv_id.FullRowSelect = True
        Me.lv_id.GridLines = True
        Me.lv_id.HideSelection = False
        Me.lv_id.Location = New System.Drawing.Point(6, 20)
        Me.lv_id.Name = "lv_id"
        Me.lv_id.Size = New System.Drawing.Size(388, 565)
        Me.lv_id.TabIndex = 0
        Me.lv_id.View = System.Windows.Forms.View.Details
        '
        'lb_totalid_dp
        '
        Me.lb_totalid_dp.Location = New System.Drawing.Point(6, 590)
        Me.lb_totalid_dp.Name = "lb_totalid_dp"
        Me.lb_totalid_dp.Size = New System.Drawing.Size(388, 20)
        Me.lb_totalid_dp.Text = ""
        '
        'gr_caythumuc
        '
        Me.gr_caythumuc.Controls.Add(Me.tv_ds)
        Me.gr_caythumuc.Controls.Add(Me.btn_show_hide)
        Me.gr_caythumuc.Controls.Add(Me.btn_dschon)
        Me.gr_caythumuc.Controls.Add(Me.lb_soluongnhanvien)
        Me.gr_caythumuc.Controls.Add(Me.lv_ds)
        Me.gr_caythumuc.Location = New System.Drawing.Point(3, 12)
        Me.gr_caythumuc.Name = "gr_caythumuc"
        Me.gr_caythumuc.Size = New System.Drawing.Size(330, 619)
        Me.gr_caythumuc.TabIndex = 10
        Me.gr_caythumuc.TabStop = False
        Me.gr_caythumuc.Text = "Cây thư mục nhân viên"
        '
        'tv_ds
        '
        Me.tv_ds.Location = New System.Drawing.Point(6, 20)
        Me.tv_ds.Name = "tv_ds"
        Me.tv_ds.Size = New System.Drawing.Size(318, 380)
        Me.tv_ds.TabIndex = 0
        '
        'btn_show_hide
        '
        Me.btn_show_hide.Location = New System.Drawing.Point(6, 404)
        Me.btn_show_hide.Name = "btn_show_hide"
        Me.btn_show_hide.Size = New System.Drawing.Size(30, 26)
        Me.btn_show_hide.TabIndex = 1
        Me.btn_show_hide.Text = "±"
        '
        'btn_dschon
        '
        Me.btn_dschon.Location = New System.Drawing.Point(42, 404)
        Me.btn_dschon.Name = "btn_dschon"
        Me.btn_dschon.Size = New System.Drawing.Size(120, 26)
        Me.btn_dschon.TabIndex = 2
        Me.btn_dschon.Text = "Danh sách chọn"
        '
        'lb_soluongnhanvien
        '
        Me.lb_soluongnhanvien.Location = New System.Drawing.Point(168, 408)
        Me.lb_soluongnhanvien.Name = "lb_soluongnhanvien"
        Me.lb_soluongnhanvien.Size = New System.Drawing.Size(156, 20)
        Me.lb_soluongnhanvien.Text = ""
        '
        'lv_ds
        '
        Me.lv_ds.Columns.Add("Nhân viên đã chọn", 296)
        Me.lv_ds.FullRowSelect = True
        Me.lv_ds.GridLines = True
        Me.lv_ds.HideSelection = False
        Me.lv_ds.Location = New System.Drawing.Point(6, 434)
        Me.lv_ds.Name = "lv_ds"
        Me.lv_ds.Size = New System.Drawing.Size(318, 179)
        Me.lv_ds.TabIndex = 4
        Me.lv_ds.View = System.Windows.Forms.View.Details
        '
        'btn_report
        '
        Me.btn_report.Location = New System.Drawing.Point(9, 414)
        Me.btn_report.Name = "btn_report"
        Me.btn_report.Size = New System.Drawing.Size(102, 36)
        Me.btn_report.TabIndex = 11
        Me.btn_report.Text = "In báo cáo"
        '
        'Panel_control
        '
        Me.Panel_control.Controls.Add(Me.btn_khaibao)
        Me.Panel_control.Controls.Add(Me.btn_nhapkho)
        Me.Panel_control.Controls.Add(Me.btn_xuatkho)
        Me.Panel_control.Controls.Add(Me.btn_hoantra)
        Me.Panel_control.Controls.Add(Me.btn_back)
        Me.Panel_control.Location = New System.Drawing.Point(3, 178)
        Me.Panel_control.Name = "Panel_control"
        Me.Panel_control.Size = New System.Drawing.Size(114, 230)
        Me.Panel_control.TabIndex = 12
        '
        'btn_khaibao
        '
        Me.btn_khaibao.Location = New System.Drawing.Point(6, 6)
        Me.btn_khaibao.Name = "btn_khaibao"
        Me.btn_khaibao.Size = New System.Drawing.Size(102, 36)
        Me.btn_khaibao.TabIndex = 0
        Me.btn_khaibao.Text = "Khai báo"
        '
        'btn_nhapkho
        '
        Me.btn_nhapkho.Location = New System.Drawing.Point(6, 48)
        Me.btn_nhapkho.Name = "btn_nhapkho"
        Me.btn_nhapkho.Size = New System.Drawing.Size(102, 36)
        Me.btn_nhapkho.TabIndex = 1
        Me.btn_nhapkho.Text = "Nhập kho"
        '
        'btn_xuatkho
        '
        Me.btn_xuatkho.Location = New System.Drawing.Point(6, 90)
        Me.btn_xuatkho.Name = "btn_xuatkho"
        Me.btn_xuatkho.Size = New System.Drawing.Size(102, 36)
        Me.btn_xuatkho.TabIndex = 2
        Me.btn_xuatkho.Text = "Xuất kho"
        '
        'btn_hoantra
        '
        Me.btn_hoantra.Location = New System.Drawing.Point(6, 132)
        Me.btn_hoantra.Name = "btn_hoantra"
        Me.btn_hoantra.Size = New System.Drawing.Size(102, 36)
        Me.btn_hoantra.TabIndex = 3
        Me.btn_hoantra.Text = "Hoàn trả"
        '
        'btn_back
        '
        Me.btn_back.Location = New System.Drawing.Point(6, 186)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(102, 36)
        Me.btn_back.TabIndex = 4
        Me.btn_back.Text = "Quay lại"
        '
        'Group_UserInfo
        '
        Me.Group_UserInfo.Controls.Add(Me.img_UserInfo)
        Me.Group_UserInfo.Controls.Add(Me.Label_xinchaoban)
        Me.Group_UserInfo.Controls.Add(Me.txt_Userlogin)
        Me.Group_UserInfo.Controls.Add(Me.btn_changepass)
        Me.Group_UserInfo.Controls.Add(Me.btn_thoat)
        Me.Group_UserInfo.Location = New System.Drawing.Point(3, 3)
        Me.Group_UserInfo.Name = "Group_UserInfo"
        Me.Group_UserInfo.Size = New System.Drawing.Size(114, 170)
        Me.Group_UserInfo.TabIndex = 13
        Me.Group_UserInfo.TabStop = False
        Me.Group_UserInfo.Text = "Tài khoản"
        '
        'img_UserInfo
        '
        Me.img_UserInfo.Location = New System.Drawing.Point(32, 18)
        Me.img_UserInfo.Name = "img_UserInfo"
        Me.img_UserInfo.Size = New System.Drawing.Size(50, 50)
        Me.img_UserInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.img_UserInfo.TabStop = False
        '
        'Label_xinchaoban
        '
        Me.Label_xinchaoban.Location = New System.Drawing.Point(6, 72)
        Me.Label_xinchaoban.Name = "Label_xinchaoban"
        Me.Label_xinchaoban.Size = New System.Drawing.Size(102, 20)
        Me.Label_xinchaoban.Text = "Xin chào bạn"
        '
        'txt_Userlogin
        '
        Me.txt_Userlogin.Location = New System.Drawing.Point(6, 92)
        Me.txt_Userlogin.Name = "txt_Userlogin"
        Me.txt_Userlogin.Size = New System.Drawing.Size(102, 20)
        Me.txt_Userlogin.Text = ""
        '
        'btn_changepass
        '
        Me.btn_changepass.Location = New System.Drawing.Point(6, 112)
        Me.btn_changepass.Name = "btn_changepass"
        Me.btn_changepass.Size = New System.Drawing.Size(102, 24)
        Me.btn_changepass.TabIndex = 3
        Me.btn_changepass.Text = "Đổi mật khẩu"
        '
        'btn_thoat
        '
        Me.btn_thoat.Location = New System.Drawing.Point(6, 140)
        Me.btn_thoat.Name = "btn_thoat"
        Me.btn_thoat.Size = New System.Drawing.Size(102, 24)
        Me.btn_thoat.TabIndex = 4
        Me.btn_thoat.Text = "Đăng xuất"
        '
        'lb_footer
        '
        Me.lb_footer.Location = New System.Drawing.Point(0, 678)
        Me.lb_footer.Name = "lb_footer"
        Me.lb_footer.Size = New System.Drawing.Size(1390, 20)
        Me.lb_footer.Text = ""
        Me.lb_footer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'img_bg
        '
        Me.img_bg.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.img_bg.Location = New System.Drawing.Point(120, 0)
        Me.img_bg.Name = "img_bg"
        Me.img_bg.Size = New System.Drawing.Size(1270, 675)
        Me.img_bg.TabStop = False
        Me.Uniform_chuthich.SetToolTip(Me.btn_show_hide, "Hiện / ẩn cây thư mục")
        '
        'UniForm
        '
        Me.ClientSize = New System.Drawing.Size(1390, 700)
        Me.Controls.Add(Me.lv_timkiem)
        Me.Controls.Add(Me.zlich)
        Me.Controls.Add(Me.Panel_Title)
        Me.Controls.Add(Me.Panel_hoantra)
        Me.Controls.Add(Me.Panel_xuatkho)
        Me.Controls.Add(Me.Panel_nhapkho)
        Me.Controls.Add(Me.Panel_khaibao)
        Me.Controls.Add(Me.gr_xuatkho)
        Me.Controls.Add(Me.gr_dphienco)
        Me.Controls.Add(Me.gr_dsdp)
        Me.Controls.Add(Me.gr_caythumuc)
        Me.Controls.Add(Me.btn_report)
        Me.Controls.Add(Me.Panel_control)
        Me.Controls.Add(Me.Group_UserInfo)
        Me.Controls.Add(Me.lb_footer)
        Me.Controls.Add(Me.img_bg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "UniForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RalreMex - Quản lý đồng phục"
        Me.Group_UserInfo.ResumeLayout(False)
        Me.Group_UserInfo.PerformLayout()
        Me.Panel_control.ResumeLayout(False)
        Me.gr_caythumuc.ResumeLayout(False)
        Me.gr_caythumuc.PerformLayout()
        Me.gr_dsdp.ResumeLayout(False)
        Me.gr_dsdp.PerformLayout()
        Me.gr_dphienco.ResumeLayout(False)
        Me.gr_dphienco.PerformLayout()
        Me.gr_xuatkho.ResumeLayout(False)
        Me.gr_xuatkho.PerformLayout()
        Me.gr_size_kb.ResumeLayout(False)
        Me.gr_size_kb.PerformLayout()
        Me.Panel_khaibao.ResumeLayout(False)
        Me.Panel_khaibao.PerformLayout()
        Me.gr_size.ResumeLayout(False)
        Me.gr_size.PerformLayout()
        Me.Panel_nhapkho.ResumeLayout(False)
        Me.Panel_nhapkho.PerformLayout()
        Me.gr_size_xk.ResumeLayout(False)
        Me.gr_size_xk.PerformLayout()
        Me.Panel_xuatkho.ResumeLayout(False)
        Me.Panel_xuatkho.PerformLayout()
        Me.gr_size_ht.ResumeLayout(False)
        Me.gr_size_ht.PerformLayout()
        Me.Panel_hoantra.ResumeLayout(False)
        Me.Panel_hoantra.PerformLayout()
        Me.Panel_Title.ResumeLayout(False)
        Me.Panel_Title.PerformLayout()
        CType(Me.img_UserInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_bg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
