''' <summary>
''' The uniform reports that UniForm's btn_report shows in Report_Main, on issue rows of their own
''' (RP001 and RP002 out, RP003 returned with 3 lost at 50000 each).
''' </summary>
Public Class ReportTests
    Inherits ProgramTest
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test starts from these three rows. RP003's
    ''' Tienmat of 150000 is its 3 lost items at 50000 each.
    ''' </summary>
    Public Sub New()
        SQL.ExecQuery("DELETE FROM UniForm_xuat WHERE ID_Xuat LIKE 'RP%';" &
            "INSERT INTO UniForm_xuat (ID_Xuat, ID_Un, Name_Un, User_ID, User_Name, Soluong, Size, Ngayxuat, Refurn, Ngaytra, Soluongmat, Tienmat) VALUES " &
            "('RP001', 'RD001', 'Áo báo cáo', '80001', 'Nguyễn Văn An', 2, 'M', '2024-02-01', false, NULL, 0, 0)," &
            "('RP002', 'RD002', 'Quần báo cáo', '80002', 'Trần Thị Bình', 1, 'L', '2024-02-03', false, NULL, 0, 0)," &
            "('RP003', 'RD001', 'Áo báo cáo', '80002', 'Trần Thị Bình', 3, 'M', '2024-02-03', true, '2024-06-10', 3, 150000);")
        ' An empty Exception confirms that the delete and insert succeeded.
        Assert.Equal("", SQL.Exception)
        Userlogin = "admin"
        Permisson = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.Report_Main.Close()
        Dim f = Forms.UniForm
        f.Hide()
        ' Disposing the default instance makes the next Forms.UniForm create a fresh form.
        f.Dispose()
        ' Removes only this class's rows and leaves other issue rows untouched.
        SQL.ExecQuery("DELETE FROM UniForm_xuat WHERE ID_Xuat LIKE 'RP%';")
    End Sub

    ''' <summary>Opens UniForm on the tab that tab clicks, clicks btn_report and returns Report_Main.</summary>
    Private Shared Function InBaoCao(tab As Func(Of UniForm, Button)) As Report_Main
        Dim f = Forms.UniForm
        f.Show()
        ' The tab clicked decides which report btn_report opens.
        tab(f).PerformClick()
        f.btn_report.PerformClick()
        Return Forms.Report_Main
    End Function

    ''' <summary>The values of one column of the grid the viewer shows.</summary>
    Private Shared Function Cot(r As Report_Main, ten As String) As String()
        ' The grid sits inside the viewer's first child control; Single fails unless exactly one
        ' grid is there.
        Dim grid = r.CrystalReportViewer1.Controls(0).Controls.OfType(Of DataGridView)().Single()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(d) CStr(d.Cells(ten).Value)).ToArray()
    End Function

    Private Shared Function BangChu(r As Report_Main) As String
        Return r.CrystalReportViewer1.Controls.Find("txt_tienbangchu", True).Single().Text
    End Function

    <Fact>
    Public Sub IssueTabReportsTheIssuedRows()
        Dim r = InBaoCao(Function(f) f.btn_xuatkho)
        Assert.True(r.Visible)
        Assert.Equal("IN REPORT XUẤT KHO ĐỒNG PHỤC", r.label_Title.Text)
        Assert.IsType(Of Report_Crystal)(r.CrystalReportViewer1.ReportSource)
        ' Other rows may exist in the table, so only RP rows are compared, in order.
        Assert.Equal({"RP001", "RP002"}, Cot(r, "ID_Xuat").Where(Function(x) x.StartsWith("RP")).ToArray())
        Assert.Contains("Trần Thị Bình", Cot(r, "User_Name"))
        ' The stored date 2024-02-03 is shown as dd/MM/yyyy.
        Assert.Contains("03/02/2024", Cot(r, "Ngayxuat"))
    End Sub

    <Fact>
    Public Sub ReturnTabReportsTheReturnedRowsAndTheTotalInWords()
        Dim r = InBaoCao(Function(f) f.btn_hoantra)
        Assert.Equal("IN REPORT HOÀN TRẢ ĐỒNG PHỤC", r.label_Title.Text)
        ' Only RP003 is marked returned, so the return report lists only that row.
        Assert.Equal({"RP003"}, Cot(r, "ID_Xuat"))
        Assert.Equal({"150000"}, Cot(r, "Tienmat"))
        Assert.Equal({"10/06/2024"}, Cot(r, "Ngaytra"))
        ' The total 150000 is written out in words.
        Assert.Equal("Một trăm năm mươi nghìn đồng chẵn.", BangChu(r))
    End Sub

    <Fact>
    Public Sub TotalUnderThreeDigitsLeavesTheWordsBlank()
        ' A total of 0 has fewer than three digits, so the words stay blank.
        SQL.ExecQuery("UPDATE UniForm_xuat SET Tienmat = 0, Soluongmat = 0 WHERE ID_Xuat = 'RP003';")
        Dim r = InBaoCao(Function(f) f.btn_hoantra)
        Assert.Equal({"RP003"}, Cot(r, "ID_Xuat"))
        Assert.Equal("", BangChu(r))
        ' With nothing returned at all, the report still shows, empty.
        r.Close()
        ' With no row marked returned, the report must still open with an empty grid.
        SQL.ExecQuery("UPDATE UniForm_xuat SET Refurn = false WHERE ID_Xuat = 'RP003';")
        r = InBaoCao(Function(f) f.btn_hoantra)
        Assert.True(r.Visible)
        Assert.Empty(Cot(r, "ID_Xuat"))
        Assert.Equal("", BangChu(r))
    End Sub
End Class
