Module Program
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(AF)
    End Sub
End Module
