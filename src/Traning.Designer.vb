<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Traning
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.nen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_back = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nen, Me.Tname})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(213, 500)
        Me.DataGridView1.TabIndex = 0
        '
        'nen
        '
        Me.nen.HeaderText = "学年"
        Me.nen.Name = "nen"
        Me.nen.Width = 50
        '
        'Tname
        '
        Me.Tname.HeaderText = "名前"
        Me.Tname.Name = "Tname"
        Me.Tname.Width = 160
        '
        'btn_back
        '
        Me.btn_back.Location = New System.Drawing.Point(125, 12)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(100, 27)
        Me.btn_back.TabIndex = 1
        Me.btn_back.Text = "メイン画面"
        Me.btn_back.UseVisualStyleBackColor = True
        '
        'Traning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(237, 557)
        Me.Controls.Add(Me.btn_back)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "Traning"
        Me.Text = "Traning"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents nen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_back As System.Windows.Forms.Button
End Class
