' Event handlers for the new-employee form. They check the date, email and phone boxes when focus
' leaves them, and run one shared calendar that writes into whichever date box opened it. They
' copy radio choices into text boxes and fill chained address and department/position lists from
' the database. Every query goes through the one SQL object, and each handler reads
' SQL.RecordCount or SQL.DBDT right after its own ExecQuery. Selection handlers fill the next list
' down and its code box, while Leave handlers re-check typed text and clear that level and every
' level below when no row matches. Salary boxes take only digits, backspace and a period, and are
' regrouped as they change, and most changes end by calling checkedit.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.IO

Partial Public Class NewUser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query on this form runs through this object, taken from ModuleLogin. Because each
    ''' handler reads RecordCount and DBDT straight after its own ExecQuery, another query in
    ''' between (for example, from a nested event) would change what is read.
    ''' </summary>
    Dim SQL As SQLControl = ModuleLogin.SQL
    ''' <summary>
    ''' Selects the box the shared calendar writes into: 1 txt_ngaysinh, 2 txt_ngaycap, 3
    ''' txt_ngaythuviec, 4 to 6 txt_ngayhdld1 to txt_ngayhdld3, 7 txt_ngaykethuc. At 0,
    ''' zlich_DateSelected matches no case and writes nothing.
    ''' </summary>
    Dim Typelich As Integer

