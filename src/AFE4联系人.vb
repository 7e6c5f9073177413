Public Class AFE4联系人
End Class
Module AFE4_Setup
    ''' <summary>
    ''' One row per contact in E4P order: number, name, call type (LangStr 117-119) and ID.
    ''' </summary>
    Sub AFE4setup()
        Dim Z As Integer
        With AFE4联系人
            .DGV.Rows.Clear()
            For n = 0 To E4num - 1
                Z = E4P(n)
                .DGV.Rows.Add(n + 1, E4Namebuf(Z), LangStr(117 + E4TY(Z)), E4ID(Z))
            Next
        End With
    End Sub
End Module
