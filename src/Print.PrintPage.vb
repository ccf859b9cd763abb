' Draws each page printed by pdocShapes: a red dashed frame and a blue ellipse on the margin
' rectangle, with m_NextPage plus one centered in large bold type.
Imports System.Drawing.Printing
Partial Public Class Print
    Inherits System.Windows.Forms.Form

    Private m_NextPage As Integer

    Private Sub pdocShapes_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocShapes.PrintPage

        Using dashPen As Pen = New Pen(Color.Red, 5)
            ' Dash lengths scale with pen width, so 10 on and 10 off at width 5 gives 50-unit
            ' dashes and gaps.
            dashPen.DashPattern = New Single() {10, 10}
            e.Graphics.DrawRectangle(dashPen, e.MarginBounds)
        End Using

        'drawing ellipse
        e.Graphics.DrawEllipse(Pens.Blue, e.MarginBounds)
        Dim strFormat As System.Drawing.StringFormat = New System.Drawing.StringFormat

        strFormat.Alignment = StringAlignment.Center
        ' Centering on both axes within MarginBounds puts the number in the middle of the ellipse.
        strFormat.LineAlignment = StringAlignment.Center
        Using font1 As Font = New Font("Times New Roman", 200, FontStyle.Bold), Brush As SolidBrush = New SolidBrush(Color.Black)
            ' A zero-based m_NextPage of 0 prints as 1.
            e.Graphics.DrawString(String.Format("{0}", m_NextPage + 1), font1, Brush, e.MarginBounds, strFormat)

        End Using

    End Sub

End Class
