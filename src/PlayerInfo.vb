''' <summary>
''' Lists the players held in the Player array as rows of DataGridView1, filtered by the grade
''' chosen in ComboBox1, and paints details for the row that holds the current cell. List_get fills
''' the grid and counts the rows it adds in MaxPlayer, storing each row's Player slot in its Tag.
''' Panel3_Paint, GroupBox2_Paint and Panel5_Paint read that Tag back to draw a six-axis radar
''' chart, a text summary of one PlayStatsSave entry, and line graphs over the PlayStatsSave
''' entries. Clicking a cell or one of the Gra1 to Gra10 buttons calls Me.Refresh so the panels
''' repaint, and each button switches its graph series on or off through its BackColor, which
''' Panel5_Paint compares against the same colour. MaxPlayer starts at 0 and the paint handlers
''' return early on 0, so nothing that reads the current cell is drawn until List_get has added
''' rows.
''' </summary>
Public Class PlayerInfo

    '//=========================================================
    '// グローバル変数
    '//=========================================================
    Dim List_flag As Integer        'ListBoxに登録するかの判断
    Dim ListIdx As Integer          'ListBox 選択番号
    ''' <summary>
    ''' Counts the rows List_get added; the paint handlers return early when it is 0, because with
    ''' no rows the grid has no current cell to read a Tag or value from. Only List_get resets it,
    ''' not DataGridView1.Rows.Clear.
    ''' </summary>
    Dim MaxPlayer As Integer        'プレーヤーの数

#Region "ボタンクリック"

    ''' <summary>
    ''' FrmShow is asked to show screen 3 first, and only then is this form disposed.
    ''' </summary>
    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        '★★次の画面を表示
        Call FrmShow.Show_frm(3)
        Me.Dispose()
    End Sub

#End Region

#Region "ロード関係"
    '// フォームを閉じる
    Private Sub PlayerInfo_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '終了処理
        Call MakeData.End_Event()

    End Sub
    '// フォームのロード
    Private Sub PlayerInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '//=========================================================
        '//　初期処理
        '//=========================================================
        Me.Text = GameTitle '// タイトル

        ' Fills the grid for the grade already in ComboBox1.Text; once rows exist, MaxPlayer is
        ' nonzero and the paint handlers start drawing.
        Call List_get() 'ListBox ロード

    End Sub

#End Region

