' A Windows Forms editor for digital channels: a grid lists the channels, and detail controls edit
' the channel selected in it. Each grid row maps through CHDI to a channel index, and edits are
' written straight into the shared byte table CH at fixed offsets, or into CHname for aliases.
' Clicking a cell either loads the row into the detail controls or lays a text box or list box
' over the cell; hiding that overlay returns focus to the grid. Forminit is a shared guard flag
' that is set to True around programmatic control updates, so that the change handlers, which exit
' while it is True, do not run again. DGV1RI holds the grid row that is being edited, and most
' handlers read it instead of the grid's own current cell.
Partial Public Class AF6数字信道1
    Inherits System.Windows.Forms.Form

    Private Sub AF6数字信道1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The two add controls are shown only when TVDebug is set.
            UPADDn.Visible = TVDebug
            BNaddn.Visible = TVDebug
            Z_Disp.SetDGV双缓冲(DGV1, True)
            D_Lang.AF数字信道_Lang()
            ' The lists are built before the grid and row 0 is loaded, so the combo boxes already
            ' hold items when the row's values are put into them.
            Group_ListINIT(False)
            DScan_listINIT(False)
            RxGroup_ListINIT(False)
            ' Row 0 is loaded first, so the detail panel is never empty after the form opens.
            DGV1RI = 0
            AF6DGV1_INIT()
            FreqBandSelect()
            AF6CHDsetup(DGV1RI)
            ' The language text is applied a second time after the setup calls, which may
            ' overwrite control text set during setup.
            D_Lang.AF数字信道_Lang()
            BNadddel更新()

            CHnum_Recount()
            UP接收频率.Enabled = False
            CB功率级别.Enabled = False
            ' These three controls are disabled last, after the row has been loaded into them.
            UP发射频率.Enabled = False

        Catch ex As Exception
        End Try

    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub AF6数字信道1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim W As Integer = Me.Width
        ' The grid is hidden while its size changes and shown again after Refresh.
        DGV1.Visible = False
        ' Wide windows get a fixed grid size; narrower ones track the width. For example, a width
        ' of 1000 gives a grid 580 wide (1000 - 420) and 411 high.
        If W > 1230 Then
            DGV1.Width = 835
            DGV1.Height = 395
        Else
            DGV1.Width = W - 390 - 30
            DGV1.Height = 411
        End If
        DGV1.Refresh()
        DGV1.Visible = True
    End Sub

    Public Sub BNadddel更新()
        ' Adding is blocked only when digital plus analog channels total exactly 256, for example
        ' 200 + 56.
        If CHDn + CHAn = 256 Then
            BNAdd.Enabled = False
        Else
            BNAdd.Enabled = True
        End If
        ' Deleting is blocked at one digital channel, so at least one always remains.
        If CHDn = 1 Then
            BNdel.Enabled = False
        Else
            BNdel.Enabled = True
        End If
    End Sub
    Private Sub CB色码_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB色码.SelectedIndexChanged
        CB色码SC(CB色码)
    End Sub
    Private Sub LTCC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LTCC.SelectedIndexChanged
        CB色码SC(LTCC)
    End Sub
    Private Sub LTCC_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LTCC.LostFocus
        DLTvisible(LTCC, 5)
    End Sub
    Private Sub LTCC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LTCC.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            DLTvisible(LTCC, 5)
        End If
    End Sub
    Private Sub LTCC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LTCC.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DLTvisible(LTCC, 5)
        End If
    End Sub
    ''' <summary>
    ''' Closes a list-box overlay and puts the selection back on column L of the current row. The
    ''' callers use column 4 for power, 5 for colour code, 7 for transmit contact and 8 for receive
    ''' group.
    ''' </summary>
    Public Sub DLTvisible(ByVal OB As ListBox, ByVal L As Integer)

        OB.Visible = False
        ' DGV1RI is synced from the grid's current cell here, so a later handler sees the row that
        ' the overlay belonged to.
        DGV1RI = DGV1.CurrentCell.RowIndex
        If DGV1RI <> -1 Then
            Try
                DGV1.Rows(DGV1RI).Cells(L).Selected = True
                DGV1.Focus()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub LTTxContact_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LTTxContact.SelectedIndexChanged
        ' Suppressed during guarded updates, and while the form is hidden, so that loading a row
        ' does not write its own values back.
        If Forminit Or Not Me.Visible Then Exit Sub
        Try

            CB发射联系人SC(LTTxContact)
        Catch ex As Exception
            Runng = "LTTxContact:" + ex.Message
        End Try

    End Sub

    Private Sub CB发射联系人_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB发射联系人.SelectedIndexChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        Try
            CB发射联系人SC(CB发射联系人)
        Catch ex As Exception
            Runng = "CB发射联系人:" + ex.Message
        End Try
    End Sub

    Private Sub LTTxContact_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LTTxContact.LostFocus
        DLTvisible(LTTxContact, 7)
    End Sub
    Private Sub LTTxContact_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LTTxContact.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DLTvisible(LTTxContact, 7)
        End If
    End Sub

    Private Sub LTTxContact_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LTTxContact.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            DLTvisible(LTTxContact, 7)
        End If
    End Sub

    Private Sub CB功率级别_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB功率级别.SelectedIndexChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        CB功率级别SC(CB功率级别)
    End Sub

    Private Sub LTpower_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LTpower.SelectedIndexChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        CB功率级别SC(LTpower)
    End Sub

    Private Sub LTpower_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LTpower.LostFocus
        DLTvisible(LTpower, 4)
    End Sub

    Private Sub LTpower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LTpower.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            DLTvisible(LTpower, 4)
        End If
    End Sub

    Private Sub LTpower_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LTpower.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DLTvisible(LTpower, 4)
        End If
    End Sub

    Private Sub CB接收组列表_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB接收组列表.SelectedIndexChanged
        CB接收组列表SC(CB接收组列表)
    End Sub

    Private Sub LTRxGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LTRxGroup.SelectedIndexChanged
        CB接收组列表SC(LTRxGroup)
    End Sub
    Private Sub LTRxGroup_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LTRxGroup.LostFocus
        DLTvisible(LTRxGroup, 8)
    End Sub

    Private Sub LTRxGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LTRxGroup.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            DLTvisible(LTRxGroup, 8)
        End If
    End Sub
    Private Sub LTRxGroup_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LTRxGroup.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DLTvisible(LTRxGroup, 8)
        End If
    End Sub

    Private Sub UPDrxfreq_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UPDrxfreq.GotFocus
    End Sub

    Private Sub UPDrxfreq_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UPDrxfreq.LostFocus
    End Sub

    ''' <summary>
    ''' Escape or a right click closes the spin-box overlay and reselects column 2, the receive
    ''' frequency column.
    ''' </summary>
    Private Sub UPDrxfreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UPDrxfreq.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            UPFreqvisible(UPDrxfreq, 2)
        End If
    End Sub
    Private Sub UPDrxfreq_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UPDrxfreq.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            UPFreqvisible(UPDrxfreq, 2)
        End If
    End Sub

    Private Sub UPDrxfreq_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UPDrxfreq.ValueChanged
        ' Column 2 and CH offset 36 hold the receive frequency. The value is mirrored into UP接收频率.
        UP频率VC2(2, 36, UPDrxfreq, UP接收频率)

    End Sub

    Private Sub UP接收频率_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UP接收频率.ValueChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        UP频率VC2(2, 36, UP接收频率, UPDrxfreq)
    End Sub

    Private Sub UP接收频率_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UP接收频率.GotFocus
        ' FreqPP is non-zero while a cell overlay opened by DGV1_CellClick is up, so focusing here
        ' closes it first.
        If FreqPP > 0 Then
            AF6_Setup.DGV1控件Hide(False)
        End If

    End Sub
    Private Sub UPDtxfreq_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UPDtxfreq.LostFocus
    End Sub

    Private Sub UPDtxfreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UPDtxfreq.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            UPFreqvisible(UPDtxfreq, 3)
        End If

    End Sub

    Private Sub UPDtxfreq_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UPDtxfreq.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            UPFreqvisible(UPDtxfreq, 3)
        End If

    End Sub

    Private Sub UPDtxfreq_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UPDtxfreq.ValueChanged
        ' Column 3 and CH offset 40 hold the transmit frequency, mirrored into UP发射频率.
        UP频率VC2(3, 40, UPDtxfreq, UP发射频率)
    End Sub

    Private Sub UP发射频率_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UP发射频率.ValueChanged
        UP频率VC2(3, 40, UP发射频率, UPDtxfreq)
    End Sub

    Private Sub UP发射频率_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UP发射频率.GotFocus
        If FreqPP > 0 Then
            AF6_Setup.DGV1控件Hide(False)
        End If

    End Sub
    ''' <summary>
    ''' Writes the frequency from control UPUP1 into channel CHDI(DGV1RI) at CH offset J and into
    ''' grid column X, then copies it into the paired control UPUP. With CK频率同步 ticked, the same
    ''' value is also written to the other direction.
    ''' </summary>
    Public Sub UP频率VC2(ByVal X As Integer, ByVal J As Integer, ByVal UPUP1 As NumericUpDown, ByVal UPUP As NumericUpDown)
        ' Leaves without writing when the grid is empty, updates are suppressed, no row is set, or
        ' DGV1RI points past the last row.
        If DGV1.Rows.Count = 0 Then Exit Sub
        If Forminit Or Not Me.Visible Then Exit Sub
        If DGV1RI = -1 Then Exit Sub
        If DGV1.Rows.Count - 1 < DGV1RI Then Exit Sub
        Dim Z As Integer = CHDI(DGV1RI)
        Dim f As Double = UPUP1.Value
        ' In band 2 the typed value goes through FreqCheck, and the result is written back into
        ' the source control under the guard so its own handler does not fire again.
        If FreqBand = 2 Then
            f = FreqCheck(f)
            Forminit = True
            UPUP1.Value = CDec(f)
            Forminit = False
        End If
        ' The guard stays set through the CH write and the mirror update, so the paired control's
        ' ValueChanged exits at its first check.
        Forminit = True
        FreqToCH(CH, Z, J, f)
        DGV1.Rows(DGV1RI).Cells(X).Value = f
        UPUP.Value = CDec(f)
        If CK频率同步.Checked Then
            Forminit = True
            Select Case X
                ' Editing transmit (X = 3) copies the value to the receive controls, grid column 2
                ' and offset 36. Editing receive (X = 2) copies it to the transmit side at column
                ' 3 and offset 40.
                Case 3

                    UPDrxfreq.Value = CDec(f) ''频率同步 接收===========
                    UP接收频率.Value = CDec(f)
                    DGV1.Rows(DGV1RI).Cells(2).Value = f
                    FreqToCH(CH, Z, 36, f)


                Case 2

                    UPDtxfreq.Value = CDec(f) ''频率同步 发射===========
                    UP发射频率.Value = CDec(f)
                    DGV1.Rows(DGV1RI).Cells(3).Value = f
                    FreqToCH(CH, Z, 40, f)

            End Select

            Forminit = False
        End If
        脱网Check(Z)
        Forminit = False

    End Sub
    ''' <summary>
    ''' Same as UP频率VC2, but takes the value FF directly. It skips FreqCheck and updates only the
    ''' target control UPUP.
    ''' </summary>
    Public Sub UP频率VC(ByVal X As Integer, ByVal J As Integer, ByVal FF As Double, ByVal UPUP As NumericUpDown)
        If DGV1.Rows.Count = 0 Then Exit Sub
        If Forminit Or Not Me.Visible Then Exit Sub
        If DGV1RI = -1 Then Exit Sub
        If DGV1.Rows.Count - 1 < DGV1RI Then Exit Sub
        Dim Z As Integer = CHDI(DGV1RI)
        Forminit = True
        FreqToCH(CH, Z, J, FF)
        DGV1.Rows(DGV1RI).Cells(X).Value = FF
        UPUP.Value = CDec(FF)

        If CK频率同步.Checked Then
            Forminit = True
            Select Case X
                Case 3

                    UPDrxfreq.Value = CDec(FF) ''频率同步 接收===========
                    UP接收频率.Value = CDec(FF)
                    DGV1.Rows(DGV1RI).Cells(2).Value = FF
                    FreqToCH(CH, Z, 36, FF)


                Case 2

                    UPDtxfreq.Value = CDec(FF) ''频率同步 发射===========
                    UP发射频率.Value = CDec(FF)
                    DGV1.Rows(DGV1RI).Cells(3).Value = FF
                    FreqToCH(CH, Z, 40, FF)

            End Select
            Forminit = False
        End If
        脱网Check(Z)
        Forminit = False
    End Sub
    ''' <summary>
    ''' When transmit and receive are equal, the 脱网 option is disabled and unticked. Its bit (value
    ''' 2) in CH offset 59 is cleared here, because the guard stops CK脱网_CheckedChanged from doing
    ''' it. For example, 7 And 253 gives 5.
    ''' </summary>
    Private Sub 脱网Check(ByVal Z As Integer)
        Dim J As Integer = 59
        If UP发射频率.Value = UP接收频率.Value Then
            CK脱网.Enabled = False
            Forminit = True
            CK脱网.Checked = False
            CH(Z, J) = CH(Z, J) And 253
        Else
            CK脱网.Enabled = True
        End If
        ' Clears the guard on every path, including for callers that set it before calling.
        Forminit = False
    End Sub
    ''' <summary>
    ''' OB is typed Object, so .Visible is resolved at run time. Selection errors are swallowed so
    ''' the overlay is still hidden.
    ''' </summary>
    Public Sub UPFreqvisible(ByVal OB As Object, ByVal X As Integer)
        Try
            If DGV1.Rows.Count > 0 Then
                Try
                    DGV1.Rows(DGV1RI).Cells(X).Selected = True
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            P = 0
        End Try
        OB.Visible = False
    End Sub

    Private Sub DGV1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.Click
        If FreqPP > 0 Then
            AF6_Setup.DGV1控件Hide(False)
        End If


    End Sub

    ''' <summary>
    ''' A click on a header cell (row -1) only closes an open overlay.
    ''' </summary>
    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

        If e.RowIndex = -1 Then
            If FreqPP > 0 Then

                AF6_Setup.DGV1控件Hide(False)
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Handling the event, even with an empty body, stops the grid from showing its default error
    ''' dialog when a cell value cannot be converted.
    ''' </summary>
    Private Sub DGV1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGV1.DataError
    End Sub

    ''' <summary>
    ''' Entering any data cell loads its row into the detail controls. Header events are ignored.
    ''' </summary>
    Private Sub DGV1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEnter
        If Forminit Or Not Me.Visible Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        DGV1RI = e.RowIndex
        AF6CHDsetup(DGV1RI)
        Forminit = False
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then
            If FreqPP > 0 Then

                AF6_Setup.DGV1控件Hide(False)
            End If
            Exit Sub
        End If
        ' DGV1RI is set before the overlays are hidden and the row is loaded, so both act on the
        ' clicked row.
        DGV1RI = e.RowIndex
        Dim y As String
        Dim x As Integer
        x = e.RowIndex

        AF6_Setup.DGV1控件visible(False)
        Try
            Forminit = True
            ' The label shows a 1-based channel number: row 0 shows "1".
            LBCHno.Text = CStr(DGV1RI + 1)
            AF6CHDsetup(DGV1RI)
            Forminit = False
        Catch ex As Exception

        End Try

        Dim J As Integer
        J = e.ColumnIndex
        y = DGV1(J, x).Value
        ' Columns 1 and 5 to 9 open an editor overlay. Columns 2 to 4 and 10 to 11 only load the
        ' row. FreqPP records which overlay is open, so that focus handlers elsewhere can close
        ' it.
        Select Case J
            Case 0
                AF6_Setup.DGV1控件visible(False)

            Case 1 ''别名
                ' The row is saved as text, and the LostFocus handlers later use it to find the
                ' channel.
                F6DGV1edit = CStr(x)
                FreqPP = 1
                With Me.TextBoxD
                    ' The text box is placed over the clicked cell's screen rectangle and made 5
                    ' pixels taller than the cell.
                    .Top = DGV1.Top + DGV1.GetCellDisplayRectangle(J, x, False).Y
                    .Left = DGV1.Left + DGV1.GetCellDisplayRectangle(J, x, False).X
                    .Width = DGV1.GetCellDisplayRectangle(J, x, False).Width
                    .Height = DGV1.GetCellDisplayRectangle(J, x, False).Height + 5
                    ' The editor starts from the stored channel name, not from the cell text.
                    .Text = CHname(CHDI(DGV1RI))
                    .Visible = True
                    .Focus()
                End With

            Case 2 ''接收频率
            Case 3 ''发射频率
            Case 4
            Case 5 ''色码
                FreqPP = 5

                DGVListboxSHow1(DGV1, LTCC, J, x, y, 16, DGV信道数1)

            Case 6 ''时隙
                FreqPP = 6
                DGVListboxSHow(DGV1, LTSlot, J, x, y)

            Case 7 ''发射联系人
                FreqPP = 7
                ' The item counts passed are E4num + 1 and E5num + 1.
                DGVListboxSHow22(DGV1, LTTxContact, J, x, y, E4num + 1, DGV信道数1)
            Case 8 ''接收组列表

                FreqPP = 8
                DGVListboxSHow22(DGV1, LTRxGroup, J, x, y, E5num + 1, DGV信道数1)

            Case 9
                DGVListboxSHow(DGV1, LTScan, J, x, y)

            Case 10
            Case 11
        End Select

    End Sub

    Private Sub TextBoxD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxD.TextChanged
    End Sub

    Private Sub TextBoxD_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxD.DoubleClick
        TT_DClick(TextBoxD)
    End Sub

    Private Sub TextBoxD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxD.KeyPress
        Dim x As Integer = DGV1RI
        Select Case e.KeyChar
            Case ChrW(Keys.Back)
            ' Escape discards the edit: the overlay is hidden and the selection goes back to
            ' column 0 of the row, with the guard set so CellEnter does not reload it.
            Case ChrW(Keys.Escape)
                Forminit = True
                TextBoxD.Visible = False
                DGV1.Focus()
                DGV1.Rows(x).Cells(0).Selected = True
                Forminit = False
                e.KeyChar = ""
            ' Enter commits through TTNameSet, with TT信道别名 as the mirrored second field.
            Case ChrW(Keys.Enter)
                TTNameSet(TextBoxD, CHDI(x), TT信道别名, DGV1, DGV1RI)
                TextBoxD.Visible = False
                e.KeyChar = ""

        End Select
        Forminit = False
    End Sub
    Private Sub TextBoxD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxD.LostFocus
        If Forminit Or Not Me.Visible Then Exit Sub
        ' If the overlay is still visible, it was closed neither by Enter nor by Escape, so the
        ' text is committed. The row saved when it opened is used, since a click elsewhere may
        ' already have moved DGV1RI.
        If TextBoxD.Visible Then
            TTNameSet(TextBoxD, CHDI(F6DGV1edit), TT信道别名, DGV1, DGV1RI)
        End If
        TextBoxD.Visible = False
        LB信道别名.Focus()
    End Sub
    ''' <summary>
    ''' Validates the text box against name(CHDI(index)). An empty entry restores the old name and
    ''' keeps focus. An unchanged entry writes nothing. A new name is stored only if NSname_CheckCH
    ''' accepts it; otherwise a message is shown and the old name kept.
    ''' </summary>
    Private Function TextboxD_Name(ByVal P As Integer, ByVal index As Integer, ByRef name() As String) As Boolean

        ''ctt联系人, 呼叫标示符,15个字符 
        Runcode = True
        Dim I As Integer = CHDI(index)
        Dim BBB As Boolean
        Dim S As String
        BBB = True
        S = name(I)

        Dim TTT As String
        TTT = Trim(TextBoxD.Text)
        Select Case TTT
            Case ""
                TextBoxD.Text = S
                TextBoxD.SelectionStart = Len(S)
                TextBoxD.Focus()
                TTT = S
                BBB = False
            Case S
            Case Else
                If NSname_CheckCH(TTT) Then
                    name(I) = TTT
                    Forminit = False

                Else
                    MsgBox.FormMsgBox(LangStr(500), 83, LangStr(502))

                    TTT = S
                    BBB = False
                End If

        End Select
        TT信道别名.Text = LangStr(1203) + " : " + TTT
        ' BBB is False after an empty or rejected entry, so the grid cell and overlay are left as
        ' they are.
        If BBB Then

            Forminit = True
            Try
                DGV1.Item(1, DGV1RI).Value = TTT
                TextBoxD.Visible = False
                DGV1.CurrentCell = DGV1.Item(0, DGV1RI)
            Catch ex As Exception

            End Try
        End If
        Forminit = False
        ' Returns Runcode, which is set True on entry.
        Return Runcode
    End Function

    Private Sub TT信道别名_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TT信道别名.TextChanged
        If Forminit Or Not Me.Visible Then Exit Sub
    End Sub
    Private Sub TT信道别名_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TT信道别名.DoubleClick
        TT_DClick(TT信道别名)
    End Sub

    Private Sub TT信道别名_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TT信道别名.KeyPress
        ' Escape reselects column 1, the alias column, without restoring the field's text.
        Dim L_x As Integer = 1
        Dim x As Integer = DGV1RI
        Select Case e.KeyChar
            Case ChrW(Keys.Back)
            Case ChrW(Keys.Escape)
                Forminit = True
                DGV1.Rows(x).Cells(L_x).Selected = True
                Forminit = False
                e.KeyChar = ""
            Case ChrW(Keys.Enter)
                TTNameSet(TT信道别名, CHDI(x), TextBoxD, DGV1, DGV1RI)
                e.KeyChar = ""
        End Select
        Forminit = False
    End Sub

    Private Sub TT信道别名_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TT信道别名.LostFocus
        If Forminit Or Not Me.Visible Then Exit Sub
        ' While the grid overlay is visible, the name is committed to the row where that overlay
        ' opened; otherwise it goes to the current row.
        If TextBoxD.Visible Then
            TTNameSet(TT信道别名, CHDI(F6DGV1edit), TextBoxD, DGV1, DGV1RI)
        Else
            TTNameSet(TT信道别名, CHDI(DGV1RI), TextBoxD, DGV1, DGV1RI)
        End If
        TextBoxD.Visible = False
    End Sub
    ''' <summary>
    ''' Commits ob's text as the name of channel Z. Empty text restores the stored name and
    ''' refocuses ob. An unchanged name just reselects the grid cell. A new name must pass
    ''' NSname_CheckCH; it is then stored in CHname, copied to ob1 and written to column 1 of row
    ''' dgvP. A rejected name shows a message and reverts ob.
    ''' </summary>
    Private Function TTNameSet(ByVal ob As TextBox, ByVal Z As Integer, _
       ByVal ob1 As TextBox, ByVal dgv As DataGridView, ByVal dgvP As Integer) As Boolean
        Runcode = True
        Dim RRR As Boolean
        RRR = False
        Dim NNN As Boolean
        NNN = False
        Dim S As String
        S = CHname(Z)
        Dim TTT As String
        TTT = Trim(ob.Text)
        Select Case TTT
            Case ""
                NNN = True
            Case S
                Forminit = False
                RRR = True
            Case Else
                If NSname_CheckCH(TTT) Then
                    CHname(Z) = TTT
                    Forminit = True
                    ' The mirror is updated under the guard, so its own TextChanged handler exits.
                    ob1.Text = TTT
                    RRR = True
                Else
                    MsgBox.FormMsgBox(LangStr(500), 21, LangStr(502))
                    ob.Text = S
                End If
        End Select

        ' Empty input keeps the user in ob with the caret at the end of the restored name.
        If NNN Then
            ob.Text = S
            ob.SelectionStart = Len(S)
            ob.Focus()
        Else
            ' A rejected name leaves RRR False, so the grid still shows the old name.
            If RRR Then
                Forminit = True
                Try
                    dgv.Focus()
                    dgv.Rows(dgvP).Cells(1).Value = TTT
                    dgv.Rows(dgvP).Cells(1).Selected = True
                Catch ex As Exception
                End Try
            End If
        End If
        Forminit = False
        Return Runcode
    End Function

    Private Sub CB发射允许条件_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB发射允许条件.SelectedIndexChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        Dim Z As Integer = Zdgv1控件Hide()
        Dim Data1 As Byte = CH(Z, 33)
        ' 207 clears the bits worth 16 and 32. The selected index is shifted into them: 255 And
        ' 207 gives 207, and index 2 gives 32, so 239 is stored.
        Data1 = Data1 And 207
        Dim txCond As Byte = CByte(CB发射允许条件.SelectedIndex * 16)
        CH(Z, 33) = Data1 Or txCond
    End Sub

    Private Sub CK个呼确认_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CK个呼确认.CheckedChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        ' Each detail-control write goes to the channel of the selected grid row, and open
        ' overlays are closed first.
        Dim Z As Integer = Zdgv1控件Hide()
        CH_CKSET(Z, 52, 4, CK个呼确认.Checked)
    End Sub
    ''' <summary>
    ''' Any error from hiding the overlays is swallowed, so the channel index is still returned.
    ''' </summary>
    Private Function Zdgv1控件Hide() As Integer
        Try
            AF6_Setup.DGV1控件Hide(False)
        Catch ex As Exception
        End Try
        Return CHDI(DGV1RI)
    End Function

    Private Sub CB信道编号_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB信道编号.MouseHover
        AF6_Setup.DGV1控件Hide(False)
    End Sub

    Private Sub CB信道编号_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB信道编号.GotFocus
        AF6_Setup.DGV1控件Hide(False)
    End Sub
    Private Sub CB信道编号_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB信道编号.SelectedIndexChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        ' The combo's index is used directly as the grid row, which relies on the combo items
        ' being in grid order.
        DGV1RI = CB信道编号.SelectedIndex
        AF6CHDsetup(CB信道编号.SelectedIndex)
    End Sub

    Private Sub CK脱网_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CK脱网.CheckedChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        Dim Z As Integer = Zdgv1控件Hide()
        ' Only the bit worth 2 is replaced. For example, 5 becomes 7 when ticked and stays 5 when
        ' unticked. While transmit equals receive, 脱网Check keeps this box disabled, so the bit
        ' cannot be set then.
        Dim Data1 As Byte = CH(Z, 59) And 253 ''脱网发射运行
        If CK脱网.Checked Then Data1 = Data1 Or 2
        CH(Z, 59) = Data1
    End Sub

    Private Sub LTSlot_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LTSlot.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' 191 clears only bit 6 (value 64); the other bits are kept. Example: 65 becomes 1 when
    ''' unticked and 65 when ticked.
    ''' </summary>
    Private Sub CK只接收_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CK只接收.CheckedChanged
        If Forminit Or Not Me.Visible Then Exit Sub
        Dim Z As Integer = Zdgv1控件Hide()
        Dim Data1 As Byte = CH(Z, 33) And 191
        If CK只接收.Checked Then Data1 = Data1 Or 64
        CH(Z, 33) = Data1
        ' The inverse of the tick is passed, so ticking receive-only passes False.
        DRXonly_set(Not CK只接收.Checked)
    End Sub


End Class
