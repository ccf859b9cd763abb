Partial Class Family
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Family))
        Me.img_bg = New System.Windows.Forms.PictureBox()
        Me.Group_Infonhanvien = New System.Windows.Forms.GroupBox()
        Me.cb_editfamily = New System.Windows.Forms.CheckBox()
        Me.cb_nvchuho = New System.Windows.Forms.CheckBox()
        Me.txt_masonv = New System.Windows.Forms.TextBox()
        Me.Label_masonv = New System.Windows.Forms.Label()
        Me.txt_hovaten = New System.Windows.Forms.TextBox()
        Me.Label_hoten = New System.Windows.Forms.Label()
        Me.Group_ch = New System.Windows.Forms.GroupBox()
        Me.txt_noithuongtru = New System.Windows.Forms.TextBox()
        Me.Label_noithuongtru = New System.Windows.Forms.Label()
        Me.txt_quequan_ch = New System.Windows.Forms.TextBox()
        Me.Label_quequan_ch = New System.Windows.Forms.Label()
        Me.txt_cmnd_ch = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_ch = New System.Windows.Forms.Label()
        Me.Labe_gioitinh_ch = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_ch = New System.Windows.Forms.Panel()
        Me.Radio_nu_ch = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_ch = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_ch = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_ch = New System.Windows.Forms.MaskedTextBox()
        Me.txt_mahokhau = New System.Windows.Forms.TextBox()
        Me.Label_masohokhau = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_ch = New System.Windows.Forms.Label()
        Me.txt_hovaten_ch = New System.Windows.Forms.TextBox()
        Me.Label_hoten_ch = New System.Windows.Forms.Label()
        Me.Group_quanhe_1 = New System.Windows.Forms.GroupBox()
        Me.cb_quanhe_1 = New System.Windows.Forms.ComboBox()
        Me.txt_quequan_1 = New System.Windows.Forms.TextBox()
        Me.Label_quequan1 = New System.Windows.Forms.Label()
        Me.txt_cmnd_1 = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_1 = New System.Windows.Forms.Label()
        Me.Label_gioitinh_1 = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_1 = New System.Windows.Forms.Panel()
        Me.Radio_nu_1 = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_1 = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_1 = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_quanhe_1 = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_1 = New System.Windows.Forms.Label()
        Me.txt_hovaten_1 = New System.Windows.Forms.TextBox()
        Me.Label_hovaten_1 = New System.Windows.Forms.Label()
        Me.txt_gioitinh_1 = New System.Windows.Forms.TextBox()
        Me.txt_gioitinh_ch = New System.Windows.Forms.TextBox()
        Me.Group_quanhe_2 = New System.Windows.Forms.GroupBox()
        Me.cb_quanhe_2 = New System.Windows.Forms.ComboBox()
        Me.txt_quequan_2 = New System.Windows.Forms.TextBox()
        Me.Label_quequan_2 = New System.Windows.Forms.Label()
        Me.txt_cmnd_2 = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_2 = New System.Windows.Forms.Label()
        Me.Label_gioitinh_2 = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_2 = New System.Windows.Forms.Panel()
        Me.Radio_nu_2 = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_2 = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_2 = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_quanhe_2 = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_2 = New System.Windows.Forms.Label()
        Me.txt_hovaten_2 = New System.Windows.Forms.TextBox()
        Me.Label_hovaten_2 = New System.Windows.Forms.Label()
        Me.Group_quanhe_3 = New System.Windows.Forms.GroupBox()
        Me.cb_quanhe_3 = New System.Windows.Forms.ComboBox()
        Me.txt_quequan_3 = New System.Windows.Forms.TextBox()
        Me.Label_quequan_3 = New System.Windows.Forms.Label()
        Me.txt_cmnd_3 = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_3 = New System.Windows.Forms.Label()
        Me.Label_gioitinh_3 = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_3 = New System.Windows.Forms.Panel()
        Me.Radio_nu_3 = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_3 = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_3 = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_3 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_quanhe_3 = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_3 = New System.Windows.Forms.Label()
        Me.txt_hovaten_3 = New System.Windows.Forms.TextBox()
        Me.Label_hovaten_3 = New System.Windows.Forms.Label()
        Me.txt_gioitinh_2 = New System.Windows.Forms.TextBox()
        Me.Group_quanhe_4 = New System.Windows.Forms.GroupBox()
        Me.cb_quanhe_4 = New System.Windows.Forms.ComboBox()
        Me.txt_quequan_4 = New System.Windows.Forms.TextBox()
        Me.Label_quequan_4 = New System.Windows.Forms.Label()
        Me.txt_cmnd_4 = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_4 = New System.Windows.Forms.Label()
        Me.Label_gioitinh_4 = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_4 = New System.Windows.Forms.Panel()
        Me.Radio_nu_4 = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_4 = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_4 = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_4 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_quanhe_4 = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_4 = New System.Windows.Forms.Label()
        Me.txt_hovaten_4 = New System.Windows.Forms.TextBox()
        Me.Label_hovaten_4 = New System.Windows.Forms.Label()
        Me.Group_quanhe_5 = New System.Windows.Forms.GroupBox()
        Me.cb_quanhe_5 = New System.Windows.Forms.ComboBox()
        Me.txt_quequan_5 = New System.Windows.Forms.TextBox()
        Me.Label_quequan_5 = New System.Windows.Forms.Label()
        Me.txt_cmnd_5 = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_5 = New System.Windows.Forms.Label()
        Me.Label_gioitinh_5 = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_5 = New System.Windows.Forms.Panel()
        Me.Radio_nu_5 = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_5 = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_5 = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_5 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_quanhe_5 = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_5 = New System.Windows.Forms.Label()
        Me.txt_hovaten_5 = New System.Windows.Forms.TextBox()
        Me.Label_hovaten_5 = New System.Windows.Forms.Label()
        Me.btn_prenvious = New System.Windows.Forms.Button()
        Me.btn_next = New System.Windows.Forms.Button()
        Me.Label_page = New System.Windows.Forms.Label()
        Me.Group_quanhe_6 = New System.Windows.Forms.GroupBox()
        Me.cb_quanhe_6 = New System.Windows.Forms.ComboBox()
        Me.txt_quequan_6 = New System.Windows.Forms.TextBox()
        Me.Label_quequan_6 = New System.Windows.Forms.Label()
        Me.txt_cmnd_6 = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_6 = New System.Windows.Forms.Label()
        Me.Label_gioitinh_6 = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_6 = New System.Windows.Forms.Panel()
        Me.Radio_nu_6 = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_6 = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_6 = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_6 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_quanhe_6 = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_6 = New System.Windows.Forms.Label()
        Me.txt_hovaten_6 = New System.Windows.Forms.TextBox()
        Me.Label_hovaten_6 = New System.Windows.Forms.Label()
        Me.txt_gioitinh_3 = New System.Windows.Forms.TextBox()
        Me.txt_gioitinh_4 = New System.Windows.Forms.TextBox()
        Me.txt_gioitinh_5 = New System.Windows.Forms.TextBox()
        Me.txt_gioitinh_6 = New System.Windows.Forms.TextBox()
        Me.txt_gioitinh_7 = New System.Windows.Forms.TextBox()
        Me.txt_gioitinh_8 = New System.Windows.Forms.TextBox()
        Me.txt_gioitinh_9 = New System.Windows.Forms.TextBox()
        Me.txt_gioitinh_10 = New System.Windows.Forms.TextBox()
        Me.Group_quanhe_7 = New System.Windows.Forms.GroupBox()
        Me.cb_quanhe_7 = New System.Windows.Forms.ComboBox()
        Me.txt_quequan_7 = New System.Windows.Forms.TextBox()
        Me.Label_quequan_7 = New System.Windows.Forms.Label()
        Me.txt_cmnd_7 = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_7 = New System.Windows.Forms.Label()
        Me.Label_gioitinh_7 = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_7 = New System.Windows.Forms.Panel()
        Me.Radio_nu_7 = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_7 = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_7 = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_7 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_quanhe_7 = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_7 = New System.Windows.Forms.Label()
        Me.txt_hovaten_7 = New System.Windows.Forms.TextBox()
        Me.Label_hovaten_7 = New System.Windows.Forms.Label()
        Me.Group_quanhe_8 = New System.Windows.Forms.GroupBox()
        Me.cb_quanhe_8 = New System.Windows.Forms.ComboBox()
        Me.txt_quequan_8 = New System.Windows.Forms.TextBox()
        Me.Label_quequan_8 = New System.Windows.Forms.Label()
        Me.txt_cmnd_8 = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_8 = New System.Windows.Forms.Label()
        Me.Label_gioitinh_8 = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_8 = New System.Windows.Forms.Panel()
        Me.Radio_nu_8 = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_8 = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_8 = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_8 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_quanhe_8 = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_8 = New System.Windows.Forms.Label()
        Me.txt_hovaten_8 = New System.Windows.Forms.TextBox()
        Me.Label_hovaten_8 = New System.Windows.Forms.Label()
        Me.Group_quanhe_9 = New System.Windows.Forms.GroupBox()
        Me.cb_quanhe_9 = New System.Windows.Forms.ComboBox()
        Me.txt_quequan_9 = New System.Windows.Forms.TextBox()
        Me.Label_quequan_9 = New System.Windows.Forms.Label()
        Me.txt_cmnd_9 = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_9 = New System.Windows.Forms.Label()
        Me.Label_gioitinh_9 = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_9 = New System.Windows.Forms.Panel()
        Me.Radio_nu_9 = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_9 = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_9 = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_9 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_quanhe_9 = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_9 = New System.Windows.Forms.Label()
        Me.txt_hovaten_9 = New System.Windows.Forms.TextBox()
        Me.Label_hovaten_9 = New System.Windows.Forms.Label()
        Me.Group_quanhe_10 = New System.Windows.Forms.GroupBox()
        Me.cb_quanhe_10 = New System.Windows.Forms.ComboBox()
        Me.txt_quequan_10 = New System.Windows.Forms.TextBox()
        Me.Label_quequan_10 = New System.Windows.Forms.Label()
        Me.txt_cmnd_10 = New System.Windows.Forms.TextBox()
        Me.Label_cmnd_10 = New System.Windows.Forms.Label()
        Me.Label_gioitinh_10 = New System.Windows.Forms.Label()
        Me.Panel_gioitinh_10 = New System.Windows.Forms.Panel()
        Me.Radio_nu_10 = New System.Windows.Forms.RadioButton()
        Me.Radio_nam_10 = New System.Windows.Forms.RadioButton()
        Me.btn_lich_ns_10 = New System.Windows.Forms.Button()
        Me.txt_ngaysinh_10 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_quanhe_10 = New System.Windows.Forms.Label()
        Me.Label_ngaysinh_10 = New System.Windows.Forms.Label()
        Me.txt_hovaten_10 = New System.Windows.Forms.TextBox()
        Me.Label_hovaten_10 = New System.Windows.Forms.Label()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.lich = New System.Windows.Forms.MonthCalendar()
        Me.btn_reset = New System.Windows.Forms.Button()
        CType(Me.img_bg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Infonhanvien.SuspendLayout()
        Me.Group_ch.SuspendLayout()
        Me.Panel_gioitinh_ch.SuspendLayout()
        Me.Group_quanhe_1.SuspendLayout()
        Me.Panel_gioitinh_1.SuspendLayout()
        Me.Group_quanhe_2.SuspendLayout()
        Me.Panel_gioitinh_2.SuspendLayout()
        Me.Group_quanhe_3.SuspendLayout()
        Me.Panel_gioitinh_3.SuspendLayout()
        Me.Group_quanhe_4.SuspendLayout()
        Me.Panel_gioitinh_4.SuspendLayout()
        Me.Group_quanhe_5.SuspendLayout()
        Me.Panel_gioitinh_5.SuspendLayout()
        Me.Group_quanhe_6.SuspendLayout()
        Me.Panel_gioitinh_6.SuspendLayout()
        Me.Group_quanhe_7.SuspendLayout()
        Me.Panel_gioitinh_7.SuspendLayout()
        Me.Group_quanhe_8.SuspendLayout()
        Me.Panel_gioitinh_8.SuspendLayout()
        Me.Group_quanhe_9.SuspendLayout()
        Me.Panel_gioitinh_9.SuspendLayout()
        Me.Group_quanhe_10.SuspendLayout()
        Me.Panel_gioitinh_10.SuspendLayout()
        Me.SuspendLayout()
        '
        'img_bg
        '
        Me.img_bg.Location = New System.Drawing.Point(0, 0)
        Me.img_bg.Margin = New System.Windows.Forms.Padding(4)
        Me.img_bg.Name = "img_bg"
        Me.img_bg.Size = New System.Drawing.Size(1153, 851)
        Me.img_bg.TabIndex = 0
        Me.img_bg.TabStop = False
        '
        'Group_Infonhanvien
        '
        Me.Group_Infonhanvien.Controls.Add(Me.cb_editfamily)
        Me.Group_Infonhanvien.Controls.Add(Me.cb_nvchuho)
        Me.Group_Infonhanvien.Controls.Add(Me.txt_masonv)
        Me.Group_Infonhanvien.Controls.Add(Me.Label_masonv)
        Me.Group_Infonhanvien.Controls.Add(Me.txt_hovaten)
        Me.Group_Infonhanvien.Controls.Add(Me.Label_hoten)
        Me.Group_Infonhanvien.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Infonhanvien.ForeColor = System.Drawing.Color.Green
        Me.Group_Infonhanvien.Location = New System.Drawing.Point(18, 18)
        Me.Group_Infonhanvien.Margin = New System.Windows.Forms.Padding(4)
        Me.Group_Infonhanvien.Name = "Group_Infonhanvien"
        Me.Group_Infonhanvien.Padding = New System.Windows.Forms.Padding(4)
        Me.Group_Infonhanvien.Size = New System.Drawing.Size(1118, 95)
        Me.Group_Infonhanvien.TabIndex = 1
        Me.Group_Infonhanvien.TabStop = False
        Me.Group_Infonhanvien.Text = "THÔNG TIN NHÂN VIÊN"
        '
        'cb_editfamily
        '
        Me.cb_editfamily.AutoSize = True
        Me.cb_editfamily.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_editfamily.ForeColor = System.Drawing.Color.Blue
        Me.cb_editfamily.Location = New System.Drawing.Point(1010, 0)
        Me.cb_editfamily.Name = "cb_editfamily"
        Me.cb_editfamily.Size = New System.Drawing.Size(108, 23)
        Me.cb_editfamily.TabIndex = 5
        Me.cb_editfamily.Text = "Sửa thông tin"
        Me.cb_editfamily.UseVisualStyleBackColor = True
        '
        'cb_nvchuho
        '
        Me.cb_nvchuho.AutoSize = True
        Me.cb_nvchuho.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_nvchuho.Location = New System.Drawing.Point(512, 30)
        Me.cb_nvchuho.Name = "cb_nvchuho"
        Me.cb_nvchuho.Size = New System.Drawing.Size(147, 23)
        Me.cb_nvchuho.TabIndex = 4
        Me.cb_nvchuho.Text = "Nhân viên là chủ hộ"
        Me.cb_nvchuho.UseVisualStyleBackColor = True
        '
        'txt_masonv
        '
        Me.txt_masonv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_masonv.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_masonv.Location = New System.Drawing.Point(837, 27)
        Me.txt_masonv.Name = "txt_masonv"
        Me.txt_masonv.Size = New System.Drawing.Size(159, 26)
        Me.txt_masonv.TabIndex = 3
        '
        'Label_masonv
        '
        Me.Label_masonv.BackColor = System.Drawing.Color.Silver
        Me.Label_masonv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_masonv.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_masonv.Location = New System.Drawing.Point(744, 27)
        Me.Label_masonv.Name = "Label_masonv"
        Me.Label_masonv.Size = New System.Drawing.Size(87, 26)
        Me.Label_masonv.TabIndex = 2
        Me.Label_masonv.Text = "Mã số NV"
        Me.Label_masonv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten
        '
        Me.txt_hovaten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_hovaten.Location = New System.Drawing.Point(275, 27)
        Me.txt_hovaten.Name = "txt_hovaten"
        Me.txt_hovaten.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten.TabIndex = 1
        '
        'Label_hoten
        '
        Me.Label_hoten.BackColor = System.Drawing.Color.Silver
        Me.Label_hoten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hoten.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hoten.Location = New System.Drawing.Point(182, 27)
        Me.Label_hoten.Name = "Label_hoten"
        Me.Label_hoten.Size = New System.Drawing.Size(87, 26)
        Me.Label_hoten.TabIndex = 0
        Me.Label_hoten.Text = "Họ và tên"
        Me.Label_hoten.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Group_ch
        '
        Me.Group_ch.Controls.Add(Me.txt_noithuongtru)
        Me.Group_ch.Controls.Add(Me.Label_noithuongtru)
        Me.Group_ch.Controls.Add(Me.txt_quequan_ch)
        Me.Group_ch.Controls.Add(Me.Label_quequan_ch)
        Me.Group_ch.Controls.Add(Me.txt_cmnd_ch)
        Me.Group_ch.Controls.Add(Me.Label_cmnd_ch)
        Me.Group_ch.Controls.Add(Me.Labe_gioitinh_ch)
        Me.Group_ch.Controls.Add(Me.Panel_gioitinh_ch)
        Me.Group_ch.Controls.Add(Me.btn_lich_ns_ch)
        Me.Group_ch.Controls.Add(Me.txt_ngaysinh_ch)
        Me.Group_ch.Controls.Add(Me.txt_mahokhau)
        Me.Group_ch.Controls.Add(Me.Label_masohokhau)
        Me.Group_ch.Controls.Add(Me.Label_ngaysinh_ch)
        Me.Group_ch.Controls.Add(Me.txt_hovaten_ch)
        Me.Group_ch.Controls.Add(Me.Label_hoten_ch)
        Me.Group_ch.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_ch.Location = New System.Drawing.Point(18, 124)
        Me.Group_ch.Name = "Group_ch"
        Me.Group_ch.Size = New System.Drawing.Size(556, 196)
        Me.Group_ch.TabIndex = 2
        Me.Group_ch.TabStop = False
        Me.Group_ch.Text = "THÔNG TIN CHỦ HỘ"
        '
        'txt_noithuongtru
        '
        Me.txt_noithuongtru.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_noithuongtru.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_noithuongtru.Location = New System.Drawing.Point(379, 21)
        Me.txt_noithuongtru.Name = "txt_noithuongtru"
        Me.txt_noithuongtru.Size = New System.Drawing.Size(159, 26)
        Me.txt_noithuongtru.TabIndex = 65
        '
        'Label_noithuongtru
        '
        Me.Label_noithuongtru.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_noithuongtru.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_noithuongtru.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_noithuongtru.Location = New System.Drawing.Point(286, 21)
        Me.Label_noithuongtru.Name = "Label_noithuongtru"
        Me.Label_noithuongtru.Size = New System.Drawing.Size(87, 26)
        Me.Label_noithuongtru.TabIndex = 64
        Me.Label_noithuongtru.Text = "Thường trú"
        Me.Label_noithuongtru.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_quequan_ch
        '
        Me.txt_quequan_ch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_ch.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_ch.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_ch.Name = "txt_quequan_ch"
        Me.txt_quequan_ch.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_ch.TabIndex = 63
        '
        'Label_quequan_ch
        '
        Me.Label_quequan_ch.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan_ch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan_ch.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan_ch.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan_ch.Name = "Label_quequan_ch"
        Me.Label_quequan_ch.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan_ch.TabIndex = 62
        Me.Label_quequan_ch.Text = "Quê quán"
        Me.Label_quequan_ch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_ch
        '
        Me.txt_cmnd_ch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_ch.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_ch.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_ch.Name = "txt_cmnd_ch"
        Me.txt_cmnd_ch.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_ch.TabIndex = 61
        '
        'Label_cmnd_ch
        '
        Me.Label_cmnd_ch.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_ch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_ch.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_ch.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_ch.Name = "Label_cmnd_ch"
        Me.Label_cmnd_ch.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_ch.TabIndex = 60
        Me.Label_cmnd_ch.Text = "CMND"
        Me.Label_cmnd_ch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Labe_gioitinh_ch
        '
        Me.Labe_gioitinh_ch.BackColor = System.Drawing.Color.Silver
        Me.Labe_gioitinh_ch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Labe_gioitinh_ch.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labe_gioitinh_ch.Location = New System.Drawing.Point(286, 60)
        Me.Labe_gioitinh_ch.Name = "Labe_gioitinh_ch"
        Me.Labe_gioitinh_ch.Size = New System.Drawing.Size(87, 26)
        Me.Labe_gioitinh_ch.TabIndex = 59
        Me.Labe_gioitinh_ch.Text = "Giới tính"
        Me.Labe_gioitinh_ch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_ch
        '
        Me.Panel_gioitinh_ch.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_ch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_ch.Controls.Add(Me.Radio_nu_ch)
        Me.Panel_gioitinh_ch.Controls.Add(Me.Radio_nam_ch)
        Me.Panel_gioitinh_ch.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_ch.Name = "Panel_gioitinh_ch"
        Me.Panel_gioitinh_ch.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_ch.TabIndex = 58
        '
        'Radio_nu_ch
        '
        Me.Radio_nu_ch.AutoSize = True
        Me.Radio_nu_ch.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_ch.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_ch.Name = "Radio_nu_ch"
        Me.Radio_nu_ch.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_ch.TabIndex = 12
        Me.Radio_nu_ch.TabStop = True
        Me.Radio_nu_ch.Text = "Nữ"
        Me.Radio_nu_ch.UseVisualStyleBackColor = True
        '
        'Radio_nam_ch
        '
        Me.Radio_nam_ch.AutoSize = True
        Me.Radio_nam_ch.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_ch.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_ch.Name = "Radio_nam_ch"
        Me.Radio_nam_ch.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_ch.TabIndex = 11
        Me.Radio_nam_ch.TabStop = True
        Me.Radio_nam_ch.Text = "Nam"
        Me.Radio_nam_ch.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_ch
        '
        Me.btn_lich_ns_ch.AutoSize = True
        Me.btn_lich_ns_ch.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_ch.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_ch.Name = "btn_lich_ns_ch"
        Me.btn_lich_ns_ch.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_ch.TabIndex = 57
        Me.btn_lich_ns_ch.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_ch
        '
        Me.txt_ngaysinh_ch.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_ch.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_ch.Mask = "00/00/0000"
        Me.txt_ngaysinh_ch.Name = "txt_ngaysinh_ch"
        Me.txt_ngaysinh_ch.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_ch.TabIndex = 56
        Me.txt_ngaysinh_ch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_ch.ValidatingType = GetType(Date)
        '
        'txt_mahokhau
        '
        Me.txt_mahokhau.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mahokhau.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_mahokhau.Location = New System.Drawing.Point(110, 21)
        Me.txt_mahokhau.Name = "txt_mahokhau"
        Me.txt_mahokhau.Size = New System.Drawing.Size(159, 26)
        Me.txt_mahokhau.TabIndex = 9
        '
        'Label_masohokhau
        '
        Me.Label_masohokhau.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_masohokhau.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_masohokhau.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_masohokhau.Location = New System.Drawing.Point(19, 21)
        Me.Label_masohokhau.Name = "Label_masohokhau"
        Me.Label_masohokhau.Size = New System.Drawing.Size(87, 26)
        Me.Label_masohokhau.TabIndex = 8
        Me.Label_masohokhau.Text = "Mã hộ"
        Me.Label_masohokhau.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_ch
        '
        Me.Label_ngaysinh_ch.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_ch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_ch.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_ch.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_ch.Name = "Label_ngaysinh_ch"
        Me.Label_ngaysinh_ch.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_ch.TabIndex = 7
        Me.Label_ngaysinh_ch.Text = "Ngày sinh"
        Me.Label_ngaysinh_ch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_ch
        '
        Me.txt_hovaten_ch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_ch.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_ch.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_ch.Name = "txt_hovaten_ch"
        Me.txt_hovaten_ch.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_ch.TabIndex = 6
        '
        'Label_hoten_ch
        '
        Me.Label_hoten_ch.BackColor = System.Drawing.Color.Silver
        Me.Label_hoten_ch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hoten_ch.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hoten_ch.Location = New System.Drawing.Point(19, 60)
        Me.Label_hoten_ch.Name = "Label_hoten_ch"
        Me.Label_hoten_ch.Size = New System.Drawing.Size(87, 26)
        Me.Label_hoten_ch.TabIndex = 5
        Me.Label_hoten_ch.Text = "Họ và tên"
        Me.Label_hoten_ch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Group_quanhe_1
        '
        Me.Group_quanhe_1.Controls.Add(Me.cb_quanhe_1)
        Me.Group_quanhe_1.Controls.Add(Me.txt_quequan_1)
        Me.Group_quanhe_1.Controls.Add(Me.Label_quequan1)
        Me.Group_quanhe_1.Controls.Add(Me.txt_cmnd_1)
        Me.Group_quanhe_1.Controls.Add(Me.Label_cmnd_1)
        Me.Group_quanhe_1.Controls.Add(Me.Label_gioitinh_1)
        Me.Group_quanhe_1.Controls.Add(Me.Panel_gioitinh_1)
        Me.Group_quanhe_1.Controls.Add(Me.btn_lich_ns_1)
        Me.Group_quanhe_1.Controls.Add(Me.txt_ngaysinh_1)
        Me.Group_quanhe_1.Controls.Add(Me.Label_quanhe_1)
        Me.Group_quanhe_1.Controls.Add(Me.Label_ngaysinh_1)
        Me.Group_quanhe_1.Controls.Add(Me.txt_hovaten_1)
        Me.Group_quanhe_1.Controls.Add(Me.Label_hovaten_1)
        Me.Group_quanhe_1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_quanhe_1.Location = New System.Drawing.Point(18, 326)
        Me.Group_quanhe_1.Name = "Group_quanhe_1"
        Me.Group_quanhe_1.Size = New System.Drawing.Size(556, 196)
        Me.Group_quanhe_1.TabIndex = 64
        Me.Group_quanhe_1.TabStop = False
        Me.Group_quanhe_1.Text = "THÔNG TIN QUAN HỆ 1"
        '
        'cb_quanhe_1
        '
        Me.cb_quanhe_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_quanhe_1.FormattingEnabled = True
        Me.cb_quanhe_1.Location = New System.Drawing.Point(275, 20)
        Me.cb_quanhe_1.Name = "cb_quanhe_1"
        Me.cb_quanhe_1.Size = New System.Drawing.Size(159, 27)
        Me.cb_quanhe_1.TabIndex = 64
        '
        'txt_quequan_1
        '
        Me.txt_quequan_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_1.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_1.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_1.Name = "txt_quequan_1"
        Me.txt_quequan_1.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_1.TabIndex = 63
        '
        'Label_quequan1
        '
        Me.Label_quequan1.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan1.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan1.Name = "Label_quequan1"
        Me.Label_quequan1.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan1.TabIndex = 62
        Me.Label_quequan1.Text = "Quê quán"
        Me.Label_quequan1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_1
        '
        Me.txt_cmnd_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_1.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_1.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_1.Name = "txt_cmnd_1"
        Me.txt_cmnd_1.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_1.TabIndex = 61
        '
        'Label_cmnd_1
        '
        Me.Label_cmnd_1.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_1.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_1.Name = "Label_cmnd_1"
        Me.Label_cmnd_1.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_1.TabIndex = 60
        Me.Label_cmnd_1.Text = "CMND"
        Me.Label_cmnd_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_gioitinh_1
        '
        Me.Label_gioitinh_1.BackColor = System.Drawing.Color.Silver
        Me.Label_gioitinh_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_gioitinh_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gioitinh_1.Location = New System.Drawing.Point(286, 60)
        Me.Label_gioitinh_1.Name = "Label_gioitinh_1"
        Me.Label_gioitinh_1.Size = New System.Drawing.Size(87, 26)
        Me.Label_gioitinh_1.TabIndex = 59
        Me.Label_gioitinh_1.Text = "Giới tính"
        Me.Label_gioitinh_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_1
        '
        Me.Panel_gioitinh_1.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_1.Controls.Add(Me.Radio_nu_1)
        Me.Panel_gioitinh_1.Controls.Add(Me.Radio_nam_1)
        Me.Panel_gioitinh_1.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_1.Name = "Panel_gioitinh_1"
        Me.Panel_gioitinh_1.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_1.TabIndex = 58
        '
        'Radio_nu_1
        '
        Me.Radio_nu_1.AutoSize = True
        Me.Radio_nu_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_1.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_1.Name = "Radio_nu_1"
        Me.Radio_nu_1.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_1.TabIndex = 12
        Me.Radio_nu_1.TabStop = True
        Me.Radio_nu_1.Text = "Nữ"
        Me.Radio_nu_1.UseVisualStyleBackColor = True
        '
        'Radio_nam_1
        '
        Me.Radio_nam_1.AutoSize = True
        Me.Radio_nam_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_1.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_1.Name = "Radio_nam_1"
        Me.Radio_nam_1.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_1.TabIndex = 11
        Me.Radio_nam_1.TabStop = True
        Me.Radio_nam_1.Text = "Nam"
        Me.Radio_nam_1.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_1
        '
        Me.btn_lich_ns_1.AutoSize = True
        Me.btn_lich_ns_1.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_1.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_1.Name = "btn_lich_ns_1"
        Me.btn_lich_ns_1.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_1.TabIndex = 57
        Me.btn_lich_ns_1.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_1
        '
        Me.txt_ngaysinh_1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_1.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_1.Mask = "00/00/0000"
        Me.txt_ngaysinh_1.Name = "txt_ngaysinh_1"
        Me.txt_ngaysinh_1.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_1.TabIndex = 56
        Me.txt_ngaysinh_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_1.ValidatingType = GetType(Date)
        '
        'Label_quanhe_1
        '
        Me.Label_quanhe_1.BackColor = System.Drawing.Color.Silver
        Me.Label_quanhe_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quanhe_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quanhe_1.Location = New System.Drawing.Point(182, 21)
        Me.Label_quanhe_1.Name = "Label_quanhe_1"
        Me.Label_quanhe_1.Size = New System.Drawing.Size(87, 26)
        Me.Label_quanhe_1.TabIndex = 8
        Me.Label_quanhe_1.Text = "Quan hệ"
        Me.Label_quanhe_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_1
        '
        Me.Label_ngaysinh_1.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_1.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_1.Name = "Label_ngaysinh_1"
        Me.Label_ngaysinh_1.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_1.TabIndex = 7
        Me.Label_ngaysinh_1.Text = "Ngày sinh"
        Me.Label_ngaysinh_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_1
        '
        Me.txt_hovaten_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_1.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_1.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_1.Name = "txt_hovaten_1"
        Me.txt_hovaten_1.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_1.TabIndex = 6
        '
        'Label_hovaten_1
        '
        Me.Label_hovaten_1.BackColor = System.Drawing.Color.Silver
        Me.Label_hovaten_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hovaten_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hovaten_1.Location = New System.Drawing.Point(19, 60)
        Me.Label_hovaten_1.Name = "Label_hovaten_1"
        Me.Label_hovaten_1.Size = New System.Drawing.Size(87, 26)
        Me.Label_hovaten_1.TabIndex = 5
        Me.Label_hovaten_1.Text = "Họ và tên"
        Me.Label_hovaten_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_gioitinh_1
        '
        Me.txt_gioitinh_1.Location = New System.Drawing.Point(1207, 12)
        Me.txt_gioitinh_1.Name = "txt_gioitinh_1"
        Me.txt_gioitinh_1.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_1.TabIndex = 65
        Me.txt_gioitinh_1.Visible = False
        '
        'txt_gioitinh_ch
        '
        Me.txt_gioitinh_ch.Location = New System.Drawing.Point(1171, 12)
        Me.txt_gioitinh_ch.Name = "txt_gioitinh_ch"
        Me.txt_gioitinh_ch.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_ch.TabIndex = 66
        Me.txt_gioitinh_ch.Visible = False
        '
        'Group_quanhe_2
        '
        Me.Group_quanhe_2.Controls.Add(Me.cb_quanhe_2)
        Me.Group_quanhe_2.Controls.Add(Me.txt_quequan_2)
        Me.Group_quanhe_2.Controls.Add(Me.Label_quequan_2)
        Me.Group_quanhe_2.Controls.Add(Me.txt_cmnd_2)
        Me.Group_quanhe_2.Controls.Add(Me.Label_cmnd_2)
        Me.Group_quanhe_2.Controls.Add(Me.Label_gioitinh_2)
        Me.Group_quanhe_2.Controls.Add(Me.Panel_gioitinh_2)
        Me.Group_quanhe_2.Controls.Add(Me.btn_lich_ns_2)
        Me.Group_quanhe_2.Controls.Add(Me.txt_ngaysinh_2)
        Me.Group_quanhe_2.Controls.Add(Me.Label_quanhe_2)
        Me.Group_quanhe_2.Controls.Add(Me.Label_ngaysinh_2)
        Me.Group_quanhe_2.Controls.Add(Me.txt_hovaten_2)
        Me.Group_quanhe_2.Controls.Add(Me.Label_hovaten_2)
        Me.Group_quanhe_2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_quanhe_2.Location = New System.Drawing.Point(18, 535)
        Me.Group_quanhe_2.Name = "Group_quanhe_2"
        Me.Group_quanhe_2.Size = New System.Drawing.Size(556, 196)
        Me.Group_quanhe_2.TabIndex = 65
        Me.Group_quanhe_2.TabStop = False
        Me.Group_quanhe_2.Text = "THÔNG TIN QUAN HỆ 2"
        '
        'cb_quanhe_2
        '
        Me.cb_quanhe_2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_quanhe_2.FormattingEnabled = True
        Me.cb_quanhe_2.Location = New System.Drawing.Point(275, 20)
        Me.cb_quanhe_2.Name = "cb_quanhe_2"
        Me.cb_quanhe_2.Size = New System.Drawing.Size(159, 27)
        Me.cb_quanhe_2.TabIndex = 64
        '
        'txt_quequan_2
        '
        Me.txt_quequan_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_2.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_2.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_2.Name = "txt_quequan_2"
        Me.txt_quequan_2.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_2.TabIndex = 63
        '
        'Label_quequan_2
        '
        Me.Label_quequan_2.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan_2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan_2.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan_2.Name = "Label_quequan_2"
        Me.Label_quequan_2.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan_2.TabIndex = 62
        Me.Label_quequan_2.Text = "Quê quán"
        Me.Label_quequan_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_2
        '
        Me.txt_cmnd_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_2.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_2.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_2.Name = "txt_cmnd_2"
        Me.txt_cmnd_2.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_2.TabIndex = 61
        '
        'Label_cmnd_2
        '
        Me.Label_cmnd_2.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_2.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_2.Name = "Label_cmnd_2"
        Me.Label_cmnd_2.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_2.TabIndex = 60
        Me.Label_cmnd_2.Text = "CMND"
        Me.Label_cmnd_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_gioitinh_2
        '
        Me.Label_gioitinh_2.BackColor = System.Drawing.Color.Silver
        Me.Label_gioitinh_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_gioitinh_2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gioitinh_2.Location = New System.Drawing.Point(286, 60)
        Me.Label_gioitinh_2.Name = "Label_gioitinh_2"
        Me.Label_gioitinh_2.Size = New System.Drawing.Size(87, 26)
        Me.Label_gioitinh_2.TabIndex = 59
        Me.Label_gioitinh_2.Text = "Giới tính"
        Me.Label_gioitinh_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_2
        '
        Me.Panel_gioitinh_2.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_2.Controls.Add(Me.Radio_nu_2)
        Me.Panel_gioitinh_2.Controls.Add(Me.Radio_nam_2)
        Me.Panel_gioitinh_2.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_2.Name = "Panel_gioitinh_2"
        Me.Panel_gioitinh_2.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_2.TabIndex = 58
        '
        'Radio_nu_2
        '
        Me.Radio_nu_2.AutoSize = True
        Me.Radio_nu_2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_2.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_2.Name = "Radio_nu_2"
        Me.Radio_nu_2.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_2.TabIndex = 12
        Me.Radio_nu_2.TabStop = True
        Me.Radio_nu_2.Text = "Nữ"
        Me.Radio_nu_2.UseVisualStyleBackColor = True
        '
        'Radio_nam_2
        '
        Me.Radio_nam_2.AutoSize = True
        Me.Radio_nam_2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_2.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_2.Name = "Radio_nam_2"
        Me.Radio_nam_2.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_2.TabIndex = 11
        Me.Radio_nam_2.TabStop = True
        Me.Radio_nam_2.Text = "Nam"
        Me.Radio_nam_2.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_2
        '
        Me.btn_lich_ns_2.AutoSize = True
        Me.btn_lich_ns_2.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_2.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_2.Name = "btn_lich_ns_2"
        Me.btn_lich_ns_2.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_2.TabIndex = 57
        Me.btn_lich_ns_2.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_2
        '
        Me.txt_ngaysinh_2.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_2.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_2.Mask = "00/00/0000"
        Me.txt_ngaysinh_2.Name = "txt_ngaysinh_2"
        Me.txt_ngaysinh_2.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_2.TabIndex = 56
        Me.txt_ngaysinh_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_2.ValidatingType = GetType(Date)
        '
        'Label_quanhe_2
        '
        Me.Label_quanhe_2.BackColor = System.Drawing.Color.Silver
        Me.Label_quanhe_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quanhe_2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quanhe_2.Location = New System.Drawing.Point(182, 21)
        Me.Label_quanhe_2.Name = "Label_quanhe_2"
        Me.Label_quanhe_2.Size = New System.Drawing.Size(87, 26)
        Me.Label_quanhe_2.TabIndex = 8
        Me.Label_quanhe_2.Text = "Quan hệ"
        Me.Label_quanhe_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_2
        '
        Me.Label_ngaysinh_2.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_2.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_2.Name = "Label_ngaysinh_2"
        Me.Label_ngaysinh_2.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_2.TabIndex = 7
        Me.Label_ngaysinh_2.Text = "Ngày sinh"
        Me.Label_ngaysinh_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_2
        '
        Me.txt_hovaten_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_2.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_2.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_2.Name = "txt_hovaten_2"
        Me.txt_hovaten_2.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_2.TabIndex = 6
        '
        'Label_hovaten_2
        '
        Me.Label_hovaten_2.BackColor = System.Drawing.Color.Silver
        Me.Label_hovaten_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hovaten_2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hovaten_2.Location = New System.Drawing.Point(19, 60)
        Me.Label_hovaten_2.Name = "Label_hovaten_2"
        Me.Label_hovaten_2.Size = New System.Drawing.Size(87, 26)
        Me.Label_hovaten_2.TabIndex = 5
        Me.Label_hovaten_2.Text = "Họ và tên"
        Me.Label_hovaten_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Group_quanhe_3
        '
        Me.Group_quanhe_3.Controls.Add(Me.cb_quanhe_3)
        Me.Group_quanhe_3.Controls.Add(Me.txt_quequan_3)
        Me.Group_quanhe_3.Controls.Add(Me.Label_quequan_3)
        Me.Group_quanhe_3.Controls.Add(Me.txt_cmnd_3)
        Me.Group_quanhe_3.Controls.Add(Me.Label_cmnd_3)
        Me.Group_quanhe_3.Controls.Add(Me.Label_gioitinh_3)
        Me.Group_quanhe_3.Controls.Add(Me.Panel_gioitinh_3)
        Me.Group_quanhe_3.Controls.Add(Me.btn_lich_ns_3)
        Me.Group_quanhe_3.Controls.Add(Me.txt_ngaysinh_3)
        Me.Group_quanhe_3.Controls.Add(Me.Label_quanhe_3)
        Me.Group_quanhe_3.Controls.Add(Me.Label_ngaysinh_3)
        Me.Group_quanhe_3.Controls.Add(Me.txt_hovaten_3)
        Me.Group_quanhe_3.Controls.Add(Me.Label_hovaten_3)
        Me.Group_quanhe_3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_quanhe_3.Location = New System.Drawing.Point(580, 124)
        Me.Group_quanhe_3.Name = "Group_quanhe_3"
        Me.Group_quanhe_3.Size = New System.Drawing.Size(556, 196)
        Me.Group_quanhe_3.TabIndex = 66
        Me.Group_quanhe_3.TabStop = False
        Me.Group_quanhe_3.Text = "THÔNG TIN QUAN HỆ 3"
        '
        'cb_quanhe_3
        '
        Me.cb_quanhe_3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_quanhe_3.FormattingEnabled = True
        Me.cb_quanhe_3.Location = New System.Drawing.Point(275, 20)
        Me.cb_quanhe_3.Name = "cb_quanhe_3"
        Me.cb_quanhe_3.Size = New System.Drawing.Size(159, 27)
        Me.cb_quanhe_3.TabIndex = 64
        '
        'txt_quequan_3
        '
        Me.txt_quequan_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_3.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_3.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_3.Name = "txt_quequan_3"
        Me.txt_quequan_3.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_3.TabIndex = 63
        '
        'Label_quequan_3
        '
        Me.Label_quequan_3.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan_3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan_3.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan_3.Name = "Label_quequan_3"
        Me.Label_quequan_3.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan_3.TabIndex = 62
        Me.Label_quequan_3.Text = "Quê quán"
        Me.Label_quequan_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_3
        '
        Me.txt_cmnd_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_3.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_3.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_3.Name = "txt_cmnd_3"
        Me.txt_cmnd_3.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_3.TabIndex = 61
        '
        'Label_cmnd_3
        '
        Me.Label_cmnd_3.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_3.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_3.Name = "Label_cmnd_3"
        Me.Label_cmnd_3.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_3.TabIndex = 60
        Me.Label_cmnd_3.Text = "CMND"
        Me.Label_cmnd_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_gioitinh_3
        '
        Me.Label_gioitinh_3.BackColor = System.Drawing.Color.Silver
        Me.Label_gioitinh_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_gioitinh_3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gioitinh_3.Location = New System.Drawing.Point(286, 60)
        Me.Label_gioitinh_3.Name = "Label_gioitinh_3"
        Me.Label_gioitinh_3.Size = New System.Drawing.Size(87, 26)
        Me.Label_gioitinh_3.TabIndex = 59
        Me.Label_gioitinh_3.Text = "Giới tính"
        Me.Label_gioitinh_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_3
        '
        Me.Panel_gioitinh_3.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_3.Controls.Add(Me.Radio_nu_3)
        Me.Panel_gioitinh_3.Controls.Add(Me.Radio_nam_3)
        Me.Panel_gioitinh_3.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_3.Name = "Panel_gioitinh_3"
        Me.Panel_gioitinh_3.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_3.TabIndex = 58
        '
        'Radio_nu_3
        '
        Me.Radio_nu_3.AutoSize = True
        Me.Radio_nu_3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_3.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_3.Name = "Radio_nu_3"
        Me.Radio_nu_3.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_3.TabIndex = 12
        Me.Radio_nu_3.TabStop = True
        Me.Radio_nu_3.Text = "Nữ"
        Me.Radio_nu_3.UseVisualStyleBackColor = True
        '
        'Radio_nam_3
        '
        Me.Radio_nam_3.AutoSize = True
        Me.Radio_nam_3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_3.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_3.Name = "Radio_nam_3"
        Me.Radio_nam_3.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_3.TabIndex = 11
        Me.Radio_nam_3.TabStop = True
        Me.Radio_nam_3.Text = "Nam"
        Me.Radio_nam_3.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_3
        '
        Me.btn_lich_ns_3.AutoSize = True
        Me.btn_lich_ns_3.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_3.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_3.Name = "btn_lich_ns_3"
        Me.btn_lich_ns_3.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_3.TabIndex = 57
        Me.btn_lich_ns_3.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_3
        '
        Me.txt_ngaysinh_3.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_3.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_3.Mask = "00/00/0000"
        Me.txt_ngaysinh_3.Name = "txt_ngaysinh_3"
        Me.txt_ngaysinh_3.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_3.TabIndex = 56
        Me.txt_ngaysinh_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_3.ValidatingType = GetType(Date)
        '
        'Label_quanhe_3
        '
        Me.Label_quanhe_3.BackColor = System.Drawing.Color.Silver
        Me.Label_quanhe_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quanhe_3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quanhe_3.Location = New System.Drawing.Point(182, 21)
        Me.Label_quanhe_3.Name = "Label_quanhe_3"
        Me.Label_quanhe_3.Size = New System.Drawing.Size(87, 26)
        Me.Label_quanhe_3.TabIndex = 8
        Me.Label_quanhe_3.Text = "Quan hệ"
        Me.Label_quanhe_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_3
        '
        Me.Label_ngaysinh_3.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_3.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_3.Name = "Label_ngaysinh_3"
        Me.Label_ngaysinh_3.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_3.TabIndex = 7
        Me.Label_ngaysinh_3.Text = "Ngày sinh"
        Me.Label_ngaysinh_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_3
        '
        Me.txt_hovaten_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_3.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_3.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_3.Name = "txt_hovaten_3"
        Me.txt_hovaten_3.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_3.TabIndex = 6
        '
        'Label_hovaten_3
        '
        Me.Label_hovaten_3.BackColor = System.Drawing.Color.Silver
        Me.Label_hovaten_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hovaten_3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hovaten_3.Location = New System.Drawing.Point(19, 60)
        Me.Label_hovaten_3.Name = "Label_hovaten_3"
        Me.Label_hovaten_3.Size = New System.Drawing.Size(87, 26)
        Me.Label_hovaten_3.TabIndex = 5
        Me.Label_hovaten_3.Text = "Họ và tên"
        Me.Label_hovaten_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_gioitinh_2
        '
        Me.txt_gioitinh_2.Location = New System.Drawing.Point(1243, 12)
        Me.txt_gioitinh_2.Name = "txt_gioitinh_2"
        Me.txt_gioitinh_2.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_2.TabIndex = 68
        Me.txt_gioitinh_2.Visible = False
        '
        'Group_quanhe_4
        '
        Me.Group_quanhe_4.Controls.Add(Me.cb_quanhe_4)
        Me.Group_quanhe_4.Controls.Add(Me.txt_quequan_4)
        Me.Group_quanhe_4.Controls.Add(Me.Label_quequan_4)
        Me.Group_quanhe_4.Controls.Add(Me.txt_cmnd_4)
        Me.Group_quanhe_4.Controls.Add(Me.Label_cmnd_4)
        Me.Group_quanhe_4.Controls.Add(Me.Label_gioitinh_4)
        Me.Group_quanhe_4.Controls.Add(Me.Panel_gioitinh_4)
        Me.Group_quanhe_4.Controls.Add(Me.btn_lich_ns_4)
        Me.Group_quanhe_4.Controls.Add(Me.txt_ngaysinh_4)
        Me.Group_quanhe_4.Controls.Add(Me.Label_quanhe_4)
        Me.Group_quanhe_4.Controls.Add(Me.Label_ngaysinh_4)
        Me.Group_quanhe_4.Controls.Add(Me.txt_hovaten_4)
        Me.Group_quanhe_4.Controls.Add(Me.Label_hovaten_4)
        Me.Group_quanhe_4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_quanhe_4.Location = New System.Drawing.Point(580, 326)
        Me.Group_quanhe_4.Name = "Group_quanhe_4"
        Me.Group_quanhe_4.Size = New System.Drawing.Size(556, 196)
        Me.Group_quanhe_4.TabIndex = 67
        Me.Group_quanhe_4.TabStop = False
        Me.Group_quanhe_4.Text = "THÔNG TIN QUAN HỆ 4"
        '
        'cb_quanhe_4
        '
        Me.cb_quanhe_4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_quanhe_4.FormattingEnabled = True
        Me.cb_quanhe_4.Location = New System.Drawing.Point(275, 20)
        Me.cb_quanhe_4.Name = "cb_quanhe_4"
        Me.cb_quanhe_4.Size = New System.Drawing.Size(159, 27)
        Me.cb_quanhe_4.TabIndex = 64
        '
        'txt_quequan_4
        '
        Me.txt_quequan_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_4.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_4.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_4.Name = "txt_quequan_4"
        Me.txt_quequan_4.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_4.TabIndex = 63
        '
        'Label_quequan_4
        '
        Me.Label_quequan_4.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan_4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan_4.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan_4.Name = "Label_quequan_4"
        Me.Label_quequan_4.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan_4.TabIndex = 62
        Me.Label_quequan_4.Text = "Quê quán"
        Me.Label_quequan_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_4
        '
        Me.txt_cmnd_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_4.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_4.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_4.Name = "txt_cmnd_4"
        Me.txt_cmnd_4.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_4.TabIndex = 61
        '
        'Label_cmnd_4
        '
        Me.Label_cmnd_4.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_4.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_4.Name = "Label_cmnd_4"
        Me.Label_cmnd_4.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_4.TabIndex = 60
        Me.Label_cmnd_4.Text = "CMND"
        Me.Label_cmnd_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_gioitinh_4
        '
        Me.Label_gioitinh_4.BackColor = System.Drawing.Color.Silver
        Me.Label_gioitinh_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_gioitinh_4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gioitinh_4.Location = New System.Drawing.Point(286, 60)
        Me.Label_gioitinh_4.Name = "Label_gioitinh_4"
        Me.Label_gioitinh_4.Size = New System.Drawing.Size(87, 26)
        Me.Label_gioitinh_4.TabIndex = 59
        Me.Label_gioitinh_4.Text = "Giới tính"
        Me.Label_gioitinh_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_4
        '
        Me.Panel_gioitinh_4.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_4.Controls.Add(Me.Radio_nu_4)
        Me.Panel_gioitinh_4.Controls.Add(Me.Radio_nam_4)
        Me.Panel_gioitinh_4.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_4.Name = "Panel_gioitinh_4"
        Me.Panel_gioitinh_4.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_4.TabIndex = 58
        '
        'Radio_nu_4
        '
        Me.Radio_nu_4.AutoSize = True
        Me.Radio_nu_4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_4.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_4.Name = "Radio_nu_4"
        Me.Radio_nu_4.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_4.TabIndex = 12
        Me.Radio_nu_4.TabStop = True
        Me.Radio_nu_4.Text = "Nữ"
        Me.Radio_nu_4.UseVisualStyleBackColor = True
        '
        'Radio_nam_4
        '
        Me.Radio_nam_4.AutoSize = True
        Me.Radio_nam_4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_4.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_4.Name = "Radio_nam_4"
        Me.Radio_nam_4.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_4.TabIndex = 11
        Me.Radio_nam_4.TabStop = True
        Me.Radio_nam_4.Text = "Nam"
        Me.Radio_nam_4.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_4
        '
        Me.btn_lich_ns_4.AutoSize = True
        Me.btn_lich_ns_4.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_4.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_4.Name = "btn_lich_ns_4"
        Me.btn_lich_ns_4.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_4.TabIndex = 57
        Me.btn_lich_ns_4.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_4
        '
        Me.txt_ngaysinh_4.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_4.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_4.Mask = "00/00/0000"
        Me.txt_ngaysinh_4.Name = "txt_ngaysinh_4"
        Me.txt_ngaysinh_4.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_4.TabIndex = 56
        Me.txt_ngaysinh_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_4.ValidatingType = GetType(Date)
        '
        'Label_quanhe_4
        '
        Me.Label_quanhe_4.BackColor = System.Drawing.Color.Silver
        Me.Label_quanhe_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quanhe_4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quanhe_4.Location = New System.Drawing.Point(182, 21)
        Me.Label_quanhe_4.Name = "Label_quanhe_4"
        Me.Label_quanhe_4.Size = New System.Drawing.Size(87, 26)
        Me.Label_quanhe_4.TabIndex = 8
        Me.Label_quanhe_4.Text = "Quan hệ"
        Me.Label_quanhe_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_4
        '
        Me.Label_ngaysinh_4.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_4.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_4.Name = "Label_ngaysinh_4"
        Me.Label_ngaysinh_4.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_4.TabIndex = 7
        Me.Label_ngaysinh_4.Text = "Ngày sinh"
        Me.Label_ngaysinh_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_4
        '
        Me.txt_hovaten_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_4.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_4.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_4.Name = "txt_hovaten_4"
        Me.txt_hovaten_4.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_4.TabIndex = 6
        '
        'Label_hovaten_4
        '
        Me.Label_hovaten_4.BackColor = System.Drawing.Color.Silver
        Me.Label_hovaten_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hovaten_4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hovaten_4.Location = New System.Drawing.Point(19, 60)
        Me.Label_hovaten_4.Name = "Label_hovaten_4"
        Me.Label_hovaten_4.Size = New System.Drawing.Size(87, 26)
        Me.Label_hovaten_4.TabIndex = 5
        Me.Label_hovaten_4.Text = "Họ và tên"
        Me.Label_hovaten_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Group_quanhe_5
        '
        Me.Group_quanhe_5.Controls.Add(Me.cb_quanhe_5)
        Me.Group_quanhe_5.Controls.Add(Me.txt_quequan_5)
        Me.Group_quanhe_5.Controls.Add(Me.Label_quequan_5)
        Me.Group_quanhe_5.Controls.Add(Me.txt_cmnd_5)
        Me.Group_quanhe_5.Controls.Add(Me.Label_cmnd_5)
        Me.Group_quanhe_5.Controls.Add(Me.Label_gioitinh_5)
        Me.Group_quanhe_5.Controls.Add(Me.Panel_gioitinh_5)
        Me.Group_quanhe_5.Controls.Add(Me.btn_lich_ns_5)
        Me.Group_quanhe_5.Controls.Add(Me.txt_ngaysinh_5)
        Me.Group_quanhe_5.Controls.Add(Me.Label_quanhe_5)
        Me.Group_quanhe_5.Controls.Add(Me.Label_ngaysinh_5)
        Me.Group_quanhe_5.Controls.Add(Me.txt_hovaten_5)
        Me.Group_quanhe_5.Controls.Add(Me.Label_hovaten_5)
        Me.Group_quanhe_5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_quanhe_5.Location = New System.Drawing.Point(580, 535)
        Me.Group_quanhe_5.Name = "Group_quanhe_5"
        Me.Group_quanhe_5.Size = New System.Drawing.Size(556, 196)
        Me.Group_quanhe_5.TabIndex = 68
        Me.Group_quanhe_5.TabStop = False
        Me.Group_quanhe_5.Text = "THÔNG TIN QUAN HỆ 5"
        '
        'cb_quanhe_5
        '
        Me.cb_quanhe_5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_quanhe_5.FormattingEnabled = True
        Me.cb_quanhe_5.Location = New System.Drawing.Point(275, 20)
        Me.cb_quanhe_5.Name = "cb_quanhe_5"
        Me.cb_quanhe_5.Size = New System.Drawing.Size(159, 27)
        Me.cb_quanhe_5.TabIndex = 64
        '
        'txt_quequan_5
        '
        Me.txt_quequan_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_5.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_5.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_5.Name = "txt_quequan_5"
        Me.txt_quequan_5.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_5.TabIndex = 63
        '
        'Label_quequan_5
        '
        Me.Label_quequan_5.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan_5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan_5.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan_5.Name = "Label_quequan_5"
        Me.Label_quequan_5.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan_5.TabIndex = 62
        Me.Label_quequan_5.Text = "Quê quán"
        Me.Label_quequan_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_5
        '
        Me.txt_cmnd_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_5.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_5.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_5.Name = "txt_cmnd_5"
        Me.txt_cmnd_5.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_5.TabIndex = 61
        '
        'Label_cmnd_5
        '
        Me.Label_cmnd_5.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_5.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_5.Name = "Label_cmnd_5"
        Me.Label_cmnd_5.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_5.TabIndex = 60
        Me.Label_cmnd_5.Text = "CMND"
        Me.Label_cmnd_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_gioitinh_5
        '
        Me.Label_gioitinh_5.BackColor = System.Drawing.Color.Silver
        Me.Label_gioitinh_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_gioitinh_5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gioitinh_5.Location = New System.Drawing.Point(286, 60)
        Me.Label_gioitinh_5.Name = "Label_gioitinh_5"
        Me.Label_gioitinh_5.Size = New System.Drawing.Size(87, 26)
        Me.Label_gioitinh_5.TabIndex = 59
        Me.Label_gioitinh_5.Text = "Giới tính"
        Me.Label_gioitinh_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_5
        '
        Me.Panel_gioitinh_5.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_5.Controls.Add(Me.Radio_nu_5)
        Me.Panel_gioitinh_5.Controls.Add(Me.Radio_nam_5)
        Me.Panel_gioitinh_5.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_5.Name = "Panel_gioitinh_5"
        Me.Panel_gioitinh_5.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_5.TabIndex = 58
        '
        'Radio_nu_5
        '
        Me.Radio_nu_5.AutoSize = True
        Me.Radio_nu_5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_5.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_5.Name = "Radio_nu_5"
        Me.Radio_nu_5.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_5.TabIndex = 12
        Me.Radio_nu_5.TabStop = True
        Me.Radio_nu_5.Text = "Nữ"
        Me.Radio_nu_5.UseVisualStyleBackColor = True
        '
        'Radio_nam_5
        '
        Me.Radio_nam_5.AutoSize = True
        Me.Radio_nam_5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_5.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_5.Name = "Radio_nam_5"
        Me.Radio_nam_5.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_5.TabIndex = 11
        Me.Radio_nam_5.TabStop = True
        Me.Radio_nam_5.Text = "Nam"
        Me.Radio_nam_5.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_5
        '
        Me.btn_lich_ns_5.AutoSize = True
        Me.btn_lich_ns_5.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_5.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_5.Name = "btn_lich_ns_5"
        Me.btn_lich_ns_5.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_5.TabIndex = 57
        Me.btn_lich_ns_5.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_5
        '
        Me.txt_ngaysinh_5.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_5.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_5.Mask = "00/00/0000"
        Me.txt_ngaysinh_5.Name = "txt_ngaysinh_5"
        Me.txt_ngaysinh_5.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_5.TabIndex = 56
        Me.txt_ngaysinh_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_5.ValidatingType = GetType(Date)
        '
        'Label_quanhe_5
        '
        Me.Label_quanhe_5.BackColor = System.Drawing.Color.Silver
        Me.Label_quanhe_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quanhe_5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quanhe_5.Location = New System.Drawing.Point(182, 21)
        Me.Label_quanhe_5.Name = "Label_quanhe_5"
        Me.Label_quanhe_5.Size = New System.Drawing.Size(87, 26)
        Me.Label_quanhe_5.TabIndex = 8
        Me.Label_quanhe_5.Text = "Quan hệ"
        Me.Label_quanhe_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_5
        '
        Me.Label_ngaysinh_5.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_5.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_5.Name = "Label_ngaysinh_5"
        Me.Label_ngaysinh_5.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_5.TabIndex = 7
        Me.Label_ngaysinh_5.Text = "Ngày sinh"
        Me.Label_ngaysinh_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_5
        '
        Me.txt_hovaten_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_5.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_5.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_5.Name = "txt_hovaten_5"
        Me.txt_hovaten_5.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_5.TabIndex = 6
        '
        'Label_hovaten_5
        '
        Me.Label_hovaten_5.BackColor = System.Drawing.Color.Silver
        Me.Label_hovaten_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hovaten_5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hovaten_5.Location = New System.Drawing.Point(19, 60)
        Me.Label_hovaten_5.Name = "Label_hovaten_5"
        Me.Label_hovaten_5.Size = New System.Drawing.Size(87, 26)
        Me.Label_hovaten_5.TabIndex = 5
        Me.Label_hovaten_5.Text = "Họ và tên"
        Me.Label_hovaten_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_prenvious
        '
        Me.btn_prenvious.Location = New System.Drawing.Point(516, 737)
        Me.btn_prenvious.Name = "btn_prenvious"
        Me.btn_prenvious.Size = New System.Drawing.Size(30, 31)
        Me.btn_prenvious.TabIndex = 69
        Me.btn_prenvious.Text = "<"
        Me.btn_prenvious.UseVisualStyleBackColor = True
        '
        'btn_next
        '
        Me.btn_next.Location = New System.Drawing.Point(615, 737)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Size = New System.Drawing.Size(30, 31)
        Me.btn_next.TabIndex = 70
        Me.btn_next.Text = ">"
        Me.btn_next.UseVisualStyleBackColor = True
        '
        'Label_page
        '
        Me.Label_page.Location = New System.Drawing.Point(552, 740)
        Me.Label_page.Name = "Label_page"
        Me.Label_page.Size = New System.Drawing.Size(57, 25)
        Me.Label_page.TabIndex = 71
        Me.Label_page.Text = "Trang"
        Me.Label_page.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Group_quanhe_6
        '
        Me.Group_quanhe_6.Controls.Add(Me.cb_quanhe_6)
        Me.Group_quanhe_6.Controls.Add(Me.txt_quequan_6)
        Me.Group_quanhe_6.Controls.Add(Me.Label_quequan_6)
        Me.Group_quanhe_6.Controls.Add(Me.txt_cmnd_6)
        Me.Group_quanhe_6.Controls.Add(Me.Label_cmnd_6)
        Me.Group_quanhe_6.Controls.Add(Me.Label_gioitinh_6)
        Me.Group_quanhe_6.Controls.Add(Me.Panel_gioitinh_6)
        Me.Group_quanhe_6.Controls.Add(Me.btn_lich_ns_6)
        Me.Group_quanhe_6.Controls.Add(Me.txt_ngaysinh_6)
        Me.Group_quanhe_6.Controls.Add(Me.Label_quanhe_6)
        Me.Group_quanhe_6.Controls.Add(Me.Label_ngaysinh_6)
        Me.Group_quanhe_6.Controls.Add(Me.txt_hovaten_6)
        Me.Group_quanhe_6.Controls.Add(Me.Label_hovaten_6)
        Me.Group_quanhe_6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_quanhe_6.Location = New System.Drawing.Point(1171, 121)
        Me.Group_quanhe_6.Name = "Group_quanhe_6"
        Me.Group_quanhe_6.Size = New System.Drawing.Size(556, 196)
        Me.Group_quanhe_6.TabIndex = 69
        Me.Group_quanhe_6.TabStop = False
        Me.Group_quanhe_6.Text = "THÔNG TIN QUAN HỆ 6"
        '
        'cb_quanhe_6
        '
        Me.cb_quanhe_6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_quanhe_6.FormattingEnabled = True
        Me.cb_quanhe_6.Location = New System.Drawing.Point(275, 20)
        Me.cb_quanhe_6.Name = "cb_quanhe_6"
        Me.cb_quanhe_6.Size = New System.Drawing.Size(159, 27)
        Me.cb_quanhe_6.TabIndex = 64
        '
        'txt_quequan_6
        '
        Me.txt_quequan_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_6.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_6.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_6.Name = "txt_quequan_6"
        Me.txt_quequan_6.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_6.TabIndex = 63
        '
        'Label_quequan_6
        '
        Me.Label_quequan_6.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan_6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan_6.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan_6.Name = "Label_quequan_6"
        Me.Label_quequan_6.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan_6.TabIndex = 62
        Me.Label_quequan_6.Text = "Quê quán"
        Me.Label_quequan_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_6
        '
        Me.txt_cmnd_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_6.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_6.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_6.Name = "txt_cmnd_6"
        Me.txt_cmnd_6.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_6.TabIndex = 61
        '
        'Label_cmnd_6
        '
        Me.Label_cmnd_6.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_6.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_6.Name = "Label_cmnd_6"
        Me.Label_cmnd_6.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_6.TabIndex = 60
        Me.Label_cmnd_6.Text = "CMND"
        Me.Label_cmnd_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_gioitinh_6
        '
        Me.Label_gioitinh_6.BackColor = System.Drawing.Color.Silver
        Me.Label_gioitinh_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_gioitinh_6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gioitinh_6.Location = New System.Drawing.Point(286, 60)
        Me.Label_gioitinh_6.Name = "Label_gioitinh_6"
        Me.Label_gioitinh_6.Size = New System.Drawing.Size(87, 26)
        Me.Label_gioitinh_6.TabIndex = 59
        Me.Label_gioitinh_6.Text = "Giới tính"
        Me.Label_gioitinh_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_6
        '
        Me.Panel_gioitinh_6.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_6.Controls.Add(Me.Radio_nu_6)
        Me.Panel_gioitinh_6.Controls.Add(Me.Radio_nam_6)
        Me.Panel_gioitinh_6.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_6.Name = "Panel_gioitinh_6"
        Me.Panel_gioitinh_6.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_6.TabIndex = 58
        '
        'Radio_nu_6
        '
        Me.Radio_nu_6.AutoSize = True
        Me.Radio_nu_6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_6.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_6.Name = "Radio_nu_6"
        Me.Radio_nu_6.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_6.TabIndex = 12
        Me.Radio_nu_6.TabStop = True
        Me.Radio_nu_6.Text = "Nữ"
        Me.Radio_nu_6.UseVisualStyleBackColor = True
        '
        'Radio_nam_6
        '
        Me.Radio_nam_6.AutoSize = True
        Me.Radio_nam_6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_6.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_6.Name = "Radio_nam_6"
        Me.Radio_nam_6.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_6.TabIndex = 11
        Me.Radio_nam_6.TabStop = True
        Me.Radio_nam_6.Text = "Nam"
        Me.Radio_nam_6.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_6
        '
        Me.btn_lich_ns_6.AutoSize = True
        Me.btn_lich_ns_6.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_6.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_6.Name = "btn_lich_ns_6"
        Me.btn_lich_ns_6.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_6.TabIndex = 57
        Me.btn_lich_ns_6.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_6
        '
        Me.txt_ngaysinh_6.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_6.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_6.Mask = "00/00/0000"
        Me.txt_ngaysinh_6.Name = "txt_ngaysinh_6"
        Me.txt_ngaysinh_6.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_6.TabIndex = 56
        Me.txt_ngaysinh_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_6.ValidatingType = GetType(Date)
        '
        'Label_quanhe_6
        '
        Me.Label_quanhe_6.BackColor = System.Drawing.Color.Silver
        Me.Label_quanhe_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quanhe_6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quanhe_6.Location = New System.Drawing.Point(182, 21)
        Me.Label_quanhe_6.Name = "Label_quanhe_6"
        Me.Label_quanhe_6.Size = New System.Drawing.Size(87, 26)
        Me.Label_quanhe_6.TabIndex = 8
        Me.Label_quanhe_6.Text = "Quan hệ"
        Me.Label_quanhe_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_6
        '
        Me.Label_ngaysinh_6.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_6.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_6.Name = "Label_ngaysinh_6"
        Me.Label_ngaysinh_6.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_6.TabIndex = 7
        Me.Label_ngaysinh_6.Text = "Ngày sinh"
        Me.Label_ngaysinh_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_6
        '
        Me.txt_hovaten_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_6.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_6.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_6.Name = "txt_hovaten_6"
        Me.txt_hovaten_6.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_6.TabIndex = 6
        '
        'Label_hovaten_6
        '
        Me.Label_hovaten_6.BackColor = System.Drawing.Color.Silver
        Me.Label_hovaten_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hovaten_6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hovaten_6.Location = New System.Drawing.Point(19, 60)
        Me.Label_hovaten_6.Name = "Label_hovaten_6"
        Me.Label_hovaten_6.Size = New System.Drawing.Size(87, 26)
        Me.Label_hovaten_6.TabIndex = 5
        Me.Label_hovaten_6.Text = "Họ và tên"
        Me.Label_hovaten_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_gioitinh_3
        '
        Me.txt_gioitinh_3.Location = New System.Drawing.Point(1279, 12)
        Me.txt_gioitinh_3.Name = "txt_gioitinh_3"
        Me.txt_gioitinh_3.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_3.TabIndex = 72
        Me.txt_gioitinh_3.Visible = False
        '
        'txt_gioitinh_4
        '
        Me.txt_gioitinh_4.Location = New System.Drawing.Point(1315, 12)
        Me.txt_gioitinh_4.Name = "txt_gioitinh_4"
        Me.txt_gioitinh_4.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_4.TabIndex = 73
        Me.txt_gioitinh_4.Visible = False
        '
        'txt_gioitinh_5
        '
        Me.txt_gioitinh_5.Location = New System.Drawing.Point(1351, 12)
        Me.txt_gioitinh_5.Name = "txt_gioitinh_5"
        Me.txt_gioitinh_5.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_5.TabIndex = 74
        Me.txt_gioitinh_5.Visible = False
        '
        'txt_gioitinh_6
        '
        Me.txt_gioitinh_6.Location = New System.Drawing.Point(1387, 12)
        Me.txt_gioitinh_6.Name = "txt_gioitinh_6"
        Me.txt_gioitinh_6.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_6.TabIndex = 75
        Me.txt_gioitinh_6.Visible = False
        '
        'txt_gioitinh_7
        '
        Me.txt_gioitinh_7.Location = New System.Drawing.Point(1423, 12)
        Me.txt_gioitinh_7.Name = "txt_gioitinh_7"
        Me.txt_gioitinh_7.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_7.TabIndex = 76
        Me.txt_gioitinh_7.Visible = False
        '
        'txt_gioitinh_8
        '
        Me.txt_gioitinh_8.Location = New System.Drawing.Point(1459, 12)
        Me.txt_gioitinh_8.Name = "txt_gioitinh_8"
        Me.txt_gioitinh_8.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_8.TabIndex = 77
        Me.txt_gioitinh_8.Visible = False
        '
        'txt_gioitinh_9
        '
        Me.txt_gioitinh_9.Location = New System.Drawing.Point(1495, 12)
        Me.txt_gioitinh_9.Name = "txt_gioitinh_9"
        Me.txt_gioitinh_9.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_9.TabIndex = 78
        Me.txt_gioitinh_9.Visible = False
        '
        'txt_gioitinh_10
        '
        Me.txt_gioitinh_10.Location = New System.Drawing.Point(1531, 12)
        Me.txt_gioitinh_10.Name = "txt_gioitinh_10"
        Me.txt_gioitinh_10.Size = New System.Drawing.Size(30, 26)
        Me.txt_gioitinh_10.TabIndex = 79
        Me.txt_gioitinh_10.Visible = False
        '
        'Group_quanhe_7
        '
        Me.Group_quanhe_7.Controls.Add(Me.cb_quanhe_7)
        Me.Group_quanhe_7.Controls.Add(Me.txt_quequan_7)
        Me.Group_quanhe_7.Controls.Add(Me.Label_quequan_7)
        Me.Group_quanhe_7.Controls.Add(Me.txt_cmnd_7)
        Me.Group_quanhe_7.Controls.Add(Me.Label_cmnd_7)
        Me.Group_quanhe_7.Controls.Add(Me.Label_gioitinh_7)
        Me.Group_quanhe_7.Controls.Add(Me.Panel_gioitinh_7)
        Me.Group_quanhe_7.Controls.Add(Me.btn_lich_ns_7)
        Me.Group_quanhe_7.Controls.Add(Me.txt_ngaysinh_7)
        Me.Group_quanhe_7.Controls.Add(Me.Label_quanhe_7)
        Me.Group_quanhe_7.Controls.Add(Me.Label_ngaysinh_7)
        Me.Group_quanhe_7.Controls.Add(Me.txt_hovaten_7)
        Me.Group_quanhe_7.Controls.Add(Me.Label_hovaten_7)
        Me.Group_quanhe_7.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_quanhe_7.Location = New System.Drawing.Point(1171, 326)
        Me.Group_quanhe_7.Name = "Group_quanhe_7"
        Me.Group_quanhe_7.Size = New System.Drawing.Size(556, 196)
        Me.Group_quanhe_7.TabIndex = 70
        Me.Group_quanhe_7.TabStop = False
        Me.Group_quanhe_7.Text = "THÔNG TIN QUAN HỆ 7"
        '
        'cb_quanhe_7
        '
        Me.cb_quanhe_7.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_quanhe_7.FormattingEnabled = True
        Me.cb_quanhe_7.Location = New System.Drawing.Point(275, 20)
        Me.cb_quanhe_7.Name = "cb_quanhe_7"
        Me.cb_quanhe_7.Size = New System.Drawing.Size(159, 27)
        Me.cb_quanhe_7.TabIndex = 64
        '
        'txt_quequan_7
        '
        Me.txt_quequan_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_7.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_7.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_7.Name = "txt_quequan_7"
        Me.txt_quequan_7.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_7.TabIndex = 63
        '
        'Label_quequan_7
        '
        Me.Label_quequan_7.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan_7.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan_7.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan_7.Name = "Label_quequan_7"
        Me.Label_quequan_7.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan_7.TabIndex = 62
        Me.Label_quequan_7.Text = "Quê quán"
        Me.Label_quequan_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_7
        '
        Me.txt_cmnd_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_7.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_7.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_7.Name = "txt_cmnd_7"
        Me.txt_cmnd_7.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_7.TabIndex = 61
        '
        'Label_cmnd_7
        '
        Me.Label_cmnd_7.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_7.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_7.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_7.Name = "Label_cmnd_7"
        Me.Label_cmnd_7.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_7.TabIndex = 60
        Me.Label_cmnd_7.Text = "CMND"
        Me.Label_cmnd_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_gioitinh_7
        '
        Me.Label_gioitinh_7.BackColor = System.Drawing.Color.Silver
        Me.Label_gioitinh_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_gioitinh_7.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gioitinh_7.Location = New System.Drawing.Point(286, 60)
        Me.Label_gioitinh_7.Name = "Label_gioitinh_7"
        Me.Label_gioitinh_7.Size = New System.Drawing.Size(87, 26)
        Me.Label_gioitinh_7.TabIndex = 59
        Me.Label_gioitinh_7.Text = "Giới tính"
        Me.Label_gioitinh_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_7
        '
        Me.Panel_gioitinh_7.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_7.Controls.Add(Me.Radio_nu_7)
        Me.Panel_gioitinh_7.Controls.Add(Me.Radio_nam_7)
        Me.Panel_gioitinh_7.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_7.Name = "Panel_gioitinh_7"
        Me.Panel_gioitinh_7.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_7.TabIndex = 58
        '
        'Radio_nu_7
        '
        Me.Radio_nu_7.AutoSize = True
        Me.Radio_nu_7.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_7.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_7.Name = "Radio_nu_7"
        Me.Radio_nu_7.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_7.TabIndex = 12
        Me.Radio_nu_7.TabStop = True
        Me.Radio_nu_7.Text = "Nữ"
        Me.Radio_nu_7.UseVisualStyleBackColor = True
        '
        'Radio_nam_7
        '
        Me.Radio_nam_7.AutoSize = True
        Me.Radio_nam_7.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_7.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_7.Name = "Radio_nam_7"
        Me.Radio_nam_7.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_7.TabIndex = 11
        Me.Radio_nam_7.TabStop = True
        Me.Radio_nam_7.Text = "Nam"
        Me.Radio_nam_7.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_7
        '
        Me.btn_lich_ns_7.AutoSize = True
        Me.btn_lich_ns_7.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_7.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_7.Name = "btn_lich_ns_7"
        Me.btn_lich_ns_7.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_7.TabIndex = 57
        Me.btn_lich_ns_7.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_7
        '
        Me.txt_ngaysinh_7.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_7.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_7.Mask = "00/00/0000"
        Me.txt_ngaysinh_7.Name = "txt_ngaysinh_7"
        Me.txt_ngaysinh_7.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_7.TabIndex = 56
        Me.txt_ngaysinh_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_7.ValidatingType = GetType(Date)
        '
        'Label_quanhe_7
        '
        Me.Label_quanhe_7.BackColor = System.Drawing.Color.Silver
        Me.Label_quanhe_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quanhe_7.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quanhe_7.Location = New System.Drawing.Point(182, 21)
        Me.Label_quanhe_7.Name = "Label_quanhe_7"
        Me.Label_quanhe_7.Size = New System.Drawing.Size(87, 26)
        Me.Label_quanhe_7.TabIndex = 8
        Me.Label_quanhe_7.Text = "Quan hệ"
        Me.Label_quanhe_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_7
        '
        Me.Label_ngaysinh_7.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_7.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_7.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_7.Name = "Label_ngaysinh_7"
        Me.Label_ngaysinh_7.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_7.TabIndex = 7
        Me.Label_ngaysinh_7.Text = "Ngày sinh"
        Me.Label_ngaysinh_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_7
        '
        Me.txt_hovaten_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_7.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_7.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_7.Name = "txt_hovaten_7"
        Me.txt_hovaten_7.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_7.TabIndex = 6
        '
        'Label_hovaten_7
        '
        Me.Label_hovaten_7.BackColor = System.Drawing.Color.Silver
        Me.Label_hovaten_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hovaten_7.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hovaten_7.Location = New System.Drawing.Point(19, 60)
        Me.Label_hovaten_7.Name = "Label_hovaten_7"
        Me.Label_hovaten_7.Size = New System.Drawing.Size(87, 26)
        Me.Label_hovaten_7.TabIndex = 5
        Me.Label_hovaten_7.Text = "Họ và tên"
        Me.Label_hovaten_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Group_quanhe_8
        '
        Me.Group_quanhe_8.Controls.Add(Me.cb_quanhe_8)
        Me.Group_quanhe_8.Controls.Add(Me.txt_quequan_8)
        Me.Group_quanhe_8.Controls.Add(Me.Label_quequan_8)
        Me.Group_quanhe_8.Controls.Add(Me.txt_cmnd_8)
        Me.Group_quanhe_8.Controls.Add(Me.Label_cmnd_8)
        Me.Group_quanhe_8.Controls.Add(Me.Label_gioitinh_8)
        Me.Group_quanhe_8.Controls.Add(Me.Panel_gioitinh_8)
        Me.Group_quanhe_8.Controls.Add(Me.btn_lich_ns_8)
        Me.Group_quanhe_8.Controls.Add(Me.txt_ngaysinh_8)
        Me.Group_quanhe_8.Controls.Add(Me.Label_quanhe_8)
        Me.Group_quanhe_8.Controls.Add(Me.Label_ngaysinh_8)
        Me.Group_quanhe_8.Controls.Add(Me.txt_hovaten_8)
        Me.Group_quanhe_8.Controls.Add(Me.Label_hovaten_8)
        Me.Group_quanhe_8.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_quanhe_8.Location = New System.Drawing.Point(1171, 533)
        Me.Group_quanhe_8.Name = "Group_quanhe_8"
        Me.Group_quanhe_8.Size = New System.Drawing.Size(556, 196)
        Me.Group_quanhe_8.TabIndex = 71
        Me.Group_quanhe_8.TabStop = False
        Me.Group_quanhe_8.Text = "THÔNG TIN QUAN HỆ 8"
        '
        'cb_quanhe_8
        '
        Me.cb_quanhe_8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_quanhe_8.FormattingEnabled = True
        Me.cb_quanhe_8.Location = New System.Drawing.Point(275, 20)
        Me.cb_quanhe_8.Name = "cb_quanhe_8"
        Me.cb_quanhe_8.Size = New System.Drawing.Size(159, 27)
        Me.cb_quanhe_8.TabIndex = 64
        '
        'txt_quequan_8
        '
        Me.txt_quequan_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_8.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_8.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_8.Name = "txt_quequan_8"
        Me.txt_quequan_8.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_8.TabIndex = 63
        '
        'Label_quequan_8
        '
        Me.Label_quequan_8.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan_8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan_8.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan_8.Name = "Label_quequan_8"
        Me.Label_quequan_8.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan_8.TabIndex = 62
        Me.Label_quequan_8.Text = "Quê quán"
        Me.Label_quequan_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_8
        '
        Me.txt_cmnd_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_8.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_8.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_8.Name = "txt_cmnd_8"
        Me.txt_cmnd_8.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_8.TabIndex = 61
        '
        'Label_cmnd_8
        '
        Me.Label_cmnd_8.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_8.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_8.Name = "Label_cmnd_8"
        Me.Label_cmnd_8.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_8.TabIndex = 60
        Me.Label_cmnd_8.Text = "CMND"
        Me.Label_cmnd_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_gioitinh_8
        '
        Me.Label_gioitinh_8.BackColor = System.Drawing.Color.Silver
        Me.Label_gioitinh_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_gioitinh_8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gioitinh_8.Location = New System.Drawing.Point(286, 60)
        Me.Label_gioitinh_8.Name = "Label_gioitinh_8"
        Me.Label_gioitinh_8.Size = New System.Drawing.Size(87, 26)
        Me.Label_gioitinh_8.TabIndex = 59
        Me.Label_gioitinh_8.Text = "Giới tính"
        Me.Label_gioitinh_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_8
        '
        Me.Panel_gioitinh_8.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_8.Controls.Add(Me.Radio_nu_8)
        Me.Panel_gioitinh_8.Controls.Add(Me.Radio_nam_8)
        Me.Panel_gioitinh_8.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_8.Name = "Panel_gioitinh_8"
        Me.Panel_gioitinh_8.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_8.TabIndex = 58
        '
        'Radio_nu_8
        '
        Me.Radio_nu_8.AutoSize = True
        Me.Radio_nu_8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_8.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_8.Name = "Radio_nu_8"
        Me.Radio_nu_8.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_8.TabIndex = 12
        Me.Radio_nu_8.TabStop = True
        Me.Radio_nu_8.Text = "Nữ"
        Me.Radio_nu_8.UseVisualStyleBackColor = True
        '
        'Radio_nam_8
        '
        Me.Radio_nam_8.AutoSize = True
        Me.Radio_nam_8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_8.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_8.Name = "Radio_nam_8"
        Me.Radio_nam_8.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_8.TabIndex = 11
        Me.Radio_nam_8.TabStop = True
        Me.Radio_nam_8.Text = "Nam"
        Me.Radio_nam_8.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_8
        '
        Me.btn_lich_ns_8.AutoSize = True
        Me.btn_lich_ns_8.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_8.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_8.Name = "btn_lich_ns_8"
        Me.btn_lich_ns_8.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_8.TabIndex = 57
        Me.btn_lich_ns_8.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_8
        '
        Me.txt_ngaysinh_8.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_8.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_8.Mask = "00/00/0000"
        Me.txt_ngaysinh_8.Name = "txt_ngaysinh_8"
        Me.txt_ngaysinh_8.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_8.TabIndex = 56
        Me.txt_ngaysinh_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_8.ValidatingType = GetType(Date)
        '
        'Label_quanhe_8
        '
        Me.Label_quanhe_8.BackColor = System.Drawing.Color.Silver
        Me.Label_quanhe_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quanhe_8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quanhe_8.Location = New System.Drawing.Point(182, 21)
        Me.Label_quanhe_8.Name = "Label_quanhe_8"
        Me.Label_quanhe_8.Size = New System.Drawing.Size(87, 26)
        Me.Label_quanhe_8.TabIndex = 8
        Me.Label_quanhe_8.Text = "Quan hệ"
        Me.Label_quanhe_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_8
        '
        Me.Label_ngaysinh_8.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_8.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_8.Name = "Label_ngaysinh_8"
        Me.Label_ngaysinh_8.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_8.TabIndex = 7
        Me.Label_ngaysinh_8.Text = "Ngày sinh"
        Me.Label_ngaysinh_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_8
        '
        Me.txt_hovaten_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_8.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_8.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_8.Name = "txt_hovaten_8"
        Me.txt_hovaten_8.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_8.TabIndex = 6
        '
        'Label_hovaten_8
        '
        Me.Label_hovaten_8.BackColor = System.Drawing.Color.Silver
        Me.Label_hovaten_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hovaten_8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hovaten_8.Location = New System.Drawing.Point(19, 60)
        Me.Label_hovaten_8.Name = "Label_hovaten_8"
        Me.Label_hovaten_8.Size = New System.Drawing.Size(87, 26)
        Me.Label_hovaten_8.TabIndex = 5
        Me.Label_hovaten_8.Text = "Họ và tên"
        Me.Label_hovaten_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Group_quanhe_9
        '
        Me.Group_quanhe_9.Controls.Add(Me.cb_quanhe_9)
        Me.Group_quanhe_9.Controls.Add(Me.txt_quequan_9)
        Me.Group_quanhe_9.Controls.Add(Me.Label_quequan_9)
        Me.Group_quanhe_9.Controls.Add(Me.txt_cmnd_9)
        Me.Group_quanhe_9.Controls.Add(Me.Label_cmnd_9)
        Me.Group_quanhe_9.Controls.Add(Me.Label_gioitinh_9)
        Me.Group_quanhe_9.Controls.Add(Me.Panel_gioitinh_9)
        Me.Group_quanhe_9.Controls.Add(Me.btn_lich_ns_9)
        Me.Group_quanhe_9.Controls.Add(Me.txt_ngaysinh_9)
        Me.Group_quanhe_9.Controls.Add(Me.Label_quanhe_9)
        Me.Group_quanhe_9.Controls.Add(Me.Label_ngaysinh_9)
        Me.Group_quanhe_9.Controls.Add(Me.txt_hovaten_9)
        Me.Group_quanhe_9.Controls.Add(Me.Label_hovaten_9)
        Me.Group_quanhe_9.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_quanhe_9.Location = New System.Drawing.Point(1733, 124)
        Me.Group_quanhe_9.Name = "Group_quanhe_9"
        Me.Group_quanhe_9.Size = New System.Drawing.Size(556, 196)
        Me.Group_quanhe_9.TabIndex = 72
        Me.Group_quanhe_9.TabStop = False
        Me.Group_quanhe_9.Text = "THÔNG TIN QUAN HỆ 9"
        '
        'cb_quanhe_9
        '
        Me.cb_quanhe_9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_quanhe_9.FormattingEnabled = True
        Me.cb_quanhe_9.Location = New System.Drawing.Point(275, 20)
        Me.cb_quanhe_9.Name = "cb_quanhe_9"
        Me.cb_quanhe_9.Size = New System.Drawing.Size(159, 27)
        Me.cb_quanhe_9.TabIndex = 64
        '
        'txt_quequan_9
        '
        Me.txt_quequan_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_9.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_9.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_9.Name = "txt_quequan_9"
        Me.txt_quequan_9.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_9.TabIndex = 63
        '
        'Label_quequan_9
        '
        Me.Label_quequan_9.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan_9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan_9.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan_9.Name = "Label_quequan_9"
        Me.Label_quequan_9.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan_9.TabIndex = 62
        Me.Label_quequan_9.Text = "Quê quán"
        Me.Label_quequan_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_9
        '
        Me.txt_cmnd_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_9.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_9.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_9.Name = "txt_cmnd_9"
        Me.txt_cmnd_9.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_9.TabIndex = 61
        '
        'Label_cmnd_9
        '
        Me.Label_cmnd_9.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_9.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_9.Name = "Label_cmnd_9"
        Me.Label_cmnd_9.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_9.TabIndex = 60
        Me.Label_cmnd_9.Text = "CMND"
        Me.Label_cmnd_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_gioitinh_9
        '
        Me.Label_gioitinh_9.BackColor = System.Drawing.Color.Silver
        Me.Label_gioitinh_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_gioitinh_9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gioitinh_9.Location = New System.Drawing.Point(286, 60)
        Me.Label_gioitinh_9.Name = "Label_gioitinh_9"
        Me.Label_gioitinh_9.Size = New System.Drawing.Size(87, 26)
        Me.Label_gioitinh_9.TabIndex = 59
        Me.Label_gioitinh_9.Text = "Giới tính"
        Me.Label_gioitinh_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_9
        '
        Me.Panel_gioitinh_9.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_9.Controls.Add(Me.Radio_nu_9)
        Me.Panel_gioitinh_9.Controls.Add(Me.Radio_nam_9)
        Me.Panel_gioitinh_9.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_9.Name = "Panel_gioitinh_9"
        Me.Panel_gioitinh_9.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_9.TabIndex = 58
        '
        'Radio_nu_9
        '
        Me.Radio_nu_9.AutoSize = True
        Me.Radio_nu_9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_9.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_9.Name = "Radio_nu_9"
        Me.Radio_nu_9.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_9.TabIndex = 12
        Me.Radio_nu_9.TabStop = True
        Me.Radio_nu_9.Text = "Nữ"
        Me.Radio_nu_9.UseVisualStyleBackColor = True
        '
        'Radio_nam_9
        '
        Me.Radio_nam_9.AutoSize = True
        Me.Radio_nam_9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_9.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_9.Name = "Radio_nam_9"
        Me.Radio_nam_9.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_9.TabIndex = 11
        Me.Radio_nam_9.TabStop = True
        Me.Radio_nam_9.Text = "Nam"
        Me.Radio_nam_9.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_9
        '
        Me.btn_lich_ns_9.AutoSize = True
        Me.btn_lich_ns_9.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_9.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_9.Name = "btn_lich_ns_9"
        Me.btn_lich_ns_9.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_9.TabIndex = 57
        Me.btn_lich_ns_9.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_9
        '
        Me.txt_ngaysinh_9.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_9.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_9.Mask = "00/00/0000"
        Me.txt_ngaysinh_9.Name = "txt_ngaysinh_9"
        Me.txt_ngaysinh_9.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_9.TabIndex = 56
        Me.txt_ngaysinh_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_9.ValidatingType = GetType(Date)
        '
        'Label_quanhe_9
        '
        Me.Label_quanhe_9.BackColor = System.Drawing.Color.Silver
        Me.Label_quanhe_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quanhe_9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quanhe_9.Location = New System.Drawing.Point(182, 21)
        Me.Label_quanhe_9.Name = "Label_quanhe_9"
        Me.Label_quanhe_9.Size = New System.Drawing.Size(87, 26)
        Me.Label_quanhe_9.TabIndex = 8
        Me.Label_quanhe_9.Text = "Quan hệ"
        Me.Label_quanhe_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_9
        '
        Me.Label_ngaysinh_9.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_9.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_9.Name = "Label_ngaysinh_9"
        Me.Label_ngaysinh_9.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_9.TabIndex = 7
        Me.Label_ngaysinh_9.Text = "Ngày sinh"
        Me.Label_ngaysinh_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_9
        '
        Me.txt_hovaten_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_9.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_9.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_9.Name = "txt_hovaten_9"
        Me.txt_hovaten_9.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_9.TabIndex = 6
        '
        'Label_hovaten_9
        '
        Me.Label_hovaten_9.BackColor = System.Drawing.Color.Silver
        Me.Label_hovaten_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hovaten_9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hovaten_9.Location = New System.Drawing.Point(19, 60)
        Me.Label_hovaten_9.Name = "Label_hovaten_9"
        Me.Label_hovaten_9.Size = New System.Drawing.Size(87, 26)
        Me.Label_hovaten_9.TabIndex = 5
        Me.Label_hovaten_9.Text = "Họ và tên"
        Me.Label_hovaten_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Group_quanhe_10
        '
        Me.Group_quanhe_10.Controls.Add(Me.cb_quanhe_10)
        Me.Group_quanhe_10.Controls.Add(Me.txt_quequan_10)
        Me.Group_quanhe_10.Controls.Add(Me.Label_quequan_10)
        Me.Group_quanhe_10.Controls.Add(Me.txt_cmnd_10)
        Me.Group_quanhe_10.Controls.Add(Me.Label_cmnd_10)
        Me.Group_quanhe_10.Controls.Add(Me.Label_gioitinh_10)
        Me.Group_quanhe_10.Controls.Add(Me.Panel_gioitinh_10)
        Me.Group_quanhe_10.Controls.Add(Me.btn_lich_ns_10)
        Me.Group_quanhe_10.Controls.Add(Me.txt_ngaysinh_10)
        Me.Group_quanhe_10.Controls.Add(Me.Label_quanhe_10)
        Me.Group_quanhe_10.Controls.Add(Me.Label_ngaysinh_10)
        Me.Group_quanhe_10.Controls.Add(Me.txt_hovaten_10)
        Me.Group_quanhe_10.Controls.Add(Me.Label_hovaten_10)
        Me.Group_quanhe_10.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_quanhe_10.Location = New System.Drawing.Point(1733, 326)
        Me.Group_quanhe_10.Name = "Group_quanhe_10"
        Me.Group_quanhe_10.Size = New System.Drawing.Size(556, 196)
        Me.Group_quanhe_10.TabIndex = 73
        Me.Group_quanhe_10.TabStop = False
        Me.Group_quanhe_10.Text = "THÔNG TIN QUAN HỆ 10"
        '
        'cb_quanhe_10
        '
        Me.cb_quanhe_10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_quanhe_10.FormattingEnabled = True
        Me.cb_quanhe_10.Location = New System.Drawing.Point(275, 20)
        Me.cb_quanhe_10.Name = "cb_quanhe_10"
        Me.cb_quanhe_10.Size = New System.Drawing.Size(159, 27)
        Me.cb_quanhe_10.TabIndex = 64
        '
        'txt_quequan_10
        '
        Me.txt_quequan_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_quequan_10.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_quequan_10.Location = New System.Drawing.Point(112, 148)
        Me.txt_quequan_10.Name = "txt_quequan_10"
        Me.txt_quequan_10.Size = New System.Drawing.Size(426, 26)
        Me.txt_quequan_10.TabIndex = 63
        '
        'Label_quequan_10
        '
        Me.Label_quequan_10.BackColor = System.Drawing.Color.Silver
        Me.Label_quequan_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quequan_10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quequan_10.Location = New System.Drawing.Point(19, 148)
        Me.Label_quequan_10.Name = "Label_quequan_10"
        Me.Label_quequan_10.Size = New System.Drawing.Size(87, 26)
        Me.Label_quequan_10.TabIndex = 62
        Me.Label_quequan_10.Text = "Quê quán"
        Me.Label_quequan_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cmnd_10
        '
        Me.txt_cmnd_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cmnd_10.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_cmnd_10.Location = New System.Drawing.Point(379, 103)
        Me.txt_cmnd_10.Name = "txt_cmnd_10"
        Me.txt_cmnd_10.Size = New System.Drawing.Size(159, 26)
        Me.txt_cmnd_10.TabIndex = 61
        '
        'Label_cmnd_10
        '
        Me.Label_cmnd_10.BackColor = System.Drawing.Color.Silver
        Me.Label_cmnd_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_cmnd_10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cmnd_10.Location = New System.Drawing.Point(286, 103)
        Me.Label_cmnd_10.Name = "Label_cmnd_10"
        Me.Label_cmnd_10.Size = New System.Drawing.Size(87, 26)
        Me.Label_cmnd_10.TabIndex = 60
        Me.Label_cmnd_10.Text = "CMND"
        Me.Label_cmnd_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_gioitinh_10
        '
        Me.Label_gioitinh_10.BackColor = System.Drawing.Color.Silver
        Me.Label_gioitinh_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_gioitinh_10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gioitinh_10.Location = New System.Drawing.Point(286, 60)
        Me.Label_gioitinh_10.Name = "Label_gioitinh_10"
        Me.Label_gioitinh_10.Size = New System.Drawing.Size(87, 26)
        Me.Label_gioitinh_10.TabIndex = 59
        Me.Label_gioitinh_10.Text = "Giới tính"
        Me.Label_gioitinh_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_gioitinh_10
        '
        Me.Panel_gioitinh_10.BackColor = System.Drawing.Color.Transparent
        Me.Panel_gioitinh_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_gioitinh_10.Controls.Add(Me.Radio_nu_10)
        Me.Panel_gioitinh_10.Controls.Add(Me.Radio_nam_10)
        Me.Panel_gioitinh_10.Location = New System.Drawing.Point(379, 60)
        Me.Panel_gioitinh_10.Name = "Panel_gioitinh_10"
        Me.Panel_gioitinh_10.Size = New System.Drawing.Size(159, 26)
        Me.Panel_gioitinh_10.TabIndex = 58
        '
        'Radio_nu_10
        '
        Me.Radio_nu_10.AutoSize = True
        Me.Radio_nu_10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nu_10.Location = New System.Drawing.Point(97, 2)
        Me.Radio_nu_10.Name = "Radio_nu_10"
        Me.Radio_nu_10.Size = New System.Drawing.Size(48, 23)
        Me.Radio_nu_10.TabIndex = 12
        Me.Radio_nu_10.TabStop = True
        Me.Radio_nu_10.Text = "Nữ"
        Me.Radio_nu_10.UseVisualStyleBackColor = True
        '
        'Radio_nam_10
        '
        Me.Radio_nam_10.AutoSize = True
        Me.Radio_nam_10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_nam_10.Location = New System.Drawing.Point(24, 2)
        Me.Radio_nam_10.Name = "Radio_nam_10"
        Me.Radio_nam_10.Size = New System.Drawing.Size(57, 23)
        Me.Radio_nam_10.TabIndex = 11
        Me.Radio_nam_10.TabStop = True
        Me.Radio_nam_10.Text = "Nam"
        Me.Radio_nam_10.UseVisualStyleBackColor = True
        '
        'btn_lich_ns_10
        '
        Me.btn_lich_ns_10.AutoSize = True
        Me.btn_lich_ns_10.Image = My.Resources.Resources.btn_lich_newuser
        Me.btn_lich_ns_10.Location = New System.Drawing.Point(240, 100)
        Me.btn_lich_ns_10.Name = "btn_lich_ns_10"
        Me.btn_lich_ns_10.Size = New System.Drawing.Size(36, 32)
        Me.btn_lich_ns_10.TabIndex = 57
        Me.btn_lich_ns_10.UseVisualStyleBackColor = True
        '
        'txt_ngaysinh_10
        '
        Me.txt_ngaysinh_10.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ngaysinh_10.Location = New System.Drawing.Point(112, 102)
        Me.txt_ngaysinh_10.Mask = "00/00/0000"
        Me.txt_ngaysinh_10.Name = "txt_ngaysinh_10"
        Me.txt_ngaysinh_10.Size = New System.Drawing.Size(126, 29)
        Me.txt_ngaysinh_10.TabIndex = 56
        Me.txt_ngaysinh_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_ngaysinh_10.ValidatingType = GetType(Date)
        '
        'Label_quanhe_10
        '
        Me.Label_quanhe_10.BackColor = System.Drawing.Color.Silver
        Me.Label_quanhe_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_quanhe_10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quanhe_10.Location = New System.Drawing.Point(182, 21)
        Me.Label_quanhe_10.Name = "Label_quanhe_10"
        Me.Label_quanhe_10.Size = New System.Drawing.Size(87, 26)
        Me.Label_quanhe_10.TabIndex = 8
        Me.Label_quanhe_10.Text = "Quan hệ"
        Me.Label_quanhe_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ngaysinh_10
        '
        Me.Label_ngaysinh_10.BackColor = System.Drawing.Color.Silver
        Me.Label_ngaysinh_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ngaysinh_10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ngaysinh_10.Location = New System.Drawing.Point(19, 104)
        Me.Label_ngaysinh_10.Name = "Label_ngaysinh_10"
        Me.Label_ngaysinh_10.Size = New System.Drawing.Size(87, 26)
        Me.Label_ngaysinh_10.TabIndex = 7
        Me.Label_ngaysinh_10.Text = "Ngày sinh"
        Me.Label_ngaysinh_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hovaten_10
        '
        Me.txt_hovaten_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hovaten_10.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.txt_hovaten_10.Location = New System.Drawing.Point(112, 60)
        Me.txt_hovaten_10.Name = "txt_hovaten_10"
        Me.txt_hovaten_10.Size = New System.Drawing.Size(159, 26)
        Me.txt_hovaten_10.TabIndex = 6
        '
        'Label_hovaten_10
        '
        Me.Label_hovaten_10.BackColor = System.Drawing.Color.Silver
        Me.Label_hovaten_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_hovaten_10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hovaten_10.Location = New System.Drawing.Point(19, 60)
        Me.Label_hovaten_10.Name = "Label_hovaten_10"
        Me.Label_hovaten_10.Size = New System.Drawing.Size(87, 26)
        Me.Label_hovaten_10.TabIndex = 5
        Me.Label_hovaten_10.Text = "Họ và tên"
        Me.Label_hovaten_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_save
        '
        Me.btn_save.BackgroundImage = My.Resources.Resources.img_setting1
        Me.btn_save.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.Image = My.Resources.Resources.btn_SaveSetting
        Me.btn_save.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_save.Location = New System.Drawing.Point(495, 774)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(86, 67)
        Me.btn_save.TabIndex = 65
        Me.btn_save.Text = "LƯU LẠI"
        Me.btn_save.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'lich
        '
        Me.lich.Location = New System.Drawing.Point(1810, 603)
        Me.lich.Name = "lich"
        Me.lich.TabIndex = 80
        Me.lich.Visible = False
        '
        'btn_reset
        '
        Me.btn_reset.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_reset.Image = My.Resources.Resources.btn_reset
        Me.btn_reset.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_reset.Location = New System.Drawing.Point(587, 774)
        Me.btn_reset.Name = "btn_reset"
        Me.btn_reset.Size = New System.Drawing.Size(70, 67)
        Me.btn_reset.TabIndex = 81
        Me.btn_reset.Text = "RESET"
        Me.btn_reset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_reset.UseVisualStyleBackColor = True
        '
        'Family
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1155, 853)
        Me.Controls.Add(Me.btn_reset)
        Me.Controls.Add(Me.lich)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.Group_ch)
        Me.Controls.Add(Me.Group_quanhe_5)
        Me.Controls.Add(Me.Group_quanhe_10)
        Me.Controls.Add(Me.Group_quanhe_4)
        Me.Controls.Add(Me.Group_quanhe_3)
        Me.Controls.Add(Me.Group_quanhe_9)
        Me.Controls.Add(Me.Group_quanhe_8)
        Me.Controls.Add(Me.Group_quanhe_2)
        Me.Controls.Add(Me.Group_quanhe_7)
        Me.Controls.Add(Me.txt_gioitinh_10)
        Me.Controls.Add(Me.Group_quanhe_1)
        Me.Controls.Add(Me.txt_gioitinh_9)
        Me.Controls.Add(Me.txt_gioitinh_8)
        Me.Controls.Add(Me.txt_gioitinh_7)
        Me.Controls.Add(Me.txt_gioitinh_6)
        Me.Controls.Add(Me.txt_gioitinh_5)
        Me.Controls.Add(Me.txt_gioitinh_4)
        Me.Controls.Add(Me.txt_gioitinh_3)
        Me.Controls.Add(Me.Group_quanhe_6)
        Me.Controls.Add(Me.Label_page)
        Me.Controls.Add(Me.btn_next)
        Me.Controls.Add(Me.btn_prenvious)
        Me.Controls.Add(Me.txt_gioitinh_2)
        Me.Controls.Add(Me.txt_gioitinh_ch)
        Me.Controls.Add(Me.txt_gioitinh_1)
        Me.Controls.Add(Me.Group_Infonhanvien)
        Me.Controls.Add(Me.img_bg)
        Me.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Family"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "THÔNG TIN THÂN NHÂN"
        CType(Me.img_bg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Infonhanvien.ResumeLayout(False)
        Me.Group_Infonhanvien.PerformLayout()
        Me.Group_ch.ResumeLayout(False)
        Me.Group_ch.PerformLayout()
        Me.Panel_gioitinh_ch.ResumeLayout(False)
        Me.Panel_gioitinh_ch.PerformLayout()
        Me.Group_quanhe_1.ResumeLayout(False)
        Me.Group_quanhe_1.PerformLayout()
        Me.Panel_gioitinh_1.ResumeLayout(False)
        Me.Panel_gioitinh_1.PerformLayout()
        Me.Group_quanhe_2.ResumeLayout(False)
        Me.Group_quanhe_2.PerformLayout()
        Me.Panel_gioitinh_2.ResumeLayout(False)
        Me.Panel_gioitinh_2.PerformLayout()
        Me.Group_quanhe_3.ResumeLayout(False)
        Me.Group_quanhe_3.PerformLayout()
        Me.Panel_gioitinh_3.ResumeLayout(False)
        Me.Panel_gioitinh_3.PerformLayout()
        Me.Group_quanhe_4.ResumeLayout(False)
        Me.Group_quanhe_4.PerformLayout()
        Me.Panel_gioitinh_4.ResumeLayout(False)
        Me.Panel_gioitinh_4.PerformLayout()
        Me.Group_quanhe_5.ResumeLayout(False)
        Me.Group_quanhe_5.PerformLayout()
        Me.Panel_gioitinh_5.ResumeLayout(False)
        Me.Panel_gioitinh_5.PerformLayout()
        Me.Group_quanhe_6.ResumeLayout(False)
        Me.Group_quanhe_6.PerformLayout()
        Me.Panel_gioitinh_6.ResumeLayout(False)
        Me.Panel_gioitinh_6.PerformLayout()
        Me.Group_quanhe_7.ResumeLayout(False)
        Me.Group_quanhe_7.PerformLayout()
        Me.Panel_gioitinh_7.ResumeLayout(False)
        Me.Panel_gioitinh_7.PerformLayout()
        Me.Group_quanhe_8.ResumeLayout(False)
        Me.Group_quanhe_8.PerformLayout()
        Me.Panel_gioitinh_8.ResumeLayout(False)
        Me.Panel_gioitinh_8.PerformLayout()
        Me.Group_quanhe_9.ResumeLayout(False)
        Me.Group_quanhe_9.PerformLayout()
        Me.Panel_gioitinh_9.ResumeLayout(False)
        Me.Panel_gioitinh_9.PerformLayout()
        Me.Group_quanhe_10.ResumeLayout(False)
        Me.Group_quanhe_10.PerformLayout()
        Me.Panel_gioitinh_10.ResumeLayout(False)
        Me.Panel_gioitinh_10.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
