'按键功能表: 代码, LangStr(600 + 代码) 为名称; 0 = 无 (数字表第17项, 模拟表第10项)
Module AF3_按键
    Public BSKP4() As Byte = {1, 2, 3, 5, 6, 7, 8, 9, 12, 13, &H3F, &H42, &H43, &H44, &H45, &H46, &H47, 0}
    Public BSKP4A() As Byte = {1, 2, 3, 5, 6, 7, 8, 9, 12, 13, 0}
    Public BSK1S() As Byte, BSK1L() As Byte, BSK2S() As Byte, BSK2L() As Byte, BTKS() As Byte, BTKL() As Byte
    '预设序号
    Public DFK1S As Integer = 1, DFK1L As Integer = 0, DFK2S As Integer = 2, DFTKS As Integer = 3, DFTKL As Integer = 7
    Public Sub ButtonArraySet(ByVal S() As Byte, ByRef T() As Byte, ByVal CB As ComboBox)
        ' T gets a clone, so combo item i matches T(i) without tying T to the shared table.
        T = S.Clone()
        Forminit = True
        CB.Items.Clear()
        For Each K As Byte In T
            CB.Items.Add(LangStr(600 + K))
        Next
        Forminit = False
    End Sub
    'WW02(P) 在表中的序号, 没有则用预设序号
    Public Function KeyCodeIndex_Find(ByVal L() As Byte, ByVal P As Integer, ByVal DF As Integer, ByRef K As Byte) As Integer
        For I = 0 To UBound(L)
            ' The first match wins. Example: WW02(P) = &H42 in BSKP4 gives index 11 and K = &H42.
            If L(I) = WW02(P) Then K = L(I) : Return I
        Next
        K = L(DF)
        Return DF
    End Function
    '按键 106-111 检查, 不在表中的改为预设
    Public Sub KeyCodeindexfind()
        Dim L() As Byte = BSKP4
        ' Value 1 at byte 92 picks the shorter table.
        If WW02(92) = 1 Then L = BSKP4A
        ButtonArraySet(L, BTKS, AF3.CBTKS)
        ButtonArraySet(L, BTKL, AF3.CBTKL)
        ' DF(I) is the fallback for byte 106 + I. Example: an unknown code at 107 becomes BSKP4(7)
        ' = 8.
        Dim DF() As Integer = {DFTKS, DFTKL, DFK1S, DFK1L, DFK2S, DFK2S}
        Dim K As Byte
        For I = 0 To 5
            ' Only K is written back; the index is not used.
            KeyCodeIndex_Find(L, 106 + I, DF(I), K)
            WW02(106 + I) = K
        Next
    End Sub
End Module
