''' <summary>
''' 写频对话框: 只有串口选择.
''' </summary>
Public Class AF写频
End Class
