Imports System.IO
Imports WF = System.Windows.Forms
Imports Valredex
Imports Valredex.My.MyProject
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'像 Sub Main 一样启动程序 (AF 显示, 其 Load 读 Setting.ini 并打开预设资料档); 消息框由计时器关闭并记录
Public Module 程序
    ''' <summary>
    ''' Setting.ini and Default.dat are deleted from and written to this folder.
    ''' </summary>
    Public ReadOnly 目录 As String = WF.Application.StartupPath
    ''' <summary>
    ''' Holds the captions of the message boxes the timer closed, so tests can assert on them.
    ''' </summary>
    Public 消息 As New List(Of String)
    Private WithEvents 计时 As New Timer With {.Interval = 200}

    '全新启动: Setting.ini 可先写入
    Public Sub 启动(Optional ByVal Setting As String = Nothing)
        ' Disposing the form and clearing the default instance makes the Forms.AF access below
        ' create a new main form.
        If Forms.AF IsNot Nothing Then Forms.AF.Dispose() : Forms.AF = Nothing
        ' Both files are removed so that the new form's Load starts without them.
        IO.File.Delete(Path.Combine(目录, "Setting.ini"))
        IO.File.Delete(Path.Combine(目录, "Default.dat"))
        If Setting IsNot Nothing Then IO.File.WriteAllText(Path.Combine(目录, "Setting.ini"), Setting)
        ' These shared settings survive between tests in the same process, so they are reset
        ' before every start.
        Modeln = 0 : ModelnameSetting = "" : Langss = "" : LangCode = 0
        Forms.AF.Show()
        WF.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' True clears the log and starts the timer, and False stops it. Callers wrap the UI action
    ''' they trigger between the two calls.
    ''' </summary>
    Public Sub 关消息(ByVal BL As Boolean)
        If BL Then 消息.Clear()
        计时.Enabled = BL
    End Sub
    '读频时密码框输入的密码, Nothing = 取消
    Public 密码 As String
    Private Sub 计时_Tick(sender As Object, e As EventArgs) Handles 计时.Tick
        If Forms.AFMA IsNot Nothing AndAlso Forms.AFMA.Visible Then
            ' In the single-line If, the Else part covers both the text assignment and the OK
            ' click.
            If 密码 Is Nothing Then Forms.AFMA.BNcancel.PerformClick() Else Forms.AFMA.TTmima.Text = 密码 : Forms.AFMA.BNok.PerformClick()
        End If
        For Each F As Form In WF.Application.OpenForms
            ' The caption is recorded before the box is closed. Exit For handles one box per tick
            ' and stops the loop before OpenForms changes.
            If F.GetType.Name.Contains("MessageBox") Then 消息.Add(F.Text) : F.Close() : Exit For
        Next
    End Sub
    '资料档的一行: 段 SS, 地址 A 的字节改为 B
    Public Sub 改字节(ByVal 档 As String, ByVal SS As String, ByVal A As Integer, ByVal ParamArray B() As Byte)
        ' Lines look like SS, a five-digit start address, "=" at index 7, then hex byte pairs. For
        ' example, on a line starting at 16, A = 84 is replaced at character 8 + (84 − 16) × 2 =
        ' 144.
        Dim L() As String = IO.File.ReadAllLines(档)
        For I = 0 To L.Length - 1
            If L(I).StartsWith(SS) AndAlso L(I).Length > 8 AndAlso L(I)(7) = "=" Then
                Dim A0 As Integer = CInt(L(I).Substring(2, 5))
                Dim N As Integer = (L(I).Length - 8) \ 2
                ' Each byte is checked against every line, so a run can span consecutive lines.
                ' Bytes that fall in no line are dropped without notice.
                For K = 0 To B.Length - 1
                    If A + K >= A0 And A + K < A0 + N Then L(I) = L(I).Remove(8 + (A + K - A0) * 2, 2).Insert(8 + (A + K - A0) * 2, B(K).ToString("X2"))
                Next
            End If
        Next
        IO.File.WriteAllLines(档, L)
    End Sub
End Module

Public Module 资料档
    '预设参数档写到测试目录, 返回路径
    Public Function 新档(ByVal 名 As String) As String
        Dim PH As String = Path.Combine(Path.GetTempPath(), 名)
        DATlong = 0
        DFFile_TS605D()
        ' DATlong is zeroed before the default builder runs, and DATlong + 1 is passed as the
        ' length to save.
        FileSave11(PH, DAT, DATlong + 1, True)
        Return PH
    End Function
    Public Function 打开(ByVal PH As String) As Boolean
        关消息(True)
        Dim R As Boolean = OpenToolStripButtonClick0(PH, True)
        关消息(False)
        Return R
    End Function
End Module
