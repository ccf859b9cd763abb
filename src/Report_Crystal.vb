Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The issued report: one line per issue (UniForm_xuat rows given through SetDataSource).
''' </summary>
Public Class Report_Crystal
    Inherits ReportClass

    ''' <summary>
    ''' Section3 is assigned only in the constructor and holds the eight columns of the report line.
    ''' </summary>
    Public ReadOnly Section3 As Section

    Public Sub New()
        Me.Section3 = New Section()
        ' The first argument of each FieldObject is a column name of the UniForm_xuat rows, so
        ' renaming a column here or in that table breaks the match.
        Me.Section3.ReportObjects.Add(New FieldObject("ID_Xuat", "Mã xuất"))
        Me.Section3.ReportObjects.Add(New FieldObject("User_ID", "Mã NV"))
        Me.Section3.ReportObjects.Add(New FieldObject("User_Name", "Họ tên"))
        Me.Section3.ReportObjects.Add(New FieldObject("ID_Un", "Mã ĐP"))
        Me.Section3.ReportObjects.Add(New FieldObject("Name_Un", "Tên đồng phục"))
        Me.Section3.ReportObjects.Add(New FieldObject("Size", "Size"))
        Me.Section3.ReportObjects.Add(New FieldObject("Soluong", "Số lượng"))
        Me.Section3.ReportObjects.Add(New FieldObject("Ngayxuat", "Ngày xuất"))
        ' The section is added only after all eight fields are in it.
        Me.Sections.Add(Me.Section3)
    End Sub
End Class
