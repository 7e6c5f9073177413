'载入前后的数组与画面初始化
Module Form初始化
    Public Sub WW数组初始化0()
        For Each W() As Byte In {WW01, WW02, WW03, WW04, WW05, WW06, WW07, WW08, WW0A, WW32, WWFF, WWKL, WWML}
            Array.Clear(W, 0, W.Length)
        Next
    End Sub
    Public Sub RRclear(ByVal Disp As Boolean)
        For Each R() As Byte In {RR01, RR02, RR03, RR04, RR05, RR06, RR07, RR08, RR0A, RR32, RRFF, RRKL, RRML}
            Array.Clear(R, 0, R.Length)
        Next
        DSTFF(Disp, True, "RRclear", 0)
    End Sub
    '由列表数组填写全部画面
    Public Sub ALL_LoadformOP()
        Try
            Forminit = True
            AF1.TTMcuMode.Text = Modelname
            AF1.LLB固件日期.Text = MCUdate
            AF2setup()
            AF3setup()
            AF4setup()
            E0DGV = 0 : E1DGV = 0
            AFE0setup(True, 0)
            AFE1setup1(True, 0)
            AFE4setup()
            Group_ListINIT(False)
            DScan_listINIT(False)
            RxGroup_ListINIT(False)
            '加密密钥: 密钥名称按 E7P 顺序, 序号 + 1 = CH(,61)
            AF6数字信道1.CB加密密钥.Items.Clear()
            For I = 0 To E7num - 1
                AF6数字信道1.CB加密密钥.Items.Add(E7Namebuf(E7P(I)))
            Next
            DGV1RI = 0
            AF6DGV1_INIT()
            AF6CHDsetup(0)
            AF6数字信道1.BNadddel更新()
            DGV2RI = 0
            AScan_listINIT(False)
            AF6DGV2_INIT()
            If CHAn > 0 Then AF6CHAsetup(0)
            Runcode = True
        Finally
            Forminit = False
        End Try
    End Sub
End Module
