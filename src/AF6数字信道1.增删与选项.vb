' Adds and deletes digital channels and stores the per-channel option controls directly into the
' byte row CH(row, offset) of the selected channel. A grid position maps to a CH row through CHDI,
' read either as CHDI(DGV1RI) or as the row returned by Zdgv1控件Hide. CHDn counts the listed
' digital rows, and the sum CHDn + CHAn is held at or below 256. Adding fills a free row with
' model-dependent defaults and then appends it to the grid and to CHDI. Deleting frees the row,
' renumbers the remaining rows and removes the channel from the zone lists, the scan lists and the
' alarm jump setting. The shared flags Forminit and Working stop handlers from reacting to
' programmatic control changes and block re-entrant add or delete clicks.
Imports System.IO.Ports
Partial Public Class AF6数字信道1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bit 3 (&amp;H8) of byte 59 holds this option; the mask &amp;HF7 clears only that bit, so the
    ''' other flags in the byte survive. New channels start with byte 59 = &amp;HC2, which has bits
    ''' 3 and 0 clear, so both this option and auto scan start off.
    ''' </summary>
    Private Sub CK单独工作_CheckedChanged(sender As Object, e As EventArgs) Handles CK单独工作.CheckedChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = Zdgv1控件Hide()
        Dim x As Byte
        x = CH(n, 59) And &HF7
        If CK单独工作.Checked Then x = x Or &H8
        CH(n, 59) = x
    End Sub
    ''' <summary>
    ''' Bit 0 of byte 59; its enabled state is driven by the scan list choice in
    ''' CB扫描列表_SelectedIndexChanged.
    ''' </summary>
    Private Sub CK自动开始扫描_CheckedChanged(sender As Object, e As EventArgs) Handles CK自动开始扫描.CheckedChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = Zdgv1控件Hide()
        Dim x As Byte
        x = CH(n, 59) And &HFE
        If CK自动开始扫描.Checked Then x = x Or &H1
        CH(n, 59) = x
    End Sub

    ''' <summary>
    ''' Working blocks a second click while an add is in progress. When the table already holds 256
    ''' rows in total, the click only moves focus to delete and disables add.
    ''' </summary>
    Private Sub BNAdd_Click(sender As Object, e As EventArgs) Handles BNAdd.Click
        If Working = True Then Exit Sub
        If CHDn + CHAn >= 256 Then
            BNdel.Enabled = True
            BNdel.Focus()
            BNAdd.Enabled = False
            Exit Sub
        End If

        Working = True

        Try
            ' ModelType 9 gets the P4 default layout; every other model gets the generic one.
            If ModelType = 9 Then
                ADD数字信道P4(1)
            Else
                ADD数字信道1(1)
            End If
            DCHD数字信道.CHnum_Recount()
        Catch ex As Exception
        End Try
        Try
            DGV1.Refresh()
            ' The new channel is appended at the end of the list, so its grid row is the last one,
            ' CHDn - 1, once the add has incremented CHDn.
            DGV1RI = CHDn - 1
            DCHD数字信道.AF6CHDsetup(DGV1RI)
        Catch ex As Exception
        End Try

        BNdel.Enabled = True

        ' Disables add as soon as this add fills the last of the 256 rows.
        If CHDn + CHAn = 256 Then
            BNAdd.Enabled = False
            BNdel.Enabled = True
            BNdel.Focus()
        End If

        Forminit = False
        Working = False
    End Sub

    ''' <summary>
    ''' Each pass takes the row returned by FindAddrCH, writes a full default record into it, then
    ''' registers it in CHname, CHz, CHP, the grid and CHDI. Errors inside the whole loop are
    ''' swallowed, so a failure stops further adds silently.
    ''' </summary>
    Sub ADD数字信道P4(N As Integer)
        Try

            Dim number As String     '别名
            Dim Fn As Integer

            For l = 1 To N
                ' Stops early if an earlier pass filled the table.
                If CHAn + CHDn = 256 Then Exit For
                Fn = FindAddrCH(CHDI, CHz, 256, CHDn, 0)
                number = ZZ_name.NewName_CheckCH(256, CHname, "DChannel ", CHz)

                ' Bytes 0–31 are set to &HFF before UpdataNameCH writes the name from offset 0.
                For n = 0 To 31
                    CH(Fn, n) = &HFF
                Next
                UpdataNameCH(CH, Fn, 0, number)
                CH(Fn, 32) = 0 : CH(Fn, 33) = 128 : CH(Fn, 34) = 125 : CH(Fn, 35) = 0
                FreqToCH(CH, Fn, 36, 400.125) : FreqToCH(CH, Fn, 40, 400.125)
                CH(Fn, 44) = &H24
                CH(Fn, 45) = 0 : CH(Fn, 46) = 0 : CH(Fn, 47) = 0
                ' The block 48–54 is zeroed first and the individual bytes are set afterwards;
                ' reversing the order would wipe them. Byte 53 = 1 is specific to this model.
                CHsetV(Fn, 48, 54, 0)
                CH(Fn, 53) = 1
                CH(Fn, 48) = &H1 : CH(Fn, 50) = 1 : CH(Fn, 52) = 1
                ' Differs from the generic defaults in byte 56 (1 instead of 0) and byte 57 (&H7,
                ' bits 0–2 set, instead of 0).
                CH(Fn, 55) = &HFD : CH(Fn, 56) = &H1
                CH(Fn, 57) = &H7 : CH(Fn, 58) = 0 : CH(Fn, 59) = &HC2
                ' Byte 60 = &H80 leaves bits 0–2 clear, so encryption, random key and multi-key
                ' decrypt start off while byte 61 is preset to key 1.
                CH(Fn, 60) = &H80 : CH(Fn, 61) = &H1 : CH(Fn, 62) = &HF0 : CHsetV(Fn, 63, 71, 0)


                ' The zeroing of 63–71 must come first because these two writes land inside that
                ' block. Offset 66 gets the 1-based list position, e.g. 5 when four digital
                ' channels already exist, and offset 70 gets the row index itself.
                IntToDD(CH, Fn, 66, CHDn + 1)
                IntToDD(CH, Fn, 70, Fn)

                CHname(Fn) = number
                ' CHz = 1 marks the row as occupied; deletion sets it back to -1.
                CHz(Fn) = 1
                CHP(Fn) = Fn 'keepICO
                Try
                    ' Called before CHDn is incremented, so CHDn is the index of the new grid row.
                    DCHD数字信道.AF6DGV1_add1(CHDn, Fn)
                Catch ex As Exception
                    DSTFF(DPwrite, True, "AF6DGV1_add1 数字信道新增1列 DGV1异常", 0)
                End Try
                ' CHDI grows in step with the grid: the new row's position is mapped to Fn and
                ' only then is the count raised.
                CHDI(CHDn) = Fn : CHDn = CHDn + 1
            Next
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Generic-model version of the add, with the same steps and different defaults in bytes 34,
    ''' 44, 56 and 57 and no byte 53.
    ''' </summary>
    Sub ADD数字信道1(N As Integer)

        Dim number As String     '别名
        Dim Fn As Integer

        ' Fn first holds the number of free rows, and N is clamped to it. Example: CHDn = 250,
        ' CHAn = 3 gives 3 free rows, so a request for 5 adds only 3.
        Fn = 256 - CHDn - CHAn

        If Fn - N < 0 Then N = Fn

        Try
            For l = 1 To N
                If CHAn + CHDn = 256 Then Exit For

                Fn = FindAddrCH(CHDI, CHz, 256, CHDn, 0)
                number = ZZ_name.NewName_CheckCH(256, CHname, "DChannel ", CHz)

                For n = 0 To 31
                    CH(Fn, n) = &HFF
                Next
                UpdataNameCH(CH, Fn, 0, number)

                CH(Fn, 32) = 0 : CH(Fn, 33) = 128 : CH(Fn, 34) = 4 : CH(Fn, 35) = 0
                FreqToCH(CH, Fn, 36, 400.125) : FreqToCH(CH, Fn, 40, 400.125)
                CH(Fn, 44) = 12
                CH(Fn, 45) = 0 : CH(Fn, 46) = 0 : CH(Fn, 47) = 0
                CHsetV(Fn, 48, 54, 0)
                CH(Fn, 48) = &H1 : CH(Fn, 50) = 1 : CH(Fn, 52) = 1

                CH(Fn, 55) = &HFD : CH(Fn, 56) = &H0
                CH(Fn, 57) = &H0 : CH(Fn, 58) = 0
                CH(Fn, 59) = &HC2
                CH(Fn, 60) = &H80 : CH(Fn, 61) = &H1 : CH(Fn, 62) = &HF0 : CHsetV(Fn, 63, 71, 0)


                IntToDD(CH, Fn, 66, CHDn + 1)
                IntToDD(CH, Fn, 70, Fn)

                CHname(Fn) = number
                CHz(Fn) = 1
                CHP(Fn) = Fn 'keepICO
                Try
                    DCHD数字信道.AF6DGV1_add1(CHDn, Fn)
                Catch ex As Exception
                    DSTFF(DPwrite, True, "AF6DGV1_add1 数字信道新增1列 DGV1异常", 0)
                End Try
                CHDI(CHDn) = Fn : CHDn = CHDn + 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' At least one digital channel is always kept: with CHDn = 1 the click only disables delete.
    ''' </summary>
    Private Sub BNdel_Click(sender As Object, e As EventArgs) Handles BNdel.Click
        If Working = True Then Exit Sub

        If CHDn = 1 Then
            BNdel.Enabled = False : Exit Sub
        End If
        Working = True
        Try
            删除信道(TT信道别名.Text)
            DCHD数字信道.CHnum_Recount()
        Catch ex As Exception
        End Try

        ''在panel1中会自动加入DGV1变更值，即使窗体已经离开，

        BNsetA(CHDn, CHAn, BNAdd, BNdel)
        ' Also disables delete when the grid is down to one row, even if CHDn disagrees.
        If CHDn = 1 Or DGV1.Rows.Count = 1 Then BNdel.Enabled = False

        Working = False
    End Sub

    ''' <summary>
    ''' Delname is used only to compare against the scan list's designated channel; the row removed
    ''' is always the grid's current row.
    ''' </summary>
    Sub 删除信道(ByVal Delname As String)
        '在panel1中会自动加入DGV1变更值，即使窗体已经离开，
        '在panel1出在编辑控件时删除就会添加新的DGV1.cell值，
        '所以必须先不能使用DGV1.CurrentRow.Index
        Dim DGV1DI As Integer

        ' The row index is captured before any grid change, following the note above about stray
        ' cell values being added.
        DGV1DI = DGV1.CurrentCell.RowIndex

        Forminit = False
        DGV1.Rows.RemoveAt(DGV1DI)
        DGV1.Refresh()
        DGV1.Refresh()
        ZZ.DGVno更新(DGV1)
        Forminit = False
        Dim F0, F1, DN, NA As Integer
        Dim NL() As Integer

        ' CHDI is read before 地址删除上移 shifts it, so F0 and F1 still hold the deleted channel's CH
        ' row. F1 keeps it for the zone, scan and alarm cleanup below.
        F0 = CHDI(DGV1DI)
        F1 = F0
        CHz(F0) = -1
        CHP(F0) = -1
        CHname(F0) = ""
        地址删除上移(CHDI, DGV1DI, CHDn)
        ' After the shift, the old last slot is cleared to -1 and the count is reduced.
        CHDI(CHDn) = -1
        CHDn = CHDn - 1

        ' Rewrites the 1-based position at offset 66 for every remaining channel so the numbering
        ' stays contiguous. Example: deleting the 2nd of 3 renumbers the old 3rd to 2.
        For n = 0 To CHDn - 1
            IntToDD(CH, CHDI(n), 66, n + 1)
        Next
        Try
            DGV1.Refresh()
            ' When no rows remain, the method returns here and the zone, scan and alarm cleanup
            ' below is skipped.
            If DGV1.Rows.Count = 0 Then Panel2.Enabled = False : Exit Sub
            Panel2.Enabled = True
            DGV1RI = DGV1.CurrentCell.RowIndex
            If DGV1RI = -1 Then DGV1RI = 0
            Z_show.CHNo_init(CB信道编号, CHDn, DGV1RI)
            DCHD数字信道.AF6CHDsetup(DGV1RI)
        Catch ex As Exception
            Exit Sub
        End Try

        ' Each zone left empty after the member is removed has its name cleared and its E0z flag
        ' zeroed. The surviving zones are compacted to the front of E0P in their old order.
        DCHD数字信道.移除成员(E0P, E0num, E0M, E0Mn, F1)   'Return E0num没有排空E0P不含有区域成员号
        '未成员区域须要删除或省略
        '找出有成员的区域
        ' NL has room for 16 zone indexes, so E0num is assumed never to exceed 16.
        ReDim NL(15) : NA = 0
        For n = 0 To E0num - 1
            DN = E0P(n)
            If E0Mn(DN) > 0 Then '说明有成员
                NL(NA) = DN : NA = NA + 1
            Else
                E0Namebuf(DN) = ""   '无成员删除
                E0z(DN) = 0
                DSTFS(True, True, "区域" & n + 1 & "成员為0", 0)
            End If
        Next
        ' If every zone became empty, zone 1 is rebuilt with the first remaining channel as its
        ' only member, so at least one zone always exists.
        If NA = 0 Then   '真空
            E0P(0) = 1 : E0Mn(1) = 1 : E0z(1) = 1 : E0M(1, 0) = CHDI(0) : E0Namebuf(1) = "Zone 1" : E0num = 1
            GoTo 101
        End If
        E0num = NA
        For n = 0 To NA - 1
            E0P(n) = NL(n)
        Next
101:
        Forminit = False
        ' Zones are rebuilt here before the same member removal is applied to the E1 lists.
        AFE0setup(True, 0)
        DCHD数字信道.移除成员(E1P, E1num, E1M, E1Mn, F1)
        With AFE1扫描
            ' Only the scan list currently shown in AFE1扫描 (index E1DGV) has its priority slots
            ' checked.
            F0 = E1P(E1DGV)
            NA = DDint(Scan, F0, 36)
            ' Priority 1 is stored at offset 36 with its mode in bits 0–1 of byte 32. If it
            ' pointed at the deleted row, it is reset to &HFFFF and those bits are cleared. Values
            ' 0 and &HFFFF never match.
            If NA = F1 And NA <> 0 And NA <> &HFFFF Then
                .TTPriority1.Text = LangNone
                Scan(F0, 32) = (Scan(F0, 32) And &HFC)
                IntToDD(Scan, F0, 36, &HFFFF)
            End If
            NA = DDint(Scan, F0, 38)
            ' Same reset for priority 2, stored at offset 38 with its mode in bits 2–3 of byte 32.
            If NA = F1 And NA <> 0 And NA <> &HFFFF Then
                .TTPriority2.Text = LangNone
                Scan(F0, 32) = (Scan(F0, 32) And &HF3)
                IntToDD(Scan, F0, 38, &HFFFF)
            End If

            .DGVM.Refresh()

            ' Button states follow the member count of the scan list: with 0 or 1 rows only insert
            ' is allowed, and at 16 rows insert is disabled.
            Select Case .DGVM.Rows.Count
                Case 0, 1 : .BNIns.Enabled = True : .BNMove.Enabled = False
                Case 16 : .BNIns.Enabled = False : .BNMove.Enabled = True
                Case Else : .BNIns.Enabled = True : .BNMove.Enabled = True
            End Select

            ' When the reply-channel choice is index 1 and the designated channel is the deleted
            ' alias, byte 33 of the scan list is cleared.
            If .CB回复信道.SelectedIndex = 1 Then
                P = 34
                If .CB指定信道.SelectedItem = Delname Then
                    Scan(F0, 33) = 0 : Forminit = False
                Else

                End If
            End If
        End With
        '报警跳转信道
        E_EM数字告警.报警跳转信道_Reset(F1)
        Forminit = False
    End Sub

    ''' <summary>
    ''' Example: DN = 1 enables add and disables delete; DN + n = 256 disables add and enables
    ''' delete; any other count enables both. The DN = 1 test is checked first.
    ''' </summary>
    Private Sub BNsetA(DN As Integer, n As Integer, BNa As Object, BNd As Object)
        If DN = 1 Then BNa.Enabled = True : BNd.Enabled = False : Exit Sub
        If DN + n = 256 Then BNa.Enabled = False : BNd.Enabled = True : Exit Sub
        BNa.Enabled = True : BNd.Enabled = True
    End Sub

    '紧急呼叫指示 B2 BIT2
    Private Sub CK紧急呼叫指示_CheckedChanged(sender As Object, e As EventArgs) Handles CK紧急呼叫指示.CheckedChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = Zdgv1控件Hide()
        Dim A0 As Byte

        A0 = CH(n, 57) And &HFB
        If CK紧急呼叫指示.Checked Then A0 = A0 Or 4
        CH(n, 57) = A0
    End Sub

    ''' <summary>
    ''' Bit 0 of byte 57. The reply option depends on it, so every change here also clears reply bit
    ''' 1 and unchecks the reply box. Forminit is raised around that uncheck so
    ''' CK紧急警报回复_CheckedChanged does not run.
    ''' </summary>
    Private Sub CK紧急警报指示_CheckedChanged(sender As Object, e As EventArgs) Handles CK紧急警报指示.CheckedChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = Zdgv1控件Hide()
        Dim x As Byte

        x = CH(n, 57) And 254
        If CK紧急警报指示.Checked Then x = x Or 1
        CH(n, 57) = x
        CK紧急警报回复.Enabled = CK紧急警报指示.Checked
        Forminit = True : CH(n, 57) = (CH(n, 57) And &HFD) : CK紧急警报回复.Checked = False : Forminit = False
    End Sub

    ''' <summary>
    ''' Bit 1 of byte 57; the box is only enabled while the alarm indication is checked.
    ''' </summary>
    Private Sub CK紧急警报回复_CheckedChanged(sender As Object, e As EventArgs) Handles CK紧急警报回复.CheckedChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = Zdgv1控件Hide()
        Dim x As Byte
        x = CH(n, 57) And 253
        If CK紧急警报回复.Checked Then x = x Or 2
        CH(n, 57) = x
    End Sub

    Private Sub Panel1_Click(sender As Object, e As EventArgs) Handles Panel1.Click
        DGV1控件Hide(False)
    End Sub

    Private Sub CB色码_GotFocus(sender As Object, e As EventArgs) Handles CB色码.GotFocus
        DGV1控件Hide(False)
    End Sub

    Private Sub CB扫描列表_GotFocus(sender As Object, e As EventArgs) Handles CB扫描列表.GotFocus
        DGV1控件Hide(False)
    End Sub

    Private Sub CB接收组列表_GotFocus(sender As Object, e As EventArgs) Handles CB接收组列表.GotFocus
        DGV1控件Hide(False)
    End Sub

    Private Sub CB扫描列表_MouseHover(sender As Object, e As EventArgs) Handles CB扫描列表.MouseHover
        ' These hover and focus handlers call DGV1控件Hide(False) only when FreqPP is positive.
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    ''' <summary>
    ''' The scan list index is stored in byte 58 and mirrored into grid column 9. VBL(n) decides
    ''' whether auto scan can be ticked for that list.
    ''' </summary>
    Private Sub CB扫描列表_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB扫描列表.SelectedIndexChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer : n = CB扫描列表.SelectedIndex
        If n = -1 Then Exit Sub
        Dim ch0 As Integer : ch0 = CHDI(DGV1RI)
        Forminit = True
        CK自动开始扫描.Enabled = VBL(n)
        CH(ch0, 58) = n : DGV1.Rows(DGV1RI).Cells(9).Value = CB扫描列表.SelectedItem
        Forminit = False
    End Sub

    ''' <summary>
    ''' Byte 56 stores the selected index directly; index -1 is ignored.
    ''' </summary>
    Private Sub CB紧急报警系统_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB紧急报警系统.SelectedIndexChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer : n = CB紧急报警系统.SelectedIndex
        If n = -1 Then Exit Sub
        Dim ch0 As Integer : ch0 = CHDI(DGV1RI)
        Forminit = True
        CH(ch0, 56) = n
        Forminit = False
    End Sub

    ''' <summary>
    ''' Bit 0 of byte 60 is the enable flag, and byte 61 holds a 1-based key number shown at combo
    ''' index n0 - 1. Forminit stays raised across the combo and checkbox changes so their handlers
    ''' do not write back.
    ''' </summary>
    Private Sub CK加密_CheckedChanged(sender As Object, e As EventArgs) Handles CK加密.CheckedChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = Zdgv1控件Hide()
        AF6加密enable(CK加密.Checked)

        Forminit = True
        Dim A00 As Byte : A00 = CH(n, 60)
        Dim A0 As Byte : A0 = A00 And &HFE
        If CK加密.Checked Then
            A0 = A0 Or 1 : CH(n, 60) = A0
            Dim n0 As Integer : n0 = CH(n, 61)
            Try
                ' A key number beyond the list (e.g. 5 with 3 items) falls back to the first item
                ' and resets byte 61 to 1.
                If n0 <= CB加密密钥.Items.Count Then CB加密密钥.SelectedIndex = n0 - 1 Else CB加密密钥.SelectedIndex = 0 : CH(n, 61) = 1
            Catch ex As Exception
            End Try

        Else
            ' Disabling clears bits 0–2 together, turning off encryption, random key and multi-key
            ' decrypt at once.
            CH(n, 60) = CH(n, 60) And &HF8
            CB加密密钥.SelectedIndex = 0 : Forminit = True : CK随机密钥加密.Checked = False : CK多密钥解密.Checked = False
        End If

        Forminit = False
    End Sub
    ''' <summary>
    ''' The two modes store different values. With WorkENC, index 0 means no key and index k is
    ''' stored as k. Otherwise index k is stored as k + 1. Example: index 2 is stored as 2 in the
    ''' first mode and as 3 in the second.
    ''' </summary>
    Private Sub CB加密密钥_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB加密密钥.SelectedIndexChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = Zdgv1控件Hide()
        Dim n0 As Integer : n0 = CB加密密钥.SelectedIndex
        If WorkENC Then
            Select Case n0
                Case -1
                Case 0
                    CH(n, 60) = CH(n, 60) And &HFE : CH(n, 61) = 0
                    DCHD数字信道.E7enc_CKenable(False)
                Case Else
                    CH(n, 60) = CH(n, 60) Or 1 : CH(n, 61) = n0
                    DCHD数字信道.E7enc_CKenable(True)
            End Select
            Forminit = False
        Else
            If n0 <> -1 Then CH(n, 61) = n0 + 1
        End If
    End Sub

    ''' <summary>
    ''' Bit 1 of byte 60. Checking it also sets bit 2 and ticks multi-key decrypt with handlers
    ''' suppressed, because random keys are paired with multi-key decrypt.
    ''' </summary>
    Private Sub CK随机密钥加密_CheckedChanged(sender As Object, e As EventArgs) Handles CK随机密钥加密.CheckedChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = Zdgv1控件Hide()
        Dim x As Byte = CH(n, 60)
        x = x And &HFD
        If CK随机密钥加密.Checked Then x = x Or 2 : x = x Or 4 : Forminit = True : CK多密钥解密.Checked = True : Forminit = False
        CH(n, 60) = x
    End Sub

    ''' <summary>
    ''' Bit 2 of byte 60.
    ''' </summary>
    Private Sub CK多密钥解密_CheckedChanged(sender As Object, e As EventArgs) Handles CK多密钥解密.CheckedChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = Zdgv1控件Hide()
        Dim x As Byte = CH(n, 60)
        x = x And &HFB
        If CK多密钥解密.Checked Then x = x Or 4
        CH(n, 60) = x
    End Sub


    Private Sub UP预告警时间_ValueChanged(sender As Object, e As EventArgs) Handles UP预告警时间.ValueChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = CHDI(DGV1RI)
        ' Convert.ToByte rounds the decimal and throws if it falls outside 0–255, so the control's
        ' range has to stay within a byte.
        CH(n, 45) = Convert.ToByte(UP预告警时间.Value)
    End Sub

    Private Sub UP再按键时间_ValueChanged(sender As Object, e As EventArgs) Handles UP再按键时间.ValueChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = CHDI(DGV1RI)
        ' Stored in byte 46, with the same 0–255 limit as byte 45.
        CH(n, 46) = Convert.ToByte(UP再按键时间.Value)
    End Sub

    Private Sub Panel1_Resize(sender As Object, e As EventArgs) Handles Panel1.Resize
    End Sub

    ''' <summary>
    ''' When sync is checked, the copy buttons and the offset are disabled. FreqPP then selects the
    ''' direction: 2 copies UP接收频率 into the offset-40 and column-3 fields, and 3 copies UP发射频率 into
    ''' the offset-36 and column-2 fields.
    ''' </summary>
    Private Sub CK频率同步_CheckedChanged(sender As Object, e As EventArgs) Handles CK频率同步.CheckedChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = Zdgv1控件Hide()
        Dim BL As Boolean

        BL = CK频率同步.Checked
        BL = Not BL
        BNcopyR.Enabled = BL : UP频率偏差.Enabled = BL : BNcopyT.Enabled = BL
        If BL = False Then
            Forminit = True
            Dim f As Double
            Select Case FreqPP
                Case 2
                    f = Convert.ToDouble(UP接收频率.Value) : UP发射频率.Value = f
                    DGV1.Rows(DGV1RI).Cells(3).Value = f
                    FreqToCH(CH, n, 40, f)
                    Forminit = False
                Case 3
                    f = Convert.ToDouble(UP发射频率.Value) : UP接收频率.Value = f
                    DGV1.Rows(DGV1RI).Cells(2).Value = f
                    FreqToCH(CH, n, 36, f)
                    Forminit = False
            End Select
            脱网Check(n)
        End If
    End Sub

    ''' <summary>
    ''' Computes UP接收频率 plus UP频率偏差, clamped to UP接收频率's Minimum and Maximum. Example: 400.125 + 5
    ''' gives 405.125. The result goes to both transmit controls, grid column 3 and CH offset 40.
    ''' </summary>
    Private Sub BNcopyR_Click(sender As Object, e As EventArgs) Handles BNcopyR.Click
        Dim f As Double
        f = Convert.ToDouble(UP接收频率.Value)
        Forminit = True

        Try
            f = f + Convert.ToDouble(UP频率偏差.Value)
            If f < (Convert.ToDouble(UP接收频率.Minimum)) Then f = (Convert.ToDouble(UP接收频率.Minimum))
            If f > (Convert.ToDouble(UP接收频率.Maximum)) Then f = (Convert.ToDouble(UP接收频率.Maximum))
            UPDtxfreq.Value = f : UP发射频率.Value = f
            DGV1.Rows(DGV1RI).Cells(3).Value = f
            FreqToCH(CH, CHDI(DGV1RI), 40, f)
            ' Equal transmit and receive values disable CK脱网 and CB时隙; any difference enables
            ' them.
            If UP发射频率.Value = UP接收频率.Value Then CK脱网.Enabled = False : CB时隙.Enabled = False Else CK脱网.Enabled = True : CB时隙.Enabled = True
        Catch ex As Exception
        End Try
        Forminit = False
        Working = False
    End Sub

    ''' <summary>
    ''' Mirror of BNcopyR: UP发射频率 plus the offset, with the same clamping, is written to the receive
    ''' controls, grid column 2 and CH offset 36.
    ''' </summary>
    Private Sub BNcopyT_Click(sender As Object, e As EventArgs) Handles BNcopyT.Click
        Forminit = True
        Try
            Dim f As Double
            f = Convert.ToDouble(UP发射频率.Value)
            f = f + Convert.ToDouble(UP频率偏差.Value)
            If f < (Convert.ToDouble(UP接收频率.Minimum)) Then f = (Convert.ToDouble(UP接收频率.Minimum))
            If f > (Convert.ToDouble(UP接收频率.Maximum)) Then f = (Convert.ToDouble(UP接收频率.Maximum))
            UPDrxfreq.Value = f : UP接收频率.Value = f
            DGV1.Rows(DGV1RI).Cells(2).Value = f
            FreqToCH(CH, CHDI(DGV1RI), 36, f)
            If UP发射频率.Value = UP接收频率.Value Then CK脱网.Enabled = False : CB时隙.Enabled = False Else CK脱网.Enabled = True : CB时隙.Enabled = True
        Catch ex As Exception
        End Try
        Forminit = False
        Working = False
    End Sub

    Private Sub DGV1_CellBorderStyleChanged(sender As Object, e As EventArgs) Handles DGV1.CellBorderStyleChanged
    End Sub

    Private Sub UP频率偏差_ValueChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub UP频率偏差_GotFocus(sender As Object, e As EventArgs) Handles UP频率偏差.GotFocus
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub Panel1_MouseHover(sender As Object, e As EventArgs) Handles Panel1.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub BNAdd_MouseHover(sender As Object, e As EventArgs) Handles BNAdd.MouseHover, BNdel.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub TT信道别名_MouseHover(sender As Object, e As EventArgs) Handles TT信道别名.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub CB色码_MouseHover(sender As Object, e As EventArgs) Handles CB色码.MouseHover, CB接收组列表.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub CK紧急呼叫指示_MouseHover(sender As Object, e As EventArgs) Handles CK紧急呼叫指示.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub CK频率同步_MouseHover(sender As Object, e As EventArgs) Handles CK频率同步.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub LBcall_Click(sender As Object, e As EventArgs) Handles LBcall.Click

    End Sub

    Private Sub UP发射频率_MouseHover(sender As Object, e As EventArgs) Handles UP发射频率.MouseHover, CB发射联系人.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub CK个呼确认_MouseHover(sender As Object, e As EventArgs) Handles CK个呼确认.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub CB发射允许条件_MouseHover(sender As Object, e As EventArgs) Handles CB发射允许条件.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub CB功率级别_MouseHover(sender As Object, e As EventArgs) Handles CB功率级别.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub CB紧急报警系统_MouseHover(sender As Object, e As EventArgs) Handles CB紧急报警系统.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub


    Private Sub CB超时禁发时间_MouseHover(sender As Object, e As EventArgs)
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub UP预告警时间_MouseHover(sender As Object, e As EventArgs) Handles UP预告警时间.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub UP再按键时间_MouseHover(sender As Object, e As EventArgs) Handles UP再按键时间.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub CB呼入时发射时限_MouseHover(sender As Object, e As EventArgs) Handles CB呼入时发射时限.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub UP预告警时间_ImeModeChanged(sender As Object, e As EventArgs)
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub UP预告警时间_GotFocus(sender As Object, e As EventArgs) Handles UP预告警时间.GotFocus
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub UP再按键时间_GotFocus(sender As Object, e As EventArgs) Handles UP再按键时间.GotFocus
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    Private Sub DGV1_MouseHover(sender As Object, e As EventArgs) Handles DGV1.MouseHover
        If FreqPP > 0 Then DGV1控件Hide(False)
    End Sub

    ''' <summary>
    ''' Index 1 sets bit 5 (&amp;H20) of byte 52; any other index clears it.
    ''' </summary>
    Private Sub CB时隙_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB时隙.SelectedIndexChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim n As Integer
        n = CHDI(DGV1RI)
        Dim b0 As Byte : b0 = CH(n, 52) And &HDF
        If CB时隙.SelectedIndex = 1 Then b0 = b0 Or &H20
        CH(n, 52) = b0

    End Sub

    ''' <summary>
    ''' The format index fills bits 0–1 of byte 34. Example: with the generic default 4 and index 1,
    ''' (4 And &amp;HFC) Or 1 = 5.
    ''' </summary>
    Private Sub CB短消息格式_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB短消息格式.SelectedIndexChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim ch0 As Integer : ch0 = CHDI(DGV1RI)
        Dim b0 As Byte : b0 = CH(ch0, 34) And &HFC
        CH(ch0, 34) = b0 Or CB短消息格式.SelectedIndex
    End Sub

    ''' <summary>
    ''' Bit 7 (&amp;H80) of byte 34, independent of the format bits set above.
    ''' </summary>
    Private Sub CK短消息确认_CheckedChanged(sender As Object, e As EventArgs) Handles CK短消息确认.CheckedChanged
        If Forminit = True Or Me.Visible = False Then Exit Sub
        Dim ch0 As Integer : ch0 = CHDI(DGV1RI)
        Dim b0 As Byte : b0 = CH(ch0, 34) And &H7F
        If CK短消息确认.Checked Then b0 = b0 Or &H80
        CH(ch0, 34) = b0
    End Sub

End Class
