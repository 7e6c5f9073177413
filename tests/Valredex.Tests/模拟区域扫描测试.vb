Imports Valredex
Imports Valredex.My.MyProject

Public Class 模拟区域扫描测试
    '资料档: 模拟信道2 (槽4, 亚音 解码 D754I, 编码 254.1); 区域2 "Z2" (信道2); 扫描列表2 "S2" (选定信道, 信道2; 优先 选定/信道2; 保持25 扫描1)
    Private Function 三档() As String
        Dim PH As String = 新档("three.dat")
        Dim R() As Byte = 字节(2, 0, 72)
        ' R(58..61) hold the same tone bytes as the D754I and 254.1 rows of the tone theory below.
        ' The patched record goes to section 08 address 232, which is 88 + 2 × 72, so it is the
        ' record two places after the one at 88.
        R(16) = &H32 : R(58) = &H54 : R(59) = &HC7 : R(60) = &H41 : R(61) = &H25 : R(66) = 2 : R(70) = 4
        改字节(PH, "08", 232, R)
        改字节(PH, "07", 84, &H5A, 0, &H32, 0)
        改字节(PH, "07", 118, 1, 0, 4, 0)
        改字节(PH, "06", 106, &H53, 0, &H32, 0)
        改字节(PH, "06", 138, 0, 0, &HFF, &HFF, 0, 0, 4, 0, 1, 0, 25, 0, 0, 0)
        改字节(PH, "06", 160, 2, 0, 2, 0, 0, 0, 4, 0)
        Return PH
    End Function
    Private Function 列(ByVal DGV As DataGridView, ByVal C As Integer) As String()
        Return DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells(C).Value)).ToArray()
    End Function
    ''' <summary>
    ''' Turns the control under test into the integer the range theory compares: 1 or 0 for a check
    ''' box, the value for a numeric up-down, and otherwise the selected index. Any other control
    ''' type fails the ComboBox cast.
    ''' </summary>
    Private Function 值(ByVal C As Control) As Integer
        If TypeOf C Is CheckBox Then Return If(CType(C, CheckBox).Checked, 1, 0)
        If TypeOf C Is NumericUpDown Then Return CInt(CType(C, NumericUpDown).Value)
        Return CType(C, ComboBox).SelectedIndex
    End Function

    <Fact>
    Public Sub 模拟信道画面_表格侧栏与扫描列表()
        启动() : 开画面(18)
        Dim F As AFCA = Forms.AFCA
        Assert.Equal({"Channel 1"}, 列(F.DGV, 1))
        Assert.Equal("67.0", F.DGV(6, 0).Value) : Assert.Equal("D023N", F.DGV(7, 0).Value)
        Assert.True(打开(三档()))
        Assert.Equal({"Channel 1", "Channel 2"}, 列(F.DGV, 1))
        Assert.Equal("D754I", F.DGV(6, 1).Value) : Assert.Equal("254.1", F.DGV(7, 1).Value)
        ' Moving the current cell to row 1 is what loads Channel 2 into the side panel, and every
        ' assert after it depends on that.
        F.DGV.CurrentCell = F.DGV(0, 1)
        Assert.Equal("Channel 2", F.TT信道别名.Text)
        Assert.Equal("D754I", F.CB亚音解码.Text) : Assert.Equal("254.1", F.CB亚音编码.Text)
        Assert.Equal({LangNone, "Scan 1", "S2"}, F.CB扫描列表A.Items.Cast(Of String))
        F.CB扫描列表A.SelectedIndex = 2
        ' The combo's index is stored as the raw value, so index 2 (S2) in the combo's order of
        ' none, Scan 1, S2 becomes 2. Grid column 8 of the same row then shows the list name.
        Assert.Equal(2, CInt(CH(4, 54))) : Assert.Equal("S2", F.DGV(8, 1).Value)
        Assert.True(F.CK自动开始扫描.Enabled)
        F.CK只接收.Checked = True
        ' Only bit &H40 is tested, so the other bits of byte 33 may hold anything. Grid column 5
        ' then shows LangStr(513) for this channel.
        Assert.Equal(&H40, CH(4, 33) And &H40) : Assert.Equal(LangStr(513), F.DGV(5, 1).Value)
        Assert.False(F.CB亚音编码.Enabled)
    End Sub

    '表格扫描列表格 (第8列) 点击开 LTScan, 选择存字节54; 点别格关闭
    <Fact>
    Public Sub 模拟表格_扫描列表格点击选择()
        启动() : 开画面(18)
        Dim F As AFCA = Forms.AFCA
        ' K is the other of 0 and 1 from the current byte 54, so the selection is a real change.
        ' For example, a stored 0 gives K = 1.
        Dim K As Integer = 1 - CH(CHAI(0), 54)
        调用(F, "DGV_CellClick", F.DGV, New DataGridViewCellEventArgs(8, 0))
        Assert.True(F.LTScan.Visible)
        F.LTScan.SelectedIndex = K
        ' Picking an entry from the open list stores its index and writes the item text into grid
        ' column 8.
        Assert.Equal(K, CInt(CH(CHAI(0), 54))) : Assert.Equal(F.LTScan.Items(K), F.DGV(8, 0).Value)
        调用(F, "DGV_CellClick", F.DGV, New DataGridViewCellEventArgs(8, 0))
        调用(F, "DGV_CellClick", F.DGV, New DataGridViewCellEventArgs(1, 0))
        Assert.False(F.LTScan.Visible)
    End Sub

    '尾音消除 = 字节56 位4, 重新显示该信道时保留
    <Fact>
    Public Sub 模拟信道_尾音消除存字节56位4()
        启动() : 开画面(18)
        Dim F As AFCA = Forms.AFCA
        F.CK尾音消除.Checked = True
        Assert.Equal(&H10, CH(CHAI(0), 56) And &H10)
        F.CK尾音消除.Checked = False
        Assert.Equal(0, CH(CHAI(0), 56) And &H10)
        ' Redisplaying channel 0 must read bit 4 back from storage, so the box stays cleared.
        AF6CHAsetup(0)
        Assert.False(F.CK尾音消除.Checked)
    End Sub

    '亚音码 (低字节, 类型+高位): CTCSS / DCS 正码 &H80 / 反码 &HC0; 无效码显示"无"并存为 FF FF
    <Theory>
    <InlineData(&H70, &H6, "67.0", &H70, &H6)>
    <InlineData(&H41, &H25, "254.1", &H41, &H25)>
    <InlineData(&H23, &H80, "D023N", &H23, &H80)>
    <InlineData(&H54, &HC7, "D754I", &H54, &HC7)>
    <InlineData(&HFF, &HFF, "", &HFF, &HFF)>
    <InlineData(&HFF, &H3F, "", &HFF, &HFF)>
    <InlineData(&H99, &H9, "", &HFF, &HFF)>
    <InlineData(&H24, &H80, "", &HFF, &HFF)>
    <InlineData(&H23, &H40, "", &HFF, &HFF)>
    Public Sub 亚音_码对应下拉文字_无效码改为无(ByVal B0 As Byte, ByVal B1 As Byte, ByVal 文字 As String, ByVal C0 As Byte, ByVal C1 As Byte)
        启动()
        Dim PH As String = 新档("tone.dat")
        改字节(PH, "08", 88 + 58, B0, B1)
        Assert.True(打开(PH))
        开画面(18)
        ' An empty expected text stands for LangNone, because InlineData can only carry constants.
        If 文字 = "" Then 文字 = LangNone
        Assert.Equal(文字, Forms.AFCA.CB亚音解码.Text)
        Assert.Equal(文字, Forms.AFCA.DGV(6, 0).Value)
        ' The invalid rows (FF FF, FF 3F, 99 09, 24 80, 23 40) must all come back as FF FF, while
        ' the valid codes keep their bytes.
        Assert.Equal({C0, C1}, 字节(2, 58, 2))
    End Sub

    '出界的值显示为预设并改回存储
    <Theory>
    <InlineData(33, 4, "CB信道间隔", 0, 0)>
    <InlineData(33, 8, "CB信道间隔", 1, 8)>
    <InlineData(33, &H30, "CB发射允许条件", 0, 0)>
    <InlineData(33, &H21, "CB功率级别A", 1, &H22)>
    <InlineData(44, 100, "CB超时禁发时间", 0, 0)>
    <InlineData(44, 99, "CB超时禁发时间", 97, 99)>
    <InlineData(45, 11, "UP预告警时间", 0, 0)>
    <InlineData(46, 61, "UP再按键时间", 0, 0)>
    <InlineData(52, 17, "CB紧急报警系统", 0, 0)>
    <InlineData(62, 2, "CB接收静噪模式", 0, 0)>
    <InlineData(54, 5, "CB扫描列表A", 0, 0)>
    <InlineData(55, 2, "CK脱网", 0, 0)>
    Public Sub 模拟信道_出界值修正(ByVal A As Integer, ByVal V As Byte, ByVal 名 As String, ByVal 序号 As Integer, ByVal 存 As Integer)
        启动()
        Dim PH As String = 新档("range.dat")
        改字节(PH, "08", 88 + A, V)
        Assert.True(打开(PH))
        开画面(18)
        ' 名 names a non-public instance property of the form, which is how its controls are
        ' reached by reflection.
        Dim C As Control = Forms.AFCA.GetType.GetProperty(名, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Forms.AFCA)
        ' For example, row (44, 99) expects the timeout combo at index 97 with 99 still stored.
        ' Row (33, &H21) expects index 1 with &H22 stored.
        Assert.Equal(序号, 值(C))
        Assert.Equal(存, CInt(CH(2, A)))
    End Sub

    '区域画面: 成员与可加信道 (数字功能 WW02(92)=2 时数字信道在前); 重新打开资料档后再选区域2
    <Theory>
    <InlineData(2, "DChannel 1|Channel 1")>
    <InlineData(1, "Channel 1")>
    Public Sub 区域画面_成员与可加信道_重新打开后再选区域2(ByVal 数字 As Byte, ByVal 可加 As String)
        启动() : 开画面(13)
        Dim F As AFE0区域 = Forms.AFE0区域
        Assert.Equal({"Zone 1"}, 列(F.DGV, 1))
        Assert.Equal({"DChannel 1", "Channel 1"}, 列(F.DGVM, 1))
        Assert.Empty(列(F.DGVU, 0))
        Dim PH As String = 三档()
        改字节(PH, "02", 92, 数字)
        ' Opening the same file twice checks that a reload rebuilds the lists rather than keeping
        ' the previous ones.
        For K = 1 To 2
            Assert.True(打开(PH))
            Assert.Equal({"Zone 1", "Z2"}, 列(F.DGV, 1))
            ' While zone 1 is still selected, only Channel 2 can be added, since the zone already
            ' holds the others.
            Assert.Equal({"Channel 2"}, 列(F.DGVU, 0))
            F.DGV.CurrentCell = F.DGV(0, 1)
            Assert.Equal({"Channel 2"}, 列(F.DGVM, 1))
            Assert.Equal(可加.Split("|"c), 列(F.DGVU, 0))
        Next
    End Sub

    <Fact>
    Public Sub 扫描列表画面_成员_优先信道与时间_重新打开后再选列表2()
        启动() : 开画面(16)
        Dim F As AFE1扫描 = Forms.AFE1扫描
        Assert.Equal({"Scan 1"}, 列(F.DGV, 1))
        ' Row 0 of the member list is always the selected-channel entry, LangStr(361), followed by
        ' the channel members.
        Assert.Equal({LangStr(361), "DChannel 1", "Channel 1"}, 列(F.DGVM, 1))
        Assert.Empty(列(F.DGVU, 0))
        ' LangStr(600) is the text shown when there is no priority channel.
        Assert.Equal(LangStr(600), F.LBPCH1.Text)
        Assert.Equal("3", F.CBHangTime.Text) : Assert.Equal("5", F.CBSweepTimers.Text)
        Dim PH As String = 三档()
        For K = 1 To 2
            Assert.True(打开(PH))
            F.DGV.CurrentCell = F.DGV(0, 1)
            Assert.Equal({LangStr(361), "Channel 2"}, 列(F.DGVM, 1))
            Assert.Equal({"DChannel 1", "Channel 1"}, 列(F.DGVU, 0))
            Assert.Equal(LangStr(361), F.LBPCH1.Text) : Assert.Equal("Channel 2", F.LBPCH2.Text)
            ' Each of these checks the combo text and the stored Scan byte together, so the
            ' display and storage must agree after every load.
            Assert.Equal("20", F.CBHangTime.Text) : Assert.Equal(20, CInt(Scan(2, 42)))
            Assert.Equal("2", F.CBSweepTimers.Text) : Assert.Equal(2, CInt(Scan(2, 40)))
        Next
    End Sub

    '优先信道1 (扫描列表1 字节36): 0=选定信道, FFFF=无, 信道名; 超过256或没有信道改为 FFFF
    <Theory>
    <InlineData(0, 0, "361", 0)>
    <InlineData(&HFF, &HFF, "600", &HFFFF)>
    <InlineData(2, 0, "Channel 1", 2)>
    <InlineData(1, 2, "600", &HFFFF)>
    <InlineData(9, 0, "600", &HFFFF)>
    Public Sub 优先信道_文字与无效改为无(ByVal B0 As Byte, ByVal B1 As Byte, ByVal 文字 As String, ByVal 存 As Integer)
        启动()
        Dim PH As String = 新档("prio.dat")
        改字节(PH, "06", 52, B0, B1)
        Assert.True(打开(PH))
        开画面(16)
        ' Numeric expected texts are LangStr indexes, because the real text depends on the
        ' language.
        If IsNumeric(文字) Then 文字 = LangStr(CInt(文字))
        Assert.Equal(文字, Forms.AFE1扫描.LBPCH1.Text)
        Assert.Equal(存, DDint(Scan, 1, 36))
    End Sub

    '成员列位置决定 上移/下移/移出: 区域 (2 成员) 每列可移; 扫描列表 (3 成员) 第0列 (选定信道) 不可移
    <Theory>
    <InlineData(13, 0, False, True, True)>
    <InlineData(13, 1, True, False, True)>
    <InlineData(16, 0, False, False, False)>
    <InlineData(16, 1, False, True, True)>
    <InlineData(16, 2, True, False, True)>
    Public Sub 成员按钮_依所选列(ByVal LI As Integer, ByVal J As Integer, ByVal 上 As Boolean, ByVal 下 As Boolean, ByVal 移 As Boolean)
        启动() : 开画面(LI)
        Dim BN() As Button
        If LI = 13 Then
            Dim F As AFE0区域 = Forms.AFE0区域
            F.DGVM.CurrentCell = F.DGVM(0, J)
            ' The two forms spell their buttons differently, so each branch builds the array in
            ' the same order: up, down, remove.
            BN = {F.BNup, F.BNdown, F.BNMove}
        Else
            Dim F As AFE1扫描 = Forms.AFE1扫描
            F.DGVM.CurrentCell = F.DGVM(0, J)
            BN = {F.BNUP, F.BNDown, F.BNMove}
        End If
        ' For example, scan row 0 is the selected channel, so all three buttons are off. The last
        ' row can move up but not down.
        Assert.Equal({上, 下, 移}, BN.Select(Function(B) B.Enabled))
    End Sub

    '列表数 (区域最多16, 扫描列表最多32) 与成员数 (最多16) 决定 新增/删除/加入
    <Theory>
    <InlineData(1, 1, 1, "101101")>
    <InlineData(2, 2, 15, "111111")>
    <InlineData(16, 32, 16, "010010")>
    Public Sub 列表按钮_依列表数与成员数(ByVal N0 As Integer, ByVal N1 As Integer, ByVal M As Integer, ByVal 状态 As String)
        启动()
        Dim PH As String = 新档("lists.dat")
        ' B holds M little-endian 16-bit entries, each equal to 1. For example, M = 2 gives {1, 0,
        ' 1, 0}.
        Dim B() As Byte = Enumerable.Range(0, M * 2).Select(Function(I) CByte(If(I Mod 2 = 0, 1, 0))).ToArray()
        For I = 0 To N0 - 1
            改字节(PH, "07", 16 + I * 68 + 34, CByte(M), 0)
            改字节(PH, "07", 16 + I * 68 + 36, B)
        Next
        For I = 0 To N1 - 1
            改字节(PH, "06", 16 + I * 90 + 54, CByte(I + 1), 0, CByte(M), 0)
            改字节(PH, "06", 16 + I * 90 + 58, B)
        Next
        Assert.True(打开(PH))
        开画面(13) : 开画面(16)
        Dim F0 As AFE0区域 = Forms.AFE0区域, F1 As AFE1扫描 = Forms.AFE1扫描
        ' The six digits are add, delete and insert for zones, then the same for scan lists. In
        ' row (16, 32, 16), both list counts and the member count are at their maximum, so only
        ' delete stays on.
        Assert.Equal(状态, String.Concat({F0.BNAdd, F0.BNdel, F0.BNIns, F1.BNAdd, F1.BNdel, F1.BNIns}.Select(Function(X) If(X.Enabled, "1", "0"))))
    End Sub
End Class
