<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Notice
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents lb_title As Label

    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lb_title = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(5, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lb_title
        '
        Me.lb_title.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lb_title.Location = New System.Drawing.Point(50, 3)
        Me.lb_title.Name = "lb_title"
        Me.lb_title.Size = New System.Drawing.Size(260, 20)
        Me.lb_title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(50, 25)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(260, 51)
        '
        'lblMessage
        '
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Visible = False
        '
        'Notice
        '
        Me.ClientSize = New System.Drawing.Size(320, 85)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lb_title)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Notice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "RalreMex"
        Me.TopMost = True
        Me.ResumeLayout(False)
    End Sub
End Class
