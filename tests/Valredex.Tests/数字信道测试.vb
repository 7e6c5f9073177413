Imports Valredex
Imports Valredex.My.MyProject
Imports WF = System.Windows.Forms

'像使用者一样操作画面: 点树节点开分页, 调用私有事件程序
Public Module 操作
    ''' <summary>
    ''' Public is included so a handler is found whether it is declared private or public.
    ''' </summary>
    Private Const BF As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
    Public Sub 开画面(ByVal LI As Integer)
        ' The screen is picked by the first child node whose Tag value equals LI. First throws if
        ' no node matches.
        Dim N As TreeNode = Forms.AF.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(X) Val(X.Tag) = LI)
        Forms.AF.GetType.GetMethod("TreeView1_NodeMouseClick", BF).Invoke(Forms.AF, {Forms.AF.TreeView1, New TreeNodeMouseClickEventArgs(N, MouseButtons.Left, 1, 0, 0)})
        WF.Application.DoEvents()
    End Sub
    Public Sub 调用(ByVal F As Object, ByVal 名 As String, ByVal ParamArray A() As Object)
        ' The method is looked up by name only and A is passed as its argument list, so A must
        ' match the handler's parameters.
        F.GetType.GetMethod(名, BF).Invoke(F, A)
    End Sub
    ''' <summary>
    ''' The KeyPress handler gets F as sender and a key event for K. The tests read 消息 after these
    ''' calls to count the prompts a handler gave.
    ''' </summary>
    Public Sub 按键(ByVal F As Object, ByVal 名 As String, ByVal K As Char)
        关消息(True)
        调用(F, 名, F, New KeyPressEventArgs(K))
        关消息(False)
    End Sub
    '按钮的 Click 事件程序 (复制按钮在隐藏的面板上, 不能 PerformClick)
    Public Sub 点(ByVal F As Object, ByVal 名 As String)
        调用(F, 名 & "_Click", Nothing, EventArgs.Empty)
    End Sub
    Public Function 字节(ByVal Z As Integer, ByVal A As Integer, ByVal N As Integer) As Byte()
        ' Returns CH(Z, A) to CH(Z, A + N - 1) as one array, so whole byte runs can be compared at
        ' once.
        Return Enumerable.Range(A, N).Select(Function(I) CH(Z, I)).ToArray()
    End Function
End Module

Public Class 数字信道测试
    Private F As AF6数字信道1

    Private Sub 开(Optional ByVal PH As String = Nothing)
        ' A given file must open successfully before the screen with tag 17 is shown.
        If PH IsNot Nothing Then Assert.True(打开(PH))
        开画面(17)
        F = Forms.AF6数字信道1
    End Sub

    <Fact>
    Public Sub 编辑_侧栏改信道字节并同步表格()
        启动() : 开()
        ' All edits go to CHDI(0), the slot of the first grid row.
        Dim Z As Integer = CHDI(0)
        F.CB功率级别.SelectedIndex = 1
        ' Power index 1 puts 2 in the low two bits of byte 33, and grid column 4 shows
        ' LangStr(245).
        Assert.Equal(2, CH(Z, 33) And 3) : Assert.Equal(LangStr(245), F.DGV1(4, 0).Value)
        F.CB色码.SelectedIndex = 7
        Assert.Equal(7, CH(Z, 52) And 15) : Assert.Equal("7", F.DGV1(5, 0).Value)
        F.CB发射联系人.SelectedIndex = 0
        ' The transmit contact is the word at 48. Index 0 stores 0 and clears LBcall, while index
        ' 1 stores 1 and puts the contact name in column 7.
        Assert.Equal(0, DDint(CH, Z, 48)) : Assert.Equal("", F.LBcall.Text)
        F.CB发射联系人.SelectedIndex = 1
        Assert.Equal(1, DDint(CH, Z, 48)) : Assert.Equal(LangStr(118), F.LBcall.Text)
        Assert.Equal("Contact 1", F.DGV1(7, 0).Value)
        F.CB接收组列表.SelectedIndex = 0
        Assert.Equal(0, DDint(CH, Z, 50)) : Assert.Equal(LangNone, F.DGV1(8, 0).Value)
        F.CB扫描列表.SelectedIndex = 1
        ' A scan list in byte 58 is needed for CK自动开始扫描 to be enabled, and index 0 disables it
        ' again.
        Assert.Equal(1, CInt(CH(Z, 58))) : Assert.True(F.CK自动开始扫描.Enabled)
        Assert.Equal("Scan 1", F.DGV1(9, 0).Value)
        F.CB扫描列表.SelectedIndex = 0
        Assert.False(F.CK自动开始扫描.Enabled)
    End Sub

    <Fact>
    Public Sub 频率_写BCD与表格_同步与偏移复制()
        启动() : 开()
        Dim Z As Integer = CHDI(0)
        ' Byte 59 starts at &HC2 so the test can see sync clear its 0x02 bit, giving &HC0 together
        ' with CK脱网 disabled.
        CH(Z, 59) = &HC2
        F.CK频率同步.Checked = True
        Assert.False(F.BNcopyR.Enabled)
        F.UP发射频率.Value = 430.0125D
        ' 430.0125 MHz is 43001250 in 10 Hz units, stored lowest pair first as BCD 50 12 00 43.
        ' With sync on it goes to both 40 and 36.
        Assert.Equal({&H50, &H12, &H0, &H43}, 字节(Z, 40, 4))
        Assert.Equal({&H50, &H12, &H0, &H43}, 字节(Z, 36, 4))
        Assert.Equal(430.0125, F.DGV1(2, 0).Value)
        Assert.False(F.CK脱网.Enabled) : Assert.Equal(&HC0, CInt(CH(Z, 59)))
        F.CK频率同步.Checked = False
        ' Without sync, BNcopyR with an offset of 10 writes 440.0125 (50 12 00 44) at 40, shows it
        ' in column 3 and enables CK脱网.
        F.UP频率偏差.Value = 10D
        点(F, "BNcopyR")
        Assert.Equal({&H50, &H12, &H0, &H44}, 字节(Z, 40, 4))
        Assert.Equal(440.0125, F.DGV1(3, 0).Value)
        Assert.True(F.CK脱网.Enabled)
        F.UP频率偏差.Value = 70D
        点(F, "BNcopyT")
        ' An offset of 70 takes the result past 480 MHz, the top of the band, so 480 is stored:
        ' 48000000 becomes 00 00 00 48 at 36.
        Assert.Equal({&H0, &H0, &H0, &H48}, 字节(Z, 36, 4))
        Assert.Equal(480.0, F.UP接收频率.Value)
    End Sub

    '勾选框/下拉框/数值框各改其字节的位, 其他位保留
    <Theory>
    <InlineData("CK只接收", 1, 33, &H83, &HC3)>
    <InlineData("CK脱网", 1, 59, &HC1, &HC3)>
    <InlineData("CK单独工作", 1, 59, &HC3, &HCB)>
    <InlineData("CK自动开始扫描", 0, 59, &HCB, &HCA)>
    <InlineData("CK紧急呼叫指示", 1, 57, &H3, &H7)>
    <InlineData("CK紧急警报指示", 1, 57, &H6, &H5)>
    <InlineData("CK紧急警报回复", 1, 57, &H1, &H3)>
    <InlineData("CK加密", 0, 60, &H87, &H80)>
    <InlineData("CK随机密钥加密", 1, 60, &H81, &H87)>
    <InlineData("CK多密钥解密", 0, 60, &H85, &H81)>
    <InlineData("CK短消息确认", 1, 34, &H2, &H82)>
    <InlineData("CK直通双时隙", 1, 62, &HF0, &HF8)>
    <InlineData("CK个呼确认", 1, 52, &H21, &H25)>
    <InlineData("CB功率级别", 1, 33, &H47, &H46)>
    <InlineData("CB色码", 7, 52, &HA3, &HA7)>
    <InlineData("CB时隙", 1, 52, &H7, &H27)>
    <InlineData("CB发射允许条件", 2, 33, &HFF, &HEF)>
    <InlineData("CB短消息格式", 2, 34, &H81, &H82)>
    <InlineData("CB定时前导首选项", 1, 54, &HF0, &HF1)>
    <InlineData("CB超时禁发时间DP4", 5, 44, 12, 8)>
    <InlineData("CB紧急报警系统", 3, 56, 0, 3)>
    <InlineData("CB加密密钥", 0, 61, 0, 1)>
    <InlineData("UP预告警时间", 5, 45, 0, 5)>
    <InlineData("UP再按键时间", 30, 46, 0, 30)>
    Public Sub 编辑_控件只改其位(ByVal 名 As String, ByVal V As Integer, ByVal A As Integer, ByVal B0 As Integer, ByVal B1 As Integer)
        启动() : 开()
        ' Each data row gives a control, a value, a byte address, the byte before and the byte
        ' expected after. For example, CB发射允许条件 index 2 turns &HFF into &HEF, clearing only bit
        ' 0x10.
        Dim Z As Integer = CHDI(0)
        ' Controls are read by name as non-public instance properties of the form.
        Dim C As Control = F.GetType.GetProperty(名, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(F)
        ' The control is first moved to a value other than V under Forminit, so that setting V
        ' later is a real change that raises the change event. A CheckBox gets 1 - V, a ComboBox
        ' gets -1, and a NumericUpDown gets 0, which differs from every V in the data.
        Forminit = True : 设(C, If(TypeOf C Is CheckBox, 1 - V, If(TypeOf C Is ComboBox, -1, 0))) : Forminit = False
        ' B0 is written after that preset so the measured edit starts from known bits.
        CH(Z, A) = B0
        设(C, V)
        Assert.Equal(B1, CInt(CH(Z, A)))
    End Sub
    Private Sub 设(ByVal C As Control, ByVal V As Integer)
        If TypeOf C Is CheckBox Then CType(C, CheckBox).Checked = (V = 1)
        If TypeOf C Is ComboBox Then CType(C, ComboBox).SelectedIndex = V
        If TypeOf C Is NumericUpDown Then CType(C, NumericUpDown).Value = V
    End Sub

    <Fact>
    Public Sub 别名_侧栏与表格覆盖框Enter存入()
        启动() : 开()
        Dim Z As Integer = CHDI(0)
        F.TT信道别名.Text = "Ch A"
        按键(F, "TT信道别名_KeyPress", ChrW(13))
        ' Enter commits the name to CHname, to grid column 1 and to the grid's edit box TextBoxD.
        Assert.Equal("Ch A", CHname(Z)) : Assert.Equal("Ch A", F.DGV1(1, 0).Value) : Assert.Equal("Ch A", F.TextBoxD.Text)
        调用(F, "DGV1_CellClick", F.DGV1, New DataGridViewCellEventArgs(1, 0))
        Assert.True(F.TextBoxD.Visible)
        F.TextBoxD.Text = "Ch B"
        按键(F, "TextBoxD_KeyPress", ChrW(13))
        Assert.Equal("Ch B", CHname(Z)) : Assert.Equal("Ch B", F.DGV1(1, 0).Value) : Assert.Equal("Ch B", F.TT信道别名.Text)
        Assert.False(F.TextBoxD.Visible)
        Assert.Empty(消息)
    End Sub

    '空名还原不提示; 重名/过长提示 LangStr(502) 并还原
    <Theory>
    <InlineData("", 0)>
    <InlineData("Channel 1", 1)>
    <InlineData("12345678901234567", 1)>
    Public Sub 别名_坏名称拒绝并还原(ByVal 名 As String, ByVal N As Integer)
        启动() : 开()
        ' Whatever the rejection, storage, side field and grid all keep "DChannel 1". Seventeen
        ' characters exceeds the 16 allowed by NSname_CheckCH.
        F.TT信道别名.Text = 名
        按键(F, "TT信道别名_KeyPress", ChrW(13))
        Assert.Equal({"DChannel 1", "DChannel 1", "DChannel 1"}, {CHname(CHDI(0)), F.TT信道别名.Text, CStr(F.DGV1(1, 0).Value)})
        Assert.Equal(N, 消息.Count)
    End Sub

    <Fact>
    Public Sub 新增_加一信道到最后一列_随即删除删去新增者()
        启动() : 开()
        ' With only one channel, BNdel is disabled.
        Assert.False(F.BNdel.Enabled)
        点(F, "BNAdd")
        Assert.Equal(2, CHDn)
        Dim Z As Integer = CHDI(1)
        ' The new channel lands in slot 3 and stores its order number 2 at word 66 and its own
        ' slot 3 at word 70.
        Assert.Equal(3, Z) : Assert.Equal("DChannel 2", CHname(Z)) : Assert.Equal("DChannel 2", F.DGV1(1, 1).Value)
        Assert.Equal(2, DDint(CH, Z, 66)) : Assert.Equal(Z, DDint(CH, Z, 70))
        Assert.Equal("DChannel 2", F.TT信道别名.Text)
        Assert.Equal(2, F.CB信道编号.Items.Count)
        Assert.True(F.BNdel.Enabled)
        点(F, "BNdel")
        ' Deleting right after adding removes the new channel and leaves the first one unchanged.
        Assert.Equal(1, CHDn) : Assert.Equal("DChannel 1", CHname(CHDI(0))) : Assert.Equal("DChannel 1", F.DGV1(1, 0).Value)
    End Sub

    <Fact>
    Public Sub 新增_调试模式加N个以256为限_满后新增停用()
        启动("[Run]" & vbCrLf & "Debug = true" & vbCrLf)
        Try
            开()
            ' The Debug = true line makes BNaddn visible.
            Assert.True(F.BNaddn.Visible)
            点(F, "BNAdd")
            F.UPADDn.Value = 254
            关消息(True)
            ' With 2 channels and 254 more requested, the count stops at 255 without any prompt. A
            ' further BNAdd adds nothing and leaves BNAdd disabled.
            F.BNaddn.PerformClick()
            关消息(False)
            Assert.Empty(消息)
            Assert.Equal(255, CHDn)
            Assert.Equal(255, F.DGV1.Rows.Count)
            Assert.Equal("DChannel 255", CHname(CHDI(254)))
            点(F, "BNAdd")
            Assert.Equal(255, CHDn)
            Assert.False(F.BNAdd.Enabled)
            Assert.True(F.BNdel.Enabled)
        Finally
            ' TVDebug is shared state, so it is reset even when an assert fails, keeping debug
            ' mode out of later tests.
            Csetting.TVDebug = False
        End Try
    End Sub

    '资料档: 数字信道2 (槽3, 序号2); 信道1 在区域2 (唯一成员), 扫描列表1 (成员, 优先信道1/2, 指定回复信道), 告警1 跳转信道
    Private Function 两信道档(ByVal 名 As String) As String
        ' Starts from a new file. Slot 1's 72 bytes are copied with order 2 at 66 and slot 3 at
        ' 70, the layout checked in the add test, and written to section 08. The later writes set
        ' the zone, scan and alarm data described above.
        Dim PH As String = 新档(名)
        Dim R() As Byte = 字节(1, 0, 72)
        R(18) = &H32 : R(66) = 2 : R(70) = 3
        改字节(PH, "08", 160, R)
        改字节(PH, "07", 84, &H5A, 0, &H32, 0)
        改字节(PH, "07", 118, 1, 0, 1, 0)
        改字节(PH, "06", 48, &H3F, 1, 1, 0, 1, 0, 1, 0)
        改字节(PH, "06", 72, 4, 0, 0, 0, 1, 0, 2, 0, 3, 0)
        改字节(PH, "05", 50, 1, 0)
        Return PH
    End Function

    <Fact>
    Public Sub 删除_重编号并从区域扫描告警中移除()
        启动() : 开(两信道档("del.dat"))
        ' The file gives two channels and two zones.
        Assert.Equal(2, CHDn) : Assert.Equal(2, E0num)
        F.DGV1.CurrentCell = F.DGV1(0, 0)
        点(F, "BNdel")
        ' Deleting row 0 leaves only "DChannel 2", whose order word at 66 in slot 3 is renumbered
        ' to 1.
        Assert.Equal(1, CHDn) : Assert.Equal(1, F.DGV1.Rows.Count)
        Assert.Equal("DChannel 2", F.DGV1(1, 0).Value)
        Assert.Equal(1, DDint(CH, 3, 66))
        ' Zone 2, whose only member was the deleted channel, is removed and its name cleared.
        Assert.Equal(1, E0num) : Assert.Equal("Zone 1", E0Namebuf(E0P(0))) : Assert.Equal("", E0Namebuf(2))
        Assert.Equal({2}, Enumerable.Range(0, E0Mn(E0P(0))).Select(Function(I) E0M(E0P(0), I)))
        Dim S As Integer = E1P(0)
        Assert.Equal({0, 2, 3}, Enumerable.Range(0, E1Mn(S)).Select(Function(I) E1M(S, I)))
        ' In the scan list the words at 36 and 38 become FFFF, byte 32 becomes &H30 and byte 33
        ' becomes 0. The alarm word at 34 returns to 0.
        Assert.Equal(&HFFFF, DDint(Scan, S, 36)) : Assert.Equal(&HFFFF, DDint(Scan, S, 38))
        Assert.Equal(&H30, CInt(Scan(S, 32))) : Assert.Equal(0, CInt(Scan(S, 33)))
        Assert.Equal(0, DDint(DataEM, EMP(0), 34))
        ' With one channel left, BNdel is disabled and BNAdd is enabled.
        Assert.False(F.BNdel.Enabled) : Assert.True(F.BNAdd.Enabled)
    End Sub

    <Fact>
    Public Sub 删除_区域全空时以首个数字信道重建区域1()
        启动()
        Dim PH As String = 两信道档("del0.dat")
        改字节(PH, "07", 50, 1, 0, 1, 0)
        开(PH)
        F.DGV1.CurrentCell = F.DGV1(0, 0)
        点(F, "BNdel")
        ' With the zones left empty by the deletion, zone 1 is rebuilt at slot 1 holding slot 3,
        ' the first remaining digital channel, and the zone screen lists it.
        Assert.Equal(3, CHDI(0))
        Assert.Equal(1, E0num) : Assert.Equal(1, E0P(0)) : Assert.Equal("Zone 1", E0Namebuf(1))
        Assert.Equal(1, E0Mn(1)) : Assert.Equal(3, E0M(1, 0))
        Assert.Equal("DChannel 2", Forms.AFE0区域.DGVM(1, 0).Value)
    End Sub
End Class
