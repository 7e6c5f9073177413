''' <summary>
''' ISP: 固件路径 (Setting.ini UpDataLoad), 串口, 连接后显示机型与版本.
''' </summary>
Public Class AFISP
    ''' <summary>
    ''' Each time the form is shown, it refreshes the port list, clears the model label and
    ''' re-enables Connect, then sets captions by LangCode: 0 gives Chinese, any other value
    ''' English.
    ''' </summary>
    Private Sub AFISP_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Get_PortName2()
        ComList_combo(CBcomlist)
        LBmodel.Text = ""
        BNConnect.Enabled = True
        If LangCode = 0 Then
            LBfile.Text = "固件" : LBcom.Text = "串口" : BNConnect.Text = "连接"
        Else
            LBfile.Text = "Firmware" : LBcom.Text = "Port" : BNConnect.Text = "Connect"
        End If
    End Sub
    Private Sub CBcomlist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBcomlist.SelectedIndexChanged
        ComList_select(CBcomlist)
    End Sub
    Private Sub BNConnect_Click(sender As Object, e As EventArgs) Handles BNConnect.Click
        ' ISPmode stops a second connect from starting while one runs, since DoEvents below lets
        ' clicks through; it is cleared at the end whether the connect succeeded or failed.
        If ISPmode Then Exit Sub
        ISPmode = True
        BNConnect.Enabled = False
        LBmodel.Text = ""
        Application.DoEvents()
        ModelnameR = ""
        MCUversionR = ""
        Try
            ' An exception counts as a failed connection, so the label shows the no-answer text
            ' rather than the error.
            Runcode = HandConnectISP(True, True, 2)
        Catch ex As Exception
            Runcode = False
        End Try
        If Runcode Then
            LBmodel.Text = ModelnameR & " " & MCUversionR
        Else
            If LangCode = 0 Then LBmodel.Text = "对讲机无回应" Else LBmodel.Text = "No answer from the radio"
        End If
        BNConnect.Enabled = True
        ISPmode = False
    End Sub
End Class
