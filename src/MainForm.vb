''' <summary>
''' Runs the main game screen: a row of menu buttons relabels and enables up to seven sub-buttons,
''' and clicks on Sub_B01 to Sub_B03 or Sub_B07 route by the button's current caption, so each
''' caption set in a menu handler must match a Case in OpenForm or Sub_B07_Click. MF_btn1 advances
''' the shared system date one day, runs that day's events and repaints, which redraws the Panel5
''' schedule list from the new date. Panel3, Panel4 and IvePn show event text one click at a time
''' through the shared Ivent_idx counter and drawString array. The other paint handlers draw the
''' school info panel, a six-axis radar chart and a heading.
''' </summary>
Public Class MainForm

    Private Sub MF_btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MF_btn1.Click
        Try
            ' On June 25 the day cannot advance until all nine lineup slots, List2_Idx(0) to (8),
            ' have a name; an empty name shows a prompt to set the starting lineup and leaves the
            ' date unchanged.
            If SysCls.SetSystemDate.Day = 25 And SysCls.SetSystemDate.Month = 6 Then
                For idx As Integer = 0 To 8
                    If List2_Idx(idx).name = "" Then
                        MsgBox("スタメンを設定してください。")
                        Exit Sub
                    End If
                Next
            End If
            ' The new date is stored before DayIvent.Ivent runs, so that call and the Refresh
            ' repaint, including the Panel5 schedule, both see the next day.
            SysCls.SetSystemDate = SysCls.SetSystemDate.AddDays(1)
            SysDate.Text = SysCls.SetSystemDate.ToString("yyyy年MM月dd日")
            DayIvent.Ivent(SysCls.SetSystemDate)
            Me.Refresh()

            ' Advancing the day closes any open submenu by blanking and disabling all seven
            ' sub-buttons.
            Sub_B01.Text = ""
            Sub_B02.Text = ""
            Sub_B03.Text = ""
            Sub_B04.Text = ""
            Sub_B05.Text = ""
            Sub_B06.Text = ""
            Sub_B07.Text = ""

            Sub_B01.Enabled = False
            Sub_B02.Enabled = False
            Sub_B03.Enabled = False
            Sub_B04.Enabled = False
            Sub_B05.Enabled = False
            Sub_B06.Enabled = False
            Sub_B07.Enabled = False

        Catch ex As Exception
            FrmShow.err_log("5")
        End Try
    End Sub
    '情報
    Private Sub MF_btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MF_btn2.Click
        Try

            ' These captions are the keys OpenForm matches on; changing one here means changing
            ' the matching Case there.
            Sub_B01.Text = "チーム情報"
            Sub_B02.Text = "学校情報"
            Sub_B03.Text = ""
            Sub_B04.Text = ""
            Sub_B05.Text = ""
            Sub_B06.Text = ""
            Sub_B07.Text = ""


            Sub_B01.Enabled = True
            Sub_B02.Enabled = True
            Sub_B03.Enabled = False
            Sub_B04.Enabled = False
            Sub_B05.Enabled = False
            Sub_B06.Enabled = False
            Sub_B07.Enabled = True
        Catch ex As Exception
            FrmShow.err_log("6")
        End Try

    End Sub
    '練習
    Private Sub MF_btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MF_btn3.Click
        Try
            ' All three practice captions have cases in OpenForm, and Sub_B03 is routed by
            ' Sub_B01_Click just like the first two.
            Sub_B01.Text = "基本練習設定"
            Sub_B02.Text = "選手練習設定"
            Sub_B03.Text = "スタメン設定"
            Sub_B04.Text = ""
            Sub_B05.Text = ""
            Sub_B06.Text = ""
            Sub_B07.Text = ""

            Sub_B01.Enabled = True
            Sub_B02.Enabled = True
            Sub_B03.Enabled = True
            Sub_B04.Enabled = False
            Sub_B05.Enabled = False
            Sub_B06.Enabled = False
            Sub_B07.Enabled = False
        Catch ex As Exception
            FrmShow.err_log("7")
        End Try

    End Sub
    '大会
    Private Sub MF_btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MF_btn4.Click
        Try
            ' All sub-buttons start cleared, and only the date windows below turn any back on, so
            ' outside them the tournament menu is empty.
            Sub_B01.Text = ""
            Sub_B02.Text = ""
            Sub_B03.Text = ""
            Sub_B04.Text = ""
            Sub_B05.Text = ""
            Sub_B06.Text = ""
            Sub_B07.Text = ""

            Sub_B01.Enabled = False
            Sub_B02.Enabled = False
            Sub_B03.Enabled = False
            Sub_B04.Enabled = False
            Sub_B05.Enabled = False
            Sub_B06.Enabled = False
            Sub_B07.Enabled = False

            ' The date becomes a month-day number: June 25 gives "06" & "25", and Int of "0625" is
            ' 625. Qualifier entries are offered from 625 to 901 inclusive; Aug 15 (815) passes
            ' both this test and the next.
            If Int(SysCls.SetSystemDate.Month.ToString("00") & SysCls.SetSystemDate.Day.ToString("00")) >= 625 _
            And Int(SysCls.SetSystemDate.Month.ToString("00") & SysCls.SetSystemDate.Day.ToString("00")) <= 901 Then
                Sub_B01.Enabled = True
                Sub_B02.Enabled = True
                Sub_B01.Text = "予選組合せ表"
                Sub_B02.Text = "予選結果"
            End If

            ' The Koshien bracket is offered only from Aug 1 (801) to Sep 1 (901), a sub-range of
            ' the window above.
            If Int(SysCls.SetSystemDate.Month.ToString("00") & SysCls.SetSystemDate.Day.ToString("00")) >= 801 _
            And Int(SysCls.SetSystemDate.Month.ToString("00") & SysCls.SetSystemDate.Day.ToString("00")) <= 901 Then
                Sub_B03.Enabled = True
                Sub_B03.Text = "甲子園組合せ表"
            End If


        Catch ex As Exception
            FrmShow.err_log("4")
        End Try

    End Sub
    '購入
    Private Sub MF_btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MF_btn5.Click
        Try
            Sub_B01.Text = ""
            Sub_B02.Text = ""
            Sub_B03.Text = ""
            Sub_B04.Text = ""
            Sub_B05.Text = ""
            Sub_B06.Text = ""
            Sub_B07.Text = ""

            Sub_B01.Enabled = False
            Sub_B02.Enabled = False
            Sub_B03.Enabled = False
            Sub_B04.Enabled = False
            Sub_B05.Enabled = False
            Sub_B06.Enabled = False
            Sub_B07.Enabled = False

            ' Unlike the other menu buttons, this one opens a window directly instead of filling
            ' the submenu, and hides the main form.
            FrmShow.Show_frm(5)
            Me.Hide()
        Catch ex As Exception
            FrmShow.err_log("8")
        End Try

    End Sub
    '資料室
    Private Sub MF_btn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MF_btn6.Click
        Try
            Sub_B01.Text = ""
            Sub_B02.Text = ""
            Sub_B03.Text = ""
            Sub_B04.Text = ""
            Sub_B05.Text = ""
            Sub_B06.Text = ""
            Sub_B07.Text = ""

            Sub_B01.Enabled = False
            Sub_B02.Enabled = False
            Sub_B03.Enabled = False
            Sub_B04.Enabled = False
            Sub_B05.Enabled = False
            Sub_B06.Enabled = False
            Sub_B07.Enabled = False
        Catch ex As Exception
            FrmShow.err_log("9")
        End Try

    End Sub
    'システム
    Private Sub MF_btn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MF_btn8.Click

        Try
            Sub_B01.Text = "セーブ"
            Sub_B02.Text = "ロード"
            Sub_B03.Text = "------"
            Sub_B04.Text = "------"
            Sub_B05.Text = "------"
            Sub_B06.Text = "------"
            Sub_B07.Text = "終　了"
        Catch ex As Exception
            FrmShow.err_log("10")
        End Try

    End Sub

    Private Sub Sub_B07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sub_B07.Click
        Try
            ' Sub_B07 has its own handler because its captions lead to actions rather than to
            ' OpenForm; any other caption is ignored.
            Select Case Sub_B07.Text
                Case "選手情報隠し"
                    FrmShow.Show_frm(12)
                    Exit Sub
                Case "終　了"
                    End_Event()
            End Select

        Catch ex As Exception
            FrmShow.err_log("11")
        End Try

    End Sub

    Private Sub Sub_B01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sub_B01.Click, Sub_B02.Click, Sub_B03.Click
        Try
            ' sender is late-bound to read the clicked button's caption, which OpenForm uses as
            ' its routing key.
            OpenForm(sender.Text)
        Catch ex As Exception
            FrmShow.err_log("12")
        End Try

    End Sub

    '表示画面
    Sub OpenForm(ByVal lblName As String)

        Try
            ' Cases that open a window fall through to Me.Hide at the end; the school info case
            ' and unknown captions exit first, so the main form stays visible.
            Select Case lblName
                Case "チーム情報"
                    FormPinfo_para = 1
                    FormPInfo = New PlayerInfo
                    FormPInfo.Show()
                Case "予選組合せ表"
                    ' The qualifier and Koshien cases create the same TournamentDsp and differ
                    ' only in SummerFlag, 0 here and 1 below, which is assigned before the form is
                    ' created.
                    SummerFlag = 0
                    FormTournament = New TournamentDsp
                    FormTournament.Show()
                Case "予選結果"
                    FrmShow.Show_frm(8)
                Case "甲子園組合せ表"
                    SummerFlag = 1
                    FormTournament = New TournamentDsp
                    FormTournament.Show()
                Case "基本練習設定"
                    FrmShow.Show_frm(9)
                Case "選手練習設定"
                    FrmShow.Show_frm(10)
                Case "選手詳細情報"
                    FrmShow.Show_frm(8)
                Case "スタメン設定"
                    FrmShow.Show_frm(13)
                Case "学校情報"
                    ' The school panel takes the same 700 x 400 area at (50, 80) that IvePn grows
                    ' to; clicking it hides it again.
                    ScDataDsp.Visible = True
                    FormMain.ScDataDsp.Top = 80
                    FormMain.ScDataDsp.Left = 50
                    FormMain.ScDataDsp.Width = 700
                    FormMain.ScDataDsp.Height = 400
                    Exit Sub
                Case Else
                    Exit Sub
            End Select

            Me.Hide()

        Catch ex As Exception
            FrmShow.err_log("3")
        End Try


    End Sub


    '終了処理
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the window runs the same End_Event as the exit sub-button.
        End_Event()
    End Sub

    '起動処理
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            SysDate.Text = SysCls.SetSystemDate.ToString("yyyy年MM月dd日")
            Me.Text = GameTitle
            ' Starting money and the win, loss and draw counters, both total and current, are
            ' reset on every load.
            DefMony = 50
            TotalWin = 0
            TotalLose = 0
            TotalDorw = 0
            NowWin = 0
            NowLose = 0
            NowDorw = 0
            ' Entries 1 to 55 each get a Result array of 150001 elements (indexes 0 to 150000);
            ' ReDim without Preserve discards anything already there, and entry 0 is left as it
            ' is.
            For idx As Integer = 1 To 55
                ReDim GameResult(idx).Result(150000)
            Next

            ' The school panel stays hidden until its submenu entry is chosen.
            ScDataDsp.Visible = False

            btn_ini()
            Label1.Text = SysName
            Main_Dsp()
        Catch ex As Exception
            FrmShow.err_log("4")
        End Try

    End Sub

    Sub btn_ini()

    End Sub

    Private Sub IvePn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IvePn.Click

        Dim ida As Integer

        ' IvePn is pinned at (50, 80) before growing, so it expands right and down from that
        ' corner.
        FormMain.IvePn.Top = 80
        FormMain.IvePn.Left = 50
        For ida = 0 To 25
            ' The panel grows by 28 x 16 a step, from nothing to 700 x 400. DoEvents lets it
            ' repaint between the 5 ms pauses.
            FormMain.IvePn.Width = ida * 28
            FormMain.IvePn.Height = ida * 16
            System.Threading.Thread.Sleep(5)
            Application.DoEvents()
        Next

        FormMain.IvePn.Visible = True
    End Sub


    '学校情報
    Private Sub ScDataDsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScDataDsp.Click
        ScDataDsp.Visible = False
    End Sub

    Private Sub ScDataDsp_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ScDataDsp.Paint

        Dim mFont As New System.Drawing.Font("MS UI Gothic", 18)
        Dim mFont2 As New System.Drawing.Font("MS UI Gothic", 14)
        Dim mFont3 As New System.Drawing.Font("MS UI Gothic", 10)
        Dim mFont8 As New System.Drawing.Font("MS UI Gothic", 25, FontStyle.Bold)

        ' The name is drawn first in khaki 2 px down and right, then in white on top, which gives
        ' a drop shadow.
        e.Graphics.DrawString(SysName, mFont, Brushes.DarkKhaki, 17, 17)
        e.Graphics.DrawString(SysName, mFont, Brushes.White, 15, 15)
        e.Graphics.DrawString("全国ランキング　： XXXX位", mFont3, Brushes.White, 20, 50)
        e.Graphics.DrawString("県内ランキング　： XXXX位", mFont3, Brushes.White, 20, 70)

        e.Graphics.DrawString("評価：A", mFont8, Brushes.White, 200, 50)

        e.Graphics.DrawString("○ 部員数 ○", mFont2, Brushes.White, 20, 100)
        e.Graphics.DrawString("　 ３年生　：　XX名", mFont3, Brushes.White, 20, 130)
        e.Graphics.DrawString("　 ２年生　：　XX名", mFont3, Brushes.White, 20, 150)
        e.Graphics.DrawString("　 １年生　：　XX名", mFont3, Brushes.White, 20, 170)
        e.Graphics.DrawString("　 合　計　：　XX名 / XX名", mFont3, Brushes.White, 20, 190)

        e.Graphics.DrawString("マネージャー　： " & ManeName(0) & "( 1年 )", mFont3, Brushes.White, 20, 220)

        e.Graphics.DrawString("○ 設　備 ○", mFont2, Brushes.White, 20, 240)
        ' The fonts are created on each paint and disposed here, so every repaint allocates and
        ' frees them.
        mFont.Dispose()
        mFont2.Dispose()
        mFont3.Dispose()
        mFont8.Dispose()

    End Sub

    Private Sub PictureBox2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox2.Paint

        Dim FontX As New System.Drawing.Font("MS UI Gothic", 10, FontStyle.Bold)
        Dim idx As Integer
        ' Each NowIdx is a ring number on one axis: 0 is the outer hexagon and 16 the innermost,
        ' so a larger value sits closer to the centre. NowIdx5 is the top axis, 1 top-right, 2
        ' bottom-right, 6 bottom, 4 bottom-left and 3 top-left.
        Dim NowIdx1 As Integer = 10
        Dim NowIdx2 As Integer = 5
        Dim NowIdx3 As Integer = 9
        Dim NowIdx4 As Integer = 6

        Dim NowIdx5 As Integer = 2
        Dim NowIdx6 As Integer = 6

        Dim Add1 As Integer = 0
        Dim Add2 As Integer = 0
        Dim Add3 As Integer = 0
        Dim Add4 As Integer = 0
        Dim Add5 As Integer = 0
        Dim Add6 As Integer = 0

        ' Seventeen concentric hexagons. Ring 0 has corners at (110,10), (196,60), (196,160),
        ' (110,210), (23,160) and (23,60); each step moves the top and bottom corners 6 px inward
        ' and the side corners 5 px across and 3 px up or down, so ring 16 shrinks to about x
        ' 103..116, y 105..115.
        For idx = 0 To 16

            ' From ring 8 on, each vertical coordinate is pushed 1 px away from the centre; for
            ' example, ring 10's top corner is at y = 10 + 60 - 1 = 69.
            If idx >= 8 Then
                Add1 = 1
            Else
                Add1 = 0
            End If

            Dim Ring(6) As Point

            Ring(0) = New Point(110, 10 + (idx * 6) - Add1)
            Ring(1) = New Point(196 - (idx * 5), 60 + (idx * 3) - Add1)
            Ring(2) = New Point(196 - (idx * 5), 160 - (idx * 3) + Add1)
            Ring(3) = New Point(110, 210 - (idx * 6) + Add1)
            Ring(4) = New Point(23 + (idx * 5), 160 - (idx * 3) + Add1)
            Ring(5) = New Point(23 + (idx * 5), 60 + (idx * 3) - Add1)
            ' The seventh point repeats the first so that DrawLines closes the hexagon.
            Ring(6) = New Point(110, 10 + (idx * 6) - Add1)
            e.Graphics.DrawLines(Pens.LightGray, Ring)

        Next idx

        ' Six 60-degree pies of the 200 x 200 circle centred at (110, 110) start at 90, 150, 210,
        ' 270, 330 and 30 degrees; their edges form the six spokes through the hexagon corners.
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 90, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 150, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 210, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 270, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 330, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 30, 60)

        ' Each dot repeats the ring formula for its axis, with the same 1 px shift from ring 8,
        ' and draws a 6 x 6 ellipse offset by 3 so that it is centred on the corner. NowIdx1 = 10
        ' gives centre (196 - 50, 60 + 30 - 1) = (146, 89).
        If NowIdx1 >= 8 Then
            Add1 = 1
        Else
            Add1 = 0
        End If

        e.Graphics.FillEllipse(Brushes.Red, 193 - (NowIdx1 * 5), 57 + (NowIdx1 * 3) - Add1, 6, 6)

        If NowIdx2 >= 8 Then
            Add2 = 1
        Else
            Add2 = 0
        End If

        e.Graphics.FillEllipse(Brushes.Blue, 193 - (NowIdx2 * 5), 157 - (NowIdx2 * 3) + Add2, 6, 6)

        If NowIdx3 >= 8 Then
            Add3 = 1
        Else
            Add3 = 0
        End If

        e.Graphics.FillEllipse(Brushes.DarkGray, 20 + (NowIdx3 * 5), 57 + (NowIdx3 * 3) - Add3, 6, 6)

        If NowIdx4 >= 8 Then
            Add4 = 1
        Else
            Add4 = 0
        End If

        e.Graphics.FillEllipse(Brushes.DarkGreen, 20 + (NowIdx4 * 5), 157 - (NowIdx4 * 3) + Add4, 6, 6)

        If NowIdx5 >= 8 Then
            Add5 = 1
        Else
            Add5 = 0
        End If

        e.Graphics.FillEllipse(Brushes.DarkRed, 107, 7 + (NowIdx5 * 6) - Add5, 6, 6)

        If NowIdx6 >= 8 Then
            Add6 = 1
        Else
            Add6 = 0
        End If

        e.Graphics.FillEllipse(Brushes.Green, 107, 207 - (NowIdx6 * 6) + Add6, 6, 6)

        ' The red polygon joins the six value points in the same corner order as the rings and
        ' ends on the first point again to close it.
        Dim Chart(6) As Point

        Chart(0) = New Point(110, 10 + (NowIdx5 * 6) - Add5)
        Chart(1) = New Point(196 - (NowIdx1 * 5), 60 + (NowIdx1 * 3) - Add1)
        Chart(2) = New Point(196 - (NowIdx2 * 5), 160 - (NowIdx2 * 3) + Add2)
        Chart(3) = New Point(110, 210 - (NowIdx6 * 6) + Add6)
        Chart(4) = New Point(23 + (NowIdx4 * 5), 160 - (NowIdx4 * 3) + Add4)
        Chart(5) = New Point(23 + (NowIdx3 * 5), 60 + (NowIdx3 * 3) - Add3)
        Chart(6) = New Point(110, 10 + (NowIdx5 * 6) - Add5)

        e.Graphics.DrawLines(Pens.Red, Chart)

        '文字出力
        e.Graphics.DrawString("信　頼", FontX, Brushes.Black, 75, 0)
        e.Graphics.DrawString("実　績", FontX, Brushes.Black, 165, 35)
        e.Graphics.DrawString("指導力投", FontX, Brushes.Black, 165, 175)
        e.Graphics.DrawString("名　声", FontX, Brushes.Black, 0, 35)
        e.Graphics.DrawString("指導力打", FontX, Brushes.Black, 10, 175)
        e.Graphics.DrawString("指導力守", FontX, Brushes.Black, 75, 207)
    End Sub

    ''' <summary>
    ''' Clicks on IvePn, Panel3, Panel4 and two picture boxes all step the shared Ivent_idx that
    ''' Panel3_Paint and Panel4_Paint read. When the counter reaches MaxIdx it restarts: the panel
    ''' regrows, both text panels are cleared, drawString is re-dimensioned to ten slots (0 to 9)
    ''' and loses its old text, and the counter goes back to 0, so that click leaves it at 1.
    ''' </summary>
    Private Sub Panel3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IvePn.Click, Panel4.Click, Panel3.Click, PictureBox3.Click, PictureBox4.Click
        Dim ida As Integer
        Dim bg1 As Graphics
        Dim bg2 As Graphics

        If Ivent_idx = MaxIdx Then
            Ivent_idx = 0
            Me.Refresh()
            FormMain.IvePn.Top = 80
            FormMain.IvePn.Left = 50
            For ida = 0 To 25
                FormMain.IvePn.Width = ida * 28
                FormMain.IvePn.Height = ida * 16
                System.Threading.Thread.Sleep(5)
                Application.DoEvents()

            Next
            ' CreateGraphics paints straight onto the panels outside a Paint event; both Graphics
            ' objects are disposed below.
            bg1 = Panel3.CreateGraphics
            bg2 = Panel4.CreateGraphics
            bg1.Clear(System.Drawing.Color.DarkGray)
            bg2.Clear(System.Drawing.Color.DarkGray)
            Me.Refresh()
            ReDim drawString(9)
            bg1.Dispose()
            bg2.Dispose()
            FormMain.IvePn.Visible = True
        End If

        ' Every click, including the one that wraps, advances the counter and repaints, so both
        ' text panels show the new step.
        Ivent_idx = Ivent_idx + 1
        Me.Refresh()

    End Sub

    Private Sub Panel3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

        Dim mFont As New System.Drawing.Font("MS UI Gothic", 10)

        ' Step 0 shows nothing.
        If Ivent_idx = 0 Then mFont.Dispose() : Exit Sub

        Select Case Ivent_idx
            Case 0

            ' Panel3 holds the even-indexed lines: steps 1 and 2 both show drawString(0), and
            ' steps 3 and 4 show drawString(2), so each line appears on one click and stays
            ' through the next.
            Case 1, 3, 5, 7, 9, 11
                e.Graphics.DrawString(drawString(Ivent_idx - 1), mFont, Brushes.Blue, 0, 0)
            Case Else
                e.Graphics.DrawString(drawString(Ivent_idx - 2), mFont, Brushes.Blue, 0, 0)
        End Select
        mFont.Dispose()
    End Sub

    Private Sub Panel4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint
        Dim mFont As New System.Drawing.Font("MS UI Gothic", 10)

        If Ivent_idx = 0 Then mFont.Dispose() : Exit Sub

        Select Case Ivent_idx
            Case 0, 1

            ' Panel4 holds the odd-indexed lines one step behind Panel3: step 1 shows nothing,
            ' steps 2 and 3 show drawString(1), and steps 4 and 5 show drawString(3).
            Case 3, 5, 7, 9, 11, 13, 15
                e.Graphics.DrawString(drawString(Ivent_idx - 2), mFont, Brushes.Blue, 0, 0)
            Case Else
                e.Graphics.DrawString(drawString(Ivent_idx - 1), mFont, Brushes.Blue, 0, 0)
        End Select
        mFont.Dispose()
    End Sub

    Private Sub Panel5_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel5.Paint

        e.Graphics.DrawLine(Pens.Black, 80, 0, 80, 150)
        Dim mFont As New System.Drawing.Font("MS UI Gothic", 11)
        Dim mFont2 As New System.Drawing.Font("MS UI Gothic", 11, FontStyle.Bold)

        e.Graphics.FillRectangle(Brushes.DarkSeaGreen, 0, 0, 80, 150)
        Dim idx As Integer
        Dim i1 As Integer
        Dim StartDate As String
        Dim EndDate As String

        '開始日付検索
        For idx = 0 To UBound(Schedule)
            ' Today becomes a month-day number, for example July 3 gives "7" & "03" = 703, and is
            ' compared with each iDate in turn; the first entry on or after today becomes the
            ' first row. If none matches, i1 keeps its starting value 0.
            If Int(SysCls.SetSystemDate.Month & SysCls.SetSystemDate.Day.ToString("00")) <= Schedule(idx).iDate Then
                i1 = idx
                Exit For
            End If
        Next

        For idx = 0 To 5

            ' There are six rows; once an index passes the end of Schedule, the row shows a blank
            ' date placeholder and no name.
            If UBound(Schedule) < idx Or UBound(Schedule) < i1 + idx Then
                StartDate = "--月--日"
                EndDate = ""
            Else
                ' Each 0 in the format is a digit, so 703 prints as "0 7月0 3日". In the name, the
                ' ＠＠ marker is replaced by the current year minus MainSysYear plus 1, so the first
                ' year reads 1.
                StartDate = Schedule(i1 + idx).iDate.ToString("0 0月0 0日")
                EndDate = Schedule(i1 + idx).sName.Replace("＠＠", SysCls.SetSystemDate.Year - MainSysYear + 1)
            End If

            ' Rows sit at y = 3, 25, 45, 66, 87 and 109, with dates at x = 5 in bold and names at
            ' x = 85.
            Select Case idx
                Case 0
                    e.Graphics.DrawString(StartDate, mFont2, Brushes.Blue, 5, 3)
                    e.Graphics.DrawString(EndDate, mFont, Brushes.Blue, 85, 3)
                Case 1
                    e.Graphics.DrawString(StartDate, mFont2, Brushes.Blue, 5, 25)
                    e.Graphics.DrawString(EndDate, mFont, Brushes.Blue, 85, 25)
                Case 2
                    e.Graphics.DrawString(StartDate, mFont2, Brushes.Blue, 5, 45)
                    e.Graphics.DrawString(EndDate, mFont, Brushes.Blue, 85, 45)
                Case 3
                    e.Graphics.DrawString(StartDate, mFont2, Brushes.Blue, 5, 66)
                    e.Graphics.DrawString(EndDate, mFont, Brushes.Blue, 85, 66)
                Case 4
                    e.Graphics.DrawString(StartDate, mFont2, Brushes.Blue, 5, 87)
                    e.Graphics.DrawString(EndDate, mFont, Brushes.Blue, 85, 87)
                Case 5
                    e.Graphics.DrawString(StartDate, mFont2, Brushes.Blue, 5, 109)
                    e.Graphics.DrawString(EndDate, mFont, Brushes.Blue, 85, 109)
            End Select
        Next

        ' Five separators at y = 21, 42, 63, 84 and 105 fall between the six rows.
        For idx = 0 To 4
            e.Graphics.DrawLine(Pens.Black, 0, 21 + (21 * idx), 700, 21 + (21 * idx))
        Next

    End Sub

    Private Sub MainForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim mFont As New System.Drawing.Font("MS UI Gothic", 16, FontStyle.Bold)
        ' The heading is drawn in blue 3 px down and right, then in white on top, as a shadow.
        e.Graphics.DrawString("【スケジュール】", mFont, Brushes.Blue, 183, 403)
        e.Graphics.DrawString("【スケジュール】", mFont, Brushes.White, 180, 400)


    End Sub
End Class
