Imports System.IO
Imports WF = System.Windows.Forms
Imports Valredex
Imports Valredex.My.MyProject

Public Class 启动测试
    <Fact>
    Public Sub 首次启动建立设置档_语言行决定下次语言()
        启动()
        ' A first start with no settings text writes Setting.ini into 目录 and sets the title to
        ' LangStr(0) followed by the version and date.
        Assert.True(IO.File.Exists(Path.Combine(目录, "Setting.ini")))
        Assert.Equal(LangStr(0) & ProgVer & ProgDate, Forms.AF.Text)
        Assert.Equal("TS-605D", Forms.AF.TreeView1.Nodes(0).Text)
        Dim S As String = IO.File.ReadAllText(Path.Combine(目录, "Setting.ini"))
        ' A Language line appended to the saved file is read on the next start. English gives
        ' LangCode 1 and Chinese gives 0, each with its own title.
        IO.File.WriteAllText(Path.Combine(目录, "Setting.ini"), S & "Language = English" & vbCrLf)
        启动(IO.File.ReadAllText(Path.Combine(目录, "Setting.ini")))
        Assert.Equal(1, LangCode)
        Assert.StartsWith("LANDEVEX Programming", Forms.AF.Text)
        启动("[Run]" & vbCrLf & "Language = Chinese" & vbCrLf)
        Assert.Equal(0, LangCode)
        Assert.StartsWith("LANDEVEX 编程", Forms.AF.Text)
    End Sub

    <Fact>
    Public Sub 机型菜单选择后保存_下次启动沿用()
        启动()
        Dim M As ToolStripMenuItem = Forms.AF.ModelMenuitem
        Assert.Equal({"TS-605D", "TS-502D"}, M.DropDownItems.Cast(Of ToolStripItem).Select(Function(X) X.Text))
        ' Choosing the second model saves "ModelDF= TS-502D" to Setting.ini. Starting from that
        ' file keeps the model, the tree root text and both menu items.
        M.DropDownItems(1).PerformClick()
        Assert.Contains("ModelDF= TS-502D", IO.File.ReadAllText(Path.Combine(目录, "Setting.ini")))
        启动(IO.File.ReadAllText(Path.Combine(目录, "Setting.ini")))
        Assert.Equal("TS-502D", Modelname)
        Assert.Equal("TS-502D", Forms.AF.TreeView1.Nodes(0).Text)
        Assert.Equal(2, Forms.AF.ModelMenuitem.DropDownItems.Count)
    End Sub
End Class
