<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF3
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
        Me.GB按键 = New System.Windows.Forms.GroupBox()
        Me.LB短按SK1 = New System.Windows.Forms.Label()
        Me.CB短按SK1 = New System.Windows.Forms.ComboBox()
        Me.LB长按SK1 = New System.Windows.Forms.Label()
        Me.CB长按SK1 = New System.Windows.Forms.ComboBox()
        Me.LB短按SK2 = New System.Windows.Forms.Label()
        Me.CB短按SK2 = New System.Windows.Forms.ComboBox()
        Me.LB长按SK2 = New System.Windows.Forms.Label()
        Me.CB长按SK2 = New System.Windows.Forms.ComboBox()
        Me.LBTKS = New System.Windows.Forms.Label()
        Me.CBTKS = New System.Windows.Forms.ComboBox()
        Me.LBTKL = New System.Windows.Forms.Label()
        Me.CBTKL = New System.Windows.Forms.ComboBox()
        Me.LB长按时间 = New System.Windows.Forms.Label()
        Me.CB长按时间 = New System.Windows.Forms.ComboBox()
        Me.UGbox3 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Column0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LT呼叫 = New System.Windows.Forms.ListBox()
        Me.LT短信 = New System.Windows.Forms.ListBox()
        Me.GB按键.SuspendLayout()
        Me.UGbox3.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GB按键
        '
        Me.GB按键.Controls.Add(Me.LB短按SK1)
        Me.GB按键.Controls.Add(Me.CB短按SK1)
        Me.GB按键.Controls.Add(Me.LB长按SK1)
        Me.GB按键.Controls.Add(Me.CB长按SK1)
        Me.GB按键.Controls.Add(Me.LB短按SK2)
        Me.GB按键.Controls.Add(Me.CB短按SK2)
        Me.GB按键.Controls.Add(Me.LB长按SK2)
        Me.GB按键.Controls.Add(Me.CB长按SK2)
        Me.GB按键.Controls.Add(Me.LBTKS)
        Me.GB按键.Controls.Add(Me.CBTKS)
        Me.GB按键.Controls.Add(Me.LBTKL)
        Me.GB按键.Controls.Add(Me.CBTKL)
        Me.GB按键.Controls.Add(Me.LB长按时间)
        Me.GB按键.Controls.Add(Me.CB长按时间)
        Me.GB按键.Location = New System.Drawing.Point(10, 10)
        Me.GB按键.Name = "GB按键"
        Me.GB按键.Size = New System.Drawing.Size(330, 230)
        Me.GB按键.TabIndex = 0
        Me.GB按键.Text = "按键"
        '
        'LB短按SK1
        '
        Me.LB短按SK1.Location = New System.Drawing.Point(10, 22)
        Me.LB短按SK1.Name = "LB短按SK1"
        Me.LB短按SK1.Size = New System.Drawing.Size(110, 20)
        Me.LB短按SK1.TabIndex = 1
        Me.LB短按SK1.Text = "SK1 短按"
        Me.LB短按SK1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB短按SK1
        '
        Me.CB短按SK1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB短按SK1.FormattingEnabled = True
        Me.CB短按SK1.Location = New System.Drawing.Point(125, 22)
        Me.CB短按SK1.Name = "CB短按SK1"
        Me.CB短按SK1.Size = New System.Drawing.Size(180, 20)
        Me.CB短按SK1.TabIndex = 2
        '
        'LB长按SK1
        '
        Me.LB长按SK1.Location = New System.Drawing.Point(10, 50)
        Me.LB长按SK1.Name = "LB长按SK1"
        Me.LB长按SK1.Size = New System.Drawing.Size(110, 20)
        Me.LB长按SK1.TabIndex = 3
        Me.LB长按SK1.Text = "SK1 长按"
        Me.LB长按SK1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB长按SK1
        '
        Me.CB长按SK1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB长按SK1.FormattingEnabled = True
        Me.CB长按SK1.Location = New System.Drawing.Point(125, 50)
        Me.CB长按SK1.Name = "CB长按SK1"
        Me.CB长按SK1.Size = New System.Drawing.Size(180, 20)
        Me.CB长按SK1.TabIndex = 4
        '
        'LB短按SK2
        '
        Me.LB短按SK2.Location = New System.Drawing.Point(10, 78)
        Me.LB短按SK2.Name = "LB短按SK2"
        Me.LB短按SK2.Size = New System.Drawing.Size(110, 20)
        Me.LB短按SK2.TabIndex = 5
        Me.LB短按SK2.Text = "SK2 短按"
        Me.LB短按SK2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB短按SK2
        '
        Me.CB短按SK2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB短按SK2.FormattingEnabled = True
        Me.CB短按SK2.Location = New System.Drawing.Point(125, 78)
        Me.CB短按SK2.Name = "CB短按SK2"
        Me.CB短按SK2.Size = New System.Drawing.Size(180, 20)
        Me.CB短按SK2.TabIndex = 6
        '
        'LB长按SK2
        '
        Me.LB长按SK2.Location = New System.Drawing.Point(10, 106)
        Me.LB长按SK2.Name = "LB长按SK2"
        Me.LB长按SK2.Size = New System.Drawing.Size(110, 20)
        Me.LB长按SK2.TabIndex = 7
        Me.LB长按SK2.Text = "SK2 长按"
        Me.LB长按SK2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB长按SK2
        '
        Me.CB长按SK2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB长按SK2.FormattingEnabled = True
        Me.CB长按SK2.Location = New System.Drawing.Point(125, 106)
        Me.CB长按SK2.Name = "CB长按SK2"
        Me.CB长按SK2.Size = New System.Drawing.Size(180, 20)
        Me.CB长按SK2.TabIndex = 8
        '
        'LBTKS
        '
        Me.LBTKS.Location = New System.Drawing.Point(10, 134)
        Me.LBTKS.Name = "LBTKS"
        Me.LBTKS.Size = New System.Drawing.Size(110, 20)
        Me.LBTKS.TabIndex = 9
        Me.LBTKS.Text = "TK 短按"
        Me.LBTKS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBTKS
        '
        Me.CBTKS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTKS.FormattingEnabled = True
        Me.CBTKS.Location = New System.Drawing.Point(125, 134)
        Me.CBTKS.Name = "CBTKS"
        Me.CBTKS.Size = New System.Drawing.Size(180, 20)
        Me.CBTKS.TabIndex = 10
        '
        'LBTKL
        '
        Me.LBTKL.Location = New System.Drawing.Point(10, 162)
        Me.LBTKL.Name = "LBTKL"
        Me.LBTKL.Size = New System.Drawing.Size(110, 20)
        Me.LBTKL.TabIndex = 11
        Me.LBTKL.Text = "TK 长按"
        Me.LBTKL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBTKL
        '
        Me.CBTKL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTKL.FormattingEnabled = True
        Me.CBTKL.Location = New System.Drawing.Point(125, 162)
        Me.CBTKL.Name = "CBTKL"
        Me.CBTKL.Size = New System.Drawing.Size(180, 20)
        Me.CBTKL.TabIndex = 12
        '
        'LB长按时间
        '
        Me.LB长按时间.Location = New System.Drawing.Point(10, 190)
        Me.LB长按时间.Name = "LB长按时间"
        Me.LB长按时间.Size = New System.Drawing.Size(110, 20)
        Me.LB长按时间.TabIndex = 13
        Me.LB长按时间.Text = "长按时间"
        Me.LB长按时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB长按时间
        '
        Me.CB长按时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB长按时间.FormattingEnabled = True
        Me.CB长按时间.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CB长按时间.Location = New System.Drawing.Point(125, 190)
        Me.CB长按时间.Name = "CB长按时间"
        Me.CB长按时间.Size = New System.Drawing.Size(80, 20)
        Me.CB长按时间.TabIndex = 14
        '
        'UGbox3
        '
        Me.UGbox3.Controls.Add(Me.DGV)
        Me.UGbox3.Controls.Add(Me.LT呼叫)
        Me.UGbox3.Controls.Add(Me.LT短信)
        Me.UGbox3.Location = New System.Drawing.Point(10, 250)
        Me.UGbox3.Name = "UGbox3"
        Me.UGbox3.Size = New System.Drawing.Size(620, 230)
        Me.UGbox3.TabIndex = 15
        Me.UGbox3.Text = "一键通"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column0, Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.DGV.Location = New System.Drawing.Point(10, 20)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(600, 200)
        Me.DGV.TabIndex = 16
        '
        'Column0
        '
        Me.Column0.HeaderText = "序号"
        Me.Column0.Name = "Column0"
        Me.Column0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column0.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "一键通"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 120
        '
        'Column2
        '
        Me.Column2.HeaderText = "联系人"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 150
        '
        'Column3
        '
        Me.Column3.HeaderText = "类型"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 100
        '
        'Column4
        '
        Me.Column4.HeaderText = "短信"
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 150
        '
        'LT呼叫
        '
        Me.LT呼叫.FormattingEnabled = True
        Me.LT呼叫.ItemHeight = 12
        Me.LT呼叫.Location = New System.Drawing.Point(360, 40)
        Me.LT呼叫.Name = "LT呼叫"
        Me.LT呼叫.Size = New System.Drawing.Size(120, 100)
        Me.LT呼叫.TabIndex = 17
        Me.LT呼叫.Visible = False
        '
        'LT短信
        '
        Me.LT短信.FormattingEnabled = True
        Me.LT短信.ItemHeight = 12
        Me.LT短信.Location = New System.Drawing.Point(480, 40)
        Me.LT短信.Name = "LT短信"
        Me.LT短信.Size = New System.Drawing.Size(120, 100)
        Me.LT短信.TabIndex = 18
        Me.LT短信.Visible = False
        '
        'AF3
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 500)
        Me.Controls.Add(Me.GB按键)
        Me.Controls.Add(Me.UGbox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AF3"
        Me.Text = "AF3"
        Me.GB按键.ResumeLayout(False)
        Me.UGbox3.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB按键 As System.Windows.Forms.GroupBox
    Friend WithEvents LB短按SK1 As System.Windows.Forms.Label
    Friend WithEvents CB短按SK1 As System.Windows.Forms.ComboBox
    Friend WithEvents LB长按SK1 As System.Windows.Forms.Label
    Friend WithEvents CB长按SK1 As System.Windows.Forms.ComboBox
    Friend WithEvents LB短按SK2 As System.Windows.Forms.Label
    Friend WithEvents CB短按SK2 As System.Windows.Forms.ComboBox
    Friend WithEvents LB长按SK2 As System.Windows.Forms.Label
    Friend WithEvents CB长按SK2 As System.Windows.Forms.ComboBox
    Friend WithEvents LBTKS As System.Windows.Forms.Label
    Friend WithEvents CBTKS As System.Windows.Forms.ComboBox
    Friend WithEvents LBTKL As System.Windows.Forms.Label
    Friend WithEvents CBTKL As System.Windows.Forms.ComboBox
    Friend WithEvents LB长按时间 As System.Windows.Forms.Label
    Friend WithEvents CB长按时间 As System.Windows.Forms.ComboBox
    Friend WithEvents UGbox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Column0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LT呼叫 As System.Windows.Forms.ListBox
    Friend WithEvents LT短信 As System.Windows.Forms.ListBox
End Class
