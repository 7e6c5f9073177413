<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFMA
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
        Me.LBmima = New System.Windows.Forms.Label()
        Me.TTmima = New System.Windows.Forms.TextBox()
        Me.BNok = New System.Windows.Forms.Button()
        Me.BNcancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBmima
        '
        Me.LBmima.Location = New System.Drawing.Point(12, 18)
        Me.LBmima.Name = "LBmima"
        Me.LBmima.Size = New System.Drawing.Size(80, 21)
        Me.LBmima.TabIndex = 0
        Me.LBmima.Text = "密码"
        Me.LBmima.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTmima
        '
        Me.TTmima.Location = New System.Drawing.Point(98, 18)
        Me.TTmima.MaxLength = 8
        Me.TTmima.Name = "TTmima"
        Me.TTmima.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TTmima.Size = New System.Drawing.Size(150, 21)
        Me.TTmima.TabIndex = 1
        '
        'BNok
        '
        Me.BNok.Location = New System.Drawing.Point(62, 56)
        Me.BNok.Name = "BNok"
        Me.BNok.Size = New System.Drawing.Size(80, 27)
        Me.BNok.TabIndex = 2
        Me.BNok.Text = "确定"
        Me.BNok.UseVisualStyleBackColor = True
        '
        'BNcancel
        '
        Me.BNcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BNcancel.Location = New System.Drawing.Point(158, 56)
        Me.BNcancel.Name = "BNcancel"
        Me.BNcancel.Size = New System.Drawing.Size(80, 27)
        Me.BNcancel.TabIndex = 3
        Me.BNcancel.Text = "取消"
        Me.BNcancel.UseVisualStyleBackColor = True
        '
        'AFMA
        '
        Me.AcceptButton = Me.BNok
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.BNcancel
        Me.ClientSize = New System.Drawing.Size(280, 100)
        Me.Controls.Add(Me.BNcancel)
        Me.Controls.Add(Me.BNok)
        Me.Controls.Add(Me.TTmima)
        Me.Controls.Add(Me.LBmima)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AFMA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "密码"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBmima As System.Windows.Forms.Label
    Friend WithEvents TTmima As System.Windows.Forms.TextBox
    Friend WithEvents BNok As System.Windows.Forms.Button
    Friend WithEvents BNcancel As System.Windows.Forms.Button
End Class
