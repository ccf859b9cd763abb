<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Chat
    Inherits System.Windows.Forms.Form

    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents lblStat As Label

    Private Sub InitializeComponent()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.lblStat = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(10, 10)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(360, 300)
        '
        'lblStat
        '
        Me.lblStat.Location = New System.Drawing.Point(10, 318)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(360, 20)
        '
        'Chat
        '
        Me.ClientSize = New System.Drawing.Size(380, 345)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.lblStat)
        Me.Name = "Chat"
        Me.Text = "Tin nhắn"
        Me.ResumeLayout(False)
    End Sub
End Class
