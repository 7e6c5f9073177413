''' <summary>
''' 读频: 握手, MCU 机型, 密码, 再逐区块读入 RR 数组, 转到 WW 与列表, 刷新全部画面.
''' </summary>
Public Class AF读频
    ''' <summary>
    ''' The progress maximum is the number of blocks in SCIDList, so PB1 is full once every block
    ''' has been read; the password label is visible only in debug mode.
    ''' </summary>
    Private Sub AF读频_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Get_PortName2()
        ComList_combo(CBcomlist)
        PB1.Maximum = SCIDList.Length
        PB1.Value = 0
        LBmess.Text = ""
        LBmima.Text = ""
        LBmima.Visible = TVDebug
        BNRead.Enabled = True
        If LangCode = 0 Then
            Text = "读频" : LBcom.Text = "串口" : BNRead.Text = "读频" : BNCancel.Text = "取消"
        Else
            Text = "Read" : LBcom.Text = "Port" : BNRead.Text = "Read" : BNCancel.Text = "Cancel"
        End If
    End Sub
    Private Sub CBcomlist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBcomlist.SelectedIndexChanged
        ComList_select(CBcomlist)
    End Sub
    ''' <summary>
    ''' While reading, Cancel only sets ReadCancel, which the block loop checks before each block;
    ''' otherwise it closes the form.
    ''' </summary>
    Private Sub BNCancel_Click(sender As Object, e As EventArgs) Handles BNCancel.Click
        If Readmode Then
            ReadCancel = True
        Else
            Close()
        End If
    End Sub
    Private Sub AF读频_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing during a read is refused and turned into a cancel request, so the form cannot go
        ' away while the block loop still runs.
        If Readmode Then ReadCancel = True : e.Cancel = True
    End Sub
    Private Sub BNRead_Click(sender As Object, e As EventArgs) Handles BNRead.Click
        If Readmode Then Exit Sub
        Readmode = True
        ReadCancel = False
        BNRead.Enabled = False
        PB1.Value = 0
        ' An exception from 读频1 is logged and reported through 读频失败 like any other failure; in
        ' every case the port is closed and the button re-enabled afterwards.
        Try
            Runcode = 读频1()
        Catch ex As Exception
            DSTFF(TVDebug, False, "读频异常 " & ex.Message, 0)
            Runcode = 读频失败("读频失败", "Read failed")
        End Try
        ComCloseD(False)
        Readmode = False
        BNRead.Enabled = True
        ' The form closes only after a successful read; after a failure it stays open with the
        ' message shown.
        If Runcode Then Close()
    End Sub
    Private Function 读频1() As Boolean
        Dim BL As Boolean, XM As Boolean, ID As Integer, i As Integer, j As Integer
        LBmess.Text = 文("连接中...", "Connecting...")
        Application.DoEvents()
        '1 握手 (端口留开)
        ModelnameR = ""
        ' If HandConnect fails but ModelnameR was filled, the radio answered with another model,
        ' which is reported apart from no answer at all.
        If Not HandConnect(True, False, True) Then
            If ModelnameR <> "" Then Return 读频失败("机型不符合 " & ModelnameR, "Wrong model " & ModelnameR)
            Return 读频失败("对讲机无回应", "No answer from the radio")
        End If
        '2 MCU 机型
        If Not MCUGet(False, 3, False, BNRead, XM, LBmess) Then
            ' MCUrrn 52 is treated as a model mismatch from MCUGet; any other failure is reported
            ' as no answer.
            If MCUrrn = 52 Then Return 读频失败("机型不符合 " & ModelnameR, "Wrong model " & ModelnameR)
            Return 读频失败("对讲机无回应", "No answer from the radio")
        End If
        Application.DoEvents()
        '3 密码 (读区块2, 关口)
        If Not MiMa_Check(BNRead, LBmima, 3, BL, 30, 500) Then Return 读频失败("读取密码失败", "Password read failed")
        ' Byte 23 of RR02 equal to 2 asks for the password; any other value skips the entry.
        If RR02(23) = 2 Then
            If Not MiMa_enter(WTma) Then Return 读频失败("密码错误", "Wrong password")
        End If
        '4 逐区块
        If Not ComOpenD("", True) Then Return 读频失败("串口打开失败", "Port open failed")
        For i = 0 To SCIDList.Length - 1
            Application.DoEvents()
            If ReadCancel Then Return 读频失败("读频取消", "Read cancelled")
            ID = SCIDList(i)
            SCID_READ(14) = ID
            LBmess.Text = 文("读区块 ", "Reading block ") & Hex(ID).PadLeft(2, "0"c)
            ' Each block gets up to three tries; after the loop, Runcode holds the result of the
            ' last try.
            For j = 1 To 3
                Try
                    Runcode = Send22A(SCID_READ, 30, 1000, RRmaxList(ID), IDRS(ID), "ID " & ID & ">", DPwrite, SCIDtoRR(ID))
                Catch ex As Exception
                    Runcode = False
                End Try
                If Runcode Then Exit For
            Next
            If Not Runcode Then
                ' RRn above zero means part of the block arrived, so the message gives the bytes
                ' received against the RRmaxList(ID) expected for that block.
                If RRn > 0 Then Return 读频失败("回复不完整 " & Hex(ID) & ": " & RRn & "/" & RRmaxList(ID), "Short reply " & Hex(ID) & ": " & RRn & "/" & RRmaxList(ID))
                Return 读频失败("对讲机无回应", "No answer from the radio")
            End If
            PB1.Value = i + 1
        Next
        ComCloseD(False)
        '5 转换与刷新
        If Not CheckReadTo成员数组E0(TVDebug, Errn) Then Return 读频失败("区域资料错误 " & Errn, "Zone data errors " & Errn)
        ' WW is reset before the RR data is converted into it; the lists, key indexes and every
        ' screen are then rebuilt from the result.
        Form初始化.WW数组初始化0()
        If Not 读频RR转WW数组() Then Return 读频失败("读频RR转WW数组 失败", "Read data convert failed")
        If Not RR转列表数组(-1) Then Return 读频失败("RR转列表数组 失败", "Read data list failed")
        KeyCodeindexfind()
        ALL_LoadformOP()
        LBmess.Text = 文("读频完成", "Read done")
        DSTFF(TVDebug, True, "读频完成", 0)
        Return True
    End Function
    ''' <summary>
    ''' Closes the port, shows the text in the label, the debug log and a message box, and returns
    ''' False so a caller can fail with one Return statement.
    ''' </summary>
    Private Function 读频失败(CHs As String, ENs As String) As Boolean
        ComCloseD(False)
        LBmess.Text = 文(CHs, ENs)
        DSTFF(TVDebug, False, CHs, 0)
        FormMsgBox(LangStr(500), &HD5, 文(CHs, ENs))
        Return False
    End Function
    ''' <summary>
    ''' LangCode 0 picks the Chinese text; every other code, Korean included, gets English.
    ''' </summary>
    Private Function 文(CHs As String, ENs As String) As String
        If LangCode = 0 Then Return CHs
        Return ENs
    End Function
End Class
