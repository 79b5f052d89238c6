''' <summary>
''' Plays back an already-decided game as a live broadcast. A BackgroundWorker walks MainGameLog
''' entry by entry, inventing filler pitches and commentary lines, while OnPaint redraws the
''' scoreboard, lineups, bases, count lamps and a six-line message box from the form's fields. The
''' worker never paints: it writes DspMes, the counts, the runners and the score arrays, sets
''' SubGame_UPFlag and sleeps, and Timer1_Tick turns that flag into a Refresh. OnPaint sets the
''' start values and pitcher names that DoWork reads, so btnStart_Click repaints before starting the
''' worker. SubGame_GameFlag goes from 1 (title panel) to 0 (playing) to 2 (result).
''' </summary>
Public Class SubGame
    'ストライクのカウント値
    Private SKidx As Integer
    'ボールのカウント値
    Private BLidx As Integer
    'アウトのカウント値
    Private OTidx As Integer
    'プレーのログ文字列
    Private LogMes As String
    'スタメン全員の試合経過
    Private DspMes(5) As String
    'カウント用
    Private ii As Integer
    '試合経過フレームワーク
    Private game_idx As Integer
    '表裏のカウント用idx
    Private mae_idx As Integer
    ''' <summary>
    ''' mae_idx and ato_idx are 1-based batting-order slots (1 to 9) for the left and right lineups.
    ''' They start at 0, so the first increment in DoWork gives slot 1, and OnPaint highlights the
    ''' row whose number equals the slot.
    ''' </summary>
    Private ato_idx As Integer
    '打順を周るためのカウンタ用
    Private mae_cnt As Integer
    ''' <summary>
    ''' ato_cnt (and mae_cnt) count how many times that lineup has wrapped from slot 9 back to 1.
    ''' DoWork reads the count as rd_idx to pick the announcer's first-at-bat line or the repeat
    ''' line.
    ''' </summary>
    Private ato_cnt As Integer
    '１打席のカウント回数用
    Private f_cnt As Integer
    '打順内選手の要素を考慮した名前の取得用
    Private mae_PiName As String
    ''' <summary>
    ''' Filled in by OnPaint from the right lineup's row whose Dif is 1. DoWork uses it as the
    ''' pitcher's name while the left side bats; mae_PiName plays the same part for the other half.
    ''' </summary>
    Private ato_PiName As String
    ''' <summary>
    ''' Set in OnPaint to the same value on all nine row passes: 1 when SysName equals PData.FName,
    ''' else 0. DoWork uses it to decide whether List2_Idx or CPU_Idx supplies each side's batter
    ''' names.
    ''' </summary>
    Private PlayerFlag As Integer   'プレーヤー操作選手の判断(1:プレーヤー設定　0:CPU)
    ''' <summary>
    ''' OnPaint sets this to 1 while the title panel is shown. It gates the arrow that marks the
    ''' batting side above the lineups.
    ''' </summary>
    Private ATFlag As Integer       '表裏の確定(1:表　0:裏)
    ''' <summary>
    ''' Milliseconds DoWork sleeps at the end of every pass, and Select_MesSet sleeps after writing
    ''' an inning score.
    ''' </summary>
    Private SetSec As Integer = 100 '待ち時間のセット用
    ''' <summary>
    ''' tmp_B and tmp_S hold the count that the next strike, ball or foul pass copies into BLidx and
    ''' SKidx. They are pinned at 3 balls or 2 strikes so that filler pitches never finish the
    ''' at-bat; only the logged outcome does.
    ''' </summary>
    Private tmp_B As Integer        '１打席内でのB無しS有りの状態の時の状態保存用
    ''' <summary>
    ''' Reset to 0 for each new batter and after each recorded out, so the count lamps start empty
    ''' for the next at-bat.
    ''' </summary>
    Private tmp_S As Integer        'S無しB有りの状態の時の状態保存用
    ''' <summary>
    ''' Rn1 to Rn3 are copied from R1 to R3 of the current log entry. A nonzero value makes OnPaint
    ''' fill that base: Rn1 is first base (right corner), Rn2 second (top), Rn3 third (left).
    ''' </summary>
    Private Rn1 As Integer
    Private Rn2 As Integer
    Private Rn3 As Integer
    ''' <summary>
    ''' Set to 1 by Select_MesSet once the last half-inning's runs are recorded. DoWork checks it at
    ''' the top of each pass, switches SubGame_GameFlag to 2 and returns. OnPaint puts it back to 0
    ''' while the title panel is up.
    ''' </summary>
    Private DoEndFlag As Integer    '試合終了確定フラグ(1:確定)

    ''' <summary>
    ''' End_Event runs whenever this form closes, whatever state the playback is in.
    ''' </summary>
    Private Sub SubGame_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End_Event()
    End Sub

    ''' <summary>
    ''' Prepares the form before its first paint: it empties both score arrays, turns on double
    ''' buffering, puts the form in title-panel mode and fills the first two message lines.
    ''' </summary>
    Sub SubGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '画面初期設定（タイトル名、画面状態）
        Me.Text = GameTitle

        '試合経過データ初期設定
        ReDim SubGame_DataS.Score(0)
        ' Slot 0 of each Score array is the running total. Inning n is stored in slot n once
        ' Select_MesSet grows the array with ReDim Preserve, so both arrays start with only the
        ' total slot.
        ReDim SubGame_DataF.Score(0)

        '画面の再描画設定
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        ' The form is repainted whole on every Refresh from the timer. Buffered, owner-drawn
        ' painting keeps these frequent full redraws from flickering.
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.DoubleBuffered = True

        '初期設定
        '試合経過表示フラグ設定
        SubGame_GameFlag = 1
        ' With SubGame_GameFlag at 1, OnPaint draws the silver title panel and reapplies the
        ' starting values on every paint until btnStart is pressed.
        btnStart.Visible = True
        ' Leaves field ii at the KnData entry whose KnData1 equals SysPara1. OnPaint later reads
        ' KnData(ii) for its title, so this search has to run before the first paint. The count
        ' loops in OnPaint declare their own local ii and leave the field alone.
        For ii = 0 To UBound(KnData)
            If SysPara1 = KnData(ii).KnData1 Then
                Exit For
            End If
        Next

        ' Rows 0 and 1 hold the opening lines. Rows 2 to 5 are blanked so that the first
        ' dspmes_set call with mode 1 lands in row 2.
        DspMes(0) = "全国高校野球選手権予選　" & KnData(ii).KnName & "大会"
        DspMes(1) = (PData.FName.Trim & " 対 " & PData.SName.Trim & "  " & PData.Title & "の模様をお送りいたします。")
        DspMes(2) = ""
        DspMes(3) = ""
        DspMes(4) = ""
        DspMes(5) = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the whole screen from fields on every call; it keeps nothing between paints except
    ''' the state it writes. That state is the pitcher names, PlayerFlag and, while the title panel
    ''' is up, ATFlag, game_idx and DoEndFlag, which DoWork depends on. Calls come from Refresh in
    ''' Timer1_Tick, btnStart_Click and RunWorkerCompleted.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        'Calls the OnPaint method of the base class.
        MyBase.OnPaint(e)
        Try
            '雛形作成
            e.Graphics.FillRectangle(Brushes.DarkGreen, 20, 20, 760, 150)
            e.Graphics.FillRectangle(Brushes.DarkGreen, 40, 172, 720, 380)
            e.Graphics.FillRectangle(Brushes.WhiteSmoke, 60, 450, 680, 90)

            ' The four lines make the diamond with corners at (400,220) top, (500,320) right,
            ' (400,420) bottom and (300,320) left. The second line starts at (600,220) and runs
            ' through the right corner.
            e.Graphics.DrawLine(Pens.White, 400, 220, 500, 320)
            e.Graphics.DrawLine(Pens.White, 600, 220, 400, 420)
            e.Graphics.DrawLine(Pens.White, 400, 420, 200, 220)
            e.Graphics.DrawLine(Pens.White, 300, 320, 400, 220)

            '１，２，３塁の設定
            Dim pointArray(3) As Point
            ' Each point array is an 8-pixel diamond sitting on one corner of the field:
            ' pointArray at the top (second base), pointArray2 at the right (first), pointArray3
            ' at the left (third).
            pointArray(0).Y = 236
            pointArray(0).X = 400
            pointArray(1).Y = 228
            pointArray(1).X = 408
            pointArray(2).Y = 220
            pointArray(2).X = 400
            pointArray(3).Y = 228
            pointArray(3).X = 392

            Dim pointArray2(3) As Point
            pointArray2(0).Y = 320
            pointArray2(0).X = 500
            pointArray2(1).Y = 328
            pointArray2(1).X = 492
            pointArray2(2).Y = 320
            pointArray2(2).X = 484
            pointArray2(3).Y = 312
            pointArray2(3).X = 492

            Dim pointArray3(3) As Point
            pointArray3(0).Y = 320
            pointArray3(0).X = 300
            pointArray3(1).Y = 328
            pointArray3(1).X = 308
            pointArray3(2).Y = 320
            pointArray3(2).X = 316
            pointArray3(3).Y = 312
            pointArray3(3).X = 308
            ' An empty base (value 0) is drawn as an outline; any nonzero runner value fills it
            ' white.
            If Rn1 = 0 Then
                e.Graphics.DrawPolygon(Pens.White, pointArray2)
            Else
                e.Graphics.FillPolygon(Brushes.White, pointArray2)
            End If
            If Rn2 = 0 Then
                e.Graphics.DrawPolygon(Pens.White, pointArray)
            Else
                e.Graphics.FillPolygon(Brushes.White, pointArray)
            End If
            If Rn3 = 0 Then
                e.Graphics.DrawPolygon(Pens.White, pointArray3)
            Else
                e.Graphics.FillPolygon(Brushes.White, pointArray3)
            End If


            ' Left team's scoreboard row at y 60: a 120-wide name box, twelve 30-wide inning boxes
            ' every 32 pixels from x 180, then R (50), H (50) and E (30).
            e.Graphics.FillRectangle(Brushes.Black, 50, 60, 120, 30)
            e.Graphics.FillRectangle(Brushes.Black, 180, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 212, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 244, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 276, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 308, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 340, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 372, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 404, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 436, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 468, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 500, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 532, 60, 30, 30)
            e.Graphics.FillRectangle(Brushes.Black, 564, 60, 50, 30)
            e.Graphics.FillRectangle(Brushes.Black, 640, 60, 50, 30)
            e.Graphics.FillRectangle(Brushes.Black, 695, 60, 30, 30)

            e.Graphics.FillRectangle(Brushes.Black, 50, 110, 120, 30)
            e.Graphics.FillRectangle(Brushes.Black, 180, 110, 30, 30)
            ' The same row for the right team at y 110, with box i at x 180 + 32·i; for i = 11
            ' that gives 532, the twelfth inning.
            For i As Integer = 0 To 11
                e.Graphics.FillRectangle(Brushes.Black, 180 + (30 * i) + (2 * i), 110, 30, 30)
            Next
            e.Graphics.FillRectangle(Brushes.Black, 564, 110, 50, 30)
            e.Graphics.FillRectangle(Brushes.Black, 640, 110, 50, 30)
            e.Graphics.FillRectangle(Brushes.Black, 695, 110, 30, 30)

            ' Nine lineup rows per side, 22 pixels apart from y 220, with number, name, AVG, HR
            ' and position columns. The left list starts at x 58, the right at 518.
            For i As Integer = 0 To 8
                e.Graphics.FillRectangle(Brushes.Black, 58, 220 + (22 * i), 20, 20)
                e.Graphics.FillRectangle(Brushes.Black, 80, 220 + (22 * i), 100, 20)
                e.Graphics.FillRectangle(Brushes.Black, 185, 220 + (22 * i), 40, 20)
                e.Graphics.FillRectangle(Brushes.Black, 230, 220 + (22 * i), 30, 20)
                e.Graphics.FillRectangle(Brushes.Black, 265, 220 + (22 * i), 20, 20)

                e.Graphics.FillRectangle(Brushes.Black, 518, 220 + (22 * i), 20, 20)
                e.Graphics.FillRectangle(Brushes.Black, 540, 220 + (22 * i), 100, 20)
                e.Graphics.FillRectangle(Brushes.Black, 645, 220 + (22 * i), 40, 20)
                e.Graphics.FillRectangle(Brushes.Black, 690, 220 + (22 * i), 30, 20)
                e.Graphics.FillRectangle(Brushes.Black, 725, 220 + (22 * i), 20, 20)
            Next

            'ストライクのカウント表示のセット
            For i As Integer = 0 To 1
                ' Two strike lamps at x 390 and 410. The inner loop fills the first SKidx of them,
                ' e.g. SKidx 1 fills only the lamp at 390.
                e.Graphics.DrawEllipse(Pens.Yellow, 390 + (i * 20), 285, 15, 15)
                For ii As Integer = 1 To SKidx
                    e.Graphics.FillEllipse(Brushes.Yellow, 390 + ((ii - 1) * 20), 285, 15, 15)
                Next
            Next

            'ボールのカウント表示のセット
            For i As Integer = 0 To 2
                ' Three ball lamps, filled up to BLidx. The pinned tmp_B of 3 in DoWork lights all
                ' three.
                e.Graphics.DrawEllipse(Pens.DarkOliveGreen, 390 + (i * 20), 310, 15, 15)
                For ii As Integer = 1 To BLidx
                    e.Graphics.FillEllipse(Brushes.Green, 390 + ((ii - 1) * 20), 310, 15, 15)
                Next
            Next

            'アウトのカウント表示のセット
            For i As Integer = 0 To 1
                ' Two out lamps. OTidx is 1 or 2 between outs and is set back to 0 on the third
                ' out, so a full set of three is never shown.
                e.Graphics.DrawEllipse(Pens.DarkRed, 390 + (i * 20), 335, 15, 15)
                For ii As Integer = 1 To OTidx
                    e.Graphics.FillEllipse(Brushes.Red, 390 + ((ii - 1) * 20), 335, 15, 15)
                Next
            Next

            ' Fonts are made on every paint and disposed at the end of the Try block.
            Dim font As New Font("MS UI Gothic", 14, FontStyle.Bold)
            Dim font2 As New Font("MS UI Gothic", 12, FontStyle.Bold)
            Dim font3 As New Font("MS UI Gothic", 8, FontStyle.Bold)

            ' ii here is the form field left at the tournament index by the KnData search, not one
            ' of the loop variables above.
            e.Graphics.DrawString("全国高校野球選手権予選　" & KnData(ii).KnName & "大会", font, Brushes.White, 250, 10)
            e.Graphics.DrawString("T  E  A  M", font2, Brushes.White, 70, 40)
            e.Graphics.DrawString("１", font2, Brushes.White, 185, 40)
            e.Graphics.DrawString("２", font2, Brushes.White, 219, 40)
            e.Graphics.DrawString("３", font2, Brushes.White, 250, 40)
            e.Graphics.DrawString("４", font2, Brushes.White, 282, 40)
            e.Graphics.DrawString("５", font2, Brushes.White, 314, 40)
            e.Graphics.DrawString("６", font2, Brushes.White, 348, 40)
            e.Graphics.DrawString("７", font2, Brushes.White, 379, 40)
            e.Graphics.DrawString("８", font2, Brushes.White, 411, 40)
            e.Graphics.DrawString("９", font2, Brushes.White, 444, 40)
            e.Graphics.DrawString("10", font2, Brushes.White, 471, 40)
            e.Graphics.DrawString("11", font2, Brushes.White, 503, 40)
            e.Graphics.DrawString("12", font2, Brushes.White, 535, 40)
            ' R, H and E headers over the total, hits and errors columns; hits and errors come
            ' straight from PData.
            e.Graphics.DrawString("Ｒ", font2, Brushes.White, 579, 40)
            e.Graphics.DrawString("Ｈ", font2, Brushes.White, 655, 40)
            e.Graphics.DrawString("Ｅ", font2, Brushes.White, 700, 40)
            e.Graphics.DrawString("Ｓ", font2, Brushes.White, 365, 285)
            e.Graphics.DrawString("Ｂ", font2, Brushes.White, 365, 310)
            e.Graphics.DrawString("Ｏ", font2, Brushes.White, 365, 335)

            e.Graphics.DrawString("N    A    M    E", font3, Brushes.White, 90, 210)
            e.Graphics.DrawString("A V G", font3, Brushes.White, 185, 210)
            e.Graphics.DrawString("H R", font3, Brushes.White, 235, 210)
            e.Graphics.DrawString("守", font3, Brushes.White, 268, 210)
            e.Graphics.DrawString("N    A    M    E", font3, Brushes.White, 550, 210)
            e.Graphics.DrawString("A V G", font3, Brushes.White, 645, 210)
            e.Graphics.DrawString("H R", font3, Brushes.White, 695, 210)
            e.Graphics.DrawString("守", font3, Brushes.White, 728, 210)

            Dim font5 As New Font("MS UI Gothic", 10, FontStyle.Bold)

            ' Team names in the scoreboard are drawn untrimmed, whereas the message texts call
            ' Trim on them.
            e.Graphics.DrawString(PData.FName, font2, Brushes.White, 55, 67)
            e.Graphics.DrawString(PData.SName, font2, Brushes.White, 55, 117)

            '表の時カーソルを表示
            If ATFlag = 1 Then
                ' When omoteura is nonzero the left (PData.FName) list bats and the arrow goes at
                ' x 60; otherwise it goes over the right list at x 520. DoWork pairs omoteura 0
                ' with the right lineup in the same way.
                If MainGameLog(game_idx).omoteura <> 0 Then
                    e.Graphics.DrawString("＞", font2, Brushes.White, 60, 180)
                Else
                    e.Graphics.DrawString("＞", font2, Brushes.White, 520, 180)
                End If
            End If
            e.Graphics.DrawString(PData.FName, font2, Brushes.White, 82, 180)
            e.Graphics.DrawLine(Pens.White, 82, 200, 260, 200)
            e.Graphics.DrawString(PData.SName, font2, Brushes.White, 542, 180)
            e.Graphics.DrawLine(Pens.White, 542, 200, 720, 200)

            For i As Integer = 0 To 8
                ' mae_idx is the 1-based slot of the current left batter. While it is still 0
                ' before the first batter, no row is highlighted.
                If mae_idx = i + 1 Then
                    e.Graphics.FillRectangle(Brushes.Yellow, 58, 220 + (22 * i), 20, 20)
                    e.Graphics.DrawString(i + 1, font5, Brushes.Black, 62, 222 + (22 * i))
                Else
                    e.Graphics.DrawString(i + 1, font5, Brushes.White, 62, 222 + (22 * i))
                End If

                ' The side whose team name equals SysName is listed from List2_Idx and the other
                ' from CPU_Idx. If SysName matches neither name, both lists come from CPU_Idx.
                If SysName = PData.FName Then
                    e.Graphics.DrawString(List2_Idx(i).name, font5, Brushes.White, 82, 222 + (22 * i))
                    e.Graphics.DrawString(".000", font5, Brushes.White, 187, 222 + (22 * i))
                    e.Graphics.DrawString("000", font5, Brushes.White, 232, 222 + (22 * i))
                    e.Graphics.DrawString(List2_Idx(i).DifName, font5, Brushes.White, 266, 222 + (22 * i))

                    ' The row with Dif = 1 supplies the name DoWork announces as pitching to the
                    ' other side. If several rows have Dif = 1, the last one wins.
                    If List2_Idx(i).Dif = 1 Then
                        mae_PiName = List2_Idx(i).name
                    End If

                    ' Set on every pass with the same result, so after the loop PlayerFlag says
                    ' whether the left side is the player's list.
                    PlayerFlag = 1

                Else
                    e.Graphics.DrawString(CPU_Idx(i).name, font5, Brushes.White, 82, 222 + (22 * i))
                    e.Graphics.DrawString(".000", font5, Brushes.White, 187, 222 + (22 * i))
                    e.Graphics.DrawString("000", font5, Brushes.White, 232, 222 + (22 * i))
                    e.Graphics.DrawString(CPU_Idx(i).DifName, font5, Brushes.White, 266, 222 + (22 * i))

                    If CPU_Idx(i).Dif = 1 Then
                        mae_PiName = CPU_Idx(i).name
                    End If

                    PlayerFlag = 0

                End If

                ' Same highlight for the right lineup, driven by ato_idx.
                If ato_idx = i + 1 Then
                    e.Graphics.FillRectangle(Brushes.Yellow, 518, 220 + (22 * i), 20, 20)
                    e.Graphics.DrawString(i + 1, font5, Brushes.Black, 522, 222 + (22 * i))
                Else
                    e.Graphics.DrawString(i + 1, font5, Brushes.White, 522, 222 + (22 * i))
                End If

                ' The right side uses List2_Idx only when SysName equals PData.SName; PlayerFlag
                ' is not touched here.
                If SysName = PData.SName Then
                    e.Graphics.DrawString(List2_Idx(i).name, font5, Brushes.White, 542, 222 + (22 * i))
                    e.Graphics.DrawString(".000", font5, Brushes.White, 647, 222 + (22 * i))
                    e.Graphics.DrawString("000", font5, Brushes.White, 692, 222 + (22 * i))
                    e.Graphics.DrawString(List2_Idx(i).DifName, font5, Brushes.White, 726, 222 + (22 * i))

                    ' The right side's Dif = 1 row becomes the pitcher named while the left side
                    ' bats.
                    If List2_Idx(i).Dif = 1 Then
                        ato_PiName = List2_Idx(i).name
                    End If

                Else
                    e.Graphics.DrawString(CPU_Idx(i).name, font5, Brushes.White, 542, 222 + (22 * i))
                    e.Graphics.DrawString(".000", font5, Brushes.White, 647, 222 + (22 * i))
                    e.Graphics.DrawString("000", font5, Brushes.White, 692, 222 + (22 * i))
                    e.Graphics.DrawString(CPU_Idx(i).DifName, font5, Brushes.White, 726, 222 + (22 * i))

                    If CPU_Idx(i).Dif = 1 Then
                        ato_PiName = CPU_Idx(i).name
                    End If

                End If

            Next

            'スコアボードへスコアの書き込み
            For i As Integer = 1 To UBound(SubGame_DataF.Score) - 1
                ' The loop stops at UBound − 1 because Select_MesSet grows the array to
                ' SubGame_idx + 1 and fills only slot SubGame_idx. For example, after the top of
                ' inning 2 UBound is 3, and innings 1 and 2 are drawn.
                If UBound(SubGame_DataF.Score) > i Then
                    ' Two-digit scores start 5 pixels further left so they fit the 30-wide box. A
                    ' one-digit score in inning 3 is drawn at 190 + 32·2 = 254.
                    If SubGame_DataF.Score(i) >= 10 Then
                        e.Graphics.DrawString(SubGame_DataF.Score(i), font2, Brushes.White, 185 + (30 * (i - 1)) + (2 * (i - 1)), 67)
                    Else
                        e.Graphics.DrawString(SubGame_DataF.Score(i), font2, Brushes.White, 190 + (30 * (i - 1)) + (2 * (i - 1)), 67)
                    End If
                End If
            Next

            ' Slot 0 holds the total that Select_MesSet adds to as each inning is recorded.
            e.Graphics.DrawString(SubGame_DataF.Score(0), font2, Brushes.White, 579, 67)
            e.Graphics.DrawString(PData.FHit, font2, Brushes.White, 655, 67)
            e.Graphics.DrawString(PData.FErr, font2, Brushes.White, 700, 67)

            '後攻のスコアの書き込み
            For i As Integer = 1 To UBound(SubGame_DataS.Score) - 1
                ' The right row follows the same placement rule. A stored −1 (an inning whose
                ' bottom half is not played) is drawn as × in the one-digit position.
                If UBound(SubGame_DataS.Score) > i Then
                    If SubGame_DataS.Score(i) >= 10 Then
                        If SubGame_DataS.Score(i) = -1 Then
                            e.Graphics.DrawString("×", font2, Brushes.White, 185 + (30 * (i - 1)) + (2 * (i - 1)), 117)
                        Else
                            e.Graphics.DrawString(SubGame_DataS.Score(i), font2, Brushes.White, 185 + (30 * (i - 1)) + (2 * (i - 1)), 117)
                        End If
                    Else
                        If SubGame_DataS.Score(i) = -1 Then
                            e.Graphics.DrawString("×", font2, Brushes.White, 190 + (30 * (i - 1)) + (2 * (i - 1)), 117)
                        Else
                            e.Graphics.DrawString(SubGame_DataS.Score(i), font2, Brushes.White, 190 + (30 * (i - 1)) + (2 * (i - 1)), 117)
                        End If
                    End If
                End If
            Next
            ' The right team's total, again from slot 0; a −1 inning is never added to it.
            e.Graphics.DrawString(SubGame_DataS.Score(0), font2, Brushes.White, 579, 117)
            e.Graphics.DrawString(PData.SHit, font2, Brushes.White, 655, 117)
            e.Graphics.DrawString(PData.SErr, font2, Brushes.White, 700, 117)

            '大会名称表示用idxの設定
            For ii = 0 To UBound(KnData)
                ' Repeats the search from SubGame_Load and leaves field ii at the matching entry
                ' for the title line on the next paint.
                If SysPara1 = KnData(ii).KnData1 Then
                    Exit For
                End If
            Next

            '途中経過の表示
            For i As Integer = 0 To UBound(DspMes)
                ' The six message rows are drawn 15 pixels apart from y 452, oldest at the top, as
                ' dspmes_set arranges them.
                e.Graphics.DrawString(DspMes(i), font5, Brushes.Black, 62, 452 + (i * 15))
            Next

            ' Title mode: a silver panel covers the field with both team names, and the end button
            ' stays hidden.
            If SubGame_GameFlag = 1 Then
                Dim font6 As New Font("ＭＳ 明朝", 36, FontStyle.Bold)
                e.Graphics.FillRectangle(Brushes.Silver, 100, 100, 600, 300)
                e.Graphics.DrawString(PData.FName, font6, Brushes.Black, 150, 125)
                e.Graphics.DrawString(PData.SName, font6, Brushes.Black, 450, 300)
                font6.Dispose()
                btnEnd.Visible = False
                ' These are the values DoWork starts from: log entry 1, the arrow enabled and no
                ' end pending. They are reapplied on every paint while the flag is 1.
                ATFlag = 1
                game_idx = 1
                DoEndFlag = 0

            End If

            ' Result mode, reached after DoWork sees DoEndFlag and returns.
            If SubGame_GameFlag = 2 Then
                btnEnd.Visible = True
                ' Only a strictly higher left total names the left team; a tie falls through to
                ' the second message and names the right team.
                If SubGame_DataF.Score(0) > SubGame_DataS.Score(0) Then
                    dspmes_set("試合終了！" & SubGame_DataF.Score(0) & " 対 " & SubGame_DataS.Score(0) & "で" & PData.FName.Trim & "が勝利しました。", 0)
                Else
                    dspmes_set("試合終了！" & SubGame_DataF.Score(0) & " 対 " & SubGame_DataS.Score(0) & "で" & PData.SName.Trim & "が勝利しました。", 0)
                End If
                ' Runs on the UI thread here, so this paint waits 1200 ms and raises the refresh
                ' flag again for Timer1.
                UpDateDsp(30)

            End If
            font.Dispose()
            font2.Dispose()
            font3.Dispose()
            font5.Dispose()

        Catch ex As Exception
            ' Any exception drops the rest of this paint and logs code "15".
            err_log("15")
        End Try

    End Sub

    ''' <summary>
    ''' Hands control back to the schedule screen and disposes this form.
    ''' </summary>
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click

        '短縮ゲームフラグの設定（一人カレンのスタメン選択から開始フラグ）
        ShortGameFlag = 1
        ' Timer1_Tick acts only on the value 1, so 9 triggers no further Refresh here.
        SubGame_UPFlag = 9  '再描画画面フラグ（ＣＰスコア決定後指定）
        Show_frm(3)         'スケジュール画面を表示 
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Leaves title mode and starts the playback worker.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click

        Try
            '試合結果のスキップ用フラグのセット
            SubGame_GameFlag = 0
            ' SubGame_idx is the inning slot that Select_MesSet writes into; play starts at inning
            ' 1.
            SubGame_idx = 1
            '再描画フラグのセット
            SubGame_UPFlag = 0
            GameEnd_Flag = 0
            'スタートボタンの非表示
            Timer1.Start()
            btnStart.Visible = False
            ' This synchronous paint runs before RunWorkerAsync. It stores mae_PiName, ato_PiName
            ' and PlayerFlag, which DoWork reads when it announces the first batter.
            Me.Refresh()

            ' DoWork runs on a worker thread until DoEndFlag is set or an exception occurs.
            SubGameBW.RunWorkerAsync()
        Catch ex As Exception
            err_log("16")
        End Try


    End Sub

    ''' <summary>
    ''' Loops one pitch per pass. A new log entry triggers a batter announcement; then a draw
    ''' decides between showing the logged outcome and a filler strike, ball or foul. Select_MesSet
    ''' plays out each outcome and advances game_idx for finished plate appearances.
    ''' </summary>
    Private Sub SubGameBW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SubGameBW.DoWork

        '半数再生
        Dim s As String = ""
        Dim CPName As String = ""
        Dim ln_idx As Integer
        Dim no_idx As Integer
        Dim rd_idx As Integer
        Dim rd As Random
        Dim rdNum As Integer

        Try
            rd = New Random()

            ' −1 never equals a log index, so the first pass always announces the batter for
            ' game_idx 1.
            ln_idx = -1

            Do

                ' Checked at the top of each pass, after Select_MesSet has recorded the last
                ' half-inning on the previous pass.
                If DoEndFlag = 1 Then
                    SubGame_GameFlag = 2
                    Exit Sub
                End If

                ' game_idx changes only in Select_MesSet after a finished plate appearance, so
                ' this block runs once per batter.
                If ln_idx <> game_idx Then

                    '表の攻撃の時(裏idxが所持している打順idx数が表の攻撃時に進める)
                    If MainGameLog(game_idx).omoteura = 0 Then
                        ato_idx += 1
                        ' Slot 9 wraps: incrementing gives 10, which becomes 1, and the wrap is
                        ' counted. After one full turn rd_idx is 1.
                        If ato_idx = 10 Then
                            ato_idx = 1
                            ato_cnt += 1
                        End If
                        no_idx = ato_idx
                        rd_idx = ato_cnt
                        s = mae_PiName
                        If PlayerFlag = 1 Then
                            CPName = CPU_Idx(ato_idx - 1).name
                        Else
                            CPName = List2_Idx(ato_idx - 1).name
                        End If
                    Else
                        ' The left lineup bats against ato_PiName, with names taken from List2_Idx
                        ' when the left side is the player's.
                        mae_idx += 1
                        If mae_idx = 10 Then
                            mae_idx = 1
                            mae_cnt += 1
                        End If
                        no_idx = mae_idx
                        rd_idx = mae_cnt
                        s = ato_PiName
                        If PlayerFlag = 1 Then
                            CPName = List2_Idx(mae_idx - 1).name
                        Else
                            CPName = CPU_Idx(mae_idx - 1).name
                        End If
                    End If
                    ' A new batter starts with no fouls, an empty held count and empty lamps.
                    f_cnt = 0
                    tmp_S = 0
                    tmp_B = 0
                    SKidx = 0
                    BLidx = 0
                    ln_idx = game_idx
                    ' Mode 0 clears the message box, so each batter starts a fresh set of six
                    ' lines.
                    dspmes_set("ウグイス嬢：" & no_idx & "番バッター " & CPName & "君 背番号○", 0)
                    SubGame_UPFlag = 1
                    ' UpDateDsp(50) raises the refresh flag and pauses the worker for 50 × 40 =
                    ' 2000 ms.
                    UpDateDsp(50)
                    ' rd_idx is 0 until this lineup has wrapped once, so the first time through
                    ' the order gets the introduction line.
                    If rd_idx = 0 Then
                        dspmes_set("解説者　　：今日最初の打席 " & CPName & "君ですがいったいどんなバッティングを見せてくれるのでしょうか。", 1)
                    Else
                        dspmes_set("解説者　　：今日" & rd_idx & "打席目の " & CPName & "君です。", 1)
                    End If
                    SubGame_UPFlag = 1
                    UpDateDsp(50)

                End If

                ' Values 0 to 3 (four of ten) show the logged result; 4 to 9 produce a filler
                ' pitch.
                rdNum = rd.Next(0, 10)
                '投球
                'ピッチャー投球の設定（サブ試合画面表示）
                If rdNum <= 3 Then
                    ' A 0 or 1 picks one of the wind-up lines before the result is played out.
                    rdNum = rd.Next(0, 2)
                    Select Case rdNum
                        Case 0
                            dspmes_set(s & "君大きく振りかぶって投げました！", 1)
                        Case 1
                            dspmes_set(s & "君振りかぶって投げました！", 1)
                        Case 2
                            dspmes_set(s & "君投げました！", 1)
                    End Select
                    SubGame_UPFlag = 1
                    UpDateDsp(50)
                    ' Taking the outcome text from the current log entry is what lets
                    ' Select_MesSet end the at-bat.
                    LogMes = MainGameLog(game_idx).Log
                Else
                    ' An odd draw (five of ten) gives a strike-side pitch and an even draw a
                    ' ball-side pitch.
                    rdNum = rd.Next(0, 10)
                    If rdNum Mod 2 = 1 Then
                        ' For an at-bat logged as a walk, a strike-side pitch pins strikes at 2
                        ' and is told as a foul, so the count never reaches a strikeout.
                        If MainGameLog(game_idx).Log = "フォアボール" Then
                            tmp_S = 2
                            LogMes = "ファール"
                            f_cnt += 1
                        ElseIf tmp_S = 2 Then
                            rdNum = rd.Next(0, 2)
                            Select Case rdNum
                                Case 0
                                    dspmes_set(s & "君大きく振りかぶって投げました！", 1)
                                Case 1
                                    dspmes_set(s & "君振りかぶって投げました！", 1)
                                Case 2
                                    dspmes_set(s & "君投げました！", 1)
                            End Select
                            SubGame_UPFlag = 1
                            UpDateDsp(50)
                            tmp_S = 2
                            LogMes = "ファール"
                            f_cnt += 1
                        Else
                            ' One more strike is held for the Select below to copy, e.g. SKidx 1
                            ' becomes 2.
                            tmp_S = SKidx + 1
                            LogMes = "ストライク"
                        End If
                    Else
                        ' For an at-bat logged as a strikeout, a ball-side pitch pins balls at 3
                        ' and is told as a foul, so the count never reaches a walk.
                        If MainGameLog(game_idx).Log = "三振" Then
                            tmp_B = 3
                            LogMes = "ファール"
                            f_cnt += 1
                        ElseIf tmp_B = 3 Then
                            rdNum = rd.Next(0, 2)
                            Select Case rdNum
                                Case 0
                                    dspmes_set(s & "君大きく振りかぶって投げました！", 1)
                                Case 1
                                    dspmes_set(s & "君振りかぶって投げました！", 1)
                                Case 2
                                    dspmes_set(s & "君投げました！", 1)
                            End Select
                            SubGame_UPFlag = 1
                            UpDateDsp(50)
                            LogMes = "ファール"
                            f_cnt += 1
                            tmp_B = 3
                        Else
                            ' One more ball is held, e.g. BLidx 2 becomes 3. Once tmp_B is 3, the
                            ' branch above turns later ball-side pitches into fouls.
                            LogMes = "ボール"
                            tmp_B = BLidx + 1
                        End If
                    End If
                End If

                ' Logged outcome texts go to Select_MesSet by id. A text that matches none of the
                ' cases leaves game_idx unchanged, so the same batter gets another pitch on the
                ' next pass.
                Select Case LogMes
                    'ピッチャー側のプレーの場合のメッセージのセット
                    Case "フライ"
                        Select_MesSet(1)
                    Case "三振"
                        Select_MesSet(2)
                    Case "ライナー"
                        Select_MesSet(3)
                    Case "ゴロ"
                        Select_MesSet(4)
                    Case "エラー"
                        Select_MesSet(5)
                    Case "ホームラン"
                        Select_MesSet(6)
                    Case "三塁打"
                        Select_MesSet(7)
                    Case "二塁打"
                        Select_MesSet(8)
                    Case "シングルヒット"
                        Select_MesSet(9)
                    Case "ファインプレー"
                        Select_MesSet(10)
                    Case "フォアボール"
                        Select_MesSet(14)
                    ' A strike or ball only moves the held count onto the lamps; no commentary
                    ' line is added.
                    Case "ストライク"
                        SKidx = tmp_S
                        BLidx = tmp_B
                    Case "ボール"
                        SKidx = tmp_S
                        BLidx = tmp_B
                    ' A foul plays its commentary first, then shows the count as strikes − balls,
                    ' e.g. "2 - 1".
                    Case "ファール"
                        Select_MesSet(13)
                        SKidx = tmp_S
                        BLidx = tmp_B
                        dspmes_set("カウント：" & SKidx & " - " & BLidx, 1)
                        UpDateDsp(50)
                End Select

                ' Even a silent strike or ball gets a repaint before the SetSec pause.
                SubGame_UPFlag = 1

                Threading.Thread.Sleep(SetSec)

            Loop

        Catch ex As Exception
            ' An exception ends the loop and the worker; RunWorkerCompleted then repaints once.
            err_log("17")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the repaint that the worker requested with the flag. Clearing the flag afterwards means
    ''' one Refresh per request.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If SubGame_UPFlag = 1 Then
            Me.Refresh()
            SubGame_UPFlag = 0
        End If
    End Sub

    ''' <summary>
    ''' Raised after DoWork returns, so the final paint sees SubGame_GameFlag 2 and shows the
    ''' result.
    ''' </summary>
    Private Sub SubGameBW_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles SubGameBW.RunWorkerCompleted
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Writes one line into the six-row DspMes box, which OnPaint draws top to bottom.
    ''' </summary>
    Sub dspmes_set(ByVal mes As String, ByVal para As Integer)
        Dim i As Integer
        Select Case para
            Case 0  'クリアして一番上に表示
                For i = 0 To UBound(DspMes)
                    DspMes(i) = ""
                Next
                DspMes(0) = mes
            ' Mode 1 fills the first empty row. An empty-string message leaves its row looking
            ' free, so the next message overwrites it.
            Case 1  '空いている行、なければ一番下に表示
                For i = 0 To UBound(DspMes)
                    If DspMes(i) = "" Then
                        DspMes(i) = mes
                        Exit Sub
                    End If
                Next
                ' Reached only when all six rows are full. Each row takes the next one's text, and
                ' the new line goes into row 5, e.g. the rows holding A–F become B–F plus the new
                ' line.
                For i = 0 To UBound(DspMes) - 1
                    DspMes(i) = DspMes(i + 1)
                    If DspMes(i) = "" Then
                        DspMes(i) = mes
                        Exit Sub
                    End If
                Next
                DspMes(UBound(DspMes)) = mes
        End Select
    End Sub

    ''' <summary>
    ''' Plays out one outcome id as a series of commentary lines, pausing 1200 ms after most of
    ''' them. The out ids then update the out count and, on the third out, the score arrays.
    ''' Finished plate appearances copy the runners and move to the next log entry.
    ''' </summary>
    Sub Select_MesSet(ByVal id As Integer)
        '試合のプレー時の表示メッセージパターンデータの設定
        Dim rd As New Random
        Dim rd_num As Integer
        Dim rd_num2 As Integer
        Dim PlayerNum As Integer = 0 'プレイヤー選択
        Dim PlayerP As Integer = 0
        Dim ColiMes As String = ""


        Select Case id

            '****************************************************************************
            'ヒットデータセット
            '****************************************************************************

            Case 1  'フライ
                dspmes_set("カキーン！", 1)
                UpDateDsp(30) 'ここにスイングする音を入れる(カキーン)
                dspmes_set("打ち上げてしまった！", 1)
                UpDateDsp(30)

                ' rd_num (0 to 8) picks the fielder; rd_num2 (0 to 2) picks an approach line for
                ' some of them.
                rd_num = rd.Next(0, 9)    'どのプレイヤーがヒットの場合に取るのか？
                rd_num2 = rd.Next(0, 3)    'スタートの方向

                Select Case rd_num
                    Case 0
                        dspmes_set("ピッチャーフライです。", 1)
                    Case 1
                        dspmes_set("キャッチャーフライです。", 1)
                    Case 2
                        ' Only draw 0 adds the run toward the dugout for the first and third
                        ' basemen; other draws go straight to the fly-out line.
                        Select Case rd_num2
                            Case 0
                                dspmes_set("1塁側ベンチ方向ファースト走っていって取りました。", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("ファーストフライです。", 1)
                    Case 3
                        dspmes_set("セカンドフライです。", 1)
                    Case 4
                        dspmes_set("ショートフライです。", 1)
                    Case 5
                        Select Case rd_num2
                            Case 0
                                dspmes_set("3塁側ベンチ方向サード走っていって取りました。", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("サードフライです。", 1)
                    Case 6
                        Select Case rd_num2
                            Case 0
                                dspmes_set("レフト定位置に構えた。", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("レフト前進前進！", 1)
                                UpDateDsp(30)
                                dspmes_set("追いつきました。", 1)
                                UpDateDsp(30)
                            Case 2
                                dspmes_set("打ちました！これは大きい！", 1)
                                UpDateDsp(30)
                                dspmes_set("レフトバック、レフトバック！", 1)
                                UpDateDsp(30)
                                dspmes_set("レフトランニングキャッチ！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("レフトフライです。", 1)
                    Case 7
                        Select Case rd_num2
                            Case 0
                                dspmes_set("ライト定位置に構えた。", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("ライト前進前進！", 1)
                                UpDateDsp(30)
                                dspmes_set("追いつきました。", 1)
                                UpDateDsp(30)
                            Case 2
                                dspmes_set("打ちました！これは大きい！", 1)
                                UpDateDsp(30)
                                dspmes_set("ライトバック、ライトバック！", 1)
                                UpDateDsp(30)
                                dspmes_set("ライトランニングキャッチ！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("ライトフライです。", 1)
                    Case 8
                        Select Case rd_num2
                            Case 0
                                dspmes_set("センター定位置に構えた。", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("センター前進前進！", 1)
                                UpDateDsp(30)
                                dspmes_set("追いつきました。", 1)
                                UpDateDsp(30)
                            Case 2
                                dspmes_set("打ちました！これは大きい！", 1)
                                UpDateDsp(30)
                                dspmes_set("センターバック、センターバック！", 1)
                                UpDateDsp(30)
                                dspmes_set("センターランニングキャッチ！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("センターフライです。", 1)
                End Select
                ' A shared pause after the fielder's closing line.
                UpDateDsp(30)
            Case 2  '三振
                ' rd_num picks one of the strikeout calls.
                rd_num = rd.Next(0, 4)
                Select Case rd_num
                    Case 0
                        dspmes_set("見逃し三振！！", 1)
                        UpDateDsp(30)
                    Case 1
                        dspmes_set("バッター手が出た空振り三振！！", 1)
                        UpDateDsp(30)
                    Case 2
                        dspmes_set("バットを止めた！いや振ってますストライク空振り三振！！！", 1)
                        UpDateDsp(30)
                    Case 3
                        dspmes_set("バッター手が出ない見逃し三振！！！", 1)
                        UpDateDsp(30)
                    Case 4
                        dspmes_set("タイミングが合わない空振り三振！！！", 1)
                        UpDateDsp(30)
                End Select
            Case 3  'ライナー
                dspmes_set("カキーン！", 1)
                UpDateDsp(30) 'ここにスイングする音を入れる(カキーン)

                ' Draws 0 and 1 both give the pitcher, so a pitcher liner comes out twice as often
                ' as each infielder.
                rd_num = rd.Next(0, 8)    'どのプレイヤーがヒットの場合に取るのか？
                rd_num2 = rd.Next(0, 2)    'スタートの方向

                Select Case rd_num
                    Case 0, 1
                        Select Case rd_num2
                            Case 0
                                dspmes_set("ピッチャー正面！", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("鋭い当たり！", 1)
                                UpDateDsp(30)
                                dspmes_set("ピッチャー強襲！！", 1)
                                UpDateDsp(30)
                                dspmes_set("取った！取りました！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("ピッチャーライナーです。", 1)
                    Case 2
                        Select Case rd_num2
                            Case 0
                                dspmes_set("ファースト正面！", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("鋭い当たり！", 1)
                                UpDateDsp(30)
                                dspmes_set("ファースト強襲！！", 1)
                                UpDateDsp(30)
                                dspmes_set("取った！取りました！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("ファーストライナーです。", 1)
                    Case 3
                        Select Case rd_num2
                            Case 0
                                dspmes_set("セカンド正面！", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("鋭い当たり！", 1)
                                UpDateDsp(30)
                                dspmes_set("セカンド強襲！！", 1)
                                UpDateDsp(30)
                                dspmes_set("取った！取りました！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("セカンドライナーです。", 1)
                    Case 4
                        Select Case rd_num2
                            Case 0
                                dspmes_set("ショート正面！", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("鋭い当たり！", 1)
                                UpDateDsp(30)
                                dspmes_set("ショート強襲！！", 1)
                                UpDateDsp(30)
                                dspmes_set("取った！取りました！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("ショートライナーです。", 1)
                    Case 5
                        Select Case rd_num2
                            Case 0
                                dspmes_set("サード正面！", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("鋭い当たり！", 1)
                                UpDateDsp(30)
                                dspmes_set("サード強襲！！", 1)
                                UpDateDsp(30)
                                dspmes_set("取った！取りました！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("サードライナーです。", 1)

                    ' Outfield liners have a fixed run-in sequence and do not use rd_num2.
                    Case 6
                        dspmes_set("レフト前進前進！", 1)
                        UpDateDsp(30)
                        dspmes_set("追いつきました。", 1)
                        UpDateDsp(30)
                        dspmes_set("レフトライナーです。", 1)
                    Case 7
                        dspmes_set("ライト前進前進！", 1)
                        UpDateDsp(30)
                        dspmes_set("追いつきました。", 1)
                        UpDateDsp(30)
                        dspmes_set("ライトライナーです。", 1)
                    Case 8
                        dspmes_set("センター前進前進！", 1)
                        UpDateDsp(30)
                        dspmes_set("追いつきました。", 1)
                        UpDateDsp(30)
                        dspmes_set("センターライナーです。", 1)
                End Select
                UpDateDsp(30)

            Case 4  'ゴロ
                dspmes_set("カキーン！", 1)
                UpDateDsp(30) 'ここにスイングする音を入れる(カキーン)

                ' rd_num runs from 0 to 5. The pitcher takes two of the six values and each other
                ' infielder one.
                rd_num = rd.Next(0, 6)    'どのプレイヤーがヒットの場合に取るのか？
                rd_num2 = rd.Next(0, 2)    'スタートの方向

                Select Case rd_num
                    Case 0, 1
                        Select Case rd_num2
                            Case 0
                                dspmes_set("ピッチャー正面！", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("鋭い当たり！", 1)
                                UpDateDsp(30)
                                dspmes_set("ピッチャー強襲！！", 1)
                                UpDateDsp(30)
                                dspmes_set("しかし落ち着いてさばいた！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("ピッチャーゴロです。", 1)
                    Case 2
                        Select Case rd_num2
                            Case 0
                                dspmes_set("ファースト正面！", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("鋭い当たり！", 1)
                                UpDateDsp(30)
                                dspmes_set("ファースト強襲！！", 1)
                                UpDateDsp(30)
                                dspmes_set("しかし落ち着いてさばいた！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("ファーストゴロです。", 1)
                    Case 3
                        Select Case rd_num2
                            Case 0
                                dspmes_set("セカンド正面！", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("鋭い当たり！", 1)
                                UpDateDsp(30)
                                dspmes_set("セカンド強襲！！", 1)
                                UpDateDsp(30)
                                dspmes_set("しかし落ち着いてさばいた！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("セカンドゴロです。", 1)
                    Case 4
                        Select Case rd_num2
                            Case 0
                                dspmes_set("ショート正面！", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("鋭い当たり！", 1)
                                UpDateDsp(30)
                                dspmes_set("ショート強襲！！", 1)
                                UpDateDsp(30)
                                dspmes_set("しかし落ち着いてさばいた！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("ショートゴロです。", 1)
                    Case 5
                        Select Case rd_num2
                            Case 0
                                dspmes_set("サード正面！", 1)
                                UpDateDsp(30)
                            Case 1
                                dspmes_set("鋭い当たり！", 1)
                                UpDateDsp(30)
                                dspmes_set("サード強襲！！", 1)
                                UpDateDsp(30)
                                dspmes_set("しかし落ち着いてさばいた！", 1)
                                UpDateDsp(30)
                        End Select
                        dspmes_set("サードゴロです。", 1)
                End Select
                UpDateDsp(30)
            Case 5  'エラー
                dspmes_set("カキーン！", 1)
                UpDateDsp(30) 'ここにスイングする音を入れる(カキーン)

                ' rd_num picks who misplays the ball; infield cases end with the safe call and the
                ' fielder charged.
                rd_num = rd.Next(0, 8)    'どのプレイヤーがヒットの場合に取るのか？
                rd_num2 = rd.Next(0, 2)    'スタートの方向

                Select Case rd_num
                    Case 0
                        dspmes_set("ピッチャー正面！", 1)
                        UpDateDsp(30)
                        dspmes_set("あ～っとこれをお手玉！！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファースト間に合わないセーフ！", 1)
                        UpDateDsp(30)
                        dspmes_set("記録はピッチャーのエラーとなりました！", 1)
                        UpDateDsp(30)
                    Case 1
                        dspmes_set("当たりそこないキャッチャーが取りに行く！", 1)
                        UpDateDsp(30)
                        dspmes_set("あ～っとこれをお手玉！！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファースト間に合わないセーフ！", 1)
                        UpDateDsp(30)
                        dspmes_set("記録はキャッチャーのエラーとなりました！", 1)
                        UpDateDsp(30)
                    Case 2
                        dspmes_set("ファースト正面！", 1)
                        UpDateDsp(30)
                        dspmes_set("あ～っとこれをお手玉！！", 1)
                        UpDateDsp(30)
                        dspmes_set("直接タッチに行くが間に合わないセーフ！", 1)
                        UpDateDsp(30)
                        dspmes_set("記録はファーストのエラーとなりました！", 1)
                        UpDateDsp(30)
                    Case 3
                        dspmes_set("セカンド正面！", 1)
                        UpDateDsp(30)
                        dspmes_set("あ～っとこれをお手玉！！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファースト間に合わないセーフ！", 1)
                        UpDateDsp(30)
                        dspmes_set("記録はセカンドのエラーとなりました！", 1)
                        UpDateDsp(30)
                    Case 4
                        dspmes_set("ショート正面！", 1)
                        UpDateDsp(30)
                        dspmes_set("あ～っとこれをお手玉！！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファースト間に合わないセーフ！", 1)
                        UpDateDsp(30)
                        dspmes_set("記録はショートのエラーとなりました！", 1)
                        UpDateDsp(30)
                    Case 5
                        dspmes_set("サード正面！", 1)
                        UpDateDsp(30)
                        dspmes_set("あ～っとこれをお手玉！！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファースト間に合わないセーフ！", 1)
                        UpDateDsp(30)
                        dspmes_set("記録はサードのエラーとなりました！", 1)
                        UpDateDsp(30)
                    ' Outfield errors end without their own pause and share the one after the
                    ' Select.
                    Case 6
                        dspmes_set("あ～っとレフトが落球した！", 1)
                        UpDateDsp(30)
                        dspmes_set("エラーですエラー！", 1)
                        UpDateDsp(30)
                        dspmes_set("平凡なレフトフライを落としてしまいました。", 1)
                    Case 7
                        dspmes_set("あ～っとライトが落球した！", 1)
                        UpDateDsp(30)
                        dspmes_set("エラーですエラー！", 1)
                        UpDateDsp(30)
                        dspmes_set("平凡なライトフライを落としてしまいました。", 1)
                    Case 8
                        dspmes_set("あ～っとセンターが落球した！", 1)
                        UpDateDsp(30)
                        dspmes_set("エラーですエラー！", 1)
                        UpDateDsp(30)
                        dspmes_set("平凡なセンターフライを落としてしまいました。", 1)
                End Select
                UpDateDsp(30)
            Case 6  'ホームラン
                dspmes_set("カキーン！", 1)
                UpDateDsp(30) 'ここにスイングする音を入れる(カキーン)

                ' The direction line comes first, then a second draw picks the flight call. A home
                ' run is not among the out ids, so the out section leaves the count alone.
                rd_num = rd.Next(0, 3)    'どのプレイヤーがヒットの場合に取るのか？

                Select Case rd_num
                    Case 0
                        dspmes_set("ボールはライト方向へ！", 1)
                        UpDateDsp(30)
                    Case 1
                        dspmes_set("ボールはレフト方向へ！", 1)
                        UpDateDsp(30)
                    Case 2
                        dspmes_set("ボールはセンター方向へ！", 1)
                        UpDateDsp(30)
                End Select

                rd_num = rd.Next(0, 2)    'スタートの方向

                Select Case rd_num
                    Case 0
                        dspmes_set("ぐんぐん伸びる！伸びる伸びる！文句なし入ったホ～～～～ムラン！", 1)
                        UpDateDsp(30)
                    Case 1
                        dspmes_set("打球は意外と伸びるぞ！届くか届くのか・・・・届いたホームラン！", 1)
                        UpDateDsp(30)
                    Case 2
                        dspmes_set("一直線に飛んでいった！伸びる伸びる！！そのまま入ったホ～～～～ムラン！", 1)
                        UpDateDsp(30)
                End Select
            Case 7  'ヒットフワカレ関数を考慮して作成 3塁打
                dspmes_set("カキーン！", 1)
                UpDateDsp(30) 'ここにスイングする音を入れる(カキーン)

                ' rd_num picks one of seven openings; a fixed run-out sequence follows.
                rd_num = rd.Next(0, 7)    'どのプレイヤーがヒットの場合に取るのか？

                Select Case rd_num
                    Case 0
                        dspmes_set("左中間真っ二つ！", 1)
                        UpDateDsp(30)
                    Case 1
                        dspmes_set("右中間真っ二つ", 1)
                        UpDateDsp(30)
                    Case 2
                        dspmes_set("サードジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしサードの頭上を越えて三塁線に", 1)
                        UpDateDsp(30)
                    Case 3
                        dspmes_set("ファーストジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしファーストの頭上を越えて一塁線に", 1)
                        UpDateDsp(30)
                    Case 4
                        dspmes_set("ショートジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしショートの頭上を越えて左中間に", 1)
                        UpDateDsp(30)
                    Case 5
                        dspmes_set("セカンドジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしセカンドの頭上を越えて右中間に", 1)
                        UpDateDsp(30)
                    Case 6
                        dspmes_set("鋭い当たり！", 1)
                        UpDateDsp(30)
                        dspmes_set("サード強襲！！", 1)
                        UpDateDsp(30)
                        dspmes_set("サードの横を抜けて三塁線に", 1)
                        UpDateDsp(30)
                    Case 7
                        dspmes_set("鋭い当たり！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファースト強襲！！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファーストの横を抜けて一塁線に", 1)
                        UpDateDsp(30)
                End Select
                ' The closing sequence is the same whatever the opening was.
                dspmes_set("ボールは深いところへ転がっていく！", 1)
                UpDateDsp(30)
                dspmes_set("ランナー二塁をけって三塁へ！", 1)
                UpDateDsp(30)
                dspmes_set("ボールは帰ってくるが間に合わないセーフ！", 1)
                UpDateDsp(30)
                ' The final line gets no pause of its own; DoWork then raises the refresh flag and
                ' waits SetSec.
                dspmes_set("三塁打です！！", 1)

            Case 8  'ヒットフワカレ関数を考慮して作成 2塁打
                dspmes_set("カキーン！", 1)
                UpDateDsp(30) 'ここにスイングする音を入れる(カキーン)

                rd_num = rd.Next(0, 7)    'どのプレイヤーがヒットの場合に取るのか？

                Select Case rd_num
                    Case 0
                        dspmes_set("左中間真っ二つ！", 1)
                        UpDateDsp(30)
                    Case 1
                        dspmes_set("右中間真っ二つ", 1)
                        UpDateDsp(30)
                    Case 2
                        dspmes_set("サードジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしサードの頭上を越えて三塁線に", 1)
                        UpDateDsp(30)
                    Case 3
                        dspmes_set("ファーストジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしファーストの頭上を越えて一塁線に", 1)
                        UpDateDsp(30)
                    Case 4
                        dspmes_set("ショートジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしショートの頭上を越えて左中間に", 1)
                        UpDateDsp(30)
                    Case 5
                        dspmes_set("セカンドジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしセカンドの頭上を越えて右中間に", 1)
                        UpDateDsp(30)
                    Case 6
                        dspmes_set("鋭い当たり！", 1)
                        UpDateDsp(30)
                        dspmes_set("サード強襲！！", 1)
                        UpDateDsp(30)
                        dspmes_set("サードの横を抜けて三塁線に", 1)
                        UpDateDsp(30)
                    Case 7
                        dspmes_set("鋭い当たり！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファースト強襲！！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファーストの横を抜けて一塁線に", 1)
                        UpDateDsp(30)
                End Select

                dspmes_set("ボールはフェンスに当たって返ってくる！", 1)
                UpDateDsp(30)
                dspmes_set("ランナー一塁をけって二塁へ！", 1)
                UpDateDsp(30)
                dspmes_set("ボールは帰ってくるが間に合わないセーフ！", 1)
                UpDateDsp(30)
                dspmes_set("二塁打です！！", 1)

            Case 9  'ヒットフワカレ関数を考慮して作成　シングルヒット
                dspmes_set("カキーン！", 1)
                UpDateDsp(30) 'ここにスイングする音を入れる(カキーン)

                ' Draws 0–1 and 2–3 each pick a two-value opening, and 4 to 6 one each.
                rd_num = rd.Next(0, 7)    'どのプレイヤーがヒットの場合に取るのか？

                Select Case rd_num
                    Case 0, 1
                        dspmes_set("サードジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしサードの頭上を越えて三塁線に", 1)
                        UpDateDsp(30)
                        dspmes_set("レフトがボールに追いつきライト前ヒット！", 1)
                        UpDateDsp(30)
                    Case 2, 3
                        dspmes_set("ファーストジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしファーストの頭上を越えて一塁線に", 1)
                        UpDateDsp(30)
                        dspmes_set("ライトがボールに追いつきライト前ヒット！", 1)
                        UpDateDsp(30)
                    Case 4
                        dspmes_set("ショートジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしショートの頭上を越えて左中間に", 1)
                        UpDateDsp(30)
                        dspmes_set("センターがボールに追いつきセンター前ヒット！", 1)
                        UpDateDsp(30)
                    Case 5
                        dspmes_set("セカンドジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしセカンドの頭上を越えて右中間に", 1)
                        UpDateDsp(30)
                        dspmes_set("センターがボールに追いつきセンター前ヒット！", 1)
                        UpDateDsp(30)
                    Case 6
                        dspmes_set("鋭い当たり！", 1)
                        UpDateDsp(30)
                        dspmes_set("サード強襲！！", 1)
                        UpDateDsp(30)
                        dspmes_set("サードの横を抜けて三遊間に", 1)
                        UpDateDsp(30)
                        dspmes_set("レフト前ヒット！", 1)
                        UpDateDsp(30)
                    Case 7
                        dspmes_set("鋭い当たり！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファースト強襲！！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファーストの横を抜けて一二塁間に", 1)
                        UpDateDsp(30)
                        dspmes_set("ライト前ヒット！", 1)
                        UpDateDsp(30)
                End Select
            Case 10  'エラー後ファインプレーの連続は考慮しない
                dspmes_set("カキーン！", 1)
                UpDateDsp(30) 'ここにスイングする音を入れる(カキーン)

                ' rd_num picks one of seven openings. Fine play is among the out ids, so an out is
                ' recorded afterwards.
                rd_num = rd.Next(0, 7)    'どのプレイヤーがヒットの場合に取るのか？

                Select Case rd_num
                    Case 0
                        dspmes_set("センター返し！", 1)
                        UpDateDsp(30)
                    Case 1
                        dspmes_set("三遊間抜けてレフト前ヒット！", 1)
                        UpDateDsp(30)
                    Case 2
                        dspmes_set("サードジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしサードの頭上を越えて三塁線に", 1)
                        UpDateDsp(30)
                        dspmes_set("サードジャンプ一番取った！ファインプレー！", 1)
                        UpDateDsp(30)
                    Case 3
                        dspmes_set("ファーストジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("しかしファーストの頭上を越えて一塁線に", 1)
                        UpDateDsp(30)
                        dspmes_set("ファーストジャンプ一番取った！ファインプレー！", 1)
                        UpDateDsp(30)
                    Case 4
                        dspmes_set("ショートジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("ショートジャンプ一番取った！ファインプレー！", 1)
                        UpDateDsp(30)
                    Case 5
                        dspmes_set("セカンドジャンプ！", 1)
                        UpDateDsp(30)
                        dspmes_set("セカンドジャンプ一番取った！ファインプレー！", 1)
                        UpDateDsp(30)
                    Case 6
                        dspmes_set("鋭い当たり！", 1)
                        UpDateDsp(30)
                        dspmes_set("サード強襲！！", 1)
                        UpDateDsp(30)
                        dspmes_set("サード横っ飛び！取った！ファインプレー！", 1)
                        UpDateDsp(30)
                    Case 7
                        dspmes_set("鋭い当たり！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファースト強襲！！", 1)
                        UpDateDsp(30)
                        dspmes_set("ファースト横っ飛び！取った！ファインプレー！", 1)

                End Select

            '****************************************************************************
            '打球外データセット
            '****************************************************************************
            Case 14 'フォアボール
                ' A walk adds no out but is among the ids that copy runners and move to the next
                ' log entry.
                dspmes_set("フォアボール！", 1)
                UpDateDsp(30)
            ' The pitch text is built from a side, a height and a pitch type, then followed by a
            ' strike call.
            Case 11 'ストレート（ストライク）
                rd_num = rd.Next(0, 2)
                Select Case rd_num
                    Case 0
                        ColiMes = "内角"
                    Case 1
                        ColiMes = "外角"
                    Case 2
                        ColiMes = "真ん中"
                End Select
                rd_num = rd.Next(0, 2)
                Select Case rd_num
                    Case 0
                        ColiMes = ColiMes & "高め"
                    Case 1
                        ColiMes = ColiMes & "低め"
                    Case 2
                End Select
                rd_num = rd.Next(0, 2)
                Select Case rd_num
                    Case 0
                        ColiMes = ColiMes & "ストレート！"
                    Case 1
                        ColiMes = ColiMes & "変化球！"
                End Select
                dspmes_set(ColiMes, 1)
                UpDateDsp(30)
                rd_num = rd.Next(0, 1)
                Select Case rd_num
                    Case 0
                        ColiMes = "見逃して"
                    Case 1
                        ColiMes = "空振り"
                End Select
                dspmes_set(ColiMes & "ストライク！", 1)
                UpDateDsp(30)

            ' Built like the strike text, without a height, and ended with a ball call.
            Case 12 'ボール（球）
                rd_num = rd.Next(0, 2)
                Select Case rd_num
                    Case 0
                        ColiMes = "内角"
                    Case 1
                        ColiMes = "外角"
                    Case 2
                        ColiMes = ""
                End Select
                rd_num = rd.Next(0, 2)
                Select Case rd_num
                    Case 0
                        ColiMes = ColiMes & "ストレート！"
                    Case 1
                        ColiMes = ColiMes & "変化球！"
                End Select
                dspmes_set(ColiMes, 1)
                UpDateDsp(30)

                rd_num = rd.Next(0, 2)
                Select Case rd_num
                    Case 0
                        ColiMes = "ぎりぎり外れて"
                    Case 1
                        ColiMes = "外して"
                    Case 2
                End Select
                dspmes_set(ColiMes & "ボール！", 1)
                UpDateDsp(30)
            ' f_cnt has already been incremented by DoWork for this foul.
            Case 13 'ファール
                dspmes_set("カキーン！", 1)
                UpDateDsp(30)
                rd_num = rd.Next(0, 2)
                Select Case rd_num
                    Case 0
                        ColiMes = "振り遅れて"
                    Case 1
                        ColiMes = "タイミングが合いません。"
                    Case 2
                        ColiMes = "カットして"
                End Select
                dspmes_set(ColiMes & "ファール", 1)
                UpDateDsp(30)
                ' Extra lines by foul count: 4 gives the first remark, 5 to 8 the second, and 10
                ' or more states the number, e.g. "10". Counts 1 to 3 and 9 add nothing.
                Select Case f_cnt
                    Case 4
                        dspmes_set("粘ります。", 1)
                        UpDateDsp(30)
                    Case 5 To 8
                        dspmes_set("どこまで粘れるか！", 1)
                        UpDateDsp(30)
                    Case Is > 9
                        dspmes_set("この打席これでファールが" & f_cnt & "個になります。", 1)
                        UpDateDsp(30)
                End Select

        End Select

        '*****************************************************************************
        '点棒獲得
        '*****************************************************************************
        Select Case id
            ' Out-making ids: 0 to 4 and 10 (fine play). Hits, errors, home runs, walks and fouls
            ' skip this section.
            Case 0 To 4, 10

                ' The log's Ocount is the out total after this play; 3 closes the half-inning and
                ' records one inning cell.
                If MainGameLog(game_idx).Ocount = 3 Then
                    dspmes_set("スリーアウトチェンジです。", 1)
                    UpDateDsp(30)

                    ' The out lamps clear at once, before the score is written.
                    OTidx = 0
                    ' When ShortGame.PData.SScore for this inning is −1, the bottom half is not
                    ' played. The left runs are recorded and totalled, PData.SScore is copied into
                    ' the right row without being added to the total, and the game ends.
                    If ShortGame.PData.SScore(SubGame_idx) = -1 Then
                        ReDim Preserve SubGame_DataF.Score(SubGame_idx + 1)
                        SubGame_DataF.Score(SubGame_idx) = PData.FScore(SubGame_idx)
                        SubGame_DataF.Score(0) += SubGame_DataF.Score(SubGame_idx)
                        ReDim Preserve SubGame_DataS.Score(SubGame_idx + 1)
                        SubGame_DataS.Score(SubGame_idx) = PData.SScore(SubGame_idx)

                        SubGame_UPFlag = 1
                        Threading.Thread.Sleep(SetSec)
                        DoEndFlag = 1
                        Exit Sub

                    ElseIf (UBound(PData.SScore) - 1) = SubGame_idx AndAlso PData.SScore(SubGame_idx + 1) <> -1 AndAlso MainGameLog(game_idx).omoteura = 0 Then
                        ' The last bottom half played ends the game. When the next inning's
                        ' bottom half is marked -1, its top half is still to come.
                        ReDim Preserve SubGame_DataS.Score(SubGame_idx + 1)
                        SubGame_DataS.Score(SubGame_idx) = PData.SScore(SubGame_idx)
                        SubGame_DataS.Score(0) += SubGame_DataS.Score(SubGame_idx)

                        SubGame_UPFlag = 1
                        Threading.Thread.Sleep(SetSec)
                        DoEndFlag = 1
                        Exit Sub

                    ElseIf (MainGameLog(game_idx).omoteura = 1) Then
                        ' The left team's inning is recorded only while SubGame_idx is below
                        ' UBound(PData.FScore).
                        If (SubGame_idx < UBound(PData.FScore)) Then
                            ReDim Preserve SubGame_DataF.Score(SubGame_idx + 1)
                            SubGame_DataF.Score(SubGame_idx) = PData.FScore(SubGame_idx)
                            SubGame_DataF.Score(0) += SubGame_DataF.Score(SubGame_idx)

                            SubGame_UPFlag = 1
                            Threading.Thread.Sleep(SetSec)

                        End If
                    Else
                        ' A bottom half ended before the last inning: the right runs are recorded
                        ' and totalled, then play moves to the next inning slot.
                        ReDim Preserve SubGame_DataS.Score(SubGame_idx + 1)
                        SubGame_DataS.Score(SubGame_idx) = PData.SScore(SubGame_idx)
                        SubGame_DataS.Score(0) += SubGame_DataS.Score(SubGame_idx)
                        ' Advancing only after a bottom half keeps both rows of an inning in the
                        ' same slot.
                        SubGame_idx += 1

                        SubGame_UPFlag = 1
                        Threading.Thread.Sleep(SetSec)

                    End If
                    ' Bases and held counts clear for the next half-inning. For these ids, the
                    ' runner section below then overwrites Rn1 to Rn3 from the log entry.
                    Rn1 = 0
                    Rn2 = 0
                    Rn3 = 0
                    tmp_S = 0
                    tmp_B = 0
                    UpDateDsp(30)
                Else
                    ' Fewer than three outs: the lamps show the log's out count, e.g. 2 lights
                    ' both lamps.
                    OTidx = MainGameLog(game_idx).Ocount

                    dspmes_set("これで" & OTidx & "アウト。", 1)
                    UpDateDsp(30)
                    ' The 500 ms wait is added on top of UpDateDsp's 1200 ms.
                    Threading.Thread.Sleep(500)
                    tmp_S = 0
                    tmp_B = 0
                End If
        End Select

        '***************************************************************************
        'メインゲームログから塁の番号を取得（描画の是非を決める際の処理にまわす）
        '***************************************************************************
        Select Case id
            ' Every batted-ball outcome and a walk (14) take the runners from the log and move to
            ' the next log entry, which makes DoWork announce the next batter. A foul (13) stays
            ' on the same entry.
            Case 0 To 10, 14
                ' Runs after the out section, so after a third out the bases shown come from this
                ' entry's R1 to R3, not from the zeroes set above.
                Rn1 = MainGameLog(game_idx).R1
                Rn2 = MainGameLog(game_idx).R2
                Rn3 = MainGameLog(game_idx).R3
                ' Moving to the next entry makes DoWork see ln_idx ≠ game_idx and announce a new
                ' batter.
                game_idx += 1
        End Select
    End Sub

    '*****************************************************************************
    '画面の更新
    '*****************************************************************************
    Public Sub UpDateDsp(ByVal sec As Integer)
        ' The flag is raised before the sleep so that a timer tick during the wait repaints. The
        ' pause is 40 ms per unit: 30 gives 1200 ms and 50 gives 2000 ms. Called from the worker
        ' it paces the broadcast; called from OnPaint it blocks the UI thread for the same time.
        SubGame_UPFlag = 1
        Threading.Thread.Sleep(40 * sec)
    End Sub
End Class
