' Shows which fields of the employee edit form differ from the saved record, by setting each
' control's text color: black where it matches, blue where it differs, and red for a stored scan
' path whose file is missing. checkedit looks up the row for the code in txt_masonv through the
' shared SQL helper, in a table chosen by TypeData, and compares the first returned row against
' the form field by field. When no row is found, xoamau resets every color to black. The
' TextChanged and CheckedChanged handlers at the end each rerun checkedit, so every edit in a
' watched control runs a fresh query and recolors the whole form.
Imports System
Imports System.Data.SqlClient
Imports ExcelDataReader
Imports System.Security.Cryptography
Imports MaterialSkin
Partial Public Class NewUser
    Inherits Form

    ''' <summary>
    ''' Rebuilds all change markers at once rather than only the edited control's, so the colors
    ''' always reflect the full form against one freshly read row. It exits early, leaving the
    ''' existing colors untouched, when the helper reports an exception.
    ''' </summary>
    Private Sub checkedit()
        'Chế độ cập nhập dữ liệu
        Dim Tableselect As String
        ' TypeData picks the source table: 1 reads DataWork, 2 reads Resigned, and any other value
        ' falls back to DataWork.
        Select Case TypeData
            Case 1
                Tableselect = "DataWork"
            Case 2
                Tableselect = "Resigned"
            Case Else
                Tableselect = "DataWork"
        End Select
        ' The table name comes only from the Select Case above. The typed code is embedded as a
        ' string literal, so each single quote is doubled to keep the literal closed: a typed O'B
        ' is sent as 'O''B'.
        SQL.ExecQuery("SELECT * FROM " & Tableselect & " WHERE Maso_NV='" + txt_masonv.Text.Replace("'", "''") + "';", False)
        If SQL.HasException(True) Then Exit Sub

        ' A code with no stored row, such as a new employee or a code still being typed, has
        ' nothing to compare against, so every marker goes back to black.
        If (SQL.RecordCount < 1) Then
            xoamau()
            Exit Sub
        End If
        ' Only the first returned row is compared; any further rows with the same code are
        ' ignored.
        Dim DR As DataRow = SQL.DBDT.Rows(0)
        ' Plain text fields use direct string equality against the column's ToString, so any
        ' difference in spaces or letter case turns the control blue.
        If txt_hovaten.Text = DR("Hoten").ToString Then
            txt_hovaten.ForeColor = Color.Black
        Else
            txt_hovaten.ForeColor = Color.Blue
        End If
        ' Date columns are checked for an empty value first, and an empty stored date always marks
        ' the box blue, even when the box is empty too. Otherwise the stored date is formatted
        ' with ToShortDateString, which follows the current culture, and both sides pass through
        ' loclayso before they are compared.
        If DR("Ngaysinh").ToString <> "" Then
            If loclayso(txt_ngaysinh.Text) = loclayso(DR("Ngaysinh").ToShortDateString) Then
                txt_ngaysinh.ForeColor = Color.Black
            Else
                txt_ngaysinh.ForeColor = Color.Blue
            End If
        Else
            txt_ngaysinh.ForeColor = Color.Blue
        End If
        ' The phone number passes through loclayso on both sides, so the compared values are
        ' loclayso's output and not the raw text.
        If loclayso(txt_sdt.Text) = loclayso(DR("So_dien_thoai").ToString) Then
            txt_sdt.ForeColor = Color.Black
        Else
            txt_sdt.ForeColor = Color.Blue
        End If
        If txt_email.Text = DR("Email").ToString Then
            txt_email.ForeColor = Color.Black
        Else
            txt_email.ForeColor = Color.Blue
        End If
        ' Gender is compared through txt_gioitinh rather than through the radios themselves. On a
        ' difference, only the radio for the new value turns blue: "Nam" marks Radio_nam, and any
        ' other text marks Radio_nu.
        If txt_gioitinh.Text = DR("Gioitinh").ToString Then
            Radio_nam.ForeColor = Color.Black
            Radio_nu.ForeColor = Color.Black
        Else
            If txt_gioitinh.Text = "Nam" Then
                Radio_nam.ForeColor = Color.Blue
                Radio_nu.ForeColor = Color.Black
            Else
                Radio_nam.ForeColor = Color.Black
                Radio_nu.ForeColor = Color.Blue
            End If
        End If
        If txt_trinhdo.Text = DR("Trinhdo").ToString Then
            txt_trinhdo.ForeColor = Color.Black
        Else
            txt_trinhdo.ForeColor = Color.Blue
        End If
        ' The row was found by this same code, so the text usually matches and shows black. SQL
        ' Server's = ignores trailing spaces, though, so a typed "AB " still finds the row stored
        ' as "AB" but shows blue here.
        If txt_masonv.Text = DR("Maso_NV").ToString Then
            txt_masonv.ForeColor = Color.Black
        Else
            txt_masonv.ForeColor = Color.Blue
        End If
        ' Combo boxes are compared by their displayed Text, not by a selected index or value.
        If cb_quoctich.Text = DR("Quoctich").ToString Then
            cb_quoctich.ForeColor = Color.Black
        Else
            cb_quoctich.ForeColor = Color.Blue
        End If
        If txt_cmnd.Text = DR("So_Cmnd").ToString Then
            txt_cmnd.ForeColor = Color.Black
        Else
            txt_cmnd.ForeColor = Color.Blue
        End If
        If DR("Ngaycap").ToString <> "" Then
            If loclayso(txt_ngaycap.Text) = loclayso(DR("Ngaycap").ToShortDateString) Then
                txt_ngaycap.ForeColor = Color.Black
            Else
                txt_ngaycap.ForeColor = Color.Blue
            End If
        Else
            txt_ngaycap.ForeColor = Color.Blue
        End If
        If txt_noicap.Text = DR("Noicap").ToString Then
            txt_noicap.ForeColor = Color.Black
        Else
            txt_noicap.ForeColor = Color.Blue
        End If
        If txt_chuyenmon.Text = DR("Chuyenmon").ToString Then
            txt_chuyenmon.ForeColor = Color.Black
        Else
            txt_chuyenmon.ForeColor = Color.Blue
        End If
        If txt_truong.Text = DR("Truong_daotao").ToString Then
            txt_truong.ForeColor = Color.Black
        Else
            txt_truong.ForeColor = Color.Blue
        End If
        ' The company is compared through txt_cty. On a difference, "Xí nghiệp Sao Mai" marks
        ' Radio_28 blue, and any other text marks Radio_41 blue.
        If txt_cty.Text = DR("Thuoc_congty").ToString Then
            Radio_41.ForeColor = Color.Black
            Radio_28.ForeColor = Color.Black
        Else
            If txt_cty.Text = "Xí nghiệp Sao Mai" Then
                Radio_28.ForeColor = Color.Blue
                Radio_41.ForeColor = Color.Black
            Else
                Radio_28.ForeColor = Color.Black
                Radio_41.ForeColor = Color.Blue
            End If
        End If
        ' True/true and false/false give black, and any mismatch gives blue, so this is equality
        ' between the stored flag and the checkbox state. It relies on the column holding a
        ' boolean that late binding can compare with True.
        If (DR("Nop_CMND") = True And cb_nop_cmnd.Checked = True) Or (DR("Nop_CMND") = False And cb_nop_cmnd.Checked = False) Then
            cb_nop_cmnd.ForeColor = Color.Black
        Else
            cb_nop_cmnd.ForeColor = Color.Blue
        End If
        ' Same two-state equality as the ID card flag, using the diploma column and its checkbox.
        If (DR("Nop_Vanbang") = True And cb_nop_vanbang.Checked = True) Or (DR("Nop_Vanbang") = False And cb_nop_vanbang.Checked = False) Then
            cb_nop_vanbang.ForeColor = Color.Black
        Else
            cb_nop_vanbang.ForeColor = Color.Blue
        End If
        If txt_trinhdotienganh.Text = DR("Trinhdo_TA").ToString Then
            txt_trinhdotienganh.ForeColor = Color.Black
        Else
            txt_trinhdotienganh.ForeColor = Color.Blue
        End If
        If txt_vanbangbosung.Text = DR("Vanbang_bosung").ToString Then
            txt_vanbangbosung.ForeColor = Color.Black
        Else
            txt_vanbangbosung.ForeColor = Color.Blue
        End If
        ' The scan path is the only field with three outcomes. An edited path shows blue. An
        ' unchanged empty path shows black. An unchanged non-empty path shows black if FileExists
        ' finds the file, and red if it does not.
        If txt_url_filescan.Text = DR("Url_FileScan").ToString Then
            If txt_url_filescan.Text <> "" Then
                If FileExists(txt_url_filescan.Text) Then
                    txt_url_filescan.ForeColor = Color.Black
                Else
                    txt_url_filescan.ForeColor = Color.Red
                End If
            Else
                txt_url_filescan.ForeColor = Color.Black
            End If
        Else
            txt_url_filescan.ForeColor = Color.Blue
        End If
        ' Permanent address (the _tt controls) and current address (the _nq controls) are checked
        ' as two groups of province, district, ward and street line, each compared on its own.
        If cb_TP_tt.Text = DR("Tinh_TT").ToString Then
            cb_TP_tt.ForeColor = Color.Black
        Else
            cb_TP_tt.ForeColor = Color.Blue
        End If
        If cb_QH_tt.Text = DR("QuanHuyen_TT").ToString Then
            cb_QH_tt.ForeColor = Color.Black
        Else
            cb_QH_tt.ForeColor = Color.Blue
        End If
        If cb_PX_tt.Text = DR("PhuongXa_TT").ToString Then
            cb_PX_tt.ForeColor = Color.Black
        Else
            cb_PX_tt.ForeColor = Color.Blue
        End If
        If txt_diachi_tt.Text = DR("Diachi_TT").ToString Then
            txt_diachi_tt.ForeColor = Color.Black
        Else
            txt_diachi_tt.ForeColor = Color.Blue
        End If
        If cb_TP_nq.Text = DR("Tinh_NQ").ToString Then
            cb_TP_nq.ForeColor = Color.Black
        Else
            cb_TP_nq.ForeColor = Color.Blue
        End If
        If cb_QH_nq.Text = DR("QuanHuyen_NQ").ToString Then
            cb_QH_nq.ForeColor = Color.Black
        Else
            cb_QH_nq.ForeColor = Color.Blue
        End If
        If cb_PX_nq.Text = DR("PhuongXa_NQ").ToString Then
            cb_PX_nq.ForeColor = Color.Black
        Else
            cb_PX_nq.ForeColor = Color.Blue
        End If
        If txt_diachi_nq.Text = DR("Diachi_NQ").ToString Then
            txt_diachi_nq.ForeColor = Color.Black
        Else
            txt_diachi_nq.ForeColor = Color.Blue
        End If
        ' The division is compared through txt_thuockhoi. On a difference, "Khối Resort" marks
        ' Radio_resort blue, and any other text marks Radio_lua blue.
        If txt_thuockhoi.Text = DR("Thuockhoi").ToString Then
            Radio_resort.ForeColor = Color.Black
            Radio_lua.ForeColor = Color.Black
        Else
            If txt_thuockhoi.Text = "Khối Resort" Then
                Radio_resort.ForeColor = Color.Blue
                Radio_lua.ForeColor = Color.Black
            Else
                Radio_resort.ForeColor = Color.Black
                Radio_lua.ForeColor = Color.Blue
            End If
        End If
        If cb_phongban.Text = DR("Bophan").ToString Then
            cb_phongban.ForeColor = Color.Black
        Else
            cb_phongban.ForeColor = Color.Blue
        End If
        If cb_chucvu.Text = DR("Chucvu").ToString Then
            cb_chucvu.ForeColor = Color.Black
        Else
            cb_chucvu.ForeColor = Color.Blue
        End If
        ' For salaries, only the textbox side passes through loclayso, and the stored value is
        ' used as its ToString. A field therefore shows black only when loclayso's output matches
        ' the stored text character for character.
        If loclayso(txt_luongthuviec.Text) = DR("Luong_thuviec").ToString Then
            txt_luongthuviec.ForeColor = Color.Black
        Else
            txt_luongthuviec.ForeColor = Color.Blue
        End If
        If loclayso(txt_luongchinhthuc.Text) = DR("Luong_chinhthuc").ToString Then
            txt_luongchinhthuc.ForeColor = Color.Black
        Else
            txt_luongchinhthuc.ForeColor = Color.Blue
        End If
        If loclayso(txt_luongbhxh.Text) = DR("Luong_BHXH").ToString Then
            txt_luongbhxh.ForeColor = Color.Black
        Else
            txt_luongbhxh.ForeColor = Color.Blue
        End If
        ' Insurance number, bank account number and bank name are compared as plain text, the same
        ' way as the identity fields above.
        If txt_mabhxh.Text = DR("Maso_BHXH").ToString Then
            txt_mabhxh.ForeColor = Color.Black
        Else
            txt_mabhxh.ForeColor = Color.Blue
        End If
        If txt_sobank.Text = DR("So_Bank").ToString Then
            txt_sobank.ForeColor = Color.Black
        Else
            txt_sobank.ForeColor = Color.Blue
        End If
        If txt_tenbank.Text = DR("Ten_Bank").ToString Then
            txt_tenbank.ForeColor = Color.Black
        Else
            txt_tenbank.ForeColor = Color.Blue
        End If
        If txt_tenbank.Text = DR("Ten_Bank").ToString Then
            txt_tenbank.ForeColor = Color.Black
        Else
            txt_tenbank.ForeColor = Color.Blue
        End If
        ' The trial start date, the three contract dates and the end date all follow the same
        ' empty-check and loclayso rule as the birth date.
        If DR("Ngaythuviec").ToString <> "" Then
            If loclayso(txt_ngaythuviec.Text) = loclayso(DR("Ngaythuviec").ToShortDateString) Then
                txt_ngaythuviec.ForeColor = Color.Black
            Else
                txt_ngaythuviec.ForeColor = Color.Blue
            End If
        Else
            txt_ngaythuviec.ForeColor = Color.Blue
        End If
        If DR("Ngay_HDLD1").ToString <> "" Then
            If loclayso(txt_ngayhdld1.Text) = loclayso(DR("Ngay_HDLD1").ToShortDateString) Then
                txt_ngayhdld1.ForeColor = Color.Black
            Else
                txt_ngayhdld1.ForeColor = Color.Blue
            End If
        Else
            txt_ngayhdld1.ForeColor = Color.Blue
        End If
        If DR("Ngay_HDLD2").ToString <> "" Then
            If loclayso(txt_ngayhdld2.Text) = loclayso(DR("Ngay_HDLD2").ToShortDateString) Then
                txt_ngayhdld2.ForeColor = Color.Black
            Else
                txt_ngayhdld2.ForeColor = Color.Blue
            End If
        Else
            txt_ngayhdld2.ForeColor = Color.Blue
        End If
        If DR("Ngay_HDLD3").ToString <> "" Then
            If loclayso(txt_ngayhdld3.Text) = loclayso(DR("Ngay_HDLD3").ToShortDateString) Then
                txt_ngayhdld3.ForeColor = Color.Black
            Else
                txt_ngayhdld3.ForeColor = Color.Blue
            End If
        Else
            txt_ngayhdld3.ForeColor = Color.Blue
        End If
        If DR("Ngayketthuc").ToString <> "" Then
            If loclayso(txt_ngaykethuc.Text) = loclayso(DR("Ngayketthuc").ToShortDateString) Then
                txt_ngaykethuc.ForeColor = Color.Black
            Else
                txt_ngaykethuc.ForeColor = Color.Blue
            End If
        Else
            txt_ngaykethuc.ForeColor = Color.Blue
        End If

        ' Trial length, contract types and contract numbers are compared by their displayed text,
        ' with one check for each of the three contract slots.
        If cb_sothangthuviec.Text = DR("Sothang_thuviec").ToString Then
            cb_sothangthuviec.ForeColor = Color.Black
        Else
            cb_sothangthuviec.ForeColor = Color.Blue
        End If
        If cb_loaihdld1.Text = DR("Loai_HDLD1").ToString Then
            cb_loaihdld1.ForeColor = Color.Black
        Else
            cb_loaihdld1.ForeColor = Color.Blue
        End If
        If cb_loaihdld2.Text = DR("Loai_HDLD2").ToString Then
            cb_loaihdld2.ForeColor = Color.Black
        Else
            cb_loaihdld2.ForeColor = Color.Blue
        End If
        If cb_loaihdld3.Text = DR("Loai_HDLD3").ToString Then
            cb_loaihdld3.ForeColor = Color.Black
        Else
            cb_loaihdld3.ForeColor = Color.Blue
        End If
        If txt_sohdld1.Text = DR("So_HDLD1").ToString Then
            txt_sohdld1.ForeColor = Color.Black
        Else
            txt_sohdld1.ForeColor = Color.Blue
        End If
        If txt_sohdld2.Text = DR("So_HDLD2").ToString Then
            txt_sohdld2.ForeColor = Color.Black
        Else
            txt_sohdld2.ForeColor = Color.Blue
        End If
        If txt_sohdld3.Text = DR("So_HDLD3").ToString Then
            txt_sohdld3.ForeColor = Color.Black
        Else
            txt_sohdld3.ForeColor = Color.Blue
        End If
        ' The decision number is the last field checked. A new field added to checkedit also needs
        ' a line in xoamau, or its marker can stay blue or red after the form is reset.
        If txt_soqdnv.Text = DR("So_QDNV").ToString Then
            txt_soqdnv.ForeColor = Color.Black
        Else
            txt_soqdnv.ForeColor = Color.Blue
        End If
    End Sub
    ''' <summary>
    ''' Resets every control that checkedit colors back to black, including the red missing-file
    ''' state of the scan path. checkedit calls it when no stored row matches the code, so a code
    ''' with no record leaves no stale marks from the last employee viewed.
    ''' </summary>
    Private Sub xoamau()
        'clear màu sau khi load xong
        txt_hovaten.ForeColor = Color.Black
        txt_ngaysinh.ForeColor = Color.Black
        txt_sdt.ForeColor = Color.Black
        txt_email.ForeColor = Color.Black
        Radio_nam.ForeColor = Color.Black
        Radio_nu.ForeColor = Color.Black
        txt_trinhdo.ForeColor = Color.Black
        txt_masonv.ForeColor = Color.Black
        cb_quoctich.ForeColor = Color.Black
        txt_cmnd.ForeColor = Color.Black
        txt_ngaycap.ForeColor = Color.Black
        txt_noicap.ForeColor = Color.Black
        txt_chuyenmon.ForeColor = Color.Black
        txt_truong.ForeColor = Color.Black
        Radio_28.ForeColor = Color.Black
        Radio_41.ForeColor = Color.Black
        cb_nop_cmnd.ForeColor = Color.Black
        cb_nop_vanbang.ForeColor = Color.Black
        txt_trinhdotienganh.ForeColor = Color.Black
        txt_vanbangbosung.ForeColor = Color.Black
        txt_url_filescan.ForeColor = Color.Black
        cb_TP_tt.ForeColor = Color.Black
        cb_QH_tt.ForeColor = Color.Black
        cb_PX_tt.ForeColor = Color.Black
        txt_diachi_tt.ForeColor = Color.Black
        cb_TP_nq.ForeColor = Color.Black
        cb_QH_nq.ForeColor = Color.Black
        cb_PX_nq.ForeColor = Color.Black
        txt_diachi_nq.ForeColor = Color.Black
        Radio_resort.ForeColor = Color.Black
        Radio_lua.ForeColor = Color.Black
        cb_phongban.ForeColor = Color.Black
        cb_chucvu.ForeColor = Color.Black
        txt_luongthuviec.ForeColor = Color.Black
        txt_luongchinhthuc.ForeColor = Color.Black
        txt_luongbhxh.ForeColor = Color.Black
        txt_mabhxh.ForeColor = Color.Black
        txt_sobank.ForeColor = Color.Black
        txt_tenbank.ForeColor = Color.Black
        txt_ngaythuviec.ForeColor = Color.Black
        txt_ngayhdld1.ForeColor = Color.Black
        txt_ngayhdld2.ForeColor = Color.Black
        txt_ngayhdld3.ForeColor = Color.Black
        txt_ngaykethuc.ForeColor = Color.Black
        cb_sothangthuviec.ForeColor = Color.Black
        cb_loaihdld1.ForeColor = Color.Black
        cb_loaihdld2.ForeColor = Color.Black
        cb_loaihdld3.ForeColor = Color.Black

        txt_sohdld1.ForeColor = Color.Black
        txt_sohdld2.ForeColor = Color.Black
        txt_sohdld3.ForeColor = Color.Black
        txt_soqdnv.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Each handler below reruns the whole comparison for one control. A single keystroke therefore
    ''' costs one database query plus a recolor of every field, and the colors stay in step with
    ''' whatever the user has typed so far.
    ''' </summary>
    Private Sub txt_hovaten_TextChanged(sender As Object, e As EventArgs) Handles txt_hovaten.TextChanged
        Call checkedit()
    End Sub

    ''' <summary>
    ''' Phone edits are rechecked through the same loclayso comparison used in checkedit.
    ''' </summary>
    Private Sub txt_sdt_TextChanged(sender As Object, e As EventArgs) Handles txt_sdt.TextChanged
        Call checkedit()
    End Sub

    ''' <summary>
    ''' Birth date edits retrigger the check on every keystroke, so a partly typed date shows blue
    ''' until it matches the stored date.
    ''' </summary>
    Private Sub txt_ngaysinh_TextChanged(sender As Object, e As EventArgs) Handles txt_ngaysinh.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_email_TextChanged(sender As Object, e As EventArgs) Handles txt_email.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_trinhdo_TextChanged(sender As Object, e As EventArgs) Handles txt_trinhdo.TextChanged
        Call checkedit()
    End Sub

    ''' <summary>
    ''' A combo box raises TextChanged both when an item is picked and when text is typed, so either
    ''' way reruns the check.
    ''' </summary>
    Private Sub cb_quoctich_TextChanged(sender As Object, e As EventArgs) Handles cb_quoctich.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_cmnd_TextChanged(sender As Object, e As EventArgs) Handles txt_cmnd.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_ngaycap_TextChanged(sender As Object, e As EventArgs) Handles txt_ngaycap.TextChanged
        Call checkedit()
    End Sub
    Private Sub txt_noicap_TextChanged(sender As Object, e As EventArgs) Handles txt_noicap.TextChanged
        Call checkedit()
    End Sub
    Private Sub txt_chuyenmon_TextChanged(sender As Object, e As EventArgs) Handles txt_chuyenmon.TextChanged
        Call checkedit()
    End Sub
    Private Sub txt_truong_TextChanged(sender As Object, e As EventArgs) Handles txt_truong.TextChanged
        Call checkedit()
    End Sub

    ''' <summary>
    ''' The two document checkboxes use CheckedChanged, so ticking or unticking them reruns the
    ''' boolean comparison in checkedit.
    ''' </summary>
    Private Sub cb_nop_cmnd_CheckedChanged(sender As Object, e As EventArgs) Handles cb_nop_cmnd.CheckedChanged
        Call checkedit()
    End Sub
    Private Sub cb_nop_vanbang_CheckedChanged(sender As Object, e As EventArgs) Handles cb_nop_vanbang.CheckedChanged
        Call checkedit()
    End Sub

    Private Sub txt_trinhdotienganh_TextChanged(sender As Object, e As EventArgs) Handles txt_trinhdotienganh.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_vanbangbosung_TextChanged(sender As Object, e As EventArgs) Handles txt_vanbangbosung.TextChanged
        Call checkedit()
    End Sub

    ''' <summary>
    ''' Changing the scan path also reruns the FileExists test, so the red marker updates as soon as
    ''' the path text changes.
    ''' </summary>
    Private Sub txt_url_filescan_TextChanged(sender As Object, e As EventArgs) Handles txt_url_filescan.TextChanged
        Call checkedit()
    End Sub

    Private Sub cb_TP_tt_TextChanged(sender As Object, e As EventArgs) Handles cb_TP_tt.TextChanged
        Call checkedit()
    End Sub

    Private Sub cb_QH_tt_TextChanged(sender As Object, e As EventArgs) Handles cb_QH_tt.TextChanged
        Call checkedit()
    End Sub

    Private Sub cb_PX_tt_TextChanged(sender As Object, e As EventArgs) Handles cb_PX_tt.TextChanged
        Call checkedit()
    End Sub

    ''' <summary>
    ''' This handler fires when the checkbox's caption text changes, not when it is ticked; ticking
    ''' is handled by cb_nop_cmnd_CheckedChanged.
    ''' </summary>
    Private Sub cb_nop_cmnd_TextChanged(sender As Object, e As EventArgs) Handles cb_nop_cmnd.TextChanged
        Call checkedit()
    End Sub

    Private Sub cb_QH_nq_TextChanged(sender As Object, e As EventArgs) Handles cb_QH_nq.TextChanged
        Call checkedit()
    End Sub
    Private Sub cb_PX_nq_TextChanged(sender As Object, e As EventArgs) Handles cb_PX_nq.TextChanged
        Call checkedit()
    End Sub
    Private Sub txt_diachi_nq_TextChanged(sender As Object, e As EventArgs) Handles txt_diachi_nq.TextChanged
        Call checkedit()
    End Sub

    Private Sub cb_phongban_TextChanged(sender As Object, e As EventArgs) Handles cb_phongban.TextChanged
        Call checkedit()
    End Sub

    Private Sub cb_chucvu_TextChanged(sender As Object, e As EventArgs) Handles cb_chucvu.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_mabhxh_TextChanged(sender As Object, e As EventArgs) Handles txt_mabhxh.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_sobank_TextChanged(sender As Object, e As EventArgs) Handles txt_sobank.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_tenbank_TextChanged(sender As Object, e As EventArgs) Handles txt_tenbank.TextChanged
        Call checkedit()
    End Sub

    ''' <summary>
    ''' The date boxes below recheck against their stored dates, and a box whose stored date is
    ''' empty stays blue whatever is typed.
    ''' </summary>
    Private Sub txt_ngaythuviec_TextChanged(sender As Object, e As EventArgs) Handles txt_ngaythuviec.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_ngayhdld1_TextChanged(sender As Object, e As EventArgs) Handles txt_ngayhdld1.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_ngayhdld2_TextChanged(sender As Object, e As EventArgs) Handles txt_ngayhdld2.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_ngayhdld3_TextChanged(sender As Object, e As EventArgs) Handles txt_ngayhdld3.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_ngaykethuc_TextChanged(sender As Object, e As EventArgs) Handles txt_ngaykethuc.TextChanged
        Call checkedit()
    End Sub

    ''' <summary>
    ''' The trial length and contract type combo boxes are rechecked by their displayed text.
    ''' </summary>
    Private Sub cb_sothangthuviec_TextChanged(sender As Object, e As EventArgs) Handles cb_sothangthuviec.TextChanged
        Call checkedit()
    End Sub

    Private Sub cb_loaihdld1_TextChanged(sender As Object, e As EventArgs) Handles cb_loaihdld1.TextChanged
        Call checkedit()
    End Sub

    Private Sub cb_loaihdld2_TextChanged(sender As Object, e As EventArgs) Handles cb_loaihdld2.TextChanged
        Call checkedit()
    End Sub

    Private Sub cb_loaihdld3_TextChanged(sender As Object, e As EventArgs) Handles cb_loaihdld3.TextChanged
        Call checkedit()
    End Sub

    ''' <summary>
    ''' The contract and decision number boxes rerun the plain text comparison on each change.
    ''' </summary>
    Private Sub txt_sohdld1_TextChanged(sender As Object, e As EventArgs) Handles txt_sohdld1.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_sohdld2_TextChanged(sender As Object, e As EventArgs) Handles txt_sohdld2.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_sohdld3_TextChanged(sender As Object, e As EventArgs) Handles txt_sohdld3.TextChanged
        Call checkedit()
    End Sub

    Private Sub txt_soqdnv_TextChanged(sender As Object, e As EventArgs) Handles txt_soqdnv.TextChanged
        Call checkedit()
    End Sub


End Class
