<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFE0区域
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
        Me.BNup = New System.Windows.Forms.Button()
        Me.BNdown = New System.Windows.Forms.Button()
        Me.DGVU = New System.Windows.Forms.DataGridView()
        Me.ColumnUName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNAdd = New System.Windows.Forms.Button()
        Me.BNdel = New System.Windows.Forms.Button()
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
        'BNup
        '
        Me.BNup.Location = New System.Drawing.Point(470, 210)
        Me.BNup.Name = "BNup"
        Me.BNup.Size = New System.Drawing.Size(80, 27)
        Me.BNup.Text = "上移"
        Me.BNup.UseVisualStyleBackColor = True
        '
        'BNdown
        '
        Me.BNdown.Location = New System.Drawing.Point(470, 245)
        Me.BNdown.Name = "BNdown"
        Me.BNdown.Size = New System.Drawing.Size(80, 27)
        Me.BNdown.Text = "下移"
        Me.BNdown.UseVisualStyleBackColor = True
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
        'AFE0区域
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(967, 702)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.DGVM)
        Me.Controls.Add(Me.BNIns)
        Me.Controls.Add(Me.BNMove)
        Me.Controls.Add(Me.BNup)
        Me.Controls.Add(Me.BNdown)
        Me.Controls.Add(Me.DGVU)
        Me.Controls.Add(Me.BNAdd)
        Me.Controls.Add(Me.BNdel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AFE0区域"
        Me.Text = "AFE0区域"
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
    Friend WithEvents BNup As System.Windows.Forms.Button
    Friend WithEvents BNdown As System.Windows.Forms.Button
    Friend WithEvents DGVU As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnUName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNAdd As System.Windows.Forms.Button
    Friend WithEvents BNdel As System.Windows.Forms.Button
End Class
