<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TournamentDsp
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TournamentDsp))
        Me.Button1 = New System.Windows.Forms.Button
        Me.CB = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Tm = New System.Windows.Forms.Timer(Me.components)
        Me.PB_Dsp = New System.Windows.Forms.PictureBox
        Me.PB_Dsp2 = New System.Windows.Forms.PictureBox
        Me.TnBtn = New System.Windows.Forms.Button
        Me.PB_DSP3 = New System.Windows.Forms.PictureBox
        CType(Me.PB_Dsp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dsp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_DSP3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 28)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "表示"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CB
        '
        Me.CB.FormattingEnabled = True
        Me.CB.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63"})
        Me.CB.Location = New System.Drawing.Point(132, 16)
        Me.CB.Name = "CB"
        Me.CB.Size = New System.Drawing.Size(120, 20)
        Me.CB.TabIndex = 2
        Me.CB.Text = "7"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(660, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(106, 26)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "閉じる"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Tm
        '
        '
        'PB_Dsp
        '
        Me.PB_Dsp.Location = New System.Drawing.Point(16, 57)
        Me.PB_Dsp.Name = "PB_Dsp"
        Me.PB_Dsp.Size = New System.Drawing.Size(750, 5000)
        Me.PB_Dsp.TabIndex = 4
        Me.PB_Dsp.TabStop = False
        '
        'PB_Dsp2
        '
        Me.PB_Dsp2.Location = New System.Drawing.Point(16, -22)
        Me.PB_Dsp2.Name = "PB_Dsp2"
        Me.PB_Dsp2.Size = New System.Drawing.Size(777, 600)
        Me.PB_Dsp2.TabIndex = 5
        Me.PB_Dsp2.TabStop = False
        '
        'TnBtn
        '
        Me.TnBtn.Location = New System.Drawing.Point(537, 11)
        Me.TnBtn.Name = "TnBtn"
        Me.TnBtn.Size = New System.Drawing.Size(103, 26)
        Me.TnBtn.TabIndex = 6
        Me.TnBtn.Text = "ベスト８"
        Me.TnBtn.UseVisualStyleBackColor = True
        '
        'PB_DSP3
        '
        Me.PB_DSP3.Location = New System.Drawing.Point(15, -19)
        Me.PB_DSP3.Name = "PB_DSP3"
        Me.PB_DSP3.Size = New System.Drawing.Size(777, 600)
        Me.PB_DSP3.TabIndex = 7
        Me.PB_DSP3.TabStop = False
        '
        'TournamentDsp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(794, 568)
        Me.Controls.Add(Me.TnBtn)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PB_DSP3)
        Me.Controls.Add(Me.PB_Dsp2)
        Me.Controls.Add(Me.CB)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PB_Dsp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TournamentDsp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TournamentDsp"
        CType(Me.PB_Dsp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dsp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_DSP3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CB As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Tm As System.Windows.Forms.Timer
    Friend WithEvents PB_Dsp As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dsp2 As System.Windows.Forms.PictureBox
    Friend WithEvents TnBtn As System.Windows.Forms.Button
    Friend WithEvents PB_DSP3 As System.Windows.Forms.PictureBox
End Class
