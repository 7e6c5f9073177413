'语言表: LS(0, n) 中文, LS(1, n) English, LS(2, n) 同英文
Module D_Lang
    Private ReadOnly LangTable() As String = {
        "0|编程软件 |Programming Software ", "10|机型|Model", "11|基本信息|Basic Info", "12|常规设置|General Settings",
        "13|区域|Zones", "14|联系人|Contacts", "16|扫描列表|Scan Lists", "17|数字信道|Digital Channels",
        "18|模拟信道|Analog Channels", "28|按键|Keys", "32|提示音|Prompt Tones",
        "104|无|None", "105|模拟|Analog", "106|数字|Digital", "107|模拟和数字|Analog and Digital",
        "117|个呼|Private Call", "118|组呼|Group Call", "119|全呼|All Call",
        "165|数字|Digital", "167|呼叫|Call", "168|短信|Message",
        "244|低|Low", "245|高|High", "246|关|Off", "361|选定信道|Selected Channel",
        "500|信息|Message", "502|别名无效|Invalid name", "513|是|Yes", "514|否|No", "532|文件载入失败|File load failed",
        "600|无|None", "601|高低功率|Power High/Low", "602|监听|Monitor", "603|扫描|Scan", "605|脱网|Talk Around",
        "606|声控|VOX", "607|静噪关闭|Squelch Off", "608|电量显示|Battery", "609|紧急报警|Emergency",
        "612|信道加|Channel Up", "613|信道减|Channel Down", "663|加密|Encryption", "666|区域切换|Zone Switch",
        "667|单键呼叫1|One Touch 1", "668|单键呼叫2|One Touch 2", "669|短信|Message", "670|联系人|Contacts", "671|时隙切换|Slot Switch",
        "1201|序号|No.", "1203|信道别名|Channel Alias", "1204|接收频率|RX Frequency", "1205|发射频率|TX Frequency",
        "1206|功率级别|Power", "1207|色码|Colour Code", "1208|时隙|Time Slot", "1209|发射联系人|TX Contact",
        "1210|接收组列表|RX Group", "1211|扫描列表|Scan List", "1212|只接收|RX Only"}
    Public Sub LangInit()
        Dim S() As String
        For Each T As String In LangTable
            S = T.Split("|"c)
            LS(0, Val(S(0))) = S(1)
            LS(1, Val(S(0))) = S(2)
            LS(2, Val(S(0))) = S(2)
        Next
    End Sub
    Public Function LangStr(ByVal N As Integer) As String
        Return LS(LangCode, N)
    End Function
    Public Function LangNone() As String
        Return LangStr(600)
    End Function
    '数字信道表头与标签
    Public Sub AF数字信道_Lang()
        Dim K() As Integer = {1201, 1203, 1204, 1205, 1206, 1207, 1208, 1209, 1210, 1211, 1212}
        With AF6数字信道1
            For I = 0 To 10
                .DGV1.Columns(I).HeaderText = LangStr(K(I))
            Next
            .LB信道别名.Text = LangStr(1203)
            .LB接收频率.Text = LangStr(1204)
            .LB发射频率.Text = LangStr(1205)
            .LB功率级别.Text = LangStr(1206)
            .LB色码.Text = LangStr(1207)
            .LB时隙.Text = LangStr(1208)
            .LB发射联系人.Text = LangStr(1209)
            .LB接收组列表.Text = LangStr(1210)
            .LB扫描列表.Text = LangStr(1211)
            .CK只接收.Text = LangStr(1212)
            For Each L As IList In New IList() {.CB功率级别.Items, .LTpower.Items}
                L(0) = 功率表(0) : L(1) = 功率表(1)
            Next
        End With
    End Sub
End Module
