<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.Label1 = New System.Windows.Forms.Label
        Me.SysDate = New System.Windows.Forms.Label
        Me.MF_btn1 = New System.Windows.Forms.Button
        Me.MF_btn2 = New System.Windows.Forms.Button
        Me.MF_btn3 = New System.Windows.Forms.Button
        Me.MF_btn4 = New System.Windows.Forms.Button
        Me.MF_btn5 = New System.Windows.Forms.Button
        Me.MF_btn6 = New System.Windows.Forms.Button
        Me.MF_btn7 = New System.Windows.Forms.Button
        Me.MF_btn8 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Sub_B07 = New System.Windows.Forms.Button
        Me.Sub_B06 = New System.Windows.Forms.Button
        Me.Sub_B04 = New System.Windows.Forms.Button
        Me.Sub_B05 = New System.Windows.Forms.Button
        Me.Sub_B03 = New System.Windows.Forms.Button
        Me.Sub_B02 = New System.Windows.Forms.Button
        Me.Sub_B01 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_now = New System.Windows.Forms.Label
        Me.lbl_total = New System.Windows.Forms.Label
        Me.lbl_mony = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.IvePn = New System.Windows.Forms.Panel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ScDataDsp = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.IvePn.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ScDataDsp.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ 明朝", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(182, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "さんぷる高校"
        '
        'SysDate
        '
        Me.SysDate.AutoSize = True
        Me.SysDate.Font = New System.Drawing.Font("ＭＳ 明朝", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SysDate.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.SysDate.Location = New System.Drawing.Point(1, 9)
        Me.SysDate.Name = "SysDate"
        Me.SysDate.Size = New System.Drawing.Size(175, 21)
        Me.SysDate.TabIndex = 0
        Me.SysDate.Text = "2008年01月01日"
        '
        'MF_btn1
        '
        Me.MF_btn1.Location = New System.Drawing.Point(3, 42)
        Me.MF_btn1.Name = "MF_btn1"
        Me.MF_btn1.Size = New System.Drawing.Size(166, 28)
        Me.MF_btn1.TabIndex = 2
        Me.MF_btn1.Text = "翌日へ"
        Me.MF_btn1.UseVisualStyleBackColor = True
        '
        'MF_btn2
        '
        Me.MF_btn2.Location = New System.Drawing.Point(3, 76)
        Me.MF_btn2.Name = "MF_btn2"
        Me.MF_btn2.Size = New System.Drawing.Size(166, 28)
        Me.MF_btn2.TabIndex = 2
        Me.MF_btn2.Text = "チーム情報"
        Me.MF_btn2.UseVisualStyleBackColor = True
        '
        'MF_btn3
        '
        Me.MF_btn3.Location = New System.Drawing.Point(3, 110)
        Me.MF_btn3.Name = "MF_btn3"
        Me.MF_btn3.Size = New System.Drawing.Size(166, 28)
        Me.MF_btn3.TabIndex = 2
        Me.MF_btn3.Text = "練習"
        Me.MF_btn3.UseVisualStyleBackColor = True
        '
        'MF_btn4
        '
        Me.MF_btn4.Location = New System.Drawing.Point(3, 144)
        Me.MF_btn4.Name = "MF_btn4"
        Me.MF_btn4.Size = New System.Drawing.Size(166, 28)
        Me.MF_btn4.TabIndex = 2
        Me.MF_btn4.Text = "大会情報"
        Me.MF_btn4.UseVisualStyleBackColor = True
        '
        'MF_btn5
        '
        Me.MF_btn5.Location = New System.Drawing.Point(3, 178)
        Me.MF_btn5.Name = "MF_btn5"
        Me.MF_btn5.Size = New System.Drawing.Size(166, 28)
        Me.MF_btn5.TabIndex = 2
        Me.MF_btn5.Text = "備品購入"
        Me.MF_btn5.UseVisualStyleBackColor = True
        '
        'MF_btn6
        '
        Me.MF_btn6.Location = New System.Drawing.Point(3, 212)
        Me.MF_btn6.Name = "MF_btn6"
        Me.MF_btn6.Size = New System.Drawing.Size(166, 28)
        Me.MF_btn6.TabIndex = 2
        Me.MF_btn6.Text = "資料室"
        Me.MF_btn6.UseVisualStyleBackColor = True
        '
        'MF_btn7
        '
        Me.MF_btn7.Location = New System.Drawing.Point(3, 246)
        Me.MF_btn7.Name = "MF_btn7"
        Me.MF_btn7.Size = New System.Drawing.Size(166, 28)
        Me.MF_btn7.TabIndex = 2
        Me.MF_btn7.Text = "-"
        Me.MF_btn7.UseVisualStyleBackColor = True
        '
        'MF_btn8
        '
        Me.MF_btn8.Location = New System.Drawing.Point(5, 284)
        Me.MF_btn8.Name = "MF_btn8"
        Me.MF_btn8.Size = New System.Drawing.Size(166, 28)
        Me.MF_btn8.TabIndex = 2
        Me.MF_btn8.Text = "システム"
        Me.MF_btn8.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightCyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Sub_B07)
        Me.Panel1.Controls.Add(Me.Sub_B06)
        Me.Panel1.Controls.Add(Me.Sub_B04)
        Me.Panel1.Controls.Add(Me.Sub_B05)
        Me.Panel1.Controls.Add(Me.Sub_B03)
        Me.Panel1.Controls.Add(Me.Sub_B02)
        Me.Panel1.Controls.Add(Me.Sub_B01)
        Me.Panel1.Location = New System.Drawing.Point(12, 348)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(764, 38)
        Me.Panel1.TabIndex = 3
        '
        'Sub_B07
        '
        Me.Sub_B07.Location = New System.Drawing.Point(650, 4)
        Me.Sub_B07.Name = "Sub_B07"
        Me.Sub_B07.Size = New System.Drawing.Size(100, 28)
        Me.Sub_B07.TabIndex = 7
        Me.Sub_B07.Text = "--------"
        Me.Sub_B07.UseVisualStyleBackColor = True
        '
        'Sub_B06
        '
        Me.Sub_B06.Location = New System.Drawing.Point(544, 4)
        Me.Sub_B06.Name = "Sub_B06"
        Me.Sub_B06.Size = New System.Drawing.Size(100, 28)
        Me.Sub_B06.TabIndex = 8
        Me.Sub_B06.Text = "--------"
        Me.Sub_B06.UseVisualStyleBackColor = True
        '
        'Sub_B04
        '
        Me.Sub_B04.Location = New System.Drawing.Point(332, 4)
        Me.Sub_B04.Name = "Sub_B04"
        Me.Sub_B04.Size = New System.Drawing.Size(100, 28)
        Me.Sub_B04.TabIndex = 9
        Me.Sub_B04.Text = "--------"
        Me.Sub_B04.UseVisualStyleBackColor = True
        '
        'Sub_B05
        '
        Me.Sub_B05.Location = New System.Drawing.Point(438, 4)
        Me.Sub_B05.Name = "Sub_B05"
        Me.Sub_B05.Size = New System.Drawing.Size(100, 28)
        Me.Sub_B05.TabIndex = 6
        Me.Sub_B05.Text = "--------"
        Me.Sub_B05.UseVisualStyleBackColor = True
        '
        'Sub_B03
        '
        Me.Sub_B03.Location = New System.Drawing.Point(226, 4)
        Me.Sub_B03.Name = "Sub_B03"
        Me.Sub_B03.Size = New System.Drawing.Size(100, 28)
        Me.Sub_B03.TabIndex = 3
        Me.Sub_B03.Text = "--------"
        Me.Sub_B03.UseVisualStyleBackColor = True
        '
        'Sub_B02
        '
        Me.Sub_B02.Location = New System.Drawing.Point(120, 4)
        Me.Sub_B02.Name = "Sub_B02"
        Me.Sub_B02.Size = New System.Drawing.Size(100, 28)
        Me.Sub_B02.TabIndex = 4
        Me.Sub_B02.Text = "--------"
        Me.Sub_B02.UseVisualStyleBackColor = True
        '
        'Sub_B01
        '
        Me.Sub_B01.Location = New System.Drawing.Point(14, 4)
        Me.Sub_B01.Name = "Sub_B01"
        Me.Sub_B01.Size = New System.Drawing.Size(100, 28)
        Me.Sub_B01.TabIndex = 5
        Me.Sub_B01.Text = "--------"
        Me.Sub_B01.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lbl_now)
        Me.GroupBox1.Controls.Add(Me.lbl_total)
        Me.GroupBox1.Controls.Add(Me.lbl_mony)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 388)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(166, 166)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "　　情　　報　　"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.Location = New System.Drawing.Point(18, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "今　期"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(18, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "総　合"
        '
        'lbl_now
        '
        Me.lbl_now.AutoSize = True
        Me.lbl_now.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_now.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lbl_now.Location = New System.Drawing.Point(22, 132)
        Me.lbl_now.Name = "lbl_now"
        Me.lbl_now.Size = New System.Drawing.Size(140, 15)
        Me.lbl_now.TabIndex = 0
        Me.lbl_now.Text = "9999戦9999敗999分"
        '
        'lbl_total
        '
        Me.lbl_total.AutoSize = True
        Me.lbl_total.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_total.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lbl_total.Location = New System.Drawing.Point(22, 84)
        Me.lbl_total.Name = "lbl_total"
        Me.lbl_total.Size = New System.Drawing.Size(140, 15)
        Me.lbl_total.TabIndex = 0
        Me.lbl_total.Text = "9999戦9999敗999分"
        '
        'lbl_mony
        '
        Me.lbl_mony.AutoSize = True
        Me.lbl_mony.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_mony.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lbl_mony.Location = New System.Drawing.Point(22, 36)
        Me.lbl_mony.Name = "lbl_mony"
        Me.lbl_mony.Size = New System.Drawing.Size(93, 15)
        Me.lbl_mony.TabIndex = 0
        Me.lbl_mony.Text = "9999999万円"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(18, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "資　金"
        '
        'IvePn
        '
        Me.IvePn.BackColor = System.Drawing.Color.SlateGray
        Me.IvePn.Controls.Add(Me.PictureBox4)
        Me.IvePn.Controls.Add(Me.PictureBox3)
        Me.IvePn.Controls.Add(Me.Panel3)
        Me.IvePn.Controls.Add(Me.Panel4)
        Me.IvePn.Location = New System.Drawing.Point(212, 33)
        Me.IvePn.Name = "IvePn"
        Me.IvePn.Size = New System.Drawing.Size(570, 348)
        Me.IvePn.TabIndex = 6
        Me.IvePn.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(25, 209)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(150, 150)
        Me.PictureBox4.TabIndex = 1
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox3.Location = New System.Drawing.Point(517, 23)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(150, 150)
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Location = New System.Drawing.Point(25, 23)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(475, 150)
        Me.Panel3.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Location = New System.Drawing.Point(192, 209)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(475, 150)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.Resources.image21
        Me.PictureBox1.Location = New System.Drawing.Point(180, 42)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(600, 270)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'ScDataDsp
        '
        Me.ScDataDsp.BackColor = System.Drawing.Color.LightSlateGray
        Me.ScDataDsp.Controls.Add(Me.PictureBox2)
        Me.ScDataDsp.Location = New System.Drawing.Point(346, 12)
        Me.ScDataDsp.Name = "ScDataDsp"
        Me.ScDataDsp.Size = New System.Drawing.Size(54, 34)
        Me.ScDataDsp.TabIndex = 7
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.AliceBlue
        Me.PictureBox2.Location = New System.Drawing.Point(336, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(220, 220)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGray
        Me.Panel5.Location = New System.Drawing.Point(189, 426)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(587, 128)
        Me.Panel5.TabIndex = 1
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(794, 568)
        Me.Controls.Add(Me.IvePn)
        Me.Controls.Add(Me.ScDataDsp)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MF_btn8)
        Me.Controls.Add(Me.MF_btn7)
        Me.Controls.Add(Me.MF_btn6)
        Me.Controls.Add(Me.MF_btn5)
        Me.Controls.Add(Me.MF_btn4)
        Me.Controls.Add(Me.MF_btn3)
        Me.Controls.Add(Me.MF_btn2)
        Me.Controls.Add(Me.MF_btn1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.SysDate)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "高校野球シミュレーション"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.IvePn.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ScDataDsp.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SysDate As System.Windows.Forms.Label
    Friend WithEvents MF_btn1 As System.Windows.Forms.Button
    Friend WithEvents MF_btn2 As System.Windows.Forms.Button
    Friend WithEvents MF_btn3 As System.Windows.Forms.Button
    Friend WithEvents MF_btn4 As System.Windows.Forms.Button
    Friend WithEvents MF_btn5 As System.Windows.Forms.Button
    Friend WithEvents MF_btn6 As System.Windows.Forms.Button
    Friend WithEvents MF_btn7 As System.Windows.Forms.Button
    Friend WithEvents MF_btn8 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Sub_B07 As System.Windows.Forms.Button
    Friend WithEvents Sub_B06 As System.Windows.Forms.Button
    Friend WithEvents Sub_B04 As System.Windows.Forms.Button
    Friend WithEvents Sub_B05 As System.Windows.Forms.Button
    Friend WithEvents Sub_B03 As System.Windows.Forms.Button
    Friend WithEvents Sub_B02 As System.Windows.Forms.Button
    Friend WithEvents Sub_B01 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_mony As System.Windows.Forms.Label
    Friend WithEvents lbl_now As System.Windows.Forms.Label
    Friend WithEvents lbl_total As System.Windows.Forms.Label
    Friend WithEvents IvePn As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ScDataDsp As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel

End Class
