Partial Public Class Family
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the head of household and the ten relatives back to this employee's Family row
    ''' (the one Select_nhanthan read), then reloads the screen from it.
    ''' </summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' The eleven birth dates become Date or DBNull here, before any parameter is added.
        FixngayFamily()
        ' Parameters queue up on SQL until ExecQuery below sends them, so every placeholder in the
        ' UPDATE needs exactly one AddParam here. @masonv is used only in the WHERE clause: it
        ' picks the row, and Maso_NV itself is never rewritten.
        SQL.AddParam("@masonv", txt_masonv.Text)
        SQL.AddParam("@hoten", txt_hovaten.Text)
        ' Convert.ToByte turns the checkbox into 1 when checked and 0 when not, which is what
        ' Is_chuho receives.
        SQL.AddParam("@ischuho", Convert.ToByte(cb_nvchuho.Checked))
        ' Ma_hokhau and Noi_thuongtru are single columns stored once on this row, not once per
        ' relative slot.
        SQL.AddParam("@mahokhau", txt_mahokhau.Text)
        SQL.AddParam("@noithuongtru", txt_noithuongtru.Text)
        SQL.AddParam("@hotench", txt_hovaten_ch.Text)
        ' ngaysinh_ch and the ten ngaysinh_n fields are read only after FixngayFamily has set
        ' them, so moving that call below these lines would send the values left from before it
        ' ran.
        SQL.AddParam("@ngaysinhch", ngaysinh_ch)
        SQL.AddParam("@gioitinhch", txt_gioitinh_ch.Text)
        SQL.AddParam("@quequanch", txt_quequan_ch.Text)
        SQL.AddParam("@cmndch", txt_cmnd_ch.Text)

        ' Relatives 1 to 10 each add the same six values: relationship, name, birth date, gender,
        ' hometown and ID number. These match the Quanhe_n to CMND_n columns. Text boxes go in as
        ' typed, so an empty box stores an empty string, and only the dates can become DBNull.
        SQL.AddParam("@quanhe1", cb_quanhe_1.Text)
        SQL.AddParam("@hoten1", txt_hovaten_1.Text)
        SQL.AddParam("@ngaysinh1", ngaysinh_1)
        SQL.AddParam("@gioitinh1", txt_gioitinh_1.Text)
        SQL.AddParam("@quequan1", txt_quequan_1.Text)
        SQL.AddParam("@cmnd1", txt_cmnd_1.Text)

        SQL.AddParam("@quanhe2", cb_quanhe_2.Text)
        SQL.AddParam("@hoten2", txt_hovaten_2.Text)
        SQL.AddParam("@ngaysinh2", ngaysinh_2)
        SQL.AddParam("@gioitinh2", txt_gioitinh_2.Text)
        SQL.AddParam("@quequan2", txt_quequan_2.Text)
        SQL.AddParam("@cmnd2", txt_cmnd_2.Text)

        SQL.AddParam("@quanhe3", cb_quanhe_3.Text)
        SQL.AddParam("@hoten3", txt_hovaten_3.Text)
        SQL.AddParam("@ngaysinh3", ngaysinh_3)
        SQL.AddParam("@gioitinh3", txt_gioitinh_3.Text)
        SQL.AddParam("@quequan3", txt_quequan_3.Text)
        SQL.AddParam("@cmnd3", txt_cmnd_3.Text)

        SQL.AddParam("@quanhe4", cb_quanhe_4.Text)
        SQL.AddParam("@hoten4", txt_hovaten_4.Text)
        SQL.AddParam("@ngaysinh4", ngaysinh_4)
        SQL.AddParam("@gioitinh4", txt_gioitinh_4.Text)
        SQL.AddParam("@quequan4", txt_quequan_4.Text)
        SQL.AddParam("@cmnd4", txt_cmnd_4.Text)

        SQL.AddParam("@quanhe5", cb_quanhe_5.Text)
        SQL.AddParam("@hoten5", txt_hovaten_5.Text)
        SQL.AddParam("@ngaysinh5", ngaysinh_5)
        SQL.AddParam("@gioitinh5", txt_gioitinh_5.Text)
        SQL.AddParam("@quequan5", txt_quequan_5.Text)
        SQL.AddParam("@cmnd5", txt_cmnd_5.Text)

        SQL.AddParam("@quanhe6", cb_quanhe_6.Text)
        SQL.AddParam("@hoten6", txt_hovaten_6.Text)
        SQL.AddParam("@ngaysinh6", ngaysinh_6)
        SQL.AddParam("@gioitinh6", txt_gioitinh_6.Text)
        SQL.AddParam("@quequan6", txt_quequan_6.Text)
        SQL.AddParam("@cmnd6", txt_cmnd_6.Text)

        SQL.AddParam("@quanhe7", cb_quanhe_7.Text)
        SQL.AddParam("@hoten7", txt_hovaten_7.Text)
        SQL.AddParam("@ngaysinh7", ngaysinh_7)
        SQL.AddParam("@gioitinh7", txt_gioitinh_7.Text)
        SQL.AddParam("@quequan7", txt_quequan_7.Text)
        SQL.AddParam("@cmnd7", txt_cmnd_7.Text)

        SQL.AddParam("@quanhe8", cb_quanhe_8.Text)
        SQL.AddParam("@hoten8", txt_hovaten_8.Text)
        SQL.AddParam("@ngaysinh8", ngaysinh_8)
        SQL.AddParam("@gioitinh8", txt_gioitinh_8.Text)
        SQL.AddParam("@quequan8", txt_quequan_8.Text)
        SQL.AddParam("@cmnd8", txt_cmnd_8.Text)

        SQL.AddParam("@quanhe9", cb_quanhe_9.Text)
        SQL.AddParam("@hoten9", txt_hovaten_9.Text)
        SQL.AddParam("@ngaysinh9", ngaysinh_9)
        SQL.AddParam("@gioitinh9", txt_gioitinh_9.Text)
        SQL.AddParam("@quequan9", txt_quequan_9.Text)
        SQL.AddParam("@cmnd9", txt_cmnd_9.Text)

        ' Relative 10 is the last slot. A new slot would need its own six parameters, six SET
        ' clauses and a Group_quanhe box wired into the chain below.
        SQL.AddParam("@quanhe10", cb_quanhe_10.Text)
        SQL.AddParam("@hoten10", txt_hovaten_10.Text)
        SQL.AddParam("@ngaysinh10", ngaysinh_10)
        SQL.AddParam("@gioitinh10", txt_gioitinh_10.Text)
        SQL.AddParam("@quequan10", txt_quequan_10.Text)
        SQL.AddParam("@cmnd10", txt_cmnd_10.Text)

        ' One statement rewrites every column of the head and all ten slots at once, so clearing a
        ' relative's boxes and saving blanks that slot in the row. The affected-row count is not
        ' read here.
        SQL.ExecQuery("UPDATE Family SET Hoten=@hoten, Is_chuho=@ischuho, Ma_hokhau=@mahokhau, Noi_thuongtru=@noithuongtru, Hoten_CH=@hotench, Ngaysinh_CH=@ngaysinhch, Gioitinh_CH=@gioitinhch, Quequan_CH=@quequanch, CMND_CH=@cmndch, Quanhe_1=@quanhe1, Hoten_1=@hoten1, Ngaysinh_1=@ngaysinh1, Gioitinh_1=@gioitinh1, Quequan_1=@quequan1, CMND_1=@cmnd1, Quanhe_2=@quanhe2, Hoten_2=@hoten2, Ngaysinh_2=@ngaysinh2, Gioitinh_2=@gioitinh2, Quequan_2=@quequan2, CMND_2=@cmnd2, Quanhe_3=@quanhe3, Hoten_3=@hoten3, Ngaysinh_3=@ngaysinh3, Gioitinh_3=@gioitinh3, Quequan_3=@quequan3, CMND_3=@cmnd3, Quanhe_4=@quanhe4, Hoten_4=@hoten4, Ngaysinh_4=@ngaysinh4, Gioitinh_4=@gioitinh4, Quequan_4=@quequan4, CMND_4=@cmnd4, Quanhe_5=@quanhe5, Hoten_5=@hoten5, Ngaysinh_5=@ngaysinh5, Gioitinh_5=@gioitinh5, Quequan_5=@quequan5, CMND_5=@cmnd5, Quanhe_6=@quanhe6, Hoten_6=@hoten6, Ngaysinh_6=@ngaysinh6, Gioitinh_6=@gioitinh6, Quequan_6=@quequan6, CMND_6=@cmnd6, Quanhe_7=@quanhe7, Hoten_7=@hoten7, Ngaysinh_7=@ngaysinh7, Gioitinh_7=@gioitinh7, Quequan_7=@quequan7, CMND_7=@cmnd7, Quanhe_8=@quanhe8, Hoten_8=@hoten8, Ngaysinh_8=@ngaysinh8, Gioitinh_8=@gioitinh8, Quequan_8=@quequan8, CMND_8=@cmnd8, Quanhe_9=@quanhe9, Hoten_9=@hoten9, Ngaysinh_9=@ngaysinh9, Gioitinh_9=@gioitinh9, Quequan_9=@quequan9, CMND_9=@cmnd9, Quanhe_10=@quanhe10, Hoten_10=@hoten10, Ngaysinh_10=@ngaysinh10, Gioitinh_10=@gioitinh10, Quequan_10=@quequan10, CMND_10=@cmnd10 WHERE Maso_NV=@masonv;")
        ' On an exception the handler stops before the message, the log entry and the reload, so
        ' the user's edits stay on screen to be corrected and saved again.
        If SQL.HasException(True) Then Exit Sub
        MessageBox.Show("Đã lưu thông tin thân nhân thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        ' The log line uses the employee number and name as they stand in the boxes at save time,
        ' prefixed by Userlogin.
        LogAdd(Userlogin, " đã cập nhật thân nhân của NLĐ[" + txt_masonv.Text + "]:" + txt_hovaten.Text + " thành công!")
        ' The reload comes last, after the log line has read the boxes, so the screen then shows
        ' what the row now holds.
        khoitaodulieu()
    End Sub

    Private Sub btn_reset_Click(sender As Object, e As EventArgs) Handles btn_reset.Click
        ' Reset writes nothing: it reloads the stored row and so drops any unsaved edits.
        khoitaodulieu()
    End Sub

    Private Sub cb_editfamily_CheckedChanged(sender As Object, e As EventArgs) Handles cb_editfamily.CheckedChanged
        ' Unchecking locks every slot that holds a name again, and checking unlocks them.
        Call khoa_thannhan()
    End Sub

    ''' <summary>
    ''' Runs after each load and on cb_editfamily. The group chain is applied again first (a reload
    ''' that puts back the same hometown raises no TextChanged); then a group that holds a name,
    ''' a stored relative, can be edited only while cb_editfamily is checked.
    ''' </summary>
    Private Sub khoa_thannhan()
        ' This chain only ever sets Enabled to True, so a group whose previous hometown is empty
        ' keeps whatever state it had. For example, with the head's and relative 1's hometowns
        ' filled, these lines enable groups 1 and 2.
        If txt_quequan_ch.Text <> "" Then Group_quanhe_1.Enabled = True
        If txt_quequan_1.Text <> "" Then Group_quanhe_2.Enabled = True
        If txt_quequan_2.Text <> "" Then Group_quanhe_3.Enabled = True
        If txt_quequan_3.Text <> "" Then Group_quanhe_4.Enabled = True
        If txt_quequan_4.Text <> "" Then Group_quanhe_5.Enabled = True
        If txt_quequan_5.Text <> "" Then Group_quanhe_6.Enabled = True
        If txt_quequan_6.Text <> "" Then Group_quanhe_7.Enabled = True
        If txt_quequan_7.Text <> "" Then Group_quanhe_8.Enabled = True
        If txt_quequan_8.Text <> "" Then Group_quanhe_9.Enabled = True
        If txt_quequan_9.Text <> "" Then Group_quanhe_10.Enabled = True
        ' This lock must run after the chain. Continuing the example, if relative 1 has a name and
        ' cb_editfamily is unchecked, group 1 is disabled again. Group 2, still without a name,
        ' stays open for the next entry.
        If txt_hovaten_1.Text <> "" Then Group_quanhe_1.Enabled = cb_editfamily.Checked
        If txt_hovaten_2.Text <> "" Then Group_quanhe_2.Enabled = cb_editfamily.Checked
        If txt_hovaten_3.Text <> "" Then Group_quanhe_3.Enabled = cb_editfamily.Checked
        If txt_hovaten_4.Text <> "" Then Group_quanhe_4.Enabled = cb_editfamily.Checked
        If txt_hovaten_5.Text <> "" Then Group_quanhe_5.Enabled = cb_editfamily.Checked
        If txt_hovaten_6.Text <> "" Then Group_quanhe_6.Enabled = cb_editfamily.Checked
        If txt_hovaten_7.Text <> "" Then Group_quanhe_7.Enabled = cb_editfamily.Checked
        If txt_hovaten_8.Text <> "" Then Group_quanhe_8.Enabled = cb_editfamily.Checked
        If txt_hovaten_9.Text <> "" Then Group_quanhe_9.Enabled = cb_editfamily.Checked
        If txt_hovaten_10.Text <> "" Then Group_quanhe_10.Enabled = cb_editfamily.Checked
    End Sub

    ''' <summary>
    ''' Clearing the box later does not disable Group_quanhe_1 again. Only the name check in
    ''' khoa_thannhan turns a group off.
    ''' </summary>
    Private Sub txt_quequan_ch_TextChanged(sender As Object, e As EventArgs) Handles txt_quequan_ch.TextChanged
        ' A filled hometown opens the next relative group.
        If txt_quequan_ch.Text <> "" Then Group_quanhe_1.Enabled = True
    End Sub

    ''' <summary>
    ''' Each of these handlers links hometown n to group n+1. The same pairs are repeated in
    ''' khoa_thannhan, so a change to the chain belongs in both places.
    ''' </summary>
    Private Sub txt_quequan_1_TextChanged(sender As Object, e As EventArgs) Handles txt_quequan_1.TextChanged
        If txt_quequan_1.Text <> "" Then Group_quanhe_2.Enabled = True
    End Sub

    Private Sub txt_quequan_2_TextChanged(sender As Object, e As EventArgs) Handles txt_quequan_2.TextChanged
        If txt_quequan_2.Text <> "" Then Group_quanhe_3.Enabled = True
    End Sub

    Private Sub txt_quequan_3_TextChanged(sender As Object, e As EventArgs) Handles txt_quequan_3.TextChanged
        If txt_quequan_3.Text <> "" Then Group_quanhe_4.Enabled = True
    End Sub

    Private Sub txt_quequan_4_TextChanged(sender As Object, e As EventArgs) Handles txt_quequan_4.TextChanged
        If txt_quequan_4.Text <> "" Then Group_quanhe_5.Enabled = True
    End Sub

    Private Sub txt_quequan_5_TextChanged(sender As Object, e As EventArgs) Handles txt_quequan_5.TextChanged
        If txt_quequan_5.Text <> "" Then Group_quanhe_6.Enabled = True
    End Sub

    Private Sub txt_quequan_6_TextChanged(sender As Object, e As EventArgs) Handles txt_quequan_6.TextChanged
        If txt_quequan_6.Text <> "" Then Group_quanhe_7.Enabled = True
    End Sub

    Private Sub txt_quequan_7_TextChanged(sender As Object, e As EventArgs) Handles txt_quequan_7.TextChanged
        If txt_quequan_7.Text <> "" Then Group_quanhe_8.Enabled = True
    End Sub

    Private Sub txt_quequan_8_TextChanged(sender As Object, e As EventArgs) Handles txt_quequan_8.TextChanged
        If txt_quequan_8.Text <> "" Then Group_quanhe_9.Enabled = True
    End Sub

    Private Sub txt_quequan_9_TextChanged(sender As Object, e As EventArgs) Handles txt_quequan_9.TextChanged
        ' The chain ends here with Group_quanhe_10, and txt_quequan_10 opens nothing in this file.
        If txt_quequan_9.Text <> "" Then Group_quanhe_10.Enabled = True
    End Sub
End Class
