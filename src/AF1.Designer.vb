<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF1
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
        Me.LB机型 = New System.Windows.Forms.Label()
        Me.TTMcuMode = New System.Windows.Forms.TextBox()
        Me.LB固件日期 = New System.Windows.Forms.Label()
        Me.LLB固件日期 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LB机型
        '
        Me.LB机型.Location = New System.Drawing.Point(20, 20)
        Me.LB机型.Name = "LB机型"
        Me.LB机型.Size = New System.Drawing.Size(100, 20)
        Me.LB机型.TabIndex = 0
        Me.LB机型.Text = "机型"
        Me.LB机型.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTMcuMode
        '
        Me.TTMcuMode.Location = New System.Drawing.Point(125, 20)
        Me.TTMcuMode.Name = "TTMcuMode"
        Me.TTMcuMode.ReadOnly = True
        Me.TTMcuMode.Size = New System.Drawing.Size(160, 21)
        Me.TTMcuMode.TabIndex = 1
        '
        'LB固件日期
        '
        Me.LB固件日期.Location = New System.Drawing.Point(20, 50)
        Me.LB固件日期.Name = "LB固件日期"
        Me.LB固件日期.Size = New System.Drawing.Size(100, 20)
        Me.LB固件日期.TabIndex = 2
        Me.LB固件日期.Text = "固件日期"
        Me.LB固件日期.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LLB固件日期
        '
        Me.LLB固件日期.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLB固件日期.Location = New System.Drawing.Point(125, 50)
        Me.LLB固件日期.Name = "LLB固件日期"
        Me.LLB固件日期.Size = New System.Drawing.Size(160, 20)
        Me.LLB固件日期.TabIndex = 3
        Me.LLB固件日期.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AF1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.LB机型)
        Me.Controls.Add(Me.TTMcuMode)
        Me.Controls.Add(Me.LB固件日期)
        Me.Controls.Add(Me.LLB固件日期)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AF1"
        Me.Text = "AF1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LB机型 As System.Windows.Forms.Label
    Friend WithEvents TTMcuMode As System.Windows.Forms.TextBox
    Friend WithEvents LB固件日期 As System.Windows.Forms.Label
    Friend WithEvents LLB固件日期 As System.Windows.Forms.Label
End Class
