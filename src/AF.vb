''' <summary>
''' Main window: on load it sets up language and settings, relabels two tree views, then opens the
''' file at PathNewLoad. Clicking a tree node opens a page through TCopen, chosen by the node's
''' numeric tag. Menu and toolbar handlers open a file, load a parameter file, show modal dialogs,
''' close tabs and switch language. A language switch saves the choice, closes all tabs, then
''' relabels the trees and the title.
''' </summary>
Public Class AF

    Private Sub AF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Language and settings are set up before TreeView语言 reads LangStr for the node text.
        D_Lang.LangInit()
        Csetting.SettingINI()
        TreeView语言()
        ' The Open menu uses this same call with a chosen file name.
        OpenToolStripButtonClick0(PathNewLoad, True)
    End Sub
    '==============树节点文字 = LangStr(节点Tag)==============
    Sub TreeView语言()
        Dim TN, TN1 As TreeNode
        ' Only two levels are relabelled; deeper nodes keep their designer text.
        For Each TV As TreeView In New TreeView() {TreeView1, TreeView2}
            For Each TN In TV.Nodes
                ' A non-numeric tag gives Val 0, so the node shows LangStr(0).
                TN.Text = LangStr(Val(TN.Tag))
                For Each TN1 In TN.Nodes
                    TN1.Text = LangStr(Val(TN1.Tag))
                Next
            Next
            TV.ExpandAll()
        Next
    End Sub
    '==============树节点打开画面==============
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick, TreeView2.NodeMouseClick
        ' Tags with no Case, such as 15, do nothing. Example: tag "28" opens AF3 and passes 28 on.
        Dim LI As Integer = Val(e.Node.Tag)
        Select Case LI
            Case 11
                TCopen(AF1, LI)
            Case 12
                TCopen(AF2A, LI)
            Case 28
                TCopen(AF3, LI)
            Case 32
                TCopen(AF4, LI)
            Case 13
                TCopen(AFE0区域, LI)
            Case 16
                TCopen(AFE1扫描, LI)
            Case 17
                TCopen(AF6数字信道1, LI)
            Case 18
                TCopen(AFCA, LI)
            Case 14
                TCopen(AFE4联系人, LI)
        End Select
    End Sub

    Private Sub OpenMenuitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenMenuitem.Click, ToolOpen.Click
        ' Cancelling either step leaves the loaded data as it was.
        If Not OpenFileDialogOPEN("") Then Exit Sub
        If OFD.ShowDialog() <> DialogResult.OK Then Exit Sub
        OpenToolStripButtonClick0(OFD.FileName, True)
    End Sub

    Private Sub 参数档Menuitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 参数档Menuitem.Click
        If Not OpenFileDialogOPEN("") Then Exit Sub
        If OFD.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            ' Forms are reloaded only on success; an exception also counts as failure and shows
            ' the message.
            Runcode = File参数档载入(OFD.FileName)
            If Runcode Then ALL_LoadformOP()
        Catch ex As Exception
            Runcode = False
        End Try
        If Not Runcode Then FormMsgBox(LangStr(500), &HD5, LangStr(532))
    End Sub

    Private Sub 读频Menuitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 读频Menuitem.Click, Tool读频.Click
        AF读频.ShowDialog()
    End Sub

    Private Sub ISPMenuitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ISPMenuitem.Click
        AFISP.ShowDialog()
    End Sub

    Private Sub CloseOtherMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseOtherMenuItem.Click
        CloseOtherMenuItemClick()
    End Sub

    Private Sub CloseALLMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseALLMenuItem.Click
        CloseALLMenuItemClick()
    End Sub
    '==============语言 0=中文 1=English==============
    Private Sub LChinese_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LChinese.Click, Toolchinese.Click
        LangSet("Chinese", 0)
    End Sub

    Private Sub LEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LEnglish.Click, ToolEnglish.Click
        LangSet("English", 1)
    End Sub

    Sub LangSet(STR1 As String, N As Integer)
        Langss = STR1
        LangCheck(N)
        SettingINI_save()
        ' 分页标题随语言改变,先全部关闭
        CloseALLMenuItemClick()
        ' Trees are relabelled after the tabs close, and the title is LangStr(0) followed by
        ' ProgVer and ProgDate.
        TreeView语言()
        Me.Text = LangStr(0) & ProgVer & ProgDate
    End Sub
End Class
