Module D_ReadE1
    Public Sub AFE1_ANAset()
        Dim C, N, I, J As Integer
        Dim k(100) As Integer '成员列号数组,TEMP
        Dim N1 As Integer '被成员表号有效的个数
        Dim M, F As Integer
        Dim B As Byte
        ' Compacts each listed scan list's member array, keeping only channels whose CH(M, 32) is
        ' 1. Slot 0 is always rewritten as 0 and the scan of old members starts at index 1, so
        ' whatever was in slot 0 is dropped. Example: E1Mn = 4 with members [x, 5, 7, 9] and CH(7,
        ' 32) = 0 gives k = [0, 5, 9] and E1Mn = 3.
        For J = 0 To E1num - 1
            C = E1P(J)
            N = E1Mn(C)
            N1 = 0
            k(N1) = 0
            N1 += 1
            For I = 1 To N - 1
                M = E1M(C, I)
                F = CH(M, 32)
                If F = 1 Then
                    k(N1) = M
                    N1 += 1
                End If
            Next
            ' The count and the array are rewritten only after the whole row has been filtered, so
            ' reads of E1M(C, I) above still see the old members.
            E1Mn(C) = N1
            For I = 0 To N1 - 1
                E1M(C, I) = k(I)
            Next
        Next
        ' A second pass over the same rows clears channel references in Scan that point at
        ' channels whose CH(I, 32) is 0. A cleared reference has 255 in both of its bytes.
        For J = 0 To E1num - 1
            C = E1P(J)
            '发声=0，信道=1,二发时间=2
            B = Scan(C, 33)
            ' In reply mode 1, an out-of-range or disabled designated channel clears bytes 34 and
            ' 35 and also drops the mode back to 0.
            If B = 1 Then
                I = DDint(Scan, C, 34)
                If I > 256 OrElse CH(I, 32) = 0 Then
                    Scan(C, 34) = 255
                    Scan(C, 35) = 255
                    Scan(C, 33) = 0
                End If
            End If
            ' This re-check of byte 34 runs whatever the reply mode is. Values &HFFFF and 0 are
            ' skipped, so a slot that was just cleared is left alone.
            I = DDint(Scan, C, 34)
            If I <> &HFFFF And I <> 0 Then
                If CH(I, 32) = 0 Then
                    Scan(C, 34) = 255
                    Scan(C, 35) = 255
                End If
            End If
            I = DDint(Scan, C, 36)
            If I <> &HFFFF And I <> 0 Then
                If CH(I, 32) = 0 Then
                    Scan(C, 36) = 255
                    Scan(C, 37) = 255
                    ' AND 252 clears bits 0 and 1 of flag byte 32 together with the first priority
                    ' channel at 36.
                    Scan(C, 32) = Scan(C, 32) And 252
                End If
            End If
            I = DDint(Scan, C, 38)
            If I <> &HFFFF And I <> 0 Then
                If CH(I, 32) = 0 Then
                    Scan(C, 38) = 255
                    Scan(C, 39) = 255
                    ' AND 243 clears bits 2 and 3 of flag byte 32 together with the second
                    ' priority channel at 38.
                    Scan(C, 32) = Scan(C, 32) And 243
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Parses up to 200 records of 40 bytes from WW04, starting at byte 16. On a rule failure the
    ''' reason goes into Runng and the function returns False. Entries parsed before the failure
    ''' stay in the arrays.
    ''' </summary>
    Public Function DataTo成员数组E4() As Boolean
        Runng = ""
        E4num = 0
        EindexClear(E4P, E4z, 200)
        Dim J, I, M, N As Integer
        Dim EE As Integer = 0
        Dim quanhu As Integer = 0
        Try
            For N = 0 To 199
                ' Example: record N = 3 starts at 16 + 3 * 40 = 136, so its type byte is at 172
                ' and its end-marker word is at 174.
                P = 16 + N * 40
                I = N + 1 '偏移列号
                J = Dint(WW04, P + 38)
                M = WW04(P + 36)
                ' The first record whose word at +38 is 0 or 65535 ends the list, so valid records
                ' must be contiguous.
                If J = 65535 Or J = 0 Then Exit For
                If M > 2 Then
                    Runng = "类型异常:" & "第" & I & "列 =" & M
                    Return False
                End If
                If M = 2 Then quanhu += 1
                ' Only one record of type 2 is allowed. A second one fails with the column number
                ' of that second record.
                If quanhu > 1 Then
                    Runng = "全呼笔数重复:" & "第" & I & "列 "
                    Return False
                End If
                E4Namebuf(I) = DDtoUniName(WW04, P, 16)
                E4P(N) = I
                E4z(I) = 1
                'ID有效性检查
                J = IDSSS(WW04, P + 32)
                ' Name, E4P and E4z have already been set for this column, so a failed ID check
                ' leaves them filled while E4num does not count it.
                If J = 0 Then
                    Runng = "ID >16776415:" & "第" & I & "列 "
                    Return False

                End If
                E4TY(I) = M
                E4num += 1
            Next
        Catch ex As Exception
            EE += 1
        End Try
        If EE > 0 Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Loads up to 32 scan-list records of 90 bytes from WW06, starting at byte 16. Each record
    ''' holds a name, a member count at +56, member words from +58, and settings bytes 32 to 53.
    ''' </summary>
    Public Function DataTo成员数组E1() As Boolean
        Dim J, I, K As Integer
        E1num = 0
        EindexClear(E1P, E1z, 32)
        Dim EE As Integer = 0 '出错计数器0=没有出错
        For N = 0 To 31
            ' Example: N = 2 gives P = 196, so the member count is read at 252 and the first
            ' member at 254.
            P = 16 + N * 90
            I = N + 1 '偏移列号
            K = Dint(WW06, P + 56)
            If K = 0 Or K = 65535 Then Exit For
            E1Namebuf(I) = DDtoUniName(WW06, P, 16)
            E1P(N) = I
            E1z(I) = 1 '一行有效
            Try
                For M = 0 To K - 1
                    J = Dint(WW06, P + 58 + M * 2)
                    ' Any member value above 256 aborts the whole load with False. The name and
                    ' E1P for this row are already written by then.
                    If J > 256 Then
                        EE += 1
                        Return False '报错1=成员信道号出错
                    End If
                    E1M(I, M) = J
                Next
            Catch ex As Exception
                EE += 1
            End Try
            If EE > 0 Then Return False
            E1Mn(I) = K '写入成员数
            E1num += 1
            ' Scan columns use the same numbers as the record offsets, so Scan(I, 44) holds record
            ' byte P + 44, which later code reads as flags.
            For J = 32 To 53 '32-53
                Scan(I, J) = WW06(P + J)
            Next
        Next
        If EE > 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Copies each record of D into row Z of DD, where Z is the column number stored inside the
    ''' record. It then builds ExP in the order given by the byte at J排序号. 列表数 is only incremented
    ''' here, so the caller must reset it.
    ''' </summary>
    Public Sub DatatoDDE1(ByVal D() As Byte, ByVal DD(,) As Byte, ByVal 最大列数 As Integer, ByVal 起始位 As Integer, ByVal 每列字节数 As Integer, ByVal P列号 As Integer, ByVal 列号字节数 As Integer, ByRef 列表数 As Integer, ByVal 列号名称 As String, ByVal 别名() As String, ByVal ExP() As Integer, ByVal ExZ() As Integer, ByVal J排序号 As Integer)
        Dim Z As Object '列号
        Dim T, I As Integer
        Dim Y As Integer '没有排序前的列号
        Dim J7(100) As Integer
        Dim X As Integer
        Dim N As Integer = 最大列数
        '排序前的第0列开始内容清零
        For I = 1 To N
            ' The loop starts at 1, so J7(0) keeps its previous value; the mapping below only
            ' reads J7 from index 1.
            J7(I) = 0
        Next
        For M = 0 To 最大列数 - 1 '每个ID，有效为止
            P = 起始位 + M * 每列字节数
            Select Case 列号字节数
                Case 1
                    Z = D(P + P列号)
                Case 2
                    Z = Dint(D, P + P列号)
                Case Else
                    Z = Dint(D, P + P列号)
            End Select
            ' 0 and 65535 mark an empty record and are skipped rather than ending the loop. With a
            ' one-byte column number, 255 is treated as empty as well.
            If Z = 65535 Or Z = 0 Then Continue For
            If 列号字节数 = 1 And Z = 255 Then Continue For
            ' A column number outside 1 to 最大列数 stops the whole import: Runcode is set False, a
            ' message is logged, and the records copied so far remain.
            If Z < 1 Or Z > 最大列数 Then
                Runcode = False
                DSTFF(LogonLoad, False, (列号名称 & "列号出界,当前列号") & Z, 0)
                Exit Sub
            End If
            For T = 0 To 每列字节数 - 1
                DD(Z, T) = D(P + T)
            Next
            别名(Z) = DDtoUniName(D, P + 0, 16)
            ' The sort byte is taken from the copied row, and J7 maps sort position to column.
            ' Example: column 3 with sort byte 1 gives J7(1) = 3, which then becomes ExP(0) = 3.
            Y = DD(Z, J排序号)
            J7(Y) = Z '排序前列号
            ExZ(Z) = 1
            列表数 += 1
        Next
        For X = 0 To 最大列数 - 1
            I = J7(X + 1)
            ' Positions with no record leave ExP unchanged, so stale entries survive unless the
            ' caller clears ExP first.
            If I > 0 Then
                ExP(X) = I
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the scan-list grid (on the first call only), the member grid, the free-channel
    ''' grid, the detail controls and the button states for the list at position 列号. Forminit stays
    ''' True across the refresh. The result is Runcode, which this function does not set.
    ''' </summary>
    Public Function AFE1setup1(ByVal 建列表 As Boolean, ByVal 列号 As Integer) As Boolean
        With AFE1扫描
            If 建列表 = True Then '第一次
                DGV更新(.DGV, E1Namebuf, E1num, "", 1, 列号, E1P)
            End If
            Forminit = True
            更新DGME1(E1P(列号), E1M, E1Mn, E1UU, .DGVM, CHname, CHP, E1Mp)
            更新DGUE1(.DGVU, CHname, E1DGVUnn, E1UU, E1UP, CHP)
            Try
                ' The free-channel grid may have no rows, in which case selecting row 0 throws;
                ' that exception is ignored.
                .DGVU.Rows(0).Cells(0).Selected = True
            Catch ex As Exception
            End Try
            E1参数初始化(列号)
            E1BN控件状态更新()
            Forminit = False
            Return Runcode
        End With
    End Function
    Public Sub E1BN控件状态更新()
        Dim I, J As Integer
        With AFE1扫描
            I = .DGVM.Rows.Count
            J = .DGVU.Rows.Count
            Try
                ' With no current cell, CurrentCell is Nothing and the lookup throws, so the row
                ' falls back to 0.
                E1DGM = .DGVM.CurrentCell.RowIndex
            Catch ex As Exception
                E1DGM = 0
            End Try
            BNUpDownMove(E1DGM, I, .BNUP, .BNDown, .BNMove)
            BNAddDel_Enable(E1num, 32, .BNAdd, .BNdel)
            ' Insert is blocked when no free channel is listed or when the member grid already has
            ' 16 rows.
            If J = 0 Or I = 16 Then
                .BNIns.Enabled = False
                If E1DGM > 0 Then .BNMove.Focus()
            Else
                .BNIns.Enabled = True
                .BNIns.Focus()
            End If
        End With
    End Sub
    Public Sub BNAddDel_Enable(ByVal N As Integer, ByVal Nmax As Integer, ByVal BNAdd As Button, ByVal BNDel As Button) '控件状态标价
        ' 0 or 1 lists disable delete, and Nmax lists disable add. Because Case 1, 0 is tested
        ' first, an Nmax of 0 or 1 never reaches the Nmax branch.
        Select Case N
            Case 1, 0
                BNAdd.Enabled = True
                BNDel.Enabled = False
            Case Nmax
                BNAdd.Enabled = False
                BNDel.Enabled = True
            Case Else
                BNAdd.Enabled = True
                BNDel.Enabled = True
        End Select
    End Sub
    Public Sub BNUpDownMove(ByVal J As Integer, ByVal N As Integer, ByVal BNUP As Button, ByVal BNDown As Button, ByVal BNmove As Button) '控件状态标价
        Select Case J
            ' Row 0 disables all three buttons. Other rows let BNsameFalse decide up and down,
            ' against limits 1 and N - 1.
            Case 0
                BNUP.Enabled = False
                BNDown.Enabled = False
                BNmove.Enabled = False
            Case Else
                BNUP.Enabled = BNsameFalse(J, 1)
                BNDown.Enabled = BNsameFalse(J, N - 1)
                BNmove.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' Clears UU, fills DGM with one row per member of list Z, and marks every non-zero member
    ''' channel as used in UU. It then rebuilds the free-channel list through E1UP更新P4. Names and
    ''' the saved selection come from CHname and E1Mp.
    ''' </summary>
    Public Sub 更新DGME1(ByVal Z As Integer, ByVal MM(,) As Integer, ByVal MMn() As Integer, ByVal UU() As Integer, ByVal DGM As DataGridView, ByVal Name() As String, ByVal CxP() As Integer, ByVal PPP() As Integer)
        Dim N, I, J1 As Integer
        Dclear(UU)
        N = MMn(Z)
        Forminit = True
        With DGM
            DGM.Rows.Clear()
            If N = 0 Then
                ' An empty list is shown as a single 0 member, and MMn(Z) is raised to 1 to match.
                MMn(Z) = 1
                DGM.Rows.Add(1)
                .Rows(0).Cells(0).Value = 1
                .Rows(0).Cells(1).Value = LangStr(361)
            Else
                For I = 0 To N - 1
                    DGM.Rows.Add(1)
                    DGM.Rows(I).Cells(0).Value = I + 1
                    J1 = MM(Z, I)
                    If J1 = 0 Then
                        DGM.Rows(I).Cells(1).Value = LangStr(361)
                    Else
                        DGM.Rows(I).Cells(1).Value = CHname(J1)
                        UU(J1) = 1 '成员被占标志
                    End If
                Next
                Try
                    J1 = E1Mp(Z)
                    ' The saved row E1Mp(Z) is used only while it is below N. Otherwise row 0 is
                    ' selected and the saved row is reset to 0.
                    If J1 < N Then
                        DGM.Rows(J1).Cells(0).Selected = True
                    Else
                        DGM.Rows(0).Cells(0).Selected = True
                        E1Mp(Z) = 0
                    End If
                Catch ex As Exception
                End Try
            End If
        End With
        E1UP更新P4()
        Forminit = False
    End Sub
    ''' <summary>
    ''' Builds E1UP from channels not marked in E1UU. Digital channels come first, and only when
    ''' WW02(92) is 2; analog channels follow. Example: CHDI = [3, 5], CHAI = [7] and E1UU(5) = 1
    ''' give E1UP = [3, 7] and E1DGVUnn = 2.
    ''' </summary>
    Public Sub E1UP更新P4()
        Dim I, J As Integer
        Dim N1 As Integer = 0
        Dclear(E1UP)
        If WW02(92) = 2 Then '数字功能
            If CHDn > 0 Then
                For I = 0 To CHDn - 1
                    J = CHDI(I)
                    If E1UU(J) = 1 Then Continue For
                    E1UP(N1) = J
                    N1 += 1
                Next
            End If
        End If
        If CHAn > 0 Then
            For I = 0 To CHAn - 1
                J = CHAI(I)
                If E1UU(J) = 1 Then Continue For
                E1UP(N1) = J
                N1 += 1
            Next
        End If
        E1DGVUnn = N1
    End Sub
    ''' <summary>
    ''' Lists NAME(UP(K)) for the first N entries of UP. N = 0 leaves the grid empty.
    ''' </summary>
    Public Sub 更新DGUE1(ByVal DGU As DataGridView, ByVal NAME() As String, ByVal N As Integer, ByVal UU() As Integer, ByRef UP() As Integer, ByVal II() As Integer)
        Dim K As Integer
        Forminit = True
        With DGU
            DGU.Rows.Clear()
            If N = 0 Then
            Else
                For K = 0 To N - 1
                    .Rows.Add(1)
                    .Rows(K).Cells(0).Value = NAME(UP(K))
                Next
                .RefreshEdit()
            End If
        End With
        Forminit = False
    End Sub
    Public Sub 更新CB指定信道()
        '在建列表中使用，不用刷新
        Dim KKN As Integer = 0
        Forminit = True
        With AFE1扫描
            .CB指定信道.Items.Clear()
            Select Case ModelType
                ' For models 9 and 19, digital channels are added only while the digital-function
                ' checkbox is ticked. Other models always add digital channels before analog ones.
                Case 9, 19
                    If AF2A.CK数字功能.Checked Then
                        For K = 0 To CHDn - 1
                            .CB指定信道.Items.Add(CHname(CHDI(K)))
                            KP指定信道(KKN) = CHDI(K)
                            KKN += 1
                        Next
                        For K = 0 To CHAn - 1
                            .CB指定信道.Items.Add(CHname(CHAI(K)))
                            KP指定信道(KKN) = CHAI(K)
                            KKN += 1
                        Next
                    Else
                        For K = 0 To CHAn - 1
                            .CB指定信道.Items.Add(CHname(CHAI(K)))
                            KP指定信道(KKN) = CHAI(K)
                            KKN += 1
                        Next
                    End If
                    KP指定信道n = KKN
                Case Else
                    For K = 0 To CHDn - 1
                        .CB指定信道.Items.Add(CHname(CHDI(K)))
                        KP指定信道(KKN) = CHDI(K)
                        KKN += 1
                    Next
                    If CHAn > 0 Then
                        For K = 0 To CHAn - 1
                            .CB指定信道.Items.Add(CHname(CHAI(K)))
                            KP指定信道(KKN) = CHAI(K)
                            KKN += 1
                        Next
                    End If
                    KP指定信道n = KKN
            End Select
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' Returns the index of the first item whose text equals the name of channel CHP(J), or -1 if
    ''' there is none. Items are compared as late-bound objects.
    ''' </summary>
    Public Function E1优先信道check(ByVal ob As Object, ByVal J As Integer) As Integer
        Dim Namebuf As String
        Dim M As Object
        Namebuf = CHname(CHP(J))
        For N = 0 To ob.items.count - 1
            M = ob.items.item(N)
            If M = Namebuf Then Return N
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Reads the channel word at column P of row Z and turns it into text. 0 gives LangStr(361) and
    ''' 65535 gives LangNone. Values above 256, and lookups that throw, are shown as LangNone and
    ''' written back as &amp;HFFFF. Forminit is set True and left that way.
    ''' </summary>
    Public Function 优先信道Get(ByVal P As Integer, ByVal Z As Integer) As String
        Dim ZN As Integer
        Forminit = True
        ZN = DDint(Scan, Z, P)
        Select Case ZN
            Case 0 : 优先信道Get = LangStr(361)
            Case 65535 : 优先信道Get = LangNone
            Case Is > 256 : 优先信道Get = ""
            Case Else
                Try
                    优先信道Get = CHname(ZN)
                Catch ex As Exception
                    优先信道Get = ""
                End Try
        End Select
        If 优先信道Get = "" Then
            优先信道Get = LangNone
            IntToDD(Scan, Z, P, &HFFFF)
        End If
    End Function
    ''' <summary>
    ''' Loads the controls for the scan list at position 列号 from its Scan row. Out-of-range stored
    ''' values are corrected in Scan as well as on screen.
    ''' </summary>
    Public Sub E1参数初始化(ByVal 列号 As Integer)
        Dim I As Integer
        Dim K As Integer
        Dim B As Byte
        Dim Z As Integer
        Z = E1P(列号)
        With AFE1扫描
            B = Scan(Z, 44)
            ' Flag byte 44: bit 2 is talk-back, bit 32 is nuisance delete and bit 128 is the scan
            ' LED.
            .CKTalkBack.Checked = VBL(B And 2)
            .CKNuisanceDelete.Checked = VBL(B And 32)
            .CKScanLED.Checked = VBL(B And 128)
            Forminit = True
            .LBPCH1.Text = 优先信道Get(36, Z)
            .LBPCH2.Text = 优先信道Get(38, Z)
            '回复信道
            Forminit = True
            ' The reply mode is byte 33, passed to DDCheck with the bounds 0 and 2.
            I = DDCheck(Scan, Z, 33, 0, 2, 0, "回复信道 " & I)
            .CB回复信道.SelectedIndex = I
            Dim L1 As Boolean = True
            Select Case I
                Case 1 '发定信道
                    K = DDint(Scan, Z, 34)
                    ' The stored channel is matched by number against KP指定信道, not by position. A
                    ' channel that is no longer listed sends the mode back to 0.
                    If K <> 65535 Then
                        更新CB指定信道()
                        Dim N As Integer = -1
                        For I = 0 To .CB指定信道.Items.Count - 1
                            If K = KP指定信道(I) Then
                                N = I : Exit For
                            End If
                        Next
                        Try
                            If N > -1 Then
                                .CB指定信道.SelectedIndex = N '指定信道排序号
                                CB指定信道_Enable(True)
                                L1 = True
                            Else
                                L1 = False
                            End If
                        Catch ex As Exception
                        End Try
                    Else
                        L1 = False
                    End If
                    If L1 = False Then
                        Forminit = True
                        .CB回复信道.SelectedIndex = 0
                        Forminit = False
                    End If
                Case Else
                    L1 = False
            End Select
            ' Whenever no designated channel is in use, bytes 34 and 35 are cleared and the combo
            ' is disabled, so the stored data matches the screen.
            If L1 = False Then
                Scan(Z, 34) = 255
                Scan(Z, 35) = 255
                CB指定信道_Enable(False)
            End If
            Forminit = False
            B = Scan(Z, 42)
            ' Hang time is clamped to 1 to 20 and shown at index B - 1. Example: a stored 0
            ' becomes 1, which is index 0.
            If B = 0 Then B = 1
            If B > 20 Then B = 20
            Scan(Z, 42) = B
            .CBHangTime.SelectedIndex = B - 1 '保持时间
            B = Scan(Z, 40)
            ' Sweep time is clamped to 2 to 30 and shown at index B - 2. Example: 45 becomes 30,
            ' which is index 28.
            If B < 2 Then B = 2
            If B > 30 Then B = 30
            Scan(Z, 40) = B
            .CBSweepTimers.SelectedIndex = B - 2
        End With
    End Sub
    ''' <summary>
    ''' Lists each K from 1 to N whose UU(K) is 0, and records K in UP for each row so that a row
    ''' can be mapped back. The row whose name equals Mname is selected. UP is filled with -1 first,
    ''' so unused slots read as -1.
    ''' </summary>
    Public Sub 更新DGU1(ByVal DGU As DataGridView, ByVal NAME() As String, ByVal N As Integer, ByVal UU() As Integer, ByRef UP() As Integer, ByVal II() As Integer, ByVal Mname As String)
        Dim N1 As Integer
        Dim s1 As String
        Dim I As Integer, K1 As Integer
        '按照UU刷新UP
        For I = 0 To UBound(UP)
            UP(I) = -1
        Next
        Forminit = True
        N1 = -1
        I = 0 : K1 = -1
        With DGU
            DGU.Rows.Clear()
            If N = 0 Then
            Else
                For K = 1 To N
                    If UU(K) = 0 Then
                        K1 += 1
                        .Rows.Add(1)
                        s1 = NAME(II(K))
                        .Rows(I).Cells(0).Value = s1
                        If s1 = Mname Then
                            N1 = K1
                        End If
                        UP(I) = K
                        I += 1
                    End If
                Next
                Try
                    If N1 <> -1 Then .Rows(N1).Cells(0).Selected = True
                Catch ex As Exception
                End Try
                DGU.RefreshEdit()
            End If
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' True when another listed contact of the same type already uses ID. IDs of different types
    ''' may repeat.
    ''' </summary>
    Public Function E4ID_重复检查(ByVal ID As Integer, ByVal TY As Integer) As Boolean
        Dim Z As Integer
        For I = 0 To E4num - 1
            Z = E4P(I)
            If E4TY(Z) = TY Then
                If E4ID(Z) = ID Then Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Returns the smallest ID from 1 to 200 not yet used by a contact of type TY. When all 200 are
    ''' taken it returns 16776415, the same number named in the load-time ID error.
    ''' </summary>
    Public Function E4id_Check(ByVal TY As Integer) As Integer
        Dim Z, N As Integer
        Dim L1 As Boolean
        For N = 1 To 200
            L1 = True
            For I = 0 To E4num - 1
                Z = E4P(I)
                If E4TY(Z) = TY Then
                    If E4ID(Z) = N Then
                        L1 = False : Exit For
                    End If
                End If
            Next
            If L1 = True Then
                Return N
            End If
        Next
        Return 16776415
    End Function
    ''' <summary>
    ''' True if any listed contact already has type 2. The loader allows at most one such contact.
    ''' </summary>
    Public Function E4ID_检查全呼() As Boolean
        Dim Z As Integer
        With AFE4联系人
            .DGV.Refresh()
            For I = 0 To E4num - 1
                Z = E4P(I)
                If E4TY(Z) = 2 Then Return True
            Next
        End With
        Return False
    End Function
    ''' <summary>
    ''' Disabling also clears the selection. Errors from the form's controls are ignored.
    ''' </summary>
    Public Sub CB指定信道_Enable(ByVal bl As Boolean)
        With AFE1扫描
            Try
                .CB指定信道.Enabled = bl
                .LBDesignatedChannel.Enabled = bl
                If bl = False Then
                    .CB指定信道.SelectedIndex = -1
                End If
            Catch ex As Exception
            End Try
        End With
    End Sub
End Module
