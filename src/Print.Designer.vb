<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Print
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_print_offer As Button
    Friend WithEvents btn_print_contact_1 As Button
    Friend WithEvents btn_print_contact_3 As Button

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GR_Save = New System.Windows.Forms.GroupBox()
        Me.cb_docx = New System.Windows.Forms.CheckBox()
        Me.cb_pdf = New System.Windows.Forms.CheckBox()
        Me.GR_Tuychon = New System.Windows.Forms.GroupBox()
        Me.cb_inhaimat = New System.Windows.Forms.CheckBox()
        Me.cb_preview = New System.Windows.Forms.CheckBox()
        Me.gr_inhdld = New System.Windows.Forms.GroupBox()
        Me.rd_bhxh = New System.Windows.Forms.RadioButton()
        Me.rd_thucnhan = New System.Windows.Forms.RadioButton()
        Me.btn_print_offer = New System.Windows.Forms.Button()
        Me.btn_print_contact_1 = New System.Windows.Forms.Button()
        Me.btn_print_contact_3 = New System.Windows.Forms.Button()
        Me.btn_print_leave = New System.Windows.Forms.Button()
        Me.btn_print_salary = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.pdocShapes = New System.Drawing.Printing.PrintDocument()
        Me.ppdShapes = New System.Windows.Forms.PrintPreviewDialog()
        Me.GR_Save.SuspendLayout()
        Me.GR_Tuychon.SuspendLayout()
        Me.gr_inhdld.SuspendLayout()
        Me.SuspendLayout()
        '
        'GR_Save
        '
        Me.GR_Save.Controls.Add(Me.cb_docx)
        Me.GR_Save.Controls.Add(Me.cb_pdf)
        Me.GR_Save.Location = New System.Drawing.Point(12, 12)
        Me.GR_Save.Name = "GR_Save"
        Me.GR_Save.Size = New System.Drawing.Size(180, 80)
        Me.GR_Save.TabIndex = 0
        Me.GR_Save.TabStop = False
        Me.GR_Save.Text = "Lưu file"
        '
        'cb_docx
        '
        Me.cb_docx.Location = New System.Drawing.Point(12, 22)
        Me.cb_docx.Name = "cb_docx"
        Me.cb_docx.Size = New System.Drawing.Size(160, 22)
        Me.cb_docx.TabIndex = 0
        Me.cb_docx.Text = "Word (.docx)"
        Me.cb_docx.UseVisualStyleBackColor = True
        '
        'cb_pdf
        '
        Me.cb_pdf.Location = New System.Drawing.Point(12, 48)
        Me.cb_pdf.Name = "cb_pdf"
        Me.cb_pdf.Size = New System.Drawing.Size(160, 22)
        Me.cb_pdf.TabIndex = 1
        Me.cb_pdf.Text = "PDF (.pdf)"
        Me.cb_pdf.UseVisualStyleBackColor = True
        '
        'GR_Tuychon
        '
        Me.GR_Tuychon.Controls.Add(Me.cb_inhaimat)
        Me.GR_Tuychon.Controls.Add(Me.cb_preview)
        Me.GR_Tuychon.Location = New System.Drawing.Point(200, 12)
        Me.GR_Tuychon.Name = "GR_Tuychon"
        Me.GR_Tuychon.Size = New System.Drawing.Size(180, 80)
        Me.GR_Tuychon.TabIndex = 1
        Me.GR_Tuychon.TabStop = False
        Me.GR_Tuychon.Text = "Tùy chọn in"
        '
        'cb_inhaimat
        '
        Me.cb_inhaimat.Location = New System.Drawing.Point(12, 22)
        Me.cb_inhaimat.Name = "cb_inhaimat"
        Me.cb_inhaimat.Size = New System.Drawing.Size(160, 22)
        Me.cb_inhaimat.TabIndex = 0
        Me.cb_inhaimat.Text = "In 2 mặt"
        Me.cb_inhaimat.UseVisualStyleBackColor = True
        '
        'cb_preview
        '
        Me.cb_preview.Location = New System.Drawing.Point(12, 48)
        Me.cb_preview.Name = "cb_preview"
        Me.cb_preview.Size = New System.Drawing.Size(160, 22)
        Me.cb_preview.TabIndex = 1
        Me.cb_preview.Text = "Xem trước khi in"
        Me.cb_preview.UseVisualStyleBackColor = True
        '
        'gr_inhdld
        '
        Me.gr_inhdld.Controls.Add(Me.rd_bhxh)
        Me.gr_inhdld.Controls.Add(Me.rd_thucnhan)
        Me.gr_inhdld.Location = New System.Drawing.Point(388, 12)
        Me.gr_inhdld.Name = "gr_inhdld"
        Me.gr_inhdld.Size = New System.Drawing.Size(180, 80)
        Me.gr_inhdld.TabIndex = 2
        Me.gr_inhdld.TabStop = False
        Me.gr_inhdld.Text = "Mức lương in"
        '
        'rd_bhxh
        '
        Me.rd_bhxh.Location = New System.Drawing.Point(12, 22)
        Me.rd_bhxh.Name = "rd_bhxh"
        Me.rd_bhxh.Size = New System.Drawing.Size(160, 22)
        Me.rd_bhxh.TabIndex = 0
        Me.rd_bhxh.TabStop = True
        Me.rd_bhxh.Text = "Lương BHXH"
        Me.rd_bhxh.UseVisualStyleBackColor = True
        '
        'rd_thucnhan
        '
        Me.rd_thucnhan.Location = New System.Drawing.Point(12, 48)
        Me.rd_thucnhan.Name = "rd_thucnhan"
        Me.rd_thucnhan.Size = New System.Drawing.Size(160, 22)
        Me.rd_thucnhan.TabIndex = 1
        Me.rd_thucnhan.Text = "Lương thực nhận"
        Me.rd_thucnhan.UseVisualStyleBackColor = True
        '
        'btn_print_offer
        '
        Me.btn_print_offer.Location = New System.Drawing.Point(12, 104)
        Me.btn_print_offer.Name = "btn_print_offer"
        Me.btn_print_offer.Size = New System.Drawing.Size(180, 36)
        Me.btn_print_offer.TabIndex = 3
        Me.btn_print_offer.Text = "In Offer Letter"
        Me.btn_print_offer.UseVisualStyleBackColor = True
        '
        'btn_print_contact_1
        '
        Me.btn_print_contact_1.Location = New System.Drawing.Point(200, 104)
        Me.btn_print_contact_1.Name = "btn_print_contact_1"
        Me.btn_print_contact_1.Size = New System.Drawing.Size(180, 36)
        Me.btn_print_contact_1.TabIndex = 4
        Me.btn_print_contact_1.Text = "In HĐLĐ lần 1"
        Me.btn_print_contact_1.UseVisualStyleBackColor = True
        '
        'btn_print_contact_3
        '
        Me.btn_print_contact_3.Location = New System.Drawing.Point(388, 104)
        Me.btn_print_contact_3.Name = "btn_print_contact_3"
        Me.btn_print_contact_3.Size = New System.Drawing.Size(180, 36)
        Me.btn_print_contact_3.TabIndex = 5
        Me.btn_print_contact_3.Text = "In HĐLĐ lần 3"
        Me.btn_print_contact_3.UseVisualStyleBackColor = True
        '
        'btn_print_leave
        '
        Me.btn_print_leave.Location = New System.Drawing.Point(12, 148)
        Me.btn_print_leave.Name = "btn_print_leave"
        Me.btn_print_leave.Size = New System.Drawing.Size(180, 36)
        Me.btn_print_leave.TabIndex = 6
        Me.btn_print_leave.Text = "In QĐ nghỉ việc"
        Me.btn_print_leave.UseVisualStyleBackColor = True
        '
        'btn_print_salary
        '
        Me.btn_print_salary.Location = New System.Drawing.Point(200, 148)
        Me.btn_print_salary.Name = "btn_print_salary"
        Me.btn_print_salary.Size = New System.Drawing.Size(180, 36)
        Me.btn_print_salary.TabIndex = 7
        Me.btn_print_salary.Text = "In xác nhận lương"
        Me.btn_print_salary.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(388, 148)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 36)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(483, 148)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(85, 36)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'pdocShapes
        '
        '
        'ppdShapes
        '
        Me.ppdShapes.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppdShapes.Document = Me.pdocShapes
        Me.ppdShapes.Enabled = True
        Me.ppdShapes.Name = "ppdShapes"
        Me.ppdShapes.Visible = False
        '
        'Print
        '
        Me.ClientSize = New System.Drawing.Size(580, 196)
        Me.Controls.Add(Me.GR_Save)
        Me.Controls.Add(Me.GR_Tuychon)
        Me.Controls.Add(Me.gr_inhdld)
        Me.Controls.Add(Me.btn_print_offer)
        Me.Controls.Add(Me.btn_print_contact_1)
        Me.Controls.Add(Me.btn_print_contact_3)
        Me.Controls.Add(Me.btn_print_leave)
        Me.Controls.Add(Me.btn_print_salary)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Print"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RalreMex - In hồ sơ"
        Me.GR_Save.ResumeLayout(False)
        Me.GR_Tuychon.ResumeLayout(False)
        Me.gr_inhdld.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
