''' <summary>
''' 读频密码: 输入的密码 = Trim(WTma) 时 MimaCheck = True.
''' </summary>
Public Class AFMA
    ''' <summary>
    ''' The entry is cleared each time the form is shown, so an earlier attempt never carries over.
    ''' </summary>
    Private Sub AFMA_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        TTmima.Text = ""
        If LangCode = 0 Then
            Text = "密码" : LBmima.Text = "密码" : BNok.Text = "确定" : BNcancel.Text = "取消"
        Else
            Text = "Password" : LBmima.Text = "Password" : BNok.Text = "OK" : BNcancel.Text = "Cancel"
        End If
        TTmima.Focus()
    End Sub
    Private Sub BNok_Click(sender As Object, e As EventArgs) Handles BNok.Click
        ' Only the stored WTma is trimmed, not the typed text, so a leading or trailing space in
        ' the entry makes the check fail.
        MimaCheck = (TTmima.Text = Trim(WTma))
        DSTFF(DPwrite, MimaCheck, "密码检查=" & MimaCheck, 0)
        Close()
    End Sub
    Private Sub BNcancel_Click(sender As Object, e As EventArgs) Handles BNcancel.Click
        MimaCheck = False
        Close()
    End Sub
End Class
