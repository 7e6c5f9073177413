<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF4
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
        Me.UGB提示音 = New System.Windows.Forms.GroupBox()
        Me.CK关闭所有提示音 = New System.Windows.Forms.CheckBox()
        Me.LB通话允许提示音 = New System.Windows.Forms.Label()
        Me.CB通话允许提示音 = New System.Windows.Forms.ComboBox()
        Me.LB固定提示音音量等级 = New System.Windows.Forms.Label()
        Me.CB固定提示音音量等级 = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CK错误操作警告 = New System.Windows.Forms.CheckBox()
        Me.CK遇忙禁发 = New System.Windows.Forms.CheckBox()
        Me.CK通话超时 = New System.Windows.Forms.CheckBox()
        Me.CK通话超时预提醒 = New System.Windows.Forms.CheckBox()
        Me.CK呼出 = New System.Windows.Forms.CheckBox()
        Me.CK低电提醒 = New System.Windows.Forms.CheckBox()
        Me.CK空信道 = New System.Windows.Forms.CheckBox()
        Me.CK扫描列表为空 = New System.Windows.Forms.CheckBox()
        Me.CK报警停留 = New System.Windows.Forms.CheckBox()
        Me.CK开机 = New System.Windows.Forms.CheckBox()
        Me.CK报警提示音 = New System.Windows.Forms.CheckBox()
        Me.CK呼叫提示 = New System.Windows.Forms.CheckBox()
        Me.CK优先信道提示音 = New System.Windows.Forms.CheckBox()
        Me.CK遥毙 = New System.Windows.Forms.CheckBox()
        Me.CK激活 = New System.Windows.Forms.CheckBox()
        Me.CK单呼 = New System.Windows.Forms.CheckBox()
        Me.CK组呼 = New System.Windows.Forms.CheckBox()
        Me.CK全呼 = New System.Windows.Forms.CheckBox()
        Me.CK联系人列表为空 = New System.Windows.Forms.CheckBox()
        Me.CK发送失败提示音 = New System.Windows.Forms.CheckBox()
        Me.UGB提示音.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UGB提示音
        '
        Me.UGB提示音.Controls.Add(Me.CK关闭所有提示音)
        Me.UGB提示音.Controls.Add(Me.LB通话允许提示音)
        Me.UGB提示音.Controls.Add(Me.CB通话允许提示音)
        Me.UGB提示音.Controls.Add(Me.LB固定提示音音量等级)
        Me.UGB提示音.Controls.Add(Me.CB固定提示音音量等级)
        Me.UGB提示音.Controls.Add(Me.Panel2)
        Me.UGB提示音.Location = New System.Drawing.Point(10, 10)
        Me.UGB提示音.Name = "UGB提示音"
        Me.UGB提示音.Size = New System.Drawing.Size(470, 487)
        Me.UGB提示音.TabIndex = 0
        Me.UGB提示音.Text = "提示音"
        '
        'CK关闭所有提示音
        '
        Me.CK关闭所有提示音.AutoSize = True
        Me.CK关闭所有提示音.Location = New System.Drawing.Point(15, 20)
        Me.CK关闭所有提示音.Name = "CK关闭所有提示音"
        Me.CK关闭所有提示音.Size = New System.Drawing.Size(104, 16)
        Me.CK关闭所有提示音.TabIndex = 1
        Me.CK关闭所有提示音.Text = "关闭所有提示音"
        Me.CK关闭所有提示音.UseVisualStyleBackColor = True
        '
        'LB通话允许提示音
        '
        Me.LB通话允许提示音.Location = New System.Drawing.Point(6, 44)
        Me.LB通话允许提示音.Name = "LB通话允许提示音"
        Me.LB通话允许提示音.Size = New System.Drawing.Size(110, 20)
        Me.LB通话允许提示音.TabIndex = 2
        Me.LB通话允许提示音.Text = "通话允许提示音"
        Me.LB通话允许提示音.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB通话允许提示音
        '
        Me.CB通话允许提示音.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB通话允许提示音.FormattingEnabled = True
        Me.CB通话允许提示音.Items.AddRange(New Object() {"无", "模拟", "数字", "模拟和数字"})
        Me.CB通话允许提示音.Location = New System.Drawing.Point(120, 44)
        Me.CB通话允许提示音.Name = "CB通话允许提示音"
        Me.CB通话允许提示音.Size = New System.Drawing.Size(100, 20)
        Me.CB通话允许提示音.TabIndex = 3
        '
        'LB固定提示音音量等级
        '
        Me.LB固定提示音音量等级.Location = New System.Drawing.Point(225, 44)
        Me.LB固定提示音音量等级.Name = "LB固定提示音音量等级"
        Me.LB固定提示音音量等级.Size = New System.Drawing.Size(130, 20)
        Me.LB固定提示音音量等级.TabIndex = 4
        Me.LB固定提示音音量等级.Text = "提示音音量等级"
        Me.LB固定提示音音量等级.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB固定提示音音量等级
        '
        Me.CB固定提示音音量等级.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB固定提示音音量等级.FormattingEnabled = True
        Me.CB固定提示音音量等级.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CB固定提示音音量等级.Location = New System.Drawing.Point(360, 44)
        Me.CB固定提示音音量等级.Name = "CB固定提示音音量等级"
        Me.CB固定提示音音量等级.Size = New System.Drawing.Size(60, 20)
        Me.CB固定提示音音量等级.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CK错误操作警告)
        Me.Panel2.Controls.Add(Me.CK遇忙禁发)
        Me.Panel2.Controls.Add(Me.CK通话超时)
        Me.Panel2.Controls.Add(Me.CK通话超时预提醒)
        Me.Panel2.Controls.Add(Me.CK呼出)
        Me.Panel2.Controls.Add(Me.CK低电提醒)
        Me.Panel2.Controls.Add(Me.CK空信道)
        Me.Panel2.Controls.Add(Me.CK扫描列表为空)
        Me.Panel2.Controls.Add(Me.CK报警停留)
        Me.Panel2.Controls.Add(Me.CK开机)
        Me.Panel2.Controls.Add(Me.CK报警提示音)
        Me.Panel2.Controls.Add(Me.CK呼叫提示)
        Me.Panel2.Controls.Add(Me.CK优先信道提示音)
        Me.Panel2.Controls.Add(Me.CK遥毙)
        Me.Panel2.Controls.Add(Me.CK激活)
        Me.Panel2.Controls.Add(Me.CK单呼)
        Me.Panel2.Controls.Add(Me.CK组呼)
        Me.Panel2.Controls.Add(Me.CK全呼)
        Me.Panel2.Controls.Add(Me.CK联系人列表为空)
        Me.Panel2.Controls.Add(Me.CK发送失败提示音)
        Me.Panel2.Location = New System.Drawing.Point(6, 74)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(458, 407)
        Me.Panel2.TabIndex = 6
        '
        'CK错误操作警告
        '
        Me.CK错误操作警告.AutoSize = True
        Me.CK错误操作警告.Location = New System.Drawing.Point(10, 8)
        Me.CK错误操作警告.Name = "CK错误操作警告"
        Me.CK错误操作警告.Size = New System.Drawing.Size(92, 16)
        Me.CK错误操作警告.TabIndex = 7
        Me.CK错误操作警告.Text = "错误操作警告"
        Me.CK错误操作警告.UseVisualStyleBackColor = True
        '
        'CK遇忙禁发
        '
        Me.CK遇忙禁发.AutoSize = True
        Me.CK遇忙禁发.Location = New System.Drawing.Point(10, 25)
        Me.CK遇忙禁发.Name = "CK遇忙禁发"
        Me.CK遇忙禁发.Size = New System.Drawing.Size(68, 16)
        Me.CK遇忙禁发.TabIndex = 8
        Me.CK遇忙禁发.Text = "遇忙禁发"
        Me.CK遇忙禁发.UseVisualStyleBackColor = True
        '
        'CK通话超时
        '
        Me.CK通话超时.AutoSize = True
        Me.CK通话超时.Location = New System.Drawing.Point(10, 42)
        Me.CK通话超时.Name = "CK通话超时"
        Me.CK通话超时.Size = New System.Drawing.Size(68, 16)
        Me.CK通话超时.TabIndex = 9
        Me.CK通话超时.Text = "通话超时"
        Me.CK通话超时.UseVisualStyleBackColor = True
        '
        'CK通话超时预提醒
        '
        Me.CK通话超时预提醒.AutoSize = True
        Me.CK通话超时预提醒.Location = New System.Drawing.Point(10, 59)
        Me.CK通话超时预提醒.Name = "CK通话超时预提醒"
        Me.CK通话超时预提醒.Size = New System.Drawing.Size(104, 16)
        Me.CK通话超时预提醒.TabIndex = 10
        Me.CK通话超时预提醒.Text = "通话超时预提醒"
        Me.CK通话超时预提醒.UseVisualStyleBackColor = True
        '
        'CK呼出
        '
        Me.CK呼出.AutoSize = True
        Me.CK呼出.Location = New System.Drawing.Point(10, 76)
        Me.CK呼出.Name = "CK呼出"
        Me.CK呼出.Size = New System.Drawing.Size(44, 16)
        Me.CK呼出.TabIndex = 11
        Me.CK呼出.Text = "呼出"
        Me.CK呼出.UseVisualStyleBackColor = True
        '
        'CK低电提醒
        '
        Me.CK低电提醒.AutoSize = True
        Me.CK低电提醒.Location = New System.Drawing.Point(10, 93)
        Me.CK低电提醒.Name = "CK低电提醒"
        Me.CK低电提醒.Size = New System.Drawing.Size(68, 16)
        Me.CK低电提醒.TabIndex = 12
        Me.CK低电提醒.Text = "低电提醒"
        Me.CK低电提醒.UseVisualStyleBackColor = True
        '
        'CK空信道
        '
        Me.CK空信道.AutoSize = True
        Me.CK空信道.Location = New System.Drawing.Point(10, 110)
        Me.CK空信道.Name = "CK空信道"
        Me.CK空信道.Size = New System.Drawing.Size(56, 16)
        Me.CK空信道.TabIndex = 13
        Me.CK空信道.Text = "空信道"
        Me.CK空信道.UseVisualStyleBackColor = True
        '
        'CK扫描列表为空
        '
        Me.CK扫描列表为空.AutoSize = True
        Me.CK扫描列表为空.Location = New System.Drawing.Point(10, 127)
        Me.CK扫描列表为空.Name = "CK扫描列表为空"
        Me.CK扫描列表为空.Size = New System.Drawing.Size(92, 16)
        Me.CK扫描列表为空.TabIndex = 14
        Me.CK扫描列表为空.Text = "扫描列表为空"
        Me.CK扫描列表为空.UseVisualStyleBackColor = True
        '
        'CK报警停留
        '
        Me.CK报警停留.AutoSize = True
        Me.CK报警停留.Location = New System.Drawing.Point(10, 144)
        Me.CK报警停留.Name = "CK报警停留"
        Me.CK报警停留.Size = New System.Drawing.Size(68, 16)
        Me.CK报警停留.TabIndex = 15
        Me.CK报警停留.Text = "报警停留"
        Me.CK报警停留.UseVisualStyleBackColor = True
        '
        'CK开机
        '
        Me.CK开机.AutoSize = True
        Me.CK开机.Location = New System.Drawing.Point(10, 161)
        Me.CK开机.Name = "CK开机"
        Me.CK开机.Size = New System.Drawing.Size(44, 16)
        Me.CK开机.TabIndex = 16
        Me.CK开机.Text = "开机"
        Me.CK开机.UseVisualStyleBackColor = True
        '
        'CK报警提示音
        '
        Me.CK报警提示音.AutoSize = True
        Me.CK报警提示音.Location = New System.Drawing.Point(10, 178)
        Me.CK报警提示音.Name = "CK报警提示音"
        Me.CK报警提示音.Size = New System.Drawing.Size(80, 16)
        Me.CK报警提示音.TabIndex = 17
        Me.CK报警提示音.Text = "报警提示音"
        Me.CK报警提示音.UseVisualStyleBackColor = True
        '
        'CK呼叫提示
        '
        Me.CK呼叫提示.AutoSize = True
        Me.CK呼叫提示.Location = New System.Drawing.Point(10, 195)
        Me.CK呼叫提示.Name = "CK呼叫提示"
        Me.CK呼叫提示.Size = New System.Drawing.Size(68, 16)
        Me.CK呼叫提示.TabIndex = 18
        Me.CK呼叫提示.Text = "呼叫提示"
        Me.CK呼叫提示.UseVisualStyleBackColor = True
        '
        'CK优先信道提示音
        '
        Me.CK优先信道提示音.AutoSize = True
        Me.CK优先信道提示音.Location = New System.Drawing.Point(10, 212)
        Me.CK优先信道提示音.Name = "CK优先信道提示音"
        Me.CK优先信道提示音.Size = New System.Drawing.Size(104, 16)
        Me.CK优先信道提示音.TabIndex = 19
        Me.CK优先信道提示音.Text = "优先信道提示音"
        Me.CK优先信道提示音.UseVisualStyleBackColor = True
        '
        'CK遥毙
        '
        Me.CK遥毙.AutoSize = True
        Me.CK遥毙.Location = New System.Drawing.Point(10, 229)
        Me.CK遥毙.Name = "CK遥毙"
        Me.CK遥毙.Size = New System.Drawing.Size(44, 16)
        Me.CK遥毙.TabIndex = 20
        Me.CK遥毙.Text = "遥毙"
        Me.CK遥毙.UseVisualStyleBackColor = True
        '
        'CK激活
        '
        Me.CK激活.AutoSize = True
        Me.CK激活.Location = New System.Drawing.Point(10, 246)
        Me.CK激活.Name = "CK激活"
        Me.CK激活.Size = New System.Drawing.Size(44, 16)
        Me.CK激活.TabIndex = 21
        Me.CK激活.Text = "激活"
        Me.CK激活.UseVisualStyleBackColor = True
        '
        'CK单呼
        '
        Me.CK单呼.AutoSize = True
        Me.CK单呼.Location = New System.Drawing.Point(10, 263)
        Me.CK单呼.Name = "CK单呼"
        Me.CK单呼.Size = New System.Drawing.Size(44, 16)
        Me.CK单呼.TabIndex = 22
        Me.CK单呼.Text = "单呼"
        Me.CK单呼.UseVisualStyleBackColor = True
        '
        'CK组呼
        '
        Me.CK组呼.AutoSize = True
        Me.CK组呼.Location = New System.Drawing.Point(10, 280)
        Me.CK组呼.Name = "CK组呼"
        Me.CK组呼.Size = New System.Drawing.Size(44, 16)
        Me.CK组呼.TabIndex = 23
        Me.CK组呼.Text = "组呼"
        Me.CK组呼.UseVisualStyleBackColor = True
        '
        'CK全呼
        '
        Me.CK全呼.AutoSize = True
        Me.CK全呼.Location = New System.Drawing.Point(10, 297)
        Me.CK全呼.Name = "CK全呼"
        Me.CK全呼.Size = New System.Drawing.Size(44, 16)
        Me.CK全呼.TabIndex = 24
        Me.CK全呼.Text = "全呼"
        Me.CK全呼.UseVisualStyleBackColor = True
        '
        'CK联系人列表为空
        '
        Me.CK联系人列表为空.AutoSize = True
        Me.CK联系人列表为空.Location = New System.Drawing.Point(10, 314)
        Me.CK联系人列表为空.Name = "CK联系人列表为空"
        Me.CK联系人列表为空.Size = New System.Drawing.Size(104, 16)
        Me.CK联系人列表为空.TabIndex = 25
        Me.CK联系人列表为空.Text = "联系人列表为空"
        Me.CK联系人列表为空.UseVisualStyleBackColor = True
        '
        'CK发送失败提示音
        '
        Me.CK发送失败提示音.AutoSize = True
        Me.CK发送失败提示音.Location = New System.Drawing.Point(10, 331)
        Me.CK发送失败提示音.Name = "CK发送失败提示音"
        Me.CK发送失败提示音.Size = New System.Drawing.Size(104, 16)
        Me.CK发送失败提示音.TabIndex = 26
        Me.CK发送失败提示音.Text = "发送失败提示音"
        Me.CK发送失败提示音.UseVisualStyleBackColor = True
        '
        'AF4
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(500, 510)
        Me.Controls.Add(Me.UGB提示音)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AF4"
        Me.Text = "AF4"
        Me.UGB提示音.ResumeLayout(False)
        Me.UGB提示音.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UGB提示音 As System.Windows.Forms.GroupBox
    Friend WithEvents CK关闭所有提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents LB通话允许提示音 As System.Windows.Forms.Label
    Friend WithEvents CB通话允许提示音 As System.Windows.Forms.ComboBox
    Friend WithEvents LB固定提示音音量等级 As System.Windows.Forms.Label
    Friend WithEvents CB固定提示音音量等级 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CK错误操作警告 As System.Windows.Forms.CheckBox
    Friend WithEvents CK遇忙禁发 As System.Windows.Forms.CheckBox
    Friend WithEvents CK通话超时 As System.Windows.Forms.CheckBox
    Friend WithEvents CK通话超时预提醒 As System.Windows.Forms.CheckBox
    Friend WithEvents CK呼出 As System.Windows.Forms.CheckBox
    Friend WithEvents CK低电提醒 As System.Windows.Forms.CheckBox
    Friend WithEvents CK空信道 As System.Windows.Forms.CheckBox
    Friend WithEvents CK扫描列表为空 As System.Windows.Forms.CheckBox
    Friend WithEvents CK报警停留 As System.Windows.Forms.CheckBox
    Friend WithEvents CK开机 As System.Windows.Forms.CheckBox
    Friend WithEvents CK报警提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents CK呼叫提示 As System.Windows.Forms.CheckBox
    Friend WithEvents CK优先信道提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents CK遥毙 As System.Windows.Forms.CheckBox
    Friend WithEvents CK激活 As System.Windows.Forms.CheckBox
    Friend WithEvents CK单呼 As System.Windows.Forms.CheckBox
    Friend WithEvents CK组呼 As System.Windows.Forms.CheckBox
    Friend WithEvents CK全呼 As System.Windows.Forms.CheckBox
    Friend WithEvents CK联系人列表为空 As System.Windows.Forms.CheckBox
    Friend WithEvents CK发送失败提示音 As System.Windows.Forms.CheckBox
End Class
