Public Class AFE0区域

    ''' <summary>
    ''' Choosing another zone shows its members and the channels still free.
    ''' </summary>
    Private Sub DGV_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEnter
        If Forminit Or Not Me.Visible Then Exit Sub
        If e.RowIndex = -1 Or e.RowIndex = E0DGV Then Exit Sub
        E0DGV = e.RowIndex
        AFE0setup(False, E0DGV)
    End Sub

    ''' <summary>
    ''' Choosing a member row keeps it for this list and updates the member buttons.
    ''' </summary>
    Private Sub DGVM_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGVM.CellEnter
        If Forminit Or Not Me.Visible Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        E0Mp(E0P(E0DGV)) = e.RowIndex
        BN状态更新(DGVM, DGVU, BNIns, BNMove, BNup, BNdown, 16)
    End Sub

End Class
Module AFE0_BN
    ''' <summary>
    ''' Member buttons of a list screen. Insert needs a free channel and fewer than max members;
    ''' Move (out) needs a second member, so a list keeps one; Up and Down as in BNUpDownMove, but
    ''' every member row may move.
    ''' </summary>
    Sub BN状态更新(ByVal DGM As DataGridView, ByVal DGU As DataGridView, ByVal BNIns As Button, ByVal BNMove As Button, ByVal BNup As Button, ByVal BNdown As Button, ByVal max As Integer)
        Dim I As Integer = DGM.Rows.Count
        Dim J As Integer
        Try
            J = DGM.CurrentCell.RowIndex
        Catch ex As Exception
            J = 0
        End Try
        BNIns.Enabled = DGU.Rows.Count > 0 And I < max
        BNMove.Enabled = I > 1
        BNup.Enabled = J > 0
        BNdown.Enabled = J < I - 1
    End Sub
End Module
