Imports Valredex.Adim
Module E_EM数字告警
    ''' <summary>
    ''' An alert entry (48 bytes: name 0-31, number 45, order 47) keeps its jump channel slot in the
    ''' word at 34. Entries that point at the deleted slot ch are cleared to 0; ch = 0 does nothing.
    ''' </summary>
    Sub 报警跳转信道_Reset(ByVal ch As Integer)
        Dim Z As Integer
        If ch = 0 Then Exit Sub
        For n = 0 To EMnum - 1
            Z = EMP(n)
            If Z < 1 Then Continue For
            If DDint(DataEM, Z, 34) = ch Then
                IntToDD(DataEM, Z, 34, 0)
                DSTFF(DPwrite, True, "数字告警" & Z & " 跳转信道" & ch & "已删除", 0)
            End If
        Next
    End Sub
End Module
