<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("基本信息")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("常规设置")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("按键")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("提示音")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("区域")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("扫描列表")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("数字信道")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("模拟信道")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("联系人")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("机型", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9})
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("基本信息")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("常规设置")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("按键")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("提示音")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("区域")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("扫描列表")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("模拟信道")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("机型", New System.Windows.Forms.TreeNode() {TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode15, TreeNode16, TreeNode17})
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileMenuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.参数档Menuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComMenuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.读频Menuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ISPMenuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModelMenuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LangMenuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LChinese = New System.Windows.Forms.ToolStripMenuItem()
        Me.LEnglish = New System.Windows.Forms.ToolStripMenuItem()
        Me.L韩文 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolOpen = New System.Windows.Forms.ToolStripButton()
        Me.Tool读频 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Toolchinese = New System.Windows.Forms.ToolStripButton()
        Me.ToolEnglish = New System.Windows.Forms.ToolStripButton()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.TreeView2 = New System.Windows.Forms.TreeView()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.CMSTC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CloseOtherMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseALLMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolRunMess = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.CMSTC.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuitem, Me.ComMenuitem, Me.ModelMenuitem, Me.LangMenuitem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1184, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileMenuitem
        '
        Me.FileMenuitem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuitem, Me.参数档Menuitem})
        Me.FileMenuitem.Name = "FileMenuitem"
        Me.FileMenuitem.Size = New System.Drawing.Size(80, 21)
        Me.FileMenuitem.Text = "文件 File"
        '
        'OpenMenuitem
        '
        Me.OpenMenuitem.Name = "OpenMenuitem"
        Me.OpenMenuitem.Size = New System.Drawing.Size(220, 22)
        Me.OpenMenuitem.Text = "打开 Open"
        '
        '参数档Menuitem
        '
        Me.参数档Menuitem.Name = "参数档Menuitem"
        Me.参数档Menuitem.Size = New System.Drawing.Size(220, 22)
        Me.参数档Menuitem.Text = "载入参数档 Load parameters"
        '
        'ComMenuitem
        '
        Me.ComMenuitem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.读频Menuitem, Me.ISPMenuitem})
        Me.ComMenuitem.Name = "ComMenuitem"
        Me.ComMenuitem.Size = New System.Drawing.Size(104, 21)
        Me.ComMenuitem.Text = "编程 Program"
        '
        '读频Menuitem
        '
        Me.读频Menuitem.Name = "读频Menuitem"
        Me.读频Menuitem.Size = New System.Drawing.Size(180, 22)
        Me.读频Menuitem.Text = "读频 Read"
        '
        'ISPMenuitem
        '
        Me.ISPMenuitem.Name = "ISPMenuitem"
        Me.ISPMenuitem.Size = New System.Drawing.Size(180, 22)
        Me.ISPMenuitem.Text = "固件升级 ISP"
        '
        'ModelMenuitem
        '
        Me.ModelMenuitem.Name = "ModelMenuitem"
        Me.ModelMenuitem.Size = New System.Drawing.Size(92, 21)
        Me.ModelMenuitem.Text = "机型 Model"
        Me.ModelMenuitem.Visible = False
        '
        'LangMenuitem
        '
        Me.LangMenuitem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LChinese, Me.LEnglish, Me.L韩文})
        Me.LangMenuitem.Name = "LangMenuitem"
        Me.LangMenuitem.Size = New System.Drawing.Size(116, 21)
        Me.LangMenuitem.Text = "语言 Language"
        '
        'LChinese
        '
        Me.LChinese.Name = "LChinese"
        Me.LChinese.Size = New System.Drawing.Size(180, 22)
        Me.LChinese.Text = "中文"
        '
        'LEnglish
        '
        Me.LEnglish.Name = "LEnglish"
        Me.LEnglish.Size = New System.Drawing.Size(180, 22)
        Me.LEnglish.Text = "English"
        '
        'L韩文
        '
        Me.L韩文.Name = "L韩文"
        Me.L韩文.Size = New System.Drawing.Size(180, 22)
        Me.L韩文.Text = "한국어"
        Me.L韩文.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolOpen, Me.Tool读频, Me.ToolStripSeparator1, Me.Toolchinese, Me.ToolEnglish})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1184, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolOpen
        '
        Me.ToolOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolOpen.Name = "ToolOpen"
        Me.ToolOpen.Size = New System.Drawing.Size(40, 22)
        Me.ToolOpen.Text = "Open"
        '
        'Tool读频
        '
        Me.Tool读频.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tool读频.Name = "Tool读频"
        Me.Tool读频.Size = New System.Drawing.Size(40, 22)
        Me.Tool读频.Text = "Read"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Toolchinese
        '
        Me.Toolchinese.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Toolchinese.Name = "Toolchinese"
        Me.Toolchinese.Size = New System.Drawing.Size(36, 22)
        Me.Toolchinese.Text = "中文"
        '
        'ToolEnglish
        '
        Me.ToolEnglish.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolEnglish.Name = "ToolEnglish"
        Me.ToolEnglish.Size = New System.Drawing.Size(52, 22)
        Me.ToolEnglish.Text = "English"
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(0, 50)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "Node11"
        TreeNode1.Tag = "11"
        TreeNode1.Text = "基本信息"
        TreeNode2.Name = "Node12"
        TreeNode2.Tag = "12"
        TreeNode2.Text = "常规设置"
        TreeNode3.Name = "Node28"
        TreeNode3.Tag = "28"
        TreeNode3.Text = "按键"
        TreeNode4.Name = "Node32"
        TreeNode4.Tag = "32"
        TreeNode4.Text = "提示音"
        TreeNode5.Name = "Node13"
        TreeNode5.Tag = "13"
        TreeNode5.Text = "区域"
        TreeNode6.Name = "Node16"
        TreeNode6.Tag = "16"
        TreeNode6.Text = "扫描列表"
        TreeNode7.Name = "Node17"
        TreeNode7.Tag = "17"
        TreeNode7.Text = "数字信道"
        TreeNode8.Name = "Node18"
        TreeNode8.Tag = "18"
        TreeNode8.Text = "模拟信道"
        TreeNode9.Name = "Node14"
        TreeNode9.Tag = "14"
        TreeNode9.Text = "联系人"
        TreeNode10.Name = "Node10"
        TreeNode10.Tag = "10"
        TreeNode10.Text = "机型"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode10})
        Me.TreeView1.Size = New System.Drawing.Size(180, 689)
        Me.TreeView1.TabIndex = 2
        '
        'TreeView2
        '
        Me.TreeView2.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeView2.HideSelection = False
        Me.TreeView2.Location = New System.Drawing.Point(180, 50)
        Me.TreeView2.Name = "TreeView2"
        TreeNode11.Name = "Node11"
        TreeNode11.Tag = "11"
        TreeNode11.Text = "基本信息"
        TreeNode12.Name = "Node12"
        TreeNode12.Tag = "12"
        TreeNode12.Text = "常规设置"
        TreeNode13.Name = "Node28"
        TreeNode13.Tag = "28"
        TreeNode13.Text = "按键"
        TreeNode14.Name = "Node32"
        TreeNode14.Tag = "32"
        TreeNode14.Text = "提示音"
        TreeNode15.Name = "Node13"
        TreeNode15.Tag = "13"
        TreeNode15.Text = "区域"
        TreeNode16.Name = "Node16"
        TreeNode16.Tag = "16"
        TreeNode16.Text = "扫描列表"
        TreeNode17.Name = "Node18"
        TreeNode17.Tag = "18"
        TreeNode17.Text = "模拟信道"
        TreeNode18.Name = "Node10"
        TreeNode18.Tag = "10"
        TreeNode18.Text = "机型"
        Me.TreeView2.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode18})
        Me.TreeView2.Size = New System.Drawing.Size(180, 689)
        Me.TreeView2.TabIndex = 3
        Me.TreeView2.Visible = False
        '
        'TC
        '
        Me.TC.ContextMenuStrip = Me.CMSTC
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(180, 50)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(1004, 689)
        Me.TC.TabIndex = 4
        '
        'CMSTC
        '
        Me.CMSTC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseOtherMenuItem, Me.CloseALLMenuItem})
        Me.CMSTC.Name = "CMSTC"
        Me.CMSTC.Size = New System.Drawing.Size(181, 48)
        '
        'CloseOtherMenuItem
        '
        Me.CloseOtherMenuItem.Name = "CloseOtherMenuItem"
        Me.CloseOtherMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CloseOtherMenuItem.Text = "关闭其他 Close other"
        '
        'CloseALLMenuItem
        '
        Me.CloseALLMenuItem.Name = "CloseALLMenuItem"
        Me.CloseALLMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CloseALLMenuItem.Text = "全部关闭 Close all"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolRunMess})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 739)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1184, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolRunMess
        '
        Me.ToolRunMess.Name = "ToolRunMess"
        Me.ToolRunMess.Size = New System.Drawing.Size(1169, 17)
        Me.ToolRunMess.Spring = True
        Me.ToolRunMess.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolRunMess.Visible = False
        '
        'OFD
        '
        Me.OFD.FileName = ""
        '
        'AF
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1184, 761)
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.TreeView2)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "AF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.CMSTC.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMenuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 参数档Menuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComMenuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 读频Menuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ISPMenuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModelMenuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LangMenuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LChinese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LEnglish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L韩文 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool读频 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Toolchinese As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolEnglish As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents TreeView2 As System.Windows.Forms.TreeView
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents CMSTC As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseOtherMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseALLMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolRunMess As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog

End Class