#Region "Text"
    'Phần Ngày cắt hđld
    Private Sub txt_ngaykethuc_Leave(sender As Object, e As EventArgs) Handles txt_ngaykethuc.Leave
        ' The text "  /  /" counts as a blank date and passes without checkdate. Any other text
        ' that checkdate rejects is reported and cleared, so the box never keeps a rejected date
        ' after focus leaves.
        If txt_ngaykethuc.Text <> "  /  /" Then
            If checkdate(txt_ngaykethuc.Text) = True Then

            Else
                MessageBox.Show("Ngày chấm dứt HĐLĐ không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaykethuc.Clear()
            End If
        Else

        End If
    End Sub
    Private Sub txt_ngaykethuc_Click(sender As Object, e As EventArgs) Handles txt_ngaykethuc.Click
        ' On a blank date, the caret moves to the first position, so digits typed next start at
        ' the day part rather than where the click landed.
        If txt_ngaykethuc.Text = "  /  /" Then
            txt_ngaykethuc.SelectionStart = 0
        End If
    End Sub
    ''' <summary>
    ''' Same rule as the contract end date: blank passes, and a date checkdate rejects is reported
    ''' and cleared.
    ''' </summary>
    Private Sub txt_ngaythuviec_Leave(sender As Object, e As EventArgs) Handles txt_ngaythuviec.Leave
        If txt_ngaythuviec.Text <> "  /  /" Then
            If checkdate(txt_ngaythuviec.Text) = True Then

            Else
                MessageBox.Show("Ngày bắt đầu thử việc không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaythuviec.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaythuviec_Click(sender As Object, e As EventArgs) Handles txt_ngaythuviec.Click
        If txt_ngaythuviec.Text = "  /  /" Then
            txt_ngaythuviec.SelectionStart = 0
        End If
        ' Besides placing the caret, a click shows a blue hint in txt_ghichu about what this box
        ' expects.
        txt_ghichu.Text = "Vui lòng nhập ngày bắt đầu thử của nhân viên"
        txt_ghichu.ForeColor = Color.Blue
    End Sub

    Private Sub txt_email_Leave(sender As Object, e As EventArgs) Handles txt_email.Leave
        ' An empty email is allowed. Only non-empty text goes to checkemail, and text it rejects
        ' is cleared after the message.
        If txt_email.Text = "" Then
        Else
            If checkemail(txt_email.Text) = True Then
            Else
                MessageBox.Show("Email không đúng định dạng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_email.Clear()
            End If

        End If
    End Sub
    Private Sub txt_sdt_Leave(sender As Object, e As EventArgs) Handles txt_sdt.Leave
        ' Trim makes text with only spaces count as blank, but checksdt still receives the
        ' untrimmed text.
        If Trim(txt_sdt.Text) = "" Then
        Else
            If checksdt(txt_sdt.Text) = True Then
            Else
                MessageBox.Show("Số điện không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_sdt.Clear()
            End If
        End If
    End Sub

    Private Sub txt_sdt_Click(sender As Object, e As EventArgs) Handles txt_sdt.Click
        ' The blank test trims, as on Leave, so a box holding only spaces also puts the caret at
        ' the start.
        If Trim(txt_sdt.Text) = "" Then
            txt_sdt.SelectionStart = 0
        End If
    End Sub
#End Region
#Region "Lich"
    Private Sub btn_lich_ns_Click(sender As Object, e As EventArgs) Handles btn_lich_ns.Click
        ' Each calendar button toggles the one shared calendar. If it is already open, from this
        ' button or any other, the click only hides it and sets Typelich to 0, so a second click
        ' is needed to open it for this field.
        If zlich.Visible = True Then
            zlich.Visible = False
            Typelich = 0
        Else
            zlich.Visible = True
            Typelich = 1
            ' Each button places the calendar at a fixed point near its field. Buttons 3 to 7
            ' share one spot.
            zlich.Location = New Point(297, 82)
            ' A blank box opens the calendar on today. Otherwise CDate parses the box text with
            ' the current culture's date rules, so the calendar opens on the date already entered.
            If txt_ngaysinh.Text = "  /  /" Then
                zlich.SelectionEnd = Today
            Else
                zlich.SelectionEnd = CDate(txt_ngaysinh.Text)
            End If

        End If
    End Sub

    Private Sub zlich_DateSelected(sender As Object, e As DateRangeEventArgs) Handles zlich.DateSelected
        ' Only the start of the picked range is used. Its time part is dropped by .Date.
        Dim dateValue = e.Start.Date
        ' Format pads day and month to two digits, and the year is appended as is. For example,
        ' day 5 of month 3 gives "05/03/" followed by the year.
        Select Case Typelich
            Case 1
                txt_ngaysinh.Text = Format(dateValue.Day, "00") & "/" & Format(dateValue.Month, "00") & "/" & dateValue.Year
            Case 2
                txt_ngaycap.Text = Format(dateValue.Day, "00") & "/" & Format(dateValue.Month, "00") & "/" & dateValue.Year
            Case 3
                txt_ngaythuviec.Text = Format(dateValue.Day, "00") & "/" & Format(dateValue.Month, "00") & "/" & dateValue.Year
            Case 4
                txt_ngayhdld1.Text = Format(dateValue.Day, "00") & "/" & Format(dateValue.Month, "00") & "/" & dateValue.Year
            Case 5
                txt_ngayhdld2.Text = Format(dateValue.Day, "00") & "/" & Format(dateValue.Month, "00") & "/" & dateValue.Year
            Case 6
                txt_ngayhdld3.Text = Format(dateValue.Day, "00") & "/" & Format(dateValue.Month, "00") & "/" & dateValue.Year
            Case 7
                txt_ngaykethuc.Text = Format(dateValue.Day, "00") & "/" & Format(dateValue.Month, "00") & "/" & dateValue.Year
        End Select
        ' The calendar hides after a pick. Typelich keeps its value until a button hides the
        ' calendar again.
        zlich.Visible = False
    End Sub

    ''' <summary>
    ''' Moving the pointer off the calendar hides it but leaves Typelich set. The next button click
    ''' then finds it hidden and opens it for that button's field.
    ''' </summary>
    Private Sub zlich_MouseLeave(sender As Object, e As EventArgs) Handles zlich.MouseLeave
        zlich.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the calendar for txt_ngaycap (code 2), with the same toggle and seeding as the other
    ''' calendar buttons.
    ''' </summary>
    Private Sub btn_lich_cmnd_Click(sender As Object, e As EventArgs) Handles btn_lich_cmnd.Click
        If zlich.Visible = True Then
            zlich.Visible = False
            Typelich = 0
        Else
            zlich.Visible = True
            Typelich = 2
            zlich.Location = New Point(657, 92)
            If txt_ngaycap.Text = "  /  /" Then
                zlich.SelectionEnd = Today
            Else
                zlich.SelectionEnd = CDate(txt_ngaycap.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calendar toggle for txt_ngaythuviec (code 3).
    ''' </summary>
    Private Sub btn_lich_tv_Click(sender As Object, e As EventArgs) Handles btn_lich_tv.Click
        If zlich.Visible = True Then
            zlich.Visible = False
            Typelich = 0
        Else
            zlich.Visible = True
            Typelich = 3
            zlich.Location = New Point(970, 470)
            If txt_ngaythuviec.Text = "  /  /" Then
                zlich.SelectionEnd = Today
            Else
                zlich.SelectionEnd = CDate(txt_ngaythuviec.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calendar toggle for txt_ngayhdld1 (code 4).
    ''' </summary>
    Private Sub btn_lich_hdld1_Click(sender As Object, e As EventArgs) Handles btn_lich_hdld1.Click
        If zlich.Visible = True Then
            zlich.Visible = False
            Typelich = 0
        Else
            zlich.Visible = True
            Typelich = 4
            zlich.Location = New Point(970, 470)
            If txt_ngayhdld1.Text = "  /  /" Then
                zlich.SelectionEnd = Today
            Else
                zlich.SelectionEnd = CDate(txt_ngayhdld1.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calendar toggle for txt_ngayhdld2 (code 5).
    ''' </summary>
    Private Sub btn_lich_hdld2_Click(sender As Object, e As EventArgs) Handles btn_lich_hdld2.Click
        If zlich.Visible = True Then
            zlich.Visible = False
            Typelich = 0
        Else
            zlich.Visible = True
            Typelich = 5
            zlich.Location = New Point(970, 470)
            If txt_ngayhdld2.Text = "  /  /" Then
                zlich.SelectionEnd = Today
            Else
                zlich.SelectionEnd = CDate(txt_ngayhdld2.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calendar toggle for txt_ngayhdld3 (code 6).
    ''' </summary>
    Private Sub btn_lich_hdld3_Click(sender As Object, e As EventArgs) Handles btn_lich_hdld3.Click
        If zlich.Visible = True Then
            zlich.Visible = False
            Typelich = 0
        Else
            zlich.Visible = True
            Typelich = 6
            zlich.Location = New Point(970, 470)
            If txt_ngayhdld3.Text = "  /  /" Then
                zlich.SelectionEnd = Today
            Else
                zlich.SelectionEnd = CDate(txt_ngayhdld3.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calendar toggle for txt_ngaykethuc (code 7).
    ''' </summary>
    Private Sub btn_lich_kt_Click(sender As Object, e As EventArgs) Handles btn_lich_kt.Click
        If zlich.Visible = True Then
            zlich.Visible = False
            Typelich = 0
        Else
            zlich.Visible = True
            Typelich = 7
            zlich.Location = New Point(970, 470)
            If txt_ngaykethuc.Text = "  /  /" Then
                zlich.SelectionEnd = Today
            Else
                zlich.SelectionEnd = CDate(txt_ngaykethuc.Text)
            End If
        End If
    End Sub
#End Region
#Region "Giới tính"

    ''' <summary>
    ''' Both gender radios route to gioitinh. Switching raises CheckedChanged on both, so gioitinh
    ''' and checkedit run twice with the same result.
    ''' </summary>
    Private Sub Radio_nam_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nam.CheckedChanged
        gioitinh()
    End Sub
    ''' <summary>
    ''' The text depends only on Radio_nam: checked gives "Nam", and anything else gives "Nữ".
    ''' </summary>
    Private Sub gioitinh()
        If Radio_nam.Checked = True Then
            txt_gioitinh.Text = "Nam"
        Else
            txt_gioitinh.Text = "Nữ"
        End If
        checkedit()
    End Sub
    Private Sub Radio_nu_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_nu.CheckedChanged
        gioitinh()
    End Sub
#End Region
#Region "Công ty"
    Private Sub Radio_28_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_28.CheckedChanged
        congty()
    End Sub
    ''' <summary>
    ''' Writes one of two fixed company names into txt_cty, chosen by whether Radio_28 is checked,
    ''' then calls checkedit. Like gender, it runs once for each radio whose state changes.
    ''' </summary>
    Private Sub congty()
        If Radio_28.Checked = True Then
            txt_cty.Text = "Xí nghiệp Sao Mai"
        Else
            txt_cty.Text = "Hợp tác xã Bình Minh"
        End If
        checkedit()
    End Sub
    Private Sub Radio_41_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_41.CheckedChanged
        congty()
    End Sub
#End Region
#Region "Tình trạng và thuốc khối"
    Private Sub Radio_docthan_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_docthan.CheckedChanged
        tinhtrang()
    End Sub
    ''' <summary>
    ''' Marital status text follows Radio_docthan alone. This group calls neither checkedit nor any
    ''' list reload.
    ''' </summary>
    Private Sub tinhtrang()
        If Radio_docthan.Checked = True Then
            txt_tinhtrang.Text = "Độc thân"
        Else
            txt_tinhtrang.Text = "Đã lập gia đình"
        End If

    End Sub
    Private Sub Radio_lapgiadinh_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_lapgiadinh.CheckedChanged
        tinhtrang()
    End Sub

    Private Sub Radio_resort_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_resort.CheckedChanged
        thuockhoi()
    End Sub
    ''' <summary>
    ''' The block label follows Radio_lua, but the department and position queries below test
    ''' Radio_resort. The two radios must stay opposite for the label and the queries to name the
    ''' same block. txt_thuockhoi is set before khoitao_bophan and checkedit run.
    ''' </summary>
    Private Sub thuockhoi()
        If Radio_lua.Checked = True Then
            txt_thuockhoi.Text = "Khối Lụa"
        Else
            txt_thuockhoi.Text = "Khối Resort"
        End If
        khoitao_bophan()
        checkedit()
    End Sub
    Private Sub Radio_lua_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_lua.CheckedChanged
        thuockhoi()
    End Sub

#End Region
#Region "Cụm địa chỉ"
    Private Sub cb_TP_tt_Leave(sender As Object, e As EventArgs) Handles cb_TP_tt.Leave
        ' Exact-match check that the typed province exists in Address. Single quotes are doubled
        ' so the text stays inside the N'' literal, and N marks it as a Unicode string for
        ' accented names.
        SQL.ExecQuery("SELECT Distinct Tinh_TP FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_tt.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        ' With no match, the province, the district and ward boxes below it, and the province code
        ' are all cleared, and the lower two boxes are disabled until a valid province is picked.
        If SQL.RecordCount = 0 Then
            cb_TP_tt.Text = ""
            cb_TP_tt.SelectedIndex = -1
            cb_TP_tt.SelectedIndex = -1 ' a second time: on Mono the first -1 moves a bound list to its first entry
            cb_QH_tt.Text = ""
            cb_QH_tt.SelectedIndex = -1
            cb_QH_tt.SelectedIndex = -1
            cb_QH_tt.Enabled = False
            cb_PX_tt.Text = ""
            cb_PX_tt.SelectedIndex = -1
            cb_PX_tt.SelectedIndex = -1
            cb_PX_tt.Enabled = False
            txt_code_TP_tt.Text = ""
        End If
    End Sub
    Private Sub cb_TP_tt_SelectedValueChanged(sender As Object, e As EventArgs) Handles cb_TP_tt.SelectedValueChanged
        ' Picking a province loads its distinct districts into cb_QH_tt.
        SQL.ExecQuery("SELECT Distinct Quan_Huyen FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_tt.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        ' Binding a new DataSource can select its first row and raise cb_QH_tt's own
        ' SelectedValueChanged, which loads wards and enables cb_PX_tt. The clears and Enabled =
        ' False after this line run later, so the ward box ends blank and disabled until a
        ' district is chosen.
        cb_QH_tt.DataSource = SQL.DBDT
        cb_QH_tt.DisplayMember = "Quan_Huyen"
        cb_QH_tt.Text = ""
        cb_QH_tt.SelectedIndex = -1
        cb_PX_tt.Text = ""
        cb_PX_tt.SelectedIndex = -1
        txt_code_QH_tt.Text = ""
        txt_code_PX_tt.Text = ""
        cb_QH_tt.Enabled = True
        cb_PX_tt.Enabled = False

        ' The province code is queried again after binding rather than read from the district
        ' table. Only the first row's code is used if the province has several.
        SQL.ExecQuery("SELECT Distinct Code_TinhTP FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_tt.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount > 0 Then
            Dim DRCode_TinhTP As DataRow = SQL.DBDT.Rows(0)
            txt_code_TP_tt.Text = DRCode_TinhTP("Code_TinhTP").ToString
        End If
    End Sub

    Private Sub cb_QH_tt_SelectedValueChanged(sender As Object, e As EventArgs) Handles cb_QH_tt.SelectedValueChanged
        ' The ward list is filtered by both the province and district text, because district names
        ' alone may repeat across provinces. Unlike the district box, ValueMember is set here as
        ' well.
        SQL.ExecQuery("SELECT Distinct Phuong_Xa FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_tt.Text, "'", "''") & "' And Quan_Huyen=N'" & Replace(cb_QH_tt.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        cb_PX_tt.DataSource = SQL.DBDT
        cb_PX_tt.DisplayMember = "Phuong_Xa"
        cb_PX_tt.ValueMember = "Phuong_Xa"
        cb_PX_tt.Text = ""
        cb_PX_tt.SelectedIndex = -1
        cb_PX_tt.Enabled = True

        ' Fills the district code and clears the ward code, since no ward has been picked yet for
        ' this district.
        SQL.ExecQuery("SELECT Distinct Code_QH FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_tt.Text, "'", "''") & "' And Quan_Huyen=N'" & Replace(cb_QH_tt.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount > 0 Then
            Dim DRCode_QH As DataRow = SQL.DBDT.Rows(0)
            txt_code_QH_tt.Text = DRCode_QH("Code_QH").ToString
            txt_code_PX_tt.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Checks that the typed district exists under the current province. With no match, the
    ''' district and ward are cleared, the ward box is disabled, and the district code is emptied.
    ''' </summary>
    Private Sub cb_QH_tt_Leave(sender As Object, e As EventArgs) Handles cb_QH_tt.Leave

        SQL.ExecQuery("SELECT Distinct Quan_Huyen FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_tt.Text, "'", "''") & "' And Quan_Huyen=N'" & Replace(cb_QH_tt.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount = 0 Then
            cb_QH_tt.Text = ""
            cb_QH_tt.SelectedIndex = -1
            cb_QH_tt.SelectedIndex = -1
            cb_PX_tt.Text = ""
            cb_PX_tt.SelectedIndex = -1
            cb_PX_tt.SelectedIndex = -1
            cb_PX_tt.Enabled = False
            txt_code_QH_tt.Text = ""
        End If
    End Sub

    Private Sub cb_PX_tt_SelectedValueChanged(sender As Object, e As EventArgs) Handles cb_PX_tt.SelectedValueChanged
        ' The ward code is looked up by all three names and taken from the first row found.
        SQL.ExecQuery("SELECT Distinct Code_PX FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_tt.Text, "'", "''") & "' And Quan_Huyen=N'" & Replace(cb_QH_tt.Text, "'", "''") & "'And Phuong_Xa=N'" & Replace(cb_PX_tt.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount > 0 Then
            Dim drCode_PX As DataRow = SQL.DBDT.Rows(0)
            txt_code_PX_tt.Text = drCode_PX("Code_PX").ToString
        End If
    End Sub

    ''' <summary>
    ''' Checks that the typed ward exists for the current province and district. With no match, the
    ''' ward and its code are cleared.
    ''' </summary>
    Private Sub cb_PX_tt_Leave(sender As Object, e As EventArgs) Handles cb_PX_tt.Leave

        SQL.ExecQuery("SELECT Distinct Phuong_Xa FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_tt.Text, "'", "''") & "' And Quan_Huyen=N'" & Replace(cb_QH_tt.Text, "'", "''") & "'And Phuong_Xa=N'" & Replace(cb_PX_tt.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount = 0 Then
            cb_PX_tt.Text = ""
            cb_PX_tt.SelectedIndex = -1
            cb_PX_tt.SelectedIndex = -1
            txt_code_PX_tt.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Second address group: the same province check as cb_TP_tt_Leave, on the _nq boxes.
    ''' </summary>
    Private Sub cb_TP_nq_Leave(sender As Object, e As EventArgs) Handles cb_TP_nq.Leave
        SQL.ExecQuery("SELECT Distinct Tinh_TP FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_nq.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount = 0 Then
            cb_TP_nq.Text = ""
            cb_TP_nq.SelectedIndex = -1
            cb_TP_nq.SelectedIndex = -1
            cb_QH_nq.Text = ""
            cb_QH_nq.SelectedIndex = -1
            cb_QH_nq.SelectedIndex = -1
            cb_QH_nq.Enabled = False
            cb_PX_nq.Text = ""
            cb_PX_nq.SelectedIndex = -1
            cb_PX_nq.SelectedIndex = -1
            cb_PX_nq.Enabled = False
            txt_code_TP_nq.Text = ""

        End If
    End Sub
    ''' <summary>
    ''' Same cascade as cb_TP_tt_SelectedValueChanged for the _nq boxes. Binding may raise the
    ''' district handler before the clears below run.
    ''' </summary>
    Private Sub cb_TP_nq_SelectedValueChanged(sender As Object, e As EventArgs) Handles cb_TP_nq.SelectedValueChanged
        SQL.ExecQuery("SELECT Distinct Quan_Huyen FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_nq.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        cb_QH_nq.DataSource = SQL.DBDT
        cb_QH_nq.DisplayMember = "Quan_Huyen"
        cb_QH_nq.Text = ""
        cb_QH_nq.SelectedIndex = -1
        cb_PX_nq.Text = ""
        cb_PX_nq.SelectedIndex = -1
        txt_code_QH_nq.Text = ""
        txt_code_PX_nq.Text = ""
        cb_QH_nq.Enabled = True
        cb_PX_nq.Enabled = False

        SQL.ExecQuery("SELECT Distinct Code_TinhTP FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_nq.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount > 0 Then
            Dim DRCode_TinhTP As DataRow = SQL.DBDT.Rows(0)
            txt_code_TP_nq.Text = DRCode_TinhTP("Code_TinhTP").ToString
        End If
    End Sub

    ''' <summary>
    ''' Loads wards for the chosen _nq district. The ward code is cleared here before the district
    ''' code lookup.
    ''' </summary>
    Private Sub cb_QH_nq_SelectedValueChanged(sender As Object, e As EventArgs) Handles cb_QH_nq.SelectedValueChanged
        SQL.ExecQuery("SELECT Distinct Phuong_Xa FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_nq.Text, "'", "''") & "' And Quan_Huyen=N'" & Replace(cb_QH_nq.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        cb_PX_nq.DataSource = SQL.DBDT
        cb_PX_nq.DisplayMember = "Phuong_Xa"
        cb_PX_nq.ValueMember = "Phuong_Xa"
        cb_PX_nq.Text = ""
        cb_PX_nq.SelectedIndex = -1
        txt_code_PX_nq.Text = ""
        cb_PX_nq.Enabled = True

        SQL.ExecQuery("SELECT Distinct Code_QH FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_nq.Text, "'", "''") & "' And Quan_Huyen=N'" & Replace(cb_QH_nq.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount > 0 Then
            Dim DRCode_QH As DataRow = SQL.DBDT.Rows(0)
            txt_code_QH_nq.Text = DRCode_QH("Code_QH").ToString
            txt_code_PX_nq.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Checks that the _nq district exists under its province, clearing the district, the ward
    ''' below it and the district code if not.
    ''' </summary>
    Private Sub cb_QH_nq_Leave(sender As Object, e As EventArgs) Handles cb_QH_nq.Leave
        SQL.ExecQuery("SELECT Distinct Quan_Huyen FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_nq.Text, "'", "''") & "' And Quan_Huyen=N'" & Replace(cb_QH_nq.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount = 0 Then
            cb_QH_nq.Text = ""
            cb_QH_nq.SelectedIndex = -1
            cb_QH_nq.SelectedIndex = -1
            cb_PX_nq.Text = ""
            cb_PX_nq.SelectedIndex = -1
            cb_PX_nq.SelectedIndex = -1
            cb_PX_nq.Enabled = False
            txt_code_QH_nq.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Checks that the _nq ward exists for its province and district, clearing the ward and its
    ''' code if not.
    ''' </summary>
    Private Sub cb_PX_nq_Leave(sender As Object, e As EventArgs) Handles cb_PX_nq.Leave
        SQL.ExecQuery("SELECT Distinct Phuong_Xa FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_nq.Text, "'", "''") & "' And Quan_Huyen=N'" & Replace(cb_QH_nq.Text, "'", "''") & "'And Phuong_Xa=N'" & Replace(cb_PX_nq.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount = 0 Then
            cb_PX_nq.Text = ""
            cb_PX_nq.SelectedIndex = -1
            cb_PX_nq.SelectedIndex = -1
            txt_code_PX_nq.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Fills the _nq ward code from the first matching Address row.
    ''' </summary>
    Private Sub cb_PX_nq_SelectedValueChanged(sender As Object, e As EventArgs) Handles cb_PX_nq.SelectedValueChanged

        SQL.ExecQuery("SELECT Distinct Code_PX FROM Address WHERE Tinh_TP=N'" & Replace(cb_TP_nq.Text, "'", "''") & "' And Quan_Huyen=N'" & Replace(cb_QH_nq.Text, "'", "''") & "'And Phuong_Xa=N'" & Replace(cb_PX_nq.Text, "'", "''") & "';", False)
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount > 0 Then
            Dim drCode_PX As DataRow = SQL.DBDT.Rows(0)
            txt_code_PX_nq.Text = drCode_PX("Code_PX").ToString
        End If
    End Sub
#End Region
#Region "bộ phận"

    Private Sub cb_phongban_SelectedValueChanged(sender As Object, e As EventArgs) Handles cb_phongban.SelectedValueChanged
        ' The block filter in the Posion query comes from Radio_resort: checked means the resort
        ' block, and anything else means the other block. Positions are listed for the chosen
        ' department within that block.
        If Radio_resort.Checked = True Then
            SQL.ExecQuery("SELECT Chuc_vu FROM Posion WHERE Khoi=N'Khối Resort' And Bo_phan=N'" & Replace(cb_phongban.Text, "'", "''") & "';", False)
        Else
            SQL.ExecQuery("SELECT Chuc_vu FROM Posion WHERE Khoi=N'Khối Lụa' And Bo_phan=N'" & Replace(cb_phongban.Text, "'", "''") & "' ;", False)
        End If
        If SQL.HasException(True) Then Exit Sub
        ' Rebinding the position list empties the position choice and txt_posion, so a position
        ' code from the old department never stays next to a new department.
        cb_chucvu.DataSource = SQL.DBDT
        cb_chucvu.DisplayMember = "Chuc_vu"
        cb_chucvu.Text = ""
        cb_chucvu.SelectedIndex = -1
        txt_posion.Text = ""

    End Sub

    ''' <summary>
    ''' Checks that the typed department exists in the current block. With no match, the department
    ''' and position boxes are cleared.
    ''' </summary>
    Private Sub cb_phongban_Leave(sender As Object, e As EventArgs) Handles cb_phongban.Leave
        If Radio_resort.Checked = True Then
            SQL.ExecQuery("SELECT Distinct Bo_phan FROM Posion WHERE Khoi=N'Khối Resort' And Bo_phan=N'" & Replace(cb_phongban.Text, "'", "''") & "';", False)
        Else
            SQL.ExecQuery("SELECT Distinct Bo_phan FROM Posion WHERE Khoi=N'Khối Lụa' And Bo_phan=N'" & Replace(cb_phongban.Text, "'", "''") & "' ;", False)
        End If
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount = 0 Then
            cb_phongban.Text = ""
            cb_phongban.SelectedIndex = -1
            cb_phongban.SelectedIndex = -1
            cb_chucvu.Text = ""
            cb_chucvu.SelectedIndex = -1
            cb_chucvu.SelectedIndex = -1
        End If
    End Sub
#End Region
#Region "chức vụ"
    Private Sub cb_chucvu_SelectedValueChanged(sender As Object, e As EventArgs) Handles cb_chucvu.SelectedValueChanged
        ' Looks up the code for the chosen block, department and position. The first matching
        ' row's Posion value goes into txt_posion.
        If Radio_resort.Checked = True Then
            SQL.ExecQuery("SELECT Posion FROM Posion WHERE Khoi=N'Khối Resort' And Bo_phan=N'" & Replace(cb_phongban.Text, "'", "''") & "' And Chuc_vu=N'" & Replace(cb_chucvu.Text, "'", "''") & "';", False)
        Else
            SQL.ExecQuery("SELECT Posion FROM Posion WHERE Khoi=N'Khối Lụa' And Bo_phan=N'" & Replace(cb_phongban.Text, "'", "''") & "' And Chuc_vu=N'" & Replace(cb_chucvu.Text, "'", "''") & "';", False)
        End If
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount > 0 Then
            Dim DRposion As DataRow = SQL.DBDT.Rows(0)
            txt_posion.Text = DRposion("Posion").ToString
        End If
    End Sub
    Private Sub cb_chucvu_Leave(sender As Object, e As EventArgs) Handles cb_chucvu.Leave
        ' Checks that the department and position pair exists in the current block before focus
        ' moves on.
        If Radio_resort.Checked = True Then
            SQL.ExecQuery("SELECT Bo_phan FROM Posion WHERE Khoi=N'Khối Resort' And Bo_phan=N'" & Replace(cb_phongban.Text, "'", "''") & "'And Chuc_vu=N'" & Replace(cb_chucvu.Text, "'", "''") & "';", False)
        Else
            SQL.ExecQuery("SELECT Bo_phan FROM Posion WHERE Khoi=N'Khối Lụa' And Bo_phan=N'" & Replace(cb_phongban.Text, "'", "''") & "' And Chuc_vu=N'" & Replace(cb_chucvu.Text, "'", "''") & "' ;", False)
        End If
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount = 0 Then
            cb_chucvu.Text = ""
            cb_chucvu.SelectedIndex = -1
            cb_chucvu.SelectedIndex = -1
            txt_posion.Text = "" ' the first -1 above showed the first position's code
        End If
    End Sub
#End Region
#Region "Mức lương"

    ''' <summary>
    ''' ASCII 48 to 57 are the digits, 8 is backspace and 46 is the period. Setting Handled to True
    ''' drops any other key before it reaches the box.
    ''' </summary>
    Private Sub txt_luongthuviec_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_luongthuviec.KeyPress
        Dim T = Asc(e.KeyChar)
        e.Handled = Not ((T >= 48 And T <= 57) Or T = 8 Or T = 46)
    End Sub
    ''' <summary>
    ''' Setting Text inside its own TextChanged raises the event once more. On that second pass the
    ''' formatted text parses to the same number, so it stops there. CDbl takes the group separators
    ''' it has just inserted, so 12345 shows as "12,345" where the comma is the separator. Text that
    ''' is not a number yet, such as a lone ".", is left as typed.
    ''' </summary>
    Private Sub txt_luongthuviec_TextChanged(sender As Object, e As EventArgs) Handles txt_luongthuviec.TextChanged
        If Not IsNumeric(txt_luongthuviec.Text) Then
        Else
            Dim Getluong As Double = CDbl(txt_luongthuviec.Text)
            ' The format has no decimal places, so fractions are rounded away: 1234.6 shows as
            ' "1,235". Zero formats to an empty string, so a lone 0 empties the box. Where the
            ' period is the decimal separator, "12." parses to 12 and the period disappears at
            ' once.
            txt_luongthuviec.Text = Getluong.ToString("###,###,###")
            ' Setting Text puts the caret back at the start, so it is moved to the end to let
            ' typing continue after the last digit.
            txt_luongthuviec.SelectionStart = txt_luongthuviec.Text.Length
        End If
        ' checkedit runs on every change, including the nested pass raised by the reformat above.
        checkedit()
    End Sub

    Private Sub txt_luongchinhthuc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_luongchinhthuc.KeyPress
        Dim T = Asc(e.KeyChar)
        e.Handled = Not ((T >= 48 And T <= 57) Or T = 8 Or T = 46)
    End Sub

    ''' <summary>
    ''' Same filtering, grouping and rounding as txt_luongthuviec, applied to this salary box.
    ''' </summary>
    Private Sub txt_luongchinhthuc_TextChanged(sender As Object, e As EventArgs) Handles txt_luongchinhthuc.TextChanged
        If Not IsNumeric(txt_luongchinhthuc.Text) Then
        Else

            Dim Getluong As Double = CDbl(txt_luongchinhthuc.Text)
            txt_luongchinhthuc.Text = Getluong.ToString("###,###,###")
            txt_luongchinhthuc.SelectionStart = txt_luongchinhthuc.Text.Length
        End If
        checkedit()
    End Sub

    Private Sub txt_luongbhxh_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_luongbhxh.KeyPress
        Dim T = Asc(e.KeyChar)
        e.Handled = Not ((T >= 48 And T <= 57) Or T = 8 Or T = 46)
    End Sub

    ''' <summary>
    ''' Same grouping as the other salary boxes. A zero amount also formats to an empty box here.
    ''' </summary>
    Private Sub txt_luongbhxh_TextChanged(sender As Object, e As EventArgs) Handles txt_luongbhxh.TextChanged
        If Not IsNumeric(txt_luongbhxh.Text) Then
        Else
            Dim Getluong As Double = CDbl(txt_luongbhxh.Text)
            txt_luongbhxh.Text = Getluong.ToString("###,###,###")
            txt_luongbhxh.SelectionStart = txt_luongbhxh.Text.Length
        End If
        checkedit()
    End Sub
#End Region
#Region "Ảnh đại diện"

    Private Sub btn_loadavatar_Click(sender As Object, e As EventArgs) Handles btn_loadavatar.Click
        OpenFileAvatar.Title = "Chọn file ảnh Avatar size 184_214"
        ' Only .jpg files are listed, starting in the application folder. RestoreDirectory puts
        ' the process's current directory back after the dialog closes.
        OpenFileAvatar.Filter = "JPEG|*.jpg"
        OpenFileAvatar.InitialDirectory = Application.StartupPath
        OpenFileAvatar.RestoreDirectory = True

        ' Only on OK are the path stored in txt_url_avatar, the error and placeholder images
        ' hidden and the preview shown. Load reads the image from that path, and no size check is
        ' made.
        If OpenFileAvatar.ShowDialog() = DialogResult.OK Then
            txt_url_avatar.Text = OpenFileAvatar.FileName
            img_avatar_error.Visible = False
            img_avatar_no.Visible = False
            img_avatar_show.Visible = True
            img_avatar_show.Load(txt_url_avatar.Text)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Reset runs khoitaodulieu again.
    ''' </summary>
    Private Sub btn_reset_Click(sender As Object, e As EventArgs) Handles btn_reset.Click
        khoitaodulieu()
    End Sub

    Private Sub txt_mabhxh_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_mabhxh.KeyPress
        Dim T = Asc(e.KeyChar)
        ' Uses the same key filter as the salary boxes, so a period is accepted here too, and no
        ' reformatting follows.
        e.Handled = Not ((T >= 48 And T <= 57) Or T = 8 Or T = 46)
    End Sub

End Class
