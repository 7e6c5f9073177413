''' <summary>
''' Loads the alert-tone page AF4 from the WW02 and WW0A byte buffers and adapts it to the machine
''' mode. AF4setup raises Forminit while it fills the controls. It decodes bits 2–3 of WW02(100), or
''' of WW02(101) when WW02(100) is 205, into the talk-permit tone combo, and maps WW0A bytes onto
''' checkboxes. AF4machinemodeyset resizes the page, shows or hides mode-specific checkboxes and
''' gives the combo four or two choices. Both functions rewrite WW02(100) when its stored value does
''' not fit the choices on offer.
''' </summary>
Module AF4_Setup

    Function AF4setup() As Boolean
        Dim i As Integer
        Dim j As Byte
        With AF4
        Forminit = True  '————————————————————
            j = WW02(100)
            If j = 205 Then
            .Panel2.Enabled = False
            .CK关闭所有提示音.Checked = True
                ' When all tones are off, only bits 2–3 of WW02(101) are kept, so the index is
                ' 0–3; e.g. 0x1E is stored back as 0x0C and selects index 3.
                WW02(101) =(WW02(101) And 12  )
                i = (WW02(101) And 12) / 4
                .CB通话允许提示音.SelectedIndex = i
            Else
                .Panel2.Enabled = True
                .CK关闭所有提示音.Checked = False
                ' &H3C keeps bits 2–5 before writing back, and bits 2–3 then give the index; e.g.
                ' 0x0B becomes 0x08, which is index 2.
                j = j And &H3C
                WW02(100) = j
                j = (WW02(100) And 12) / 4
                '----------00 ALL,01 NOTX,10 NORX
                If WW02(92) = 1 Then
                    ' With WW02(92)=1 only indices 0 and 1 exist, so 2 or 3 becomes 1: And 243
                    ' clears bits 2–3 and Or 4 sets bit 2, turning 0x0C into 0x04.
                    If j > 1 Then
                        WW02(100) = WW02(100) And 243
                        WW02(100) = WW02(100) Or 4
                        j = 1
                    End If
                End If
                .CB通话允许提示音.SelectedIndex = j
            End If
            Try
                ' An exception from the check or from the selection falls back to level 5 (index
                ' 4) and writes 5 back into WW0A(22).
                j = DCheck(WW0A, 22, 1, 10, 5)
                .CB固定提示音音量等级.SelectedIndex = j - 1
            Catch ex As Exception
                .CB固定提示音音量等级.SelectedIndex = 4
                WW0A(22) = 5
            End Try
            ' WW0A bytes 23 to 42 each drive one checkbox through DcheckBL with range 0–1.
            .CK遥毙.Checked = DcheckBL(WW0A, 23, 0, 1, "")
            .CK激活.Checked = DcheckBL(WW0A, 24, 0, 1, "")
            .CK错误操作警告.Checked = DcheckBL(WW0A, 25, 0, 1, "")
            .CK遇忙禁发.Checked = DcheckBL(WW0A, 26, 0, 1, "")
            .CK通话超时.Checked = DcheckBL(WW0A, 27, 0, 1, "")
            .CK通话超时预提醒.Checked = DcheckBL(WW0A, 28, 0, 1, "")
            .CK呼出.Checked = DcheckBL(WW0A, 29, 0, 1, "")
            .CK单呼.Checked = DcheckBL(WW0A, 30, 0, 1, "")
            .CK组呼.Checked = DcheckBL(WW0A, 31, 0, 1, "")
            .CK全呼.Checked = DcheckBL(WW0A, 32, 0, 1, "")
            .CK低电提醒.Checked = DcheckBL(WW0A, 33, 0, 1, "")
            .CK空信道.Checked = DcheckBL(WW0A, 34, 0, 1, "")
            .CK扫描列表为空.Checked = DcheckBL(WW0A, 35, 0, 1, "")
            .CK联系人列表为空.Checked = DcheckBL(WW0A, 36, 0, 1, "")
            .CK报警停留.Checked = DcheckBL(WW0A, 37, 0, 1, "")
            .CK开机.Checked = DcheckBL(WW0A, 38, 0, 1, "")
            .CK报警提示音.Checked = DcheckBL(WW0A, 39, 0, 1, "")
            .CK呼叫提示.Checked = DcheckBL(WW0A, 40, 0, 1, "")
            .CK优先信道提示音.Checked = DcheckBL(WW0A, 41, 0, 1, "")
            .CK发送失败提示音.Checked = DcheckBL(WW0A, 42, 0, 1, "")
        End With
        Forminit = False
        Return Runcode
    End Function
    ''' <summary>
    ''' BL True gives the tall layout with seven extra checkboxes shown and four talk-permit
    ''' choices; False gives the short layout and two choices.
    ''' </summary>
    Sub AF4machinemodeyset(BL As Boolean)
        With AF4
            If BL Then
                .UGB提示音.Height = 487
                .Panel2.Height = 407
            Else
                .UGB提示音.Height = 312
                .Panel2.Height = 233
            End If
            .CK遥毙.Visible = BL
            .CK激活.Visible = BL
            .CK单呼.Visible = BL
            .CK组呼.Visible = BL
            .CK全呼.Visible = BL
            .CK联系人列表为空.Visible = BL
            .CK发送失败提示音.Visible = BL
        End With

        If BL Then
            ' Two entries are appended only when exactly two exist, so repeated calls with BL True
            ' add no duplicates.
            If AF4.CB通话允许提示音.Items.Count=2 Then
                AF4.CB通话允许提示音.Items.Add(LangStr(106))
                AF4.CB通话允许提示音.Items.Add(LangStr(107))
            End If
        Else
            With AF4.CB通话允许提示音.Items
                .Clear()
                .Add(LangStr(104))
                .Add(LangStr(105))
            End With
        ' Runs only when BL is False: index 1 is selected under Forminit and bits 2–3 of WW02(100)
        ' are forced to 01 to match it.
        Forminit = True
        AF4.CB通话允许提示音.SelectedIndex = 1
        WW02(100) = WW02(100) And 243
        WW02(100) = WW02(100) Or 4
        Forminit = False
        End If
    End Sub
End Module
