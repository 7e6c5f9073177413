Imports Valredex.Adim
Module DCHD数字信道
    Function AF6DGV1_INIT() As Object
        Forminit = True
        FreqBandSelect()
        With AF6数字信道1
            .DGV1.Rows.Clear()
            .CB信道编号.Items.Clear()
            ' 没有数字信道时表格为空, 编辑面板禁止
            If CHDn = 0 Then
                .Panel2.Enabled = False
            Else
                .Panel2.Enabled = True
                ' 表格第n行 = 信道CHDI(n)
                For n = 0 To CHDn - 1
                    AF6DGV1_add1(n, CHDI(n))
                Next
                .DGV1.Refresh()
            End If
        End With
        Forminit = False
        Return True
    End Function
    ''' <summary>
    ''' Adds grid row L for channel slot Z. Rows must be added from 0 upward. The contact, receive
    ''' group and scan columns take their text from the side combo boxes, so those lists are filled
    ''' first (Group_ListINIT, RxGroup_ListINIT, DScan_listINIT).
    ''' </summary>
    Sub AF6DGV1_add1(ByVal L As Integer, ByVal Z As Integer)
        Forminit = True
        Dim B As Byte
        With AF6数字信道1
            .CB信道编号.Items.Add(L + 1)
            .DGV1.Rows.Add(1)
            .DGV1.Item(0, L).Value = L + 1
            .DGV1.Item(1, L).Value = CHname(Z)
            Try
                .DGV1.Item(2, L).Value = CHFreqMHz(Z, 36)
                .DGV1.Item(3, L).Value = CHFreqMHz(Z, 40)
            Catch ex As Exception
            End Try
            B = CH(Z, 33)
            ' 功率: byte 33 bit 1, as CB功率级别SC stores it
            .DGV1.Item(4, L).Value = 功率表((B And 2) \ 2)
            If (B And &H40) > 0 Then
                .DGV1.Item(10, L).Value = LangStr(513)
            Else
                .DGV1.Item(10, L).Value = LangStr(514)
            End If
            B = CH(Z, 52)
            ' 色码 low nibble, 时隙 bit 5
            .DGV1.Item(5, L).Value = (B And 15).ToString
            .DGV1.Item(6, L).Value = CBtext(.CB时隙, (B And &H20) \ 32)
            .DGV1.Item(7, L).Value = CBtext(.CB发射联系人, DDint(CH, Z, 48))
            .DGV1.Item(8, L).Value = CBtext(.CB接收组列表, DDint(CH, Z, 50))
            .DGV1.Item(9, L).Value = CBtext(.CB扫描列表, CH(Z, 58))
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' Item K of the list, LangNone when the list has no item K. Item 0 of the contact, group and
    ''' scan lists is LangNone itself.
    ''' </summary>
    Private Function CBtext(ByVal CB As ComboBox, ByVal K As Integer) As String
        If K < CB.Items.Count Then Return CB.Items(K)
        Return LangNone
    End Function
    Private Sub CB选中(ByVal CB As ComboBox, ByVal K As Integer)
        If K < CB.Items.Count Then CB.SelectedIndex = K Else CB.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Shows channel CHDI(L) in the side controls. Each control reads the bits its handler in
    ''' AF6数字信道1 writes; nothing is written back.
    ''' </summary>
    Function AF6CHDsetup(ByVal L As Integer) As Boolean
        Dim Z As Integer = CHDI(L)
        Dim B As Byte
        Dim K As Integer
        If CHDn = 0 Then Return True
        Forminit = True
        With AF6数字信道1
            If .CB信道编号.Items.Count > L Then .CB信道编号.SelectedIndex = L
            .LBCHno.Text = CStr(L + 1)
            .TT信道别名.Text = CHname(Z)
            Try
                .DGV1.CurrentCell = .DGV1.Item(0, L)
            Catch ex As Exception
            End Try
            Forminit = True
            Try
                .UP接收频率.Value = CHFreqMHz(Z, 36)
                .UP发射频率.Value = CHFreqMHz(Z, 40)
            Catch ex As Exception
            End Try
            B = CH(Z, 59)
            ' 脱网: byte 59 bit 1, only with split frequencies (脱网Check)
            If .UP发射频率.Value = .UP接收频率.Value Then
                .CK脱网.Enabled = False
                .CK脱网.Checked = False
            Else
                .CK脱网.Enabled = True
                .CK脱网.Checked = VBL(B And 2)
            End If
            .CK自动开始扫描.Checked = VBL(B And 1)
            .CK单独工作.Checked = VBL(B And 8)
            B = CH(Z, 33)
            .CK只接收.Checked = VBL(B And &H40)
            DRXonly_set(Not .CK只接收.Checked)
            ' 发射允许条件 bits 4-5, 0..2
            K = (B And &H30) \ 16
            If K > 2 Then K = 0
            .CB发射允许条件.SelectedIndex = K
            .CB功率级别.SelectedIndex = (B And 2) \ 2
            B = CH(Z, 52)
            .CB色码.SelectedIndex = B And 15
            .CB时隙.SelectedIndex = (B And &H20) \ 32
            .CK个呼确认.Checked = VBL(B And 4)
            '发射联系人
            K = DDint(CH, Z, 48)
            CB选中(.CB发射联系人, K)
            If K = 0 Or K > E4num Then
                .LBcall.Text = ""
            Else
                LBcallTY = E4TY(E4P(K - 1))
                .LBcall.Text = LangStr(117 + LBcallTY)
            End If
            CB选中(.CB接收组列表, DDint(CH, Z, 50))
            K = CH(Z, 58)
            CB选中(.CB扫描列表, K)
            .CK自动开始扫描.Enabled = VBL(K)
            '紧急
            B = CH(Z, 57)
            .CK紧急呼叫指示.Checked = VBL(B And 4)
            .CK紧急警报指示.Checked = VBL(B And 1)
            .CK紧急警报回复.Checked = VBL(B And 2)
            .CK紧急警报回复.Enabled = .CK紧急警报指示.Checked
            .CB紧急报警系统.SelectedIndex = Z_show.DDCheck(CH, Z, 56, 0, 16, 0, "紧急报警系统")
            '加密: byte 60 bits 0-2, key byte 61 (index + 1 without WorkENC)
            B = CH(Z, 60)
            .CK加密.Checked = VBL(B And 1)
            AF6加密enable(.CK加密.Checked)
            .CK随机密钥加密.Checked = VBL(B And 2)
            .CK多密钥解密.Checked = VBL(B And 4)
            K = CH(Z, 61)
            If Not WorkENC Then K = K - 1
            If .CK加密.Checked And K >= 0 Then CB选中(.CB加密密钥, K)
            'TOT byte 44 = index + 3
            .CB超时禁发时间DP4.SelectedIndex = Z_show.DDCheck(CH, Z, 44, 3, 36, 12, "超时禁发时间") - 3
            .UP预告警时间.Value = Z_show.DDCheck(CH, Z, 45, 0, 10, 0, "TOT预告警")
            .UP再按键时间.Value = Z_show.DDCheck(CH, Z, 46, 0, 60, 0, "TOT再按键")
            B = CH(Z, 34)
            K = B And 3
            If K > 2 Then K = 0
            .CB短消息格式.SelectedIndex = K
            .CK短消息确认.Checked = VBL(B And &H80)
            .CK直通双时隙.Checked = VBL(CH(Z, 62) And 8)
            K = CH(Z, 54) And 3
            If K > 2 Then K = 0
            .CB定时前导首选项.SelectedIndex = K
            ' As after loading: frequencies and power stay locked
            .UP接收频率.Enabled = False
            .UP发射频率.Enabled = False
            .CB功率级别.Enabled = False
        End With
        Forminit = False
        Return True
    End Function
    ''' <summary>
    ''' Renumbers the channel-number list after an add or delete and keeps the current row.
    ''' </summary>
    Sub CHnum_Recount()
        Forminit = True
        With AF6数字信道1
            Z_show.CHNo_init(.CB信道编号, CHDn, DGV1RI)
            .LBCHno.Text = CStr(DGV1RI + 1)
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' Removes channel slot ch from the members of every list in EP(0..En-1). The other members
    ''' keep their order; a list may be left with no members (the caller handles that).
    ''' </summary>
    Sub 移除成员(ByVal EP() As Integer, ByVal En As Integer, ByVal M(,) As Integer, ByVal Mn() As Integer, ByVal ch As Integer)
        Dim Z, K As Integer
        For n = 0 To En - 1
            Z = EP(n)
            K = 0
            For X = 0 To Mn(Z) - 1
                If M(Z, X) <> ch Then
                    M(Z, K) = M(Z, X)
                    K = K + 1
                End If
            Next
            Mn(Z) = K
        Next
    End Sub
    Sub E7enc_CKenable(ByVal BL As Boolean)
        With AF6数字信道1
            .CK随机密钥加密.Enabled = BL
            .CK多密钥解密.Enabled = BL
        End With
    End Sub
    ''' <summary>
    ''' Debug list: one line per digital channel, row number, slot and its 72 bytes in hex.
    ''' </summary>
    Sub DCHListbox1刷新()
        Dim D(71) As Byte
        Dim Z As Integer
        With AF6数字信道1
            .ListBox1.Items.Clear()
            For n = 0 To CHDn - 1
                Z = CHDI(n)
                For k = 0 To 71
                    D(k) = CH(Z, k)
                Next
                .ListBox1.Items.Add((n + 1) & ":" & Z & " " & Array_string(D, 0, 71))
            Next
        End With
    End Sub
    ''' <summary>
    ''' Fills the transmit contact lists (LangNone, then contacts in E4P order). BL also selects the
    ''' current channel's contact again.
    ''' </summary>
    Sub Group_ListINIT(ByVal BL As Boolean)
        Forminit = True
        With AF6数字信道1
            Runcode = ZZ.ComboBox刷新1(.CB发射联系人, LangNone, E4P, E4Namebuf, E4num)
            Runcode = ZZ.ListBox刷新1(.LTTxContact, LangNone, E4P, E4Namebuf, E4num)
            If BL Then CB选中(.CB发射联系人, DDint(CH, CHDI(DGV1RI), 48))
        End With
        Forminit = False
    End Sub
    Sub DScan_listINIT(ByVal BL As Boolean)
        Forminit = True
        With AF6数字信道1
            Runcode = ZZ.ComboBox刷新1(.CB扫描列表, LangNone, E1P, E1Namebuf, E1num)
            Runcode = ZZ.ListBox刷新1(.LTScan, LangNone, E1P, E1Namebuf, E1num)
            If BL Then CB选中(.CB扫描列表, CH(CHDI(DGV1RI), 58))
        End With
        Forminit = False
    End Sub
    Sub RxGroup_ListINIT(ByVal BL As Boolean)
        Forminit = True
        With AF6数字信道1
            Runcode = ZZ.ComboBox刷新1(.CB接收组列表, LangNone, E5P, E5Namebuf, E5num)
            Runcode = ZZ.ListBox刷新1(.LTRxGroup, LangNone, E5P, E5Namebuf, E5num)
            If BL Then CB选中(.CB接收组列表, DDint(CH, CHDI(DGV1RI), 50))
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' BL is the inverse of receive-only: False disables the transmit group and the offset
    ''' controls, as RXONLY_SET does for AFCA.
    ''' </summary>
    Sub DRXonly_set(ByVal BL As Boolean)
        With AF6数字信道1
            .GB发射.Enabled = BL
            .LB偏移.Enabled = BL
            .CK频率同步.Enabled = BL
            .BNcopyR.Enabled = BL
            .BNcopyT.Enabled = BL
            .UP频率偏差.Enabled = BL
        End With
    End Sub
    Sub TT_DClick(ByVal TT As TextBox)
        TT.SelectAll()
    End Sub
End Module
