'显示 / 调试记录
Module Z_Disp
    Public Sub DSTFF(ByVal BL As Boolean, ByVal OK As Boolean, ByVal S As String, Optional ByVal N As Integer = 0)
        ' With BL False nothing is shown. Otherwise S goes to the console and to AF.ToolRunMess,
        ' and a failure setting that text is ignored.
        If Not BL Then Exit Sub
        Console.WriteLine(S)
        Try
            AF.ToolRunMess.Text = S
        Catch ex As Exception
        End Try
    End Sub
    Public Sub SetDGV双缓冲(ByVal DGV As DataGridView, ByVal BL As Boolean)
        ' DoubleBuffered is not public on DataGridView, so it is set through reflection with
        ' NonPublic.
        GetType(DataGridView).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(DGV, BL, Nothing)
    End Sub
End Module
