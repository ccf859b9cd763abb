Partial Class NewUser
    Inherits System.Windows.Forms.Form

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
