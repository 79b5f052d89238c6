<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TeamSelect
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
        Dim TreeNode193 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("北北海道")
        Dim TreeNode194 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("南北海道")
        Dim TreeNode195 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("青森")
        Dim TreeNode196 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("岩手")
        Dim TreeNode197 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("宮城")
        Dim TreeNode198 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("秋田")
        Dim TreeNode199 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("山形")
        Dim TreeNode200 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("福島")
        Dim TreeNode201 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("北海道・東北", New System.Windows.Forms.TreeNode() {TreeNode193, TreeNode194, TreeNode195, TreeNode196, TreeNode197, TreeNode198, TreeNode199, TreeNode200})
        Dim TreeNode202 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("茨城")
        Dim TreeNode203 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("栃木")
        Dim TreeNode204 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("群馬")
        Dim TreeNode205 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("埼玉")
        Dim TreeNode206 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("千葉")
        Dim TreeNode207 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("東東京")
        Dim TreeNode208 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("西東京")
        Dim TreeNode209 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("神奈川")
        Dim TreeNode210 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("山梨")
        Dim TreeNode211 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("関東", New System.Windows.Forms.TreeNode() {TreeNode202, TreeNode203, TreeNode204, TreeNode205, TreeNode206, TreeNode207, TreeNode208, TreeNode209, TreeNode210})
        Dim TreeNode212 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("新潟")
        Dim TreeNode213 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("富山")
        Dim TreeNode214 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("石川")
        Dim TreeNode215 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("福井")
        Dim TreeNode216 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("長野")
        Dim TreeNode217 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("静岡")
        Dim TreeNode218 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("愛知")
        Dim TreeNode219 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("岐阜")
        Dim TreeNode220 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("北信越・東海", New System.Windows.Forms.TreeNode() {TreeNode212, TreeNode213, TreeNode214, TreeNode215, TreeNode216, TreeNode217, TreeNode218, TreeNode219})
        Dim TreeNode221 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("滋賀")
        Dim TreeNode222 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("京都")
        Dim TreeNode223 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("大阪")
        Dim TreeNode224 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("兵庫")
        Dim TreeNode225 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("奈良")
        Dim TreeNode226 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("和歌山")
        Dim TreeNode227 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("近畿", New System.Windows.Forms.TreeNode() {TreeNode221, TreeNode222, TreeNode223, TreeNode224, TreeNode225, TreeNode226})
        Dim TreeNode228 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("鳥取")
        Dim TreeNode229 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("島根")
        Dim TreeNode230 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("岡山")
        Dim TreeNode231 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("広島")
        Dim TreeNode232 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("山口")
        Dim TreeNode233 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("香川")
        Dim TreeNode234 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("徳島")
        Dim TreeNode235 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("愛媛")
        Dim TreeNode236 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("高知")
        Dim TreeNode237 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("中国・四国", New System.Windows.Forms.TreeNode() {TreeNode228, TreeNode229, TreeNode230, TreeNode231, TreeNode232, TreeNode233, TreeNode234, TreeNode235, TreeNode236})
        Dim TreeNode238 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("福岡")
        Dim TreeNode239 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("佐賀")
        Dim TreeNode240 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("長崎")
        Dim TreeNode241 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("熊本")
        Dim TreeNode242 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("大分")
        Dim TreeNode243 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("宮崎")
        Dim TreeNode244 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("鹿児島")
        Dim TreeNode245 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("沖縄")
        Dim TreeNode246 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("九州・沖縄", New System.Windows.Forms.TreeNode() {TreeNode238, TreeNode239, TreeNode240, TreeNode241, TreeNode242, TreeNode243, TreeNode244, TreeNode245})
        Dim TreeNode247 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("お気に入り")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TeamSelect))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BW = New System.ComponentModel.BackgroundWorker()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_sta = New System.Windows.Forms.Label()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.PB_G = New System.Windows.Forms.PictureBox()
        Me.PB_Dsp = New System.Windows.Forms.PictureBox()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TB1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GB1.SuspendLayout()
        CType(Me.PB_G, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dsp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(635, 459)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(145, 26)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "決　　定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BW
        '
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(12, 13)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(768, 20)
        Me.PB.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.ForestGreen
        Me.Panel1.Controls.Add(Me.lbl_sta)
        Me.Panel1.Controls.Add(Me.PB)
        Me.Panel1.Location = New System.Drawing.Point(0, 503)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 69)
        Me.Panel1.TabIndex = 2
        '
        'lbl_sta
        '
        Me.lbl_sta.AutoSize = True
        Me.lbl_sta.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_sta.ForeColor = System.Drawing.Color.White
        Me.lbl_sta.Location = New System.Drawing.Point(28, 38)
        Me.lbl_sta.Name = "lbl_sta"
        Me.lbl_sta.Size = New System.Drawing.Size(145, 16)
        Me.lbl_sta.TabIndex = 2
        Me.lbl_sta.Text = "ここにステータス表示"
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.PB_G)
        Me.GB1.Controls.Add(Me.PB_Dsp)
        Me.GB1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GB1.Location = New System.Drawing.Point(405, 29)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(375, 393)
        Me.GB1.TabIndex = 3
        Me.GB1.TabStop = False
        Me.GB1.Text = "詳　　細"
        '
        'PB_G
        '
        Me.PB_G.BackColor = System.Drawing.Color.White
        Me.PB_G.Location = New System.Drawing.Point(6, 69)
        Me.PB_G.Name = "PB_G"
        Me.PB_G.Size = New System.Drawing.Size(220, 220)
        Me.PB_G.TabIndex = 1
        Me.PB_G.TabStop = False
        '
        'PB_Dsp
        '
        Me.PB_Dsp.Location = New System.Drawing.Point(6, 22)
        Me.PB_Dsp.Name = "PB_Dsp"
        Me.PB_Dsp.Size = New System.Drawing.Size(363, 362)
        Me.PB_Dsp.TabIndex = 0
        Me.PB_Dsp.TabStop = False
        '
        'TV
        '
        Me.TV.Location = New System.Drawing.Point(12, 41)
        Me.TV.Name = "TV"
        TreeNode193.Name = "group10"
        TreeNode193.Text = "北北海道"
        TreeNode194.Name = "group11"
        TreeNode194.Text = "南北海道"
        TreeNode195.Name = "group12"
        TreeNode195.Text = "青森"
        TreeNode196.Name = "group13"
        TreeNode196.Text = "岩手"
        TreeNode197.Name = "group14"
        TreeNode197.Text = "宮城"
        TreeNode198.Name = "group15"
        TreeNode198.Text = "秋田"
        TreeNode199.Name = "group16"
        TreeNode199.Text = "山形"
        TreeNode200.Name = "group17"
        TreeNode200.Text = "福島"
        TreeNode201.Name = "group1"
        TreeNode201.Text = "北海道・東北"
        TreeNode202.Name = "group20"
        TreeNode202.Text = "茨城"
        TreeNode203.Name = "group21"
        TreeNode203.Text = "栃木"
        TreeNode204.Name = "ノード20"
        TreeNode204.Text = "群馬"
        TreeNode205.Name = "ノード22"
        TreeNode205.Text = "埼玉"
        TreeNode206.Name = "ノード23"
        TreeNode206.Text = "千葉"
        TreeNode207.Name = "ノード25"
        TreeNode207.Text = "東東京"
        TreeNode208.Name = "ノード26"
        TreeNode208.Text = "西東京"
        TreeNode209.Name = "ノード27"
        TreeNode209.Text = "神奈川"
        TreeNode210.Name = "ノード29"
        TreeNode210.Text = "山梨"
        TreeNode211.Name = "group2"
        TreeNode211.Text = "関東"
        TreeNode212.Name = "ノード33"
        TreeNode212.Text = "新潟"
        TreeNode213.Name = "ノード34"
        TreeNode213.Text = "富山"
        TreeNode214.Name = "ノード35"
        TreeNode214.Text = "石川"
        TreeNode215.Name = "ノード36"
        TreeNode215.Text = "福井"
        TreeNode216.Name = "ノード37"
        TreeNode216.Text = "長野"
        TreeNode217.Name = "ノード38"
        TreeNode217.Text = "静岡"
        TreeNode218.Name = "ノード39"
        TreeNode218.Text = "愛知"
        TreeNode219.Name = "ノード41"
        TreeNode219.Text = "岐阜"
        TreeNode220.Name = "group3"
        TreeNode220.Text = "北信越・東海"
        TreeNode221.Name = "ノード42"
        TreeNode221.Text = "滋賀"
        TreeNode222.Name = "ノード43"
        TreeNode222.Text = "京都"
        TreeNode223.Name = "ノード45"
        TreeNode223.Text = "大阪"
        TreeNode224.Name = "ノード46"
        TreeNode224.Text = "兵庫"
        TreeNode225.Name = "ノード48"
        TreeNode225.Text = "奈良"
        TreeNode226.Name = "ノード49"
        TreeNode226.Text = "和歌山"
        TreeNode227.Name = "group4"
        TreeNode227.Text = "近畿"
        TreeNode228.Name = "ノード50"
        TreeNode228.Text = "鳥取"
        TreeNode229.Name = "ノード51"
        TreeNode229.Text = "島根"
        TreeNode230.Name = "ノード52"
        TreeNode230.Text = "岡山"
        TreeNode231.Name = "ノード53"
        TreeNode231.Text = "広島"
        TreeNode232.Name = "ノード54"
        TreeNode232.Text = "山口"
        TreeNode233.Name = "ノード55"
        TreeNode233.Text = "香川"
        TreeNode234.Name = "ノード56"
        TreeNode234.Text = "徳島"
        TreeNode235.Name = "ノード57"
        TreeNode235.Text = "愛媛"
        TreeNode236.Name = "ノード58"
        TreeNode236.Text = "高知"
        TreeNode237.Name = "group5"
        TreeNode237.Text = "中国・四国"
        TreeNode238.Name = "ノード59"
        TreeNode238.Text = "福岡"
        TreeNode239.Name = "ノード60"
        TreeNode239.Text = "佐賀"
        TreeNode240.Name = "ノード61"
        TreeNode240.Text = "長崎"
        TreeNode241.Name = "ノード62"
        TreeNode241.Text = "熊本"
        TreeNode242.Name = "ノード63"
        TreeNode242.Text = "大分"
        TreeNode243.Name = "ノード64"
        TreeNode243.Text = "宮崎"
        TreeNode244.Name = "ノード65"
        TreeNode244.Text = "鹿児島"
        TreeNode245.Name = "ノード66"
        TreeNode245.Text = "沖縄"
        TreeNode246.Name = "group6"
        TreeNode246.Text = "九州・沖縄"
        TreeNode247.Name = "ノード67"
        TreeNode247.Text = "お気に入り"
        Me.TV.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode201, TreeNode211, TreeNode220, TreeNode227, TreeNode237, TreeNode246, TreeNode247})
        Me.TV.Size = New System.Drawing.Size(387, 381)
        Me.TV.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(354, 27)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "地域・チームを選択してください。"
        '
        'TB1
        '
        Me.TB1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TB1.Location = New System.Drawing.Point(118, 20)
        Me.TB1.MaxLength = 6
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(209, 26)
        Me.TB1.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(26, 425)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(404, 29)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "新設高校情報を入力してください。"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TB1)
        Me.Panel2.Location = New System.Drawing.Point(16, 438)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(599, 55)
        Me.Panel2.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(346, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "※全半角6文字以内"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(36, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 22)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "学校名"
        '
        'TeamSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TV)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TeamSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TeamSelect"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GB1.ResumeLayout(False)
        CType(Me.PB_G, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dsp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BW As System.ComponentModel.BackgroundWorker
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_sta As System.Windows.Forms.Label
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TB1 As System.Windows.Forms.TextBox
    Friend WithEvents PB_Dsp As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PB_G As System.Windows.Forms.PictureBox
End Class
