' Fills an offer-letter Word template with the employee data typed on the NewUser form, saves it
' as .docx and .pdf in a folder named after the probation start date, then prints or previews the
' saved .docx through Spire.Doc. Everything runs in one click handler, top to bottom. Word interop
' is used only to fill and save, and Word is quit before Spire.Doc reopens the file from disk. The
' active error label is switched as the steps advance, so each failure shows a message matched to
' its step. Two checkboxes decide afterwards whether the .docx and .pdf stay on disk.
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports Spire.Doc


Partial Public Class Print
    Inherits Form

    Private Sub btn_print_offer_Click(sender As Object, e As EventArgs) Handles btn_print_offer.Click
        Dim WordApp As Word.Application
        ' Or does not short-circuit, so all three fields are read. The date test compares against
        ' the literal "  /  /", so a partly typed date passes here and only fails later at CDate.
        If NewUser.txt_luongthuviec.Text = "" Or NewUser.txt_ngaythuviec.Text = "  /  /" Or NewUser.lb_luongthuviec.Text = "" Then
            MessageBox.Show("Thông tin về lương thử việc, ngày thử việc, lương thử việc chưa cập nhật!", "THÔNG BÁO",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error,
                                        MessageBoxDefaultButton.Button1)
        Else
            ' threadshow here is paired with threadstop once Word has saved and quit.
            threadshow(Loading)
            WordApp = New Word.Application With {
                            .Visible = False
                        }
            ' Only opening the template is covered by err_1; the Word instance is created just
            ' above, before this handler is set.
            On Error GoTo err_1
            Dim WordDoc As Word.Document = WordApp.Documents.Open(Application.StartupPath & "\Form\" & "Harbor View - Offer Letter 2022.docx")

            WordDoc = WordApp.ActiveDocument

            ' From here until the folder is looked for, any error while filling goes to
            ' err_line4.
            On Error GoTo err_line4

            ' Each placeholder is replaced with wdReplaceAll over the whole content, so a tag that
            ' appears several times in the template is filled everywhere. A tag with no match is
            ' left alone and raises no error.
            With WordDoc.Content.Find
                .Execute(FindText:="[FULLNAME]", ReplaceWith:=NewUser.txt_hovaten.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                .Execute(FindText:="[QUOCTICH]", ReplaceWith:=NewUser.cb_quoctich.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                .Execute(FindText:="[NGAYSINH]", ReplaceWith:=NewUser.txt_ngaysinh.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                .Execute(FindText:="[CMND]", ReplaceWith:=NewUser.txt_cmnd.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                .Execute(FindText:="[NGAYCAP]", ReplaceWith:=NewUser.txt_ngaycap.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                .Execute(FindText:="[NOICAP]", ReplaceWith:=NewUser.txt_noicap.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                .Execute(FindText:="[VITRI]", ReplaceWith:=NewUser.cb_chucvu.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                .Execute(FindText:="[POSION]", ReplaceWith:=NewUser.txt_posion.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                .Execute(FindText:="[STARTIN]", ReplaceWith:=NewUser.txt_ngaythuviec.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                ' Val turns the month-count text into a number, so text such as "2 tháng" becomes
                ' 2, and text with no leading digits becomes 0.
                .Execute(FindText:="[NO_THUVIEC]", ReplaceWith:=Val(NewUser.cb_sothangthuviec.Text), Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                .Execute(FindText:="[LUONGTHUVIEC]", ReplaceWith:=NewUser.txt_luongthuviec.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With WordDoc.Content.Find
                .Execute(FindText:="[LUONGCHINHTHUC]", ReplaceWith:=NewUser.txt_luongchinhthuc.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            ' Runs of spaces collapse step by step until no double space is left. Each replace-all
            ' halves a run: four spaces become two, then one, so the loop ends after two passes.
            Do While WordDoc.Content.Find.Execute(FindText:="  ", Wrap:=Word.WdFindWrap.wdFindContinue)
                With WordDoc.Content.Find
                    .Execute(FindText:="  ", Wrap:=Word.WdFindWrap.wdFindContinue, ReplaceWith:=" ", Replace:=Word.WdReplace.wdReplaceAll)
                End With
            Loop
            ' The output folder is Export\year\month, with the month not zero-padded. A start date
            ' in March 2024 gives Export\2024\3. CDate parses the text with the current culture.
            ' A start date that CDate cannot parse, or a failed CreateDirectory, shows its own error.
            On Error GoTo err_3
            ' Both branches save the same two files. The Else branch first creates the year\month
            ' folder, because SaveAs needs an existing folder.
            If IO.Directory.Exists(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text))) Then
                On Error GoTo err_2
                ' The .docx is written first, and Spire.Doc later loads this exact path. The PDF
                ' is exported from the same filled document, so the two copies match.
                WordDoc.SaveAs(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)) & "\Harbor View - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
                WordDoc.SaveAs(FileName:=Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)) & "\Harbor View - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf", FileFormat:=Word.WdSaveFormat.wdFormatPDF)
            Else
                IO.Directory.CreateDirectory(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)))
                On Error GoTo err_2
                WordDoc.SaveAs(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)) & "\Harbor View - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
                WordDoc.SaveAs(FileName:=Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)) & "\Harbor View - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf", FileFormat:=Word.WdSaveFormat.wdFormatPDF)
            End If
            ' Word is closed and quit only after both saves succeed. A failure while closing still
            ' goes to err_2.
            WordDoc.Close()
            WordDoc = Nothing
            WordApp.Quit()
            WordApp = Nothing
            threadstop()
            ' Word is closed: a later failure (loading, printing, logging, deleting) shows its own
            ' error.
            On Error GoTo err_3
            ' Spire.Doc needs its license key set before a Document is created and loaded.
            Spire.License.LicenseProvider.SetLicenseKey("YOUR_SPIRE_LICENSE_KEY")
            Dim document As Document = New Document()
            document.LoadFromFile(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)) & "\Harbor View - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
            ' Picks the first A4 size the current printer reports. If the printer lists no A4,
            ' FirstOrDefault returns Nothing and that value is assigned.
            document.PrintDocument.DefaultPageSettings.PaperSize = document.PrintDocument.PrinterSettings.PaperSizes.Cast(Of PaperSize)().Where(Function(s) s.RawKind = PaperKind.A4).FirstOrDefault()
            ' Vertical duplex prints both sides, flipping on the long edge. Simplex prints one
            ' side only.
            If cb_inhaimat.Checked Then
                document.PrintDocument.PrinterSettings.Duplex = Duplex.Vertical
            Else
                document.PrintDocument.PrinterSettings.Duplex = Duplex.Simplex
            End If
            ' On the preview path the PrintDocument is only handed to the dialog. This code never
            ' calls Print here, so any printing is started from the dialog.
            If cb_preview.Checked Then
                With ppdShapes
                    .WindowState = FormWindowState.Maximized
                    .Text = "Xem trước"
                End With
                ppdShapes.AutoScroll = True
                ppdShapes.PrintPreviewControl.Zoom = 1.0
                ppdShapes.PrintPreviewControl.UseAntiAlias = True
                ppdShapes.Document = document.PrintDocument
                ppdShapes.PrintPreviewControl.BackColor = Start.ColorTheme
                ppdShapes.ShowDialog()
            Else
                document.PrintDocument.DefaultPageSettings.PaperSize = document.PrintDocument.PrinterSettings.PaperSizes.Cast(Of PaperSize)().Where(Function(s) s.RawKind = PaperKind.A4).FirstOrDefault()
                document.PrintDocument.Print()
            End If
            ' The log entry is written once preview or print returns, whichever path ran.
            LogAdd(Userlogin, " đã in OFFER LETTER cho NLĐ[" & NewUser.txt_masonv.Text & "]:" & NewUser.txt_hovaten.Text & " thành công!")
            ' Both files were always saved above. Each one is deleted afterwards unless its
            ' checkbox asks to keep it.
            If cb_docx.Checked = False Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)) & "\Harbor View - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
            End If
            If cb_pdf.Checked = False Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)) & "\Harbor View - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf")
            End If
            ' With no files kept, the message reports success only. With one file kept, it gives
            ' that file's full path. With both kept, it gives only the folder.
            If cb_docx.Checked = False And cb_pdf.Checked = False Then
                MessageBox.Show("Đã in OFFER LETTER cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!", "THÔNG BÁO",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information,
                                            MessageBoxDefaultButton.Button1)
            ElseIf cb_docx.Checked = False And cb_pdf.Checked = True Then
                MessageBox.Show("Đã in OFFER LETTER cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!.File xuất ra lưu tại " & Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)) & "\Harbor View - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf", "THÔNG BÁO",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information,
                                            MessageBoxDefaultButton.Button1)
            ElseIf cb_docx.Checked = True And cb_pdf.Checked = False Then
                MessageBox.Show("Đã in OFFER LETTER cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!.File xuất ra lưu tại " & Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)) & "\Harbor View - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx", "THÔNG BÁO",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information,
                                            MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show("Đã in OFFER LETTER cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!.File xuất ra lưu tại " & Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)), "THÔNG BÁO",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information,
                                            MessageBoxDefaultButton.Button1)
            End If
        End If
        ' Ends the normal path, and also the path where validation failed, so control never falls
        ' into the error labels below.
        Exit Sub
