Module File_Save
    Public Sub DSTFS(ByVal BL As Boolean, ByVal OK As Boolean, ByVal S As String, Optional ByVal N As Integer = 0)
        DSTFF(BL, OK, S, N)
    End Sub
    '写 0..N-1 行
    Public Function FileSave11(ByVal PH As String, ByVal D() As String, ByVal N As Integer, ByVal BL As Boolean) As Boolean
        Try
            Using W As New System.IO.StreamWriter(PH, False, New System.Text.UTF8Encoding(False))
                For I = 0 To N - 1
                    W.WriteLine(D(I))
                Next
            End Using
            Return True
        Catch ex As Exception
            DSTFF(TVDebug, False, "FileSave11 " & PH & " " & ex.Message, 0)
            Return False
        End Try
    End Function
End Module
