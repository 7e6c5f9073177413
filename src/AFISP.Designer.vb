<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFISP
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
        Me.LBfile = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LBcom = New System.Windows.Forms.Label()
        Me.CBcomlist = New System.Windows.Forms.ComboBox()
        Me.BNConnect = New System.Windows.Forms.Button()
        Me.LBmodel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LBfile
        '
        Me.LBfile.Location = New System.Drawing.Point(12, 18)
        Me.LBfile.Name = "LBfile"
        Me.LBfile.Size = New System.Drawing.Size(80, 21)
        Me.LBfile.TabIndex = 0
        Me.LBfile.Text = "固件"
        Me.LBfile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(98, 18)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(256, 21)
        Me.TextBox1.TabIndex = 1
        '
        'LBcom
        '
        Me.LBcom.Location = New System.Drawing.Point(12, 52)
        Me.LBcom.Name = "LBcom"
        Me.LBcom.Size = New System.Drawing.Size(80, 21)
        Me.LBcom.TabIndex = 2
        Me.LBcom.Text = "串口"
        Me.LBcom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBcomlist
        '
        Me.CBcomlist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBcomlist.FormattingEnabled = True
        Me.CBcomlist.Location = New System.Drawing.Point(98, 52)
        Me.CBcomlist.Name = "CBcomlist"
        Me.CBcomlist.Size = New System.Drawing.Size(150, 20)
        Me.CBcomlist.TabIndex = 3
        '
        'BNConnect
        '
        Me.BNConnect.Location = New System.Drawing.Point(264, 48)
        Me.BNConnect.Name = "BNConnect"
        Me.BNConnect.Size = New System.Drawing.Size(90, 27)
        Me.BNConnect.TabIndex = 4
        Me.BNConnect.Text = "连接"
        Me.BNConnect.UseVisualStyleBackColor = True
        '
        'LBmodel
        '
        Me.LBmodel.Location = New System.Drawing.Point(14, 86)
        Me.LBmodel.Name = "LBmodel"
        Me.LBmodel.Size = New System.Drawing.Size(340, 21)
        Me.LBmodel.TabIndex = 5
        Me.LBmodel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AFISP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(370, 118)
        Me.Controls.Add(Me.LBmodel)
        Me.Controls.Add(Me.BNConnect)
        Me.Controls.Add(Me.CBcomlist)
        Me.Controls.Add(Me.LBcom)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.LBfile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AFISP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ISP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBfile As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LBcom As System.Windows.Forms.Label
    Friend WithEvents CBcomlist As System.Windows.Forms.ComboBox
    Friend WithEvents BNConnect As System.Windows.Forms.Button
    Friend WithEvents LBmodel As System.Windows.Forms.Label
End Class
