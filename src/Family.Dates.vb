' Lets the user pick or type birth dates in eleven date boxes on the Family form (txt_ngaysinh_ch
' and txt_ngaysinh_1 to txt_ngaysinh_10) and turns them into values for storage. One shared
' calendar, lich, serves all eleven boxes. Each btn_lich_ns_* click records in Typelich which box
' the calendar was opened for and moves the calendar next to it, and lich_DateSelected later reads
' Typelich to write the picked date back into that box. The Leave handlers check typed text with
' checkdate and clear any text it rejects. FixngayFamily refreshes the ngaysinh_* fields from the
' boxes, turning the blank text "  /  /" into DBNull.Value and anything else into a DateTime, so
' it must run before those fields are read.
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.Security.Cryptography
Imports MaterialSkin
Imports MaterialSkin.Controls

Partial Public Class Family
    Inherits System.Windows.Forms.Form

#Region "LỊCH"
    ''' <summary>
    ''' Toggles the shared calendar for txt_ngaysinh_ch. Every btn_lich_ns_* handler follows this
    ''' pattern and differs only in its Typelich code and screen position. Clicking any of these
    ''' buttons while the calendar is open closes it rather than moving it to the new box, even when
    ''' the open calendar belongs to a different box.
    ''' </summary>
    Private Sub btn_lich_ns_ch_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_ch.Click
        If lich.Visible Then
            lich.Visible = False
            ' Closing resets Typelich to 0, the code that lich_DateSelected maps to
            ' txt_ngaysinh_ch.
            Typelich = 0
        Else
            lich.Visible = True
            Typelich = 0
            ' These are fixed form coordinates. Only txt_ngaysinh_ch uses (297, 122). The numbered
            ' boxes share three rows (y = 122, 325, 532) in two columns (x = 297, 858); for
            ' example, boxes 1 and 6 both open the calendar at (297, 325).
            lich.Location = New Point(297, 122)
            ' "  /  /" is the text this code treats as a blank date. A filled box is parsed with
            ' CDate under the current culture, so the calendar opens on the stored date; a blank
            ' box opens it on today.
            If txt_ngaysinh_ch.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_ch.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    Private Sub btn_lich_ns_1_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_1.Click
        If lich.Visible Then
            lich.Visible = False
            Typelich = 0
        Else
            lich.Visible = True
            ' Code 1 sends the next picked date to txt_ngaysinh_1 until the calendar is closed by
            ' a button, which resets the code to 0.
            Typelich = 1
            lich.Location = New Point(297, 325)
            If txt_ngaysinh_1.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_1.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    Private Sub btn_lich_ns_2_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_2.Click
        If lich.Visible Then
            lich.Visible = False
            Typelich = 0
        Else
            lich.Visible = True
            ' Code 2 sends the pick to txt_ngaysinh_2.
            Typelich = 2
            lich.Location = New Point(297, 532)
            If txt_ngaysinh_2.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_2.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    Private Sub btn_lich_ns_3_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_3.Click
        If lich.Visible Then
            lich.Visible = False
            Typelich = 0
        Else
            lich.Visible = True
            ' Code 3 opens in the right column at the top row, the same spot later used for box 8.
            Typelich = 3
            lich.Location = New Point(858, 122)
            If txt_ngaysinh_3.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_3.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    Private Sub btn_lich_ns_4_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_4.Click
        If lich.Visible Then
            lich.Visible = False
            Typelich = 0
        Else
            lich.Visible = True
            Typelich = 4
            lich.Location = New Point(858, 325)
            If txt_ngaysinh_4.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_4.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    Private Sub btn_lich_ns_5_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_5.Click
        If lich.Visible Then
            lich.Visible = False
            Typelich = 0
        Else
            lich.Visible = True
            ' Code 5 sends the pick to txt_ngaysinh_5.
            Typelich = 5
            lich.Location = New Point(858, 532)
            If txt_ngaysinh_5.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_5.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides the calendar when the pointer leaves it but keeps Typelich. The next button click
    ''' therefore sees the calendar as closed and opens it again for that button's box, overwriting
    ''' Typelich.
    ''' </summary>
    Private Sub lich_MouseLeave(sender As Object, e As EventArgs) Handles lich.MouseLeave
        lich.Visible = False
    End Sub

    Private Sub btn_lich_ns_6_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_6.Click
        If lich.Visible Then
            lich.Visible = False
            Typelich = 0
        Else
            lich.Visible = True
            ' Code 6 reuses box 1's position (297, 325), so only Typelich tells the two boxes
            ' apart.
            Typelich = 6
            lich.Location = New Point(297, 325)
            If txt_ngaysinh_6.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_6.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    Private Sub btn_lich_ns_7_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_7.Click
        If lich.Visible Then
            lich.Visible = False
            Typelich = 0
        Else
            lich.Visible = True
            Typelich = 7
            lich.Location = New Point(297, 532)
            If txt_ngaysinh_7.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_7.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    Private Sub btn_lich_ns_8_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_8.Click
        If lich.Visible Then
            lich.Visible = False
            Typelich = 0
        Else
            lich.Visible = True
            ' Code 8 reuses box 3's position (858, 122).
            Typelich = 8
            lich.Location = New Point(858, 122)
            If txt_ngaysinh_8.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_8.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    Private Sub btn_lich_ns_9_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_9.Click
        If lich.Visible Then
            lich.Visible = False
            Typelich = 0
        Else
            lich.Visible = True
            Typelich = 9
            lich.Location = New Point(858, 325)
            If txt_ngaysinh_9.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_9.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    Private Sub btn_lich_ns_10_Click(sender As Object, e As EventArgs) Handles btn_lich_ns_10.Click
        If lich.Visible Then
            lich.Visible = False
            Typelich = 0
        Else
            lich.Visible = True
            ' Code 10 is the highest value lich_DateSelected handles.
            Typelich = 10
            lich.Location = New Point(858, 532)
            If txt_ngaysinh_10.Text <> "  /  /" Then
                lich.SelectionEnd = CDate(txt_ngaysinh_10.Text)
            Else
                lich.SelectionEnd = Today
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the picked day into the box chosen by Typelich as zero-padded day and month followed
    ''' by the year; for example, 5 March 2001 becomes "05/03/2001". It then hides the calendar. A
    ''' Typelich outside 0 to 10 matches no case, so nothing is written, but the calendar still
    ''' closes.
    ''' </summary>
    Private Sub lich_DateSelected(sender As Object, e As DateRangeEventArgs) Handles lich.DateSelected
        Dim t1 As Date
        ' Start is the first day of the picked range; .Date drops any time part.
        t1 = e.Start.Date
        Select Case Typelich
            Case 0
                ' Format with "00" pads single digits, so day 5 gives "05". The year is appended
                ' without padding.
                txt_ngaysinh_ch.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
            Case 1
                txt_ngaysinh_1.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
            Case 2
                txt_ngaysinh_2.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
            Case 3
                txt_ngaysinh_3.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
            Case 4
                txt_ngaysinh_4.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
            Case 5
                txt_ngaysinh_5.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
            Case 6
                txt_ngaysinh_6.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
            Case 7
                txt_ngaysinh_7.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
            Case 8
                txt_ngaysinh_8.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
            Case 9
                txt_ngaysinh_9.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
            Case 10
                ' Adding an eleventh numbered box would need a new Case here, a new button
                ' handler, a block in FixngayFamily and a Leave handler.
                txt_ngaysinh_10.Text = Format(t1.Day, "00") & "/" & Format(t1.Month, "00") & "/" & t1.Year
        End Select
        ' Hiding the calendar here means each opening allows one pick; picking again needs another
        ' button click.
        lich.Visible = False
    End Sub
#End Region

    ''' <summary>
    ''' Refreshes the ngaysinh_ch and ngaysinh_1 to ngaysinh_10 fields from the eleven boxes. Each
    ''' field can receive either DBNull.Value or a DateTime, so each must be typed Object.
    ''' Convert.ToDateTime parses with the current culture and throws FormatException on text it
    ''' cannot read. Nothing here checks for that, so each box must already hold either the blank
    ''' text or a readable date.
    ''' </summary>
    Sub FixngayFamily()
        '------chủ hộ--------
        If txt_ngaysinh_ch.Text = "  /  /" Then
            ' DBNull.Value is the ADO.NET marker for a database NULL, used for boxes left blank.
            ngaysinh_ch = DBNull.Value
        Else
            ' For example, "05/03/2001" reads as 5 March 2001 under a culture that puts the day
            ' first.
            ngaysinh_ch = Convert.ToDateTime(txt_ngaysinh_ch.Text)
        End If
        '------người quan hệ thứ 1--------
        If txt_ngaysinh_1.Text = "  /  /" Then
            ngaysinh_1 = DBNull.Value
        Else
            ngaysinh_1 = Convert.ToDateTime(txt_ngaysinh_1.Text)
        End If
        '------người quan hệ thứ 2--------
        If txt_ngaysinh_2.Text = "  /  /" Then
            ngaysinh_2 = DBNull.Value
        Else
            ngaysinh_2 = Convert.ToDateTime(txt_ngaysinh_2.Text)
        End If
        '------người quan hệ thứ 3--------
        If txt_ngaysinh_3.Text = "  /  /" Then
            ngaysinh_3 = DBNull.Value
        Else
            ngaysinh_3 = Convert.ToDateTime(txt_ngaysinh_3.Text)
        End If
        '------người quan hệ thứ 4--------
        If txt_ngaysinh_4.Text = "  /  /" Then
            ngaysinh_4 = DBNull.Value
        Else
            ngaysinh_4 = Convert.ToDateTime(txt_ngaysinh_4.Text)
        End If
        '------người quan hệ thứ 5--------
        If txt_ngaysinh_5.Text = "  /  /" Then
            ngaysinh_5 = DBNull.Value
        Else
            ' The fields are rewritten on every call, so a box blanked since the last call reverts
            ' its field to DBNull.Value.
            ngaysinh_5 = Convert.ToDateTime(txt_ngaysinh_5.Text)
        End If
        '------người quan hệ thứ 6--------
        If txt_ngaysinh_6.Text = "  /  /" Then
            ngaysinh_6 = DBNull.Value
        Else
            ngaysinh_6 = Convert.ToDateTime(txt_ngaysinh_6.Text)
        End If
        '------người quan hệ thứ 7--------
        If txt_ngaysinh_7.Text = "  /  /" Then
            ngaysinh_7 = DBNull.Value
        Else
            ngaysinh_7 = Convert.ToDateTime(txt_ngaysinh_7.Text)
        End If

        '------người quan hệ thứ 8--------
        If txt_ngaysinh_8.Text = "  /  /" Then
            ngaysinh_8 = DBNull.Value
        Else
            ngaysinh_8 = Convert.ToDateTime(txt_ngaysinh_8.Text)
        End If

        '------người quan hệ thứ 9--------
        If txt_ngaysinh_9.Text = "  /  /" Then
            ngaysinh_9 = DBNull.Value
        Else
            ngaysinh_9 = Convert.ToDateTime(txt_ngaysinh_9.Text)
        End If

        '------người quan hệ thứ 10--------
        If txt_ngaysinh_10.Text = "  /  /" Then
            ngaysinh_10 = DBNull.Value
        Else
            ' This is the last of eleven identical blocks; each block writes only its own field.
            ngaysinh_10 = Convert.ToDateTime(txt_ngaysinh_10.Text)
        End If
    End Sub

    ''' <summary>
    ''' Checks a typed birth date when focus leaves txt_ngaysinh_ch. The numbered Leave handlers
    ''' below repeat this and change only the box and the number in the message. Blank text skips
    ''' checkdate and is accepted. Text that checkdate rejects raises an error message and is
    ''' cleared, so the bad value is not kept.
    ''' </summary>
    Private Sub txt_ngaysinh_ch_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_ch.Leave
        If txt_ngaysinh_ch.Text <> "  /  /" Then
            ' The empty Then branch means a date that checkdate accepts is left exactly as typed.
            If checkdate(txt_ngaysinh_ch.Text) Then
            Else
                ' The error message names the household head so the user can tell which box was
                ' cleared.
                MessageBox.Show("Ngày sinh của chủ hộ không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                ' Clearing empties the whole box, not just the part that failed.
                txt_ngaysinh_ch.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaysinh_1_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_1.Leave
        If txt_ngaysinh_1.Text <> "  /  /" Then
            If checkdate(txt_ngaysinh_1.Text) Then
            Else
                ' The message carries the relative's number, here 1, matching the box being
                ' checked.
                MessageBox.Show("Ngày sinh của người quan hệ thứ 1 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaysinh_1.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaysinh_2_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_2.Leave
        If txt_ngaysinh_2.Text <> "  /  /" Then
            If checkdate(txt_ngaysinh_2.Text) Then
            Else
                MessageBox.Show("Ngày sinh của người quan hệ thứ 2 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaysinh_2.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaysinh_3_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_3.Leave
        If txt_ngaysinh_3.Text <> "  /  /" Then
            If checkdate(txt_ngaysinh_3.Text) Then
            Else
                ' Same check for txt_ngaysinh_3; the message names relative 3.
                MessageBox.Show("Ngày sinh của người quan hệ thứ 3 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaysinh_3.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaysinh_4_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_4.Leave
        If txt_ngaysinh_4.Text <> "  /  /" Then
            If checkdate(txt_ngaysinh_4.Text) Then
            Else
                MessageBox.Show("Ngày sinh của người quan hệ thứ 4 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaysinh_4.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaysinh_5_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_5.Leave
        If txt_ngaysinh_5.Text <> "  /  /" Then
            If checkdate(txt_ngaysinh_5.Text) Then
            Else
                ' Same check for txt_ngaysinh_5; a rejected date is cleared after the message is
                ' closed.
                MessageBox.Show("Ngày sinh của người quan hệ thứ 5 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaysinh_5.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaysinh_6_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_6.Leave
        If txt_ngaysinh_6.Text <> "  /  /" Then
            If checkdate(txt_ngaysinh_6.Text) Then
            Else
                MessageBox.Show("Ngày sinh của người quan hệ thứ 6 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaysinh_6.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaysinh_7_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_7.Leave
        If txt_ngaysinh_7.Text <> "  /  /" Then
            If checkdate(txt_ngaysinh_7.Text) Then
            Else
                ' Same check for txt_ngaysinh_7.
                MessageBox.Show("Ngày sinh của người quan hệ thứ 7 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaysinh_7.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaysinh_8_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_8.Leave
        If txt_ngaysinh_8.Text <> "  /  /" Then
            If checkdate(txt_ngaysinh_8.Text) Then
            Else
                MessageBox.Show("Ngày sinh của người quan hệ thứ 8 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaysinh_8.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaysinh_9_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_9.Leave
        If txt_ngaysinh_9.Text <> "  /  /" Then
            If checkdate(txt_ngaysinh_9.Text) Then
            Else
                ' Same check for txt_ngaysinh_9.
                MessageBox.Show("Ngày sinh của người quan hệ thứ 9 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txt_ngaysinh_9.Clear()
            End If
        Else

        End If
    End Sub

    Private Sub txt_ngaysinh_10_Leave(sender As Object, e As EventArgs) Handles txt_ngaysinh_10.Leave
        If txt_ngaysinh_10.Text <> "  /  /" Then
            If checkdate(txt_ngaysinh_10.Text) Then
            Else
                ' The message names relative 10 so the user knows which box is about to be
                ' cleared.
                MessageBox.Show("Ngày sinh của người quan hệ thứ 10 không đúng. Vui lòng kiểm tra lại!", "THÔNG BÁO", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                ' Clearing happens only after the user dismisses the message, since
                ' MessageBox.Show is modal.
                txt_ngaysinh_10.Clear()
            End If
        Else

        End If
    End Sub


End Class
