Module D_ReadToLoad
    '==============画面以分页打开==============
    '  FM=画面, LI=分页标题的语言序号 LangStr(LI)
    '  已打开则选中该分页; 否则新增分页,把画面放进去
    '==========================================
    Sub TCopen(FM As Form, LI As Integer)
        Dim II As Integer
        Dim STR1 As String
        STR1 = LangStr(LI)
        With AF.TC
            For II = 0 To .TabPages.Count - 1
                If .TabPages(II).Text = STR1 Then
                    .SelectedIndex = II
                    Exit Sub
                End If
            Next
            Dim TP As New TabPage(STR1)
            FM.TopLevel = False
            FM.FormBorderStyle = FormBorderStyle.None
            FM.Dock = DockStyle.Fill
            TP.Controls.Add(FM)
            .TabPages.Add(TP)
            II = .TabPages.Count - 1
            TCTabPages语言index(II) = LI
            FM.Show()
            .SelectedIndex = II
        End With
        Z_Disp.DSTFF(TVDebug, True, "TCopen " & STR1, II)
    End Sub
    '==============画面移出分页==============
    '  I=分页序号, LI=语言序号, BL=true 同时删除分页
    '  画面隐藏后从分页移出, 以后可再打开; 语言序号表上移一格
    '========================================
    Sub TCremove1(I As Integer, LI As Integer, BL As Boolean)
        Dim II As Integer
        Dim TP As TabPage
        If I < 0 Or I >= AF.TC.TabPages.Count Then Exit Sub
        TP = AF.TC.TabPages(I)
        For II = TP.Controls.Count - 1 To 0 Step -1
            If TypeOf TP.Controls(II) Is Form Then
                TP.Controls(II).Hide()
                TP.Controls.RemoveAt(II)
            End If
        Next
        For II = I To TCTabPages语言index.Length - 2
            TCTabPages语言index(II) = TCTabPages语言index(II + 1)
        Next
        If BL Then AF.TC.TabPages.RemoveAt(I)
        Z_Disp.DSTFF(TVDebug, True, "TCremove1 " & LangStr(LI), I)
    End Sub
    '==============分页是否打开==============
    Function TCcheckBL(STR1 As String) As Boolean
        Dim II As Integer
        For II = 0 To AF.TC.TabPages.Count - 1
            If AF.TC.TabPages(II).Text = STR1 Then Return True
        Next
        Return False
    End Function
End Module
