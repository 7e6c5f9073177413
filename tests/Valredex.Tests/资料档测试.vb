Imports System.IO
Imports WF = System.Windows.Forms
Imports Valredex
Imports Valredex.My.MyProject

Public Class 资料档测试
    Public Sub New()
        ' xUnit creates a new instance for every test, so the program starts only when no visible
        ' main form remains.
        If Forms.AF Is Nothing OrElse Not Forms.AF.Visible Then 启动()
    End Sub

    <Fact>
    Public Sub 预设资料档缺少时重建并显示()
        启动()
        Assert.True(IO.File.Exists(PathNewLoad))
        Assert.Equal("MODEL=TS-605D", IO.File.ReadAllLines(PathNewLoad)(0))
        Assert.Equal(1, CHDn) : Assert.Equal(1, CHAn) : Assert.Equal(1, E0num) : Assert.Equal(1, E1num)
        Assert.Equal(1, E4num) : Assert.Equal(1, E5num) : Assert.Equal(1, E7num) : Assert.Equal(1, EMnum) : Assert.Equal(1, EMLnum)
        Assert.Equal("DChannel 1", CHname(CHDI(0)))
        Assert.Equal("Zone 1", E0Namebuf(E0P(0)))
        Assert.Equal("TS-605D", Forms.AF1.TTMcuMode.Text)
        Assert.True(Forms.AF2A.CK数字功能.Checked)
        Assert.Equal({"Key 1"}, Forms.AF6数字信道1.CB加密密钥.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub 打开资料档_列表与画面显示其值()
        Dim PH As String = 新档("two.dat")
        '区域2: 成员 信道2; 密码开启 12345678; 侧键1 短按=12 (长按随之为13)
        改字节(PH, "07", 84, &H5A, 0, &H32, 0)
        改字节(PH, "07", 118, 1, 0, 2, 0)
        改字节(PH, "02", 24, 2)
        改字节(PH, "02", 44, &H31, &H32, &H33, &H34, &H35, &H36, &H37, &H38)
        改字节(PH, "02", 108, 12, 1)
        Assert.True(打开(PH))
        Assert.Equal(2, E0num)
        Assert.Equal("Z2", E0Namebuf(E0P(1)))
        Assert.Equal(2, E0M(E0P(1), 0))
        Assert.True(Forms.AF2A.CK读写频密码.Checked)
        Assert.Equal("12345678", Forms.AF2A.TT读写密码.Text)
        Assert.Equal(13, WW02(109))
        ' Combo indexes are positions of the stored value within BSKP4.
        Assert.Equal(Array.IndexOf(BSKP4, CByte(12)), Forms.AF3.CB短按SK1.SelectedIndex)
        Assert.Equal(Array.IndexOf(BSKP4, CByte(13)), Forms.AF3.CB长按SK1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub 参数档载入_经WW转列表数组()
        Dim PH As String = 新档("param.dat")
        改字节(PH, "06", 72, 2, 0)
        Assert.True(File参数档载入(PH))
        Assert.Equal(2, E1Mn(E1P(0)))
        Assert.Equal(1, CHDn) : Assert.Equal(1, CHAn)
        Assert.Equal("Channel 1", CHname(CHAI(0)))
        Assert.Equal("Message 1", EMLNamebuf(EMLP(0)))
    End Sub

    '列表转换失败 (区域成员0 / 扫描成员>256 / 联系人类型3): 参数档载入回报失败
    <Theory>
    <InlineData("07", 52, 0)>
    <InlineData("06", 75, 2)>
    <InlineData("04", 52, 3)>
    Public Sub 参数档载入_列表转换失败回报失败(SS As String, A As Integer, B As Integer)
        Dim PH As String = 新档("badparam.dat")
        改字节(PH, SS, A, B)
        Assert.False(File参数档载入(PH))
    End Sub

    '密钥内序号 (字节3) 有空缺又有重复: 照样载入, 按内序号列出
    <Fact>
    Public Sub 参数档载入_密钥内序号空缺重复()
        Dim PH As String = 新档("keys.dat")
        改字节(PH, "02", 147, 2)
        改字节(PH, "02", 212, 2, 10, 1, 2)
        Assert.True(File参数档载入(PH))
        Assert.Equal({1, 2}, {E7P(0), E7P(1)})
    End Sub

    <Fact>
    Public Sub 旧格式模式0_用单字节列号()
        Dim PH As String = 新档("mode0.dat")
        改字节(PH, "01", 96, 86)
        '模式0 的区域列号在 +30: 区域1 改为列号 3
        改字节(PH, "07", 46, 3)
        Assert.True(打开(PH))
        Assert.Equal(3, E0P(0))
        Assert.Equal("Zone 1", E0Namebuf(3))
    End Sub

    <Theory>
    <InlineData("KL", -1, 0)>
    <InlineData("02", 24, -2)>
    <InlineData("07", 52, 0)>
    <InlineData("08", 120, 0)>
    Public Sub 坏资料档_显示消息且程序继续(SS As String, A As Integer, B As Integer)
        Dim PH As String = 新档("bad.dat")
        If A = -1 Then
            IO.File.WriteAllLines(PH, IO.File.ReadAllLines(PH).Where(Function(L) Not L.StartsWith(SS)).ToArray())
        ElseIf B = -2 Then
            ' The line starting at address 16 has byte 17 at characters 10–11, so "ZZ" makes that
            ' byte unreadable hex.
            IO.File.WriteAllLines(PH, IO.File.ReadAllLines(PH).Select(Function(L) If(L.StartsWith("0200016="), L.Substring(0, 10) & "ZZ" & L.Substring(12), L)).ToArray())
        Else
            '区域成员 0 / 两个数字信道同一序号
            改字节(PH, SS, A, B)
        End If
        Assert.False(打开(PH))
        ' Runng must hold the failure text, exactly one message must be shown, and the main form
        ' must stay up.
        Assert.Equal(LangStr(532), Runng)
        Assert.Equal(LangStr(500), Assert.Single(消息))
        Assert.True(Forms.AF.Visible)
    End Sub
    <Fact>
    Public Sub 数字功能关闭_关数字分页并修剪区域()
        启动()
        ' Both tabs are opened first so that closing the digital one can be observed.
        TCopen(Forms.AF6数字信道1, 17)
        TCopen(Forms.AF2A, 12)
        Dim PH As String = 新档("analog.dat")
        改字节(PH, "02", 92, 1)
        Assert.True(打开(PH))
        Assert.False(Forms.AF2A.CK数字功能.Checked)
        Assert.True(Forms.AF.TreeView2.Visible)
        Assert.False(TCcheckBL(LangStr(17)))
        Assert.True(TCcheckBL(LangStr(12)))
        ' Only channel 2 stays as a member of zone 1.
        Assert.Equal({2}, Enumerable.Range(0, E0Mn(E0P(0))).Select(Function(I) E0M(E0P(0), I)))
        Assert.Equal(2, Forms.AF4.CB通话允许提示音.Items.Count)
    End Sub
    '各区域只有数字信道: 只剩重建的区域1
    <Fact>
    Public Sub 数字功能关闭_区域全空时只留重建的区域()
        Dim PH As String = 新档("analog0.dat")
        改字节(PH, "07", 50, 1, 0, 1, 0)
        改字节(PH, "07", 118, 1, 0, 1, 0)
        改字节(PH, "02", 92, 1)
        Assert.True(打开(PH))
        Assert.Equal(1, E0num)
        Assert.Equal(1, Forms.AFE0区域.DGV.Rows.Count)
    End Sub
    '模拟资料档之后打开数字资料档 (通话允许提示音 序号2): 提示音画面回到数字形式
    <Fact>
    Public Sub 模拟档之后打开数字档_提示音恢复数字形式()
        Dim PH As String = 新档("analog2.dat")
        改字节(PH, "02", 92, 1)
        Assert.True(打开(PH))
        改字节(PH, "02", 92, 2) : 改字节(PH, "02", 100, 8)
        Assert.True(打开(PH))
        Assert.Empty(消息)
        Assert.Equal(4, Forms.AF4.CB通话允许提示音.Items.Count)
        ' Reopening with digital features on must restore four choices and select index 2.
        Assert.Equal(2, Forms.AF4.CB通话允许提示音.SelectedIndex)
    End Sub
End Class
