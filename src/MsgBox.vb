Module MsgBox
    Public Sub FormMsgBox(ByVal Title As String, ByVal Code As Integer, ByVal S As String)
        DSTFF(TVDebug, False, Title & ": " & S, 0)
        MessageBox.Show(S, Title)
    End Sub
End Module
