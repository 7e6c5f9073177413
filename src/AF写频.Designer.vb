<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF写频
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
        'AF写频
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(270, 60)
        Me.Controls.Add(Me.CBcomlist)
        Me.Controls.Add(Me.LBcom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AF写频"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "写频"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBcom As System.Windows.Forms.Label
    Friend WithEvents CBcomlist As System.Windows.Forms.ComboBox
End Class
