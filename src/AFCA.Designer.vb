<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFCA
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
        Me.TextBoxD = New System.Windows.Forms.TextBox()
        Me.UPDrxfreq = New System.Windows.Forms.NumericUpDown()
        Me.UPDTxfreq = New System.Windows.Forms.NumericUpDown()
        Me.LTpower = New System.Windows.Forms.ListBox()
        Me.LTTxtone = New System.Windows.Forms.ListBox()
        Me.LTRxtone = New System.Windows.Forms.ListBox()
        Me.LTScan = New System.Windows.Forms.ListBox()
        Me.LTrxonly = New System.Windows.Forms.ListBox()
        Me.BNadd = New System.Windows.Forms.Button()
        Me.BNdel = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Column0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAlias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRxFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTxFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnPower = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRxOnly = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDecode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnEncode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnScan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LB信道编号 = New System.Windows.Forms.Label()
        Me.CB信道编号 = New System.Windows.Forms.ComboBox()
        Me.LB信道别名 = New System.Windows.Forms.Label()
        Me.TT信道别名 = New System.Windows.Forms.TextBox()
        Me.LB接收频率 = New System.Windows.Forms.Label()
        Me.UP接收频率 = New System.Windows.Forms.NumericUpDown()
        Me.LB发射频率 = New System.Windows.Forms.Label()
        Me.UP发射频率 = New System.Windows.Forms.NumericUpDown()
        Me.LB偏移 = New System.Windows.Forms.Label()
        Me.UP频率偏差 = New System.Windows.Forms.NumericUpDown()
        Me.BNcopyR = New System.Windows.Forms.Button()
        Me.BNcopyT = New System.Windows.Forms.Button()
        Me.CK频率同步 = New System.Windows.Forms.CheckBox()
        Me.Ck亚音同步 = New System.Windows.Forms.CheckBox()
        Me.CK脱网 = New System.Windows.Forms.CheckBox()
        Me.CK只接收 = New System.Windows.Forms.CheckBox()
        Me.LB信道间隔 = New System.Windows.Forms.Label()
        Me.CB信道间隔 = New System.Windows.Forms.ComboBox()
        Me.LB功率级别 = New System.Windows.Forms.Label()
        Me.CB功率级别A = New System.Windows.Forms.ComboBox()
        Me.LB扫描列表 = New System.Windows.Forms.Label()
        Me.CB扫描列表A = New System.Windows.Forms.ComboBox()
        Me.CK自动开始扫描 = New System.Windows.Forms.CheckBox()
        Me.CK耳语 = New System.Windows.Forms.CheckBox()
        Me.LB亚音解码 = New System.Windows.Forms.Label()
        Me.CB亚音解码 = New System.Windows.Forms.ComboBox()
        Me.LB亚音编码 = New System.Windows.Forms.Label()
        Me.CB亚音编码 = New System.Windows.Forms.ComboBox()
        Me.CK尾音消除 = New System.Windows.Forms.CheckBox()
        Me.LB亚音频尾音消除 = New System.Windows.Forms.Label()
        Me.CB亚音频尾音消除 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CBTailHZ = New System.Windows.Forms.ComboBox()
        Me.LB接收静噪模式 = New System.Windows.Forms.Label()
        Me.CB接收静噪模式 = New System.Windows.Forms.ComboBox()
        Me.LB发射允许条件 = New System.Windows.Forms.Label()
        Me.CB发射允许条件 = New System.Windows.Forms.ComboBox()
        Me.LB紧急报警系统 = New System.Windows.Forms.Label()
        Me.CB紧急报警系统 = New System.Windows.Forms.ComboBox()
        Me.LB超时禁发时间 = New System.Windows.Forms.Label()
        Me.CB超时禁发时间 = New System.Windows.Forms.ComboBox()
        Me.CB超时禁发时间AP4 = New System.Windows.Forms.ComboBox()
        Me.LB预告警时间 = New System.Windows.Forms.Label()
        Me.UP预告警时间 = New System.Windows.Forms.NumericUpDown()
        Me.LB再按键时间 = New System.Windows.Forms.Label()
        Me.UP再按键时间 = New System.Windows.Forms.NumericUpDown()
        Me.LB复位时间 = New System.Windows.Forms.Label()
        Me.UP复位时间 = New System.Windows.Forms.NumericUpDown()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel2.SuspendLayout()
        CType(Me.UPDrxfreq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UPDTxfreq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP接收频率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP发射频率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP频率偏差, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP预告警时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP再按键时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP复位时间, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBoxD
        '
        Me.TextBoxD.Location = New System.Drawing.Point(380, 120)
        Me.TextBoxD.MaxLength = 16
        Me.TextBoxD.Name = "TextBoxD"
        Me.TextBoxD.Size = New System.Drawing.Size(140, 21)
        Me.TextBoxD.Visible = False
        '
        'UPDrxfreq
        '
        Me.UPDrxfreq.DecimalPlaces = 5
        Me.UPDrxfreq.Increment = New Decimal(New Integer() {125, 0, 0, 262144})
        Me.UPDrxfreq.Location = New System.Drawing.Point(520, 120)
        Me.UPDrxfreq.Maximum = New Decimal(New Integer() {480, 0, 0, 0})
        Me.UPDrxfreq.Minimum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.UPDrxfreq.Name = "UPDrxfreq"
        Me.UPDrxfreq.Size = New System.Drawing.Size(95, 21)
        Me.UPDrxfreq.Visible = False
        '
        'UPDTxfreq
        '
        Me.UPDTxfreq.DecimalPlaces = 5
        Me.UPDTxfreq.Increment = New Decimal(New Integer() {125, 0, 0, 262144})
        Me.UPDTxfreq.Location = New System.Drawing.Point(520, 120)
        Me.UPDTxfreq.Maximum = New Decimal(New Integer() {480, 0, 0, 0})
        Me.UPDTxfreq.Minimum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.UPDTxfreq.Name = "UPDTxfreq"
        Me.UPDTxfreq.Size = New System.Drawing.Size(95, 21)
        Me.UPDTxfreq.Visible = False
        '
        'LTpower
        '
        Me.LTpower.FormattingEnabled = True
        Me.LTpower.ItemHeight = 12
        Me.LTpower.Location = New System.Drawing.Point(620, 120)
        Me.LTpower.Name = "LTpower"
        Me.LTpower.Size = New System.Drawing.Size(100, 136)
        Me.LTpower.Visible = False
        '
        'LTTxtone
        '
        Me.LTTxtone.FormattingEnabled = True
        Me.LTTxtone.ItemHeight = 12
        Me.LTTxtone.Location = New System.Drawing.Point(620, 120)
        Me.LTTxtone.Name = "LTTxtone"
        Me.LTTxtone.Size = New System.Drawing.Size(100, 136)
        Me.LTTxtone.Visible = False
        '
        'LTRxtone
        '
        Me.LTRxtone.FormattingEnabled = True
        Me.LTRxtone.ItemHeight = 12
        Me.LTRxtone.Location = New System.Drawing.Point(620, 120)
        Me.LTRxtone.Name = "LTRxtone"
        Me.LTRxtone.Size = New System.Drawing.Size(100, 136)
        Me.LTRxtone.Visible = False
        '
        'LTScan
        '
        Me.LTScan.FormattingEnabled = True
        Me.LTScan.ItemHeight = 12
        Me.LTScan.Location = New System.Drawing.Point(620, 120)
        Me.LTScan.Name = "LTScan"
        Me.LTScan.Size = New System.Drawing.Size(100, 136)
        Me.LTScan.Visible = False
        '
        'LTrxonly
        '
        Me.LTrxonly.FormattingEnabled = True
        Me.LTrxonly.ItemHeight = 12
        Me.LTrxonly.Location = New System.Drawing.Point(620, 120)
        Me.LTrxonly.Name = "LTrxonly"
        Me.LTrxonly.Size = New System.Drawing.Size(100, 136)
        Me.LTrxonly.Visible = False
        '
        'BNadd
        '
        Me.BNadd.Location = New System.Drawing.Point(375, 8)
        Me.BNadd.Name = "BNadd"
        Me.BNadd.Size = New System.Drawing.Size(75, 27)
        Me.BNadd.Text = "添加"
        Me.BNadd.UseVisualStyleBackColor = True
        '
        'BNdel
        '
        Me.BNdel.Location = New System.Drawing.Point(455, 8)
        Me.BNdel.Name = "BNdel"
        Me.BNdel.Size = New System.Drawing.Size(75, 27)
        Me.BNdel.Text = "删除"
        Me.BNdel.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column0, Me.ColumnAlias, Me.ColumnRxFreq, Me.ColumnTxFreq, Me.ColumnPower, Me.ColumnRxOnly, Me.ColumnDecode, Me.ColumnEncode, Me.ColumnScan})
        Me.DGV.Location = New System.Drawing.Point(375, 40)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(580, 650)
        '
        'Column0
        '
        Me.Column0.HeaderText = "No."
        Me.Column0.Name = "Column0"
        Me.Column0.ReadOnly = True
        Me.Column0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column0.Width = 40
        '
        'ColumnAlias
        '
        Me.ColumnAlias.HeaderText = "Chan Alias"
        Me.ColumnAlias.Name = "ColumnAlias"
        Me.ColumnAlias.ReadOnly = True
        Me.ColumnAlias.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnAlias.Width = 120
        '
        'ColumnRxFreq
        '
        Me.ColumnRxFreq.HeaderText = "Rx Freq."
        Me.ColumnRxFreq.Name = "ColumnRxFreq"
        Me.ColumnRxFreq.ReadOnly = True
        Me.ColumnRxFreq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnRxFreq.Width = 80
        '
        'ColumnTxFreq
        '
        Me.ColumnTxFreq.HeaderText = "Tx Freq."
        Me.ColumnTxFreq.Name = "ColumnTxFreq"
        Me.ColumnTxFreq.ReadOnly = True
        Me.ColumnTxFreq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnTxFreq.Width = 80
        '
        'ColumnPower
        '
        Me.ColumnPower.HeaderText = "Power"
        Me.ColumnPower.Name = "ColumnPower"
        Me.ColumnPower.ReadOnly = True
        Me.ColumnPower.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnPower.Width = 50
        '
        'ColumnRxOnly
        '
        Me.ColumnRxOnly.HeaderText = "Rx Only"
        Me.ColumnRxOnly.Name = "ColumnRxOnly"
        Me.ColumnRxOnly.ReadOnly = True
        Me.ColumnRxOnly.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnRxOnly.Width = 60
        '
        'ColumnDecode
        '
        Me.ColumnDecode.HeaderText = "Decode"
        Me.ColumnDecode.Name = "ColumnDecode"
        Me.ColumnDecode.ReadOnly = True
        Me.ColumnDecode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnDecode.Width = 70
        '
        'ColumnEncode
        '
        Me.ColumnEncode.HeaderText = "Encode"
        Me.ColumnEncode.Name = "ColumnEncode"
        Me.ColumnEncode.ReadOnly = True
        Me.ColumnEncode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnEncode.Width = 70
        '
        'ColumnScan
        '
        Me.ColumnScan.HeaderText = "Scan"
        Me.ColumnScan.Name = "ColumnScan"
        Me.ColumnScan.ReadOnly = True
        Me.ColumnScan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnScan.Width = 100
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LB信道编号)
        Me.Panel2.Controls.Add(Me.CB信道编号)
        Me.Panel2.Controls.Add(Me.LB信道别名)
        Me.Panel2.Controls.Add(Me.TT信道别名)
        Me.Panel2.Controls.Add(Me.LB接收频率)
        Me.Panel2.Controls.Add(Me.UP接收频率)
        Me.Panel2.Controls.Add(Me.LB发射频率)
        Me.Panel2.Controls.Add(Me.UP发射频率)
        Me.Panel2.Controls.Add(Me.LB偏移)
        Me.Panel2.Controls.Add(Me.UP频率偏差)
        Me.Panel2.Controls.Add(Me.BNcopyR)
        Me.Panel2.Controls.Add(Me.BNcopyT)
        Me.Panel2.Controls.Add(Me.CK频率同步)
        Me.Panel2.Controls.Add(Me.Ck亚音同步)
        Me.Panel2.Controls.Add(Me.CK脱网)
        Me.Panel2.Controls.Add(Me.CK只接收)
        Me.Panel2.Controls.Add(Me.LB信道间隔)
        Me.Panel2.Controls.Add(Me.CB信道间隔)
        Me.Panel2.Controls.Add(Me.LB功率级别)
        Me.Panel2.Controls.Add(Me.CB功率级别A)
        Me.Panel2.Controls.Add(Me.LB扫描列表)
        Me.Panel2.Controls.Add(Me.CB扫描列表A)
        Me.Panel2.Controls.Add(Me.CK自动开始扫描)
        Me.Panel2.Controls.Add(Me.CK耳语)
        Me.Panel2.Controls.Add(Me.LB亚音解码)
        Me.Panel2.Controls.Add(Me.CB亚音解码)
        Me.Panel2.Controls.Add(Me.LB亚音编码)
        Me.Panel2.Controls.Add(Me.CB亚音编码)
        Me.Panel2.Controls.Add(Me.CK尾音消除)
        Me.Panel2.Controls.Add(Me.LB亚音频尾音消除)
        Me.Panel2.Controls.Add(Me.CB亚音频尾音消除)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.CBTailHZ)
        Me.Panel2.Controls.Add(Me.LB接收静噪模式)
        Me.Panel2.Controls.Add(Me.CB接收静噪模式)
        Me.Panel2.Controls.Add(Me.LB发射允许条件)
        Me.Panel2.Controls.Add(Me.CB发射允许条件)
        Me.Panel2.Controls.Add(Me.LB紧急报警系统)
        Me.Panel2.Controls.Add(Me.CB紧急报警系统)
        Me.Panel2.Controls.Add(Me.LB超时禁发时间)
        Me.Panel2.Controls.Add(Me.CB超时禁发时间)
        Me.Panel2.Controls.Add(Me.CB超时禁发时间AP4)
        Me.Panel2.Controls.Add(Me.LB预告警时间)
        Me.Panel2.Controls.Add(Me.UP预告警时间)
        Me.Panel2.Controls.Add(Me.LB再按键时间)
        Me.Panel2.Controls.Add(Me.UP再按键时间)
        Me.Panel2.Controls.Add(Me.LB复位时间)
        Me.Panel2.Controls.Add(Me.UP复位时间)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.AutoScroll = True
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(370, 702)
        '
        'LB信道编号
        '
        Me.LB信道编号.Location = New System.Drawing.Point(5, 8)
        Me.LB信道编号.Name = "LB信道编号"
        Me.LB信道编号.Size = New System.Drawing.Size(120, 21)
        Me.LB信道编号.Text = "信道编号"
        Me.LB信道编号.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB信道编号
        '
        Me.CB信道编号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB信道编号.FormattingEnabled = True
        Me.CB信道编号.Location = New System.Drawing.Point(130, 8)
        Me.CB信道编号.Name = "CB信道编号"
        Me.CB信道编号.Size = New System.Drawing.Size(80, 20)
        '
        'LB信道别名
        '
        Me.LB信道别名.Location = New System.Drawing.Point(5, 35)
        Me.LB信道别名.Name = "LB信道别名"
        Me.LB信道别名.Size = New System.Drawing.Size(120, 21)
        Me.LB信道别名.Text = "信道别名"
        Me.LB信道别名.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TT信道别名
        '
        Me.TT信道别名.Location = New System.Drawing.Point(130, 35)
        Me.TT信道别名.MaxLength = 16
        Me.TT信道别名.Name = "TT信道别名"
        Me.TT信道别名.Size = New System.Drawing.Size(150, 21)
        '
        'LB接收频率
        '
        Me.LB接收频率.Location = New System.Drawing.Point(5, 62)
        Me.LB接收频率.Name = "LB接收频率"
        Me.LB接收频率.Size = New System.Drawing.Size(120, 21)
        Me.LB接收频率.Text = "接收频率(MHz)"
        Me.LB接收频率.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP接收频率
        '
        Me.UP接收频率.DecimalPlaces = 5
        Me.UP接收频率.Increment = New Decimal(New Integer() {125, 0, 0, 262144})
        Me.UP接收频率.Location = New System.Drawing.Point(130, 62)
        Me.UP接收频率.Maximum = New Decimal(New Integer() {480, 0, 0, 0})
        Me.UP接收频率.Minimum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.UP接收频率.Name = "UP接收频率"
        Me.UP接收频率.Size = New System.Drawing.Size(110, 21)
        '
        'LB发射频率
        '
        Me.LB发射频率.Location = New System.Drawing.Point(5, 89)
        Me.LB发射频率.Name = "LB发射频率"
        Me.LB发射频率.Size = New System.Drawing.Size(120, 21)
        Me.LB发射频率.Text = "发射频率(MHz)"
        Me.LB发射频率.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP发射频率
        '
        Me.UP发射频率.DecimalPlaces = 5
        Me.UP发射频率.Increment = New Decimal(New Integer() {125, 0, 0, 262144})
        Me.UP发射频率.Location = New System.Drawing.Point(130, 89)
        Me.UP发射频率.Maximum = New Decimal(New Integer() {480, 0, 0, 0})
        Me.UP发射频率.Minimum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.UP发射频率.Name = "UP发射频率"
        Me.UP发射频率.Size = New System.Drawing.Size(110, 21)
        '
        'LB偏移
        '
        Me.LB偏移.Location = New System.Drawing.Point(5, 116)
        Me.LB偏移.Name = "LB偏移"
        Me.LB偏移.Size = New System.Drawing.Size(120, 21)
        Me.LB偏移.Text = "频率偏移(MHz)"
        Me.LB偏移.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP频率偏差
        '
        Me.UP频率偏差.DecimalPlaces = 5
        Me.UP频率偏差.Increment = New Decimal(New Integer() {125, 0, 0, 262144})
        Me.UP频率偏差.Location = New System.Drawing.Point(130, 116)
        Me.UP频率偏差.Maximum = New Decimal(New Integer() {70, 0, 0, 0})
        Me.UP频率偏差.Minimum = New Decimal(New Integer() {70, 0, 0, -2147483648})
        Me.UP频率偏差.Name = "UP频率偏差"
        Me.UP频率偏差.Size = New System.Drawing.Size(110, 21)
        '
        'BNcopyR
        '
        Me.BNcopyR.Location = New System.Drawing.Point(245, 114)
        Me.BNcopyR.Name = "BNcopyR"
        Me.BNcopyR.Size = New System.Drawing.Size(55, 25)
        Me.BNcopyR.Text = "R+"
        Me.BNcopyR.UseVisualStyleBackColor = True
        '
        'BNcopyT
        '
        Me.BNcopyT.Location = New System.Drawing.Point(305, 114)
        Me.BNcopyT.Name = "BNcopyT"
        Me.BNcopyT.Size = New System.Drawing.Size(55, 25)
        Me.BNcopyT.Text = "T+"
        Me.BNcopyT.UseVisualStyleBackColor = True
        '
        'CK频率同步
        '
        Me.CK频率同步.AutoSize = True
        Me.CK频率同步.Location = New System.Drawing.Point(130, 145)
        Me.CK频率同步.Name = "CK频率同步"
        Me.CK频率同步.Size = New System.Drawing.Size(100, 16)
        Me.CK频率同步.Text = "频率同步"
        Me.CK频率同步.UseVisualStyleBackColor = True
        '
        'Ck亚音同步
        '
        Me.Ck亚音同步.AutoSize = True
        Me.Ck亚音同步.Location = New System.Drawing.Point(250, 145)
        Me.Ck亚音同步.Name = "Ck亚音同步"
        Me.Ck亚音同步.Size = New System.Drawing.Size(100, 16)
        Me.Ck亚音同步.Text = "亚音同步"
        Me.Ck亚音同步.UseVisualStyleBackColor = True
        '
        'CK脱网
        '
        Me.CK脱网.AutoSize = True
        Me.CK脱网.Location = New System.Drawing.Point(130, 172)
        Me.CK脱网.Name = "CK脱网"
        Me.CK脱网.Size = New System.Drawing.Size(100, 16)
        Me.CK脱网.Text = "脱网"
        Me.CK脱网.UseVisualStyleBackColor = True
        '
        'CK只接收
        '
        Me.CK只接收.AutoSize = True
        Me.CK只接收.Location = New System.Drawing.Point(250, 172)
        Me.CK只接收.Name = "CK只接收"
        Me.CK只接收.Size = New System.Drawing.Size(100, 16)
        Me.CK只接收.Text = "只接收"
        Me.CK只接收.UseVisualStyleBackColor = True
        '
        'LB信道间隔
        '
        Me.LB信道间隔.Location = New System.Drawing.Point(5, 197)
        Me.LB信道间隔.Name = "LB信道间隔"
        Me.LB信道间隔.Size = New System.Drawing.Size(120, 21)
        Me.LB信道间隔.Text = "信道间隔"
        Me.LB信道间隔.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB信道间隔
        '
        Me.CB信道间隔.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB信道间隔.FormattingEnabled = True
        Me.CB信道间隔.Items.AddRange(New Object() {"12.5K", "25K"})
        Me.CB信道间隔.Location = New System.Drawing.Point(130, 197)
        Me.CB信道间隔.Name = "CB信道间隔"
        Me.CB信道间隔.Size = New System.Drawing.Size(150, 20)
        '
        'LB功率级别
        '
        Me.LB功率级别.Location = New System.Drawing.Point(5, 224)
        Me.LB功率级别.Name = "LB功率级别"
        Me.LB功率级别.Size = New System.Drawing.Size(120, 21)
        Me.LB功率级别.Text = "功率级别"
        Me.LB功率级别.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB功率级别A
        '
        Me.CB功率级别A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB功率级别A.FormattingEnabled = True
        Me.CB功率级别A.Location = New System.Drawing.Point(130, 224)
        Me.CB功率级别A.Name = "CB功率级别A"
        Me.CB功率级别A.Size = New System.Drawing.Size(150, 20)
        '
        'LB扫描列表
        '
        Me.LB扫描列表.Location = New System.Drawing.Point(5, 251)
        Me.LB扫描列表.Name = "LB扫描列表"
        Me.LB扫描列表.Size = New System.Drawing.Size(120, 21)
        Me.LB扫描列表.Text = "扫描列表"
        Me.LB扫描列表.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB扫描列表A
        '
        Me.CB扫描列表A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB扫描列表A.FormattingEnabled = True
        Me.CB扫描列表A.Location = New System.Drawing.Point(130, 251)
        Me.CB扫描列表A.Name = "CB扫描列表A"
        Me.CB扫描列表A.Size = New System.Drawing.Size(150, 20)
        '
        'CK自动开始扫描
        '
        Me.CK自动开始扫描.AutoSize = True
        Me.CK自动开始扫描.Location = New System.Drawing.Point(130, 280)
        Me.CK自动开始扫描.Name = "CK自动开始扫描"
        Me.CK自动开始扫描.Size = New System.Drawing.Size(100, 16)
        Me.CK自动开始扫描.Text = "自动开始扫描"
        Me.CK自动开始扫描.UseVisualStyleBackColor = True
        '
        'CK耳语
        '
        Me.CK耳语.AutoSize = True
        Me.CK耳语.Location = New System.Drawing.Point(250, 280)
        Me.CK耳语.Name = "CK耳语"
        Me.CK耳语.Size = New System.Drawing.Size(100, 16)
        Me.CK耳语.Text = "耳语"
        Me.CK耳语.UseVisualStyleBackColor = True
        '
        'LB亚音解码
        '
        Me.LB亚音解码.Location = New System.Drawing.Point(5, 305)
        Me.LB亚音解码.Name = "LB亚音解码"
        Me.LB亚音解码.Size = New System.Drawing.Size(120, 21)
        Me.LB亚音解码.Text = "亚音解码"
        Me.LB亚音解码.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB亚音解码
        '
        Me.CB亚音解码.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB亚音解码.FormattingEnabled = True
        Me.CB亚音解码.Location = New System.Drawing.Point(130, 305)
        Me.CB亚音解码.Name = "CB亚音解码"
        Me.CB亚音解码.Size = New System.Drawing.Size(150, 20)
        '
        'LB亚音编码
        '
        Me.LB亚音编码.Location = New System.Drawing.Point(5, 332)
        Me.LB亚音编码.Name = "LB亚音编码"
        Me.LB亚音编码.Size = New System.Drawing.Size(120, 21)
        Me.LB亚音编码.Text = "亚音编码"
        Me.LB亚音编码.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB亚音编码
        '
        Me.CB亚音编码.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB亚音编码.FormattingEnabled = True
        Me.CB亚音编码.Location = New System.Drawing.Point(130, 332)
        Me.CB亚音编码.Name = "CB亚音编码"
        Me.CB亚音编码.Size = New System.Drawing.Size(150, 20)
        '
        'CK尾音消除
        '
        Me.CK尾音消除.AutoSize = True
        Me.CK尾音消除.Location = New System.Drawing.Point(130, 361)
        Me.CK尾音消除.Name = "CK尾音消除"
        Me.CK尾音消除.Size = New System.Drawing.Size(100, 16)
        Me.CK尾音消除.Text = "尾音消除"
        Me.CK尾音消除.UseVisualStyleBackColor = True
        '
        'LB亚音频尾音消除
        '
        Me.LB亚音频尾音消除.Location = New System.Drawing.Point(5, 386)
        Me.LB亚音频尾音消除.Name = "LB亚音频尾音消除"
        Me.LB亚音频尾音消除.Size = New System.Drawing.Size(120, 21)
        Me.LB亚音频尾音消除.Text = "亚音频尾音消除"
        Me.LB亚音频尾音消除.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB亚音频尾音消除
        '
        Me.CB亚音频尾音消除.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB亚音频尾音消除.FormattingEnabled = True
        Me.CB亚音频尾音消除.Items.AddRange(New Object() {"120°", "180°", "240°"})
        Me.CB亚音频尾音消除.Location = New System.Drawing.Point(130, 386)
        Me.CB亚音频尾音消除.Name = "CB亚音频尾音消除"
        Me.CB亚音频尾音消除.Size = New System.Drawing.Size(150, 20)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 413)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 21)
        Me.Label2.Text = "尾音频率"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBTailHZ
        '
        Me.CBTailHZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTailHZ.FormattingEnabled = True
        Me.CBTailHZ.Items.AddRange(New Object() {"55.2Hz", "259.2Hz"})
        Me.CBTailHZ.Location = New System.Drawing.Point(130, 413)
        Me.CBTailHZ.Name = "CBTailHZ"
        Me.CBTailHZ.Size = New System.Drawing.Size(150, 20)
        '
        'LB接收静噪模式
        '
        Me.LB接收静噪模式.Location = New System.Drawing.Point(5, 440)
        Me.LB接收静噪模式.Name = "LB接收静噪模式"
        Me.LB接收静噪模式.Size = New System.Drawing.Size(120, 21)
        Me.LB接收静噪模式.Text = "接收静噪模式"
        Me.LB接收静噪模式.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB接收静噪模式
        '
        Me.CB接收静噪模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB接收静噪模式.FormattingEnabled = True
        Me.CB接收静噪模式.Items.AddRange(New Object() {"载波", "亚音"})
        Me.CB接收静噪模式.Location = New System.Drawing.Point(130, 440)
        Me.CB接收静噪模式.Name = "CB接收静噪模式"
        Me.CB接收静噪模式.Size = New System.Drawing.Size(150, 20)
        '
        'LB发射允许条件
        '
        Me.LB发射允许条件.Location = New System.Drawing.Point(5, 467)
        Me.LB发射允许条件.Name = "LB发射允许条件"
        Me.LB发射允许条件.Size = New System.Drawing.Size(120, 21)
        Me.LB发射允许条件.Text = "发射允许条件"
        Me.LB发射允许条件.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB发射允许条件
        '
        Me.CB发射允许条件.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB发射允许条件.FormattingEnabled = True
        Me.CB发射允许条件.Items.AddRange(New Object() {"永远允许", "信道空闲", "亚音匹配"})
        Me.CB发射允许条件.Location = New System.Drawing.Point(130, 467)
        Me.CB发射允许条件.Name = "CB发射允许条件"
        Me.CB发射允许条件.Size = New System.Drawing.Size(150, 20)
        '
        'LB紧急报警系统
        '
        Me.LB紧急报警系统.Location = New System.Drawing.Point(5, 494)
        Me.LB紧急报警系统.Name = "LB紧急报警系统"
        Me.LB紧急报警系统.Size = New System.Drawing.Size(120, 21)
        Me.LB紧急报警系统.Text = "紧急报警系统"
        Me.LB紧急报警系统.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB紧急报警系统
        '
        Me.CB紧急报警系统.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB紧急报警系统.FormattingEnabled = True
        Me.CB紧急报警系统.Items.AddRange(New Object() {"无", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.CB紧急报警系统.Location = New System.Drawing.Point(130, 494)
        Me.CB紧急报警系统.Name = "CB紧急报警系统"
        Me.CB紧急报警系统.Size = New System.Drawing.Size(150, 20)
        '
        'LB超时禁发时间
        '
        Me.LB超时禁发时间.Location = New System.Drawing.Point(5, 521)
        Me.LB超时禁发时间.Name = "LB超时禁发时间"
        Me.LB超时禁发时间.Size = New System.Drawing.Size(120, 21)
        Me.LB超时禁发时间.Text = "超时禁发时间(s)"
        Me.LB超时禁发时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB超时禁发时间
        '
        Me.CB超时禁发时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB超时禁发时间.FormattingEnabled = True
        Me.CB超时禁发时间.Location = New System.Drawing.Point(130, 521)
        Me.CB超时禁发时间.Name = "CB超时禁发时间"
        Me.CB超时禁发时间.Size = New System.Drawing.Size(80, 20)
        '
        'CB超时禁发时间AP4
        '
        Me.CB超时禁发时间AP4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB超时禁发时间AP4.FormattingEnabled = True
        Me.CB超时禁发时间AP4.Location = New System.Drawing.Point(130, 521)
        Me.CB超时禁发时间AP4.Name = "CB超时禁发时间AP4"
        Me.CB超时禁发时间AP4.Size = New System.Drawing.Size(80, 20)
        Me.CB超时禁发时间AP4.Visible = False
        '
        'LB预告警时间
        '
        Me.LB预告警时间.Location = New System.Drawing.Point(5, 548)
        Me.LB预告警时间.Name = "LB预告警时间"
        Me.LB预告警时间.Size = New System.Drawing.Size(120, 21)
        Me.LB预告警时间.Text = "预告警时间(s)"
        Me.LB预告警时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP预告警时间
        '
        Me.UP预告警时间.Location = New System.Drawing.Point(130, 548)
        Me.UP预告警时间.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UP预告警时间.Name = "UP预告警时间"
        Me.UP预告警时间.Size = New System.Drawing.Size(110, 21)
        '
        'LB再按键时间
        '
        Me.LB再按键时间.Location = New System.Drawing.Point(5, 575)
        Me.LB再按键时间.Name = "LB再按键时间"
        Me.LB再按键时间.Size = New System.Drawing.Size(120, 21)
        Me.LB再按键时间.Text = "再按键时间(s)"
        Me.LB再按键时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP再按键时间
        '
        Me.UP再按键时间.Location = New System.Drawing.Point(130, 575)
        Me.UP再按键时间.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.UP再按键时间.Name = "UP再按键时间"
        Me.UP再按键时间.Size = New System.Drawing.Size(110, 21)
        '
        'LB复位时间
        '
        Me.LB复位时间.Location = New System.Drawing.Point(5, 602)
        Me.LB复位时间.Name = "LB复位时间"
        Me.LB复位时间.Size = New System.Drawing.Size(120, 21)
        Me.LB复位时间.Text = "复位时间(s)"
        Me.LB复位时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP复位时间
        '
        Me.UP复位时间.Location = New System.Drawing.Point(130, 602)
        Me.UP复位时间.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UP复位时间.Name = "UP复位时间"
        Me.UP复位时间.Size = New System.Drawing.Size(110, 21)
        '
        'AFCA
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(967, 702)
        Me.Controls.Add(Me.TextBoxD)
        Me.Controls.Add(Me.UPDrxfreq)
        Me.Controls.Add(Me.UPDTxfreq)
        Me.Controls.Add(Me.LTpower)
        Me.Controls.Add(Me.LTTxtone)
        Me.Controls.Add(Me.LTRxtone)
        Me.Controls.Add(Me.LTScan)
        Me.Controls.Add(Me.LTrxonly)
        Me.Controls.Add(Me.BNadd)
        Me.Controls.Add(Me.BNdel)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AFCA"
        Me.Text = "AFCA"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.UPDrxfreq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UPDTxfreq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP接收频率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP发射频率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP频率偏差, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP预告警时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP再按键时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP复位时间, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBoxD As System.Windows.Forms.TextBox
    Friend WithEvents UPDrxfreq As System.Windows.Forms.NumericUpDown
    Friend WithEvents UPDTxfreq As System.Windows.Forms.NumericUpDown
    Friend WithEvents LTpower As System.Windows.Forms.ListBox
    Friend WithEvents LTTxtone As System.Windows.Forms.ListBox
    Friend WithEvents LTRxtone As System.Windows.Forms.ListBox
    Friend WithEvents LTScan As System.Windows.Forms.ListBox
    Friend WithEvents LTrxonly As System.Windows.Forms.ListBox
    Friend WithEvents BNadd As System.Windows.Forms.Button
    Friend WithEvents BNdel As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Column0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAlias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRxFreq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTxFreq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnPower As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRxOnly As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDecode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnEncode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnScan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LB信道编号 As System.Windows.Forms.Label
    Friend WithEvents CB信道编号 As System.Windows.Forms.ComboBox
    Friend WithEvents LB信道别名 As System.Windows.Forms.Label
    Friend WithEvents TT信道别名 As System.Windows.Forms.TextBox
    Friend WithEvents LB接收频率 As System.Windows.Forms.Label
    Friend WithEvents UP接收频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB发射频率 As System.Windows.Forms.Label
    Friend WithEvents UP发射频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB偏移 As System.Windows.Forms.Label
    Friend WithEvents UP频率偏差 As System.Windows.Forms.NumericUpDown
    Friend WithEvents BNcopyR As System.Windows.Forms.Button
    Friend WithEvents BNcopyT As System.Windows.Forms.Button
    Friend WithEvents CK频率同步 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck亚音同步 As System.Windows.Forms.CheckBox
    Friend WithEvents CK脱网 As System.Windows.Forms.CheckBox
    Friend WithEvents CK只接收 As System.Windows.Forms.CheckBox
    Friend WithEvents LB信道间隔 As System.Windows.Forms.Label
    Friend WithEvents CB信道间隔 As System.Windows.Forms.ComboBox
    Friend WithEvents LB功率级别 As System.Windows.Forms.Label
    Friend WithEvents CB功率级别A As System.Windows.Forms.ComboBox
    Friend WithEvents LB扫描列表 As System.Windows.Forms.Label
    Friend WithEvents CB扫描列表A As System.Windows.Forms.ComboBox
    Friend WithEvents CK自动开始扫描 As System.Windows.Forms.CheckBox
    Friend WithEvents CK耳语 As System.Windows.Forms.CheckBox
    Friend WithEvents LB亚音解码 As System.Windows.Forms.Label
    Friend WithEvents CB亚音解码 As System.Windows.Forms.ComboBox
    Friend WithEvents LB亚音编码 As System.Windows.Forms.Label
    Friend WithEvents CB亚音编码 As System.Windows.Forms.ComboBox
    Friend WithEvents CK尾音消除 As System.Windows.Forms.CheckBox
    Friend WithEvents LB亚音频尾音消除 As System.Windows.Forms.Label
    Friend WithEvents CB亚音频尾音消除 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CBTailHZ As System.Windows.Forms.ComboBox
    Friend WithEvents LB接收静噪模式 As System.Windows.Forms.Label
    Friend WithEvents CB接收静噪模式 As System.Windows.Forms.ComboBox
    Friend WithEvents LB发射允许条件 As System.Windows.Forms.Label
    Friend WithEvents CB发射允许条件 As System.Windows.Forms.ComboBox
    Friend WithEvents LB紧急报警系统 As System.Windows.Forms.Label
    Friend WithEvents CB紧急报警系统 As System.Windows.Forms.ComboBox
    Friend WithEvents LB超时禁发时间 As System.Windows.Forms.Label
    Friend WithEvents CB超时禁发时间 As System.Windows.Forms.ComboBox
    Friend WithEvents CB超时禁发时间AP4 As System.Windows.Forms.ComboBox
    Friend WithEvents LB预告警时间 As System.Windows.Forms.Label
    Friend WithEvents UP预告警时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB再按键时间 As System.Windows.Forms.Label
    Friend WithEvents UP再按键时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB复位时间 As System.Windows.Forms.Label
    Friend WithEvents UP复位时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
