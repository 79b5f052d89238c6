<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Menu))
        Me.Menu_btn1 = New System.Windows.Forms.Button()
        Me.Menu_btn2 = New System.Windows.Forms.Button()
        Me.Menu_btn3 = New System.Windows.Forms.Button()
        Me.Menu_btn5 = New System.Windows.Forms.Button()
        Me.Menu_btn6 = New System.Windows.Forms.Button()
        Me.Menu_btn7 = New System.Windows.Forms.Button()
        Me.Menu_btn4 = New System.Windows.Forms.Button()
        Me.Menu_btn8 = New System.Windows.Forms.Button()
        Me.Menu_btn9 = New System.Windows.Forms.Button()
        Me.Menu_btn10 = New System.Windows.Forms.Button()
        Me.Menu_btn11 = New System.Windows.Forms.Button()
        Me.Menu_btn12 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Menu_btn1
        '
        Me.Menu_btn1.Location = New System.Drawing.Point(12, 418)
        Me.Menu_btn1.Name = "Menu_btn1"
        Me.Menu_btn1.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn1.TabIndex = 0
        Me.Menu_btn1.Text = "NewGame"
        Me.Menu_btn1.UseVisualStyleBackColor = True
        '
        'Menu_btn2
        '
        Me.Menu_btn2.Location = New System.Drawing.Point(209, 418)
        Me.Menu_btn2.Name = "Menu_btn2"
        Me.Menu_btn2.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn2.TabIndex = 0
        Me.Menu_btn2.Text = "Button1"
        Me.Menu_btn2.UseVisualStyleBackColor = True
        Me.Menu_btn2.Visible = False
        '
        'Menu_btn3
        '
        Me.Menu_btn3.Location = New System.Drawing.Point(406, 418)
        Me.Menu_btn3.Name = "Menu_btn3"
        Me.Menu_btn3.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn3.TabIndex = 0
        Me.Menu_btn3.Text = "Button1"
        Me.Menu_btn3.UseVisualStyleBackColor = True
        Me.Menu_btn3.Visible = False
        '
        'Menu_btn5
        '
        Me.Menu_btn5.Location = New System.Drawing.Point(12, 458)
        Me.Menu_btn5.Name = "Menu_btn5"
        Me.Menu_btn5.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn5.TabIndex = 0
        Me.Menu_btn5.Text = "試合経過画面"
        Me.Menu_btn5.UseVisualStyleBackColor = True
        Me.Menu_btn5.Visible = False
        '
        'Menu_btn6
        '
        Me.Menu_btn6.Location = New System.Drawing.Point(209, 458)
        Me.Menu_btn6.Name = "Menu_btn6"
        Me.Menu_btn6.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn6.TabIndex = 0
        Me.Menu_btn6.Text = "Button1"
        Me.Menu_btn6.UseVisualStyleBackColor = True
        Me.Menu_btn6.Visible = False
        '
        'Menu_btn7
        '
        Me.Menu_btn7.Location = New System.Drawing.Point(406, 458)
        Me.Menu_btn7.Name = "Menu_btn7"
        Me.Menu_btn7.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn7.TabIndex = 0
        Me.Menu_btn7.Text = "Button1"
        Me.Menu_btn7.UseVisualStyleBackColor = True
        Me.Menu_btn7.Visible = False
        '
        'Menu_btn4
        '
        Me.Menu_btn4.Location = New System.Drawing.Point(603, 418)
        Me.Menu_btn4.Name = "Menu_btn4"
        Me.Menu_btn4.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn4.TabIndex = 0
        Me.Menu_btn4.Text = "Button1"
        Me.Menu_btn4.UseVisualStyleBackColor = True
        Me.Menu_btn4.Visible = False
        '
        'Menu_btn8
        '
        Me.Menu_btn8.Location = New System.Drawing.Point(605, 458)
        Me.Menu_btn8.Name = "Menu_btn8"
        Me.Menu_btn8.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn8.TabIndex = 0
        Me.Menu_btn8.Text = "Button1"
        Me.Menu_btn8.UseVisualStyleBackColor = True
        Me.Menu_btn8.Visible = False
        '
        'Menu_btn9
        '
        Me.Menu_btn9.Location = New System.Drawing.Point(12, 498)
        Me.Menu_btn9.Name = "Menu_btn9"
        Me.Menu_btn9.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn9.TabIndex = 0
        Me.Menu_btn9.Text = "バイト配列テスト"
        Me.Menu_btn9.UseVisualStyleBackColor = True
        Me.Menu_btn9.Visible = False
        '
        'Menu_btn10
        '
        Me.Menu_btn10.Location = New System.Drawing.Point(209, 498)
        Me.Menu_btn10.Name = "Menu_btn10"
        Me.Menu_btn10.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn10.TabIndex = 0
        Me.Menu_btn10.Text = "組み合わせ抽選会テスト"
        Me.Menu_btn10.UseVisualStyleBackColor = True
        Me.Menu_btn10.Visible = False
        '
        'Menu_btn11
        '
        Me.Menu_btn11.Location = New System.Drawing.Point(406, 498)
        Me.Menu_btn11.Name = "Menu_btn11"
        Me.Menu_btn11.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn11.TabIndex = 0
        Me.Menu_btn11.Text = "トーナメント生成てすと"
        Me.Menu_btn11.UseVisualStyleBackColor = True
        Me.Menu_btn11.Visible = False
        '
        'Menu_btn12
        '
        Me.Menu_btn12.Location = New System.Drawing.Point(605, 498)
        Me.Menu_btn12.Name = "Menu_btn12"
        Me.Menu_btn12.Size = New System.Drawing.Size(175, 34)
        Me.Menu_btn12.TabIndex = 0
        Me.Menu_btn12.Text = "省略試合"
        Me.Menu_btn12.UseVisualStyleBackColor = True
        Me.Menu_btn12.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.d0004426_1312059
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(12, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(766, 388)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Menu_btn12)
        Me.Controls.Add(Me.Menu_btn11)
        Me.Controls.Add(Me.Menu_btn8)
        Me.Controls.Add(Me.Menu_btn10)
        Me.Controls.Add(Me.Menu_btn7)
        Me.Controls.Add(Me.Menu_btn6)
        Me.Controls.Add(Me.Menu_btn9)
        Me.Controls.Add(Me.Menu_btn4)
        Me.Controls.Add(Me.Menu_btn5)
        Me.Controls.Add(Me.Menu_btn3)
        Me.Controls.Add(Me.Menu_btn2)
        Me.Controls.Add(Me.Menu_btn1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ベースボールシミュレーション"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Menu_btn1 As System.Windows.Forms.Button
    Friend WithEvents Menu_btn2 As System.Windows.Forms.Button
    Friend WithEvents Menu_btn3 As System.Windows.Forms.Button
    Friend WithEvents Menu_btn5 As System.Windows.Forms.Button
    Friend WithEvents Menu_btn6 As System.Windows.Forms.Button
    Friend WithEvents Menu_btn7 As System.Windows.Forms.Button
    Friend WithEvents Menu_btn4 As System.Windows.Forms.Button
    Friend WithEvents Menu_btn8 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Menu_btn9 As System.Windows.Forms.Button
    Friend WithEvents Menu_btn10 As System.Windows.Forms.Button
    Friend WithEvents Menu_btn11 As System.Windows.Forms.Button
    Friend WithEvents Menu_btn12 As System.Windows.Forms.Button

End Class
