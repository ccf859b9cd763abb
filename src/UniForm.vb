<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UniForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field here is declared WithEvents, so any method with a Handles clause on it
    ''' stays wired when the designer code assigns or replaces the control, and assigning Nothing
    ''' detaches those handlers.
    ''' </summary>
    Friend WithEvents Panel_hoantra As Panel
    Friend WithEvents lb_tiendenbu_ht As Label
    Friend WithEvents txt_tiendenbu_ht As TextBox
    Friend WithEvents lb_donvimat_ht As Label
    Friend WithEvents lb_soluongmat_ht As Label
    Friend WithEvents txt_soluongmat_ht As TextBox
    ''' <summary>
    ''' IconButton is from the FontAwesome.Sharp library and draws an icon glyph next to its text.
    ''' </summary>
    Friend WithEvents btn_mat As FontAwesome.Sharp.IconButton
    Friend WithEvents cb_lock_ht As CheckBox
    Friend WithEvents txt_maxuat_ht As TextBox
    Friend WithEvents txt_tennv_ht As TextBox
    Friend WithEvents txt_manv_ht As TextBox
    Friend WithEvents lb_tennv_ht As Label
    Friend WithEvents lb_manv_ht As Label
    Friend WithEvents lb_donvi_ht As Label
    ''' <summary>
    ''' A separate group from the other size sets, so a size picked here does not clear the size
    ''' picked on another panel.
    ''' </summary>
    Friend WithEvents gr_size_ht As GroupBox
    Friend WithEvents lb_size_ht As Label
    Friend WithEvents radio_xxxl_ht As RadioButton
    Friend WithEvents radio_xxl_ht As RadioButton
    Friend WithEvents radio_xl_ht As RadioButton
    Friend WithEvents radio_l_ht As RadioButton
    Friend WithEvents radio_m_ht As RadioButton
    Friend WithEvents radio_s_ht As RadioButton
    Friend WithEvents radio_free_ht As RadioButton
    Friend WithEvents lb_soluong_ht As Label
    Friend WithEvents txt_soluong_ht As TextBox
    Friend WithEvents btn_reset_ht As FontAwesome.Sharp.IconButton
    Friend WithEvents btn_add_ht As FontAwesome.Sharp.IconButton
    Friend WithEvents btn_lich_ht As Button
    ''' <summary>
    ''' Depending on TextMaskFormat, Text can include literal or prompt characters, and an entry can
    ''' be incomplete, so code reading it should check MaskCompleted.
    ''' </summary>
    Friend WithEvents txt_ngaytra As MaskedTextBox
    Friend WithEvents lb_ngaytra As Label
    Friend WithEvents txt_tendp_ht As TextBox
    Friend WithEvents lb_tendp_ht As Label
    Friend WithEvents txt_madp_ht As TextBox
    Friend WithEvents lb_maxuat_ht As Label
    Friend WithEvents gr_xuatkho As GroupBox
    Friend WithEvents lb_total_xk As Label
    Friend WithEvents lv_xk As ListView
    Friend WithEvents lb_Title_Hoantra As Label
    Friend WithEvents lb_total_ht As Label
    Friend WithEvents lv_ht As ListView
    Friend WithEvents label_dongia As Label
    Friend WithEvents txt_dongia_ht As TextBox
    Friend WithEvents txt_soluongmuon_ht As TextBox
    Friend WithEvents lb_donvimuon_ht As Label
    Friend WithEvents btn_find As FontAwesome.Sharp.IconButton
    Friend WithEvents lv_timkiem As ListView
    Friend WithEvents btn_report As FontAwesome.Sharp.IconButton

    ''' <summary>
    ''' Assigned once, when the form is constructed, so a later reassignment of ModuleLogin.SQL is
    ''' not seen by this form.
    ''' </summary>
    Private SQL As SQLControl = ModuleLogin.SQL
    ''' <summary>
    ''' These strings have no initializers, so each is Nothing until code assigns it.
    ''' </summary>
    Private selectnhanvien, soluongcongty, soluongkhoi, soluongbophan As String
    ''' <summary>
    ''' Integer fields start at 0, so an unset value cannot be told apart from a real 0.
    ''' </summary>
    Private trangthaicay As Integer
    Private SelectID As Integer
    Private IDCalary As Integer
    ''' <summary>
    ''' Public, so code outside the form can set it; if it is never set, it stays 0.
    ''' </summary>
    Public TypeReport As Integer
End Class
