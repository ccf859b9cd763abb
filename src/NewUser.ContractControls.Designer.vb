Partial Class NewUser
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel_thuockhoi As Panel
    Friend WithEvents Radio_lua As RadioButton
    Friend WithEvents Radio_resort As RadioButton
    Friend WithEvents cb_phongban As ComboBox
    Friend WithEvents txt_luongthuviec As TextBox
    Friend WithEvents txt_luongbhxh As TextBox
    Friend WithEvents txt_sobank As TextBox
    Friend WithEvents cb_chucvu As ComboBox
    Friend WithEvents txt_luongchinhthuc As TextBox
    Friend WithEvents txt_mabhxh As TextBox
    Friend WithEvents txt_tenbank As TextBox
    Friend WithEvents txt_ngaythuviec As MaskedTextBox
    Friend WithEvents txt_ngayhdld1 As MaskedTextBox
    Friend WithEvents txt_ngayhdld2 As MaskedTextBox
    Friend WithEvents txt_ngayhdld3 As MaskedTextBox
    Friend WithEvents txt_ngaykethuc As MaskedTextBox
    Friend WithEvents cb_sothangthuviec As ComboBox
    Friend WithEvents cb_loaihdld1 As ComboBox
    Friend WithEvents cb_loaihdld2 As ComboBox
    Friend WithEvents cb_loaihdld3 As ComboBox
    Friend WithEvents txt_sohdld1 As TextBox
    Friend WithEvents txt_sohdld2 As TextBox
    Friend WithEvents txt_sohdld3 As TextBox
    Friend WithEvents txt_soqdnv As TextBox
    Friend WithEvents img_avatar_show As PictureBox
    Friend WithEvents btn_lich_ns As Button
    Friend WithEvents btn_lich_tv As Button
    Friend WithEvents btn_lich_hdld1 As Button
    Friend WithEvents btn_lich_hdld2 As Button
    Friend WithEvents btn_lich_hdld3 As Button
    Friend WithEvents btn_lich_kt As Button
    Friend WithEvents btn_lich_cmnd As Button
    Friend WithEvents btn_getqdnv As Button
    Friend WithEvents btn_gethdld As Button
    Friend WithEvents btn_AddNew As Button
    Friend WithEvents btn_reset As Button
    Friend WithEvents txt_code_TP_tt As Label
    Friend WithEvents txt_code_QH_tt As Label
    Friend WithEvents txt_code_PX_tt As Label
End Class
