<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF2A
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
        Me.CK数字功能 = New System.Windows.Forms.CheckBox()
        Me.LB信道模式 = New System.Windows.Forms.Label()
        Me.CB信道模式 = New System.Windows.Forms.ComboBox()
        Me.LB短消息格式 = New System.Windows.Forms.Label()
        Me.CB短消息格式 = New System.Windows.Forms.ComboBox()
        Me.LB扫描方式 = New System.Windows.Forms.Label()
        Me.CB扫描方式 = New System.Windows.Forms.ComboBox()
        Me.LB静噪电平级别 = New System.Windows.Forms.Label()
        Me.CB静噪电平级别 = New System.Windows.Forms.ComboBox()
        Me.LB语音播报 = New System.Windows.Forms.Label()
        Me.CB语音播报 = New System.Windows.Forms.ComboBox()
        Me.LB最大音量 = New System.Windows.Forms.Label()
        Me.UP最大音量 = New System.Windows.Forms.NumericUpDown()
        Me.LB最小音量 = New System.Windows.Forms.Label()
        Me.UP最小音量 = New System.Windows.Forms.NumericUpDown()
        Me.LB内置麦克风增益 = New System.Windows.Forms.Label()
        Me.CB内置麦克风增益 = New System.Windows.Forms.ComboBox()
        Me.LB模拟麦克风增益 = New System.Windows.Forms.Label()
        Me.UP模拟麦克风增益 = New System.Windows.Forms.NumericUpDown()
        Me.LBMIC自动增益 = New System.Windows.Forms.Label()
        Me.CBMIC自动增益 = New System.Windows.Forms.ComboBox()
        Me.LB灵敏度 = New System.Windows.Forms.Label()
        Me.CB灵敏度 = New System.Windows.Forms.ComboBox()
        Me.LB省电模式 = New System.Windows.Forms.Label()
        Me.CB省电模式 = New System.Windows.Forms.ComboBox()
        Me.LB省电比例 = New System.Windows.Forms.Label()
        Me.CB省电比例 = New System.Windows.Forms.ComboBox()
        Me.LB延时时间 = New System.Windows.Forms.Label()
        Me.CB延时时间 = New System.Windows.Forms.ComboBox()
        Me.CK发送结束提示音 = New System.Windows.Forms.CheckBox()
        Me.CKvox = New System.Windows.Forms.CheckBox()
        Me.LBVoxLevel = New System.Windows.Forms.Label()
        Me.CBVoxLevel = New System.Windows.Forms.ComboBox()
        Me.CK读写频密码 = New System.Windows.Forms.CheckBox()
        Me.TT读写密码 = New System.Windows.Forms.TextBox()
        Me.GB倒放 = New System.Windows.Forms.GroupBox()
        Me.CK倒放 = New System.Windows.Forms.CheckBox()
        Me.LB倒放预警时间 = New System.Windows.Forms.Label()
        Me.UP倒放预警时间 = New System.Windows.Forms.NumericUpDown()
        Me.LB倒放延时 = New System.Windows.Forms.Label()
        Me.UP倒放延时 = New System.Windows.Forms.NumericUpDown()
        Me.LB倒放启动角度 = New System.Windows.Forms.Label()
        Me.CB倒放启动角度 = New System.Windows.Forms.ComboBox()
        Me.GB单独工作 = New System.Windows.Forms.GroupBox()
        Me.CK单独工作 = New System.Windows.Forms.CheckBox()
        Me.CK单独工作预警提示音 = New System.Windows.Forms.CheckBox()
        Me.LB单独工作响应时间 = New System.Windows.Forms.Label()
        Me.UP单独工作响应时间 = New System.Windows.Forms.NumericUpDown()
        Me.LB单独工作预警时间 = New System.Windows.Forms.Label()
        Me.UP单独工作预警时间 = New System.Windows.Forms.NumericUpDown()
        CType(Me.UP最大音量, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP最小音量, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP模拟麦克风增益, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB倒放.SuspendLayout()
        CType(Me.UP倒放预警时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP倒放延时, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB单独工作.SuspendLayout()
        CType(Me.UP单独工作响应时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP单独工作预警时间, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CK数字功能
        '
        Me.CK数字功能.AutoSize = True
        Me.CK数字功能.Location = New System.Drawing.Point(165, 17)
        Me.CK数字功能.Name = "CK数字功能"
        Me.CK数字功能.Size = New System.Drawing.Size(68, 16)
        Me.CK数字功能.TabIndex = 0
        Me.CK数字功能.Text = "数字功能"
        Me.CK数字功能.UseVisualStyleBackColor = True
        '
        'LB信道模式
        '
        Me.LB信道模式.Location = New System.Drawing.Point(10, 43)
        Me.LB信道模式.Name = "LB信道模式"
        Me.LB信道模式.Size = New System.Drawing.Size(150, 20)
        Me.LB信道模式.TabIndex = 1
        Me.LB信道模式.Text = "信道模式"
        Me.LB信道模式.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB信道模式
        '
        Me.CB信道模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB信道模式.FormattingEnabled = True
        Me.CB信道模式.Items.AddRange(New Object() {"模拟+数字", "模拟", "数字"})
        Me.CB信道模式.Location = New System.Drawing.Point(165, 43)
        Me.CB信道模式.Name = "CB信道模式"
        Me.CB信道模式.Size = New System.Drawing.Size(120, 20)
        Me.CB信道模式.TabIndex = 2
        '
        'LB短消息格式
        '
        Me.LB短消息格式.Location = New System.Drawing.Point(10, 71)
        Me.LB短消息格式.Name = "LB短消息格式"
        Me.LB短消息格式.Size = New System.Drawing.Size(150, 20)
        Me.LB短消息格式.TabIndex = 3
        Me.LB短消息格式.Text = "短消息格式"
        Me.LB短消息格式.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB短消息格式
        '
        Me.CB短消息格式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB短消息格式.FormattingEnabled = True
        Me.CB短消息格式.Items.AddRange(New Object() {"Hytera", "Moto TMS", "Moto DMR"})
        Me.CB短消息格式.Location = New System.Drawing.Point(165, 71)
        Me.CB短消息格式.Name = "CB短消息格式"
        Me.CB短消息格式.Size = New System.Drawing.Size(120, 20)
        Me.CB短消息格式.TabIndex = 4
        '
        'LB扫描方式
        '
        Me.LB扫描方式.Location = New System.Drawing.Point(10, 99)
        Me.LB扫描方式.Name = "LB扫描方式"
        Me.LB扫描方式.Size = New System.Drawing.Size(150, 20)
        Me.LB扫描方式.TabIndex = 5
        Me.LB扫描方式.Text = "扫描方式"
        Me.LB扫描方式.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB扫描方式
        '
        Me.CB扫描方式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB扫描方式.FormattingEnabled = True
        Me.CB扫描方式.Items.AddRange(New Object() {"载波", "时间"})
        Me.CB扫描方式.Location = New System.Drawing.Point(165, 99)
        Me.CB扫描方式.Name = "CB扫描方式"
        Me.CB扫描方式.Size = New System.Drawing.Size(120, 20)
        Me.CB扫描方式.TabIndex = 6
        '
        'LB静噪电平级别
        '
        Me.LB静噪电平级别.Location = New System.Drawing.Point(10, 127)
        Me.LB静噪电平级别.Name = "LB静噪电平级别"
        Me.LB静噪电平级别.Size = New System.Drawing.Size(150, 20)
        Me.LB静噪电平级别.TabIndex = 7
        Me.LB静噪电平级别.Text = "静噪电平级别"
        Me.LB静噪电平级别.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB静噪电平级别
        '
        Me.CB静噪电平级别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB静噪电平级别.FormattingEnabled = True
        Me.CB静噪电平级别.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.CB静噪电平级别.Location = New System.Drawing.Point(165, 127)
        Me.CB静噪电平级别.Name = "CB静噪电平级别"
        Me.CB静噪电平级别.Size = New System.Drawing.Size(120, 20)
        Me.CB静噪电平级别.TabIndex = 8
        '
        'LB语音播报
        '
        Me.LB语音播报.Location = New System.Drawing.Point(10, 155)
        Me.LB语音播报.Name = "LB语音播报"
        Me.LB语音播报.Size = New System.Drawing.Size(150, 20)
        Me.LB语音播报.TabIndex = 9
        Me.LB语音播报.Text = "语音播报"
        Me.LB语音播报.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB语音播报
        '
        Me.CB语音播报.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB语音播报.FormattingEnabled = True
        Me.CB语音播报.Items.AddRange(New Object() {"关", "中文", "English"})
        Me.CB语音播报.Location = New System.Drawing.Point(165, 155)
        Me.CB语音播报.Name = "CB语音播报"
        Me.CB语音播报.Size = New System.Drawing.Size(120, 20)
        Me.CB语音播报.TabIndex = 10
        '
        'LB最大音量
        '
        Me.LB最大音量.Location = New System.Drawing.Point(10, 183)
        Me.LB最大音量.Name = "LB最大音量"
        Me.LB最大音量.Size = New System.Drawing.Size(150, 20)
        Me.LB最大音量.TabIndex = 11
        Me.LB最大音量.Text = "最大音量"
        Me.LB最大音量.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP最大音量
        '
        Me.UP最大音量.Location = New System.Drawing.Point(165, 183)
        Me.UP最大音量.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.UP最大音量.Name = "UP最大音量"
        Me.UP最大音量.Size = New System.Drawing.Size(120, 21)
        Me.UP最大音量.TabIndex = 12
        '
        'LB最小音量
        '
        Me.LB最小音量.Location = New System.Drawing.Point(10, 211)
        Me.LB最小音量.Name = "LB最小音量"
        Me.LB最小音量.Size = New System.Drawing.Size(150, 20)
        Me.LB最小音量.TabIndex = 13
        Me.LB最小音量.Text = "最小音量"
        Me.LB最小音量.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP最小音量
        '
        Me.UP最小音量.Location = New System.Drawing.Point(165, 211)
        Me.UP最小音量.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.UP最小音量.Name = "UP最小音量"
        Me.UP最小音量.Size = New System.Drawing.Size(120, 21)
        Me.UP最小音量.TabIndex = 14
        '
        'LB内置麦克风增益
        '
        Me.LB内置麦克风增益.Location = New System.Drawing.Point(10, 239)
        Me.LB内置麦克风增益.Name = "LB内置麦克风增益"
        Me.LB内置麦克风增益.Size = New System.Drawing.Size(150, 20)
        Me.LB内置麦克风增益.TabIndex = 15
        Me.LB内置麦克风增益.Text = "内置麦克风增益"
        Me.LB内置麦克风增益.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB内置麦克风增益
        '
        Me.CB内置麦克风增益.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB内置麦克风增益.FormattingEnabled = True
        Me.CB内置麦克风增益.Items.AddRange(New Object() {"0dB", "6dB", "12dB"})
        Me.CB内置麦克风增益.Location = New System.Drawing.Point(165, 239)
        Me.CB内置麦克风增益.Name = "CB内置麦克风增益"
        Me.CB内置麦克风增益.Size = New System.Drawing.Size(120, 20)
        Me.CB内置麦克风增益.TabIndex = 16
        '
        'LB模拟麦克风增益
        '
        Me.LB模拟麦克风增益.Location = New System.Drawing.Point(10, 267)
        Me.LB模拟麦克风增益.Name = "LB模拟麦克风增益"
        Me.LB模拟麦克风增益.Size = New System.Drawing.Size(150, 20)
        Me.LB模拟麦克风增益.TabIndex = 17
        Me.LB模拟麦克风增益.Text = "模拟麦克风增益"
        Me.LB模拟麦克风增益.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP模拟麦克风增益
        '
        Me.UP模拟麦克风增益.Location = New System.Drawing.Point(165, 267)
        Me.UP模拟麦克风增益.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.UP模拟麦克风增益.Minimum = New Decimal(New Integer() {42, 0, 0, -2147483648})
        Me.UP模拟麦克风增益.Name = "UP模拟麦克风增益"
        Me.UP模拟麦克风增益.Size = New System.Drawing.Size(120, 21)
        Me.UP模拟麦克风增益.TabIndex = 18
        '
        'LBMIC自动增益
        '
        Me.LBMIC自动增益.Location = New System.Drawing.Point(10, 295)
        Me.LBMIC自动增益.Name = "LBMIC自动增益"
        Me.LBMIC自动增益.Size = New System.Drawing.Size(150, 20)
        Me.LBMIC自动增益.TabIndex = 19
        Me.LBMIC自动增益.Text = "MIC自动增益"
        Me.LBMIC自动增益.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBMIC自动增益
        '
        Me.CBMIC自动增益.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBMIC自动增益.FormattingEnabled = True
        Me.CBMIC自动增益.Items.AddRange(New Object() {"关", "开"})
        Me.CBMIC自动增益.Location = New System.Drawing.Point(165, 295)
        Me.CBMIC自动增益.Name = "CBMIC自动增益"
        Me.CBMIC自动增益.Size = New System.Drawing.Size(120, 20)
        Me.CBMIC自动增益.TabIndex = 20
        '
        'LB灵敏度
        '
        Me.LB灵敏度.Location = New System.Drawing.Point(10, 323)
        Me.LB灵敏度.Name = "LB灵敏度"
        Me.LB灵敏度.Size = New System.Drawing.Size(150, 20)
        Me.LB灵敏度.TabIndex = 21
        Me.LB灵敏度.Text = "灵敏度"
        Me.LB灵敏度.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB灵敏度
        '
        Me.CB灵敏度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB灵敏度.FormattingEnabled = True
        Me.CB灵敏度.Items.AddRange(New Object() {"普通", "高"})
        Me.CB灵敏度.Location = New System.Drawing.Point(165, 323)
        Me.CB灵敏度.Name = "CB灵敏度"
        Me.CB灵敏度.Size = New System.Drawing.Size(120, 20)
        Me.CB灵敏度.TabIndex = 22
        '
        'LB省电模式
        '
        Me.LB省电模式.Location = New System.Drawing.Point(10, 351)
        Me.LB省电模式.Name = "LB省电模式"
        Me.LB省电模式.Size = New System.Drawing.Size(150, 20)
        Me.LB省电模式.TabIndex = 23
        Me.LB省电模式.Text = "省电模式"
        Me.LB省电模式.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB省电模式
        '
        Me.CB省电模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB省电模式.FormattingEnabled = True
        Me.CB省电模式.Items.AddRange(New Object() {"关", "模式1", "模式2", "模式3"})
        Me.CB省电模式.Location = New System.Drawing.Point(165, 351)
        Me.CB省电模式.Name = "CB省电模式"
        Me.CB省电模式.Size = New System.Drawing.Size(120, 20)
        Me.CB省电模式.TabIndex = 24
        '
        'LB省电比例
        '
        Me.LB省电比例.Location = New System.Drawing.Point(10, 379)
        Me.LB省电比例.Name = "LB省电比例"
        Me.LB省电比例.Size = New System.Drawing.Size(150, 20)
        Me.LB省电比例.TabIndex = 25
        Me.LB省电比例.Text = "省电比例"
        Me.LB省电比例.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB省电比例
        '
        Me.CB省电比例.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB省电比例.FormattingEnabled = True
        Me.CB省电比例.Items.AddRange(New Object() {"1:1", "1:2", "1:3", "1:4"})
        Me.CB省电比例.Location = New System.Drawing.Point(165, 379)
        Me.CB省电比例.Name = "CB省电比例"
        Me.CB省电比例.Size = New System.Drawing.Size(120, 20)
        Me.CB省电比例.TabIndex = 26
        '
        'LB延时时间
        '
        Me.LB延时时间.Location = New System.Drawing.Point(10, 407)
        Me.LB延时时间.Name = "LB延时时间"
        Me.LB延时时间.Size = New System.Drawing.Size(150, 20)
        Me.LB延时时间.TabIndex = 27
        Me.LB延时时间.Text = "延时时间(秒)"
        Me.LB延时时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB延时时间
        '
        Me.CB延时时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB延时时间.FormattingEnabled = True
        Me.CB延时时间.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55", "60"})
        Me.CB延时时间.Location = New System.Drawing.Point(165, 407)
        Me.CB延时时间.Name = "CB延时时间"
        Me.CB延时时间.Size = New System.Drawing.Size(120, 20)
        Me.CB延时时间.TabIndex = 28
        '
        'CK发送结束提示音
        '
        Me.CK发送结束提示音.AutoSize = True
        Me.CK发送结束提示音.Location = New System.Drawing.Point(165, 437)
        Me.CK发送结束提示音.Name = "CK发送结束提示音"
        Me.CK发送结束提示音.Size = New System.Drawing.Size(104, 16)
        Me.CK发送结束提示音.TabIndex = 29
        Me.CK发送结束提示音.Text = "发送结束提示音"
        Me.CK发送结束提示音.UseVisualStyleBackColor = True
        '
        'CKvox
        '
        Me.CKvox.AutoSize = True
        Me.CKvox.Location = New System.Drawing.Point(165, 465)
        Me.CKvox.Name = "CKvox"
        Me.CKvox.Size = New System.Drawing.Size(48, 16)
        Me.CKvox.TabIndex = 30
        Me.CKvox.Text = "VOX"
        Me.CKvox.UseVisualStyleBackColor = True
        '
        'LBVoxLevel
        '
        Me.LBVoxLevel.Location = New System.Drawing.Point(10, 491)
        Me.LBVoxLevel.Name = "LBVoxLevel"
        Me.LBVoxLevel.Size = New System.Drawing.Size(150, 20)
        Me.LBVoxLevel.TabIndex = 31
        Me.LBVoxLevel.Text = "VOX等级"
        Me.LBVoxLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBVoxLevel
        '
        Me.CBVoxLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBVoxLevel.FormattingEnabled = True
        Me.CBVoxLevel.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.CBVoxLevel.Location = New System.Drawing.Point(165, 491)
        Me.CBVoxLevel.Name = "CBVoxLevel"
        Me.CBVoxLevel.Size = New System.Drawing.Size(120, 20)
        Me.CBVoxLevel.TabIndex = 32
        '
        'CK读写频密码
        '
        Me.CK读写频密码.AutoSize = True
        Me.CK读写频密码.Location = New System.Drawing.Point(70, 521)
        Me.CK读写频密码.Name = "CK读写频密码"
        Me.CK读写频密码.Size = New System.Drawing.Size(80, 16)
        Me.CK读写频密码.TabIndex = 33
        Me.CK读写频密码.Text = "读写频密码"
        Me.CK读写频密码.UseVisualStyleBackColor = True
        '
        'TT读写密码
        '
        Me.TT读写密码.Location = New System.Drawing.Point(165, 519)
        Me.TT读写密码.MaxLength = 8
        Me.TT读写密码.Name = "TT读写密码"
        Me.TT读写密码.Size = New System.Drawing.Size(120, 21)
        Me.TT读写密码.TabIndex = 34
        '
        'GB倒放
        '
        Me.GB倒放.Controls.Add(Me.CK倒放)
        Me.GB倒放.Controls.Add(Me.LB倒放预警时间)
        Me.GB倒放.Controls.Add(Me.UP倒放预警时间)
        Me.GB倒放.Controls.Add(Me.LB倒放延时)
        Me.GB倒放.Controls.Add(Me.UP倒放延时)
        Me.GB倒放.Controls.Add(Me.LB倒放启动角度)
        Me.GB倒放.Controls.Add(Me.CB倒放启动角度)
        Me.GB倒放.Location = New System.Drawing.Point(330, 10)
        Me.GB倒放.Name = "GB倒放"
        Me.GB倒放.Size = New System.Drawing.Size(300, 140)
        Me.GB倒放.TabIndex = 35
        Me.GB倒放.Text = "倒放报警"
        '
        'CK倒放
        '
        Me.CK倒放.AutoSize = True
        Me.CK倒放.Location = New System.Drawing.Point(15, 22)
        Me.CK倒放.Name = "CK倒放"
        Me.CK倒放.Size = New System.Drawing.Size(44, 16)
        Me.CK倒放.TabIndex = 36
        Me.CK倒放.Text = "倒放"
        Me.CK倒放.UseVisualStyleBackColor = True
        '
        'LB倒放预警时间
        '
        Me.LB倒放预警时间.Location = New System.Drawing.Point(10, 50)
        Me.LB倒放预警时间.Name = "LB倒放预警时间"
        Me.LB倒放预警时间.Size = New System.Drawing.Size(130, 20)
        Me.LB倒放预警时间.TabIndex = 37
        Me.LB倒放预警时间.Text = "预警时间(秒)"
        Me.LB倒放预警时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP倒放预警时间
        '
        Me.UP倒放预警时间.Location = New System.Drawing.Point(145, 50)
        Me.UP倒放预警时间.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.UP倒放预警时间.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.UP倒放预警时间.Name = "UP倒放预警时间"
        Me.UP倒放预警时间.Size = New System.Drawing.Size(80, 21)
        Me.UP倒放预警时间.TabIndex = 38
        Me.UP倒放预警时间.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'LB倒放延时
        '
        Me.LB倒放延时.Location = New System.Drawing.Point(10, 78)
        Me.LB倒放延时.Name = "LB倒放延时"
        Me.LB倒放延时.Size = New System.Drawing.Size(130, 20)
        Me.LB倒放延时.TabIndex = 39
        Me.LB倒放延时.Text = "延时(秒)"
        Me.LB倒放延时.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP倒放延时
        '
        Me.UP倒放延时.Location = New System.Drawing.Point(145, 78)
        Me.UP倒放延时.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.UP倒放延时.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.UP倒放延时.Name = "UP倒放延时"
        Me.UP倒放延时.Size = New System.Drawing.Size(80, 21)
        Me.UP倒放延时.TabIndex = 40
        Me.UP倒放延时.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'LB倒放启动角度
        '
        Me.LB倒放启动角度.Location = New System.Drawing.Point(10, 106)
        Me.LB倒放启动角度.Name = "LB倒放启动角度"
        Me.LB倒放启动角度.Size = New System.Drawing.Size(130, 20)
        Me.LB倒放启动角度.TabIndex = 41
        Me.LB倒放启动角度.Text = "启动角度"
        Me.LB倒放启动角度.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB倒放启动角度
        '
        Me.CB倒放启动角度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB倒放启动角度.FormattingEnabled = True
        Me.CB倒放启动角度.Items.AddRange(New Object() {"10", "15", "20", "25", "30", "35", "40", "45", "50", "55", "60"})
        Me.CB倒放启动角度.Location = New System.Drawing.Point(145, 106)
        Me.CB倒放启动角度.Name = "CB倒放启动角度"
        Me.CB倒放启动角度.Size = New System.Drawing.Size(80, 20)
        Me.CB倒放启动角度.TabIndex = 42
        '
        'GB单独工作
        '
        Me.GB单独工作.Controls.Add(Me.CK单独工作)
        Me.GB单独工作.Controls.Add(Me.CK单独工作预警提示音)
        Me.GB单独工作.Controls.Add(Me.LB单独工作响应时间)
        Me.GB单独工作.Controls.Add(Me.UP单独工作响应时间)
        Me.GB单独工作.Controls.Add(Me.LB单独工作预警时间)
        Me.GB单独工作.Controls.Add(Me.UP单独工作预警时间)
        Me.GB单独工作.Location = New System.Drawing.Point(330, 160)
        Me.GB单独工作.Name = "GB单独工作"
        Me.GB单独工作.Size = New System.Drawing.Size(300, 140)
        Me.GB单独工作.TabIndex = 43
        Me.GB单独工作.Text = "单独工作"
        '
        'CK单独工作
        '
        Me.CK单独工作.AutoSize = True
        Me.CK单独工作.Location = New System.Drawing.Point(15, 22)
        Me.CK单独工作.Name = "CK单独工作"
        Me.CK单独工作.Size = New System.Drawing.Size(68, 16)
        Me.CK单独工作.TabIndex = 44
        Me.CK单独工作.Text = "单独工作"
        Me.CK单独工作.UseVisualStyleBackColor = True
        '
        'CK单独工作预警提示音
        '
        Me.CK单独工作预警提示音.AutoSize = True
        Me.CK单独工作预警提示音.Location = New System.Drawing.Point(130, 22)
        Me.CK单独工作预警提示音.Name = "CK单独工作预警提示音"
        Me.CK单独工作预警提示音.Size = New System.Drawing.Size(80, 16)
        Me.CK单独工作预警提示音.TabIndex = 45
        Me.CK单独工作预警提示音.Text = "预警提示音"
        Me.CK单独工作预警提示音.UseVisualStyleBackColor = True
        '
        'LB单独工作响应时间
        '
        Me.LB单独工作响应时间.Location = New System.Drawing.Point(10, 50)
        Me.LB单独工作响应时间.Name = "LB单独工作响应时间"
        Me.LB单独工作响应时间.Size = New System.Drawing.Size(130, 20)
        Me.LB单独工作响应时间.TabIndex = 46
        Me.LB单独工作响应时间.Text = "响应时间(分)"
        Me.LB单独工作响应时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP单独工作响应时间
        '
        Me.UP单独工作响应时间.Location = New System.Drawing.Point(145, 50)
        Me.UP单独工作响应时间.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UP单独工作响应时间.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UP单独工作响应时间.Name = "UP单独工作响应时间"
        Me.UP单独工作响应时间.Size = New System.Drawing.Size(80, 21)
        Me.UP单独工作响应时间.TabIndex = 47
        Me.UP单独工作响应时间.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LB单独工作预警时间
        '
        Me.LB单独工作预警时间.Location = New System.Drawing.Point(10, 78)
        Me.LB单独工作预警时间.Name = "LB单独工作预警时间"
        Me.LB单独工作预警时间.Size = New System.Drawing.Size(130, 20)
        Me.LB单独工作预警时间.TabIndex = 48
        Me.LB单独工作预警时间.Text = "预警时间(秒)"
        Me.LB单独工作预警时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP单独工作预警时间
        '
        Me.UP单独工作预警时间.Location = New System.Drawing.Point(145, 78)
        Me.UP单独工作预警时间.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.UP单独工作预警时间.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UP单独工作预警时间.Name = "UP单独工作预警时间"
        Me.UP单独工作预警时间.Size = New System.Drawing.Size(80, 21)
        Me.UP单独工作预警时间.TabIndex = 49
        Me.UP单独工作预警时间.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AF2A
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 560)
        Me.Controls.Add(Me.CK数字功能)
        Me.Controls.Add(Me.LB信道模式)
        Me.Controls.Add(Me.CB信道模式)
        Me.Controls.Add(Me.LB短消息格式)
        Me.Controls.Add(Me.CB短消息格式)
        Me.Controls.Add(Me.LB扫描方式)
        Me.Controls.Add(Me.CB扫描方式)
        Me.Controls.Add(Me.LB静噪电平级别)
        Me.Controls.Add(Me.CB静噪电平级别)
        Me.Controls.Add(Me.LB语音播报)
        Me.Controls.Add(Me.CB语音播报)
        Me.Controls.Add(Me.LB最大音量)
        Me.Controls.Add(Me.UP最大音量)
        Me.Controls.Add(Me.LB最小音量)
        Me.Controls.Add(Me.UP最小音量)
        Me.Controls.Add(Me.LB内置麦克风增益)
        Me.Controls.Add(Me.CB内置麦克风增益)
        Me.Controls.Add(Me.LB模拟麦克风增益)
        Me.Controls.Add(Me.UP模拟麦克风增益)
        Me.Controls.Add(Me.LBMIC自动增益)
        Me.Controls.Add(Me.CBMIC自动增益)
        Me.Controls.Add(Me.LB灵敏度)
        Me.Controls.Add(Me.CB灵敏度)
        Me.Controls.Add(Me.LB省电模式)
        Me.Controls.Add(Me.CB省电模式)
        Me.Controls.Add(Me.LB省电比例)
        Me.Controls.Add(Me.CB省电比例)
        Me.Controls.Add(Me.LB延时时间)
        Me.Controls.Add(Me.CB延时时间)
        Me.Controls.Add(Me.CK发送结束提示音)
        Me.Controls.Add(Me.CKvox)
        Me.Controls.Add(Me.LBVoxLevel)
        Me.Controls.Add(Me.CBVoxLevel)
        Me.Controls.Add(Me.CK读写频密码)
        Me.Controls.Add(Me.TT读写密码)
        Me.Controls.Add(Me.GB倒放)
        Me.Controls.Add(Me.GB单独工作)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AF2A"
        Me.Text = "AF2A"
        CType(Me.UP最大音量, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP最小音量, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP模拟麦克风增益, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB倒放.ResumeLayout(False)
        Me.GB倒放.PerformLayout()
        CType(Me.UP倒放预警时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP倒放延时, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB单独工作.ResumeLayout(False)
        Me.GB单独工作.PerformLayout()
        CType(Me.UP单独工作响应时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP单独工作预警时间, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CK数字功能 As System.Windows.Forms.CheckBox
    Friend WithEvents LB信道模式 As System.Windows.Forms.Label
    Friend WithEvents CB信道模式 As System.Windows.Forms.ComboBox
    Friend WithEvents LB短消息格式 As System.Windows.Forms.Label
    Friend WithEvents CB短消息格式 As System.Windows.Forms.ComboBox
    Friend WithEvents LB扫描方式 As System.Windows.Forms.Label
    Friend WithEvents CB扫描方式 As System.Windows.Forms.ComboBox
    Friend WithEvents LB静噪电平级别 As System.Windows.Forms.Label
    Friend WithEvents CB静噪电平级别 As System.Windows.Forms.ComboBox
    Friend WithEvents LB语音播报 As System.Windows.Forms.Label
    Friend WithEvents CB语音播报 As System.Windows.Forms.ComboBox
    Friend WithEvents LB最大音量 As System.Windows.Forms.Label
    Friend WithEvents UP最大音量 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB最小音量 As System.Windows.Forms.Label
    Friend WithEvents UP最小音量 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB内置麦克风增益 As System.Windows.Forms.Label
    Friend WithEvents CB内置麦克风增益 As System.Windows.Forms.ComboBox
    Friend WithEvents LB模拟麦克风增益 As System.Windows.Forms.Label
    Friend WithEvents UP模拟麦克风增益 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LBMIC自动增益 As System.Windows.Forms.Label
    Friend WithEvents CBMIC自动增益 As System.Windows.Forms.ComboBox
    Friend WithEvents LB灵敏度 As System.Windows.Forms.Label
    Friend WithEvents CB灵敏度 As System.Windows.Forms.ComboBox
    Friend WithEvents LB省电模式 As System.Windows.Forms.Label
    Friend WithEvents CB省电模式 As System.Windows.Forms.ComboBox
    Friend WithEvents LB省电比例 As System.Windows.Forms.Label
    Friend WithEvents CB省电比例 As System.Windows.Forms.ComboBox
    Friend WithEvents LB延时时间 As System.Windows.Forms.Label
    Friend WithEvents CB延时时间 As System.Windows.Forms.ComboBox
    Friend WithEvents CK发送结束提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents CKvox As System.Windows.Forms.CheckBox
    Friend WithEvents LBVoxLevel As System.Windows.Forms.Label
    Friend WithEvents CBVoxLevel As System.Windows.Forms.ComboBox
    Friend WithEvents CK读写频密码 As System.Windows.Forms.CheckBox
    Friend WithEvents TT读写密码 As System.Windows.Forms.TextBox
    Friend WithEvents GB倒放 As System.Windows.Forms.GroupBox
    Friend WithEvents CK倒放 As System.Windows.Forms.CheckBox
    Friend WithEvents LB倒放预警时间 As System.Windows.Forms.Label
    Friend WithEvents UP倒放预警时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB倒放延时 As System.Windows.Forms.Label
    Friend WithEvents UP倒放延时 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB倒放启动角度 As System.Windows.Forms.Label
    Friend WithEvents CB倒放启动角度 As System.Windows.Forms.ComboBox
    Friend WithEvents GB单独工作 As System.Windows.Forms.GroupBox
    Friend WithEvents CK单独工作 As System.Windows.Forms.CheckBox
    Friend WithEvents CK单独工作预警提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents LB单独工作响应时间 As System.Windows.Forms.Label
    Friend WithEvents UP单独工作响应时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB单独工作预警时间 As System.Windows.Forms.Label
    Friend WithEvents UP单独工作预警时间 As System.Windows.Forms.NumericUpDown
End Class
