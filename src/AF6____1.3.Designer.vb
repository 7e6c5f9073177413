Partial Class AF6数字信道1
    Inherits System.Windows.Forms.Form

End Class
