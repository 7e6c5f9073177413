'列表与表格刷新
Module ZZ
    '按 EP 顺序列出名称
    Public Sub DGV更新(ByVal DGV As DataGridView, ByVal Names() As String, ByVal N As Integer, ByVal S As String, ByVal L As Integer, ByVal R As Integer, ByVal EP() As Integer)
        Forminit = True
        DGV.Rows.Clear()
        For I = 0 To N - 1
            DGV.Rows.Add(1)
            DGV.Rows(I).Cells(0).Value = I + 1
            DGV.Rows(I).Cells(L).Value = S & Names(EP(I))
        Next
        Try
            ' Row R is selected only if it lies inside the rebuilt rows, and any error while
            ' selecting is swallowed.
            If R < N Then DGV.Rows(R).Cells(L).Selected = True
        Catch ex As Exception
        End Try
        Forminit = False
    End Sub
    Public Function ComboBox刷新1(ByVal CB As ComboBox, ByVal S As String, ByVal EP() As Integer, ByVal Names() As String, ByVal N As Integer) As Boolean
        Return 列表刷新(CB.Items, S, EP, Names, N)
    End Function
    Public Function ListBox刷新1(ByVal LT As ListBox, ByVal S As String, ByVal EP() As Integer, ByVal Names() As String, ByVal N As Integer) As Boolean
        Return 列表刷新(LT.Items, S, EP, Names, N)
    End Function
    '第一项 S, 然后按 EP 顺序的名称
    Private Function 列表刷新(ByVal L As IList, ByVal S As String, ByVal EP() As Integer, ByVal Names() As String, ByVal N As Integer) As Boolean
        ' The list ends with N + 1 items, with S at index 0, so item k for k ≥ 1 is Names(EP(k -
        ' 1)).
        L.Clear()
        L.Add(S)
        For I = 0 To N - 1
            L.Add(Names(EP(I)))
        Next
        Return True
    End Function
    Public Sub DGVno更新(ByVal DGV As DataGridView)
        ' Only column 0 is rewritten, numbering the rows from 1 in their current order.
        For I = 0 To DGV.Rows.Count - 1
            DGV.Rows(I).Cells(0).Value = I + 1
        Next
    End Sub
End Module
