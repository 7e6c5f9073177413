Imports System.IO
Imports System.Diagnostics
Imports Valredex
Imports Valredex.My.MyProject

'对讲机替身 (stubs/run-radio.sh) 在 COM7 上回答; 程序的工作目录是替身的目录
Public Class 读频测试
    Private ReadOnly 夹 As String = Path.Combine(Path.GetTempPath(), "radio")

    Private Shared Function 根() As String
        Dim D As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(Path.Combine(D, "stubs", "run-radio.sh"))
            ' Trimming the trailing slash makes GetDirectoryName climb to the parent instead of
            ' only removing the slash.
            D = Path.GetDirectoryName(D.TrimEnd("/"c))
        Loop
        Return D
    End Function
    '替身用资料档 PH, 机型 M; 程序重新启动, 串口 COM7
    Private Sub 开替身(ByVal PH As String, ByVal M As String)
        Directory.CreateDirectory(夹)
        ' The arguments are the script, the data file, the folder, the port and the model. The
        ' script must exit with 0, and the stub stays alive until 关替身 kills it.
        Dim P As Process = Process.Start(New ProcessStartInfo("bash", String.Join(" ", Path.Combine(根(), "stubs", "run-radio.sh"), PH, 夹, "COM7", M)) With {.UseShellExecute = False})
        P.WaitForExit()
        Assert.Equal(0, P.ExitCode)
        启动("[Run]" & vbCrLf & "Comport = COM7" & vbCrLf)
        ' The working directory changes only after the program has started and read its own
        ' Setting.ini.
        Environment.CurrentDirectory = 夹
    End Sub
    Private Sub 关替身()
        ComCloseD(False)
        ' The stub's process id is read from COM7.pid in the same folder.
        Process.Start("bash", "-c ""kill $(cat " & 夹 & "/COM7.pid)""").WaitForExit()
    End Sub
    Private Function 读(ByVal M As String) As Boolean
        密码 = M
        关消息(True)
        Forms.AF读频.Show()
        Forms.AF读频.BNRead.PerformClick()
        关消息(False)
        ' A read counts as successful when the read window has closed itself.
        Return Not Forms.AF读频.Visible
    End Function
    Private Function 替身档() As String
        Dim PH As String = 新档("radio.dat")
        改字节(PH, "02", 24, 2)
        改字节(PH, "02", 44, &H31, &H32, &H33, &H34)
        改字节(PH, "08", 16, AscW("R"), 0)
        Return PH
    End Function

    <Fact>
    Public Sub 读频_密码正确_资料显示在画面()
        开替身(替身档(), "TS605D")
        Try
            Assert.True(读("1234"))
            Assert.Empty(消息)
            Assert.Equal("RChannel 1", CHname(CHDI(0)))
            Assert.Equal("RChannel 1", Forms.AF6数字信道1.DGV1.Rows(0).Cells(1).Value)
            Assert.True(Forms.AF2A.CK读写频密码.Checked)
            Assert.Equal("Zone 1", E0Namebuf(E0P(0)))
        Finally
            关替身()
        End Try
    End Sub

    <Theory>
    <InlineData("9999", "TS605D")>
    <InlineData(Nothing, "TS605D")>
    <InlineData("1234", "XX100")>
    <InlineData("1234", "TS502D")>
    Public Sub 读频_密码错误或机型不符_停止并显示消息(M As String, 机型 As String)
        开替身(替身档(), 机型)
        Try
            Assert.False(读(M))
            Assert.Equal(LangStr(500), Assert.Single(消息))
            ' On failure, the default DChannel 1 must stay unchanged.
            Assert.Equal("DChannel 1", CHname(CHDI(0)))
        Finally
            ' A failed read leaves the read window open, so it is closed here before the stub
            ' stops.
            Forms.AF读频.Close()
            关替身()
        End Try
    End Sub

    <Fact>
    Public Sub ISP连接_找到替身的串口()
        开替身(替身档(), "TS605D")
        Try
            Forms.AFISP.Show()
            Forms.AFISP.BNConnect.PerformClick()
            Assert.Equal("TS605D V1.00", Forms.AFISP.LBmodel.Text)
            Forms.AFISP.Close()
        Finally
            关替身()
        End Try
    End Sub

    <Fact>
    Public Sub AT版本查询_替身回答()
        开替身(替身档(), "TS605D")
        Try
            Assert.True(ATDmoverq_get(True))
        Finally
            关替身()
        End Try
    End Sub

    <Fact>
    Public Sub Send22A_只接受长度与帧头都对的回复()
        开替身(替身档(), "TS605D")
        Try
            Assert.True(ComOpenD("", False))
            SCID_READ(14) = 1
            Assert.True(Send22A(SCID_READ, 30, 500, RRmaxList(1), IDRS(1), "", False, RR01))
            ' A wrong frame header (IDRS(2)) and a wrong expected length (+1) must each reject the
            ' reply.
            Assert.False(Send22A(SCID_READ, 30, 300, RRmaxList(1), IDRS(2), "", False, RR01))
            Assert.False(Send22A(SCID_READ, 30, 300, RRmaxList(1) + 1, IDRS(1), "", False, RR01))
            Assert.Equal(RRmaxList(1), RRn)
            '回复第15字节起 = 档案地址16 起
            Assert.Equal("TS-605D", DDtoUniName(RR01, 15, 16))
        Finally
            关替身()
        End Try
    End Sub
End Class
