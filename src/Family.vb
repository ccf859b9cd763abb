<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Family
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Radio_nu_10 As RadioButton
    Friend WithEvents Radio_nam_10 As RadioButton
    Friend WithEvents btn_lich_ns_10 As Button
    Friend WithEvents txt_ngaysinh_10 As MaskedTextBox
    Friend WithEvents Label_quanhe_10 As Label
    Friend WithEvents Label_ngaysinh_10 As Label
    Friend WithEvents txt_hovaten_10 As TextBox
    Friend WithEvents Label_hovaten_10 As Label
    Friend WithEvents txt_noithuongtru As TextBox
    Friend WithEvents Label_noithuongtru As Label
    Friend WithEvents lich As MonthCalendar
    Friend WithEvents btn_save As Button
    Friend WithEvents btn_reset As Button
    Friend WithEvents cb_editfamily As CheckBox

    ''' <summary>
    ''' Which birth-date box the calendar lich writes into: 0 for the head of household, 1 to 10
    ''' for the relatives.
    ''' </summary>
    Dim Typelich As Integer

    ''' <summary>
    ''' The suffixes match txt_ngaysinh_ch and txt_ngaysinh_1 to
    ''' txt_ngaysinh_10, which gives one field for the head of household and one for each of the ten
    ''' relatives.
    ''' </summary>
    Private ngaysinh_ch, ngaysinh_1, ngaysinh_2, ngaysinh_3, ngaysinh_4, ngaysinh_5, ngaysinh_6, ngaysinh_7, ngaysinh_8, ngaysinh_9, ngaysinh_10 As Object

End Class
