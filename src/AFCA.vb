Public Class AFCA

    ''' <summary>
    ''' Lists that AF6DGV2_add1 and AF6CHAsetup select from are filled here, so they exist even when
    ''' the data is loaded before the tab is opened.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        CB功率级别A.Items.AddRange(New Object() {功率表(0), 功率表(1)})
        CB亚音解码.Items.AddRange(Z_Tone.ToneList)
        CB亚音编码.Items.AddRange(Z_Tone.ToneList)
        LTRxtone.Items.AddRange(Z_Tone.ToneList)
        LTTxtone.Items.AddRange(Z_Tone.ToneList)
        ' TOT byte 44: index = value - 2 (0 = Off, 3..99); AP4: index = value - 3 (3..36). 5 s a
        ' step, as CB超时禁发时间DP4 lists it.
        CB超时禁发时间.Items.Add("Off")
        For n = 3 To 99
            CB超时禁发时间.Items.Add(n * 5)
        Next
        For n = 3 To 36
            CB超时禁发时间AP4.Items.Add(n * 5)
        Next
    End Sub

    Private Sub AFCA_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The scan list is built before the grid, whose column 8 reads it.
        Forminit = True
        DGV2RI = 0
        AScan_listINIT(True)
        AF6DGV2_INIT()
        AF6CHAsetup(0)
        Forminit = False
    End Sub

    ''' <summary>
    ''' Moving to another row shows that row's channel in the side controls.
    ''' </summary>
    Private Sub DGV_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEnter
        If Forminit Or Not Me.Visible Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        DGV2RI = e.RowIndex
        AF6CHAsetup(DGV2RI)
    End Sub

    ''' <summary>
    ''' A click on the scan-list cell (column 8) opens LTScan over it; a click elsewhere hides the
    ''' editors.
    ''' </summary>
    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        DGV2控件Hide(False)
        If e.RowIndex = -1 Or e.ColumnIndex <> 8 Then Exit Sub
        DGVListboxSHow32(DGV, LTScan, 8, e.RowIndex, DGV(8, e.RowIndex).Value, E1num + 1, CHAn)
    End Sub

    Private Sub CB扫描列表A_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB扫描列表A.SelectedIndexChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        CB扫描列表SCA(CB扫描列表A.SelectedIndex)
    End Sub

    Private Sub LTScan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LTScan.SelectedIndexChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        CB扫描列表SCA(LTScan.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Bit 6 of byte 33 is receive-only; grid column 5 shows it.
    ''' </summary>
    Private Sub CK只接收_CheckedChanged(sender As Object, e As EventArgs) Handles CK只接收.CheckedChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        CH_CKSET(CHAI(DGV2RI), 33, &H40, CK只接收.Checked)
        If CK只接收.Checked Then
            DGV.Rows(DGV2RI).Cells(5).Value = LangStr(513)
        Else
            DGV.Rows(DGV2RI).Cells(5).Value = LangStr(514)
        End If
        RXONLY_SET(Not CK只接收.Checked)
    End Sub

    Private Sub CK尾音消除_CheckedChanged(sender As Object, e As EventArgs) Handles CK尾音消除.CheckedChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        CH_CKSET(CHAI(DGV2RI), 56, &H10, CK尾音消除.Checked)
        TailEnable(CK尾音消除.Checked)
    End Sub

End Class
