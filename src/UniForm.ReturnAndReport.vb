' Handles the uniform-return screen of the form and prints issue or return reports through Crystal
' Reports. Typing an employee code fills in the name. The find button lists that employee's
' unreturned issue records in a popup list view. Clicking a record there, or in lv_ht, fills the
' return fields and checks the matching size radio. The size radios all feed lb_size_ht, and the
' lost quantity times the unit price fills the compensation box. The report button picks an issue
' or return report from whichever panel is visible, sets TypeReport, and shows Report_Main.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class UniForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Regroups the amount with thousands separators as it changes, for example 1500000 becomes
    ''' "1,500,000" under a comma culture. The caret is moved to the end because replacing Text
    ''' resets the selection. Non-numeric text is left untouched.
    ''' </summary>
    Private Sub txt_tiendenbu_ht_TextChanged(sender As Object, e As EventArgs) Handles txt_tiendenbu_ht.TextChanged
        If IsNumeric(txt_tiendenbu_ht.Text) Then
            Dim giatri As Double = CDbl(txt_tiendenbu_ht.Text)
            txt_tiendenbu_ht.Text = giatri.ToString("###,###,###")
            txt_tiendenbu_ht.SelectionStart = txt_tiendenbu_ht.Text.Length
        End If
    End Sub

    Private Sub txt_dongia_ht_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_dongia_ht.KeyPress
        Dim maphim As Integer = Asc(e.KeyChar)
        ' Lets through digits 0-9 (48-57), backspace (8) and '.' (46). Every other key is
        ' swallowed.
        e.Handled = NOT (maphim >= 48 And maphim <= 57 Or maphim = 8 Or maphim = 46)
    End Sub
    ''' <summary>
    ''' Uses the same key filter as the unit-price box, so the compensation amount can only be typed
    ''' as digits and '.'.
    ''' </summary>
    Private Sub txt_tiendenbu_ht_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_tiendenbu_ht.KeyPress
        Dim maphim As Integer = Asc(e.KeyChar)
        e.Handled = NOT (maphim >= 48 And maphim <= 57 Or maphim = 8 Or maphim = 46)
    End Sub


    ''' <summary>
    ''' Compensation is the lost quantity times the unit price, both passed through loclayso.
    ''' Writing the product into txt_tiendenbu_ht raises that box's TextChanged, which then adds the
    ''' group separators.
    ''' </summary>
    Private Sub txt_soluongmat_ht_TextChanged(sender As Object, e As EventArgs) Handles txt_soluongmat_ht.TextChanged
        txt_tiendenbu_ht.Text = loclayso(txt_soluongmat_ht.Text) * loclayso(txt_dongia_ht.Text)
    End Sub

    ''' <summary>
    ''' All seven size radios route to Sizedp_ht. CheckedChanged fires for both the radio losing its
    ''' check and the one gaining it, so Sizedp_ht can run twice per switch and ends on the newly
    ''' checked size.
    ''' </summary>
    Private Sub radio_s_ht_CheckedChanged(sender As Object, e As EventArgs) Handles radio_s_ht.CheckedChanged
        Sizedp_ht()
    End Sub

    Private Sub radio_free_ht_CheckedChanged(sender As Object, e As EventArgs) Handles radio_free_ht.CheckedChanged
        Sizedp_ht()
    End Sub

    Private Sub radio_m_ht_CheckedChanged(sender As Object, e As EventArgs) Handles radio_m_ht.CheckedChanged
        Sizedp_ht()
    End Sub

    Private Sub radio_l_ht_CheckedChanged(sender As Object, e As EventArgs) Handles radio_l_ht.CheckedChanged
        Sizedp_ht()
    End Sub

    Private Sub radio_xl_ht_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xl_ht.CheckedChanged
        Sizedp_ht()
    End Sub

    Private Sub radio_xxl_ht_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xxl_ht.CheckedChanged
        Sizedp_ht()
    End Sub

    Private Sub radio_xxxl_ht_CheckedChanged(sender As Object, e As EventArgs) Handles radio_xxxl_ht.CheckedChanged
        Sizedp_ht()
    End Sub

    ''' <summary>
    ''' Puts the size picked on the return tab into lb_size_ht.
    ''' </summary>
    Private Sub Sizedp_ht()
        ' The checks run in sequence and each overwrites the label. If no radio is checked, the
        ' label keeps its previous text.
        If radio_free_ht.Checked = True Then lb_size_ht.Text = "Free Size"
        If radio_s_ht.Checked = True Then lb_size_ht.Text = "S"
        If radio_m_ht.Checked = True Then lb_size_ht.Text = "M"
        If radio_l_ht.Checked = True Then lb_size_ht.Text = "L"
        If radio_xl_ht.Checked = True Then lb_size_ht.Text = "XL"
        If radio_xxl_ht.Checked = True Then lb_size_ht.Text = "XXL"
        If radio_xxxl_ht.Checked = True Then lb_size_ht.Text = "XXXL"
    End Sub


    ''' <summary>
    ''' Runs on every keystroke and doubles single quotes before building the query. The name is
    ''' filled only when exactly one DataWork row matches. Otherwise the name box keeps whatever it
    ''' held.
    ''' </summary>
    Private Sub txt_manv_ht_TextChanged(sender As Object, e As EventArgs) Handles txt_manv_ht.TextChanged
        Dim dt As New DataTable
        dt = SQL.truyvan("Select * From DataWork where Maso_NV = '" & txt_manv_ht.Text.Replace("'", "''") & "' ", SQL.DBCon)
        If dt.Rows.Count = 1 Then
            Dim row As DataRow = dt.Rows(0)
            txt_tennv_ht.Text = row.Item("Hoten").ToString()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same filter as the money boxes, so an employee code can only contain digits and
    ''' '.'.
    ''' </summary>
    Private Sub txt_manv_ht_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_manv_ht.KeyPress

        Dim maphim As Integer = Asc(e.KeyChar)
        e.Handled = NOT (maphim >= 48 And maphim <= 57 Or maphim = 8 Or maphim = 46)
    End Sub

    ''' <summary>
    ''' Finds this employee's issue records whose Refurn flag is 'False', oldest Ngayxuat first, and
    ''' shows them in lv_timkiem. An employee with no such record gets an error box instead.
    ''' </summary>
    Private Sub btn_find_Click(sender As Object, e As EventArgs) Handles btn_find.Click
        Dim dt As New DataTable
        dt = SQL.truyvan("Select * From UniForm_xuat where Refurn = 'False' and User_ID = '" & txt_manv_ht.Text.Replace("'", "''") & "' Order by Ngayxuat ASC ", SQL.DBCon)
        If dt.Rows.Count < 1 Then
            MessageBox.Show("Mã số nhân viên này chưa nhận đồng phục!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            ' The list view is positioned and sized over the screen each time, so it behaves as a
            ' popup.
            lv_timkiem.Location = New Point(313, 197)
            lv_timkiem.Size = New Size(613, 243)
            lv_timkiem.Visible = True
            ' Clear removes the columns as well as the items, so the eight columns below are
            ' rebuilt on every search instead of piling up.
            lv_timkiem.Clear()
            lv_timkiem.View = View.Details
            lv_timkiem.GridLines = True
            lv_timkiem.FullRowSelect = True
            lv_timkiem.Columns.Add("ID", 30)
            lv_timkiem.Columns.Add("Tên Đồng Phục", 130)
            lv_timkiem.Columns.Add("Tên NV", 130)
            lv_timkiem.Columns.Add("Mã NV", 50)
            lv_timkiem.Columns.Add("Số lượng", 60)
            lv_timkiem.Columns.Add("Size", 40)
            lv_timkiem.Columns.Add("Ngày nhận", 80)
            lv_timkiem.Columns.Add("Mã xuất kho", 80)

            ' The array is reused for each row. Index 7 carries ID_Xuat, which lv_timkiem_Click
            ' reads back as SubItems(7).
            Dim SubItem(8) As String
            Dim itm As ListViewItem
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim row As DataRow = dt.Rows(i)
                SubItem(0) = row.Item("ID_Un").ToString()
                SubItem(1) = row.Item("Name_Un").ToString()
                SubItem(2) = row.Item("User_Name").ToString()
                SubItem(3) = row.Item("User_ID").ToString()
                SubItem(4) = row.Item("Soluong").ToString()
                SubItem(5) = row.Item("Size").ToString()
                SubItem(6) = row.Item("Ngayxuat").ToString()
                SubItem(7) = row.Item("ID_Xuat").ToString()
                itm = New ListViewItem(SubItem)
                lv_timkiem.Items.Add(itm)
            Next
            MessageBox.Show("Tìm thấy" & " [" & dt.Rows.Count & "] lần xuất kho đối với mã nhân viên" & " [" & txt_manv_ht.Text & "]!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    ''' <summary>
    ''' The popup hides as soon as the pointer leaves it.
    ''' </summary>
    Private Sub lv_timkiem_MouseLeave(sender As Object, e As EventArgs) Handles lv_timkiem.MouseLeave
        lv_timkiem.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the chosen issue record by its ID_Xuat from column 7 and copies its employee,
    ''' uniform and quantity into the return fields. The fields are filled only when exactly one
    ''' record matches.
    ''' </summary>
    Private Sub lv_timkiem_Click(sender As Object, e As EventArgs) Handles lv_timkiem.Click
        MsgBox("Đã chọn mã xuất kho: " & lv_timkiem.SelectedItems(0).SubItems(7).Text)
        Dim dt As New DataTable
        dt = SQL.truyvan("Select * From UniForm_xuat where ID_Xuat = '" & lv_timkiem.SelectedItems(0).SubItems(7).Text.Replace("'", "''") & "'", SQL.DBCon)
        If dt.Rows.Count = 1 Then
            Dim row As DataRow = dt.Rows(0)

            txt_maxuat_ht.Text = lv_timkiem.SelectedItems(0).SubItems(7).Text
            txt_manv_ht.Text = row.Item("User_ID").ToString()
            txt_tennv_ht.Text = row.Item("User_Name").ToString()
            txt_madp_ht.Text = row.Item("ID_Un").ToString()
            txt_tendp_ht.Text = row.Item("Name_Un").ToString()
            txt_soluongmuon_ht.Text = row.Item("Soluong").ToString()

            Dim dt_2 As New DataTable
            ' The unit comes from UniForm_ID, and the same Donvi is shown beside the borrowed,
            ' returned and lost quantities.
            dt_2 = SQL.truyvan("Select * From UniForm_ID where ID_Un = '" & row.Item("ID_Un").ToString().Replace("'", "''") & "'", SQL.DBCon)
            If dt_2.Rows.Count = 1 Then
                Dim row_2 As DataRow = dt_2.Rows(0)
                lb_donvimuon_ht.Text = row_2.Item("Donvi").ToString()
                lb_donvi_ht.Text = row_2.Item("Donvi").ToString()
                lb_donvimat_ht.Text = row_2.Item("Donvi").ToString()
            End If
            ' Checking a radio raises its CheckedChanged, which runs Sizedp_ht, so lb_size_ht
            ' follows the stored size.
            If row.Item("Size").ToString() = "Free Size" Then radio_free_ht.Checked = True
            If row.Item("Size").ToString() = "S" Then radio_s_ht.Checked = True
            If row.Item("Size").ToString() = "M" Then radio_m_ht.Checked = True
            If row.Item("Size").ToString() = "L" Then radio_l_ht.Checked = True
            If row.Item("Size").ToString() = "XL" Then radio_xl_ht.Checked = True
            If row.Item("Size").ToString() = "XXL" Then radio_xxl_ht.Checked = True
            If row.Item("Size").ToString() = "XXXL" Then radio_xxxl_ht.Checked = True

            ' The Lock text is converted to Boolean, so the column must read as "True" or "False".
            ' On a locked record btn_Save appears only when Permisson is True. On an unlocked
            ' record it always appears.
            If CType(row.Item("Lock").ToString(), Boolean) Then
                cb_lock_ht.Checked = True
                If Permisson = True Then
                    btn_Save.Visible = True
                Else
                    btn_Save.Visible = False
                End If
            Else
                btn_Save.Visible = True
                cb_lock_ht.Checked = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Acts only while the return panel is showing. The employee code and name come from columns 3
    ''' and 2 of lv_ht, and the rest comes from the stored issue record.
    ''' </summary>
    Private Sub lv_ht_Click(sender As Object, e As EventArgs) Handles lv_ht.Click
        If Panel_hoantra.Visible = True Then
            MsgBox("Đã chọn mã xuất kho: " & lv_ht.SelectedItems(0).SubItems(7).Text)
            Dim dt As New DataTable
            dt = SQL.truyvan("Select * From UniForm_xuat where ID_Xuat = N'" & lv_ht.SelectedItems(0).SubItems(7).Text.Replace("'", "''") & "' ;", SQL.DBCon)
            Dim row As DataRow = dt.Rows(0)

            txt_maxuat_ht.Text = lv_ht.SelectedItems(0).SubItems(7).Text
            txt_manv_ht.Text = lv_ht.SelectedItems(0).SubItems(3).Text
            txt_tennv_ht.Text = lv_ht.SelectedItems(0).SubItems(2).Text
            txt_madp_ht.Text = row.Item("ID_Un").ToString()
            txt_tendp_ht.Text = row.Item("Name_Un").ToString()
            txt_soluongmuon_ht.Text = row.Item("Soluong").ToString()
            ' Set directly here, and again through Sizedp_ht when the matching radio below becomes
            ' checked.
            lb_size_ht.Text = row.Item("Size").ToString()

            If lb_size_ht.Text = "Free Size" Then radio_free_ht.Checked = True
            If lb_size_ht.Text = "S" Then radio_s_ht.Checked = True
            If lb_size_ht.Text = "M" Then radio_m_ht.Checked = True
            If lb_size_ht.Text = "L" Then radio_l_ht.Checked = True
            If lb_size_ht.Text = "XL" Then radio_xl_ht.Checked = True
            If lb_size_ht.Text = "XXL" Then radio_xxl_ht.Checked = True
            If lb_size_ht.Text = "XXXL" Then radio_xxxl_ht.Checked = True
            Dim dt_2 As New DataTable
            dt_2 = SQL.truyvan("Select Donvi From UniForm_ID where ID_Un = N'" & txt_madp_ht.Text.Replace("'", "''") & "' ;", SQL.DBCon)
            lb_donvi_ht.Text = dt_2.Rows(0)(0).ToString()
            lb_donvimat_ht.Text = dt_2.Rows(0)(0).ToString()
            lb_donvimuon_ht.Text = dt_2.Rows(0)(0).ToString()
            ' Loads the stored return date, and btn_add_ht is hidden while an existing record is
            ' shown.
            txt_ngaytra.Text = row.Item("Ngaytra").ToString()
            btn_add_ht.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Each visible panel runs its own branch and sets TypeReport, 1 for issues and 2 for returns.
    ''' If both panels were visible, the return branch runs second and its title and source win.
    ''' Report_Main is shown in every case.
    ''' </summary>
    Private Sub btn_report_Click(sender As Object, e As EventArgs) Handles btn_report.Click
        If Panel_xuatkho.Visible = True Then
            TypeReport = 1
            Report_Main.label_Title.Text = "IN REPORT XUẤT KHO ĐỒNG PHỤC"
            Dim dt As New DataTable
            dt = SQL.truyvan("Select * From UniForm_xuat where Refurn = 'False'  ", SQL.DBCon)
            Dim rpt As New Report_Crystal()
            rpt.SetDataSource(dt)
            Report_Main.CrystalReportViewer1.ReportSource = rpt
        End If

        If Panel_hoantra.Visible = True Then
            Report_Main.label_Title.Text = "IN REPORT HOÀN TRẢ ĐỒNG PHỤC"
            TypeReport = 2
            Dim dt As New DataTable
            ' The subquery puts the grand total of Tienmat into a VND column on every returned
            ' row, so row 0 alone supplies the total for the amount in words. With no returned row,
            ' an empty row stands in and the words stay blank.
            dt = SQL.truyvan("Select (Select SUM(Tienmat) From UniForm_Xuat where Refurn = 'True') As VND, * From UniForm_xuat where Refurn = 'True'  ", SQL.DBCon)
            Dim row As DataRow = If(dt.Rows.Count > 0, dt.Rows(0), dt.NewRow())
            Dim rpt As New Refurn_Report_Crystal()


            Dim tienbangchu As TextObject

            tienbangchu = rpt.Section1.ReportObjects("txt_tienbangchu")
            ' The words are written only when the total's text has at least three characters. For
            ' example, "150000" is spelled out by VND and followed by "đồng chẵn.", while an empty
            ' total from the blank row clears the field.
            If row.Item("VND").ToString().Length >= 3 Then
                tienbangchu.Text = VND(CStr(row.Item("VND"))) & "đồng chẵn."
            Else
                tienbangchu.Text = ""
            End If

            rpt.SetDataSource(dt)
            Report_Main.CrystalReportViewer1.ReportSource = rpt

        End If

        Report_Main.Show()
    End Sub

    ''' <summary>
    ''' Closing this form returns cPanel to its normal window state.
    ''' </summary>
    Private Sub UniForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        cPanel.WindowState = FormWindowState.Normal
    End Sub

End Class
