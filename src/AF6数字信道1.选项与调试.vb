' Option changes on the digital-channel form are written into the CH byte table for the channel
' behind the selected DGV1 row, found with CHDI(DGV1RI) or Zdgv1控件Hide(). Most handlers exit while
' Forminit is set or the form is hidden, so syncing controls from code writes nothing back.
Option Explicit On
Partial Public Class AF6数字信道1
    Inherits System.Windows.Forms.Form

    Private Sub CK直通双时隙_CheckedChanged(sender As Object, e As EventArgs) Handles CK直通双时隙.CheckedChanged
        If Forminit Or Visible = False Then Exit Sub
        Dim int1 = CHDI(DGV1RI)
        ' Bit 3 (&H8) of byte 62 is cleared, keeping the other bits, and is set again only when
        ' the box is checked.
        Dim b1 As Byte = CH(int1, 62) And &HF7
        If CK直通双时隙.Checked Then
            b1 = b1 Or &H8
            Forminit = False
        End If
        CH(int1, 62) = b1
    End Sub

    Private Sub CB定时前导首选项_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB定时前导首选项.SelectedIndexChanged
        If Forminit Or Visible = False Then Exit Sub
        Dim int1 = CHDI(DGV1RI)
        ' The upper six bits of byte 54 are kept. The selected index is added into the cleared low
        ' two bits, so index 2 on &H41 stores &H42.
        Dim b1 As Byte = CH(int1, 54) And &HFC
        Try
            Dim SI = CB定时前导首选项.SelectedIndex
            If SI <> -1 Then
                CH(int1, 54) = b1 + SI
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BNaddn_Click(sender As Object, e As EventArgs) Handles BNaddn.Click
        If Working Then Exit Sub
        Dim addn = Convert.ToInt32(UPADDn.Value)
        ' The request is capped to the free slots, e.g. CHAn 100 and CHDn 50 leave 106.
        Dim Idn = 256 - CHAn - CHDn
        If addn > Idn Then
            addn = Idn
        End If
        ' Working blocks repeat clicks until the add finishes.
        Working = True
        Try
            ADD数字信道1(addn)
        Catch ex As Exception
            Runcode = False
        End Try
        If Runcode = False Then MsgBox.FormMsgBox(D_Lang.LangStr(500), 213, "Channel ADD Failed")
        Working = False
    End Sub

    Private Sub BN联系人刷新_Click(sender As Object, e As EventArgs) Handles BN联系人刷新.Click
        Call DCHD数字信道.DCHListbox1刷新()
    End Sub

    Private Sub CB超时禁发时间DP4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB超时禁发时间DP4.SelectedIndexChanged
        If Forminit Or Visible = False Then Exit Sub
        Dim int1 = Zdgv1控件Hide()
        Dim ByIND = CB超时禁发时间DP4.SelectedIndex
        ' Index 0 is stored as 3.
        CH(int1, 44) = ByIND + 3
    End Sub

    Private Sub LTScan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LTScan.SelectedIndexChanged
        If Forminit Or Visible = False Then Exit Sub
        Dim ByIND = LTScan.SelectedIndex
        If ByIND = -1 Then Exit Sub
        Dim int1 = CHDI(DGV1RI)
        ' Forminit stays set while the combo box and grid are synced, so handlers guarded by it
        ' exit.
        Forminit = True
        ' Whether auto-start scan can be chosen is read from VBL at the chosen index.
        CK自动开始扫描.Enabled = VBL(ByIND)
        CH(int1, 58) = ByIND
        DGV1.Rows(DGV1RI).Cells(9).Value = LTScan.SelectedItem
        CB扫描列表.SelectedIndex = ByIND
        LTScan.Visible = False
        Forminit = False
    End Sub

End Class
