Imports Valredex
Imports Valredex.My.MyProject
Imports WF = System.Windows.Forms

Public Class 分页测试
    Private Sub 点节点(ByVal TV As TreeView, ByVal N As TreeNode)
        ' TreeView1_NodeMouseClick is non-public, so it is called through reflection with a left
        ' click on N. DoEvents lets queued UI work finish before the asserts.
        Forms.AF.GetType.GetMethod("TreeView1_NodeMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Forms.AF, {TV, New TreeNodeMouseClickEventArgs(N, MouseButtons.Left, 1, 0, 0)})
        WF.Application.DoEvents()
    End Sub

    <Fact>
    Public Sub 树节点以分页打开画面_关闭其他与全部()
        启动()
        Dim T As New List(Of String)
        For Each N As TreeNode In Forms.AF.TreeView1.Nodes(0).Nodes
            点节点(Forms.AF.TreeView1, N)
            T.Add(N.Text)
        Next
        ' Each child node opens its own tab, titled like the node and in click order, nine in all.
        Assert.Equal(9, Forms.AF.TC.TabPages.Count)
        Assert.Equal(T, Forms.AF.TC.TabPages.Cast(Of TabPage).Select(Function(X) X.Text))
        Assert.True(TCcheckBL(LangStr(17)))
        Assert.Equal(CHDn, Forms.AF6数字信道1.DGV1.Rows.Count)
        Forms.AF.TC.SelectedIndex = 3
        ' With tab 3 selected, closing the others leaves only that tab, and the LangStr(17) check
        ' then turns False.
        CloseOtherMenuItemClick()
        Assert.Equal(T(3), Assert.Single(Forms.AF.TC.TabPages.Cast(Of TabPage)).Text)
        Assert.False(TCcheckBL(LangStr(17)))
        点节点(Forms.AF.TreeView1, Forms.AF.TreeView1.Nodes(0).Nodes(0))
        ' Clicking a node after that adds a second tab.
        Assert.Equal(2, Forms.AF.TC.TabPages.Count)
        CloseALLMenuItemClick()
        Assert.Equal(0, Forms.AF.TC.TabPages.Count)
        点节点(Forms.AF.TreeView1, Forms.AF.TreeView1.Nodes(0).Nodes(6))
        ' After all tabs are closed, clicking node 6 alone makes the LangStr(17) check True again.
        Assert.True(TCcheckBL(LangStr(17)))
    End Sub
End Class
