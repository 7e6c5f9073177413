Public Class AFE1扫描

    ''' <summary>
    ''' Choosing another scan list shows its members, free channels and settings.
    ''' </summary>
    Private Sub DGV_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEnter
        If Forminit Or Not Me.Visible Then Exit Sub
        If e.RowIndex = -1 Or e.RowIndex = E1DGV Then Exit Sub
        E1DGV = e.RowIndex
        AFE1setup1(False, E1DGV)
    End Sub

    ''' <summary>
    ''' Choosing a member row keeps it for this list and updates the member buttons.
    ''' </summary>
    Private Sub DGVM_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGVM.CellEnter
        If Forminit Or Not Me.Visible Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        E1Mp(E1P(E1DGV)) = e.RowIndex
        BNUpDownMove(e.RowIndex, DGVM.Rows.Count, BNUP, BNDown, BNMove)
    End Sub

End Class
