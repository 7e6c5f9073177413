Imports System.IO.Ports
Module SC
    '==============编程参数（WW）与读频/档案参数（RR）==============
    ' 档案: RRxx(地址) = 档案地址的字节; 读频: RRxx(地址 - 1), 回复的第15字节起是档案地址16.
    Public WW01(300) As Byte, WW02(2200) As Byte, WW03(64) As Byte, WW04(10340) As Byte
    Public WW05(800) As Byte, WW06(2910) As Byte, WW07(1120) As Byte, WW08(18460) As Byte
    Public WW0A(64) As Byte, WW32(64) As Byte, WWFF(630) As Byte, WWKL(64) As Byte, WWML(16540) As Byte
    Public RR01(300) As Byte, RR02(2200) As Byte, RR03(64) As Byte, RR04(10340) As Byte
    Public RR05(800) As Byte, RR06(2910) As Byte, RR07(1120) As Byte, RR08(18460) As Byte
    Public RR0A(64) As Byte, RR32(64) As Byte, RRFF(630) As Byte, RRKL(64) As Byte, RRML(16540) As Byte
    Public RRMU(64) As Byte '  MCU 回复 52字节
    Public RRAT(64) As Byte '  AT 回复
    Public RRn As Integer, RRss As String = ""

    '==============串口==============
    Public Com可用清单(64) As String ' 0=Setting.ini Comport, 1..Com可用清单n=找到的串口
    Public Com可用清单n As Integer, ComListn As Integer
    Public SPcom As New SerialPort
    Public SCbaud As Integer = 115200

    '==============指令==============
    ' 帧: 5F 5F 2E 00 00 26 00 命令 方向 00 07 00 22 00 区块 00 ; 命令 32=MCU GET 33=读区块, 方向 01=请求 02=回复
    ' MCU GET 回复 52字节: 0-15 帧头, 16-27 机型, 28-43 版本, 44-47 日期BCD(年年 月 日), 48-51 00
    ' 读区块 回复: 0-14 帧头(14=区块), 15起 档案地址16..上限 的字节
    Public SCMCUget() As Byte = {&H5F, &H5F, &H2E, 0, 0, &H26, 0, &H32, 1, 0, 7, 0, &H22, 0, 0, 0}
    Public SCID_READ() As Byte = {&H5F, &H5F, &H2E, 0, 0, &H26, 0, &H33, 1, 0, 7, 0, &H22, 0, 0, 0}
    ' 区块号 与 档案段: 01..08, 0A, 20, FF 同号, KL=4B, ML=4D
    Public SCIDList() As Integer = {1, 2, 3, 4, 5, 6, 7, 8, &HA, &H20, &HFF, &H4B, &H4D}
    ' 各段上限地址 (File.vb RRtoWW1), 回复长度 = 15 + (上限 - 15) = 上限
    Public SCIDtop() As Integer = {271, 2183, 47, 10319, 787, 2895, 1103, 18447, 49, 47, 615, 39, 16527}
    Public RRmaxList() As Integer = RRmaxList初始化()
    Public IDRS() As String = IDRS初始化()

    Private Function RRmaxList初始化() As Integer()
        Dim D(255) As Integer
        For i = 0 To SCIDList.Length - 1
            D(SCIDList(i)) = SCIDtop(i)
        Next
        Return D
    End Function
    Private Function IDRS初始化() As String()
        Dim D(255) As String
        For i = 0 To SCIDList.Length - 1
            D(SCIDList(i)) = "5F 5F 2E 00 00 26 00 33 02 00 07 00 22 00 " & Hex(SCIDList(i)).PadLeft(2, "0"c)
        Next
        Return D
    End Function
    ''' <summary>
    ''' 区块号对应的 RR 数组.
    ''' </summary>
    Public Function SCIDtoRR(ID As Integer) As Byte()
        Select Case ID
            Case 1 : Return RR01
            Case 2 : Return RR02
            Case 3 : Return RR03
            Case 4 : Return RR04
            Case 5 : Return RR05
            Case 6 : Return RR06
            Case 7 : Return RR07
            Case 8 : Return RR08
            Case &HA : Return RR0A
            Case &H20 : Return RR32
            Case &HFF : Return RRFF
            Case &H4B : Return RRKL
            Case &H4D : Return RRML
        End Select
        Return Nothing
    End Function

    '==============串口清单==============
    ' SerialPort.GetPortNames, 再加 工作目录下名为 COMn 的档(连到 pty 的链接)
    Public Sub Get_PortName2()
        Dim SS As String, i As Integer
        For i = 1 To 64
            Com可用清单(i) = ""
        Next
        Com可用清单n = 0
        Try
            For Each SS In SerialPort.GetPortNames()
                ComList_add(SS)
            Next
        Catch ex As Exception
            DSTFF(TVDebug, False, "GetPortNames " & ex.Message, 0)
        End Try
        Try
            For Each SS In IO.Directory.GetFileSystemEntries(CurDir(), "COM*")
                SS = IO.Path.GetFileName(SS).ToUpper
                If SS.Length > 3 AndAlso Mid(SS, 1, 3) = "COM" AndAlso IsNumeric(Mid(SS, 4)) Then ComList_add(SS)
            Next
        Catch ex As Exception
            DSTFF(TVDebug, False, "COMn " & ex.Message, 0)
        End Try
        ComListn = Com可用清单n
        DSTFF(TVDebug, True, "串口数=" & Com可用清单n, 0)
    End Sub
    Private Sub ComList_add(SS As String)
        For i = 1 To Com可用清单n
            If Com可用清单(i) = SS Then Exit Sub
        Next
        If Com可用清单n >= 64 Then Exit Sub
        Com可用清单n = Com可用清单n + 1
        Com可用清单(Com可用清单n) = SS
    End Sub
    ''' <summary>
    ''' 串口下拉框: 清单 1..n, 再加 0 (Setting.ini) 若不在其中, 选中 0.
    ''' </summary>
    Public Sub ComList_combo(CB As ComboBox)
        Forminit = True
        CB.Items.Clear()
        For i = 1 To Com可用清单n
            CB.Items.Add(Com可用清单(i))
        Next
        If Com可用清单(0) <> "" Then
            If Not CB.Items.Contains(Com可用清单(0)) Then CB.Items.Insert(0, Com可用清单(0))
            CB.SelectedItem = Com可用清单(0)
        End If
        Forminit = False
    End Sub
    ''' <summary>
    ''' 下拉框选的口成为 0 号并存入 Setting.ini.
    ''' </summary>
    Public Sub ComList_select(CB As ComboBox)
        If Forminit Then Exit Sub
        If CB.SelectedIndex < 0 Then Exit Sub
        Com可用清单(0) = CB.SelectedItem.ToString
        ComportINI = Com可用清单(0)
        SettingINI_save()
    End Sub

    '==============开/关串口==============
    Public Function ComOpenD(ByVal SS As String, ByVal Disp As Boolean) As Boolean
        If SS Is Nothing Then SS = ""
        If SS = "" Then SS = Com可用清单(0)
        If SS Is Nothing OrElse SS = "" Then
            DSTFF(Disp, False, "没有串口", 0)
            Return False
        End If
        Try
            If SPcom.IsOpen Then
                If SPcom.PortName = SS Then Return True
                SPcom.Close()
            End If
            SPcom.PortName = SS
            SPcom.BaudRate = SCbaud
            SPcom.DataBits = 8
            SPcom.Parity = Parity.None
            SPcom.StopBits = StopBits.One
            SPcom.Handshake = Handshake.None
            SPcom.ReadTimeout = 500
            SPcom.WriteTimeout = 2000
            SPcom.Open()
        Catch ex As Exception
            DSTFF(Disp, False, SS & " 打开失败 " & ex.Message, 0)
            Return False
        End Try
        DSTFF(Disp, True, SS & " 打开", 0)
        Return True
    End Function
    ''' <summary>
    ''' 用 Setting.ini 的口 (SS = "" 时 0 号).
    ''' </summary>
    Public Function ComOpenDS(ByVal SS As String, ByVal Disp As Boolean) As Boolean
        If SS = "" Then SS = Com可用清单(0)
        Return ComOpenD(SS, Disp)
    End Function
    Public Sub ComCloseD(ByVal Disp As Boolean)
        Try
            If SPcom.IsOpen Then
                SPcom.Close()
                DSTFF(Disp, True, SPcom.PortName & " 关闭", 0)
            End If
        Catch ex As Exception
            DSTFF(Disp, False, "关闭失败 " & ex.Message, 0)
        End Try
    End Sub

    '==============发送/接收==============
    ''' <summary>
    ''' 发 SD, 等 Tw ms, 收到 RRmax 字节或 Tou ms 无新字节为止. RRn=收到字节数, RRss=回复(前64字节)的16进制.
    ''' 长度=RRmax 且开头=IDss 才返回 True.
    ''' </summary>
    Public Function Send22A(ByVal SD() As Byte, ByVal Tw As Integer, ByVal Tou As Integer, ByVal RRmax As Integer,
                            ByVal IDss As String, ByVal SS As String, ByVal Disp As Boolean, ByRef RR() As Byte) As Boolean
        Dim n As Integer, T0 As Integer
        RRn = 0
        RRss = ""
        If Not SPcom.IsOpen Then DSTFF(Disp, False, SS & "串口未打开", 0) : Return False
        Try
            SPcom.DiscardInBuffer()
        Catch ex As Exception
        End Try
        SPcom.Write(SD, 0, SD.Length)
        DSTFF(DPwrite, True, SS & Array_string(SD, 0, SD.Length - 1), 0)
        Threading.Thread.Sleep(Tw)
        T0 = Environment.TickCount
        Do
            n = SPcom.BytesToRead
            If n > 0 Then
                If n > RRmax - RRn Then n = RRmax - RRn
                n = SPcom.Read(RR, RRn, n)
                RRn = RRn + n
                T0 = Environment.TickCount
                If RRn >= RRmax Then Exit Do
            Else
                If Environment.TickCount - T0 > Tou Then Exit Do
                Threading.Thread.Sleep(2)
            End If
        Loop
        If RRn > 0 Then RRss = Array_string(RR, 0, Math.Min(RRn, 64) - 1)
        If RRn <> RRmax Then
            DSTFF(Disp, False, SS & "<" & RRn & "/" & RRmax & " " & RRss, 0)
            Return False
        End If
        If Not IDcheck(RR, IDss) Then
            DSTFF(Disp, False, SS & "< 帧头不符 " & RRss, 0)
            Return False
        End If
        DSTFF(DPwrite, True, SS & "<" & RRn & " OK", 0)
        Return True
    End Function
    ''' <summary>
    ''' Send22A 最多 N 次.
    ''' </summary>
    Public Function Send20(ByVal SD() As Byte, ByVal Tw As Integer, ByVal Tou As Integer, ByVal N As Integer, ByVal RRmax As Integer,
                           ByVal IDss As String, ByVal SS As String, ByVal Disp As Boolean, ByRef RR() As Byte) As Boolean
        For i = 1 To N
            Try
                If Send22A(SD, Tw, Tou, RRmax, IDss, SS, Disp, RR) Then Return True
            Catch ex As Exception
                DSTFF(Disp, False, SS & ex.Message, 0)
            End Try
        Next
        Return False
    End Function
    ''' <summary>
    ''' 回复收在 RRAT.
    ''' </summary>
    Public Function Send1(ByVal SD() As Byte, ByVal Tw As Integer, ByVal Tou As Integer, ByVal RRmax As Integer,
                          ByVal IDss As String, ByVal SS As String, ByVal Disp As Boolean) As Boolean
        Return Send22A(SD, Tw, Tou, RRmax, IDss, SS, Disp, RRAT)
    End Function
    Private Function IDcheck(RR() As Byte, IDss As String) As Boolean
        Dim s0 As String = Replace(IDss, " ", "")
        For i = 0 To Len(s0) \ 2 - 1
            If RR(i) <> CByte(Val("&H" & Mid(s0, i * 2 + 1, 2))) Then Return False
        Next
        Return True
    End Function
End Module
