''' <summary>
''' Drives the digital channel page AF6数字信道1 through three kinds of members: frequency limits, text
''' for channel grid cells, and combo handlers. Each handler writes one field of the current channel
''' back into the CH table. Grid text is read from WW08 at offset 16 + channel × 72 + field. Each
''' handler maps grid row DGV1RI to a channel through CHDI, changes that channel's CH bytes, then
''' mirrors the choice into the grid cell, the side combo and the list overlay. Handlers exit at
''' once while Forminit is set, and raise it themselves while updating controls so their own
''' SelectedIndex writes do not re-enter them.
''' </summary>
Module AF6_Setup
'---------------------------------------------
'------------------- AF6 -----------------
    Sub Freqrange(Fmax As Double, Fmin As Double) 
        ' The same limits go to both channel forms, and CHFreqStart and CHFreqStop end up holding
        ' Fmin and Fmax.
        With AF6数字信道1
            .UP接收频率.Minimum = Fmin
            .UP发射频率.Minimum = Fmin
            .UPDtxfreq.Minimum = Fmin
            .UPDrxfreq.Minimum = Fmin
            CHFreqStart = Fmin
            .UP接收频率.Maximum = Fmax
            .UP发射频率.Maximum = Fmax
            .UPDtxfreq.Maximum = Fmax
            .UPDrxfreq.Maximum = Fmax
            CHFreqStop = Fmax
        End With
    '-------------------------------------
        With AFCA
            .UP接收频率.Minimum = Fmin
            .UP发射频率.Minimum = Fmin
            .UPDTxfreq.Minimum = Fmin
            .UPDrxfreq.Minimum = Fmin
            CHFreqStart = Fmin
            .UP接收频率.Maximum = Fmax
            .UP发射频率.Maximum = Fmax
            .UPDTxfreq.Maximum = Fmax
            .UPDrxfreq.Maximum = Fmax
            CHFreqStop = Fmax
        End With
    End Sub

    Function DGV1string(mode As Integer,L As Integer,J As Integer) As string
        ' P is a shared variable, not a local; e.g. channel 2, field 33 gives 16 + 144 + 33 = 193.
        ' Modes 2 and 3 both return the frequency from CH_FQ_LOAD, and a mode above 9 returns an
        ' empty string.
        P=16 + L * 72 + J
        Dim J4 as integer
        DGV1string = ""
        Select Case mode
            Case 0
                DGV1string =J
            Case 1
                DGV1string = CHname(L)
            Case 2
                DGV1string = CH_FQ_LOAD(WW08,L,J)
            Case 3
                DGV1string = CH_FQ_LOAD(WW08,L,J)
            Case 4
                J4=Dcheck(WW08, P,0,1,"0")
                DGV1string = 功率表(J4)
            Case 5
                ' Mode 5 returns the byte's low nibble; mode 6 returns bit 5 as 0 or 1, e.g. 0x2A
                ' And 0x20 = 32, and 32 \ 32 = 1.
                J4 = WW08(P) And 15
                DGV1string = J4.ToString
            Case 6
                J4 = WW08(P)
                J4 = (J4 And &H20) \ 32
                DGV1string = J4.ToString
            Case 7
                ' Modes 7 to 9 turn the stored byte into a display name, using an index
                ' range-checked against the size of its list.
                J4 = DCheck( WW08, P,0,E4num-1,"0")
                DGV1string = AF6数字信道1.CB发射联系人.Items(J4) 
            Case 8
                J4 = Dcheck(WW08,P,0,E5num-1,"0")
                DGV1string = AF6数字信道1.CB接收组列表.Items(J4)
            Case 9
                J4 = Dcheck(WW08,P,0,E1num-1,"0")
                DGV1string = E1Namebuf(J4)
        End Select
    End Function
    ''' <summary>
    ''' Reads the frequency at the same offset and clamps it to F起始频率..F终止频率, logging a message on
    ''' TVDebug when it clamps. E.g. with limits 400 and 470, a stored 390 returns 400. A failed
    ''' read returns the lower limit.
    ''' </summary>
    Function CH_FQ_LOAD(D() As Byte, ByVal L As Integer, ByVal J As Integer) As Double
        Dim Z As Double
        Dim Y As Double
        Dim 频率消息 As String = ""
        Dim F1 As Double = F起始频率
        Dim F2 As Double = F终止频率
        Try
            P = 16 + L * 72 + J
            Z = D4int(D, P)
            Y = Z
            If Z < F1 Then
                Y = F1
                频率消息 = "频率值 < " & F1 & " MHz"
            End If
            If Z > F2 Then
                Y = F2
                频率消息 = "频率值 > " & F2 & " MHz"
            End If
        Catch ex As Exception
            频率消息 = "频率值转换失败"
            Y = F1
        End Try
        If 频率消息 <> "" Then
            DSTFF(TVDebug, 1, 频率消息, 0)
        End If
        CH_FQ_LOAD = Y
    End Function
    Sub CB功率级别SC(ByVal OB As Object)
    '-----在更新联系人列表框时，及在窗体初始化载入铠，不执行本过程，以免会重复执行的
        If Forminit Then Exit Sub
        Dim Y As Integer   
        Dim I As Integer
        Dim I1 As Integer
        Dim I9 As Byte
        ' Only bits 0–1 of CH(I,33) change: both are cleared and index 1 sets bit 1. So 0x47
        ' becomes 0x44 for index 0 or 0x46 for index 1, and any other index leaves both bits
        ' clear.
        Y = OB.SelectedIndex         
        I = CHDI(DGV1RI)
        I9 = CH(I, 33)
        I1 = I9 And &HFC   'AND 1111 1100'
        If Y = 1 Then
            I1 = I1 Or 2
        End If
        CH(I, 33) = I1
        With AF6数字信道1
            ' Forminit is raised so that setting the combo and overlay indices below does not run
            ' this handler again.
            Forminit = True
            .DGV1.Rows(DGV1RI).Cells(4).Value = 功率表(Y)
            .CB功率级别.SelectedIndex = Y
            .LTpower.SelectedIndex = Y
            .LTpower.Visible = False    
            Forminit = False 
        End With
    End Sub
    Sub CB色码SC(ByVal OB As Object)
        If Forminit Then Exit Sub 
        Dim Y As Integer   
        Dim I As Integer
        Dim I8 As Byte
            Y = OB.SelectedIndex
        I = CHDI(DGV1RI)
        Forminit = True
        With AF6数字信道1
            I8 = CH(I, 52)
            ' The selected index replaces the low nibble of CH(I,52) and the high nibble is kept,
            ' e.g. 0x35 with index 7 gives 0x37.
            CH(I, 52) = (I8 And &HF0) + Y
            .CB色码.SelectedIndex = Y
            .DGV1.Rows(DGV1RI).Cells(5).Value = Y.ToString
            .LTCC.Visible = False    
        End With
            Forminit = False
    End Sub
    Sub CB时隙SC()
    End Sub
    Sub DGV1控件visible(BL As Boolean)
        If AF.TC.TabPages.Count > 0 Then
            ' Hiding is done only when the tab control has pages and TCcheckBL accepts the
            ' LangStr(17) caption.
            If TCcheckBL(LangStr(17)) Then DGV1控件Hide(BL)
        End If

    End Sub
    Sub DGV1控件Hide(BL As Boolean)
        Try
        With AF6数字信道1
            .TextBoxD.Visible = BL
            ' The two frequency boxes are changed only when already visible, so BL True never
            ' reveals them. FreqPP is cleared only when hiding.
            If .UPDrxfreq.Visible Then .UPDrxfreq.Visible = BL
            If .UPDtxfreq.Visible Then .UPDtxfreq.Visible = BL
            .LTpower.Visible = BL
            .LTCC.Visible = BL
            .LTSlot.Visible = BL
            .LTTxContact.Visible = BL
            .LTRxGroup.Visible = BL
            .LTScan.Visible = BL
        End With
        Catch ex As Exception
        End Try
        If BL = 0 Then FreqPP = 0
    End Sub
    Sub CB发射联系人SC(ByVal OB As Object)
        If Forminit Then Exit Sub
        Dim I As Integer
        Dim X As Integer
        Dim N As String
        Dim K As Integer
        Dim TY As Integer

        I = CHDI(DGV1RI)
        ' A failure reading the selection is treated as index -1, which is only logged and changes
        ' nothing.
        Try
            X = OB.SelectedIndex
            N = OB.SelectedItem
        Catch ex As Exception
        X = -1
        End Try

        If X = -1 Then
            DSTFS (1,1,"Error:联系人 Selectindex=-1", 0)  
        Else
        '-- 判断 X 在下拉菜单中的序号，0=ANL 1=B1 2=B2
       
        TY = 0    '默认
        ' Entry 0 means no contact and stores 0. Entry X stands for contact E4P(X-1), whose E4TY
        ' value picks the caption LangStr(117 + TY).
        If X = 0 Then
            K = 0
        Else
            K = X  'X=1,E40   X=2, E41
            TY = E4TY(E4P(X - 1))
        End If
        ' The value stored at field 48 is the combo index itself, not the E4P entry.
        IntToDD(CH, I, 48, K)
        With AF6数字信道1
            Try
                Forminit = True
                .CB发射联系人.SelectedIndex = X
                .DGV1.Rows(DGV1RI).Cells(7).Value = N
                .LTTxContact.Visible = False   
                If X=0 Then
                        .LBcall.Text = ""
                Else
                    LBcallTY = TY
                    .LBcall.Text = LangStr(117 + TY)  'E4TY 前面已经转换为 TY =0  1  2
                End If
            Catch ex As Exception
            End Try
            Try
                ' The alarm jump-channel reset runs after every accepted change, and any exception
                ' from it is ignored.
                E_EM数字告警.报警跳转信道_Reset(0)
            Catch ex As Exception
            End Try 
            Forminit = False
        End With
        End If
    End Sub
    Sub CB接收组列表SC(ByVal OB As Object)
        If Forminit Then Exit Sub
        Dim I As Integer  
        Dim X As Integer
        X = OB.SelectedIndex     
        ' Index -1 means nothing is selected and leaves the channel unchanged; otherwise the index
        ' is stored at field 50.
        If X = -1 Then Exit Sub
        I = CHDI(DGV1RI)
        IntToDD(CH, I, 50, X)
        Forminit = True
        With AF6数字信道1
            .CB接收组列表.SelectedIndex = X
            .DGV1.Rows(DGV1RI).Cells(8).Value = .CB接收组列表.SelectedItem
            .LTRxGroup.Visible = False    
        End With
            Forminit = False
    End Sub
    Sub AF6加密enable(bl As Boolean)
        With AF6数字信道1
            .CK随机密钥加密.Enabled = BL
            .CK多密钥解密.Enabled = BL
            ' The key label and combo follow BL only when WorkENC is 0, and disabling them also
            ' resets the key selection to 0.
            If WorkENC = 0 Then
                .LB基本加密密钥.Enabled = BL
                .CB加密密钥.Enabled = BL
                Try
                    If BL = 0 Then
                        .CB加密密钥.SelectedIndex = 0
                    End If
                Catch ex As Exception
                End Try
            End If
        End With
    End Sub
    ''' <summary>
    ''' Unlike AF6加密enable, this toggles only the key label and combo, whatever WorkENC holds.
    ''' </summary>
    Sub AF6混合数字enable(bl As Boolean)
        With AF6数字信道1
            .LB基本加密密钥.Enabled = BL
            .CB加密密钥.Enabled = BL
        End With
    End Sub
End Module
