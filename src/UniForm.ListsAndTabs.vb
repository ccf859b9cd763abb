' Builds the lists and the staff tree on the uniform stock form and switches the form between its
' four tabs: declaration, receipt, issue and return. Each tab method (the khoitao… subs) does the
' same steps: it recolours the tab buttons, shows one input panel over img_bg, clears that panel's
' fields, and calls the loaders it needs. Each loader clears its control and refills it row by row
' from SQL.Truyvan queries on UniForm_ID, UniForm_kho, UniForm_xuat and Datawork. Text values go
' into those queries as quoted literals through EscapeSql, while the next-code helpers use the
' parameterised SQL.AddParam/ExecQuery path. Ticking staff in the tree fills lv_ds, and selecting
' one fills the issue fields.
Imports MaterialSkin
Partial Public Class UniForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so a value can be placed inside a '...' literal in the
    ''' concatenated queries below; for example O'Neil becomes O''Neil. No other character is
    ''' changed.
    ''' </summary>
    Private Function EscapeSql(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds lv_id with one row per uniform code, oldest Ngaynhap first, and works out received,
    ''' issued and remaining counts with three more queries per code. Clear() also drops the
    ''' columns, which is why they are added again on every call.
    ''' </summary>
    Private Sub LoadLv_id()
        gr_dsdp.Visible = True
        lv_id.Clear()
        lv_id.View = View.Details
        lv_id.GridLines = True
        lv_id.FullRowSelect = True
        lv_id.Columns.Add("ID", 30)
        lv_id.Columns.Add("Tên Đồng Phục", 133)
        lv_id.Columns.Add("Size", 60)
        lv_id.Columns.Add("Tổng", 45)
        lv_id.Columns.Add("Xuất", 40)
        lv_id.Columns.Add("Tồn", 35)
        lv_id.Columns.Add("Đơn Giá", 60)


        ' The same array is reused for every row, so each column has to be assigned again on each
        ' pass of the loop.
        Dim arr(7) As String
        Dim itm As ListViewItem

        'load
        Dim dtb As New DataTable
        dtb = SQL.Truyvan("Select * FROM UniForm_ID Order by Ngaynhap ASC ;", SQL.DBCon)
        Dim dtb1 As DataTable
        For j As Integer = 0 To dtb.Rows.Count - 1
            With dtb.Rows(j)
                arr(0) = .Item("ID_Un").ToString
                arr(1) = .Item("Name_Un").ToString
                arr(2) = .Item("Size").ToString
                Dim dtbnhap As New DataTable
                ' Received total is the SUM of Soluong over all receipts for this ID_Un. SUM over
                ' no rows still returns one row holding NULL, whose ToString is "", so that case
                ' is shown as 0.
                dtbnhap = SQL.Truyvan("Select SUM(Soluong) FROM UniForm_kho where ID_Un = '" & EscapeSql(.Item("ID_Un").ToString) & "' ;", SQL.DBCon)
                If dtbnhap.Rows.Count >= 1 Then
                    If dtbnhap.Rows(0)(0).ToString = "" Then
                        arr(3) = "0"
                    Else
                        arr(3) = dtbnhap.Rows(0)(0).ToString
                    End If
                End If
                Dim dtbxuat As New DataTable
                ' Issued total counts only issues that match code, name and size and have Refurn =
                ' '0', meaning not yet returned. The N prefix makes the name and size Unicode
                ' literals, which keeps Vietnamese text intact.
                dtbxuat = SQL.Truyvan("Select SUM(Soluong) FROM UniForm_xuat where ID_Un = '" & EscapeSql(.Item("ID_Un").ToString) & "' and Name_Un = N'" & EscapeSql(.Item("Name_Un").ToString) & "' and Size = N'" & EscapeSql(.Item("Size").ToString) & "' and Refurn = '0' ;", SQL.DBCon)
                If dtbxuat.Rows.Count >= 1 Then
                    If dtbxuat.Rows(0)(0).ToString = "" Then
                        arr(4) = "0"
                    Else
                        arr(4) = dtbxuat.Rows(0)(0).ToString
                    End If
                End If
                Dim dtbmat As New DataTable
                ' Lost total is the SUM of Soluongmat over returned issues. Remaining is received
                ' minus issued minus lost: 50 received, 12 out and 3 lost gives 35. With no
                ' returns, the lost term is dropped. CDbl throws if arr(3) or arr(4) is not
                ' numeric.
                dtbmat = SQL.Truyvan("Select SUM(Soluongmat) From UniForm_xuat where ID_Un = '" & EscapeSql(.Item("ID_Un").ToString) & "' and Name_Un = N'" & EscapeSql(.Item("Name_Un").ToString) & "' and Size = N'" & EscapeSql(.Item("Size").ToString) & "' and Refurn = '1'", SQL.DBCon)
                If dtbmat.Rows.Count >= 1 Then
                    If dtbmat.Rows(0)(0).ToString = "" Then
                        arr(5) = CStr(CDbl(arr(3)) - CDbl(arr(4)))
                    Else
                        arr(5) = CStr(CDbl(arr(3)) - CDbl(arr(4)) - CDbl(dtbmat.Rows(0)(0).ToString))
                    End If
                End If
                ' Giatien is parsed and shown with group separators from the current culture, so
                ' 150000 becomes "150,000". A price of 0 shows as an empty cell, because every
                ' digit in "#,###,###" is optional.
                Dim dbl As Double = CDbl(.Item("Giatien").ToString)
                arr(6) = dbl.ToString("#,###,###")
                itm = New ListViewItem(arr)
                lv_id.Items.Add(itm)
            End With
        Next
        ' The label count comes from a second read of the whole table. It equals the number of
        ' rows in lv_id as long as the table does not change between the two reads.
        dtb1 = SQL.Truyvan("SELECT * FROM UniForm_ID", SQL.DBCon)
        lb_totalid_dp.Text = "Tổng mã đồng phục: [" & dtb1.Rows.Count & "]"
    End Sub

    ''' <summary>
    ''' Fills lv_khodp with one row per receipt batch from UniForm_kho, oldest first. Columns are
    ''' copied straight from the row, and the label counts the batches.
    ''' </summary>
    Private Sub Loaddskho()
        gr_dphienco.Visible = True
        lv_khodp.Clear()
        lv_khodp.View = View.Details
        lv_khodp.GridLines = True
        lv_khodp.FullRowSelect = True
        lv_khodp.Columns.Add("ID", 30)
        lv_khodp.Columns.Add("Tên Đồng Phục", 130)
        lv_khodp.Columns.Add("No", 30)
        lv_khodp.Columns.Add("Size", 40)
        lv_khodp.Columns.Add("Ngày nhập", 80)
        lv_khodp.Columns.Add("ID Kho", 80)


        Dim arr(6) As String
        Dim itm As ListViewItem

        'load
        Dim dtb As New DataTable
        dtb = SQL.Truyvan("Select * From UniForm_kho Order by Ngaynhap ASC ", SQL.DBCon)
        Dim dtb1 As DataTable
        For j As Integer = 0 To dtb.Rows.Count - 1
            With dtb.Rows(j)
                arr(0) = .Item("ID_Un").ToString
                arr(1) = .Item("Name_Un").ToString
                arr(2) = .Item("Soluong").ToString
                arr(3) = .Item("Size").ToString
                arr(4) = .Item("Ngaynhap").ToString
                arr(5) = .Item("ID_Kho").ToString
                itm = New ListViewItem(arr)
                lv_khodp.Items.Add(itm)
            End With
        Next
        dtb1 = SQL.Truyvan("SELECT * FROM UniForm_kho", SQL.DBCon)
        lb_dskhohienco.Text = "Hiện có: [" & dtb1.Rows.Count & "] đợt đã nhập kho"
    End Sub

    ''' <summary>
    ''' Fills two lists from UniForm_xuat: lv_xk gets the open issues, ordered by issue date, and
    ''' lv_ht gets the returned ones, ordered by return date. Both lists share the same columns
    ''' except the date column.
    ''' </summary>
    Private Sub Loaddsxk()
        gr_xuatkho.Visible = True
        lv_xk.Clear()
        lv_xk.View = View.Details
        lv_xk.GridLines = True
        lv_xk.FullRowSelect = True
        lv_xk.Columns.Add("ID", 30)
        lv_xk.Columns.Add("Tên Đồng Phục", 130)
        lv_xk.Columns.Add("Tên NV", 130)
        lv_xk.Columns.Add("Mã NV", 50)
        lv_xk.Columns.Add("No", 30)
        lv_xk.Columns.Add("Size", 40)
        lv_xk.Columns.Add("Ngày xuất", 80)
        lv_xk.Columns.Add("ID xuất", 80)


        Dim arr(8) As String
        Dim itm As ListViewItem

        'load
        Dim dtb As New DataTable
        ' Only issues not yet returned are listed here; their count goes into lb_total_xk below.
        dtb = SQL.Truyvan("Select * From UniForm_xuat where Refurn = 'False' Order by Ngayxuat ASC ", SQL.DBCon)
        Dim dtb1 As DataTable
        For j As Integer = 0 To dtb.Rows.Count - 1
            With dtb.Rows(j)
                arr(0) = .Item("ID_Un").ToString
                arr(1) = .Item("Name_Un").ToString
                arr(2) = .Item("User_Name").ToString
                arr(3) = .Item("User_ID").ToString
                arr(4) = .Item("Soluong").ToString
                arr(5) = .Item("Size").ToString
                arr(6) = .Item("Ngayxuat").ToString
                arr(7) = .Item("ID_Xuat").ToString
                itm = New ListViewItem(arr)
                lv_xk.Items.Add(itm)
            End With
        Next
        dtb1 = SQL.Truyvan("SELECT * FROM UniForm_xuat where Refurn = 'False' Order by Ngayxuat ASC ", SQL.DBCon)
        lb_total_xk.Text = "Hiện có: [" & dtb1.Rows.Count & "] đợt đã xuất kho"

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        lv_ht.Clear()
        ' The second list is built the same way as lv_xk, but its date column is Ngaytra.
        lv_ht.View = View.Details
        lv_ht.GridLines = True
        lv_ht.FullRowSelect = True
        lv_ht.Columns.Add("ID", 30)
        lv_ht.Columns.Add("Tên Đồng Phục", 130)
        lv_ht.Columns.Add("Tên NV", 130)
        lv_ht.Columns.Add("Mã NV", 50)
        lv_ht.Columns.Add("No", 30)
        lv_ht.Columns.Add("Size", 40)
        lv_ht.Columns.Add("Ngày trả", 80)
        lv_ht.Columns.Add("ID xuất", 80)


        Dim arr2(8) As String
        Dim itm2 As ListViewItem

        'load
        Dim dtb2 As New DataTable
        ' Returned issues, earliest return first.
        dtb2 = SQL.Truyvan("Select * From UniForm_xuat where Refurn = 'True' Order by Ngaytra ASC ", SQL.DBCon)
        For j As Integer = 0 To dtb2.Rows.Count - 1
            With dtb2.Rows(j)
                arr2(0) = .Item("ID_Un").ToString
                arr2(1) = .Item("Name_Un").ToString
                arr2(2) = .Item("User_Name").ToString
                arr2(3) = .Item("User_ID").ToString
                arr2(4) = .Item("Soluong").ToString
                arr2(5) = .Item("Size").ToString
                arr2(6) = .Item("Ngaytra").ToString
                arr2(7) = .Item("ID_Xuat").ToString
                itm2 = New ListViewItem(arr2)
                lv_ht.Items.Add(itm2)
            End With
        Next
        Dim dtb3 As New DataTable
        dtb3 = SQL.Truyvan("SELECT * FROM UniForm_xuat where Refurn = 'True'", SQL.DBCon)
        lb_total_ht.Text = "Hiện có: [" & dtb3.Rows.Count & "] đợt đã hoàn trả"
    End Sub


    ''' <summary>
    ''' Builds a four-level tree from Datawork: company, division (Thuockhoi), department (Bophan),
    ''' then employee. Each level is tagged "1" to "4", and AfterSelect and AfterCheck test these
    ''' tags so they act only on employees. For every parent it runs one distinct-values query and
    ''' one count query.
    ''' </summary>
    Private Sub LoadTreeview()
        gr_caythumuc.Visible = True
        tv_ds.Nodes.Clear()
        Dim dtbCT As New DataTable
        Dim dtbK As New DataTable
        Dim dtbNVCT As New DataTable
        Dim dtbbp As New DataTable
        Dim dtbNVbp As New DataTable
        Dim dtbNVK As New DataTable
        'Mỗi lần chạy lại trạng thái chưa nhấn vào nút thay đổi hiện tat
        tv_ds.ExpandAll()
        'Load cây thư mục

        dtbCT = SQL.Truyvan("SELECT Distinct Thuoc_congty FROM Datawork;", SQL.DBCon)
        ' Nodes(i), Nodes(j), Nodes(k) and Nodes(l) work because the tree was just cleared and
        ' nodes are added in loop order, so each index points to the node added on that pass.
        For i As Integer = 0 To dtbCT.Rows.Count - 1

            dtbK = SQL.Truyvan("SELECT Distinct  Thuockhoi FROM Datawork where Thuoc_congty = N'" & EscapeSql(dtbCT.Rows(i).Item(0).ToString) & "';", SQL.DBCon)
            dtbNVCT = SQL.Truyvan("SELECT * FROM Datawork where Thuoc_congty = N'" & EscapeSql(dtbCT.Rows(i).Item(0).ToString) & "';", SQL.DBCon)
            ' The company label puts the counts first, e.g. "[Nv:12][Khối:3] " and then the name,
            ' for 12 staff in 3 divisions.
            tv_ds.Nodes.Add("[Nv:" & dtbNVCT.Rows.Count & "][Khối:" & dtbK.Rows.Count & "] " & dtbCT.Rows(i).Item(0).ToString)
            tv_ds.Nodes(i).Tag = "1"

            For j As Integer = 0 To dtbK.Rows.Count - 1



                dtbbp = SQL.Truyvan("SELECT Distinct  Bophan  FROM Datawork where Thuoc_congty = N'" & EscapeSql(dtbCT.Rows(i).Item(0).ToString) & "' and Thuockhoi = N'" & EscapeSql(dtbK.Rows(j).Item(0).ToString) & "';", SQL.DBCon)
                dtbNVK = SQL.Truyvan("SELECT * FROM Datawork where Thuoc_congty = N'" & EscapeSql(dtbCT.Rows(i).Item(0).ToString) & "' and Thuockhoi = N'" & EscapeSql(dtbK.Rows(j).Item(0).ToString) & "';", SQL.DBCon)
                tv_ds.Nodes(i).Nodes.Add(dtbK.Rows(j).Item(0).ToString & " [Bp:" & dtbbp.Rows.Count & "][Nv:" & dtbNVK.Rows.Count & "]")
                tv_ds.Nodes(i).Nodes(j).Tag = "2"
                For k As Integer = 0 To dtbbp.Rows.Count - 1



                    ' CONCAT gives each employee the text "code - name". AfterSelect later cuts
                    ' this text apart by character position.
                    dtbNVbp = SQL.Truyvan("SELECT CONCAT(Maso_NV,' - ', Hoten)  As Nhanvien  FROM Datawork where Thuoc_congty = N'" & EscapeSql(dtbCT.Rows(i).Item(0).ToString) & "' and Thuockhoi = N'" & EscapeSql(dtbK.Rows(j).Item(0).ToString) & "' and Bophan = N'" & EscapeSql(dtbbp.Rows(k).Item(0).ToString) & "' ;", SQL.DBCon)
                    tv_ds.Nodes(i).Nodes(j).Nodes.Add(dtbbp.Rows(k).Item(0).ToString & " [" & dtbNVbp.Rows.Count & "]")
                    tv_ds.Nodes(i).Nodes(j).Nodes(k).Tag = "3"
                    For l As Integer = 0 To dtbNVbp.Rows.Count - 1
                        ' Check boxes are turned on here, so they appear only once at least one
                        ' employee node exists.
                        tv_ds.CheckBoxes = True
                        tv_ds.Nodes(i).Nodes(j).Nodes(k).Nodes.Add(dtbNVbp.Rows(l).Item(0).ToString)
                        tv_ds.Nodes(i).Nodes(j).Nodes(k).Nodes(l).Tag = "4"
                    Next
                Next
            Next

        Next


        Dim dtb3 As New DataTable
        ' Total staff counts every Datawork row, whatever its company or department.
        dtb3 = SQL.Truyvan("SELECT * FROM Datawork", SQL.DBCon)
        lb_soluongnhanvien.Text = "Tổng nhân viên: [" & dtb3.Rows.Count & "]"
    End Sub

    ''' <summary>
    ''' VisibleChanged fires both when the form is shown and when it is hidden, so khoitaodulieu
    ''' runs on each change.
    ''' </summary>
    Private Sub UniForm_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        khoitaodulieu()
    End Sub
    Private Sub tv_ds_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tv_ds.AfterSelect
        ' Acts only on employee nodes, and only while the issue panel is open.
        If e.Node.Tag = "4" Then

            If Panel_xuatkho.Visible = True Then
                MsgBox("Bạn đã chọn nhân viên: " & e.Node.Text)
                ' Relies on the "code - name" text from LoadTreeview. For "12345 - Nguyen Van A",
                ' Left(5) gives "12345" and Mid from position 9 gives "Nguyen Van A". The split
                ' works only for codes exactly five characters long.
                txt_tennv_xk.Text = Mid(e.Node.Text, 9)
                txt_manv_xk.Text = Microsoft.VisualBasic.Left(e.Node.Text, 5)
            End If
        End If
    End Sub
    'Check Box
    Private Sub tv_ds_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles tv_ds.AfterCheck
        Dim Node = e.Node 'Tạo biến node để nhận giá trị các node
        ' Only employee nodes change lv_ds. A ticked employee's "code - name" text is appended as
        ' a new row, and unticking removes the rows with that same text.
        If e.Node.Tag = "4" Then

            If Node.Checked = True Then
                lv_ds.Items.Add(Node.Text)
            End If
            If Node.Checked = False Then

                For Each lvi As ListViewItem In lv_ds.Items
                    'Nếu giá trị ở cột số 01 bằng hang        
                    If lvi.SubItems(0).Text = Node.Text Then
                        'Xóa dòng tìm được
                        lvi.Remove()
                    End If
                Next

            End If

        End If

        'xử lý checkbox cha
        For Each treenode1 As TreeNode In e.Node.Nodes
            ' Setting Checked on a child raises AfterCheck again for that child. Checking a
            ' department or division therefore reaches every employee under it and adds each one
            ' to lv_ds; a child that already has the state is left alone, so it is not added twice.
            If treenode1.Checked <> e.Node.Checked Then treenode1.Checked = e.Node.Checked
        Next treenode1

    End Sub

    ''' <summary>
    ''' Shows one message box per entry in lv_ds, in list order.
    ''' </summary>
    Private Sub btn_dschon_Click(sender As Object, e As EventArgs) Handles btn_dschon.Click
        For count As Integer = 0 To lv_ds.Items.Count - 1

            MsgBox(lv_ds.Items(count).Text)
        Next
    End Sub
    Private Sub btn_show_hide_Click(sender As Object, e As EventArgs) Handles btn_show_hide.Click
        ' trangthaicay 0 means the tree is collapsed. Each click flips between expanding and
        ' collapsing and swaps the button icon.
        If trangthaicay = 0 Then
            tv_ds.ExpandAll()
            trangthaicay = 1
            btn_show_hide.Image = My.Resources.Hide
        Else
            tv_ds.CollapseAll()
            trangthaicay = 0
            btn_show_hide.Image = My.Resources.show
        End If
    End Sub

    ''' <summary>
    ''' Opens the account window without hiding this form.
    ''' </summary>
    Private Sub btn_changepass_Click(sender As Object, e As EventArgs) Handles btn_changepass.Click
        AccountManager.Show()
    End Sub

    ''' <summary>
    ''' Shows the login form while this form stays open.
    ''' </summary>
    Private Sub btn_thoat_Click(sender As Object, e As EventArgs) Handles btn_thoat.Click
        Login.Show()
    End Sub

    ''' <summary>
    ''' Returns to cPanel and closes this form, so it must be created again to come back.
    ''' </summary>
    Private Sub btn_back_Click(sender As Object, e As EventArgs) Handles btn_back.Click
        cPanel.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tab buttons: the chosen tab turns dark grey (158,155,155) and the other three light grey
    ''' (242,242,242). Then the tab's setup method runs.
    ''' </summary>
    Private Sub btn_nhapkho_Click(sender As Object, e As EventArgs) Handles btn_nhapkho.Click
        btn_nhapkho.BackColor = Color.FromArgb(158, 155, 155)
        btn_xuatkho.BackColor = Color.FromArgb(242, 242, 242)
        btn_hoantra.BackColor = Color.FromArgb(242, 242, 242)
        btn_khaibao.BackColor = Color.FromArgb(242, 242, 242)
        khoitaonhapkho()
    End Sub

    ''' <summary>
    ''' The same colour swap is used for the declaration tab.
    ''' </summary>
    Private Sub btn_khaibao_Click(sender As Object, e As EventArgs) Handles btn_khaibao.Click
        btn_khaibao.BackColor = Color.FromArgb(158, 155, 155)
        btn_xuatkho.BackColor = Color.FromArgb(242, 242, 242)
        btn_hoantra.BackColor = Color.FromArgb(242, 242, 242)
        btn_nhapkho.BackColor = Color.FromArgb(242, 242, 242)
        khoitaokhaibao()
    End Sub

    ''' <summary>
    ''' The same colour swap is used for the issue tab.
    ''' </summary>
    Private Sub btn_xuatkho_Click(sender As Object, e As EventArgs) Handles btn_xuatkho.Click
        btn_khaibao.BackColor = Color.FromArgb(242, 242, 242)
        btn_xuatkho.BackColor = Color.FromArgb(158, 155, 155)
        btn_hoantra.BackColor = Color.FromArgb(242, 242, 242)
        btn_nhapkho.BackColor = Color.FromArgb(242, 242, 242)
        khoitaoxuatkho()
    End Sub

    ''' <summary>
    ''' The same colour swap is used for the return tab.
    ''' </summary>
    Private Sub btn_hoantra_Click(sender As Object, e As EventArgs) Handles btn_hoantra.Click
        btn_khaibao.BackColor = Color.FromArgb(242, 242, 242)
        btn_xuatkho.BackColor = Color.FromArgb(242, 242, 242)
        btn_hoantra.BackColor = Color.FromArgb(158, 155, 155)
        btn_nhapkho.BackColor = Color.FromArgb(242, 242, 242)
        khoitaohoantra()
    End Sub
    ''' <summary>
    ''' Sets up the receipt tab. It hides the tree and the issue lists, shows the received-batches
    ''' list at full height on the left next to the code list, clears the fields, and fills the date
    ''' as dd/MM/yyyy, so day 5 of month 3 starts "05/03/".
    ''' </summary>
    Private Sub khoitaonhapkho()
        gr_caythumuc.Visible = False
        gr_dphienco.Visible = True
        gr_dsdp.Visible = True

        gr_xuatkho.Visible = False

        Panel_hoantra.Visible = False
        Panel_khaibao.Visible = False
        Panel_nhapkho.Visible = True
        Panel_xuatkho.Visible = False

        txt_madp_nk.Text = ""
        txt_tendp_nk.Text = ""
        txt_soluong_nk.Text = ""
        lb_donvitinh_nk.Text = ""
        txt_ngaynhapkho.Text = Format(Today.Day, "00") & "/" & Format(Today.Month, "00") & "/" & Today.Year

        ' Resets the size to Free Size, then Sizedp copies it to the size label.
        radio_free.Checked = True
        Call Sizedp()

        ' Parenting the panel to img_bg with a transparent background lets the background image
        ' show through the panel.
        Panel_nhapkho.Parent = img_bg
        Panel_nhapkho.BackColor = Color.Transparent
        Call LoadLv_id()

        btn_add_nk.Visible = True
        btn_save_nk.Visible = False


        gr_dphienco.Location = New Point(3, 12)
        gr_dphienco.Size = New Size(330, 619)
        gr_dphienco.Parent = img_bg
        gr_dphienco.BackColor = Color.Transparent
        Call Loaddskho()
        ' Suggests the next free receipt code in txt_makho.
        Call Loadmakho()

        Panel_nhapkho.Size = New System.Drawing.Size(518, 499)
        Panel_nhapkho.Location = New System.Drawing.Point(339, 115)

        lb_Title.Text = "NHẬP KHO ĐỒNG PHỤC"
        ' Only users with Permisson set can use the lock checkbox on this tab.
        If Permisson = True Then
            cb_khoa_nk.Enabled = True
        Else
            cb_khoa_nk.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Suggests the next receipt code in the form year-month-N###. It finds every ID_Kho containing
    ''' "year-month-", takes the highest last three digits, and adds one: with codes ending 001 and
    ''' 004 in month 3 it gives "year-3-N005". The month is not zero-padded.
    ''' </summary>
    Private Sub Loadmakho()
        Dim hn As Integer = 0
        SQL.AddParam("@hotenR", "%" & Today.Year & "-" & Today.Month & "-" & "%")
        SQL.ExecQuery("SELECT ID_Kho FROM UniForm_Kho WHERE ID_Kho LIKE @hotenR ;")
        ' If the query fails, txt_makho keeps its previous text.
        If SQL.HasException(True) Then Exit Sub
        ' With no code yet for this month, numbering starts at N001.
        If SQL.RecordCount < 1 Then
            txt_makho.Text = Today.Year & "-" & Today.Month & "-" & "N" & Format((hn + 1), "000")
            Exit Sub
        End If
        For i As Integer = 0 To SQL.DBDT.Rows.Count - 1
            ' The last three characters must be digits, or CDbl/CInt throws. After 999 the next
            ' code is N1000, and its last three characters then read as 0.
            If hn >= CDbl(Microsoft.VisualBasic.Right(SQL.DBDT.Rows(i)(0).ToString, 3)) Then
                hn = hn
            Else
                hn = CInt(Microsoft.VisualBasic.Right(SQL.DBDT.Rows(i)(0).ToString, 3))
            End If
        Next i
        txt_makho.Text = Today.Year & "-" & Today.Month & "-" & "N" & Format((hn + 1), "000")
    End Sub
    ''' <summary>
    ''' Works like Loadmakho but reads ID_Xuat from UniForm_xuat and uses the X prefix, writing to
    ''' txt_maxuat.
    ''' </summary>
    Private Sub Loadmaxuatkho()
        Dim hn As Integer = 0
        SQL.AddParam("@hotenR", "%" & Today.Year & "-" & Today.Month & "-" & "%")
        SQL.ExecQuery("SELECT ID_Xuat FROM UniForm_xuat WHERE ID_Xuat LIKE @hotenR ;")
        If SQL.HasException(True) Then Exit Sub
        If SQL.RecordCount < 1 Then
            txt_maxuat.Text = Today.Year & "-" & Today.Month & "-" & "X" & Format((hn + 1), "000")
            Exit Sub
        End If
        For i As Integer = 0 To SQL.DBDT.Rows.Count - 1
            If hn >= CDbl(Microsoft.VisualBasic.Right(SQL.DBDT.Rows(i)(0).ToString, 3)) Then
                hn = hn
            Else
                hn = CInt(Microsoft.VisualBasic.Right(SQL.DBDT.Rows(i)(0).ToString, 3))
            End If
        Next i
        txt_maxuat.Text = Today.Year & "-" & Today.Month & "-" & "X" & Format((hn + 1), "000")
    End Sub
    ''' <summary>
    ''' Sets up the declaration tab. The staff tree and the code list are shown, the receipt and
    ''' issue lists are hidden, the fields are cleared with today's date, and only the add and get
    ''' buttons are visible.
    ''' </summary>
    Private Sub khoitaokhaibao()
        gr_caythumuc.Visible = True
        Call LoadTreeview()
        gr_dphienco.Visible = False
        gr_xuatkho.Visible = False
        gr_dsdp.Visible = True

        Panel_hoantra.Visible = False
        Panel_khaibao.Visible = True
        Panel_nhapkho.Visible = False
        Panel_xuatkho.Visible = False
        txt_madp.Text = ""
        txt_tendp.Text = ""
        txt_dongia.Text = ""
        txt_ngaykhaibao.Text = Format(Today.Day, "00") & "/" & Format(Today.Month, "00") & "/" & Today.Year
        txt_donvitinh.Text = ""
        btn_Save.Visible = False
        btn_add.Visible = True
        btn_get.Visible = True
        Panel_khaibao.Parent = img_bg
        Panel_khaibao.BackColor = Color.Transparent
        Call LoadLv_id()

        Panel_khaibao.Size = New System.Drawing.Size(518, 499)
        Panel_khaibao.Location = New System.Drawing.Point(339, 115)

        lb_Title.Text = "KHAI BÁO ĐỒNG PHỤC"
        ' Defaults the size to Free Size, then Sizedp_kb syncs the label.
        radio_free_kb.Checked = True
        Call Sizedp_kb()
        If Permisson = True Then
            cb_lock_kb.Enabled = True
        Else
            cb_lock_kb.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Sets up the issue tab. It shows the staff tree for choosing employees and the code list for
    ''' checking remaining stock, suggests the next issue code, and places the issue lists below the
    ''' tree.
    ''' </summary>
    Private Sub khoitaoxuatkho()
        gr_caythumuc.Visible = True
        Call LoadTreeview()

        gr_dphienco.Visible = False
        gr_dsdp.Visible = True

        Panel_hoantra.Visible = False
        Panel_khaibao.Visible = False
        Panel_nhapkho.Visible = False
        Panel_xuatkho.Visible = True

        txt_madp_xk.Text = ""
        txt_tendp_xk.Text = ""
        lb_donvi_xk.Text = ""
        txt_manv_xk.Text = ""
        txt_tennv_xk.Text = ""
        txt_ngayxuat.Text = Format(Today.Day, "00") & "/" & Format(Today.Month, "00") & "/" & Today.Year

        btn_save_xk.Visible = False
        btn_add_xk.Visible = True

        Panel_xuatkho.Parent = img_bg
        Panel_xuatkho.BackColor = Color.Transparent
        Call LoadLv_id()
        ' Puts the next issue code for this month into txt_maxuat.
        Call Loadmaxuatkho()

        ' The issues list lies under the tree, over the ticked-staff list, so that an issue can be
        ' picked and saved with the tree and the stock list still in view.
        gr_xuatkho.Location = New Point(3, 446)
        gr_xuatkho.Size = New Size(330, 185)
        gr_xuatkho.Parent = img_bg
        gr_xuatkho.BackColor = Color.Transparent
        ' BringToFront keeps the issue list above the sibling controls that share that spot.
        gr_xuatkho.BringToFront()
        Call Loaddsxk()

        Panel_xuatkho.Size = New System.Drawing.Size(518, 499)
        Panel_xuatkho.Location = New System.Drawing.Point(339, 115)

        lb_Title.Text = "XUẤT KHO ĐỒNG PHỤC"
        If Permisson = True Then
            cb_lock_xk.Enabled = True
        Else
            cb_lock_xk.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Opens the return tab. The issued and returned lists take the tree's place, and lv_id is
    ''' reloaded to show the current remaining stock.
    ''' </summary>
    Private Sub khoitaohoantra()
        gr_caythumuc.Visible = False
        gr_dphienco.Visible = False
        gr_dsdp.Visible = True

        Panel_hoantra.Visible = True
        Panel_khaibao.Visible = False
        Panel_nhapkho.Visible = False
        Panel_xuatkho.Visible = False

        ' Clears every return field, including borrowed, returned and lost quantities and the
        ' compensation amount, so no values carry over from an earlier return.
        txt_maxuat_ht.Text = ""
        txt_manv_ht.Text = ""
        txt_tennv_ht.Text = ""
        txt_madp_ht.Text = ""
        txt_tendp_ht.Text = ""
        txt_soluongmuon_ht.Text = ""
        txt_soluong_ht.Text = ""
        txt_soluongmat_ht.Text = ""
        txt_dongia_ht.Text = ""
        txt_tiendenbu_ht.Text = ""
        lb_donvimuon_ht.Text = ""
        lb_donvi_ht.Text = ""
        lb_donvimat_ht.Text = ""
        txt_ngaytra.Text = Format(Today.Day, "00") & "/" & Format(Today.Month, "00") & "/" & Today.Year

        ' Defaults the size to Free Size and lets Sizedp_ht sync its label.
        radio_free_ht.Checked = True
        Call Sizedp_ht()

        btn_add_ht.Visible = True

        Panel_hoantra.Parent = img_bg
        Panel_hoantra.BackColor = Color.Transparent
        Call LoadLv_id()

        ' With the tree hidden, the issue lists use the full height of the left column, the same
        ' space the receipt tab gives to gr_dphienco.
        gr_xuatkho.Location = New Point(3, 12)
        gr_xuatkho.Size = New Size(330, 619)
        gr_xuatkho.Parent = img_bg
        gr_xuatkho.BackColor = Color.Transparent
        Call Loaddsxk()

        Panel_hoantra.Size = New System.Drawing.Size(518, 499)
        Panel_hoantra.Location = New System.Drawing.Point(339, 115)

        lb_Title.Text = "HOÀN TRẢ ĐỒNG PHỤC"
        If Permisson = True Then
            cb_lock_ht.Enabled = True
        Else
            cb_lock_ht.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Puts the size picked on the receipt tab into lb_size_nk.
    ''' </summary>
    Private Sub Sizedp()
        ' The checks run in order and the last checked option sets the label. If no option is
        ' checked, the label keeps its previous text.
        If radio_free.Checked = True Then lb_size_nk.Text = "Free Size"
        If radio_s.Checked = True Then lb_size_nk.Text = "S"
        If radio_m.Checked = True Then lb_size_nk.Text = "M"
        If radio_l.Checked = True Then lb_size_nk.Text = "L"
        If radio_xl.Checked = True Then lb_size_nk.Text = "XL"
        If radio_xxl.Checked = True Then lb_size_nk.Text = "XXL"
        If radio_xxxl.Checked = True Then lb_size_nk.Text = "XXXL"
    End Sub
    ''' <summary>
    ''' Puts the size picked on the declaration tab into lb_size_kb.
    ''' </summary>
    Private Sub Sizedp_kb()
        ' Works like Sizedp but reads the declaration tab's options. The label keeps its text when
        ' no option is checked.
        If radio_free_kb.Checked = True Then lb_size_kb.Text = "Free Size"
        If radio_s_kb.Checked = True Then lb_size_kb.Text = "S"
        If radio_m_kb.Checked = True Then lb_size_kb.Text = "M"
        If radio_l_kb.Checked = True Then lb_size_kb.Text = "L"
        If radio_xl_kb.Checked = True Then lb_size_kb.Text = "XL"
        If radio_xxl_kb.Checked = True Then lb_size_kb.Text = "XXL"
        If radio_xxxl_kb.Checked = True Then lb_size_kb.Text = "XXXL"
    End Sub
End Class
