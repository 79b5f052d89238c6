<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetTraning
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
        Me.BT1 = New System.Windows.Forms.Button()
        Me.BT2 = New System.Windows.Forms.Button()
        Me.BT3 = New System.Windows.Forms.Button()
        Me.BT4 = New System.Windows.Forms.Button()
        Me.BT5 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.SETNG = New System.Windows.Forms.Button()
        Me.SETOK = New System.Windows.Forms.Button()
        Me.Set16 = New System.Windows.Forms.Button()
        Me.Set12 = New System.Windows.Forms.Button()
        Me.Set8 = New System.Windows.Forms.Button()
        Me.Set4 = New System.Windows.Forms.Button()
        Me.Set15 = New System.Windows.Forms.Button()
        Me.Set11 = New System.Windows.Forms.Button()
        Me.Set7 = New System.Windows.Forms.Button()
        Me.Set3 = New System.Windows.Forms.Button()
        Me.Set14 = New System.Windows.Forms.Button()
        Me.Set13 = New System.Windows.Forms.Button()
        Me.Set10 = New System.Windows.Forms.Button()
        Me.Set9 = New System.Windows.Forms.Button()
        Me.Set6 = New System.Windows.Forms.Button()
        Me.Set5 = New System.Windows.Forms.Button()
        Me.Set2 = New System.Windows.Forms.Button()
        Me.Set1 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_back = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BT1
        '
        Me.BT1.BackColor = System.Drawing.Color.White
        Me.BT1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT1.Location = New System.Drawing.Point(344, 59)
        Me.BT1.Name = "BT1"
        Me.BT1.Size = New System.Drawing.Size(88, 34)
        Me.BT1.TabIndex = 1
        Me.BT1.Text = "す べ て"
        Me.BT1.UseVisualStyleBackColor = False
        '
        'BT2
        '
        Me.BT2.BackColor = System.Drawing.Color.White
        Me.BT2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT2.Location = New System.Drawing.Point(431, 59)
        Me.BT2.Name = "BT2"
        Me.BT2.Size = New System.Drawing.Size(88, 34)
        Me.BT2.TabIndex = 1
        Me.BT2.Text = "基礎項目"
        Me.BT2.UseVisualStyleBackColor = False
        '
        'BT3
        '
        Me.BT3.BackColor = System.Drawing.Color.White
        Me.BT3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT3.Location = New System.Drawing.Point(518, 59)
        Me.BT3.Name = "BT3"
        Me.BT3.Size = New System.Drawing.Size(88, 34)
        Me.BT3.TabIndex = 1
        Me.BT3.Text = "打撃項目"
        Me.BT3.UseVisualStyleBackColor = False
        '
        'BT4
        '
        Me.BT4.BackColor = System.Drawing.Color.White
        Me.BT4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT4.Location = New System.Drawing.Point(605, 59)
        Me.BT4.Name = "BT4"
        Me.BT4.Size = New System.Drawing.Size(88, 34)
        Me.BT4.TabIndex = 1
        Me.BT4.Text = "守備項目"
        Me.BT4.UseVisualStyleBackColor = False
        '
        'BT5
        '
        Me.BT5.BackColor = System.Drawing.Color.White
        Me.BT5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT5.Location = New System.Drawing.Point(692, 59)
        Me.BT5.Name = "BT5"
        Me.BT5.Size = New System.Drawing.Size(88, 34)
        Me.BT5.TabIndex = 1
        Me.BT5.Text = "投手項目"
        Me.BT5.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(574, 11)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 26)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "ヘ ル プ"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label1.Location = New System.Drawing.Point(15, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 21)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "基本練習設定"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(21, 63)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(304, 23)
        Me.ComboBox1.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 19)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "練習名設定"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(21, 99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(304, 409)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.SETNG)
        Me.Panel2.Controls.Add(Me.SETOK)
        Me.Panel2.Controls.Add(Me.Set16)
        Me.Panel2.Controls.Add(Me.Set12)
        Me.Panel2.Controls.Add(Me.Set8)
        Me.Panel2.Controls.Add(Me.Set4)
        Me.Panel2.Controls.Add(Me.Set15)
        Me.Panel2.Controls.Add(Me.Set11)
        Me.Panel2.Controls.Add(Me.Set7)
        Me.Panel2.Controls.Add(Me.Set3)
        Me.Panel2.Controls.Add(Me.Set14)
        Me.Panel2.Controls.Add(Me.Set13)
        Me.Panel2.Controls.Add(Me.Set10)
        Me.Panel2.Controls.Add(Me.Set9)
        Me.Panel2.Controls.Add(Me.Set6)
        Me.Panel2.Controls.Add(Me.Set5)
        Me.Panel2.Controls.Add(Me.Set2)
        Me.Panel2.Controls.Add(Me.Set1)
        Me.Panel2.Location = New System.Drawing.Point(344, 99)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(436, 231)
        Me.Panel2.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(44, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "練習時間"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(181, 195)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "分"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90", "100", "110", "120"})
        Me.ComboBox2.Location = New System.Drawing.Point(103, 187)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(72, 20)
        Me.ComboBox2.TabIndex = 2
        '
        'SETNG
        '
        Me.SETNG.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SETNG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SETNG.Location = New System.Drawing.Point(223, 187)
        Me.SETNG.Name = "SETNG"
        Me.SETNG.Size = New System.Drawing.Size(88, 26)
        Me.SETNG.TabIndex = 1
        Me.SETNG.Text = "削　除"
        Me.SETNG.UseVisualStyleBackColor = False
        '
        'SETOK
        '
        Me.SETOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SETOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SETOK.Location = New System.Drawing.Point(317, 187)
        Me.SETOK.Name = "SETOK"
        Me.SETOK.Size = New System.Drawing.Size(88, 26)
        Me.SETOK.TabIndex = 1
        Me.SETOK.Text = "追　加"
        Me.SETOK.UseVisualStyleBackColor = False
        '
        'Set16
        '
        Me.Set16.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Set16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set16.Location = New System.Drawing.Point(317, 139)
        Me.Set16.Name = "Set16"
        Me.Set16.Size = New System.Drawing.Size(88, 34)
        Me.Set16.TabIndex = 1
        Me.Set16.Text = "次　へ"
        Me.Set16.UseVisualStyleBackColor = False
        '
        'Set12
        '
        Me.Set12.BackColor = System.Drawing.Color.White
        Me.Set12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set12.Location = New System.Drawing.Point(317, 99)
        Me.Set12.Name = "Set12"
        Me.Set12.Size = New System.Drawing.Size(88, 34)
        Me.Set12.TabIndex = 1
        Me.Set12.Text = "ミーティング"
        Me.Set12.UseVisualStyleBackColor = False
        '
        'Set8
        '
        Me.Set8.BackColor = System.Drawing.Color.White
        Me.Set8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set8.Location = New System.Drawing.Point(317, 59)
        Me.Set8.Name = "Set8"
        Me.Set8.Size = New System.Drawing.Size(88, 34)
        Me.Set8.TabIndex = 1
        Me.Set8.Text = "ﾍﾞｰｽﾗﾝﾆﾝｸﾞ"
        Me.Set8.UseVisualStyleBackColor = False
        '
        'Set4
        '
        Me.Set4.BackColor = System.Drawing.Color.White
        Me.Set4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set4.Location = New System.Drawing.Point(317, 19)
        Me.Set4.Name = "Set4"
        Me.Set4.Size = New System.Drawing.Size(88, 34)
        Me.Set4.TabIndex = 1
        Me.Set4.Text = "ﾄｽﾊﾞｯﾃｨﾝｸﾞ"
        Me.Set4.UseVisualStyleBackColor = False
        '
        'Set15
        '
        Me.Set15.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Set15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set15.Location = New System.Drawing.Point(223, 139)
        Me.Set15.Name = "Set15"
        Me.Set15.Size = New System.Drawing.Size(88, 34)
        Me.Set15.TabIndex = 1
        Me.Set15.Text = "前　へ"
        Me.Set15.UseVisualStyleBackColor = False
        '
        'Set11
        '
        Me.Set11.BackColor = System.Drawing.Color.White
        Me.Set11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set11.Location = New System.Drawing.Point(223, 99)
        Me.Set11.Name = "Set11"
        Me.Set11.Size = New System.Drawing.Size(88, 34)
        Me.Set11.TabIndex = 1
        Me.Set11.Text = "素振り"
        Me.Set11.UseVisualStyleBackColor = False
        '
        'Set7
        '
        Me.Set7.BackColor = System.Drawing.Color.White
        Me.Set7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set7.Location = New System.Drawing.Point(223, 59)
        Me.Set7.Name = "Set7"
        Me.Set7.Size = New System.Drawing.Size(88, 34)
        Me.Set7.TabIndex = 1
        Me.Set7.Text = "変化球練習"
        Me.Set7.UseVisualStyleBackColor = False
        '
        'Set3
        '
        Me.Set3.BackColor = System.Drawing.Color.White
        Me.Set3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set3.Location = New System.Drawing.Point(223, 19)
        Me.Set3.Name = "Set3"
        Me.Set3.Size = New System.Drawing.Size(88, 34)
        Me.Set3.TabIndex = 1
        Me.Set3.Text = "ﾌﾘｰﾊﾞｯﾃｨﾝｸﾞ"
        Me.Set3.UseVisualStyleBackColor = False
        '
        'Set14
        '
        Me.Set14.BackColor = System.Drawing.Color.White
        Me.Set14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set14.Location = New System.Drawing.Point(129, 139)
        Me.Set14.Name = "Set14"
        Me.Set14.Size = New System.Drawing.Size(88, 34)
        Me.Set14.TabIndex = 1
        Me.Set14.Text = "遠投"
        Me.Set14.UseVisualStyleBackColor = False
        '
        'Set13
        '
        Me.Set13.BackColor = System.Drawing.Color.White
        Me.Set13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set13.Location = New System.Drawing.Point(35, 139)
        Me.Set13.Name = "Set13"
        Me.Set13.Size = New System.Drawing.Size(88, 34)
        Me.Set13.TabIndex = 1
        Me.Set13.Text = "筋トレ"
        Me.Set13.UseVisualStyleBackColor = False
        '
        'Set10
        '
        Me.Set10.BackColor = System.Drawing.Color.White
        Me.Set10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set10.Location = New System.Drawing.Point(129, 99)
        Me.Set10.Name = "Set10"
        Me.Set10.Size = New System.Drawing.Size(88, 34)
        Me.Set10.TabIndex = 1
        Me.Set10.Text = "ｸｰﾙﾀﾞｳﾝ"
        Me.Set10.UseVisualStyleBackColor = False
        '
        'Set9
        '
        Me.Set9.BackColor = System.Drawing.Color.White
        Me.Set9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set9.Location = New System.Drawing.Point(35, 99)
        Me.Set9.Name = "Set9"
        Me.Set9.Size = New System.Drawing.Size(88, 34)
        Me.Set9.TabIndex = 1
        Me.Set9.Text = "ｳｫｰﾐﾝｸﾞｱｯﾌﾟ"
        Me.Set9.UseVisualStyleBackColor = False
        '
        'Set6
        '
        Me.Set6.BackColor = System.Drawing.Color.White
        Me.Set6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set6.Location = New System.Drawing.Point(129, 59)
        Me.Set6.Name = "Set6"
        Me.Set6.Size = New System.Drawing.Size(88, 34)
        Me.Set6.TabIndex = 1
        Me.Set6.Text = "ｼｬﾄﾞｳﾋﾟｯﾁﾝｸﾞ"
        Me.Set6.UseVisualStyleBackColor = False
        '
        'Set5
        '
        Me.Set5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Set5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set5.Location = New System.Drawing.Point(35, 59)
        Me.Set5.Name = "Set5"
        Me.Set5.Size = New System.Drawing.Size(88, 34)
        Me.Set5.TabIndex = 1
        Me.Set5.Text = "守備練習"
        Me.Set5.UseVisualStyleBackColor = False
        '
        'Set2
        '
        Me.Set2.BackColor = System.Drawing.Color.White
        Me.Set2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set2.Location = New System.Drawing.Point(129, 19)
        Me.Set2.Name = "Set2"
        Me.Set2.Size = New System.Drawing.Size(88, 34)
        Me.Set2.TabIndex = 1
        Me.Set2.Text = "ダッシュ"
        Me.Set2.UseVisualStyleBackColor = False
        '
        'Set1
        '
        Me.Set1.BackColor = System.Drawing.Color.White
        Me.Set1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Set1.Location = New System.Drawing.Point(35, 19)
        Me.Set1.Name = "Set1"
        Me.Set1.Size = New System.Drawing.Size(88, 34)
        Me.Set1.TabIndex = 1
        Me.Set1.Text = "ランニング"
        Me.Set1.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.ComboBox3)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Location = New System.Drawing.Point(344, 336)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(436, 88)
        Me.Panel3.TabIndex = 0
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(101, 11)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(304, 23)
        Me.ComboBox3.TabIndex = 9
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(223, 50)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 26)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "削　除"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(317, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 26)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "保　存"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Location = New System.Drawing.Point(344, 430)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(436, 124)
        Me.Panel4.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(204, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(218, 104)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "設　　備"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 36)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "ピッチングマシーン　○" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "照明　　　　" & "　　　　×" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "専用グラ" & _
            "ウンド　　 ×"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(51, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 19)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "休日　：　120分 / 120分 "
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(51, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(147, 19)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "平日　：　120分 / 120分 "
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(28, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 19)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "最大設定時間"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 19)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "ステータス"
        '
        'btn_back
        '
        Me.btn_back.Location = New System.Drawing.Point(680, 11)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(100, 27)
        Me.btn_back.TabIndex = 10
        Me.btn_back.Text = "メイン画面"
        Me.btn_back.UseVisualStyleBackColor = True
        '
        'SetTraning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.btn_back)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.BT5)
        Me.Controls.Add(Me.BT4)
        Me.Controls.Add(Me.BT3)
        Me.Controls.Add(Me.BT2)
        Me.Controls.Add(Me.BT1)
        Me.Name = "SetTraning"
        Me.Text = "練習設定画面"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BT1 As System.Windows.Forms.Button
    Friend WithEvents BT2 As System.Windows.Forms.Button
    Friend WithEvents BT3 As System.Windows.Forms.Button
    Friend WithEvents BT4 As System.Windows.Forms.Button
    Friend WithEvents BT5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_back As System.Windows.Forms.Button
    Friend WithEvents Set16 As System.Windows.Forms.Button
    Friend WithEvents Set12 As System.Windows.Forms.Button
    Friend WithEvents Set8 As System.Windows.Forms.Button
    Friend WithEvents Set4 As System.Windows.Forms.Button
    Friend WithEvents Set15 As System.Windows.Forms.Button
    Friend WithEvents Set11 As System.Windows.Forms.Button
    Friend WithEvents Set7 As System.Windows.Forms.Button
    Friend WithEvents Set3 As System.Windows.Forms.Button
    Friend WithEvents Set14 As System.Windows.Forms.Button
    Friend WithEvents Set13 As System.Windows.Forms.Button
    Friend WithEvents Set10 As System.Windows.Forms.Button
    Friend WithEvents Set9 As System.Windows.Forms.Button
    Friend WithEvents Set6 As System.Windows.Forms.Button
    Friend WithEvents Set5 As System.Windows.Forms.Button
    Friend WithEvents Set2 As System.Windows.Forms.Button
    Friend WithEvents Set1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents SETNG As System.Windows.Forms.Button
    Friend WithEvents SETOK As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
End Class
