<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF读频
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
        Me.LBcom = New System.Windows.Forms.Label()
        Me.CBcomlist = New System.Windows.Forms.ComboBox()
        Me.BNRead = New System.Windows.Forms.Button()
        Me.BNCancel = New System.Windows.Forms.Button()
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.LBmess = New System.Windows.Forms.Label()
        Me.LBmima = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LBcom
        '
        Me.LBcom.Location = New System.Drawing.Point(12, 18)
        Me.LBcom.Name = "LBcom"
        Me.LBcom.Size = New System.Drawing.Size(80, 21)
        Me.LBcom.TabIndex = 0
        Me.LBcom.Text = "串口"
        Me.LBcom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBcomlist
        '
        Me.CBcomlist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBcomlist.FormattingEnabled = True
        Me.CBcomlist.Location = New System.Drawing.Point(98, 18)
        Me.CBcomlist.Name = "CBcomlist"
        Me.CBcomlist.Size = New System.Drawing.Size(150, 20)
        Me.CBcomlist.TabIndex = 1
        '
        'BNRead
        '
        Me.BNRead.Location = New System.Drawing.Point(264, 14)
        Me.BNRead.Name = "BNRead"
        Me.BNRead.Size = New System.Drawing.Size(90, 27)
        Me.BNRead.TabIndex = 2
        Me.BNRead.Text = "读频"
        Me.BNRead.UseVisualStyleBackColor = True
        '
        'BNCancel
        '
        Me.BNCancel.Location = New System.Drawing.Point(264, 50)
        Me.BNCancel.Name = "BNCancel"
        Me.BNCancel.Size = New System.Drawing.Size(90, 27)
        Me.BNCancel.TabIndex = 3
        Me.BNCancel.Text = "取消"
        Me.BNCancel.UseVisualStyleBackColor = True
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(14, 54)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(234, 20)
        Me.PB1.TabIndex = 4
        '
        'LBmess
        '
        Me.LBmess.Location = New System.Drawing.Point(14, 84)
        Me.LBmess.Name = "LBmess"
        Me.LBmess.Size = New System.Drawing.Size(340, 21)
        Me.LBmess.TabIndex = 5
        Me.LBmess.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBmima
        '
        Me.LBmima.Location = New System.Drawing.Point(14, 108)
        Me.LBmima.Name = "LBmima"
        Me.LBmima.Size = New System.Drawing.Size(340, 21)
        Me.LBmima.TabIndex = 6
        Me.LBmima.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LBmima.Visible = False
        '
        'AF读频
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(370, 136)
        Me.Controls.Add(Me.LBmima)
        Me.Controls.Add(Me.LBmess)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.BNCancel)
        Me.Controls.Add(Me.BNRead)
        Me.Controls.Add(Me.CBcomlist)
        Me.Controls.Add(Me.LBcom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AF读频"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "读频"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBcom As System.Windows.Forms.Label
    Friend WithEvents CBcomlist As System.Windows.Forms.ComboBox
    Friend WithEvents BNRead As System.Windows.Forms.Button
    Friend WithEvents BNCancel As System.Windows.Forms.Button
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LBmess As System.Windows.Forms.Label
    Friend WithEvents LBmima As System.Windows.Forms.Label
End Class
