''' <summary>
''' The small window that threadshow shows on its own thread while a long job runs; threadstop ends it.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Loading
    Inherits System.Windows.Forms.Form

    Friend WithEvents lb_loading As Label

    Private Sub InitializeComponent()
        Me.lb_loading = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lb_loading
        '
        Me.lb_loading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_loading.Name = "lb_loading"
        Me.lb_loading.Text = "Đang xử lý, vui lòng chờ..."
        Me.lb_loading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Loading
        '
        Me.ClientSize = New System.Drawing.Size(240, 60)
        Me.Controls.Add(Me.lb_loading)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Loading"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)
    End Sub
End Class
