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

End Class
