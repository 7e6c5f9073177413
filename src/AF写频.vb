''' <summary>
''' 写频对话框: 只有串口选择.
''' </summary>
Public Class AF写频
    Private Sub AF写频_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Get_PortName2()
        ComList_combo(CBcomlist)
    End Sub
    Private Sub CBcomlist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBcomlist.SelectedIndexChanged
        ComList_select(CBcomlist)
    End Sub
End Class
