Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The returned report: one line per returned issue (UniForm_xuat rows given through
''' SetDataSource), and in Section1 the total compensation in words (txt_tienbangchu, set by
''' UniForm's btn_report_Click).
''' </summary>
Public Class Refurn_Report_Crystal
    Inherits ReportClass

    ''' <summary>
    ''' Section1 holds a fixed label and the txt_tienbangchu text object. Section3 holds the
    ''' per-line field objects.
    ''' </summary>
    Public ReadOnly Section1 As Section
    Public ReadOnly Section3 As Section

    Public Sub New()
        Me.Section1 = New Section()
        Me.Section1.ReportObjects.Add(New TextObject("Text1", "Tổng tiền đền bù bằng chữ:"))
        ' txt_tienbangchu starts as an empty string, so the total in words stays blank unless it
        ' is set after construction.
        Me.Section1.ReportObjects.Add(New TextObject("txt_tienbangchu", ""))
        Me.Section3 = New Section()
        ' Eleven FieldObjects are added, each pairing a name such as ID_Xuat with a heading such
        ' as Mã xuất, in the order the columns are listed here.
        Me.Section3.ReportObjects.Add(New FieldObject("ID_Xuat", "Mã xuất"))
        Me.Section3.ReportObjects.Add(New FieldObject("User_ID", "Mã NV"))
        Me.Section3.ReportObjects.Add(New FieldObject("User_Name", "Họ tên"))
        Me.Section3.ReportObjects.Add(New FieldObject("ID_Un", "Mã ĐP"))
        Me.Section3.ReportObjects.Add(New FieldObject("Name_Un", "Tên đồng phục"))
        Me.Section3.ReportObjects.Add(New FieldObject("Size", "Size"))
        Me.Section3.ReportObjects.Add(New FieldObject("Soluong", "Số lượng"))
        Me.Section3.ReportObjects.Add(New FieldObject("Ngayxuat", "Ngày xuất"))
        Me.Section3.ReportObjects.Add(New FieldObject("Ngaytra", "Ngày trả"))
        Me.Section3.ReportObjects.Add(New FieldObject("Soluongmat", "Số lượng mất"))
        Me.Section3.ReportObjects.Add(New FieldObject("Tienmat", "Tiền đền bù"))
        Me.Sections.Add(Me.Section1)
        Me.Sections.Add(Me.Section3)
    End Sub
End Class
