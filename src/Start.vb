''' <summary>
''' The main form: it stays open, hidden, while the program runs, holds the theme colour that every
''' screen uses, and hands over to Login.
''' </summary>
Public Class Start
    Public ColorTheme As Color = Color.WhiteSmoke

    Public Sub UpdateTheme()
        For Each f As Form In Application.OpenForms
            f.BackColor = ColorTheme
        Next
    End Sub

    Private Sub Start_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Hide()
        Login.Show()
    End Sub
End Class