' Reached when the template cannot be opened. The message assumes the file is open elsewhere,
' whatever the real cause.
err_1:
        dongword(WordApp)
        MessageBox.Show("File " & Application.StartupPath & "\Form\" & "Harbor View - Offer Letter 2022.docx" & " đang mở. Vui lòng tắt file và thử in lại", "THÔNG BÁO",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error,
                                        MessageBoxDefaultButton.Button1)
        Exit Sub
' Covers both SaveAs calls and closing Word. The message names only the .docx path, and it
' recomputes that path with CDate.
err_2:
        dongword(WordApp)
        MessageBox.Show("File " & Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngaythuviec.Text)) & "\" & Month(CDate(NewUser.txt_ngaythuviec.Text)) & "\Harbor View - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx" & " đang mở. Vui lòng tắt file và thử in lại", "THÔNG BÁO",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error,
                                        MessageBoxDefaultButton.Button1)
        Exit Sub
' Covers every placeholder replacement and the space cleanup. The shown text is fixed and does not
' include Err.Description.
err_line4:
        dongword(WordApp)
        MessageBox.Show("Phiên bản Excel bạn đang dùng không phù hợp hoặc chưa Active. Vui lòng thử lại", "THÔNG BÁO",
                                                       MessageBoxButtons.OK, MessageBoxIcon.Error,
                                                       MessageBoxDefaultButton.Button1)
        Exit Sub
' Covers the folder check and creation, and everything after Word quits: loading, printing,
' logging and deleting. Once Word has quit, WordApp is Nothing when it is passed to dongword. The
' raw Err.Description is shown.
err_3:
        dongword(WordApp)
        MessageBox.Show(Err.Description, "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
    End Sub

End Class