#Region "ComboBox クリック"
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Sets List_flag from the chosen grade and the MMdd of SysCls.SetSystemDate read as a
        ' number (e.g. "0315" becomes 315): at or below 406 each grade gives its own number, above
        ' it grades 1, 2 and 3 give 3, 1 and 2.
        Select Case ComboBox1.Text
            Case "全　員"
                List_flag = 0
            Case "１年生"
                If Int(SysCls.SetSystemDate.ToString("MMdd")) <= 406 Then
                    List_flag = 1
                Else
                    List_flag = 3
                End If
            Case "２年生"
                If Int(SysCls.SetSystemDate.ToString("MMdd")) <= 406 Then
                    List_flag = 2
                Else
                    List_flag = 1
                End If
            Case "３年生"
                If Int(SysCls.SetSystemDate.ToString("MMdd")) <= 406 Then
                    List_flag = 3
                Else
                    List_flag = 2
                End If
        End Select
        ' A FormPinfo_para of 1 makes this one change skip the reload; it is reset to 0 first, so
        ' the next change reloads as usual. List_flag has already been set above either way.
        If FormPinfo_para = 1 Then
            FormPinfo_para = 0
            Exit Sub
        End If

        ' List_get only appends rows, so the old ones are cleared here first; without this, the
        ' new filter's rows would follow the previous list's rows.
        DataGridView1.Rows.Clear()
        ListIdx = 0
        Call List_get() 'ListBox ロード

    End Sub

    ' リストの作成
    Public Sub List_get()
        Dim work(0) As Integer
        Dim work_nen As Integer

        ' MaxPlayer is recounted from zero on every call, but no rows are removed here; a caller
        ' that reloads must clear DataGridView1 first, as the grade handler does.
        MaxPlayer = 0
        For i = 0 To 59
            ' A NameID1 of 0 marks a slot with no player, and that slot is skipped entirely.
            If Player(i).NameID1 <> 0 Then
                ' The grade comes from the slot position: 0–19 are grade 3, 20–39 grade 2 and
                ' 40–59 grade 1, so slot 25 is listed as grade 2.
                Select Case i
                    Case 0 To 19
                        work_nen = 3
                    Case 20 To 39
                        work_nen = 2
                    Case 40 To 59
                        work_nen = 1
                End Select

                ' List_flag is set again here for each player from ComboBox1.Text, with 0 meaning
                ' add the row; text matching none of the four cases leaves List_flag as the
                ' previous player or the grade handler left it.
                Select Case ComboBox1.Text
                    Case "全　員"
                        List_flag = 0
                    Case "１年生"
                        If work_nen = 1 Then
                            List_flag = 0
                        Else
                            List_flag = 1
                        End If
                    Case "２年生"
                        If work_nen = 2 Then
                            List_flag = 0
                        Else
                            List_flag = 1
                        End If
                    Case "３年生"
                        If work_nen = 3 Then
                            List_flag = 0
                        Else
                            List_flag = 1
                        End If
                        ' For "３年生", an MMdd of 901 or later sets List_flag to 1 for every player,
                        ' so no rows are added and MaxPlayer stays 0.
                        If Int(SysCls.SetSystemDate.ToString("MMdd")) >= 901 Then
                            List_flag = 1
                        End If
                End Select

                If List_flag = 0 Then
                    ' The grade goes into column 0, and the row's Tag keeps the Player slot for the
                    ' paint handlers.
                    DataGridView1.Rows(DataGridView1.Rows.Add(New String() {work_nen, NameData1(Player(i).NameID1) & " " & NameData2(Player(i).NameID2)})).Tag = i
                    ' Only rows actually added are counted, so MaxPlayer equals the number of rows
                    ' this call put into the grid.
                    MaxPlayer += 1
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Draws a six-axis radar chart for the player in the current row: 17 grey hexagon rings, six
    ''' spokes, one coloured dot per axis, and a red outline joining the dots.
    ''' </summary>
    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint
        Dim p As Integer
        Dim he As Integer
        Dim StartP_D As Integer
        Dim StartP_T As Integer
        Dim StartP_Tf As Integer
        Dim StartP_Pa As Integer
        Dim StartP_Pf As Integer
        Dim StartP_K As Integer
        Dim fnt As System.Drawing.Font
        Dim D_au As Integer             ' 投手力
        Dim T_au As Integer             ' 守備力
        Dim T_fu As Integer             ' 走力
        Dim P_fu As Integer             ' 打力
        Dim P_au As Integer             ' 肩
        Dim K_au As Integer             ' 学力
        Dim last_player As Integer      ' 選択されている選手番号
        ' With no rows, CurrentCell is Nothing and reading its RowIndex would throw, so the chart
        ' is skipped.
        If MaxPlayer = 0 Then Exit Sub

        ' Each row's Tag holds the Player slot it lists (see List_get).
        last_player = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Tag
        ' Each axis value is a ring index from 0 (outer ring) to 16 (centre): 16 minus the stat
        ' average divided by 6, floored. For seikyu 60, kyusitu 72 and sutamina 48, the sum 180 /
        ' 3 = 60, / 6 = 10, so D_au = 6; a stat of 0 gives 16, the centre.
        D_au = 16 - Int(Int(Player(last_player).Pdata.seikyu + Player(last_player).Pdata.kyusitu + Player(last_player).Pdata.sutamina) / 3 / 6)
        ' A syubisensu of 96 to 101 gives ring 0; above 101 the index turns negative and the dot
        ' is drawn beyond the outer ring.
        T_au = 16 - Int(Int(Player(last_player).Kdata.syubisensu) / 6)
        T_fu = 16 - Int(Int(Player(last_player).Bdata.souryoku + Player(last_player).Bdata.tourui) / 2 / 6)
        P_au = 16 - Int(Int(Player(last_player).Bdata.kata) / 6)
        P_fu = 16 - Int(Int(Player(last_player).Bdata.senkyu + Player(last_player).Bdata.kouda + Player(last_player).Bdata.tyouda) / 3 / 6)
        ' The 学力 axis stays at ring 12 for every player.
        K_au = 12
        fnt = New Font("MS UI Gothic", 10, FontStyle.Bold)
        ' Each label sits beside the vertex carrying its value: 打力 top, 投手力 upper right, 守備力 lower
        ' right, 学力 bottom, 肩 lower left, 走力 upper left.
        e.Graphics.DrawString("打       力", fnt, Brushes.Black, 75, 0)
        e.Graphics.DrawString("投手力", fnt, Brushes.Black, 165, 35)
        e.Graphics.DrawString("守備力", fnt, Brushes.Black, 165, 175)
        e.Graphics.DrawString("走力", fnt, Brushes.Black, 0, 35)
        e.Graphics.DrawString("肩", fnt, Brushes.Black, 10, 175)
        e.Graphics.DrawString("学       力", fnt, Brushes.Black, 75, 207)
        ' Ring p runs from the outer hexagon at p = 0 to a small hexagon around (110, 110) at p =
        ' 16; each step moves the top and bottom vertices 6 px and the side vertices 5 px across
        ' and 3 px up or down toward the centre. Rings with p above 7 are pushed one pixel outward
        ' through he.
        For p = 0 To 16
            If p > 7 Then he = 1 Else he = 0
            Dim MyPoints(6) As Point

            MyPoints(0) = New Point(110, 10 + (p * 6) - he)
            MyPoints(1) = New Point(196 - (p * 5), 60 + (p * 3) - he)
            MyPoints(2) = New Point(196 - (p * 5), 160 - (p * 3) + he)
            MyPoints(3) = New Point(110, 210 - (p * 6) + he)
            MyPoints(4) = New Point(23 + (p * 5), 160 - (p * 3) + he)
            MyPoints(5) = New Point(23 + (p * 5), 60 + (p * 3) - he)
            ' Repeating the first vertex closes the hexagon, since DrawLines does not close a
            ' figure by itself.
            MyPoints(6) = New Point(110, 10 + (p * 6) - he)

            e.Graphics.DrawLines(Pens.LightGray, MyPoints)
        Next p

        ' Six 60-degree pie outlines starting at 90, 150, 210, 270, 330 and 30 degrees cover the
        ' whole circle, giving the outer circle plus six spokes that line up with the hexagon
        ' vertices.
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 90, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 150, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 210, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 270, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 330, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 30, 60)
        ' Each 6×6 dot starts 3 px left of and above its ring vertex, so it is centred on the
        ' vertex; the StartP_ values repeat the ring loop's one-pixel shift above 7. Example: D_au
        ' = 6 puts the dot at (163, 75), centred on vertex (166, 78).
        If D_au > 7 Then StartP_D = 1 Else StartP_D = 0
        e.Graphics.FillEllipse(Brushes.Red, 193 - (D_au * 5), 57 + (D_au * 3) - StartP_D, 6, 6)
        If T_au > 7 Then StartP_T = 1 Else StartP_T = 0
        e.Graphics.FillEllipse(Brushes.Blue, 193 - (T_au * 5), 157 - (T_au * 3) + StartP_T, 6, 6)
        If T_fu > 7 Then StartP_Tf = 1 Else StartP_Tf = 0
        e.Graphics.FillEllipse(Brushes.DarkGray, 20 + (T_fu * 5), 57 + (T_fu * 3) - StartP_Tf, 6, 6)
        If P_au > 7 Then StartP_Pa = 1 Else StartP_Pa = 0
        e.Graphics.FillEllipse(Brushes.DarkGreen, 20 + (P_au * 5), 157 - (P_au * 3) + StartP_Pa, 6, 6)
        If P_fu > 7 Then StartP_Pf = 1 Else StartP_Pf = 0
        ' 打力 and 学力 sit on the top and bottom vertices, whose x is 110, so their dots start at
        ' 107.
        e.Graphics.FillEllipse(Brushes.DarkRed, 107, 7 + (P_fu * 6) - StartP_Pf, 6, 6)
        If K_au > 7 Then StartP_K = 1 Else StartP_K = 0
        e.Graphics.FillEllipse(Brushes.Green, 107, 207 - (K_au * 6) + StartP_K, 6, 6)


        ' The red outline uses each axis's vertex with the same index and shift as its dot, in
        ' ring order top, upper right, lower right, bottom, lower left, upper left, then the top
        ' again to close.
        Dim MyPoints2(6) As Point
        MyPoints2(0) = New Point(110, 10 + (P_fu * 6) - StartP_Pf)
        MyPoints2(1) = New Point(196 - (D_au * 5), 60 + (D_au * 3) - StartP_D)
        MyPoints2(2) = New Point(196 - (T_au * 5), 160 - (T_au * 3) + StartP_T)
        MyPoints2(3) = New Point(110, 210 - (K_au * 6) + StartP_K)
        MyPoints2(4) = New Point(23 + (P_au * 5), 160 - (P_au * 3) + StartP_Pa)
        MyPoints2(5) = New Point(23 + (T_fu * 5), 60 + (T_fu * 3) - StartP_Tf)
        MyPoints2(6) = New Point(110, 10 + (P_fu * 6) - StartP_Pf)
        e.Graphics.DrawLines(Pens.Red, MyPoints2)
        fnt.Dispose()

    End Sub

    ' セル クリック
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Repainting the whole form makes the panels redraw for the clicked row, whose cell is now
        ' the current one.
        Me.Refresh()
        ' Mono's form Refresh leaves the group box as it was.
        GroupBox2.Refresh()
    End Sub


    ''' <summary>
    ''' Writes a header for the current row over light-blue boxes: the name from column 1 and the
    ''' grade from column 0, as List_get stored them; the number and position texts are the same for
    ''' every player.
    ''' </summary>
    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        Dim fnt As System.Drawing.Font

        ' Label3 is hidden on every paint, before the empty check, so it stays hidden even when no
        ' player is listed.
        Label3.Visible = False

        If MaxPlayer = 0 Then Exit Sub

        fnt = New Font("MS UI Gothic", 10, FontStyle.Bold)
        e.Graphics.FillRectangle(Brushes.LightBlue, 120, 9, 40, 15)
        e.Graphics.FillRectangle(Brushes.LightBlue, 190, 9, 40, 15)
        e.Graphics.FillRectangle(Brushes.LightBlue, 260, 9, 40, 15)
        e.Graphics.DrawString(DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex).Value, fnt, Brushes.Black, 10, 10)
        e.Graphics.DrawString("学　年　" & DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value, fnt, Brushes.Black, 120, 10)
        e.Graphics.DrawString("背番号　1", fnt, Brushes.Black, 190, 10)
        e.Graphics.DrawString("守　備　投手", fnt, Brushes.Black, 260, 10)
        fnt.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the player's results from the PlayStatsSave entry at UBound - 1, the same index as
    ''' the last point Panel5_Paint plots.
    ''' </summary>
    Private Sub GroupBox2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox2.Paint
        Dim last_player As Integer      ' 選択されている選手番号
        Dim fnt As System.Drawing.Font
        Dim fnt2 As System.Drawing.Font

        ' The yyMMdd form of SysCls.SetSystemDate is read as a number; at or below the fixed value
        ' 080414, nothing is painted here, and Panel5_Paint makes the same check.
        If Int(SysCls.SetSystemDate.ToString("yyMMdd")) <= 080414 Then
            Exit Sub
        End If
        If MaxPlayer = 0 Then Exit Sub
        last_player = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Tag
        fnt = New Font("MS UI Gothic", 10, FontStyle.Bold)
        fnt2 = New Font("MS UI Gothic", 10)
        e.Graphics.DrawString("☆　総　合　", fnt, Brushes.Black, 20, 20)
        ' Stats1, Stats2 and Stats7 are truncated by Int and then divided by 100, so a Stats1 of
        ' 712 shows as 7.12 seconds; the other fields are shown as whole numbers.
        e.Graphics.DrawString("50M走　：" & Int(Player(last_player).PlayStatsSave(UBound(Player(last_player).PlayStatsSave) - 1).Stats1) / 100 & "秒", fnt2, Brushes.Black, 35, 35)
        e.Graphics.DrawString("遠　投 　：" & Int(Player(last_player).PlayStatsSave(UBound(Player(last_player).PlayStatsSave) - 1).Stats2) / 100 & "Ｍ", fnt2, Brushes.Black, 35, 50)
        e.Graphics.DrawString("持久走 ：" & Int(Player(last_player).PlayStatsSave(UBound(Player(last_player).PlayStatsSave) - 1).Stats3) & "秒", fnt2, Brushes.Black, 35, 65)
        e.Graphics.DrawString("☆ピッチング", fnt, Brushes.Black, 20, 80)
        e.Graphics.DrawString("直的当て：" & Int(Player(last_player).PlayStatsSave(UBound(Player(last_player).PlayStatsSave) - 1).Stats4) & "/100", fnt2, Brushes.Black, 35, 95)
        e.Graphics.DrawString("変的当て：" & Int(Player(last_player).PlayStatsSave(UBound(Player(last_player).PlayStatsSave) - 1).Stats5) & "/100", fnt2, Brushes.Black, 35, 110)
        e.Graphics.DrawString("スピードガン" & Int(Player(last_player).PlayStatsSave(UBound(Player(last_player).PlayStatsSave) - 1).Stats6) & "Km", fnt2, Brushes.Black, 35, 125)
        e.Graphics.DrawString("☆バッティング", fnt, Brushes.Black, 20, 140)
        e.Graphics.DrawString("飛距離：" & Int(Player(last_player).PlayStatsSave(UBound(Player(last_player).PlayStatsSave) - 1).Stats7) / 100 & "M", fnt2, Brushes.Black, 35, 155)
        e.Graphics.DrawString("ヒット数：" & Int(Player(last_player).PlayStatsSave(UBound(Player(last_player).PlayStatsSave) - 1).Stats8) & "/100", fnt2, Brushes.Black, 35, 170)
        e.Graphics.DrawString("バント成功：" & Int(Player(last_player).PlayStatsSave(UBound(Player(last_player).PlayStatsSave) - 1).Stats9) & "/100", fnt2, Brushes.Black, 35, 185)
        e.Graphics.DrawString("☆　守　備　", fnt, Brushes.Black, 20, 200)
        e.Graphics.DrawString("キャッチ：" & Int(Player(last_player).PlayStatsSave(UBound(Player(last_player).PlayStatsSave) - 1).Stats10), fnt2, Brushes.Black, 35, 215)
        fnt.Dispose()
        fnt2.Dispose()
    End Sub


    ''' <summary>
    ''' Plots the current player's PlayStatsSave entries as up to ten line series, one per StatsN
    ''' field, each drawn only while its Gra button shows its own colour.
    ''' </summary>
    Private Sub Panel5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel5.Paint
        Dim last_player As Integer      ' 選択されている選手番号
        Dim fnt As System.Drawing.Font
        Dim p As Integer
        Dim BeforeX As Integer          ' 前回のデータのX座標
        Dim BeforeY As Integer          ' 前回のデータのY座標
        Dim SaveY As Integer

        If Int(SysCls.SetSystemDate.ToString("yyMMdd")) <= 080414 Then
            Exit Sub
        End If
        If MaxPlayer = 0 Then Exit Sub
        last_player = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Tag
        ' The plot box spans x 48–356 and y 10–160, with the grey line at y 85 marking halfway;
        ' the labels 100, 50 and 0 stay the same whatever range a series uses.
        e.Graphics.DrawLine(Pens.DarkGray, 48, 85, 356, 85)
        e.Graphics.DrawRectangle(Pens.Black, 48, 10, 308, 150)

        fnt = New Font("MS UI Gothic", 8, FontStyle.Bold)
        e.Graphics.DrawString("１００　", fnt, Brushes.Black, 10, 5)
        e.Graphics.DrawString("　５０　", fnt, Brushes.Black, 10, 80)
        e.Graphics.DrawString("　　０　", fnt, Brushes.Black, 10, 150)

        ' Column labels 1 to 12 sit 28 px apart; entry p is drawn at x = 47 + 28p, so entry 11
        ' lands at 355, the last column inside the box.
        For p = 0 To 12 - 1
            e.Graphics.DrawString(p + 1, fnt, Brushes.Black, 43 + (p * 28), 170)
        Next p
        ' Every series follows one pattern: map the value to y = 158 − 150 × fraction, where
        ' fraction 0 is the box bottom and 1 is near its top, draw a 4×4 dot, and from the second
        ' entry on join it to the previous dot. The colour tested here must match the one
        ' Gra1_Click sets exactly.
        If Gra1.BackColor = Color.Blue Then 'Stats1
            BeforeX = 0
            BeforeY = 0
            SaveY = 0
            For p = 0 To UBound(Player(last_player).PlayStatsSave) - 1
                ' Stats1 is inverted: 850 maps to the bottom (y 158) and 550 to the top (y 8), so
                ' smaller values plot higher. 700 gives 158 − 150 × 150 / 300 = 83; CInt rounds
                ' halves to even, so 701 gives 83.5 and then 84. Values outside a range fall
                ' outside the box.
                SaveY = CInt(158 - (150 * (850 - Int(Player(last_player).PlayStatsSave(p).Stats1)) / 300))
                ' The first entry only records its position; each later entry draws from 3 px
                ' right and 2 px down of the previous dot's corner to 2 px down of the new dot's
                ' corner, then becomes the previous point.
                If p >= 1 Then
                    e.Graphics.DrawLine(Pens.DarkGreen, BeforeX + 3, BeforeY + 2, 47 + (p * 28), SaveY + 2)
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                ElseIf p = 0 Then
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                End If
                e.Graphics.FillEllipse(Brushes.Blue, 47 + (p * 28), SaveY, 4, 4)
            Next p
        End If

        If Gra2.BackColor = Color.Red Then 'Stats2
            BeforeX = 0
            BeforeY = 0
            SaveY = 0
            For p = 0 To UBound(Player(last_player).PlayStatsSave) - 1
                ' Stats2 maps 7000 to the bottom and 13000 to the top; 10000 lands at y 83.
                SaveY = CInt(158 - (150 * (Int(Player(last_player).PlayStatsSave(p).Stats2) - 7000) / 6000))
                If p >= 1 Then
                    e.Graphics.DrawLine(Pens.Red, BeforeX + 3, BeforeY + 2, 47 + (p * 28), SaveY + 2)
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                ElseIf p = 0 Then
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                End If
                e.Graphics.FillEllipse(Brushes.Red, 47 + (p * 28), SaveY, 4, 4)
            Next p
        End If

        If Gra3.BackColor = Color.Green Then 'Stats3
            BeforeX = 0
            BeforeY = 0
            SaveY = 0
            For p = 0 To UBound(Player(last_player).PlayStatsSave) - 1
                ' Stats3 starts at 0 at the bottom and reaches the top at 9000.
                SaveY = CInt(158 - (150 * Int(Player(last_player).PlayStatsSave(p).Stats3) / 9000))
                If p >= 1 Then
                    e.Graphics.DrawLine(Pens.Green, BeforeX + 3, BeforeY + 2, 47 + (p * 28), SaveY + 2)
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                ElseIf p = 0 Then
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                End If
                e.Graphics.FillEllipse(Brushes.Green, 47 + (p * 28), SaveY, 4, 4)
            Next p
        End If

        If Gra4.BackColor = Color.DarkSeaGreen Then 'Stats4
            BeforeX = 0
            BeforeY = 0
            SaveY = 0
            For p = 0 To UBound(Player(last_player).PlayStatsSave) - 1
                ' Stats4 and Stats5 use a 0–100 scale directly: 40 gives 158 − 60 = 98.
                SaveY = CInt(158 - (150 * Int(Player(last_player).PlayStatsSave(p).Stats4) / 100))
                If p >= 1 Then
                    e.Graphics.DrawLine(Pens.DarkSeaGreen, BeforeX + 3, BeforeY + 2, 47 + (p * 28), SaveY + 2)
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                ElseIf p = 0 Then
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                End If
                e.Graphics.FillEllipse(Brushes.DarkSeaGreen, 47 + (p * 28), SaveY, 4, 4)
            Next p
        End If

        If Gra5.BackColor = Color.Brown Then 'Stats5
            BeforeX = 0
            BeforeY = 0
            SaveY = 0
            For p = 0 To UBound(Player(last_player).PlayStatsSave) - 1
                SaveY = CInt(158 - (150 * Int(Player(last_player).PlayStatsSave(p).Stats5) / 100))
                If p >= 1 Then
                    e.Graphics.DrawLine(Pens.Brown, BeforeX + 3, BeforeY + 2, 47 + (p * 28), SaveY + 2)
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                ElseIf p = 0 Then
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                End If
                e.Graphics.FillEllipse(Brushes.Brown, 47 + (p * 28), SaveY, 4, 4)
            Next p
        End If

        If Gra6.BackColor = Color.Orange Then 'Stats6
            BeforeX = 0
            BeforeY = 0
            SaveY = 0
            For p = 0 To UBound(Player(last_player).PlayStatsSave) - 1
                ' Stats6 maps 120 to the bottom and 520 to the top.
                SaveY = CInt(158 - (150 * (Int(Player(last_player).PlayStatsSave(p).Stats6) - 120) / 400))
                If p >= 1 Then
                    e.Graphics.DrawLine(Pens.Orange, BeforeX + 3, BeforeY + 2, 47 + (p * 28), SaveY + 2)
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                ElseIf p = 0 Then
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                End If
                e.Graphics.FillEllipse(Brushes.Orange, 47 + (p * 28), SaveY, 4, 4)
            Next p
        End If

        If Gra7.BackColor = Color.Purple Then 'Stats7
            BeforeX = 0
            BeforeY = 0
            SaveY = 0
            For p = 0 To UBound(Player(last_player).PlayStatsSave) - 1
                ' The range is 7000 at the bottom to 16000 at the top.
                SaveY = CInt(158 - (150 * (Int(Player(last_player).PlayStatsSave(p).Stats7) - 7000) / 9000))
                If p >= 1 Then
                    e.Graphics.DrawLine(Pens.Purple, BeforeX + 3, BeforeY + 2, 47 + (p * 28), SaveY + 2)
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                ElseIf p = 0 Then
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                End If
                e.Graphics.FillEllipse(Brushes.Purple, 47 + (p * 28), SaveY, 4, 4)
            Next p
        End If

        If Gra8.BackColor = Color.SkyBlue Then 'Stats8
            BeforeX = 0
            BeforeY = 0
            SaveY = 0
            For p = 0 To UBound(Player(last_player).PlayStatsSave) - 1
                ' Stats8 and Stats9 use the same 0–100 scale as Stats4.
                SaveY = CInt(158 - (150 * (Int(Player(last_player).PlayStatsSave(p).Stats8) / 100)))
                If p >= 1 Then
                    e.Graphics.DrawLine(Pens.SkyBlue, BeforeX + 3, BeforeY + 2, 47 + (p * 28), SaveY + 2)
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                ElseIf p = 0 Then
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                End If
                e.Graphics.FillEllipse(Brushes.SkyBlue, 47 + (p * 28), SaveY, 4, 4)
            Next p
        End If

        If Gra9.BackColor = Color.Gold Then 'Stats9
            BeforeX = 0
            BeforeY = 0
            SaveY = 0
            For p = 0 To UBound(Player(last_player).PlayStatsSave) - 1
                SaveY = CInt(158 - (150 * (Int(Player(last_player).PlayStatsSave(p).Stats9) / 100)))
                If p >= 1 Then
                    e.Graphics.DrawLine(Pens.Gold, BeforeX + 3, BeforeY + 2, 47 + (p * 28), SaveY + 2)
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                ElseIf p = 0 Then
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                End If
                e.Graphics.FillEllipse(Brushes.Gold, 47 + (p * 28), SaveY, 4, 4)
            Next p
        End If

        If Gra10.BackColor = Color.Pink Then 'Stats10
            BeforeX = 0
            BeforeY = 0
            SaveY = 0
            For p = 0 To UBound(Player(last_player).PlayStatsSave) - 1
                ' Stats10 maps 550 to the bottom and 850 to the top, the opposite direction to
                ' Stats1.
                SaveY = CInt(158 - (150 * (Int(Player(last_player).PlayStatsSave(p).Stats10) - 550) / 300))
                If p >= 1 Then
                    e.Graphics.DrawLine(Pens.Pink, BeforeX + 3, BeforeY + 2, 47 + (p * 28), SaveY + 2)
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                ElseIf p = 0 Then
                    BeforeX = 47 + (p * 28)
                    BeforeY = SaveY
                End If
                e.Graphics.FillEllipse(Brushes.Pink, 47 + (p * 28), SaveY, 4, 4)
            Next p
        End If
        fnt.Dispose()
    End Sub

    ''' <summary>
    ''' Toggles series 1 between blue with white text and white with black text; Panel5_Paint draws
    ''' the series only while BackColor equals Color.Blue, and Me.Refresh repaints the graph at
    ''' once.
    ''' </summary>
    Private Sub Gra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gra1.Click
        If Gra1.BackColor = Color.Blue Then
            Gra1.BackColor = Color.White
            Gra1.ForeColor = Color.Black
        Else
            Gra1.BackColor = Color.Blue
            Gra1.ForeColor = Color.White
        End If
        Me.Refresh()
    End Sub


    ''' <summary>
    ''' Gra2 through Gra10 use the same toggle, each keyed on the colour Panel5_Paint checks for its
    ''' series: Red, Green, DarkSeaGreen, Brown, Orange, Purple, SkyBlue, Gold and Pink.
    ''' </summary>
    Private Sub gra2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gra2.Click
        If Gra2.BackColor = Color.Red Then
            Gra2.BackColor = Color.White
            Gra2.ForeColor = Color.Black
        Else
            Gra2.BackColor = Color.Red
            Gra2.ForeColor = Color.White
        End If
        Me.Refresh()
    End Sub

    Private Sub gra3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gra3.Click
        If Gra3.BackColor = Color.Green Then
            Gra3.BackColor = Color.White
            Gra3.ForeColor = Color.Black
        Else
            Gra3.BackColor = Color.Green
            Gra3.ForeColor = Color.White
        End If
        Me.Refresh()
    End Sub

    Private Sub gra4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gra4.Click
        If Gra4.BackColor = Color.DarkSeaGreen Then
            Gra4.BackColor = Color.White
            Gra4.ForeColor = Color.Black
        Else
            Gra4.BackColor = Color.DarkSeaGreen
            Gra4.ForeColor = Color.White
        End If
        Me.Refresh()
    End Sub

    Private Sub gra5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gra5.Click
        If Gra5.BackColor = Color.Brown Then
            Gra5.BackColor = Color.White
            Gra5.ForeColor = Color.Black
        Else
            Gra5.BackColor = Color.Brown
            Gra5.ForeColor = Color.White
        End If
        Me.Refresh()
    End Sub

    Private Sub gra6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gra6.Click
        If Gra6.BackColor = Color.Orange Then
            Gra6.BackColor = Color.White
            Gra6.ForeColor = Color.Black
        Else
            Gra6.BackColor = Color.Orange
            Gra6.ForeColor = Color.White
        End If
        Me.Refresh()
    End Sub

    Private Sub gra7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gra7.Click
        If Gra7.BackColor = Color.Purple Then
            Gra7.BackColor = Color.White
            Gra7.ForeColor = Color.Black
        Else
            Gra7.BackColor = Color.Purple
            Gra7.ForeColor = Color.White
        End If
        Me.Refresh()
    End Sub


    Private Sub gra8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gra8.Click
        If Gra8.BackColor = Color.SkyBlue Then
            Gra8.BackColor = Color.White
            Gra8.ForeColor = Color.Black
        Else
            Gra8.BackColor = Color.SkyBlue
            Gra8.ForeColor = Color.White
        End If
        Me.Refresh()

    End Sub

    Private Sub gra9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gra9.Click
        If Gra9.BackColor = Color.Gold Then
            Gra9.BackColor = Color.White
            Gra9.ForeColor = Color.Black
        Else
            Gra9.BackColor = Color.Gold
            Gra9.ForeColor = Color.White
        End If
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Gra10 switches the Stats10 series; its Pink must stay identical to the colour tested in
    ''' Panel5_Paint.
    ''' </summary>
    Private Sub gra10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gra10.Click
        If Gra10.BackColor = Color.Pink Then
            Gra10.BackColor = Color.White
            Gra10.ForeColor = Color.Black
        Else
            Gra10.BackColor = Color.Pink
            Gra10.ForeColor = Color.White
        End If
        Me.Refresh()
    End Sub

#End Region

End Class
