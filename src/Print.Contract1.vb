' Fills the first labor-contract Word template from the employee fields on the NewUser form, saves
' it as DOCX and PDF, then prints it or shows a preview. The click handler checks the salary and
' first-contract-date fields first. It then drives a hidden Word instance through placeholder
' replacement and saving, quits Word, and hands the saved DOCX to Spire.Doc for printing. Output
' goes to Export\<year>\<month> under the startup folder, with both parts taken from the contract
' start date. Copies the user did not tick to keep are deleted at the end. Errors are routed by On
' Error GoTo to labels L2 to L5, each of which calls dongword and shows a message, so the label in
' force depends on the stage reached.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Spire.Doc
Imports Spire.Doc.Documents

Partial Public Class Print
    Inherits System.Windows.Forms.Form

    Private Sub btn_print_contact_1_Click(sender As Object, e As EventArgs) Handles btn_print_contact_1.Click
        ' '  /  /' is what the masked date box shows when nothing is typed, so a partly typed date
        ' passes this check and fails later at CDate, which jumps to L5.
        If NewUser.txt_luongchinhthuc.Text = "" Or NewUser.txt_ngayhdld1.Text = "  /  /" Or NewUser.lb_luongbhxh.Text = "" Then
            MessageBox.Show("Thông tin về lương chính thức, ngày ký HĐLĐ lần 1, lương BHXH chưa cập nhật!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            ' The normal path ends this loading display with threadstop, once Word has quit.
            threadshow(Loading)
            ' Word runs hidden, so the code closes it itself: Quit on the normal path, dongword at
            ' every error label.
            Dim app As New Word.Application
            app.Visible = False
            ' Until the start date is parsed, a failure jumps to L2; opening the template is the
            ' main step covered.
            On Error GoTo L2
            With app.Documents
                Dim docbook As Word.Document
                Dim POSIONDIRECTOR_E, POSIONBY_E, POSIONBY, SIGNBY, DIRECTOR, NOTE, NOTE_E, TYPEHDLD, TYPEHDLDE, LUONGCOBAN,
                ADDRESS, POSIONDIRECTOR As String
                docbook = .Open(String.Concat(Application.StartupPath, "\Form\Lotus Garden - Contact 2022.docx"))
                ' After Open, the active document is the one just opened. The template itself is
                ' not overwritten, because the result is saved under new names below.
                docbook = app.ActiveDocument
                ' CDate parses with the current Windows culture, so the day/month order of the
                ' masked text follows the machine's settings.
                ' A start date that CDate cannot parse shows its own error.
                On Error GoTo L5
                Dim hdld1bd As Date = CDate(NewUser.txt_ngayhdld1.Text)

                ' Only the exact text for an indefinite contract takes the first branch. Otherwise
                ' a choice such as "3 năm" gives "Có thời hạn 3 năm", and Val reads its leading 3
                ' for "Valid for 3 years". A choice with no leading digits gives "Valid for 0
                ' years".
                If NewUser.cb_loaihdld1.Text = "Không thời hạn" Then
                    TYPEHDLD = "Không thời hạn"
                    TYPEHDLDE = "Indefinite"
                Else
                    TYPEHDLD = "Có thời hạn " + NewUser.cb_loaihdld1.Text
                    TYPEHDLDE = "Valid for " & Val(NewUser.cb_loaihdld1.Text) & " years"
                End If
                ' The salary printed in the contract is the insurance salary when rd_bhxh on this
                ' form is checked, otherwise the official salary.
                If rd_bhxh.Checked = True Then
                    LUONGCOBAN = NewUser.txt_luongbhxh.Text
                Else
                    LUONGCOBAN = NewUser.txt_luongchinhthuc.Text
                End If
                ' Radio_28 selects the signer block in which the deputy signs under an
                ' authorization, with both note texts filled. The other branch has the director
                ' sign and leaves both notes empty.
                If NewUser.Radio_28.Checked = True Then
                    ADDRESS = "12 Đường Số 3, Phường Mẫu, Thành phố Mẫu"
                    DIRECTOR = "TRẦN VĂN BÌNH"
                    POSIONDIRECTOR = "Tổng Giám Đốc Công Ty"
                    POSIONDIRECTOR_E = "Director General of the company"
                    SIGNBY = "PHẠM MINH KHOA"
                    POSIONBY = "Phó Tổng Giám Đốc"
                    POSIONBY_E = "Deputy Director"
                    NOTE = "Theo Giấy ủy quyền ngày 01 tháng 01 năm 2018 của Ông Trần Văn Bình – Tổng giám đốc Công ty TNHH Minh Phát cho Ông Phạm Minh Khoa – Phó Tổng giám đốc Công ty TNHH Minh Phát."
                    NOTE_E = "According to the Letter of Authorization dated 01st, January 2018, ref. Mr.Tran Van Binh – Director of Minh Phat Co., Ltd. to Mr. Pham Minh Khoa– Deputy Directer of Minh Phat Co., Ltd."

                Else
                    ADDRESS = "45-47 Đường Số 5, Phường Mẫu, Thành phố Mẫu"
                    DIRECTOR = "HOÀNG ĐỨC BẢO"
                    POSIONDIRECTOR = "Giám Đốc Công Ty"
                    POSIONDIRECTOR_E = "Director of the company"
                    SIGNBY = "HOÀNG ĐỨC BẢO"
                    POSIONBY = "Giám Đốc Công Ty"
                    POSIONBY_E = "Director of the company"
                    NOTE = ""
                    NOTE_E = ""
                End If

                ' From here through the double-space cleanup, any failure jumps to L4. Word's Find
                ' rejects replacement text longer than 255 characters, so a very long field value
                ' also lands there.
                On Error GoTo L4
                ' Each tag gets a fresh Find over the whole document body with wdReplaceAll. As
                ' literal text, "[DIRECTOR]" does not occur inside "[DIRECTOR_E]", so replacing
                ' one tag leaves its _E partner intact.
                With docbook.Content.Find
                    ' The company name is upper-cased here, just as the full name is below.
                    .Execute(FindText:="[COMPANY]", ReplaceWith:=UCase(NewUser.txt_cty.Text), Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[DIRECTOR]", ReplaceWith:=DIRECTOR, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    ' Each _E tag receives the same value passed through RemoveUnicode, for the
                    ' English-language fields.
                    .Execute(FindText:="[DIRECTOR_E]", ReplaceWith:=RemoveUnicode(DIRECTOR), Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[POSIONDIRECTOR]", ReplaceWith:=POSIONDIRECTOR, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[POSIONDIRECTOR_E]", ReplaceWith:=POSIONDIRECTOR_E, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[SIGNBY]", ReplaceWith:=SIGNBY, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[SIGNBY_E]", ReplaceWith:=RemoveUnicode(SIGNBY), Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[POSIONBY]", ReplaceWith:=POSIONBY, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[POSIONBY_E]", ReplaceWith:=POSIONBY_E, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    ' In the director branch NOTE and NOTE_E are empty, so their tags simply
                    ' vanish; any doubled spaces left behind are collapsed by the loop below.
                    .Execute(FindText:="[NOTE]", ReplaceWith:=NOTE, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[NOTE_E]", ReplaceWith:=NOTE_E, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[ADDRESS]", ReplaceWith:=ADDRESS, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[ADDRESS_E]", ReplaceWith:=RemoveUnicode(ADDRESS), Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[SOHDLD]", ReplaceWith:=NewUser.txt_sohdld1.Text, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[FULLNAME]", ReplaceWith:=UCase(NewUser.txt_hovaten.Text), Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[FULLNAME_E]", ReplaceWith:=RemoveUnicode(UCase(NewUser.txt_hovaten.Text)), Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[QUOCTICH]", ReplaceWith:=NewUser.cb_quoctich.Text, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[NGAYSINH]", ReplaceWith:=NewUser.txt_ngaysinh.Text, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[CMND]", ReplaceWith:=NewUser.txt_cmnd.Text, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[NGAYCAP]", ReplaceWith:=NewUser.txt_ngaycap.Text, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[NOICAP]", ReplaceWith:=NewUser.txt_noicap.Text, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[NOICAP_E]", ReplaceWith:=RemoveUnicode(NewUser.txt_noicap.Text), Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    ' Joins street, ward, district and city with ", ". Parts a, b, c, d give "a,
                    ' b, c, d", and an empty part leaves ", , " in the text.
                    .Execute(FindText:="[DIACHI]", ReplaceWith:=NewUser.txt_diachi_tt.Text + ", " + NewUser.cb_PX_tt.Text + ", " + NewUser.cb_QH_tt.Text + ", " + NewUser.cb_TP_tt.Text, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[DIACHI_E]", ReplaceWith:=RemoveUnicode(NewUser.txt_diachi_tt.Text + ", " + NewUser.cb_PX_tt.Text + ", " + NewUser.cb_QH_tt.Text + ", " + NewUser.cb_TP_tt.Text), Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[VITRI]", ReplaceWith:=NewUser.cb_chucvu.Text, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[POSION]", ReplaceWith:=NewUser.txt_posion.Text, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    ' The start date is written as typed in the masked box, not as the parsed
                    ' Date.
                    .Execute(FindText:="[STARTIN]", ReplaceWith:=NewUser.txt_ngayhdld1.Text, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[TYPEHDLD]", ReplaceWith:=TYPEHDLD, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[TYPEHDLD_E]", ReplaceWith:=TYPEHDLDE, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    .Execute(FindText:="[LUONGCOBAN]", ReplaceWith:=LUONGCOBAN, Replace:=Word.WdReplace.wdReplaceAll)
                End With
                With docbook.Content.Find
                    ' The signing date is ten days before the start date: 15 March gives 5 March,
                    ' and 5 March gives 23 February in a non-leap year.
                    .Execute(FindText:="[DAYSIGN]", ReplaceWith:=hdld1bd.AddDays(-10), Replace:=Word.WdReplace.wdReplaceAll)
                End With
                ' The jump skips the first replace pass so that the search at L1 runs first.
                GoTo L1
' Each pass replaces non-overlapping pairs of spaces. Four spaces become two after one pass and
' one after the next; three spaces become two, then one.
L0:             With docbook.Content.Find
                    .Execute(FindText:="  ", ReplaceWith:=" ", Replace:=Word.WdReplace.wdReplaceAll, Wrap:=Word.WdFindWrap.wdFindContinue)
                End With
L1:             With docbook.Content.Find
                    ' The loop repeats until no double space remains anywhere in the document.
                    If .Execute(FindText:="  ", Wrap:=Word.WdFindWrap.wdFindContinue) Then GoTo L0
                End With


                ' The export folder comes from the parsed start date, and the month has no leading
                ' zero: a March 2022 start gives Export\2022\3.
                If System.IO.Directory.Exists(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text))) Then
                    On Error GoTo L3
                    ' The DOCX is saved first, then the PDF, both named after the full name as
                    ' typed. Any save failure, such as an open file with that name, jumps to L3.
                    docbook.SaveAs(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)) & "\Lotus Garden - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
                    docbook.SaveAs(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)) & "\Lotus Garden - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf", Word.WdSaveFormat.wdFormatPDF)
                Else
                    ' CreateDirectory builds the year and month levels in one call when both are
                    ' missing.
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)))
                    On Error GoTo L3
                    docbook.SaveAs(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)) & "\Lotus Garden - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
                    docbook.SaveAs(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)) & "\Lotus Garden - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf", Word.WdSaveFormat.wdFormatPDF)
                End If
                ' Word's document and process are closed before Spire reads the saved DOCX.
                docbook.Close()
                docbook = Nothing
            End With
            app.Quit()
            app = Nothing
            threadstop()
            ' Word is closed: a later failure (loading, printing, logging, deleting) shows its own
            ' error.
            On Error GoTo L5


            ' The Spire license is set before the first Spire Document is created.
            Spire.License.LicenseProvider.SetLicenseKey("YOUR_SPIRE_LICENSE_KEY")
            Dim doc2 As Document = New Document()
            ' Spire prints from the DOCX just saved. That file must exist even when the user keeps
            ' only the PDF, and it is deleted only after printing.
            doc2.LoadFromFile(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)) & "\Lotus Garden - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
            ' FirstOrDefault gives Nothing when the printer lists no A4 size.
            doc2.PrintDocument.DefaultPageSettings.PaperSize = doc2.PrintDocument.PrinterSettings.PaperSizes.Cast(Of PaperSize).Where(Function(s) s.RawKind = PaperKind.A4).FirstOrDefault()
            ' cb_inhaimat chooses vertical duplex; otherwise the job prints one-sided.
            If cb_inhaimat.Checked = True Then
                doc2.PrintDocument.PrinterSettings.Duplex = Duplex.Vertical
            Else
                doc2.PrintDocument.PrinterSettings.Duplex = Duplex.Simplex
            End If
            ' In preview mode nothing is printed here. The dialog shows the Spire PrintDocument at
            ' 100% zoom and blocks until the user closes it.
            If cb_preview.Checked = True Then
                With ppdShapes
                    .WindowState = FormWindowState.Maximized
                    .Text = "Xem trước"
                End With
                ppdShapes.PrintPreviewControl.Zoom = 1
                ppdShapes.PrintPreviewControl.UseAntiAlias = True
                ppdShapes.Document = doc2.PrintDocument
                ' The preview background follows the colour theme held on Start.
                ppdShapes.PrintPreviewControl.BackColor = Start.ColorTheme
                ppdShapes.ShowDialog()
            Else
                'mỗi máy đang in có kích thước giấy A4 khác ở đây máy mặc định A4 dẹp dẹp nên khi in nó cứ bắt mỏ lên 1 tí. nên tui set kích thước cứng như này để nó in suông chuẩn flip giấy đúng mép
                doc2.PrintDocument.DefaultPageSettings.PaperSize = doc2.PrintDocument.PrinterSettings.PaperSizes.Cast(Of PaperSize).Where(Function(s) s.RawKind = PaperKind.A4).FirstOrDefault()
                doc2.PrintDocument.Print()
            End If

            ' The log entry is written after either the preview or the print, whichever ran.
            LogAdd(Userlogin, " đã in HĐLĐ lần 1 cho NLĐ[" + NewUser.txt_masonv.Text + "]:" + NewUser.txt_hovaten.Text + " thành công!")
            ' Each saved copy is kept only if its checkbox is ticked; the DOCX is removed only now
            ' because Spire needed it above.
            If cb_docx.Checked = False Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)) & "\Lotus Garden - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx")
            End If
            If cb_pdf.Checked = False Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)) & "\Lotus Garden - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf")
            End If
            ' The message matches the copies kept: no path when none is kept, the single file's
            ' path when one is kept, and the export folder when both are kept.
            If cb_docx.Checked = False And cb_pdf.Checked = False Then
                MessageBox.Show("Đã in HĐLĐ Lần 1 cho nhân viên " + NewUser.txt_hovaten.Text + " thành công!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ElseIf cb_docx.Checked = False And cb_pdf.Checked = True Then
                MessageBox.Show("Đã in HĐLĐ Lần 1 cho nhân viên " + NewUser.txt_hovaten.Text + " thành công!.File xuất ra lưu tại " + Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)) & "\Lotus Garden - Offer Letter_" & NewUser.txt_hovaten.Text & ".pdf", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ElseIf cb_docx.Checked = True And cb_pdf.Checked = False Then
                MessageBox.Show("Đã in HĐLĐ Lần 1 cho nhân viên " + NewUser.txt_hovaten.Text + " thành công!.File xuất ra lưu tại " + Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)) & "\Lotus Garden - Offer Letter_" & NewUser.txt_hovaten.Text & ".docx", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show("Đã in HĐLĐ Lần 1 cho nhân viên " + NewUser.txt_hovaten.Text + " thành công!.File xuất ra lưu tại " + Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)), "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            End If
            Exit Sub
' L2 handles failures before the start date is parsed, mostly a template that cannot be opened.
L2:         dongword(app)
            MessageBox.Show("File " + Application.StartupPath + "\Form\Lotus Garden - Offer Letter 2022.docx" + " đang mở. Vui lòng tắt file và thử in lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
' L3 handles save failures and rebuilds the export DOCX path from the start date for its message.
L3:         dongword(app)
            MessageBox.Show("File " + Application.StartupPath & "\Export\" & Year(CDate(NewUser.txt_ngayhdld1.Text)) & "\" & Month(CDate(NewUser.txt_ngayhdld1.Text)) & "\Lotus Garden - Offer Letter_" & NewUser.txt_hovaten.Text + ".docx" + " đang mở. Vui lòng tắt file và thử in lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
' L4 handles failures during placeholder replacement and space cleanup.
L4:         dongword(app)
            MessageBox.Show("Phiên bản Excel bạn đang dùng không phù hợp hoặc chưa Active. Vui lòng thử lại", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
' L5 shows the runtime's own error text and handles failures at date parsing, at the contract-type
' and signer setup, and in every step after Word is closed.
L5:         dongword(app)
            MessageBox.Show(Err.Description, "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub
End Class
