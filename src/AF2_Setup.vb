''' <summary>
''' Loads stored settings into the controls of AF2A through AF2setup. Each value is read from
''' SC.WW02, SC.WW0A, SC.WW05 or the CH row chosen by CHDI(0) and range-checked; where it was out of
''' range, the corrected value is written back before it is shown. Entry 92 of SC.WW02 chooses
''' digital or analog mode, and that choice goes to CK数字功能set and AF3_Setup.AF3数字功能set. In analog
''' mode, CloseALLMenuItemDigital prunes the tabs and the analog setup routines run again. The Close
''' routines walk AF.TC pages from last to first and call TCremove1 with each page's
''' TCTabPages语言index entry before removing it.
''' </summary>
Module AF2_Setup

    Public Function AF2setup() As Boolean

        Forminit = True
        Dim BL As Boolean
        Dim BY, BYC2 As Byte
        Dim P1, P2 As Integer
        Dim STR As String

        With AF2A

            BY = SC.WW02(24)
            If BY = 2 Then
                .CK读写频密码.Checked = True
                .TT读写密码.Enabled = True
            Else
                .CK读写频密码.Checked = False
                .TT读写密码.Enabled = False
            End If
            ' The Dstring result is padded on the right with spaces to 8 characters: a 5-character
            ' result gains 3 spaces, and one of 8 or more is left as is.
            STR = AF1_Setup基本信息.Dstring(SC.WW02, 44, 51)
            If Len(STR) < 8 Then
                For II As Integer = 1 To 8 - Len(STR)
                    STR &= " "
                Next
            End If
            .TT读写密码.Text = STR

            Forminit = True
            BY = SC.WW0A(18)
            .CK倒放.Checked = VBL(BY)
            .UP倒放预警时间.Value = DCheck(SC.WW0A, 19, 3, 240, "")
            .UP倒放延时.Value = DCheck(SC.WW0A, 20, 3, 240, "")
            BY = DCheck(SC.WW0A, 21, 10, 60, "")
            ' Rounded down to a multiple of 5 and stored back, then turned into a list index by \5
            ' - 2: a stored 37 becomes 35 and index 5, and 10 gives index 0.
            BY = (BY \ 5) * 5
            SC.WW0A(21) = BY
            BY = BY \ 5 - 2
            Try
                .CB倒放启动角度.SelectedIndex = BY
            Catch ex As Exception
            End Try

            Forminit = True
            BL = Dchecked(SC.WW05, 784, 1)
            .CK单独工作.Checked = BL
            .CK单独工作预警提示音.Enabled = BL
            .UP单独工作响应时间.Enabled = BL
            .UP单独工作预警时间.Enabled = BL
            .CK单独工作预警提示音.Checked = Dchecked(SC.WW05, 784, 4)
            .UP单独工作响应时间.Value = DCheck(SC.WW05, 785, 1, 255, 1)
            .UP单独工作预警时间.Value = DCheck(SC.WW05, 786, 1, 59, 1)

            BY = 0
            Select Case SC.WW02(17)
                Case 6
                    BY = 1
                Case 12
                    BY = 2
            End Select
            .CB内置麦克风增益.SelectedIndex = BY


            P1 = DCheck(SC.WW02, 19, 0, 62, "")
            ' Shown as the stored value minus 42, so a stored 50 appears as 8.
            P1 = P1 - 42
            .UP模拟麦克风增益.Value = P1


            BY = SC.WW02(18) And 1
            Try
                .CBMIC自动增益.SelectedIndex = BY
            Catch ex As Exception
            End Try

            BY = SC.WW02(84)
            If BY > 9 Then BY = 9 : SC.WW02(84) = 9
            .CB静噪电平级别.SelectedIndex = BY


            .CB语音播报.SelectedIndex = DCheck(SC.WW02, 95, 0, 2, 0)


            BY = SC.WW02(76)
            If BY > 127 Then BY = 127 : SC.WW02(76) = BY
            .UP最大音量.Value = BY


            BY = SC.WW02(77)
            If BY > 127 Then BY = 127 : SC.WW02(77) = BY

            .UP最小音量.Value = BY


            ' Entry 94 packs two fields. The low nibble is the power-saving mode: only 1 to 3 are
            ' kept, anything else becomes 0, and 0 also disables the ratio and delay lists.
            BY = SC.WW02(94)
            BYC2 = BY And 15
            Select Case BYC2
                Case 1, 2, 3
                Case Else
                    BYC2 = 0
            End Select
            Forminit = True
            .CB省电模式.SelectedIndex = BYC2
            Select Case BYC2
                Case Is = 0
                    .CB省电比例.Enabled = False
                    .CB延时时间.Enabled = False
                    .CB省电比例.SelectedIndex = 0
                Case Else
                    .CB省电比例.Enabled = True
                    .CB延时时间.Enabled = True
            End Select

            Forminit = True
            ' The high nibble is the delay index, capped at 11; a stored &H53 gives mode 3 and
            ' delay index 5.
            BYC2 = (BY And 240) \ 16
            If BYC2 > 11 Then BYC2 = 11
            .CB延时时间.SelectedIndex = BYC2

            ' Only bit 0 is used; when it is set, 1 is written back, which clears the other bits
            ' of entry 93.
            BY = SC.WW02(93) And 1
            If BY > 0 Then
                SC.WW02(93) = BY Or 1
            End If
            .CB灵敏度.SelectedIndex = BY

            '===============================================

            BY = SC.WW02(92)
            If BY > 2 Then BY = 2 : SC.WW02(92) = 2
            Try
                .CB信道模式.SelectedIndex = BY
            Catch ex As Exception
            End Try

            P2 = CHDI(0)
            ' The low two bits of column 34 pick the short message format; a value of 3 is cleared
            ' to 0 in CH and shown as item 0.
            BY = CH(P2, 34) And 3
            If BY = 3 Then
                CH(P2, 34) = CH(P2, 34) And &HFC
                BY = 0
            End If
            Try
                .CB短消息格式.SelectedIndex = BY
            Catch ex As Exception
            End Try


            BY = SC.WW02(85)
            If BY > 1 Then BY = 1 : SC.WW02(85) = 1
            Try
                .CB扫描方式.SelectedIndex = BY
            Catch ex As Exception
            End Try

            BY = SC.WW02(92)
            ' 1 means the digital function is off; any other value is rewritten as 2 and turns it
            ' on.
            Select Case BY
                Case 1
                    .CK数字功能.Checked = False
                    BL = False
                Case Else
                    .CK数字功能.Checked = True

                    SC.WW02(92) = 2
                    BL = True
                    AF4machinemodeyset(True)
            End Select


            '================数字功能===================================
            CK数字功能set(.CK数字功能.Checked)
            ' Only in analog mode are the tabs outside the kept set closed and the analog setups
            ' run again.
            If BY = 1 Then

                If BL = False Then

                    CloseALLMenuItemDigital()

                    AFE0_Setup.AFE0_ANAset()
                    AFE1_ANAset()
                    AF4machinemodeyset(False)

                End If
            End If

            AF3_Setup.AF3数字功能set(BL)

            BY = SC.WW02(87)
            If BY > 1 Then SC.WW02(87) = 1 : BY = 1
            AF2A.CK发送结束提示音.Checked = VBL(BY)


            ' Bit 7 of entry 86 is cleared and the box unchecked. The low nibble is a level from 1
            ' to 9; 0 or above 9 becomes 1 with the high nibble kept. The list index is the level
            ' minus 1, so level 4 selects item 3.
            If WorkVOX = True Then
                Forminit = True
                P = 86
                SC.WW02(P) = SC.WW02(P) And &H7F


                .CKvox.Checked = False

                BYC2 = SC.WW02(P) And 15

                If BYC2 = 0 Or BYC2 > 9 Then

                    SC.WW02(P) = (SC.WW02(P) And &HF0) Or 1


                    BYC2 = 1

                End If
                .CBVoxLevel.SelectedIndex = BYC2 - 1
            End If

        End With
        Forminit = False
        Return Runcode
    End Function

    ''' <summary>
    ''' True shows TreeView1 and hides TreeView2, and False does the reverse; the short message
    ''' format label and list are visible only for True.
    ''' </summary>
    Sub CK数字功能set(BL As Boolean)

        With AF

            If BL = True Then
                .TreeView2.Visible = False
                .TreeView1.Visible = True
                .TreeView1.ExpandAll()
            Else
                .TreeView1.Visible = False
                .TreeView2.Visible = True
                .TreeView2.ExpandAll()
            End If
        End With

        With AF2A
            .LB短消息格式.Visible = BL
            .CB短消息格式.Visible = BL
        End With
        With AF3
        End With


    End Sub
    ''' <summary>
    ''' Removes each tab whose caption differs from the selected tab's, going from last to first so
    ''' lower indices stay valid, then stores the selected page's language index in slot 0, where a
    ''' lone survivor now sits.
    ''' </summary>
    Sub CloseOtherMenuItemClick()

        Dim TI, II, JJ, P, PN As Integer
        Dim STR1, STR2 As String

        TI = AF.TC.TabPages.Count
        If TI = 0 Then Exit Sub
        II = AF.TC.SelectedIndex


        P = TCTabPages语言index(II)
        STR2 = AF.TC.TabPages(II).Text
        For JJ = TI - 1 To 0 Step -1
            PN = TCTabPages语言index(JJ)
            STR1 = LangStr(PN)
            If STR1 <> STR2 Then
                TCremove1(JJ, PN, False)

                AF.TC.TabPages.RemoveAt(JJ)
            End If
        Next


        TCTabPages语言index(0) = P
    End Sub
    Sub CloseALLMenuItemClick()

        Dim TI, II, P As Integer


        With AF

            TI = .TC.TabPages.Count
            If TI = 0 Then Exit Sub


            For II = TI - 1 To 0 Step -1
                P = TCTabPages语言index(II)
                TCremove1(II, P, False)
                .TC.TabPages.RemoveAt(II)
            Next

        End With
    End Sub
    ''' <summary>
    ''' Pages whose caption equals LangStr 11, 12, 28, 32, 13, 16 or 18 fall into empty Case
    ''' branches and stay; all others are released through TCremove1 and removed.
    ''' </summary>
    Sub CloseALLMenuItemDigital()

        Dim TI, II, P As Integer
        Dim STR2 As String
        With AF

            TI = .TC.TabPages.Count
            If TI = 0 Then Exit Sub

            For II = TI - 1 To 0 Step -1
                STR2 = AF.TC.TabPages(II).Text
                Select Case STR2
                    Case LangStr(11)
                    Case LangStr(12)
                    Case LangStr(28)
                    Case LangStr(32)
                    Case LangStr(13)
                    Case LangStr(16)
                    Case LangStr(18)
                    Case Else
                        P = TCTabPages语言index(II)
                        TCremove1(II, P, False)
                        .TC.TabPages.RemoveAt(II)

                End Select


            Next
        End With
    End Sub

End Module
