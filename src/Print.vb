' Partial form holding the print options (save-format checkboxes, radio choices, preview and other
' option checkboxes), a PrintDocument with its preview dialog, and two helpers. Each time the
' form's visibility changes, khoitaodulieu reapplies the theme and resets the default options, and
' dongword shuts down Word through Office interop.
Imports ExcelDataReader
Imports FontAwesome.Sharp
Imports ClosedXML.Excel
Partial Public Class Print
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents btn_print_leave As Button
    Friend WithEvents btn_print_salary As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents cb_docx As CheckBox
    Friend WithEvents GR_Save As GroupBox
    Friend WithEvents cb_pdf As CheckBox
    Friend WithEvents gr_inhdld As GroupBox
    Friend WithEvents rd_bhxh As RadioButton
    Friend WithEvents rd_thucnhan As RadioButton
    Private WithEvents pdocShapes As Drawing.Printing.PrintDocument
    Private WithEvents ppdShapes As PrintPreviewDialog
    Friend WithEvents GR_Tuychon As GroupBox
    Friend WithEvents cb_inhaimat As CheckBox
    Friend WithEvents cb_preview As CheckBox

    ''' <summary>
    ''' Refreshes the theme through the Start form, then checks cb_inhaimat and selects rd_bhxh.
    ''' </summary>
    Private Sub khoitaodulieu()
        My.Forms.Start.UpdateTheme()
        cb_inhaimat.Checked = True
        rd_bhxh.Checked = True
    End Sub
    ''' <summary>
    ''' VisibleChanged fires on hide as well as show, so choices made during the previous showing
    ''' are reset.
    ''' </summary>
    Private Sub Print_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        khoitaodulieu()
    End Sub
    ''' <summary>
    ''' On a print handler's error path: quits Word without saving while it is still open, which
    ''' closes its document, and stops the loading screen.
    ''' </summary>
    Private Sub dongword(app As Microsoft.Office.Interop.Word.Application)
        ' The Nothing check lets callers use this before Word has been started.
        If app IsNot Nothing Then app.Quit(SaveChanges:=False)
        threadstop()
    End Sub

End Class
