' Fills a Word resignation template with the employee data held on the NewUser form, saves it as
' DOCX and PDF under an Export year/month folder, and then prints the DOCX through Spire.Doc. One
' click handler runs the whole flow: check the input, open Word hidden, replace the bracketed
' placeholders, save, quit Word, then load, preview or print, log, and delete the exports the user
' chose not to keep. Employee values come from NewUser controls, and the print options come from
' this form's check boxes. On Error GoTo is pointed at a different label as the steps advance, so
' each stage shows its own message.
Imports Microsoft.Office.Interop
Partial Public Class Print
    Inherits System.Windows.Forms.Form

    Private Sub btn_print_leave_Click(sender As Object, e As EventArgs) Handles btn_print_leave.Click
        ' The text "  /  /" counts as no end date entered; any of the three missing fields stops
        ' the handler before Word is started.
        If (NewUser.txt_hovaten.Text = "" Or NewUser.txt_ngaykethuc.Text = "  /  /" Or NewUser.lb_soqdnv.Text = "") Then
            MessageBox.Show("Thông tin về Họ tên nhân viên, ngày nghỉ việc, số quyết định nghỉ việc chưa được cập nhật !", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' Paired with threadstop() further down, which runs only after Word has quit.
        threadshow(Loading)
        Dim wApp As New Word.Application
        wApp.Visible = False
        ' The ex handler covers only opening the template, so its message names the template path.
        On Error GoTo ex
        Dim doc As Word.Document
        doc = wApp.Documents.Open(Application.StartupPath & "\Form\Maple Court - Resignation 2022.docx")
        ' From here on the code works on the document Word reports as active, which after Open is
        ' the template just opened.
        doc = wApp.ActiveDocument
        ' The text is converted to a date using the current culture. The same text is converted
        ' again by every Year and Month call below. A text that is no date shows its own error.
        On Error GoTo ex4
        Dim ngay As DateTime = NewUser.txt_ngaykethuc.Text
        Dim diachi As String
        Dim tendirector As String
        Dim posiondirector As String
        Dim posiondirectorna As String
        Dim director As String
        Dim posionsignby As String
        Dim posionsignbyna As String
        Dim note As String
        Dim notena As String
        ' Radio_28 chooses between two fixed sets of strings; of these, diachi, director,
        ' posionsignby and note fill placeholders below.
        If NewUser.Radio_28.Checked = True Then
            diachi = "12 Đường Mẫu, Phường Mẫu, Thành phố Mẫu"
            tendirector = "TRƯƠNG MINH KHOA"
            posiondirector = "Tổng Giám Đốc Công Ty"
            posiondirectorna = "Director General of the company"
            director = "ĐỖ HỮU PHÚC"
            posionsignby = "Phó Tổng Giám Đốc"
            posionsignbyna = "Deputy Director"
            note = " Theo Giấy ủy quyền ngày 01 tháng 01 năm 2018 của Ông Trương Minh Khoa – Tổng giám đốc Công ty Cổ phần Mẫu cho Ông Đỗ Hữu Phúc – Phó Tổng giám đốc Công ty Cổ phần Mẫu."
            notena = "According to the Letter of Authorization dated 01st, January 2018, ref. Mr.Truong Minh Khoa – Director of Sample Joint Stock Company to Mr. Do Huu Phuc– Deputy Directer of Sample Joint Stock Company."
        Else
            diachi = "99 Đường Ví Dụ, Phường Ví Dụ, Thành phố Ví Dụ"
            tendirector = "HOÀNG QUỐC BẢO"
            posiondirector = "Giám Đốc Công Ty"
            posiondirectorna = "Director of the company"
            director = "HOÀNG QUỐC BẢO"
            posionsignby = "Giám Đốc Công Ty"
            posionsignbyna = "Director of the company"
            note = ""
            notena = ""
        End If
        ' The ex3 handler covers every replacement, the space-collapsing loop and the directory
        ' creation, up to the first SaveAs.
        On Error GoTo ex3

        ' Each Execute uses wdReplaceAll over the whole content, and the text is inserted
        ' literally; a placeholder missing from the template is simply left unchanged.
        With doc.Content.Find
            .Execute(FindText:="[COMPANY]", ReplaceWith:=NewUser.txt_cty.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            ' [COMPANY2] gets the same company name in upper case, while [COMPANY] keeps the typed
            ' form.
            .Execute(FindText:="[COMPANY2]", ReplaceWith:=UCase(NewUser.txt_cty.Text), Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[ADDRESS]", ReplaceWith:=diachi, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[SOQDNV]", ReplaceWith:=NewUser.txt_soqdnv.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[NAME]", ReplaceWith:=NewUser.txt_hovaten.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[NGAYNGHI]", ReplaceWith:=NewUser.txt_ngaykethuc.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            ' The signer's title fills [POSIONDIRECTOR] and the signer's name fills [DIRECTOR].
            .Execute(FindText:="[POSIONDIRECTOR]", ReplaceWith:=posionsignby, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[DIRECTOR]", ReplaceWith:=director, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            ' In the Else branch the note is empty, so [NOTE] is removed and may leave adjacent
            ' spaces for the loop below to collapse.
            .Execute(FindText:="[NOTE]", ReplaceWith:=note, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            ' Day, month and year all come from the end date minus five days; the 3rd of March
            ' gives 26, 2 and the same year, while the 2nd of January gives 28, 12 and the
            ' previous year.
            .Execute(FindText:="[DAY]", ReplaceWith:=Microsoft.VisualBasic.DateAndTime.Day(ngay.AddDays(-5)), Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[MONTH]", ReplaceWith:=Month(ngay.AddDays(-5)), Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[YEAR]", ReplaceWith:=Year(ngay.AddDays(-5)), Replace:=Word.WdReplace.wdReplaceAll)
        End With
        ' replace double spaces until none are left
        Do While doc.Content.Find.Execute(FindText:="  ", Wrap:=Word.WdFindWrap.wdFindContinue)
            ' Each pass turns non-overlapping pairs into one space, so a run of five spaces
            ' becomes three, then two, then one, taking three passes; Find.Execute without Replace
            ' returns True while any pair remains.
            With doc.Content.Find
                .Execute(FindText:="  ", Wrap:=Word.WdFindWrap.wdFindContinue, ReplaceWith:=" ", Replace:=Word.WdReplace.wdReplaceAll)
            End With
        Loop


        ' Files go to Export\<year>\<month>, and the month is not zero-padded, so an end date in
        ' March uses folder "3"; both branches save identically and differ only in creating the
        ' folder first.
        If Not IO.Directory.Exists(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text)) Then
            IO.Directory.CreateDirectory(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text))
            ' The ex2 handler covers both saves; its message names the DOCX path.
            On Error GoTo ex2
            doc.SaveAs(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text) & "\Maple Court - Resignation_" & NewUser.txt_hovaten.Text & ".docx")
            ' The PDF is written from the same filled document with wdFormatPDF, after the DOCX.
            doc.SaveAs(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text) & "\Maple Court - Resignation_" & NewUser.txt_hovaten.Text & ".pdf", Word.WdSaveFormat.wdFormatPDF)

        Else
            On Error GoTo ex2

            doc.SaveAs(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text) & "\Maple Court - Resignation_" & NewUser.txt_hovaten.Text & ".docx")
            doc.SaveAs(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text) & "\Maple Court - Resignation_" & NewUser.txt_hovaten.Text & ".pdf", Word.WdSaveFormat.wdFormatPDF)

        End If
        ' The document is closed before Word quits, and both references are cleared afterwards.
        doc.Close()
        doc = Nothing
        wApp.Quit()
        wApp = Nothing
        threadstop()
        ' Word is closed: a later failure (loading, printing, logging, deleting) shows its own
        ' error.
        On Error GoTo ex4
        ' The license is set before the first Spire document is created.
        Spire.License.LicenseProvider.SetLicenseKey("YOUR-SPIRE-LICENSE-KEY")
        Dim saveDoc As New Spire.Doc.Document()
        ' Printing reads the DOCX saved above, so it must be written even when cb_docx is
        ' unchecked; it is deleted only after printing.
        saveDoc.LoadFromFile(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text) & "\Maple Court - Resignation_" & NewUser.txt_hovaten.Text & ".docx")
        ' Picks the first paper size the printer reports with RawKind A4.
        saveDoc.PrintDocument.DefaultPageSettings.PaperSize = saveDoc.PrintDocument.PrinterSettings.PaperSizes.Cast(Of System.Drawing.Printing.PaperSize).Where(Function(s) s.RawKind = Printing.PaperKind.A4).FirstOrDefault()
        ' When cb_inhaimat is checked the job prints two-sided; otherwise it prints single-sided.
        If cb_inhaimat.Checked = True Then
            saveDoc.PrintDocument.PrinterSettings.Duplex = Printing.Duplex.Vertical

        Else
            saveDoc.PrintDocument.PrinterSettings.Duplex = Printing.Duplex.Simplex
        End If

        ' With preview ticked, printing happens only if the user starts it from the preview
        ' dialog; otherwise the job goes straight to the printer.
        If cb_preview.Checked = True Then
            With ppdShapes
                .WindowState = FormWindowState.Maximized
                .Text = "Xem trước"
                .PrintPreviewControl.Zoom = 1.0
                .PrintPreviewControl.UseAntiAlias = True
                .Document = saveDoc.PrintDocument
                .PrintPreviewControl.BackColor = Start.ColorTheme
                .ShowDialog()
            End With

        Else
            ' The direct-print path sets A4 again before Print.
            saveDoc.PrintDocument.DefaultPageSettings.PaperSize = saveDoc.PrintDocument.PrinterSettings.PaperSizes.Cast(Of System.Drawing.Printing.PaperSize).Where(Function(s) s.RawKind = Printing.PaperKind.A4).FirstOrDefault()
            saveDoc.PrintDocument.Print()
        End If
        ' The log entry is written after the preview or print step and before any export file is
        ' deleted.
        LogAdd(Userlogin, " đã in QĐNV cho NLĐ[" & NewUser.txt_masonv.Text & "]:" & NewUser.txt_hovaten.Text & " thành công!")
        ' Each unticked format is deleted, so at most the chosen exports remain on disk.
        If cb_docx.Checked = False Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text) & "\Maple Court - Resignation_" & NewUser.txt_hovaten.Text & ".docx")
        End If
        If cb_pdf.Checked = False Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text) & "\Maple Court - Resignation_" & NewUser.txt_hovaten.Text & ".pdf")
        End If
        ' The message names the kept PDF or the kept DOCX, or only the folder when both are kept,
        ' and gives no path when neither is kept.
        If cb_docx.Checked = False And cb_pdf.Checked = False Then
            MessageBox.Show("Đã in QĐNV cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        ElseIf cb_docx.Checked = False And cb_pdf.Checked = True Then
            MessageBox.Show("Đã in QĐNV cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!.File xuất ra lưu tại " & Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text) & "\Maple Court - Resignation_" & NewUser.txt_hovaten.Text & ".pdf", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        ElseIf cb_docx.Checked = True And cb_pdf.Checked = False Then
            MessageBox.Show("Đã in QĐNV cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!.File xuất ra lưu tại " & Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text) & "\Maple Court - Resignation_" & NewUser.txt_hovaten.Text & ".docx", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            MessageBox.Show("Đã in QĐNV cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!.File xuất ra lưu tại " & Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text), "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If

        ' Stops the normal path from falling into the error labels below.
        Exit Sub
' Each handler passes wApp to dongword before showing its message and then leaves.
ex:
        dongword(wApp)
        MessageBox.Show("File " & Application.StartupPath & "\Form\Maple Court - Resignation 2022.docx" & " đang mở. Vui lòng tắt file và thử in lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Exit Sub
ex2:
        dongword(wApp)
        MessageBox.Show("File " & Application.StartupPath & "\Export\" & Year(NewUser.txt_ngaykethuc.Text) & "\" & Month(NewUser.txt_ngaykethuc.Text) & "\Maple Court - Resignation_" & NewUser.txt_hovaten.Text & ".docx" & " đang mở. Vui lòng tắt file và thử in lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Exit Sub
' ex3 shows a fixed version message instead of the error text.
ex3:
        dongword(wApp)
        MessageBox.Show("Phiên bản Excel bạn đang dùng không phù hợp hoặc chưa Active. Vui lòng thử lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Exit Sub
' ex4 shows Err.Description, so an invalid date or a failure in loading, printing, logging or
' deleting reports its own text.
ex4:
        dongword(wApp)
        MessageBox.Show(Err.Description, "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
    End Sub
End Class
