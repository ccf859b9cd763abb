' Shows and edits the family record of one employee: the household head plus up to ten relatives,
' each with a relation, name, birth date, gender, hometown and ID number. Each time the form's
' visibility changes, khoitaodulieu resets the controls, binds the relation lists, then loads the
' employee's row from the Family table into them. The ten relative groups are paged five at a
' time, with Label_page holding the current page number as text. Every gender radio button calls
' gioitinh, which rewrites all eleven gender text boxes from the radio states, so those boxes
' always mirror the radios.
Partial Public Class Family
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Also runs after the close that Select_nhanthan triggers when the employee has no family row.
    ''' </summary>
    Private Sub Family_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Call checkclose()
    End Sub

    ''' <summary>
    ''' Rebuilds the form from scratch, so edits left from an earlier showing are overwritten by
    ''' defaults and then by the stored row.
    ''' </summary>
    Private Sub khoitaodulieu()
        ' The page number is stored as text; "1" here later matches Case 1 in checkpage and the
        ' page buttons through numeric comparison.
        Label_page.Text = 1
        Start.UpdateTheme()
        txt_hovaten.Enabled = False
        txt_masonv.Enabled = False
        ' The employee shown is whichever one is currently on the NewUser form, and these two
        ' boxes are locked so the record being loaded cannot be switched here.
        txt_hovaten.Text = NewUser.txt_hovaten.Text
        txt_masonv.Text = NewUser.txt_masonv.Text
        checkpage()
        ' Defaults for slots with no stored data; setting a male radio that was unchecked raises
        ' its CheckedChanged and runs gioitinh, which agrees with these texts.
        txt_gioitinh_ch.Text = "Nam"
        txt_gioitinh_1.Text = "Nam"
        txt_gioitinh_2.Text = "Nam"
        txt_gioitinh_3.Text = "Nam"
        txt_gioitinh_4.Text = "Nam"
        txt_gioitinh_5.Text = "Nam"
        txt_gioitinh_6.Text = "Nam"
        txt_gioitinh_7.Text = "Nam"
        txt_gioitinh_8.Text = "Nam"
        txt_gioitinh_9.Text = "Nam"
        txt_gioitinh_10.Text = "Nam"
        Radio_nam_ch.Checked = True
        Radio_nam_1.Checked = True
        Radio_nam_2.Checked = True
        Radio_nam_3.Checked = True
        Radio_nam_4.Checked = True
        Radio_nam_5.Checked = True
        Radio_nam_6.Checked = True
        Radio_nam_7.Checked = True
        Radio_nam_8.Checked = True
        Radio_nam_9.Checked = True
        Radio_nam_10.Checked = True
        ' All relative groups start locked; in this file only checking cb_nvchuho unlocks one, and
        ' it unlocks group 1 only.
        Group_quanhe_1.Enabled = False
        Group_quanhe_2.Enabled = False
        Group_quanhe_3.Enabled = False
        Group_quanhe_4.Enabled = False
        Group_quanhe_5.Enabled = False
        Group_quanhe_6.Enabled = False
        Group_quanhe_7.Enabled = False
        Group_quanhe_8.Enabled = False
        Group_quanhe_9.Enabled = False
        Group_quanhe_10.Enabled = False
        ' If the box was checked, unchecking raises cb_nvchuho_CheckedChanged, which unlocks the
        ' head's name, birth date, ID and gender controls again.
        cb_nvchuho.Checked = False
        cb_editfamily.Checked = False
        ' Order matters: the lists must be bound before Select_nhanthan writes the stored relation
        ' text, because binding a DataSource afterwards would select a list item and replace that
        ' text.
        Call khoitao_quanhe()
        Call Select_nhanthan()
        Call khoa_thannhan()
    End Sub

    Private Sub Select_nhanthan()
        ' The filter uses NewUser's code directly; it is the same value copied into txt_masonv
        ' above.
        SQL.AddParam("@masonv", NewUser.txt_masonv.Text)
        ' HasException(True) ends loading on a query error and leaves the defaults in place.
        SQL.ExecQuery("SELECT * FROM Family WHERE Maso_NV=@masonv;", False)
        If SQL.HasException(True) Then Return
        ' With no row, Rows(0) below would throw.
        If SQL.RecordCount < 1 Then
            MessageBox.Show("Thông tin nhân viên này không tồn tại trong hệ thống thân nhân!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.Close()
            Exit Sub
        End If


        Dim R As DataRow = SQL.DBDT.Rows(0)
        ' The column text is converted to Boolean for the comparison, so the text "True" checks
        ' the box and "False" clears it.
        If R("Is_chuho").ToString() = True Then
            ' Checking here raises cb_nvchuho_CheckedChanged, which fills the head fields from
            ' NewUser; the assignments below then overwrite those fields with the stored values,
            ' so the database wins except for the locking it applied.
            cb_nvchuho.Checked = True
        Else
            cb_nvchuho.Checked = False
        End If

        txt_mahokhau.Text = R("Ma_hokhau").ToString()
        txt_noithuongtru.Text = R("Noi_thuongtru").ToString()
        ' Head fields are written after cb_nvchuho is set, so its handler's copy from NewUser does
        ' not survive.
        txt_hovaten_ch.Text = R("Hoten_CH").ToString()
        txt_ngaysinh_ch.Text = R("Ngaysinh_CH").ToString()
        txt_gioitinh_ch.Text = R("Gioitinh_CH").ToString()
        ' Any stored gender other than exactly "Nam", including an empty one, selects the female
        ' radio; that change runs gioitinh, which then rewrites the text box as "Nữ". Example:
        ' stored "" becomes "Nữ".
        If txt_gioitinh_ch.Text = "Nam" Then
            Radio_nam_ch.Checked = True
        Else
            Radio_nu_ch.Checked = True
        End If
        txt_quequan_ch.Text = R("Quequan_CH").ToString()
        txt_cmnd_ch.Text = R("CMND_CH").ToString()

        ' The selection made when the list was bound is cleared before the stored relation text
        ' goes in.
        cb_quanhe_1.SelectedIndex = -1
        ' Slots 1 to 10 repeat the same pattern; each reads columns with its own number suffix, so
        ' the Family row must carry all ten sets of columns.
        cb_quanhe_1.Text = R("Quanhe_1").ToString()
        txt_hovaten_1.Text = R("Hoten_1").ToString()
        txt_ngaysinh_1.Text = R("Ngaysinh_1").ToString()
        txt_gioitinh_1.Text = R("Gioitinh_1").ToString()
        If txt_gioitinh_1.Text = "Nam" Then
            Radio_nam_1.Checked = True
        Else
            Radio_nu_1.Checked = True
        End If
        txt_quequan_1.Text = R("Quequan_1").ToString()
        txt_cmnd_1.Text = R("CMND_1").ToString()

        cb_quanhe_2.SelectedIndex = -1
        cb_quanhe_2.Text = R("Quanhe_2").ToString()
        txt_hovaten_2.Text = R("Hoten_2").ToString()
        txt_ngaysinh_2.Text = R("Ngaysinh_2").ToString()
        txt_gioitinh_2.Text = R("Gioitinh_2").ToString()
        If txt_gioitinh_2.Text = "Nam" Then
            Radio_nam_2.Checked = True
        Else
            Radio_nu_2.Checked = True
        End If
        txt_quequan_2.Text = R("Quequan_2").ToString()
        txt_cmnd_2.Text = R("CMND_2").ToString()

        cb_quanhe_3.SelectedIndex = -1
        cb_quanhe_3.Text = R("Quanhe_3").ToString()
        txt_hovaten_3.Text = R("Hoten_3").ToString()
        txt_ngaysinh_3.Text = R("Ngaysinh_3").ToString()
        txt_gioitinh_3.Text = R("Gioitinh_3").ToString()
        If txt_gioitinh_3.Text = "Nam" Then
            Radio_nam_3.Checked = True
        Else
            Radio_nu_3.Checked = True
        End If
        txt_quequan_3.Text = R("Quequan_3").ToString()
        txt_cmnd_3.Text = R("CMND_3").ToString()

        cb_quanhe_4.SelectedIndex = -1
        cb_quanhe_4.Text = R("Quanhe_4").ToString()
        txt_hovaten_4.Text = R("Hoten_4").ToString()
        txt_ngaysinh_4.Text = R("Ngaysinh_4").ToString()
        txt_gioitinh_4.Text = R("Gioitinh_4").ToString()
        If txt_gioitinh_4.Text = "Nam" Then
            Radio_nam_4.Checked = True
        Else
            Radio_nu_4.Checked = True
        End If
        txt_quequan_4.Text = R("Quequan_4").ToString()
        txt_cmnd_4.Text = R("CMND_4").ToString()

        cb_quanhe_5.SelectedIndex = -1
        cb_quanhe_5.Text = R("Quanhe_5").ToString()
        txt_hovaten_5.Text = R("Hoten_5").ToString()
        txt_ngaysinh_5.Text = R("Ngaysinh_5").ToString()
        txt_gioitinh_5.Text = R("Gioitinh_5").ToString()
        If txt_gioitinh_5.Text = "Nam" Then
            Radio_nam_5.Checked = True
        Else
            Radio_nu_5.Checked = True
        End If
        txt_quequan_5.Text = R("Quequan_5").ToString()
        txt_cmnd_5.Text = R("CMND_5").ToString()

        cb_quanhe_6.SelectedIndex = -1
        cb_quanhe_6.Text = R("Quanhe_6").ToString()
        txt_hovaten_6.Text = R("Hoten_6").ToString()
        txt_ngaysinh_6.Text = R("Ngaysinh_6").ToString()
        txt_gioitinh_6.Text = R("Gioitinh_6").ToString()
        If txt_gioitinh_6.Text = "Nam" Then
            Radio_nam_6.Checked = True
        Else
            Radio_nu_6.Checked = True
        End If
        txt_quequan_6.Text = R("Quequan_6").ToString()
        txt_cmnd_6.Text = R("CMND_6").ToString()

        cb_quanhe_7.SelectedIndex = -1
        cb_quanhe_7.Text = R("Quanhe_7").ToString()
        txt_hovaten_7.Text = R("Hoten_7").ToString()
        txt_ngaysinh_7.Text = R("Ngaysinh_7").ToString()
        txt_gioitinh_7.Text = R("Gioitinh_7").ToString()
        If txt_gioitinh_7.Text = "Nam" Then
            Radio_nam_7.Checked = True
        Else
            Radio_nu_7.Checked = True
        End If
        txt_quequan_7.Text = R("Quequan_7").ToString()
        txt_cmnd_7.Text = R("CMND_7").ToString()

        cb_quanhe_8.SelectedIndex = -1
        cb_quanhe_8.Text = R("Quanhe_8").ToString()
        txt_hovaten_8.Text = R("Hoten_8").ToString()
        txt_ngaysinh_8.Text = R("Ngaysinh_8").ToString()
        txt_gioitinh_8.Text = R("Gioitinh_8").ToString()
        If txt_gioitinh_8.Text = "Nam" Then
            Radio_nam_8.Checked = True
        Else
            Radio_nu_8.Checked = True
        End If
        txt_quequan_8.Text = R("Quequan_8").ToString()
        txt_cmnd_8.Text = R("CMND_8").ToString()

        cb_quanhe_9.SelectedIndex = -1
        cb_quanhe_9.Text = R("Quanhe_9").ToString()
        txt_hovaten_9.Text = R("Hoten_9").ToString()
        txt_ngaysinh_9.Text = R("Ngaysinh_9").ToString()
        txt_gioitinh_9.Text = R("Gioitinh_9").ToString()
        If txt_gioitinh_9.Text = "Nam" Then
            Radio_nam_9.Checked = True
        Else
            Radio_nu_9.Checked = True
        End If
        txt_quequan_9.Text = R("Quequan_9").ToString()
        txt_cmnd_9.Text = R("CMND_9").ToString()

        cb_quanhe_10.SelectedIndex = -1
        cb_quanhe_10.Text = R("Quanhe_10").ToString()
        txt_hovaten_10.Text = R("Hoten_10").ToString()
        txt_ngaysinh_10.Text = R("Ngaysinh_10").ToString()
        txt_gioitinh_10.Text = R("Gioitinh_10").ToString()
        If txt_gioitinh_10.Text = "Nam" Then
            Radio_nam_10.Checked = True
        Else
            Radio_nu_10.Checked = True
        End If
        txt_quequan_10.Text = R("Quequan_10").ToString()
        txt_cmnd_10.Text = R("CMND_10").ToString()
    End Sub

    ''' <summary>
    ''' Binds each relation box to the table returned by its own query, with an alias numbered to
    ''' match that box; DisplayMember and ValueMember must name that same alias.
    ''' </summary>
    Private Sub khoitao_quanhe()
        SQL.ExecQuery("SELECT Quanhe As Quanhe1 FROM Quanhe ;", False)
        ' A failed query returns from here only, so that box and the later ones stay unbound while
        ' khoitaodulieu still goes on to load the family row.
        If SQL.HasException(True) Then Return
        cb_quanhe_1.DataSource = SQL.DBDT
        cb_quanhe_1.DisplayMember = "Quanhe1"
        cb_quanhe_1.ValueMember = "Quanhe1"
        SQL.ExecQuery("SELECT Quanhe As Quanhe2 FROM Quanhe ;", False)
        If SQL.HasException(True) Then Return
        cb_quanhe_2.DataSource = SQL.DBDT
        cb_quanhe_2.DisplayMember = "Quanhe2"
        cb_quanhe_2.ValueMember = "Quanhe2"
        SQL.ExecQuery("SELECT Quanhe As Quanhe3 FROM Quanhe ;", False)
        If SQL.HasException(True) Then Return
        cb_quanhe_3.DataSource = SQL.DBDT
        cb_quanhe_3.DisplayMember = "Quanhe3"
        cb_quanhe_3.ValueMember = "Quanhe3"
        SQL.ExecQuery("SELECT Quanhe As Quanhe4 FROM Quanhe ;", False)
        If SQL.HasException(True) Then Return
        cb_quanhe_4.DataSource = SQL.DBDT
        cb_quanhe_4.DisplayMember = "Quanhe4"
        cb_quanhe_4.ValueMember = "Quanhe4"
        SQL.ExecQuery("SELECT Quanhe As Quanhe5 FROM Quanhe ;", False)
        If SQL.HasException(True) Then Return
        cb_quanhe_5.DataSource = SQL.DBDT
        cb_quanhe_5.DisplayMember = "Quanhe5"
        cb_quanhe_5.ValueMember = "Quanhe5"
        SQL.ExecQuery("SELECT Quanhe As Quanhe6 FROM Quanhe ;", False)
        If SQL.HasException(True) Then Return
        cb_quanhe_6.DataSource = SQL.DBDT
        cb_quanhe_6.DisplayMember = "Quanhe6"
        cb_quanhe_6.ValueMember = "Quanhe6"
        SQL.ExecQuery("SELECT Quanhe As Quanhe7 FROM Quanhe ;", False)
        If SQL.HasException(True) Then Return
        cb_quanhe_7.DataSource = SQL.DBDT
        cb_quanhe_7.DisplayMember = "Quanhe7"
        cb_quanhe_7.ValueMember = "Quanhe7"
        SQL.ExecQuery("SELECT Quanhe As Quanhe8 FROM Quanhe ;", False)
        If SQL.HasException(True) Then Return
        cb_quanhe_8.DataSource = SQL.DBDT
        cb_quanhe_8.DisplayMember = "Quanhe8"
        cb_quanhe_8.ValueMember = "Quanhe8"
        SQL.ExecQuery("SELECT Quanhe As Quanhe9 FROM Quanhe ;", False)
        If SQL.HasException(True) Then Return
        cb_quanhe_9.DataSource = SQL.DBDT
        cb_quanhe_9.DisplayMember = "Quanhe9"
        cb_quanhe_9.ValueMember = "Quanhe9"
        SQL.ExecQuery("SELECT Quanhe As Quanhe10 FROM Quanhe ;", False)
        If SQL.HasException(True) Then Return
        cb_quanhe_10.DataSource = SQL.DBDT
        cb_quanhe_10.DisplayMember = "Quanhe10"
        cb_quanhe_10.ValueMember = "Quanhe10"
    End Sub

    ''' <summary>
    ''' VisibleChanged fires when the form is hidden as well as when it is shown, so both cases
    ''' reload the data.
    ''' </summary>
    Private Sub Family_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        khoitaodulieu()
    End Sub
    ''' <summary>
    ''' Moves from page 1 to page 2 only; on page 2 it returns without calling checkpage, and any
    ''' other page text falls through to checkpage unchanged.
    ''' </summary>
    Private Sub btn_next_Click(sender As Object, e As EventArgs) Handles btn_next.Click
        Select Case Label_page.Text
            Case 1
                Label_page.Text = 2
            Case 2
                Exit Sub
        End Select
        Call checkpage()
    End Sub

    ''' <summary>
    ''' Mirror of btn_next_Click: only page 2 changes, back to 1; on page 1 nothing is redrawn.
    ''' </summary>
    Private Sub btn_prenvious_Click(sender As Object, e As EventArgs) Handles btn_prenvious.Click
        Select Case Label_page.Text
            Case 1
                Exit Sub
            Case 2
                Label_page.Text = 1
        End Select
        Call checkpage()
    End Sub

    ''' <summary>
    ''' Shows five relative groups per page, 1 to 5 on page 1 and 6 to 10 on page 2; a page text
    ''' that matches neither case leaves visibility as it was.
    ''' </summary>
    Private Sub checkpage()
        Select Case Label_page.Text
            Case 1
                Group_quanhe_1.Visible = True
                Group_quanhe_2.Visible = True
                Group_quanhe_3.Visible = True
                Group_quanhe_4.Visible = True
                Group_quanhe_5.Visible = True
                Group_quanhe_6.Visible = False
                Group_quanhe_7.Visible = False
                Group_quanhe_8.Visible = False
                Group_quanhe_9.Visible = False
                Group_quanhe_10.Visible = False
            Case 2
                Group_quanhe_1.Visible = False
                Group_quanhe_2.Visible = False
                Group_quanhe_3.Visible = False
                Group_quanhe_4.Visible = False
                Group_quanhe_5.Visible = False
                Group_quanhe_6.Visible = True
                Group_quanhe_7.Visible = True
                Group_quanhe_8.Visible = True
                Group_quanhe_9.Visible = True
                Group_quanhe_10.Visible = True
                ' Groups 6 to 10 take the slots of groups 1 to 5, so both pages use the same
                ' screen area. Page 1 does not move groups 1 to 5 back because they are
                ' hidden there.
                Group_quanhe_6.Location = Group_quanhe_1.Location
                Group_quanhe_7.Location = Group_quanhe_2.Location
                Group_quanhe_8.Location = Group_quanhe_3.Location
                Group_quanhe_9.Location = Group_quanhe_4.Location
                Group_quanhe_10.Location = Group_quanhe_5.Location
        End Select
    End Sub

    ''' <summary>
    ''' Checking the box makes the employee the household head: their NewUser data is copied into
    ''' the head fields, which are then locked.
    ''' </summary>
    Private Sub cb_nvchuho_CheckedChanged(sender As Object, e As EventArgs) Handles cb_nvchuho.CheckedChanged
        If cb_nvchuho.Checked = True Then
            txt_hovaten_ch.Text = NewUser.txt_hovaten.Text
            txt_ngaysinh_ch.Text = NewUser.txt_ngaysinh.Text
            txt_cmnd_ch.Text = NewUser.txt_cmnd.Text
            ' Hometown is joined from the three NewUser hometown boxes in that order with commas
            ' and no spaces, for example "A,B,C" from the texts A, B and C.
            txt_quequan_ch.Text = NewUser.cb_PX_nq.Text + "," + NewUser.cb_QH_nq.Text + "," + NewUser.cb_TP_nq.Text
            If NewUser.Radio_nam.Checked = True Then
                Radio_nam_ch.Checked = True
            Else
                Radio_nu_ch.Checked = True
            End If
            ' Called directly because setting a radio that is already checked raises no
            ' CheckedChanged, and the head's gender text would then keep an old value.
            Call gioitinh()

            ' The hometown box is left editable, unlike the other copied head fields.
            txt_hovaten_ch.Enabled = False
            txt_ngaysinh_ch.Enabled = False
            txt_cmnd_ch.Enabled = False
            Radio_nam_ch.Enabled = False
            Radio_nu_ch.Enabled = False
            Group_quanhe_1.Enabled = True
        Else
            txt_hovaten_ch.Enabled = True
            txt_ngaysinh_ch.Enabled = True
            txt_cmnd_ch.Enabled = True
            Radio_nam_ch.Enabled = True
            Radio_nu_ch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' All 22 radio handlers call gioitinh, so changing one pair raises it twice, once for the
    ''' button being unchecked and once for the one being checked; the result is the same both
    ''' times.
    ''' </summary>
    Private Sub Radio_nam_ch_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_ch.CheckedChanged
        Call gioitinh()
    End Sub

    ''' <summary>
    ''' Recomputes every gender text box from its male radio: checked gives "Nam", anything else
    ''' gives "Nữ". This keeps the texts consistent with the radios no matter which one changed.
    ''' </summary>
    Private Sub gioitinh()
        If Radio_nam_ch.Checked = True Then
            txt_gioitinh_ch.Text = "Nam"
        Else
            txt_gioitinh_ch.Text = "Nữ"
        End If
        ' Relatives 1 to 10 follow the same rule as the head, each using its own numbered radio
        ' and text box.
        If Radio_nam_1.Checked = True Then
            txt_gioitinh_1.Text = "Nam"
        Else
            txt_gioitinh_1.Text = "Nữ"
        End If
        If Radio_nam_2.Checked = True Then
            txt_gioitinh_2.Text = "Nam"
        Else
            txt_gioitinh_2.Text = "Nữ"
        End If
        If Radio_nam_3.Checked = True Then
            txt_gioitinh_3.Text = "Nam"
        Else
            txt_gioitinh_3.Text = "Nữ"
        End If
        If Radio_nam_4.Checked = True Then
            txt_gioitinh_4.Text = "Nam"
        Else
            txt_gioitinh_4.Text = "Nữ"
        End If
        If Radio_nam_5.Checked = True Then
            txt_gioitinh_5.Text = "Nam"
        Else
            txt_gioitinh_5.Text = "Nữ"
        End If
        If Radio_nam_6.Checked = True Then
            txt_gioitinh_6.Text = "Nam"
        Else
            txt_gioitinh_6.Text = "Nữ"
        End If
        If Radio_nam_7.Checked = True Then
            txt_gioitinh_7.Text = "Nam"
        Else
            txt_gioitinh_7.Text = "Nữ"
        End If
        If Radio_nam_8.Checked = True Then
            txt_gioitinh_8.Text = "Nam"
        Else
            txt_gioitinh_8.Text = "Nữ"
        End If
        If Radio_nam_9.Checked = True Then
            txt_gioitinh_9.Text = "Nam"
        Else
            txt_gioitinh_9.Text = "Nữ"
        End If
        If Radio_nam_10.Checked = True Then
            txt_gioitinh_10.Text = "Nam"
        Else
            txt_gioitinh_10.Text = "Nữ"
        End If
    End Sub

    ''' <summary>
    ''' Female head radio; as with the male one, any change redoes all gender texts.
    ''' </summary>
    Private Sub Radio_nu_ch_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_ch.CheckedChanged
        Call gioitinh()
    End Sub

    ''' <summary>
    ''' Relative radio handlers from here on follow the same pattern, one pair per slot from 1 to
    ''' 10.
    ''' </summary>
    Private Sub Radio_nam_1_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_1.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nu_1_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_1.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nam_2_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_2.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nu_2_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_2.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nam_3_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_3.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nu_3_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_3.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nam_4_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_4.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nu_4_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_4.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nam_5_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_5.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nu_5_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_5.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nam_6_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_6.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nu_6_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_6.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nam_7_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_7.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nu_7_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_7.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nam_8_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_8.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nu_8_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_8.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nam_9_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_9.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nu_9_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_9.CheckedChanged
        Call gioitinh()
    End Sub

    Private Sub Radio_nam_10_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam_10.CheckedChanged
        Call gioitinh()
    End Sub

    ''' <summary>
    ''' Last slot's female radio, which also runs the full gioitinh recompute.
    ''' </summary>
    Private Sub Radio_nu_10_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu_10.CheckedChanged
        Call gioitinh()
    End Sub
End Class
