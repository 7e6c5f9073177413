<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFE1扫描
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
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ColumnNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVM = New System.Windows.Forms.DataGridView()
        Me.ColumnMNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnMName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNIns = New System.Windows.Forms.Button()
        Me.BNMove = New System.Windows.Forms.Button()
        Me.BNUP = New System.Windows.Forms.Button()
        Me.BNDown = New System.Windows.Forms.Button()
        Me.DGVU = New System.Windows.Forms.DataGridView()
        Me.ColumnUName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNAdd = New System.Windows.Forms.Button()
        Me.BNdel = New System.Windows.Forms.Button()
        Me.CKTalkBack = New System.Windows.Forms.CheckBox()
        Me.CKNuisanceDelete = New System.Windows.Forms.CheckBox()
        Me.CKScanLED = New System.Windows.Forms.CheckBox()
        Me.LB优先信道1 = New System.Windows.Forms.Label()
        Me.LBPCH1 = New System.Windows.Forms.Label()
        Me.LB优先信道2 = New System.Windows.Forms.Label()
        Me.LBPCH2 = New System.Windows.Forms.Label()
        Me.TTPriority1 = New System.Windows.Forms.TextBox()
        Me.TTPriority2 = New System.Windows.Forms.TextBox()
        Me.LB回复信道 = New System.Windows.Forms.Label()
        Me.CB回复信道 = New System.Windows.Forms.ComboBox()
        Me.LBDesignatedChannel = New System.Windows.Forms.Label()
        Me.CB指定信道 = New System.Windows.Forms.ComboBox()
        Me.LB保持时间 = New System.Windows.Forms.Label()
        Me.CBHangTime = New System.Windows.Forms.ComboBox()
        Me.LB扫描时间 = New System.Windows.Forms.Label()
        Me.CBSweepTimers = New System.Windows.Forms.ComboBox()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnNo, Me.ColumnName})
        Me.DGV.Location = New System.Drawing.Point(10, 10)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(220, 420)
        '
        'ColumnNo
        '
        Me.ColumnNo.HeaderText = "No."
        Me.ColumnNo.Name = "ColumnNo"
        Me.ColumnNo.ReadOnly = True
        Me.ColumnNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnNo.Width = 40
        '
        'ColumnName
        '
        Me.ColumnName.HeaderText = "Name"
        Me.ColumnName.Name = "ColumnName"
        Me.ColumnName.ReadOnly = True
        Me.ColumnName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnName.Width = 160
        '
        'DGVM
        '
        Me.DGVM.AllowUserToAddRows = False
        Me.DGVM.AllowUserToDeleteRows = False
        Me.DGVM.AllowUserToResizeRows = False
        Me.DGVM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnMNo, Me.ColumnMName})
        Me.DGVM.Location = New System.Drawing.Point(240, 10)
        Me.DGVM.MultiSelect = False
        Me.DGVM.Name = "DGVM"
        Me.DGVM.ReadOnly = True
        Me.DGVM.RowHeadersVisible = False
        Me.DGVM.RowTemplate.Height = 23
        Me.DGVM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVM.Size = New System.Drawing.Size(220, 420)
        '
        'ColumnMNo
        '
        Me.ColumnMNo.HeaderText = "No."
        Me.ColumnMNo.Name = "ColumnMNo"
        Me.ColumnMNo.ReadOnly = True
        Me.ColumnMNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnMNo.Width = 40
        '
        'ColumnMName
        '
        Me.ColumnMName.HeaderText = "Member"
        Me.ColumnMName.Name = "ColumnMName"
        Me.ColumnMName.ReadOnly = True
        Me.ColumnMName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnMName.Width = 160
        '
        'BNIns
        '
        Me.BNIns.Location = New System.Drawing.Point(470, 120)
        Me.BNIns.Name = "BNIns"
        Me.BNIns.Size = New System.Drawing.Size(80, 27)
        Me.BNIns.Text = "<< 插入"
        Me.BNIns.UseVisualStyleBackColor = True
        '
        'BNMove
        '
        Me.BNMove.Location = New System.Drawing.Point(470, 155)
        Me.BNMove.Name = "BNMove"
        Me.BNMove.Size = New System.Drawing.Size(80, 27)
        Me.BNMove.Text = "移出 >>"
        Me.BNMove.UseVisualStyleBackColor = True
        '
        'BNUP
        '
        Me.BNUP.Location = New System.Drawing.Point(470, 210)
        Me.BNUP.Name = "BNUP"
        Me.BNUP.Size = New System.Drawing.Size(80, 27)
        Me.BNUP.Text = "上移"
        Me.BNUP.UseVisualStyleBackColor = True
        '
        'BNDown
        '
        Me.BNDown.Location = New System.Drawing.Point(470, 245)
        Me.BNDown.Name = "BNDown"
        Me.BNDown.Size = New System.Drawing.Size(80, 27)
        Me.BNDown.Text = "下移"
        Me.BNDown.UseVisualStyleBackColor = True
        '
        'DGVU
        '
        Me.DGVU.AllowUserToAddRows = False
        Me.DGVU.AllowUserToDeleteRows = False
        Me.DGVU.AllowUserToResizeRows = False
        Me.DGVU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnUName})
        Me.DGVU.Location = New System.Drawing.Point(560, 10)
        Me.DGVU.MultiSelect = False
        Me.DGVU.Name = "DGVU"
        Me.DGVU.ReadOnly = True
        Me.DGVU.RowHeadersVisible = False
        Me.DGVU.RowTemplate.Height = 23
        Me.DGVU.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVU.Size = New System.Drawing.Size(200, 420)
        '
        'ColumnUName
        '
        Me.ColumnUName.HeaderText = "Channel"
        Me.ColumnUName.Name = "ColumnUName"
        Me.ColumnUName.ReadOnly = True
        Me.ColumnUName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnUName.Width = 180
        '
        'BNAdd
        '
        Me.BNAdd.Location = New System.Drawing.Point(10, 440)
        Me.BNAdd.Name = "BNAdd"
        Me.BNAdd.Size = New System.Drawing.Size(75, 27)
        Me.BNAdd.Text = "添加"
        Me.BNAdd.UseVisualStyleBackColor = True
        '
        'BNdel
        '
        Me.BNdel.Location = New System.Drawing.Point(95, 440)
        Me.BNdel.Name = "BNdel"
        Me.BNdel.Size = New System.Drawing.Size(75, 27)
        Me.BNdel.Text = "删除"
        Me.BNdel.UseVisualStyleBackColor = True
        '
        'CKTalkBack
        '
        Me.CKTalkBack.AutoSize = True
        Me.CKTalkBack.Location = New System.Drawing.Point(780, 12)
        Me.CKTalkBack.Name = "CKTalkBack"
        Me.CKTalkBack.Size = New System.Drawing.Size(100, 16)
        Me.CKTalkBack.Text = "回讲"
        Me.CKTalkBack.UseVisualStyleBackColor = True
        '
        'CKNuisanceDelete
        '
        Me.CKNuisanceDelete.AutoSize = True
        Me.CKNuisanceDelete.Location = New System.Drawing.Point(780, 37)
        Me.CKNuisanceDelete.Name = "CKNuisanceDelete"
        Me.CKNuisanceDelete.Size = New System.Drawing.Size(100, 16)
        Me.CKNuisanceDelete.Text = "干扰删除"
        Me.CKNuisanceDelete.UseVisualStyleBackColor = True
        '
        'CKScanLED
        '
        Me.CKScanLED.AutoSize = True
        Me.CKScanLED.Location = New System.Drawing.Point(780, 62)
        Me.CKScanLED.Name = "CKScanLED"
        Me.CKScanLED.Size = New System.Drawing.Size(100, 16)
        Me.CKScanLED.Text = "扫描指示灯"
        Me.CKScanLED.UseVisualStyleBackColor = True
        '
        'LB优先信道1
        '
        Me.LB优先信道1.Location = New System.Drawing.Point(780, 88)
        Me.LB优先信道1.Name = "LB优先信道1"
        Me.LB优先信道1.Size = New System.Drawing.Size(70, 21)
        Me.LB优先信道1.Text = "优先信道1"
        Me.LB优先信道1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBPCH1
        '
        Me.LBPCH1.Location = New System.Drawing.Point(855, 88)
        Me.LBPCH1.Name = "LBPCH1"
        Me.LBPCH1.Size = New System.Drawing.Size(100, 21)
        Me.LBPCH1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB优先信道2
        '
        Me.LB优先信道2.Location = New System.Drawing.Point(780, 113)
        Me.LB优先信道2.Name = "LB优先信道2"
        Me.LB优先信道2.Size = New System.Drawing.Size(70, 21)
        Me.LB优先信道2.Text = "优先信道2"
        Me.LB优先信道2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBPCH2
        '
        Me.LBPCH2.Location = New System.Drawing.Point(855, 113)
        Me.LBPCH2.Name = "LBPCH2"
        Me.LBPCH2.Size = New System.Drawing.Size(100, 21)
        Me.LBPCH2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TTPriority1
        '
        Me.TTPriority1.Location = New System.Drawing.Point(855, 88)
        Me.TTPriority1.Name = "TTPriority1"
        Me.TTPriority1.ReadOnly = True
        Me.TTPriority1.Size = New System.Drawing.Size(100, 21)
        Me.TTPriority1.Visible = False
        '
        'TTPriority2
        '
        Me.TTPriority2.Location = New System.Drawing.Point(855, 113)
        Me.TTPriority2.Name = "TTPriority2"
        Me.TTPriority2.ReadOnly = True
        Me.TTPriority2.Size = New System.Drawing.Size(100, 21)
        Me.TTPriority2.Visible = False
        '
        'LB回复信道
        '
        Me.LB回复信道.Location = New System.Drawing.Point(780, 140)
        Me.LB回复信道.Name = "LB回复信道"
        Me.LB回复信道.Size = New System.Drawing.Size(170, 21)
        Me.LB回复信道.Text = "回复信道"
        Me.LB回复信道.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB回复信道
        '
        Me.CB回复信道.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB回复信道.FormattingEnabled = True
        Me.CB回复信道.Items.AddRange(New Object() {"选定信道", "指定信道", "最后活动信道"})
        Me.CB回复信道.Location = New System.Drawing.Point(780, 163)
        Me.CB回复信道.Name = "CB回复信道"
        Me.CB回复信道.Size = New System.Drawing.Size(170, 20)
        '
        'LBDesignatedChannel
        '
        Me.LBDesignatedChannel.Location = New System.Drawing.Point(780, 190)
        Me.LBDesignatedChannel.Name = "LBDesignatedChannel"
        Me.LBDesignatedChannel.Size = New System.Drawing.Size(170, 21)
        Me.LBDesignatedChannel.Text = "指定信道"
        Me.LBDesignatedChannel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB指定信道
        '
        Me.CB指定信道.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB指定信道.FormattingEnabled = True
        Me.CB指定信道.Location = New System.Drawing.Point(780, 213)
        Me.CB指定信道.Name = "CB指定信道"
        Me.CB指定信道.Size = New System.Drawing.Size(170, 20)
        '
        'LB保持时间
        '
        Me.LB保持时间.Location = New System.Drawing.Point(780, 240)
        Me.LB保持时间.Name = "LB保持时间"
        Me.LB保持时间.Size = New System.Drawing.Size(170, 21)
        Me.LB保持时间.Text = "保持时间"
        Me.LB保持时间.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CBHangTime
        '
        Me.CBHangTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBHangTime.FormattingEnabled = True
        Me.CBHangTime.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.CBHangTime.Location = New System.Drawing.Point(780, 263)
        Me.CBHangTime.Name = "CBHangTime"
        Me.CBHangTime.Size = New System.Drawing.Size(170, 20)
        '
        'LB扫描时间
        '
        Me.LB扫描时间.Location = New System.Drawing.Point(780, 290)
        Me.LB扫描时间.Name = "LB扫描时间"
        Me.LB扫描时间.Size = New System.Drawing.Size(170, 21)
        Me.LB扫描时间.Text = "扫描时间"
        Me.LB扫描时间.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CBSweepTimers
        '
        Me.CBSweepTimers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSweepTimers.FormattingEnabled = True
        Me.CBSweepTimers.Items.AddRange(New Object() {"2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.CBSweepTimers.Location = New System.Drawing.Point(780, 313)
        Me.CBSweepTimers.Name = "CBSweepTimers"
        Me.CBSweepTimers.Size = New System.Drawing.Size(170, 20)
        '
        'AFE1扫描
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(967, 702)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.DGVM)
        Me.Controls.Add(Me.BNIns)
        Me.Controls.Add(Me.BNMove)
        Me.Controls.Add(Me.BNUP)
        Me.Controls.Add(Me.BNDown)
        Me.Controls.Add(Me.DGVU)
        Me.Controls.Add(Me.BNAdd)
        Me.Controls.Add(Me.BNdel)
        Me.Controls.Add(Me.CKTalkBack)
        Me.Controls.Add(Me.CKNuisanceDelete)
        Me.Controls.Add(Me.CKScanLED)
        Me.Controls.Add(Me.LB优先信道1)
        Me.Controls.Add(Me.LBPCH1)
        Me.Controls.Add(Me.LB优先信道2)
        Me.Controls.Add(Me.LBPCH2)
        Me.Controls.Add(Me.TTPriority1)
        Me.Controls.Add(Me.TTPriority2)
        Me.Controls.Add(Me.LB回复信道)
        Me.Controls.Add(Me.CB回复信道)
        Me.Controls.Add(Me.LBDesignatedChannel)
        Me.Controls.Add(Me.CB指定信道)
        Me.Controls.Add(Me.LB保持时间)
        Me.Controls.Add(Me.CBHangTime)
        Me.Controls.Add(Me.LB扫描时间)
        Me.Controls.Add(Me.CBSweepTimers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AFE1扫描"
        Me.Text = "AFE1扫描"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVM As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnMNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnMName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNIns As System.Windows.Forms.Button
    Friend WithEvents BNMove As System.Windows.Forms.Button
    Friend WithEvents BNUP As System.Windows.Forms.Button
    Friend WithEvents BNDown As System.Windows.Forms.Button
    Friend WithEvents DGVU As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnUName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNAdd As System.Windows.Forms.Button
    Friend WithEvents BNdel As System.Windows.Forms.Button
    Friend WithEvents CKTalkBack As System.Windows.Forms.CheckBox
    Friend WithEvents CKNuisanceDelete As System.Windows.Forms.CheckBox
    Friend WithEvents CKScanLED As System.Windows.Forms.CheckBox
    Friend WithEvents LB优先信道1 As System.Windows.Forms.Label
    Friend WithEvents LBPCH1 As System.Windows.Forms.Label
    Friend WithEvents LB优先信道2 As System.Windows.Forms.Label
    Friend WithEvents LBPCH2 As System.Windows.Forms.Label
    Friend WithEvents TTPriority1 As System.Windows.Forms.TextBox
    Friend WithEvents TTPriority2 As System.Windows.Forms.TextBox
    Friend WithEvents LB回复信道 As System.Windows.Forms.Label
    Friend WithEvents CB回复信道 As System.Windows.Forms.ComboBox
    Friend WithEvents LBDesignatedChannel As System.Windows.Forms.Label
    Friend WithEvents CB指定信道 As System.Windows.Forms.ComboBox
    Friend WithEvents LB保持时间 As System.Windows.Forms.Label
    Friend WithEvents CBHangTime As System.Windows.Forms.ComboBox
    Friend WithEvents LB扫描时间 As System.Windows.Forms.Label
    Friend WithEvents CBSweepTimers As System.Windows.Forms.ComboBox
End Class
