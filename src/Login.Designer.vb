<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Login
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_username As Label
    Friend WithEvents Label_password As Label
    Friend WithEvents txt_username As TextBox
    Friend WithEvents txt_password As TextBox
    Friend WithEvents btn_login As Button

    Private Sub InitializeComponent()
        Me.Label_username = New System.Windows.Forms.Label()
        Me.Label_password = New System.Windows.Forms.Label()
        Me.txt_username = New System.Windows.Forms.TextBox()
        Me.txt_password = New System.Windows.Forms.TextBox()
        Me.btn_login = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_username
        '
        Me.Label_username.Location = New System.Drawing.Point(20, 23)
        Me.Label_username.Name = "Label_username"
        Me.Label_username.Size = New System.Drawing.Size(110, 20)
        Me.Label_username.Text = "Tên đăng nhập:"
        '
        'Label_password
        '
        Me.Label_password.Location = New System.Drawing.Point(20, 58)
        Me.Label_password.Name = "Label_password"
        Me.Label_password.Size = New System.Drawing.Size(110, 20)
        Me.Label_password.Text = "Mật khẩu:"
        '
        'txt_username
        '
        Me.txt_username.Location = New System.Drawing.Point(135, 20)
        Me.txt_username.Name = "txt_username"
        Me.txt_username.Size = New System.Drawing.Size(180, 22)
        Me.txt_username.TabIndex = 0
        '
        'txt_password
        '
        Me.txt_password.Location = New System.Drawing.Point(135, 55)
        Me.txt_password.Name = "txt_password"
        Me.txt_password.Size = New System.Drawing.Size(180, 22)
        Me.txt_password.TabIndex = 1
        Me.txt_password.UseSystemPasswordChar = True
        '
        'btn_login
        '
        Me.btn_login.Location = New System.Drawing.Point(135, 92)
        Me.btn_login.Name = "btn_login"
        Me.btn_login.Size = New System.Drawing.Size(180, 30)
        Me.btn_login.TabIndex = 2
        Me.btn_login.Text = "Đăng nhập"
        '
        'Login
        '
        Me.AcceptButton = Me.btn_login
        Me.ClientSize = New System.Drawing.Size(340, 140)
        Me.Controls.Add(Me.Label_username)
        Me.Controls.Add(Me.Label_password)
        Me.Controls.Add(Me.txt_username)
        Me.Controls.Add(Me.txt_password)
        Me.Controls.Add(Me.btn_login)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RalreMex - Đăng nhập"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
