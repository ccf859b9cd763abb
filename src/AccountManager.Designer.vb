<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AccountManager
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_matkhaucu As Label
    Friend WithEvents Label_matkhaumoi As Label
    Friend WithEvents Label_xacnhan As Label
    Friend WithEvents txt_matkhaucu As TextBox
    Friend WithEvents txt_matkhaumoi As TextBox
    Friend WithEvents txt_xacnhan As TextBox
    Friend WithEvents btn_doimatkhau As Button

    Private Sub InitializeComponent()
        Me.Label_matkhaucu = New System.Windows.Forms.Label()
        Me.Label_matkhaumoi = New System.Windows.Forms.Label()
        Me.Label_xacnhan = New System.Windows.Forms.Label()
        Me.txt_matkhaucu = New System.Windows.Forms.TextBox()
        Me.txt_matkhaumoi = New System.Windows.Forms.TextBox()
        Me.txt_xacnhan = New System.Windows.Forms.TextBox()
        Me.btn_doimatkhau = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_matkhaucu
        '
        Me.Label_matkhaucu.Location = New System.Drawing.Point(20, 23)
        Me.Label_matkhaucu.Size = New System.Drawing.Size(130, 20)
        Me.Label_matkhaucu.Text = "Mật khẩu cũ:"
        '
        'Label_matkhaumoi
        '
        Me.Label_matkhaumoi.Location = New System.Drawing.Point(20, 58)
        Me.Label_matkhaumoi.Size = New System.Drawing.Size(130, 20)
        Me.Label_matkhaumoi.Text = "Mật khẩu mới:"
        '
        'Label_xacnhan
        '
        Me.Label_xacnhan.Location = New System.Drawing.Point(20, 93)
        Me.Label_xacnhan.Size = New System.Drawing.Size(130, 20)
        Me.Label_xacnhan.Text = "Xác nhận mật khẩu:"
        '
        'txt_matkhaucu
        '
        Me.txt_matkhaucu.Location = New System.Drawing.Point(155, 20)
        Me.txt_matkhaucu.Name = "txt_matkhaucu"
        Me.txt_matkhaucu.Size = New System.Drawing.Size(180, 22)
        Me.txt_matkhaucu.UseSystemPasswordChar = True
        '
        'txt_matkhaumoi
        '
        Me.txt_matkhaumoi.Location = New System.Drawing.Point(155, 55)
        Me.txt_matkhaumoi.Name = "txt_matkhaumoi"
        Me.txt_matkhaumoi.Size = New System.Drawing.Size(180, 22)
        Me.txt_matkhaumoi.UseSystemPasswordChar = True
        '
        'txt_xacnhan
        '
        Me.txt_xacnhan.Location = New System.Drawing.Point(155, 90)
        Me.txt_xacnhan.Name = "txt_xacnhan"
        Me.txt_xacnhan.Size = New System.Drawing.Size(180, 22)
        Me.txt_xacnhan.UseSystemPasswordChar = True
        '
        'btn_doimatkhau
        '
        Me.btn_doimatkhau.Location = New System.Drawing.Point(155, 125)
        Me.btn_doimatkhau.Name = "btn_doimatkhau"
        Me.btn_doimatkhau.Size = New System.Drawing.Size(180, 30)
        Me.btn_doimatkhau.Text = "Đổi mật khẩu"
        '
        'AccountManager
        '
        Me.AcceptButton = Me.btn_doimatkhau
        Me.ClientSize = New System.Drawing.Size(360, 170)
        Me.Controls.Add(Me.Label_matkhaucu)
        Me.Controls.Add(Me.Label_matkhaumoi)
        Me.Controls.Add(Me.Label_xacnhan)
        Me.Controls.Add(Me.txt_matkhaucu)
        Me.Controls.Add(Me.txt_matkhaumoi)
        Me.Controls.Add(Me.txt_xacnhan)
        Me.Controls.Add(Me.btn_doimatkhau)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "AccountManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đổi mật khẩu"
        Me.ResumeLayout(False)
    End Sub
End Class
