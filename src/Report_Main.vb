''' <summary>
''' Shows the uniform report that UniForm's btn_report_Click puts in CrystalReportViewer1, under
''' its title in label_Title.
''' </summary>
Public Class Report_Main
End Class
