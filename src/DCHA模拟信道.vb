' Shows entries of the two-dimensional byte table CH in the AFCA form, and writes edits back to
' it. AF6DGV2_INIT rebuilds the grid with one AF6DGV2_add1 row per list position, mapping each
' position through CHAI to its CH index. AF6CHAsetup loads one entry into the detail controls.
' Both routines rewrite invalid bit fields in CH while they read it, so showing an entry can
' change stored data. The other routines renumber references after a deletion, decode tone byte
' pairs, refresh the scan picker, and place pop-up editors over grid cells. Forminit is held True
' while controls are written, and DGV2RI gives the current grid row.
Imports Valredex.Adim
Imports Valredex.Form初始化
Module DCHA模拟信道
    ''' <summary>
    ''' Clears the grid and number combo, then adds one row per list position 0..CHAn-1. With CHAn =
    ''' 0 it disables Panel2 and returns at once. The Object result is always True.
    ''' </summary>
    Function AF6DGV2_INIT() As Object
        Forminit = True
        FreqBandSelect()
        Dim CHi As Integer

        With AFCA
            .DGV.Rows.Clear()
            .CB信道编号.Items.Clear()
            If CHAn = 0 Then
                .Panel2.Enabled = False
                Return True
            Else
                .Panel2.Enabled = True
                ' Rows and combo items are added in order from an empty grid. This makes grid row
                ' n match list position n, which AF6DGV2_add1 and CHAvalueset both rely on.
                For n = 0 To CHAn - 1
                    CHi = CHAI(n)
                    AF6DGV2_add1(n, CHi)
                Next
                .DGV.Refresh()
            End If
        End With
        Forminit = False
        Return True
    End Function
    ''' <summary>
    ''' L is the grid row and list position, and Z is the CH index. Each column block sits in its
    ''' own Try, so a failing lookup leaves that cell empty but the later columns are still filled.
    ''' </summary>
    Sub AF6DGV2_add1(ByVal L As Integer, ByVal Z As Integer)
        Forminit = True
        With AFCA
            .CB信道编号.Items.Add(L + 1)
            Dim CKL, CKL1 As Byte
            Dim tex As String
            Dim RXF, TXF As Double
            Try
                ' The writes below address row L directly, so they assume the new row lands at
                ' index L. That holds only when rows are appended in list order.
                .DGV.Rows.Add(1)
                .DGV.Item(0, L).Value = L + 1
                .DGV.Item(1, L).Value = CHname(Z)
                RXF = Z_SUB.CHFreqMHz(Z, 36)
                TXF = Z_SUB.CHFreqMHz(Z, 40)
                .DGV.Item(2, L).Value = RXF
                .DGV.Item(3, L).Value = TXF
                ' When both frequencies are equal, bit 1 of byte 55 is cleared in CH. AF6CHAsetup
                ' does the same and also disables CK脱网. P is not declared in this method, so 55 is
                ' written into the wider-scope P.
                If RXF = TXF Then
                    P = 55
                    CKL = CH(Z, P)
                    If (CKL And &H2) > 0 Then
                        CH(Z, P) = CKL And &HFD 'FD=11111101 ;break the LINK
                    End If
                End If
            Catch ex As Exception

            End Try
            Try
                CKL = CH(Z, 33)
                CKL1 = CKL And &H3
                tex = 功率表(0)
                ' The low two bits of byte 33 hold the power level. Zero shows 功率表(0), and any
                ' nonzero value shows 功率表(1) and is stored as 2. Example: &H41 gives CKL1 = 1, so
                ' the byte becomes (&H41 And &HFC) Or 2 = &H42.
                If CKL1 <> 0 Then
                    tex = 功率表(1)
                    If CKL1 <> 2 Then
                        CH(Z, 33) = (CKL And &HFC) Or 2
                    End If
                End If
                .DGV.Item(4, L).Value = tex
            Catch ex As Exception

            End Try
            CKL = CH(Z, 33)
            ' Bit 6 is reduced to 0 or 1. Example: &H42 And &H40 = &H40, and &H40 \ &H40 = 1, so
            ' LangStr(513) is shown and CK只接收 is checked.
            CKL1 = (CKL And &H40) \ &H40
            .CK只接收.Checked = Z_SUB.VBL(CKL1)
            tex = LangStr(514)
            If CKL1 = 1 Then
                tex = LangStr(513)
            End If
            .DGV.Item(5, L).Value = tex

            Dim CKL2 As Integer
            CKL = CH(Z, 58)
            CKL1 = CH(Z, 59)
            Try
                ' The grid text is taken from the combo's SelectedItem, so column 6 shows the text
                ' of the CB亚音解码 item at the decoded index. After the loop the detail combos are
                ' left on the last row added.
                CKL2 = Toneindex(Z, 58)
                .CB亚音解码.SelectedIndex = CKL2
                .DGV.Item(6, L).Value = .CB亚音解码.SelectedItem
            Catch ex As Exception

            End Try
            Try
                .CB亚音编码.SelectedIndex = Toneindex(Z, 60)
                tex = .CB亚音编码.SelectedItem
                .DGV.Item(7, L).Value = .CB亚音编码.SelectedItem
            Catch ex As Exception

            End Try
            Try
                CKL1 = .CB扫描列表A.Items.Count
                CKL = Z_show.DDCheck(CH, Z, 54, 0, E1num, 0, "扫描列表A")
                .CB扫描列表A.SelectedIndex = CKL
            Catch ex As Exception

            End Try
            .DGV.Item(8, L).Value = .CB扫描列表A.SelectedItem
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' Runs after item DelSN is removed. For every entry it adjusts a 1- or 2-byte reference at
    ''' offset P. References equal to DelSN become NewSN and, when GP &gt; 0, grid column GP shows
    ''' News. References above DelSN drop by one so the numbering stays contiguous. Example: with
    ''' DelSN = 3 and NewSN = 0, stored values 3, 5 and 2 become 0, 4 and 2.
    ''' </summary>
    Sub CHAvalueset(ByVal P As Integer, ByVal Bytes As Integer, ByVal DelSN As Integer, ByVal NewSN As Integer, ByVal GP As Integer, ByVal News As String)
        Dim ii, CH0i, CKL As Integer

        For ii = 0 To CHAn - 1
            CH0i = CHAI(ii)
            If Bytes = 1 Then
                CKL = CH(CH0i, P)
            End If
            If Bytes = 2 Then
                CKL = Z_SUB.DDint(CH, CH0i, P)
            End If
            Select Case CKL
                Case DelSN
                    If Bytes = 1 Then
                        CH(CH0i, P) = NewSN
                    End If
                    If Bytes = 2 Then
                        Z_SUB.IntToDD(CH, CH0i, P, NewSN)
                    End If
                    Forminit = True
                    If GP > 0 Then
                        ' This indexes the grid by list position ii, so it relies on the row order
                        ' built by AF6DGV2_INIT.
                        AFCA.DGV.Rows(ii).Cells(GP).Value = News
                    End If
                Case Is > DelSN
                    If Bytes = 1 Then
                        CH(CH0i, P) = CKL - 1
                    End If
                    If Bytes = 2 Then
                        Z_SUB.IntToDD(CH, CH0i, P, CKL - 1)
                    End If
                Case Else
            End Select

        Next
    End Sub

    ''' <summary>
    ''' Loads list position L into the detail controls and normalises several stored fields in CH
    ''' along the way. It ends by refreshing the add and delete buttons.
    ''' </summary>
    Function AF6CHAsetup(ByVal L As Integer) As Boolean
        Dim PP As Integer
        Dim CKLb, CKL1b As Byte
        Dim CKL2 As Object
        Dim CH0i As Integer = CHAI(L)
        Forminit = True
        FreqBandSelect()

        With AFCA
            If CHAn = 0 Then
                Return True
            Else
                If .CB信道编号.Items.Count > L Then
                    .CB信道编号.SelectedIndex = L
                End If
                .TT信道别名.Text = CHname(CH0i)
                Try
                    .DGV.Rows(L).Cells(0).Selected = True

                Catch ex As Exception

                End Try
                Forminit = True
                Try
                    .UP接收频率.Value = CHFreqMHz(CH0i, 36)
                Catch ex As Exception

                End Try
                Forminit = True
                Try
                    .UP发射频率.Value = CHFreqMHz(CH0i, 40)
                Catch ex As Exception

                End Try
                P = 55
                ' When the frequencies are equal, the bit-1 setting is forced off and locked.
                ' Otherwise CK脱网 reflects bit 1 of byte 55.
                If .UP发射频率.Value = .UP接收频率.Value Then
                    .CK脱网.Enabled = False
                    .CK脱网.Checked = False
                    CH(CH0i, P) = CH(CH0i, P) And &HFD 'FD=11111101 ;break the LINK
                Else
                    .CK脱网.Enabled = True
                    .CK脱网.Checked = VBL(CH(CH0i, P) And &H2)
                End If
                ' CKL3 starts at 0, so the index stays 0 unless the bits below are nonzero.
                Dim CKL3 As Byte
                '信道间隔
                CKLb = CH(CH0i, 33)
                ' Bits 2–3 of byte 33 hold the spacing. The values 4 and 12 are cleared with And
                ' 243 (&HF3) and read as 0, leaving only 0 or 8. Example: &H08 gives index 1 and
                ' FreqStepKHZ(1); &H0C is stored as &H00 and gives index 0.
                CKL1b = CKLb And &HC

                If CKL1b = 4 Or CKL1b = 12 Then
                    CH(CH0i, 33) = CKLb And 243
                    CKL1b = 0
                End If
                '12.5:0, 25K 1
                If CKL1b > 0 Then
                    'only 25 or 12.5
                    CKL3 = 1
                End If
                .CB信道间隔.SelectedIndex = CKL3
                FreqStepKHZ(CKL3)
                '扫描列表A
                Try
                    ' Byte 54 selects the scan entry, and CK自动开始扫描 is enabled from VBL of that
                    ' index.
                    CKL2 = CH(CH0i, 54)
                    .CB扫描列表A.SelectedIndex = CKL2
                    .CK自动开始扫描.Enabled = VBL(CKL2)
                Catch ex As Exception

                End Try
                '自动开始扫描
                CKLb = CH(CH0i, 55)
                .CK自动开始扫描.Checked = VBL(CKLb And &H1)
                'BW,CTCS,CDCS,PT
                Dim DYH As Integer
                Try
                    ' The drop-down is sized for E1num + 2 items at the combo's own item height.
                    DYH = .CB扫描列表A.ItemHeight * (E1num + 2)
                    .CB扫描列表A.DropDownHeight = DYH
                Catch ex As Exception

                End Try

                .ToolTip1.SetToolTip(.CB扫描列表A, .CB扫描列表A.SelectedItem)
                Forminit = True
                ' Byte 55 also carries bit 4 for CK耳语. Bit 0 was read into CK自动开始扫描 above.
                .CK耳语.Checked = VBL(CKLb And &H10)
                CKLb = CH(CH0i, 56)
                ' Bits 1–2 of byte 56 give an index of 0–2, and the value 3 is shown as 0 without
                ' being stored. Example: &H04 gives 2, and &H06 gives 3, which becomes 0. Bit 4
                ' drives the tail checkbox and bit 0 drives CBTailHZ.
                CKL3 = (CKLb And &H6) / 2
                If CKL3 = 3 Then
                    CKL3 = 0
                End If
                .CB亚音频尾音消除.SelectedIndex = CKL3
                Dim cktail As Boolean
                cktail = VBL(CKLb And &H10)
                .CK尾音消除.Checked = cktail
                'tail
                .CBTailHZ.SelectedIndex = CKLb And &H1
                TailEnable(cktail)
                CKLb = CH(CH0i, 33)
                .CK只接收.Checked = VBL(CKLb And &H40)
                ' The inverse is passed, so a checked CK只接收 disables the controls listed in
                ' RXONLY_SET.
                RXONLY_SET(Not (.CK只接收.Checked))
                CKL3 = Z_show.DDCheck(CH, CH0i, 62, 0, 1, 0, "接收静噪模式")
                .CB接收静噪模式.SelectedIndex = CKL3
                'FB
                CKLb = CH(CH0i, 33)
                ' Bits 4–5 of byte 33 give 0–2. The value 3 is cleared in CH with And &HCF.
                ' Example: &H30 gives 3, so index 0 is shown and those bits are zeroed.
                CKL3 = (CKLb And &H30) / &H10
                If CKL3 > 2 Then
                    CKL3 = 0
                    CH(CH0i, 33) = CKLb And &HCF
                End If
                .CB发射允许条件.SelectedIndex = CKL3
                CKLb = CH(CH0i, 33)
                CKL3 = CKLb And &H3
                If CKL3 Then
                    If CKL3 <> 2 Then
                        ' And binds tighter than Or, so this is (byte And &HFC) Or 2. It matches
                        ' the power normalisation in AF6DGV2_add1.
                        CH(CH0i, 33) = CH(CH0i, 33) And &HFC Or 2
                    End If
                    CKL3 = 1
                End If
                .CB功率级别A.SelectedIndex = CKL3 '关系 功率级别 高 低   
                Try
                    PP = Toneindex(CH0i, 58)
                    .CB亚音解码.SelectedIndex = PP
                Catch ex As Exception

                End Try
                Try
                    PP = Toneindex(CH0i, 60)
                    .CB亚音编码.SelectedIndex = PP
                Catch ex As Exception

                End Try

                CKL3 = Z_show.DDCheck(CH, CH0i, 52, 0, 16, 0, "紧急报警系统")
                .CB紧急报警系统.SelectedIndex = CKL3
                ' For ModelType 9 or 19, byte 44 is clamped to 3..36 and shifted down by 3.
                ' Example: 40 becomes 36, giving index 33. For other models, 1, 2 and values above
                ' 99 are reset to 0, and other nonzero values map to value - 2. Example: 10 gives
                ' index 8.
                Select Case ModelType
                    Case 9, 19
                        CKLb = CH(CH0i, 44)
                        If CKLb < 3 Then CKLb = 3
                        If CKLb > 36 Then CKLb = 36
                        CH(CH0i, 44) = CKLb
                        .CB超时禁发时间AP4.SelectedIndex = CKLb - 3
                    Case Else
                        CKLb = CH(CH0i, 44)
                        If CKLb = 1 Or CKLb = 2 Or CKLb > 99 Then
                            CKLb = 0
                            CH(CH0i, 44) = 0
                        End If
                        If CKLb > 0 Then
                            CKLb = CKLb - 2
                        End If
                        .CB超时禁发时间.SelectedIndex = CKLb

                End Select
                CKL3 = Z_show.DDCheck(CH, CH0i, 45, 0, 10, 0, "TOT预告警")
                .UP预告警时间.Value = CKL3
                CKL3 = Z_show.DDCheck(CH, CH0i, 46, 0, 60, 0, "TOT再按键")
                .UP再按键时间.Value = CKL3
                CKLb = CH(CH0i, 47)
                .UP复位时间.Value = CKLb
                ' These four controls end up disabled, even if RXONLY_SET just enabled UP发射频率 or
                ' CB功率级别A, because these lines run after it.
                .UP接收频率.Enabled = False
                .UP发射频率.Enabled = False
                .CB信道间隔.Enabled = False
                .CB功率级别A.Enabled = False
            End If
        End With
        AFCHabnset()
        Forminit = False
        Return True

    End Function

    ''' <summary>
    ''' Rebuilds both scan lists with exactly two items: LangNone and the name of the first E1P
    ''' entry. A stored index above 1 is logged and shown as 0, but CH is not rewritten. Returns
    ''' False if the selection throws.
    ''' </summary>
    Function AScan_Listupdata_P4() As Boolean
        Dim CHA, CH0i As Integer
        Dim CKL2 As Object
        Dim tex As String
        ' DGV2RI is the current grid row, and CHAI maps it to the CH index.
        CHA = DGV2RI
        CH0i = CHAI(CHA)
        With AFCA
            Try

                .CB扫描列表A.DropDownHeight = .CB扫描列表A.ItemHeight * 3
                .LTScan.Height = 46
            Catch ex As Exception

            End Try
            tex = E1Namebuf(E1P(0))
            .CB扫描列表A.Items.Clear()
            .CB扫描列表A.Items.Add(LangNone)
            .CB扫描列表A.Items.Add(tex)
            .LTScan.Items.Clear()
            .LTScan.Items.Add(LangNone)
            .LTScan.Items.Add(tex)

        End With
        With AFCA
            Try
                CKL2 = CH(CH0i, 54)
                If CKL2 > 1 Then
                    Z_Disp.DSTFF(TVDebug, True, "模拟信道 数据第" & CH0i & "列 扫描序号>1! 已修改=0", 0)
                    CKL2 = 0
                End If
                Forminit = True
                .CB扫描列表A.SelectedIndex = CKL2
                .CK自动开始扫描.Enabled = VBL(CKL2)
                .ToolTip1.SetToolTip(.CB扫描列表A, .CB扫描列表A.SelectedItem)
            Catch ex As Exception
                If TVDebug Then
                    MsgBox.FormMsgBox(LangStr(500), 213, "扫描列表 序号异常")
                End If
                Forminit = False

                Return False '信道表异常！
            End Try

        End With
        Forminit = False
        Return True
    End Function
    ''' <summary>
    ''' Refills the combo and LTScan from E1P, E1Namebuf and E1num, and sizes the drop-down for
    ''' E1num + 2 items. When BL is set, it reselects the stored entry through AScan_ListIndex.
    ''' </summary>
    Sub AScan_listINIT(ByVal BL As Boolean)
        Dim HG As Integer
        With AFCA

            Try
                Runcode = ZZ.ComboBox刷新1(AFCA.CB扫描列表A, LangNone, E1P, E1Namebuf, E1num)
                Runcode = ZZ.ListBox刷新1(AFCA.LTScan, LangNone, E1P, E1Namebuf, E1num)
            Catch ex As Exception
                If TVDebug Then
                    File_Save.DSTFS(TVDebug, True, "扫描列表 建表异常", 0)
                End If
            End Try

            HG = .CB扫描列表A.ItemHeight * (E1num + 2)
            Try
                .CB扫描列表A.DropDownHeight = HG
            Catch ex As Exception

            End Try

            .UP接收频率.Enabled = False
            .UP发射频率.Enabled = False
            .CB信道间隔.Enabled = False
            .CB功率级别A.Enabled = False

        End With
        If BL Then
            Runcode = AScan_ListIndex()
        End If
        Forminit = False
    End Sub
    ''' <summary>
    ''' A DGV2RI of -1 means no row is selected, and the call counts as success. For ModelType 9, an
    ''' index above 1 is reset to 0 in CH. An index at or beyond the item count leaves the current
    ''' selection unchanged.
    ''' </summary>
    Function AScan_ListIndex() As Boolean
        If DGV2RI = -1 Then
            Return True
        End If

        Dim CHA, CH0i, CKL2 As Integer
        CHA = DGV2RI
        CH0i = CHAI(CHA)

        With AFCA
            Try
                CKL2 = CH(CH0i, 54)
                Select Case ModelType
                    Case 9
                        If CKL2 > 1 Then
                            CKL2 = 0
                            CH(CH0i, 54) = 0
                        End If
                    Case Else

                End Select

                If CKL2 < .CB扫描列表A.Items.Count Then
                    Forminit = True
                    .CB扫描列表A.SelectedIndex = CKL2
                    .CK自动开始扫描.Enabled = VBL(CKL2)
                    .ToolTip1.SetToolTip(.CB扫描列表A, .CB扫描列表A.SelectedItem)
                End If

            Catch ex As Exception

                If TVDebug Then
                    File_Save.DSTFS(TVDebug, True, "扫描列表 序号异常", 0)
                    MsgBox.FormMsgBox(LangStr(500), 213, "扫描列表 序号异常")
                    Forminit = False
                End If

                Return False '信道表异常！
            End Try

        End With
        Forminit = False
        Return True
    End Function
    ''' <summary>
    ''' Frequencies here are in MHz, so BW = 1 sets a 0.025 step (25 kHz) and any other value sets
    ''' 0.0125. The same step is applied to the four spinners on both AFCA and AF6数字信道1.
    ''' </summary>
    Sub FreqStepKHZ(ByVal BW As Integer)
        Dim STEP12 As Double = 0.0125
        If BW = 1 Then
            STEP12 = 0.025
        End If
        With AFCA
            .UP接收频率.Increment = STEP12
            .UP发射频率.Increment = STEP12
            .UPDrxfreq.Increment = STEP12
            .UPDTxfreq.Increment = STEP12
        End With
        With AF6数字信道1
            .UP接收频率.Increment = STEP12
            .UP发射频率.Increment = STEP12
            .UPDrxfreq.Increment = STEP12
            .UPDtxfreq.Increment = STEP12
        End With
    End Sub
    Sub TailEnable(ByVal BL As Boolean)
        With AFCA
            .LB亚音频尾音消除.Enabled = BL
            .Label2.Enabled = BL
            .CB亚音频尾音消除.Enabled = BL
            .CBTailHZ.Enabled = BL
        End With
    End Sub
    ''' <summary>
    ''' Delete needs at least two entries. Add is disabled only when CHDn + CHAn equals exactly 256.
    ''' </summary>
    Sub AFCHabnset()
        With AFCA
            If CHAn > 1 Then
                .BNdel.Enabled = True
            Else
                .BNdel.Enabled = False
            End If
            If CHDn + CHAn = 256 Then
                .BNadd.Enabled = False
            Else
                .BNadd.Enabled = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Decodes the tone pair at offsets J and J+1 into a combo index, with DD as the low byte and
    ''' ST as the high byte. &amp;HFF/&amp;HFF means none and returns 0. &amp;HFF/&amp;H3F also
    ''' returns 0, and ST is first rewritten to &amp;HFF.
    ''' </summary>
    Function Toneindex(ByVal z As Integer, ByVal J As Integer) As Integer
        Dim PP, DD, ST As Integer
        DD = CH(z, J)
        ST = CH(z, J + 1)
        If DD = &HFF Then
            If ST = &HFF Then
                Return 0
            End If
            If ST = &H3F Then
                CH(z, J + 1) = &HFF
                Return 0
            End If
        End If

        ' The top two bits of ST choose the table, and the low nibble joins DD into a 12-bit
        ' value. Example: ST = &H81 and DD = &H23 give CdcssIndex(&H123), which is 291. Top bits
        ' 01 fall to Case Else, which leaves the result at 0.
        Select Case ST And &HC0
            Case 0
                PP = ST And &HF
                Toneindex = CtcssIndex(PP * 256 + DD)

            Case &H80
                PP = ST And &HF
                Toneindex = CdcssIndex(PP * 256 + DD)
            Case &HC0
                PP = ST And &HF
                Toneindex = CcdssIndex(PP * 256 + DD)

            Case Else

        End Select
        ' A zero result stores the &HFF/&H3F marker and logs the raw bytes. The next call then
        ' rewrites that marker to &HFF/&HFF.
        If Toneindex = 0 Then
            Z_Disp.DSTFF(DPwrite, True, "亚音数值出界" & ST & "," & DD, 0)
            CH(z, J + 1) = &H3F
            CH(z, J) = &HFF
            Return 0
        End If
        Return Toneindex
    End Function
    ''' <summary>
    ''' The pop-up editors are toggled only when AF.TC has pages and TCcheckBL accepts LangStr(18).
    ''' FreqPP is reset on hide in either case.
    ''' </summary>
    Sub DGV2控件visible(ByVal BL As Boolean)
        If AF.TC.TabPages.Count > 0 Then
            If D_ReadToLoad.TCcheckBL(LangStr(18)) Then

                With AFCA
                    .TextBoxD.Visible = BL
                    .UPDrxfreq.Visible = BL
                    .UPDTxfreq.Visible = BL
                    .LTpower.Visible = BL
                    .LTTxtone.Visible = BL
                    .LTRxtone.Visible = BL
                    .LTScan.Visible = BL
                End With
            End If
        End If
        If Not BL Then
            FreqPP = 0
        End If
    End Sub
    ''' <summary>
    ''' Places the spinner over cell (CI, L). The cell rectangle is relative to the grid, so DGV.Top
    ''' and DGV.Left are added. S is converted implicitly to the spinner's Decimal Value.
    ''' </summary>
    Sub DGVupShow(ByVal DGV As DataGridView, ByVal OB As NumericUpDown, ByVal CI As Integer, ByVal L As Integer, ByVal S As String)
        With OB
            Forminit = True
            .Top = DGV.Top + DGV.GetCellDisplayRectangle(CI, L, False).Y
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Visible = True
            .Focus()
            .Value = S
            ' The format string has no placeholder, so S becomes the literal "000.000000". The
            ' Select call therefore covers the first 10 characters.
            S = String.Format("000.000000", S)
            .Select(0, Len(S))
            Forminit = False
        End With
    End Sub
    Sub DGVListboxSHow(ByVal DGV As DataGridView, ByVal OB As ListBox, ByVal CI As Integer, ByVal L As Integer, ByVal S As String)
        With OB
            Forminit = True
            .Top = DGV.Top + DGV.GetCellDisplayRectangle(CI, L, False).Y
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' Assumes 23-px rows and 17 px per list item. If Num*12 - 23 exceeds the grid height, the box
    ''' starts at y = 23 and fills the rest. Otherwise the height is rounded up to whole rows.
    ''' Example: Num = 10 gives 170 px, which rounds to 8 rows (184 px). With A0 = 20, DGVn = 10 and
    ''' A3 = 200, the limit is 250 and 200 + 184 exceeds it, so the top becomes 200 + 27 - 184 = 43.
    ''' The height never drops below 138.
    ''' </summary>
    Sub DGVListboxSHow6(ByVal DGV As DataGridView, ByVal OB As ListBox, ByVal CI As Integer, ByVal L As Integer, ByVal S As String, ByVal Num As Integer, ByVal DGVn As Integer)
        Dim A0 As Integer = DGV.GetCellDisplayRectangle(CI, 0, False).Y
        Dim A1 As Integer = 23
        Dim A3 As Integer = DGV.GetCellDisplayRectangle(CI, L, False).Y
        Dim SXTK As Integer = 17
        Dim DGVH As Integer = DGV.Height

        Dim LISTH As Integer
        Dim NNN As Integer = A0 + A1 * DGVn
        '单行23
        With OB
            Forminit = True

            If (Num * 12 - 23) > DGVH Then
                A3 = 23
                LISTH = DGVH - 23
            Else
                LISTH = SXTK * Num
                Dim ACS As Integer = LISTH \ A1
                If LISTH Mod A1 > 0 Then ACS += 1
                LISTH = ACS * A1
                If LISTH > DGVH Then
                    A3 = A0
                Else
                    If NNN < (A3 + LISTH) Then

                        A3 = A3 + 27 - LISTH
                    Else
                        A3 = DGV.GetCellDisplayRectangle(CI, L, False).Y
                    End If
                End If
            End If
            If LISTH < 138 Then LISTH = 138

            .Top = DGV.Top + A3
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Height = LISTH
            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' Uses a fixed height of 145. The top is always the first row's Y, whatever the row L.
    ''' </summary>
    Sub DGVListboxSHow32(ByVal DGV As DataGridView, ByVal OB As ListBox, ByVal CI As Integer, ByVal L As Integer, ByVal S As String, ByVal Num As Integer, ByVal DGVn As Integer)
        Dim A3 As Integer = DGV.GetCellDisplayRectangle(CI, L, False).Y
        Dim LISTH As Integer
        '单行23
        With OB
            Forminit = True
            LISTH = 145
            A3 = DGV.GetCellDisplayRectangle(CI, 0, False).Y
            .Top = DGV.Top + A3
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Height = LISTH

            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' The height is 16 px per item plus 18. If that exceeds the grid height minus one row, the box
    ''' starts at row 0 with full height. Otherwise, if it would pass the grid bottom minus one row,
    ''' it moves up so its bottom meets DGVH. Example: with DGVH = 300, A5 = 22, Num = 5 and A3 =
    ''' 250, the height is 98 and the top becomes 202. Up to two row heights are then trimmed if the
    ''' box is still taller than DGVH - A0.
    ''' </summary>
    Sub DGVListboxSHow22(ByVal DGV As DataGridView, ByVal OB As ListBox, ByVal CI As Integer, ByVal L As Integer, ByVal S As String, ByVal Num As Integer, ByVal DGVn As Integer)
        Dim A0 As Integer = DGV.GetCellDisplayRectangle(CI, 0, False).Y
        Dim A3 As Integer = DGV.GetCellDisplayRectangle(CI, L, False).Y '右顶点 
        Dim A4 As Integer = DGV.GetCellDisplayRectangle(CI, 0, False).Height
        Dim A5 As Integer = DGV.GetCellDisplayRectangle(CI, 0, False).Height
        Dim DGVH As Integer = DGV.Height
        Dim DGVCS As Integer = DGVH - A5
        Dim SXTK As Double = 16
        Dim LISTH As Integer = Num * SXTK + SXTK
        Dim NNN As Integer = DGVH - A4

        With OB
            Forminit = True
            '48~229
            LISTH = SXTK * Num + 2 + SXTK

            If LISTH > DGVCS Then
                A3 = A0
                LISTH = DGVH
            Else
                If (A3 + LISTH) < NNN Then
                    LISTH = LISTH + 5
                Else
                    A3 = NNN - LISTH + A5
                End If
                If LISTH < 48 Then LISTH = 48
            End If
            If LISTH > (DGVH - A0) Then LISTH = LISTH - A5
            If LISTH > (DGVH - A0) Then LISTH = LISTH - A5
            .Top = DGV.Top + A3
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Height = LISTH
            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' Follows the same row rounding as DGVListboxSHow6, but with a fixed 645-px limit instead of
    ''' the grid height. It has no minimum height and no early full-height case.
    ''' </summary>
    Sub DGVListboxSHow1(ByVal DGV As DataGridView, ByVal OB As ListBox, ByVal CI As Integer, ByVal L As Integer, ByVal S As String, ByVal Num As Integer, ByVal DGVn As Integer)
        Dim A0 As Integer = DGV.GetCellDisplayRectangle(CI, 0, False).Y
        Dim A1 As Integer = 23
        Dim A3 As Integer = DGV.GetCellDisplayRectangle(CI, L, False).Y
        Dim SXTK As Integer = 17
        Dim DGVH As Integer = 645
        Dim LISTH As Integer
        Dim NNN As Integer = A0 + A1 * DGVn
        '单行23
        With OB
            Forminit = True
            LISTH = SXTK * Num
            Dim ACS As Integer = LISTH \ A1
            If LISTH Mod A1 > 0 Then ACS += 1
            LISTH = ACS * A1
            If LISTH > DGVH Then
                A3 = DGV.GetCellDisplayRectangle(CI, 0, False).Y
            Else
                If NNN < (A3 + LISTH) Then

                    A3 = A3 + 27 - LISTH
                Else
                    A3 = DGV.GetCellDisplayRectangle(CI, L, False).Y  '右顶点 
                End If
            End If

            .Top = DGV.Top + A3
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Height = LISTH
            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' Unlike DGV2控件visible, this runs unconditionally, also covers LTrxonly, and resets FreqPPA
    ''' rather than FreqPP.
    ''' </summary>
    Sub DGV2控件Hide(ByVal BL As Boolean)
        With AFCA
            .TextBoxD.Visible = BL
            .UPDrxfreq.Visible = BL
            .UPDTxfreq.Visible = BL
            .LTpower.Visible = BL

            .LTTxtone.Visible = BL
            .LTRxtone.Visible = BL
            .LTrxonly.Visible = BL
            .LTScan.Visible = BL
        End With

        If BL = False Then
            FreqPPA = 0
        End If
    End Sub
    ''' <summary>
    ''' Fills the numbers 1..CHAn and selects index L. An out-of-range L is swallowed, leaving the
    ''' combo without a selection.
    ''' </summary>
    Sub AFCHA_CHNo_init(ByVal L As Integer)
        Dim ii As Integer
        With AFCA
            Forminit = True
            .CB信道编号.Items.Clear()

            If CHAn = 0 Then
                Exit Sub
            End If

            For ii = 1 To CHAn
                .CB信道编号.Items.Add(ii)
            Next
            Try
                .CB信道编号.SelectedIndex = L
            Catch ex As Exception

            End Try
            Forminit = False

        End With


    End Sub
    ''' <summary>
    ''' Stores the picked scan index in byte 54 of the current entry, copies its text into grid
    ''' column 8, and hides LTScan. An index of -1 from a cleared selection is ignored.
    ''' </summary>
    Sub CB扫描列表SCA(ByVal Index As Integer)
        Dim CH0i, CHA As Integer
        If Index = -1 Then
            Exit Sub
        End If
        CHA = DGV2RI
        CH0i = CHAI(CHA)
        Forminit = True
        With AFCA
            .CB扫描列表A.SelectedIndex = Index
            .CK自动开始扫描.Enabled = VBL(Index)
            CH(CH0i, 54) = Index
            .DGV.Rows(DGV2RI).Cells(8).Value = .CB扫描列表A.SelectedItem
            .LTScan.Visible = False
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' BL = False greys out the frequency-offset, tone-encode, power, permit and timeout controls
    ''' together. AF6CHAsetup calls it with the inverse of CK只接收.
    ''' </summary>
    Sub RXONLY_SET(ByVal BL As Boolean)
        With AFCA
            .LB偏移.Enabled = BL
            .CK频率同步.Enabled = BL
            .Ck亚音同步.Enabled = BL
            .BNcopyR.Enabled = BL
            .BNcopyT.Enabled = BL
            .UP频率偏差.Enabled = BL
            .LB发射频率.Enabled = BL
            .LB亚音编码.Enabled = BL
            .LB功率级别.Enabled = BL
            .LB发射允许条件.Enabled = BL
            .LB超时禁发时间.Enabled = BL
            .LB预告警时间.Enabled = BL
            .LB再按键时间.Enabled = BL
            .UP发射频率.Enabled = BL
            .CB亚音编码.Enabled = BL
            .CB功率级别A.Enabled = BL
            .CB发射允许条件.Enabled = BL
            .CB超时禁发时间.Enabled = BL
            .CB超时禁发时间AP4.Enabled = BL
            .UP预告警时间.Enabled = BL
            .UP再按键时间.Enabled = BL
        End With

    End Sub

End Module
