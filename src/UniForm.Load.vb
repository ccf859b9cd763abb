' Prepares the form's starting state: it shows the login name, colored by Permisson, sets the
' footer, loads the tree view and ID list, and places the two groups over img_bg; closing the form
' calls checkclose.
Partial Public Class UniForm
    Inherits System.Windows.Forms.Form

    '#######################################################################################################  
    Private Sub UniForm_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        checkclose()
    End Sub
    '#######################################################################################################  
    '--------------------------------------------KHỞI TẠO DỮ LIỆU FORM-----------------------------------------
    Private Sub khoitaodulieu()
        Start.UpdateTheme()
        txt_Userlogin.Text = Userlogin
        ' Red marks a user with Permisson set, blue one without.
        If Permisson = True Then
            txt_Userlogin.ForeColor = Color.Red
        Else
            txt_Userlogin.ForeColor = Color.Blue
        End If
        lb_footer.Text = copyright
        LoadTreeview()
        zlich.Visible = False
        LoadLv_id()
        Panel_khaibao.Visible = True
        ' Making img_bg the parent lets the transparent group show img_bg's picture behind it.
        gr_caythumuc.Parent = img_bg
        gr_caythumuc.BackColor = Color.Transparent
        gr_dsdp.Parent = img_bg
        gr_dsdp.BackColor = Color.Transparent
        ' Called last, after the lists and Panel_khaibao are set up.
        khoitaokhaibao()
    End Sub
End Class
