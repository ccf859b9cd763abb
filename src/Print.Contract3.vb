Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Word = Microsoft.Office.Interop.Word

Imports Spire.Doc
Imports Spire.Doc.Documents
Imports Spire.Doc.Fields

Partial Public Class Print
    Inherits Form

    Private Sub btn_print_contact_3_Click(sender As Object, e As EventArgs) Handles btn_print_contact_3.Click
        ' Or evaluates all three checks every time. The masked date box reads "  /  /" when
        ' nothing is typed, so that literal counts as an empty third-contract date.
        If NewUser.txt_luongchinhthuc.Text = "" Or NewUser.txt_ngayhdld3.Text = "  /  /" Or NewUser.lb_luongbhxh.Text = "" Then
            MessageBox.Show("Thông tin về lương chính thức, ngày ký HĐLĐ lần 3, lương BHXH chưa cập nhật!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' The loading indicator started here is stopped by threadstop only on the success path,
        ' after Word has quit.
        threadshow(Loading)

        Dim wordApp As New Word.Application
        wordApp.Visible = False
        ' Any failure while Word opens the template jumps to L2, which reports the template file
        ' as open, whatever the real cause was.
        On Error GoTo L2
        With wordApp.Documents
            ' The template path is built from Application.StartupPath, so the Form folder must sit
            ' beside the executable.
            Dim doc As Word.Document = .Open(Filename:=Application.StartupPath & "\Form\Sample Resort - Contact 2022" & ".docx")
            ' doc is re-pointed at whatever Word reports as active, which here is the template
            ' just opened in the hidden instance.
            doc = wordApp.ActiveDocument

            Dim ngayky_hdld3 As Date
            ' A signing date that CDate cannot parse shows its own error.
            On Error GoTo L5
            ngayky_hdld3 = CDate(NewUser.txt_ngayhdld3.Text)

            Dim Director, Posiondirector, Posiondirector_E, SignBy, PosionBy, PosionBy_E As String
            Dim Address, Note, Note_E As String
            Dim typehdld3, typehdld3_e, luongbh As String
            ' Only the exact text "Không thời hạn" counts as open-ended. Any other combo text is
            ' treated as a term. For example, "2" gives "Có thời hạn 2" and "Valid for 2 years",
            ' while non-numeric text gives "Valid for 0 years" because Val returns 0.
            If NewUser.cb_loaihdld3.Text = "Không thời hạn" Then
                typehdld3 = "Không thời hạn"
                typehdld3_e = "Indefinite"
            Else
                typehdld3 = "Có thời hạn " & NewUser.cb_loaihdld3.Text
                typehdld3_e = "Valid for " & Val(NewUser.cb_loaihdld3.Text) & " years"
            End If
            ' The rd_bhxh radio button on this form decides whether [LUONGCOBAN] gets the
            ' insurance wage or the official wage. The guard above requires the official wage, but
            ' it never checks txt_luongbhxh.
            If rd_bhxh.Checked = True Then
                luongbh = NewUser.txt_luongbhxh.Text
            Else
                luongbh = NewUser.txt_luongchinhthuc.Text
            End If

            ' Radio_28 picks one of two fixed signer sets. In the second set the signer and the
            ' director are the same person and both notes are empty, so [NOTE] and [NOTE_E] are
            ' replaced with nothing.
            If NewUser.Radio_28.Checked Then
                Address = "12 Đường Mẫu, Phường Một, Thành phố Mẫu, Tỉnh Mẫu"
                Director = "TRẦN VĂN AN"
                Posiondirector = "Tổng Giám Đốc Công Ty"
                Posiondirector_E = "Director General of the company"
                SignBy = "PHẠM VĂN BÌNH"
                PosionBy = "Phó Tổng Giám Đốc"
                PosionBy_E = "Deputy Director"
                Note = "Theo Giấy ủy quyền ngày 01 tháng 01 năm 2018 của Ông Trần Văn An – Tổng giám đốc Công ty Cổ phần Ví Dụ cho Ông Phạm Văn Bình – Phó Tổng giám đốc Công ty Cổ phần Ví Dụ."
                Note_E = "According to the Letter of Authorization dated 01st, January 2018, ref. Mr.Tran Van An – Director of Example Joint Stock Company to Mr. Pham Van Binh– Deputy Directer of Example Joint Stock Company."
            Else
                Address = "45 Đường Ví Dụ, Phường Hai, Thành phố Mẫu, Tỉnh Mẫu"
                Director = "HOÀNG MINH CHÂU"
                Posiondirector = "Giám Đốc Công Ty"
                Posiondirector_E = "Director of the company"
                SignBy = "HOÀNG MINH CHÂU"
                PosionBy = "Giám Đốc Công Ty"
                PosionBy_E = "Director of the company"
                Note = ""
                Note_E = ""
            End If

            ' From here until the save, any failure during replacement jumps to L4 and shows its
            ' fixed message.
            On Error GoTo L4
            With doc.Content.Find
                ' Each placeholder ends with "]", so "[COMPANY]"-style keys never match inside
                ' their "_E" counterparts. That means the order of the replacements below does not
                ' matter.
                .Execute(FindText:="[COMPANY]", ReplaceWith:=UCase(NewUser.txt_cty.Text), Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[DIRECTOR]", ReplaceWith:=Director, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                ' Every "_E" placeholder gets the same source text passed through RemoveUnicode,
                ' so the two language columns stay in step with one value.
                .Execute(FindText:="[DIRECTOR_E]", ReplaceWith:=RemoveUnicode(Director), Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[POSIONDIRECTOR]", ReplaceWith:=Posiondirector, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[POSIONDIRECTOR_E]", ReplaceWith:=Posiondirector_E, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[SIGNBY]", ReplaceWith:=SignBy, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[SIGNBY_E]", ReplaceWith:=RemoveUnicode(SignBy), Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[POSIONBY]", ReplaceWith:=PosionBy, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[POSIONBY_E]", ReplaceWith:=PosionBy_E, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[NOTE]", ReplaceWith:=Note, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[NOTE_E]", ReplaceWith:=Note_E, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[ADDRESS]", ReplaceWith:=Address, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[ADDRESS_E]", ReplaceWith:=RemoveUnicode(Address), Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[SOHDLD]", ReplaceWith:=NewUser.txt_sohdld3.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                ' The Vietnamese name is upper-cased before RemoveUnicode is applied for
                ' [FULLNAME_E]. Both forms therefore come from the same upper-case string.
                .Execute(FindText:="[FULLNAME]", ReplaceWith:=UCase(NewUser.txt_hovaten.Text), Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[FULLNAME_E]", ReplaceWith:=RemoveUnicode(UCase(NewUser.txt_hovaten.Text)), Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[QUOCTICH]", ReplaceWith:=NewUser.cb_quoctich.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[NGAYSINH]", ReplaceWith:=NewUser.txt_ngaysinh.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[CMND]", ReplaceWith:=NewUser.txt_cmnd.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[NGAYCAP]", ReplaceWith:=NewUser.txt_ngaycap.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[NOICAP]", ReplaceWith:=NewUser.txt_noicap.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[NOICAP_E]", ReplaceWith:=RemoveUnicode(NewUser.txt_noicap.Text), Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                ' The four address parts are joined with ", " even when some are empty. A blank
                ' ward, for example, leaves ", , " in the contract.
                .Execute(FindText:="[DIACHI]", ReplaceWith:=NewUser.txt_diachi_tt.Text & ", " & NewUser.cb_PX_tt.Text & ", " & NewUser.cb_QH_tt.Text & ", " & NewUser.cb_TP_tt.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[DIACHI_E]", ReplaceWith:=RemoveUnicode(NewUser.txt_diachi_tt.Text & ", " & NewUser.cb_PX_tt.Text & ", " & NewUser.cb_QH_tt.Text & ", " & NewUser.cb_TP_tt.Text), Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[VITRI]", ReplaceWith:=NewUser.cb_chucvu.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[POSION]", ReplaceWith:=NewUser.txt_posion.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                ' [STARTIN] receives the raw masked text, while [DAYSIGN] below receives a date
                ' that CDate parsed from that same text.
                .Execute(FindText:="[STARTIN]", ReplaceWith:=NewUser.txt_ngayhdld3.Text, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[TYPEHDLD]", ReplaceWith:=typehdld3, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[TYPEHDLD_E]", ReplaceWith:=typehdld3_e, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                .Execute(FindText:="[LUONGCOBAN]", ReplaceWith:=luongbh, Replace:=Word.WdReplace.wdReplaceAll)
            End With
            With doc.Content.Find
                ' The signing date printed is ten days before the contract date. A contract date
                ' of 15/03/2024 gives 05/03/2024, written using the current culture's date format
                ' because a Date is passed as ReplaceWith.
                .Execute(FindText:="[DAYSIGN]", ReplaceWith:=ngayky_hdld3.AddDays(-10), Replace:=Word.WdReplace.wdReplaceAll)
            End With
            ' Every replace-all pass shrinks runs of spaces, so this loops until a search finds
            ' none. A run of three spaces becomes two after one pass and one after the next, which
            ' cleans up gaps left by empty notes or fields.
            While doc.Content.Find.Execute(FindText:="  ", Wrap:=Word.WdFindWrap.wdFindContinue)
                doc.Content.Find.Execute(FindText:="  ", Wrap:=Word.WdFindWrap.wdFindContinue, ReplaceWith:=" ", Replace:=Word.WdReplace.wdReplaceAll)
            End While

            ' The export folder is Export\year\month, taken from the third-contract date. A date
            ' in November 2023 gives Export\2023\11, while January gives a single-digit month
            ' folder such as Export\2023\1.
            If Directory.Exists(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text)) Then
                ' L3 is armed only for the two saves. A failure in either one is reported as the
                ' .docx being open.
                On Error GoTo L3
                doc.SaveAs(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text) & "\Sample Resort - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
                ' The .docx must be saved first. The PDF is a second save of the same in-memory
                ' document, and Spire later reloads the .docx.
                doc.SaveAs(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text) & "\Sample Resort - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf", Word.WdSaveFormat.wdFormatPDF)
            Else
                ' CreateDirectory runs while L4 is still the handler, so a folder that cannot be
                ' created shows the L4 message.
                Directory.CreateDirectory(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text))
                On Error GoTo L3
                doc.SaveAs(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text) & "\Sample Resort - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
                doc.SaveAs(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text) & "\Sample Resort - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf", Word.WdSaveFormat.wdFormatPDF)
            End If
            ' Word has to close the file and quit before Spire reads the saved .docx. Until Quit
            ' runs, the hidden Word process stays alive.
            doc.Close()
            doc = Nothing
            wordApp.Quit()
            wordApp = Nothing

            threadstop()
            ' Word is closed: a later failure (loading, printing, logging, deleting) shows its own
            ' error.
            On Error GoTo L5
        End With


        Spire.License.LicenseProvider.SetLicenseKey("YOUR_SPIRE_LICENSE_KEY")
        Dim doc_new As New Document()
        ' The path here must match the .docx save path exactly. Any change to the folder or file
        ' name has to be made in every copy of it in this method.
        doc_new.LoadFromFile(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text) & "\Sample Resort - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
        ' FirstOrDefault yields Nothing when the default printer lists no A4 size, and that
        ' Nothing is then assigned as the paper size.
        doc_new.PrintDocument.DefaultPageSettings.PaperSize = doc_new.PrintDocument.PrinterSettings.PaperSizes.Cast(Of PaperSize).Where(Function(s) s.RawKind = PaperKind.A4).FirstOrDefault()

        ' cb_inhaimat chooses two-sided or one-sided printing on the printer settings that Spire's
        ' PrintDocument uses.
        If cb_inhaimat.Checked = True Then
            doc_new.PrintDocument.PrinterSettings.Duplex = Drawing.Printing.Duplex.Vertical
        Else
            doc_new.PrintDocument.PrinterSettings.Duplex = Drawing.Printing.Duplex.Simplex
        End If

        ' In preview mode, nothing prints unless the user prints from the dialog. The log entry
        ' and the file clean-up below still run once the dialog closes.
        If cb_preview.Checked = True Then
            With ppdShapes
                ppdShapes.WindowState = FormWindowState.Maximized
                ppdShapes.Text = "Xem trước"
                ppdShapes.PrintPreviewControl.Zoom = 1
                ppdShapes.PrintPreviewControl.UseAntiAlias = True
                ppdShapes.Document = doc_new.PrintDocument
                ppdShapes.PrintPreviewControl.BackColor = Start.ColorTheme
                .ShowDialog()
            End With
        Else
            ' The A4 size is assigned again just before printing, using the same lookup as above.
            doc_new.PrintDocument.DefaultPageSettings.PaperSize = doc_new.PrintDocument.PrinterSettings.PaperSizes.Cast(Of PaperSize).Where(Function(s) s.RawKind = PaperKind.A4).FirstOrDefault()
            doc_new.PrintDocument.Print()
        End If

        ' The log records success as soon as preview or printing returns, whether or not a page
        ' came out.
        LogAdd(Userlogin, " đã in HĐLĐ Lần 3 cho NLĐ[" & NewUser.txt_masonv.Text & "]:" & NewUser.txt_hovaten.Text & " thành công!")

        ' Both files exist at this point. Only the types whose check boxes are cleared are
        ' deleted, and a deletion failure goes to L5.
        If cb_docx.Checked = False Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text) & "\Sample Resort - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
        End If
        If cb_pdf.Checked = False Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text) & "\Sample Resort - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf")
        End If
        ' When exactly one type is kept, the message names that file. When both are kept, it names
        ' only the folder.
        If cb_docx.Checked = False And cb_pdf.Checked = False Then
            MessageBox.Show("Đã in HĐLĐ Lần 3 cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        ElseIf cb_docx.Checked = False And cb_pdf.Checked = True Then
            MessageBox.Show("Đã in HĐLĐ Lần 3 cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!." & "File xuất ra lưu tại " & Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text) & "\Sample Resort - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        ElseIf cb_docx.Checked = True And cb_pdf.Checked = False Then
            MessageBox.Show("Đã in HĐLĐ Lần 3 cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!." & "File xuất ra lưu tại " & Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text) & "\Sample Resort - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            MessageBox.Show("Đã in HĐLĐ Lần 3 cho nhân viên " & NewUser.txt_hovaten.Text & " thành công!." & "File xuất ra lưu tại " & Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text), "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
        ' Without this Exit Sub, the success path would fall into the error handlers below.
        Exit Sub
' Reached only from the template open. dongword is handed the hidden Word instance so it can be
' shut down before the message is shown.
L2:
        dongword(wordApp)
        MessageBox.Show("File " & Application.StartupPath & "\Form\Sample Resort - Offer Letter 2022.docx đang mở. Vui lòng tắt file và thử in lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Exit Sub
' Reached only from a failed SaveAs, while Word still holds the document.
L3:
        dongword(wordApp)
        MessageBox.Show("File " & Application.StartupPath & "\Export\" & Year(NewUser.txt_ngayhdld3.Text) & "\" & Month(NewUser.txt_ngayhdld3.Text) & "\Sample Resort - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx" & " đang mở. Vui lòng tắt file và thử in lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Exit Sub
' Reached from a failure while filling placeholders or while creating the export folder.
L4:
        dongword(wordApp)
        MessageBox.Show("Phiên bản Excel bạn đang dùng không phù hợp hoặc chưa Active. Vui lòng thử lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Exit Sub
' Catches failures from the date parse onward, including those after Word has quit, when wordApp
' is already Nothing. The message shows the runtime's own error text.
L5:
        dongword(wordApp)
        MessageBox.Show(Err.Description, "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
    End Sub
End Class
