<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResultDsp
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
        Me.Round = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Team1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Score = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Team2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_back = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Round, Me.Team1, Me.Score, Me.Team2})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(523, 500)
        Me.DataGridView1.TabIndex = 0
        '
        'Round
        '
        Me.Round.HeaderText = "回戦"
        Me.Round.Name = "Round"
        Me.Round.Width = 80
        '
        'Team1
        '
        Me.Team1.HeaderText = "学校"
        Me.Team1.Name = "Team1"
        Me.Team1.Width = 180
        '
        'Score
        '
        Me.Score.HeaderText = "スコア"
        Me.Score.Name = "Score"
        Me.Score.Width = 80
        '
        'Team2
        '
        Me.Team2.HeaderText = "学校"
        Me.Team2.Name = "Team2"
        Me.Team2.Width = 180
        '
        'btn_back
        '
        Me.btn_back.Location = New System.Drawing.Point(435, 12)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(100, 27)
        Me.btn_back.TabIndex = 1
        Me.btn_back.Text = "メイン画面"
        Me.btn_back.UseVisualStyleBackColor = True
        '
        'ResultDsp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 557)
        Me.Controls.Add(Me.btn_back)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "ResultDsp"
        Me.Text = "ResultDsp"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Round As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Team1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Score As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Team2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_back As System.Windows.Forms.Button
End Class
