''' <summary>
''' Lets the player name a team and pick a region from the tree view, then registers the team and
''' builds new game data on a BackgroundWorker. The paint handler of PB_Dsp records the selected
''' node's text in TmpTiku and sets StartFlag. Button1 later reads both of them, so registration
''' depends on that panel having been painted after the last selection. Button1 appends the team to
''' ScData, then starts BW, whose DoWork resets the season globals and calls the MakeData steps in
''' order while reporting progress. When the work completes, FrmShow shows form 3 and this form
''' hides. PB_G separately draws a fixed hexagonal radar chart.
''' </summary>
Public Class TeamSelect
    Dim SetTiku As String
    ''' <summary>
    ''' Text of the selected tree node, captured while painting PB_Dsp; it is matched as a substring
    ''' against each KnData name.
    ''' </summary>
    Dim TmpTiku As String
    ''' <summary>
    ''' Set to 1 when PB_Dsp is painted with no selection and to 0 after a level-1 node is painted;
    ''' other levels leave it unchanged.
    ''' </summary>
    Dim StartFlag As Integer
    Dim _bmp As New Bitmap(My.Resources.Graf)


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim tno As Integer
        '-----------------------------------------------
        '   チーム登録
        '-----------------------------------------------
        If TB1.Text.Trim = "" Then
            MsgBox("チーム名を入力してください。")
            Exit Sub
        End If
        ' StartFlag reflects only the most recent paint of PB_Dsp, not the current TV selection.
        If StartFlag = 1 Then
            MsgBox("地区を選択してください。")
            Exit Sub
        End If
        SysName = TB1.Text
        SysPara1 = 0
        SysPara2 = 0
        '地区IDを逆引き
        For tno = 0 To UBound(KnData)
            ' The first KnData entry whose trimmed name contains TmpTiku is taken; later matches
            ' are ignored.
            If InStr(KnData(tno).KnName.Trim, TmpTiku) <> 0 Then
                ' KnData3 counts the region's teams and is bumped before use. For example, a count
                ' of 5 becomes 6, so the new row gets ScData2 = 6 and the zero-based UserTeamID =
                ' 5.
                KnData(tno).KnData3 += 1
                '項目追加
                '所属チームの追加
                ReDim Preserve ScData(UBound(ScData) + 1)
                SysPara1 = KnData(tno).KnData1
                ScData(UBound(ScData)).ScData1 = CInt(SysPara1)
                ScData(UBound(ScData)).ScData2 = KnData(tno).KnData3
                ScData(UBound(ScData)).ScName = TB1.Text
                UserTeamID = KnData(tno).KnData3 - 1
                Exit For
            End If
        Next tno

        ' SysPara1 is still 0 here when no KnData name contained TmpTiku.
        If SysPara1 = 0 Then
            MsgBox("地区を選択してください。")
            Exit Sub
        End If
        lbl_sta.Text = "ゲームデータを作成しています・・・・・・・"
        Button1.Enabled = True
        ' Button1 is disabled right after starting the worker; RunWorkerAsync raises an exception
        ' if the worker is already busy.
        BW.RunWorkerAsync()
        Button1.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It touches only globals and MakeData, never controls; UI updates
    ''' go through ReportProgress.
    ''' </summary>
    Private Sub BW_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW.DoWork

        ' The new game always starts from this fixed date and money amount, with all win, loss and
        ' draw tallies cleared before any data is generated.
        SysCls.SetSystemDate = CDate("2008/04/01")
        SysCls.SetMoney = 50
        DefMony = 50
        TotalWin = 0
        TotalLose = 0
        TotalDorw = 0
        NowWin = 0
        NowLose = 0
        NowDorw = 0
        Call MakeData.Main_Dsp()
        ' Progress moves 25, 50, 75 and 100 after each MakeData step. The short sleeps give the UI
        ' thread a chance to show each value.
        BW.ReportProgress(25)
        System.Threading.Thread.Sleep(100)
        Call MakeData.ChrMake(2006)
        System.Threading.Thread.Sleep(100)
        BW.ReportProgress(50)
        System.Threading.Thread.Sleep(100)
        Call MakeData.ChrMake(2007)
        BW.ReportProgress(75)
        System.Threading.Thread.Sleep(100)
        Call MakeData.ChrMakeKan()
        BW.ReportProgress(100)

    End Sub

    ''' <summary>
    ''' Raised on the UI thread, so the label and bar can be set directly. At 100 the label keeps
    ''' its previous text.
    ''' </summary>
    Private Sub BW_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BW.ProgressChanged

        ' プログレスバーの値を変更する
        If e.ProgressPercentage < 100 Then
            lbl_sta.Text = "選手データを作成しています・・・・・・・"
        End If
        PB.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' The one-second sleep blocks the UI thread before switching forms. Hide, rather than Close,
    ''' keeps FormClosing, and with it MakeData.End_Event, from running here.
    ''' </summary>
    Private Sub BW_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW.RunWorkerCompleted

        System.Threading.Thread.Sleep(1000)
        Call FrmShow.Show_frm(3)
        PB.Value = 0
        Me.Hide()
    End Sub

    Private Sub TeamSelect_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call MakeData.End_Event()
    End Sub

    Private Sub TeamSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Text = GameTitle
            ' Without WorkerReportsProgress, the ReportProgress calls in DoWork would throw
            ' InvalidOperationException.
            BW.WorkerReportsProgress = True
            lbl_sta.Text = ""

            PB.Minimum = 0
            PB.Maximum = 100

            PB_G.Visible = False

            'TVで使用した簡単なデータファイルがある場合は消す
            If System.IO.Directory.Exists(DirName) Then
                System.IO.Directory.Delete(DirName, True)
                System.IO.Directory.CreateDirectory(DirName)
            Else
                System.IO.Directory.CreateDirectory(DirName)
            End If

            ' Double buffering with all painting done in WM_PAINT reduces flicker when the panels
            ' repaint.
            Me.SetStyle(ControlStyles.DoubleBuffer, True)
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            Me.SetStyle(ControlStyles.ResizeRedraw, True)

        Catch ex As Exception
            Call FrmShow.err_log("20")
        End Try

    End Sub

    Private Sub TV_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        Trace.WriteLine(TV.SelectedNode.Text)
        ' Refresh repaints GB1 and its child controls at once. TmpTiku and StartFlag change only
        ' inside PB_Dsp's paint handler.
        GB1.Refresh()
    End Sub

    Private Sub GB1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GB1.Enter

    End Sub

    Private Sub PB_Dsp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Dsp.Paint
        Try

            Dim fntL As Font = New Font("MS UI Gothic", 14, FontStyle.Bold)
            Dim fntM As Font = New Font("MS UI Gothic", 14)
            Dim fntS As Font = New Font("MS UI Gothic", 10, FontStyle.Bold)


            ' With nothing selected, the panel shows only a prompt and StartFlag = 1 blocks
            ' registration.
            If TV.SelectedNode Is Nothing Then
                e.Graphics.DrawString("地域を選択してください。", fntL, Brushes.White, 20, 20)
                StartFlag = 1
                fntL.Dispose()
                fntM.Dispose()
                fntS.Dispose()
                Exit Sub
            End If

            ' TmpTiku is overwritten for a node at any level, including level 0 and deeper nodes.
            TmpTiku = TV.SelectedNode.Text
            'タイトル
            e.Graphics.DrawString(TV.SelectedNode.Text, fntL, Brushes.White, 20, 20)

            ' Nodes at level 2 or deeper show fixed profile text and reveal the PB_G chart;
            ' StartFlag is left as it was.
            If TV.SelectedNode.Level >= 2 Then
                PB_G.Visible = True

                e.Graphics.DrawString("部員数", fntM, Brushes.White, 250, 50)
                e.Graphics.DrawString("     50名", fntM, Brushes.White, 250, 70)
                e.Graphics.DrawString("監督", fntM, Brushes.White, 250, 120)
                e.Graphics.DrawString("    名無しの権兵衛", fntM, Brushes.White, 250, 140)

                e.Graphics.DrawString("無名高校。", fntM, Brushes.White, 20, 280)
                e.Graphics.DrawString("投打にこれといった特徴なし。", fntM, Brushes.White, 20, 300)
                e.Graphics.DrawString("走力守備力にこれといった特徴なし。", fntM, Brushes.White, 20, 320)
                e.Graphics.DrawString("選手層はかなり薄い。", fntM, Brushes.White, 20, 340)
            ElseIf TV.SelectedNode.Level = 1 Then
                Dim n As Integer
                Dim kid As Integer
                Dim k As Integer
                Dim no As Integer
                Dim Wtiku(6) As String
                Dim FramePen As System.Drawing.Pen
                PB_G.Visible = False

                '地区選択
                For k = 0 To UBound(KnData)
                    If InStr(KnData(k).KnName.Trim, TmpTiku) <> 0 Then
                        kid = KnData(k).KnData1
                        Exit For
                    End If
                Next k

                ' Wtiku is filled from index 1. It takes up to six ScData names with ScData1 =
                ' kid, in array order, and stops at the sixth.
                n = 0
                For no = 0 To UBound(ScData)
                    If ScData(no).ScData1 = kid Then
                        n += 1
                        Wtiku(n) = ScData(no).ScName.Trim
                        If n = 6 Then
                            Exit For
                        End If
                    End If
                Next no

                FramePen = New Pen(Drawing.Color.White, 3)
                FramePen.LineJoin = Drawing2D.LineJoin.Bevel
                e.Graphics.DrawRectangle(FramePen, New Rectangle(20, 150, 330, 200))
                FramePen.Dispose()
                e.Graphics.FillRectangle(Brushes.White, 30, 140, 80, 20)
                e.Graphics.DrawString("注目高校", fntS, Brushes.Red, 40, 143)

                ' The names are laid out as two columns of three, at x = 40 and x = 200 and y =
                ' 180, 230 and 280.
                e.Graphics.DrawString(Wtiku(1), fntM, Brushes.White, 40, 180)
                e.Graphics.DrawString(Wtiku(2), fntM, Brushes.White, 40, 230)
                e.Graphics.DrawString(Wtiku(3), fntM, Brushes.White, 40, 280)
                e.Graphics.DrawString(Wtiku(4), fntM, Brushes.White, 200, 180)
                e.Graphics.DrawString(Wtiku(5), fntM, Brushes.White, 200, 230)
                e.Graphics.DrawString(Wtiku(6), fntM, Brushes.White, 200, 280)

                ' k still holds the index found by the lookup loop, so this shows that region's
                ' KnData3 team count.
                e.Graphics.DrawString("参加校数： " & KnData(k).KnData3 & "校", fntM, Brushes.White, 200, 20)
                e.Graphics.DrawString("地区大会出場　難度：     A", fntM, Brushes.White, 30, 70)
                e.Graphics.DrawString("全国大会出場　難度：     C", fntM, Brushes.White, 30, 100)
                StartFlag = 0
            End If
            fntL.Dispose()
            fntM.Dispose()
            fntS.Dispose()

        Catch ex As Exception
            Call FrmShow.err_log("21")
        End Try
    End Sub

    Private Sub PB_Dsp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_Dsp.Click

    End Sub

    ''' <summary>
    ''' Draws six axis labels, six rows of 17 dots running from the outer vertices toward the centre
    ''' near (110,110), and 17 nested hexagons.
    ''' </summary>
    Private Sub PB_G_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_G.Paint
        Dim fntS As Font = New Font("MS UI Gothic", 10, FontStyle.Bold)

        e.Graphics.DrawString("打力", fntS, Brushes.Black, 120, 0)
        e.Graphics.DrawString("投手力", fntS, Brushes.Black, 175, 35)
        e.Graphics.DrawString("守備力", fntS, Brushes.Black, 175, 175)
        e.Graphics.DrawString("走力", fntS, Brushes.Black, 0, 35)
        e.Graphics.DrawString("肩", fntS, Brushes.Black, 0, 175)
        e.Graphics.DrawString("学力", fntS, Brushes.Black, 65, 200)

        ' For i ≥ 8, H shifts each point by one pixel. For example, i = 0 puts a dot at (193,57)
        ' and i = 16 puts one at (113,104).
        For i = 0 To 16
            Dim H As Integer
            If i <= 7 Then
                H = 0
            Else
                H = 1
            End If
            e.Graphics.FillEllipse(Brushes.Red, 193 - (i * 5), 57 + (i * 3) - (H), 6, 6)
        Next

        For i = 0 To 16
            Dim H As Integer
            If i <= 7 Then
                H = 0
            Else
                H = 1
            End If
            e.Graphics.FillEllipse(Brushes.Blue, 193 - (i * 5), 157 - (i * 3) + H, 6, 6)
        Next

        For i = 0 To 16
            Dim H As Integer
            If i <= 7 Then
                H = 0
            Else
                H = 1
            End If
            e.Graphics.FillEllipse(Brushes.DarkGray, (20 + (i * 5)), 57 + (i * 3) - (H), 6, 6)
        Next
        For i = 0 To 16
            Dim H As Integer
            If i <= 7 Then
                H = 0
            Else
                H = 1
            End If
            e.Graphics.FillEllipse(Brushes.DarkGreen, 20 + (i * 5), 157 - (i * 3) + (H), 6, 6)
        Next

        For i = 0 To 16
            Dim H As Integer
            If i <= 7 Then
                H = 0
            Else
                H = 1
            End If
            e.Graphics.FillEllipse(Brushes.DarkRed, 107, (7 + (i * 6)) - (H), 6, 6)
        Next
        For i = 0 To 16
            Dim H As Integer
            If i <= 7 Then
                H = 0
            Else
                H = 1
            End If
            e.Graphics.FillEllipse(Brushes.Green, 107, (207 - (i * 6)) + (H), 6, 6)
        Next


        ' Each hexagon links the i-th position on all six axes, offset by 3 px to hit the centre
        ' of each 6 px dot. When i = 0, the outer ring runs (110,10), (196,60), (196,160),
        ' (110,210), (23,160), (23,60).
        For i = 0 To 16
            Dim H As Integer
            If i <= 7 Then
                H = 0
            Else
                H = 1
            End If
            Dim pts(6) As Point
            pts(0) = New Point(110, (10 + (i * 6)) - (H))
            pts(1) = New Point(196 - (i * 5), (60 + (i * 3)) - H)
            pts(2) = New Point(196 - (i * 5), (160 - (i * 3)) + H)
            pts(3) = New Point(110, (210 - (i * 6)) + H)
            pts(4) = New Point(23 + (i * 5), (160 - (i * 3)) + H)
            pts(5) = New Point(23 + (i * 5), (60 + (i * 3)) - H)
            ' Repeating the first point closes the outline, because DrawLines does not join the
            ' last point to the first.
            pts(6) = New Point(110, (10 + (i * 6)) - (H))

            e.Graphics.DrawLines(Pens.Black, pts)


        Next
        fntS.Dispose()
    End Sub
End Class
