''' <summary>
''' Reads a password stored on a connected device and shows it on a label. MiMa_Check skips the work
''' while the shared Working flag is set, runs Mimacheck2, which opens the port and retries the read
''' up to N times, then closes the port. The trimmed password goes to WTma and the enable byte stays
''' in RR02(23), which MiMa_enter reads later, so a read must come first.
''' </summary>
Module SC_密码
    Public MimaExit As Boolean, Readmode As Boolean, Writemode As Boolean
    Public ReadCancel As Boolean, WriteCancel As Boolean, RWcancel As Boolean, ISPmode As Boolean
    Public WTma As String
    Public Function MiMa_Check(ByVal BN As Button, ByVal LB As Label, ByVal N As Integer, ByRef BL As Boolean, ByVal Tw As Integer, ByVal Tou As Integer) As Boolean
        BN.BackColor = Color.Transparent
        ' Returns True without reading when another operation is running, so a busy call looks
        ' successful.
        If Working Then Return True
        Working = True
        BL = True
        Try
            Runcode = Mimacheck2(True, LB, N, Tw, Tou)
        Catch ex As Exception
            Runcode = False
        End Try
        If Not Runcode Then BN.BackColor = Color.Yellow
        ComCloseD(False)
        Working = False
        BL = False
        Return Runcode
    End Function
    Public Function Mimacheck2(ByVal OC As Boolean, ByVal LB As Label, ByVal N As Integer,
                               ByVal Tw As Integer, ByVal Tou As Integer) As Boolean
        Dim i As Integer, yy
        If OC Then
            If Not ComOpenDS("", True) Then Return False
        End If
        SCID_READ(14) = 2
        For i = 1 To N
            Try
                Runcode = Send22A(SCID_READ, Tw, Tou, RRmaxList(2), IDRS(2), "ID " & 2 & ">", True, RR02)  '发送 读取密码指令 
            Catch ex As Exception
                Runcode = False
            End Try
            If Runcode Then Exit For
        Next
        If Not Runcode Then
            DSTFF(DPwrite, True, "读取密码失败", 0)
            Return False
        End If
        ' Positions 43 to 50 of the reply are read both as trimmed text and as a byte string.
        WTma = Trim(Dstring(RR02, 43, 50))
        RRss = Array_string(RR02, 43, 50)
        Dim TV1
        If WTma = "" Then TV1 = "无密码 ," & RRss Else TV1 = WTma & " ," & RRss
        LB.Text = TV1
        DSTFF(DPwrite, True, TV1, 0)
        yy = RR02(23)
        If yy = 2 Then DSTFF(DPwrite, True, "密码已开启", 0) Else DSTFF(DPwrite, True, "密码未开启", 0)
        ' An empty password overwrites the enable byte with 143, so it no longer counts as
        ' enabled.
        If WTma = "" Then yy = 143 : RR02(23) = yy
        Return True
    End Function
    Public Function MiMa_enter(ByVal WTma As String) As Boolean
        Dim PEN As Byte
        PEN = RR02(23)
        If WTma = "" Then PEN = 143 : RR02(23) = PEN
        ' Only the value 2 opens the dialog; otherwise MimaCheck keeps its previous value.
        If PEN = 2 Then
            MimaCheck = False
            AFMA.ShowDialog()
        End If
        Return MimaCheck
    End Function
End Module
