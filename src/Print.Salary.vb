Imports Microsoft.Office.Interop
Partial Public Class Print
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the salary template from the NewUser form (the amount as the contracts choose it:
    ''' BHXH or the official salary, and spelled by VND), saves a .docx and a PDF under
    ''' Export\year\month of today, prints or previews it, logs it and keeps only the chosen types.
    ''' </summary>
    Private Sub btn_print_salary_Click(sender As Object, e As EventArgs) Handles btn_print_salary.Click
        ' luong takes the text of whichever box rd_bhxh selects. That one value fills [LUONG], the
        ' amount in words and the empty check below, so the printed figure and its words always
        ' come from the same box.
        Dim luong As String
        If rd_bhxh.Checked = True Then
            luong = NewUser.txt_luongbhxh.Text
        Else
            luong = NewUser.txt_luongchinhthuc.Text
        End If
        ' An empty name or an empty chosen amount ends the handler before threadshow runs and
        ' before Word is created, so nothing has to be closed on this path.
        If NewUser.txt_hovaten.Text = "" Or luong = "" Then
            MessageBox.Show("Thông tin về Họ tên nhân viên, lương chính thức, lương BHXH chưa được cập nhật !", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        threadshow(Loading)
        ' Word runs hidden. Every failure label below passes wApp to dongword, and wApp is Nothing
        ' once Word has quit normally.
        Dim wApp As New Word.Application
        wApp.Visible = False
        ' A failure while opening the template goes to ex, whose message reports the template file
        ' as being open.
        On Error GoTo ex
        Dim doc As Word.Document
        doc = wApp.Documents.Open(Application.StartupPath & "\Form\Harbor View - Salary 2022.docx")
        doc = wApp.ActiveDocument
        ' Today is read once, so the date fields and the folder agree for the rest of the run. For
        ' example, on 5 March 2023 thumuc ends in Export\2023\3, with no leading zero.
        Dim ngay As Date = Today
        Dim thumuc As String = Application.StartupPath & "\Export\" & Year(ngay) & "\" & Month(ngay)
        ' tenfile has no extension. ".docx" and ".pdf" are appended to it for saving, loading,
        ' deleting and the messages, and the name box is placed in the file name exactly as typed.
        Dim tenfile As String = thumuc & "\Harbor View - Salary_" & NewUser.txt_hovaten.Text
        ' From here through folder creation, failures go to ex3.
        On Error GoTo ex3
        With doc.Content.Find
            ' [COMPANY] and [FULLNAME] are upper-cased with UCase, and every other field is
            ' inserted as typed.
            .Execute(FindText:="[COMPANY]", ReplaceWith:=UCase(NewUser.txt_cty.Text), Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[MSNV]", ReplaceWith:=NewUser.txt_masonv.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[FULLNAME]", ReplaceWith:=UCase(NewUser.txt_hovaten.Text), Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[NGAYSINH]", ReplaceWith:=NewUser.txt_ngaysinh.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[CMND]", ReplaceWith:=NewUser.txt_cmnd.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[VITRI]", ReplaceWith:=NewUser.cb_chucvu.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[POSION]", ReplaceWith:=NewUser.txt_posion.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[LUONG]", ReplaceWith:=luong, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            ' VND takes digits only, so the separators the salary box shows are dropped first.
            .Execute(FindText:="[BANGCHU]", ReplaceWith:=VND(CStr(loclayso(luong))) & "đồng", Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[SOBANK]", ReplaceWith:=NewUser.txt_sobank.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[TENBANK]", ReplaceWith:=NewUser.txt_tenbank.Text, Replace:=Word.WdReplace.wdReplaceAll)
        End With
        ' Day, Month and Year give plain numbers, so 5 March 2023 fills 5, 3 and 2023.
        With doc.Content.Find
            .Execute(FindText:="[DAY]", ReplaceWith:=Microsoft.VisualBasic.DateAndTime.Day(ngay), Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[MONTH]", ReplaceWith:=Month(ngay), Replace:=Word.WdReplace.wdReplaceAll)
        End With
        With doc.Content.Find
            .Execute(FindText:="[YEAR]", ReplaceWith:=Year(ngay), Replace:=Word.WdReplace.wdReplaceAll)
        End With
        ' Each pass first checks for a double space, then a replace-all turns each pair into one
        ' space. A run of four spaces becomes two after one pass, so the check repeats until no
        ' double space remains in the content.
        Do While doc.Content.Find.Execute(FindText:="  ", Wrap:=Word.WdFindWrap.wdFindContinue)
            With doc.Content.Find
                .Execute(FindText:="  ", Wrap:=Word.WdFindWrap.wdFindContinue, ReplaceWith:=" ", Replace:=Word.WdReplace.wdReplaceAll)
            End With
        Loop
        ' CreateDirectory also builds any missing parent folder, such as Export\2023.
        If Not IO.Directory.Exists(thumuc) Then
            IO.Directory.CreateDirectory(thumuc)
        End If
        ' Save failures go to ex2, which names the .docx as open. Both types are always written,
        ' because the .docx is loaded again below for printing and unchosen types are deleted only
        ' at the end.
        On Error GoTo ex2
        doc.SaveAs(tenfile & ".docx")
        doc.SaveAs(tenfile & ".pdf", Word.WdSaveFormat.wdFormatPDF)
        ' Word closes the document and quits before the .docx is loaded again, so Word no longer
        ' holds the file while it is read.
        doc.Close()
        doc = Nothing
        wApp.Quit()
        wApp = Nothing
        threadstop()
        ' Word is closed: a later failure (loading, printing, logging, deleting) shows its own
        ' error.
        On Error GoTo ex4
        Spire.License.LicenseProvider.SetLicenseKey("YOUR-SPIRE-LICENSE-KEY")
        Dim saveDoc As New Spire.Doc.Document()
        saveDoc.LoadFromFile(tenfile & ".docx")
        ' A4 is picked by RawKind from the sizes the current printer reports. When none matches,
        ' FirstOrDefault returns Nothing.
        saveDoc.PrintDocument.DefaultPageSettings.PaperSize = saveDoc.PrintDocument.PrinterSettings.PaperSizes.Cast(Of System.Drawing.Printing.PaperSize).Where(Function(s) s.RawKind = Printing.PaperKind.A4).FirstOrDefault()
        ' A checked cb_inhaimat prints two-sided with Duplex.Vertical, and an unchecked one prints
        ' single-sided.
        If cb_inhaimat.Checked = True Then
            saveDoc.PrintDocument.PrinterSettings.Duplex = Printing.Duplex.Vertical
        Else
            saveDoc.PrintDocument.PrinterSettings.Duplex = Printing.Duplex.Simplex
        End If
        ' With cb_preview checked, the document is shown maximized at 100% zoom in ppdShapes, and
        ' any printing happens from that dialog. Otherwise it goes straight to the default printer
        ' settings.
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
            saveDoc.PrintDocument.Print()
        End If
        ' The log entry is written after the preview closes or after Print returns, whether or not
        ' anything was printed from the preview.
        LogAdd(Userlogin, " đã in XÁC NHẬN LƯƠNG cho NLĐ[" & NewUser.txt_masonv.Text & "]:" & NewUser.txt_hovaten.Text & " thành công!")
        ' Each type whose box is unchecked is deleted, so with both boxes unchecked only the
        ' printout remains.
        If cb_docx.Checked = False Then
            My.Computer.FileSystem.DeleteFile(tenfile & ".docx")
        End If
        If cb_pdf.Checked = False Then
            My.Computer.FileSystem.DeleteFile(tenfile & ".pdf")
        End If
        ' The message shows the kept file's path when one type is kept, the folder thumuc when
        ' both are kept, and no path when neither is kept.
        If cb_docx.Checked = False And cb_pdf.Checked = False Then
            MessageBox.Show("Đã in XÁC NHẬN LƯƠNG cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        ElseIf cb_docx.Checked = False And cb_pdf.Checked = True Then
            MessageBox.Show("Đã in XÁC NHẬN LƯƠNG cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!.File xuất ra lưu tại " & tenfile & ".pdf", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        ElseIf cb_docx.Checked = True And cb_pdf.Checked = False Then
            MessageBox.Show("Đã in XÁC NHẬN LƯƠNG cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!.File xuất ra lưu tại " & tenfile & ".docx", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            MessageBox.Show("Đã in XÁC NHẬN LƯƠNG cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!.File xuất ra lưu tại " & thumuc, "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
        Exit Sub
ex:
        dongword(wApp)
        MessageBox.Show("File " & Application.StartupPath & "\Form\Harbor View - Salary 2022.docx" & " đang mở. Vui lòng tắt file và thử in lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Exit Sub
ex2:
        dongword(wApp)
        ' ex2 builds the same path as tenfile again from Today and the name box.
        MessageBox.Show("File " & Application.StartupPath & "\Export\" & Year(Today) & "\" & Month(Today) & "\Harbor View - Salary_" & NewUser.txt_hovaten.Text & ".docx" & " đang mở. Vui lòng tắt file và thử in lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Exit Sub
ex3:
        dongword(wApp)
        MessageBox.Show("Phiên bản Excel bạn đang dùng không phù hợp hoặc chưa Active. Vui lòng thử lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Exit Sub
' ex4 shows Err.Description, the text of whichever error reached it.
ex4:
        dongword(wApp)
        MessageBox.Show(Err.Description, "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
    End Sub
End Class
