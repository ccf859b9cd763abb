<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class cPanel
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_nhansu As Button
    Friend WithEvents btn_dongphuc As Button

    Private Sub InitializeComponent()
        Me.btn_nhansu = New System.Windows.Forms.Button()
        Me.btn_dongphuc = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn_nhansu
        '
        Me.btn_nhansu.Location = New System.Drawing.Point(20, 20)
        Me.btn_nhansu.Name = "btn_nhansu"
        Me.btn_nhansu.Size = New System.Drawing.Size(200, 60)
        Me.btn_nhansu.TabIndex = 0
        Me.btn_nhansu.Text = "Quản lý nhân sự"
        '
        'btn_dongphuc
        '
        Me.btn_dongphuc.Location = New System.Drawing.Point(240, 20)
        Me.btn_dongphuc.Name = "btn_dongphuc"
        Me.btn_dongphuc.Size = New System.Drawing.Size(200, 60)
        Me.btn_dongphuc.TabIndex = 1
        Me.btn_dongphuc.Text = "Quản lý đồng phục"
        '
        'cPanel
        '
        Me.ClientSize = New System.Drawing.Size(460, 100)
        Me.Controls.Add(Me.btn_nhansu)
        Me.Controls.Add(Me.btn_dongphuc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "cPanel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RalreMex - Bảng điều khiển"
        Me.ResumeLayout(False)
    End Sub
End Class
