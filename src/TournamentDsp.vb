''' <summary>
''' Draws a knockout bracket for the prefectural contest chosen in CB or, when SummerFlag is 1, for
''' the national stage. The regional path starts in TournamentDsp_Load or Button1_Click. Each
''' gathers the ScData rows for one region code into ToScData and copies that region's slice of
''' SummerGameMake into Tournamentidx. PB_Dsp_Paint then uses SetData and SetData2 to split the
''' schools into groups and place them in the order Tournamentidx gives. In national mode,
''' PB_Dsp2_Paint and PB_Dsp3_Paint read Summer_GameResult and tmp_GameResult, and TnBtn_Click
''' switches which of the two picture boxes is shown. The Load handler must run first, because the
''' paint handlers depend on the arrays it fills.
''' </summary>
Public Class TournamentDsp
    ''' <summary>
    ''' Number of schools in the selected region minus one (KnData3 - 1). PB_Dsp_Paint adds the 1
    ''' back before choosing how many groups to draw.
    ''' </summary>
    Dim SetData As Integer = 5
    ''' <summary>
    ''' Region code (KnData1) of the selected entry. It is matched against ScData1 when schools are
    ''' gathered, and against KnData1 to find the title in PB_Dsp_Paint.
    ''' </summary>
    Dim SetData2 As Integer = 5
    ''' <summary>
    ''' Bracket order: each byte is an index into ToScData, and PB_Dsp_Paint reads the bytes one
    ''' after another to decide which school goes in each row.
    ''' </summary>
    Dim Tournamentidx() As Byte
    Dim bitmap As Image



    ''' <summary>
    ''' Returns to the main form and tears this one down.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        FormMain.Show()
        ' Tm is stopped before Dispose so the timer is not left running once the form is gone.
        Tm.Stop()
        Me.Dispose()


    End Sub

    ''' <summary>
    ''' Rebuilds ToScData and Tournamentidx for the region now chosen in CB, resizes the drawing
    ''' area, and repaints. This repeats the regional half of TournamentDsp_Load for a user-picked
    ''' region instead of SysPara1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim y As Integer = 0
        Try


            ' CB items were added in KnData order, so the combo index is also the KnData index.
            SetData = KnData(CB.SelectedIndex).KnData3 - 1
            SetData2 = KnData(CB.SelectedIndex).KnData1

            Me.AutoScroll = True
            Me.AutoScrollMargin = New Size(10, 10)
            Me.AutoScrollMinSize = New Size(600, 1000)

            ' Shrinks ToScData to its first slot. The gathering loop below overwrites that slot
            ' with its first match and grows the array one slot per further match.
            ReDim Preserve ToScData(0)

            ' Selects the last KnData entry whose code equals SetData2. When codes are unique,
            ' this is the entry already selected.
            For i As Integer = 0 To UBound(KnData)

                If KnData(i).KnData1 = SetData2 Then
                    CB.SelectedIndex = i
                End If

            Next
            ' Copies every ScData row of this region into ToScData, keeping ScData order, and
            ' leaves y as the count. For example, three matching rows fill ToScData(0) to
            ' ToScData(2) and leave y at 3.
            For i As Integer = 0 To UBound(ScData)
                If ScData(i).ScData1 = SetData2 Then
                    ' ReDim Preserve grows the array by one and keeps the rows already copied.
                    ReDim Preserve ToScData(y)
                    ToScData(y) = ScData(i)
                    y += 1
                End If
            Next

            ' Tournamentidx gets y + 1 slots, but only the first y are copied, starting at 300
            ' times the region code. For code 2 and 40 schools, bytes 600 to 639 fill slots 0 to
            ' 39, and slot 40 stays 0.
            ReDim Tournamentidx(y)
            Array.Copy(SummerGameMake, 300 * KnData(CB.SelectedIndex).KnData1, Tournamentidx, 0, UBound(Tournamentidx))


            ' 13 pixels per school and 100 for the title above the first row, so 40 schools give
            ' a 620-pixel-high picture. The longer of the two columns of 20-pixel rows holds at
            ' most two schools more than half, so its last box still fits: 22 schools give 386
            ' pixels for a lowest box that ends at 296.
            PB_Dsp.Size = New Size(700, 100 + y * 13)
            ' Replaces the 600 by 1000 minimum set above, so the form's scroll minimum ends up at
            ' 0 by 100.
            Me.AutoScrollMinSize = New Size(0, 100)

            ' Forces a repaint so PB_Dsp_Paint redraws with the new SetData, ToScData and
            ' Tournamentidx.
            Me.Refresh()

        Catch ex As Exception
            ' Any failure above ends here with the data only partly rebuilt. One example is
            ' CB.SelectedIndex being -1, which makes the KnData lookup go out of range.
            err_log("25")
        End Try
    End Sub

    ''' <summary>
    ''' Hands form closing to End_Event.
    ''' </summary>
    Private Sub TournamentDsp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End_Event()

    End Sub

    ''' <summary>
    ''' Prepares the form for one of two modes, chosen by SummerFlag. In regional mode it fills CB,
    ''' picks the region that matches SysPara1, and loads that region's bracket data. In national
    ''' mode it shows the bracket picture box and the toggle button instead.
    ''' </summary>
    Private Sub TournamentDsp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim y As Integer = 0

        Try

            Me.Text = GameTitle

            ' Double buffering with user painting and all painting in WM_PAINT reduces flicker
            ' when the bracket boxes are redrawn.
            Me.SetStyle(ControlStyles.DoubleBuffer, True)
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)

            Me.DoubleBuffered = True


            ' Tm ticks every 10 ms, but Tm_Tick does nothing, so the ticks have no effect on what
            ' is drawn.
            Tm.Interval = 10
            Tm.Start()

            ' Clearing first keeps the combo box items in step with KnData indexes, which
            ' Button1_Click relies on.
            CB.Items.Clear()

            ' Any SummerFlag other than 1 means regional mode, where only PB_Dsp is used and the
            ' two national picture boxes stay hidden.
            If SummerFlag <> 1 Then
                PB_Dsp2.Visible = False
                PB_DSP3.Visible = False
                For i As Integer = 0 To UBound(KnData)
                    ' One item per KnData entry in the same order, with "大会" appended to the
                    ' trimmed name.
                    CB.Items.Add(KnData(i).KnName.Trim & "大会")

                    ' If more than one entry has the code SysPara1, each match redims the arrays
                    ' again and the last one wins.
                    If KnData(i).KnData1 = SysPara1 Then
                        CB.SelectedIndex = i
                        ' KnData3 + 1 elements, so the copy below fills one per school.
                        ReDim Tournamentidx(KnData(i).KnData3)
                        Array.Copy(SummerGameMake, 300 * KnData(i).KnData1, Tournamentidx, 0, UBound(Tournamentidx))

                        ' ToScData gets exactly KnData3 slots. The loop below fills them without
                        ' growing the array, so it assumes no more than KnData3 ScData rows carry
                        ' this code. An extra row would go out of range and end in the catch.
                        ReDim ToScData(KnData(i).KnData3 - 1)

                    End If
                Next

                ' If no entry matched SysPara1, SelectedIndex is still -1, this indexing fails,
                ' and the catch ends the load.
                SetData = KnData(CB.SelectedIndex).KnData3 - 1
                SetData2 = KnData(CB.SelectedIndex).KnData1

                ' Gathers this region's schools in ScData order. y ends as the count used for the
                ' picture height.
                For i As Integer = 0 To UBound(ScData)
                    If ScData(i).ScData1 = SysPara1 Then
                        ToScData(y) = ScData(i)
                        y += 1
                    End If
                Next

                ' Same height rule as Button1_Click: 100 pixels and 13 per school.
                PB_Dsp.Size = New Size(700, 100 + y * 13)
                ' Overrides any scroll minimum set earlier, as in Button1_Click.
                Me.AutoScrollMinSize = New Size(0, 100)

                ' The best-eight toggle only applies to the national view.
                TnBtn.Visible = False
            Else
                ' National mode shows the third-round view (PB_Dsp2) first. TnBtn then switches
                ' between it and the best-eight view.
                TnBtn.Visible = True
                PB_Dsp2.Visible = True
                PB_DSP3.Visible = False

                ' Fifty slots, with 49 bytes copied from the fixed offset 17700 and the last slot
                ' left 0.
                ReDim Tournamentidx(49)
                Array.Copy(SummerGameMake, 17700, Tournamentidx, 0, UBound(Tournamentidx))
                ' ToScData is sized to 50 empty slots here and is not filled in this branch.
                ReDim ToScData(49)
            End If

        Catch ex As Exception
            ' A failure anywhere in the load ends here, leaving later steps such as the button
            ' visibility unset.
            err_log("24")
        End Try
    End Sub

    ''' <summary>
    ''' Intentionally empty, so starting or stopping Tm changes nothing on screen.
    ''' </summary>
    Private Sub Tm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tm.Tick
    End Sub


    ''' <summary>
    ''' Also handles MyBase.Load, so it runs as well as TournamentDsp_Load on the same event.
    ''' ResizeRedraw makes the whole form repaint when it is resized.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        'ダブルバッファリングを有効にする
        Me.DoubleBuffered = True
    End Sub
    Private Sub TournamentDsp_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll
    End Sub

    Private Sub PB_Dsp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_Dsp.Click
    End Sub

    ''' <summary>
    ''' Draws the national third-round bracket as 49 boxes. The left column holds
    ''' Summer_GameResult.Team2(1 to 15) and then Team1(1 to 10); the right column holds Team1(11 to
    ''' 34). Each row is 20 pixels high. Region names are looked up by Tiku in KnData, and school
    ''' names by region code and team number in ScData. Winners already known come from
    ''' tmp_GameResult.Team4: they are highlighted in sky blue and written into the pink next-round
    ''' boxes.
    ''' </summary>
    Private Sub PB_Dsp2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Dsp2.Paint
        ' Next tmp_GameResult.Team4 entry for a pink winner box. It is shared by all three loops:
        ' the first takes entries 1 to 4, the second takes 5, and the third takes 6 to 8.
        Dim MoveCnt As Integer = 0
        Dim TeamCode As Integer
        Dim startX As Integer = 180
        Dim startY As Integer = 180
        ' Fonts are created on every paint and disposed at the end of this method.
        Dim ft As System.Drawing.Font = New System.Drawing.Font("MS UI Gothic", 14, FontStyle.Bold)
        Dim ft2 As System.Drawing.Font = New System.Drawing.Font("MS UI Gothic", 10)

        Dim r As Integer
        Dim z As Integer
        Dim WinPos As Integer

        e.Graphics.DrawString("全国高校野球選手権　全国大会", ft, Brushes.White, 25, 45)

        ' Cursor into tmp_GameResult.Team4 for sky-blue highlights. It only advances when the
        ' current row matches Team4(z), so highlighting works when Team4 lists winners in the same
        ' order as the rows are drawn.
        z = 1
        ' First block: rows 1 to 15 at y = 80 + (i - 1) * 20. Row 1 is at 80 and row 15 at 360.
        For i As Integer = 1 To 15

            e.Graphics.FillRectangle(Brushes.White, 60, 80 + (i - 1) * 20, 130, 15)
            ' Writes the region name left of the box. If no region matches, TeamCode keeps its
            ' value from the previous row.
            For j As Integer = 0 To UBound(KnData)
                If KnData(j).KnData1 = Summer_GameResult.Team2(i).Tiku Then
                    e.Graphics.DrawString(KnData(j).KnName, ft2, Brushes.White, 0, (i - 1) * 20 + 81)
                    TeamCode = j
                    Exit For
                End If
            Next

            ' A school matches on both the region code and the team number within that region.
            For j As Integer = 0 To UBound(ScData)
                If ScData(j).ScData1 = KnData(TeamCode).KnData1 And ScData(j).ScData2 = Summer_GameResult.Team2(i).Team Then
                    e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 65, (i - 1) * 20 + 81)

                    ' The box is refilled in sky blue and the name redrawn on top, because the
                    ' white fill above already covered it.
                    If tmp_GameResult.Team4(z).Team = Summer_GameResult.Team2(i).Team And tmp_GameResult.Team4(z).Tiku = Summer_GameResult.Team2(i).Tiku Then
                        e.Graphics.FillRectangle(Brushes.SkyBlue, 60, 80 + (i - 1) * 20, 130, 15)
                        e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 65, (i - 1) * 20 + 81)
                        z = z + 1
                    End If
                    Exit For
                End If
            Next

            ' Row 15 only gets its stub line and leaves the loop before the pair lines. The second
            ' block later joins it from below.
            If i <> 15 Then
                e.Graphics.DrawLine(Pens.White, 200, 87 + (i - 1) * 20, 240, 87 + (i - 1) * 20)
            Else
                e.Graphics.DrawLine(Pens.White, 200, 87 + (i - 1) * 20, 240, 87 + (i - 1) * 20)
                Exit For
            End If

            ' Odd rows draw the vertical at x = 240 down to the next row, joining rows 1 and 2, 3
            ' and 4, and so on.
            If i Mod 2 = 1 Then
                e.Graphics.DrawLine(Pens.White, 240, 87 + (i - 1) * 20, 240, 87 + (i) * 20)
            End If

            e.Graphics.DrawLine(Pens.White, 200, 87 + (i) * 20, 240, 87 + (i) * 20)

            ' Rows 1, 5, 9 and 13 each start a group of four. A bracket at x = 240 to 260 joins
            ' the two pairs, and a stub runs to a pink box at x = 280. For i = 1, the bracket
            ' spans y = 97 to 137 and the box starts at y = 110.
            If i Mod 4 = 1 Then
                e.Graphics.DrawLine(Pens.White, 240, 77 + (i + 2) * 20, 260, 77 + (i + 2) * 20)
                e.Graphics.DrawLine(Pens.White, 260, 77 + (i + 2) * 20, 260, 77 + i * 20)
                e.Graphics.DrawLine(Pens.White, 240, 77 + i * 20, 260, 77 + i * 20)
                e.Graphics.DrawLine(Pens.White, 260, 97 + i * 20, 280, 97 + i * 20)
                e.Graphics.FillRectangle(Brushes.LightPink, 280, 90 + i * 20, 130, 15)

                MoveCnt += 1
                ' A team number of 0 means no winner has been decided yet, so the pink box is left
                ' empty.
                If tmp_GameResult.Team4(MoveCnt).Team <> 0 Then
                    For j As Integer = 0 To UBound(KnData)
                        If KnData(j).KnData1 = tmp_GameResult.Team4(MoveCnt).Tiku Then
                            ' The region label sits 15 pixels above the pink box: (i - 1) * 20 +
                            ' 95 equals 75 + i * 20, and the box starts at 90 + i * 20.
                            e.Graphics.DrawString(KnData(j).KnName, ft2, Brushes.White, 270, (i - 1) * 20 + 95)
                            TeamCode = j
                            Exit For
                        End If
                    Next

                    For j As Integer = 0 To UBound(ScData)
                        If ScData(j).ScData1 = KnData(TeamCode).KnData1 And ScData(j).ScData2 = tmp_GameResult.Team4(MoveCnt).Team Then
                            e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 285, 90 + i * 20)
                            Exit For
                        End If
                    Next
                End If


            End If
        Next

        ' Second block: Team1(1 to 10) drawn as rows 16 to 25, continuing below the first block in
        ' the same column.
        For i As Integer = 1 To 10

            r = i + 15
            ' These boxes are 16 pixels high, one more than in the first block, and the sky-blue
            ' fill below matches that.
            e.Graphics.FillRectangle(Brushes.White, 60, 80 + (r - 1) * 20, 130, 16)

            For j As Integer = 0 To UBound(KnData)
                If KnData(j).KnData1 = Summer_GameResult.Team1(i).Tiku Then
                    e.Graphics.DrawString(KnData(j).KnName, ft2, Brushes.White, 0, (r - 1) * 20 + 81)
                    TeamCode = j
                    Exit For
                End If
            Next

            For j As Integer = 0 To UBound(ScData)
                If ScData(j).ScData1 = KnData(TeamCode).KnData1 And ScData(j).ScData2 = Summer_GameResult.Team1(i).Team Then
                    e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 65, (r - 1) * 20 + 81)

                    ' Same highlight rule as the first block, using the shared z cursor.
                    If tmp_GameResult.Team4(z).Team = Summer_GameResult.Team1(i).Team And tmp_GameResult.Team4(z).Tiku = Summer_GameResult.Team1(i).Tiku Then
                        e.Graphics.FillRectangle(Brushes.SkyBlue, 60, 80 + (r - 1) * 20, 130, 16)
                        e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 65, (r - 1) * 20 + 81)
                        z = z + 1
                    End If
                    Exit For
                End If
            Next

            ' The last row, 25, gets no connector lines.
            If i = 10 Then
                Exit For
            End If

            ' Stubs here are 20 pixels long and end at x = 220, so the pair verticals sit further
            ' left than in the first block.
            e.Graphics.DrawLine(Pens.White, 200, 87 + (r - 1) * 20, 220, 87 + (r - 1) * 20)
            If i Mod 2 = 1 Then
                e.Graphics.DrawLine(Pens.White, 220, 87 + (r - 1) * 20, 220, 87 + r * 20)
            End If
            e.Graphics.DrawLine(Pens.White, 200, 87 + r * 20, 220, 87 + r * 20)

            ' For i = 1, 5 and 9, the lines at x = 220 to 240 join the next groups. For i = 1 (row
            ' 16), the top end uses the 87-based y of row 15's stub, which is 87 + 14 * 20 = 367,
            ' so the row left over from the first block joins the pair 16 and 17.
            If i Mod 4 = 1 Then
                If i = 1 Then
                    e.Graphics.DrawLine(Pens.White, 220, 87 + (r - 2) * 20, 240, 87 + (r - 2) * 20)
                    e.Graphics.DrawLine(Pens.White, 240, 87 + (r - 2) * 20, 240, 77 + r * 20)
                Else
                    e.Graphics.DrawLine(Pens.White, 220, 77 + (r - 2) * 20, 240, 77 + (r - 2) * 20)
                    e.Graphics.DrawLine(Pens.White, 240, 77 + (r - 2) * 20, 240, 77 + r * 20)
                End If
                e.Graphics.DrawLine(Pens.White, 220, 77 + r * 20, 240, 77 + r * 20)
            End If

            ' Within 1 to 10, only i = 1 passes this test. It draws the bracket for rows 18 to 22
            ' and a pink box at y = 90 + 20 * 20 = 490, filled from Team4(5).
            If i Mod 16 = 1 Then
                e.Graphics.DrawLine(Pens.White, 240, 97 + (r + 6) * 20, 260, 97 + (r + 6) * 20)
                e.Graphics.DrawLine(Pens.White, 260, 97 + (r + 6) * 20, 260, 97 + (r + 2) * 20)
                e.Graphics.DrawLine(Pens.White, 240, 97 + (r + 2) * 20, 260, 97 + (r + 2) * 20)
                e.Graphics.DrawLine(Pens.White, 260, 97 + (r + 4) * 20, 280, 97 + (r + 4) * 20)
                e.Graphics.FillRectangle(Brushes.LightPink, 280, 90 + (r + 4) * 20, 130, 15)

                MoveCnt += 1
                If tmp_GameResult.Team4(MoveCnt).Team <> 0 Then
                    For j As Integer = 0 To UBound(KnData)
                        If KnData(j).KnData1 = tmp_GameResult.Team4(MoveCnt).Tiku Then
                            e.Graphics.DrawString(KnData(j).KnName, ft2, Brushes.White, 270, 95 + (r + 3) * 20)
                            TeamCode = j
                            Exit For
                        End If
                    Next

                    For j As Integer = 0 To UBound(ScData)
                        If ScData(j).ScData1 = KnData(TeamCode).KnData1 And ScData(j).ScData2 = tmp_GameResult.Team4(MoveCnt).Team Then
                            e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 285, 90 + (r + 4) * 20)
                            Exit For
                        End If
                    Next
                End If
            End If
        Next

        ' Right column: Team1(11 to 34) at r = 0 to 23. Boxes are at x = 520, region names at x =
        ' 660 to the right, and connectors run leftward from x = 510.
        For i As Integer = 11 To 34
            r = i - 11

            ' Box height is 16 pixels, matching the second block.
            e.Graphics.FillRectangle(Brushes.White, 520, 80 + r * 20, 130, 16)

            For j As Integer = 0 To UBound(KnData)
                If KnData(j).KnData1 = Summer_GameResult.Team1(i).Tiku Then
                    e.Graphics.DrawString(KnData(j).KnName, ft2, Brushes.White, 660, (r) * 20 + 81)
                    TeamCode = j
                    Exit For
                End If
            Next

            For j As Integer = 0 To UBound(ScData)
                If ScData(j).ScData1 = KnData(TeamCode).KnData1 And ScData(j).ScData2 = Summer_GameResult.Team1(i).Team Then
                    e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 525, (r) * 20 + 81)

                    If tmp_GameResult.Team4(z).Team = Summer_GameResult.Team1(i).Team And tmp_GameResult.Team4(z).Tiku = Summer_GameResult.Team1(i).Tiku Then
                        e.Graphics.FillRectangle(Brushes.SkyBlue, 520, 80 + r * 20, 130, 16)
                        e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 525, (r) * 20 + 81)

                        ' z stops at 8, so this loop never reads past tmp_GameResult.Team4(8).
                        ' Eight is also the last entry MoveCnt reaches.
                        If z = 8 Then
                            z = 8
                        Else
                            z += 1
                        End If
                    End If
                    Exit For
                End If


            Next

            ' This stub is drawn again a few lines below with the same coordinates.
            e.Graphics.DrawLine(Pens.White, 490, 87 + r * 20, 510, 87 + r * 20)  'X1,Y1から(X2,Y2)へ線を引く

            ' With i starting at 11, odd i pairs rows r = 0 and 1, 2 and 3, and so on, using the
            ' vertical at x = 490.
            If i Mod 2 = 1 Then
                e.Graphics.DrawLine(Pens.White, 490, 87 + r * 20, 490, 87 + (r + 1) * 20)
            End If

            e.Graphics.DrawLine(Pens.White, 490, 87 + r * 20, 510, 87 + r * 20)  'X1,Y1から(X2,Y2)へ線を引く
            ' For i = 13, 17, …, 33, a bracket at x = 470 to 490 joins the two pairs around row r,
            ' with 77-based y values.
            If i Mod 4 = 1 Then
                e.Graphics.DrawLine(Pens.White, 490, 77 + (r - 1) * 20, 470, 77 + (r - 1) * 20)
                e.Graphics.DrawLine(Pens.White, 470, 77 + (r - 1) * 20, 470, 77 + (r + 1) * 20)
                e.Graphics.DrawLine(Pens.White, 490, 77 + (r + 1) * 20, 470, 77 + (r + 1) * 20)
            End If

            ' For i = 17, 25 and 33 (r = 6, 14 and 22), a bracket at x = 450 to 470 joins rows r -
            ' 4 to r. A stub then runs left to a pink box at x = 300 to 430, between the two
            ' columns.
            If i Mod 8 = 1 Then
                e.Graphics.DrawLine(Pens.White, 470, 77 + (r) * 20, 450, 77 + (r) * 20)

                e.Graphics.DrawLine(Pens.White, 450, 77 + (r - 4) * 20, 450, 77 + (r) * 20)
                e.Graphics.DrawLine(Pens.White, 470, 77 + (r - 4) * 20, 450, 77 + (r - 4) * 20)

                ' Only i = 33 is above 30. It places its box one row higher (r - 3 = 19) than the
                ' r - 2 rule used for 17 and 25 (rows 4 and 12).
                If i > 30 Then
                    e.Graphics.DrawLine(Pens.White, 450, 77 + (r - 3) * 20, 430, 77 + (r - 3) * 20)
                    e.Graphics.FillRectangle(Brushes.LightPink, 300, 70 + (r - 3) * 20, 130, 15)

                    ' WinPos keeps the pink box row so the labels below line up with it.
                    WinPos = r - 3
                Else
                    e.Graphics.DrawLine(Pens.White, 450, 77 + ((r - 2) * 20), 430, 77 + ((r - 2) * 20))
                    e.Graphics.FillRectangle(Brushes.LightPink, 300, 70 + (r - 2) * 20, 130, 15)
                    WinPos = r - 2
                End If


                ' This loop takes Team4 entries 6, 7 and 8, so MoveCnt ends at 8 after all three
                ' loops.
                MoveCnt += 1
                If tmp_GameResult.Team4(MoveCnt).Team <> 0 Then
                    For j As Integer = 0 To UBound(KnData)
                        If KnData(j).KnData1 = tmp_GameResult.Team4(MoveCnt).Tiku Then
                            ' 75 + (WinPos - 1) * 20 equals 55 + WinPos * 20, which puts the
                            ' region label 15 pixels above the box top at 70 + WinPos * 20.
                            e.Graphics.DrawString(KnData(j).KnName, ft2, Brushes.White, 300, 75 + (WinPos - 1) * 20)
                            TeamCode = j
                            Exit For
                        End If
                    Next

                    For j As Integer = 0 To UBound(ScData)
                        If ScData(j).ScData1 = KnData(TeamCode).KnData1 And ScData(j).ScData2 = tmp_GameResult.Team4(MoveCnt).Team Then
                            e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 305, 70 + WinPos * 20)
                            Exit For
                        End If
                    Next
                End If

            End If
        Next

        ' This method has no Try, so an exception before this point leaves both fonts undisposed.
        ft.Dispose()
        ft2.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the regional bracket for SetData + 1 schools. It splits them into TnHVal groups and
    ''' puts the first half of the groups in a left column and the rest in a mirrored right column.
    ''' Each row shows ToScData(Tournamentidx(n)), with n counting up across both columns.
    ''' First-round pair lines are drawn per row; larger joins are chosen by group size and by how
    ''' many groups are still waiting to be joined.
    ''' </summary>
    Private Sub PB_Dsp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Dsp.Paint

        Dim TnHVal As Integer
        Dim TnLoop As Integer
        Dim i As Integer
        Dim StartPosY As Integer = 0
        Dim StartPosX As Integer = 0

        Try
            ' When the combo box text is one of these ten names, nothing is drawn.
            If CB.Text.Trim = "東千葉" Or CB.Text.Trim = "西千葉" Or _
               CB.Text.Trim = "南埼玉" Or CB.Text.Trim = "北埼玉" Or _
               CB.Text.Trim = "東愛知" Or CB.Text.Trim = "西愛知" Or _
               CB.Text.Trim = "南大阪" Or CB.Text.Trim = "北大阪" Or _
               CB.Text.Trim = "東兵庫" Or CB.Text.Trim = "西兵庫" Then Exit Sub


            ' The number of groups doubles with each power-of-two band of school counts, which
            ' keeps each group small enough for one block of connectors. A count outside 1 to 512
            ' leaves TnHVal at 0, and the division below then fails and lands in the catch.
            Select Case SetData + 1
                Case 1 To 8
                    TnHVal = 1
                Case 9 To 16
                    TnHVal = 2
                Case 17 To 32
                    TnHVal = 4
                Case 33 To 64
                    TnHVal = 8
                Case 65 To 128
                    TnHVal = 16
                Case 129 To 256
                    TnHVal = 32
                Case 257 To 512
                    TnHVal = 64
            End Select


            ' TnSuu is the base group size and TnAmari the schools left over. For 37 schools,
            ' TnHVal is 8, so TnSuu = Int(4.625) = 4 and TnAmari = 5.
            Dim TnSuu As Integer = Int((SetData + 1) / TnHVal)
            Dim TnAmari As Integer = (SetData + 1) Mod TnHVal
            ' Tnidx is indexed 1 to TnHVal; slot 0 is not used.
            Dim Tnidx(TnHVal) As Integer

            ' Groups 2 to TnAmari + 1 each take one leftover school, and group 1 never does. For
            ' 37 schools, the sizes are 4, 5, 5, 5, 5, 5, 4, 4, which sum to 37. With 9 or more
            ' schools every group has 4 to 8 rows, and only sizes 4 to 8 get the larger joins
            ' below.
            For i = 1 To TnHVal
                If i <= TnAmari + 1 And TnAmari + 1 <> 1 And i <> 1 Then
                    Tnidx(i) = TnSuu + 1
                Else
                    Tnidx(i) = TnSuu
                End If
            Next

            ' A black rule across the top edge at y = 0.
            e.Graphics.DrawLine(Pens.Black, 0, 0, Me.Width, 0)  'X1,Y1から(X2,Y2)へ線を引く
            Dim ft As System.Drawing.Font = New System.Drawing.Font("MS UI Gothic", 14, FontStyle.Bold)
            Dim ft2 As System.Drawing.Font = New System.Drawing.Font("MS UI Gothic", 10)


            ' After Exit For, i is the index of the entry whose code is SetData2. If none matches,
            ' i ends past the last entry, the title line fails, and the catch ends the paint.
            For i = 0 To UBound(KnData)
                If SetData2 = KnData(i).KnData1 Then
                    Exit For
                End If
            Next

            e.Graphics.DrawString("全国高校野球選手権予選　" & KnData(i).KnName.Trim & "大会", ft, Brushes.White, 25, 50)

            ' Cnt is the row within the current column and is reset for the right column. HLine
            ' counts schools across both columns, so HLine - 1 is the next Tournamentidx slot.
            Dim Cnt As Integer = 0   'Count
            Dim HLine As Integer = 0

            ' TnLoop is the last group index for one column. With 8 groups, TnLoop = 3: the left
            ' column takes groups 1 to 4 and the right takes 5 to 8. A single group goes entirely
            ' in the left column.
            If TnHVal > 1 Then
                TnLoop = (TnHVal / 2) - 1
            Else
                TnLoop = TnHVal - 1
            End If

            For Val0 = 0 To TnLoop

                ' Odd and even group sizes use different first-round layouts.
                Select Case Tnidx(Val0 + 1) Mod 2

                    Case 1
                        ' Each school gets a white box at x = 40 to 170 on its own 20-pixel row.
                        For i = 0 To Tnidx(Val0 + 1) - 1
                            HLine += 1

                            e.Graphics.FillRectangle(Brushes.White, 40, 80 + Cnt * 20, 130, 16)
                            ' Each byte of Tournamentidx must be a valid ToScData index. If not,
                            ' the lookup goes out of range and the catch stops the rest of the
                            ' drawing.
                            e.Graphics.DrawString(ToScData(Tournamentidx(HLine - 1)).ScName, ft2, Brushes.Black, 45, Cnt * 20 + 81)
                            ' In an odd group, the first school gets a long line from x = 180 to
                            ' 220 that drops to just below the next row, taking it past the first
                            ' pair.
                            If i = 0 Then
                                e.Graphics.DrawLine(Pens.White, 180, 85 + Cnt * 20, 220, 85 + Cnt * 20)  'X1,Y1から(X2,Y2)へ線を引く
                                e.Graphics.DrawLine(Pens.White, 220, 85 + Cnt * 20, 220, 95 + (Cnt + 1) * 20)
                                e.Graphics.DrawLine(Pens.White, 200, 95 + (Cnt + 1) * 20, 220, 95 + (Cnt + 1) * 20)
                            End If
                            ' Rows i = 1 and 2, 3 and 4, and so on are joined by a bracket at x =
                            ' 180 to 200. In a group of 5, row 0 takes the bye line and rows 1–2
                            ' and 3–4 are paired.
                            If i Mod 2 = 1 And i >= 1 Then

                                e.Graphics.DrawLine(Pens.White, 180, 85 + Cnt * 20, 200, 85 + Cnt * 20)  'X1,Y1から(X2,Y2)へ線を引く
                                e.Graphics.DrawLine(Pens.White, 200, 85 + Cnt * 20, 200, 85 + (Cnt + 1) * 20)
                                e.Graphics.DrawLine(Pens.White, 180, 85 + (Cnt + 1) * 20, 200, 85 + (Cnt + 1) * 20)

                            End If

                            Cnt += 1
                        Next

                        ' After the For loop, i is one past the last row index, which is the group
                        ' size. So this test picks 5-school groups and the next picks 7. Odd sizes
                        ' without a block here get only the first-round lines.
                        If i = 5 Then

                            e.Graphics.DrawLine(Pens.White, 220, 80 + (Cnt - 4) * 20, 240, 80 + (Cnt - 4) * 20)
                            e.Graphics.DrawLine(Pens.White, 240, 80 + (Cnt - 4) * 20, 240, 115 + (Cnt - 3) * 20)
                            e.Graphics.DrawLine(Pens.White, 200, 115 + (Cnt - 3) * 20, 240, 115 + (Cnt - 3) * 20)

                            e.Graphics.DrawLine(Pens.White, 240, 85 + (Cnt - 3) * 20, 260, 85 + (Cnt - 3) * 20)
                            ' StartPosY holds the outgoing line of a group that is still waiting.
                            ' The next group draws the vertical at x = 260 to it and clears it, so
                            ' groups are joined two at a time in order. Zero means nothing is
                            ' waiting; real y values are all positive.
                            If StartPosY = 0 Then
                                StartPosY = 85 + (Cnt - 3) * 20
                            Else
                                e.Graphics.DrawLine(Pens.White, 260, StartPosY, 260, 85 + (Cnt - 3) * 20)
                                StartPosY = 0
                                ' Only with four groups per column (TnLoop = 3) is there a further
                                ' level. Each completed pair sends a stub to x = 280, and
                                ' StartPosX joins two such pairs the same way StartPosY joins
                                ' groups.
                                If TnLoop = 3 Then
                                    e.Graphics.DrawLine(Pens.White, 260, 85 + (Cnt - 6) * 20, 280, 85 + (Cnt - 6) * 20)
                                    If StartPosX = 0 Then
                                        StartPosX = 85 + (Cnt - 6) * 20
                                    Else
                                        e.Graphics.DrawLine(Pens.White, 280, StartPosX, 280, 85 + (Cnt - 6) * 20)
                                        StartPosX = 0
                                    End If
                                End If

                            End If
                        End If

                        ' A 7-school group has one bye row and three pairs, so it needs two joins
                        ' at x = 220 before its outgoing line at x = 240 to 260.
                        If i = 7 Then

                            e.Graphics.DrawLine(Pens.White, 200, 95 + (Cnt - 4) * 20, 220, 95 + (Cnt - 4) * 20)
                            e.Graphics.DrawLine(Pens.White, 220, 95 + (Cnt - 4) * 20, 220, 95 + (Cnt - 2) * 20)
                            e.Graphics.DrawLine(Pens.White, 200, 95 + (Cnt - 2) * 20, 220, 95 + (Cnt - 2) * 20)
                            e.Graphics.DrawLine(Pens.White, 220, 80 + (Cnt - 6) * 20, 240, 80 + (Cnt - 6) * 20)
                            e.Graphics.DrawLine(Pens.White, 240, 80 + (Cnt - 6) * 20, 240, 95 + (Cnt - 3) * 20)
                            e.Graphics.DrawLine(Pens.White, 220, 95 + (Cnt - 3) * 20, 240, 95 + (Cnt - 3) * 20)


                            e.Graphics.DrawLine(Pens.White, 240, 95 + (Cnt - 5) * 20, 260, 95 + (Cnt - 5) * 20)
                            If StartPosY = 0 Then
                                StartPosY = 95 + (Cnt - 5) * 20
                            Else
                                e.Graphics.DrawLine(Pens.White, 260, StartPosY, 260, 95 + (Cnt - 5) * 20)
                                StartPosY = 0
                                If TnLoop = 3 Then
                                    e.Graphics.DrawLine(Pens.White, 260, 95 + (Cnt - 9) * 20, 280, 95 + (Cnt - 9) * 20)
                                    If StartPosX = 0 Then
                                        StartPosX = 95 + (Cnt - 9) * 20
                                    Else
                                        e.Graphics.DrawLine(Pens.White, 280, StartPosX, 280, 95 + (Cnt - 9) * 20)
                                        StartPosX = 0
                                    End If
                                End If

                            End If
                        End If

                    ' In an even group, every row is paired with the row above it once i is odd.
                    Case 0
                        For i = 0 To Tnidx(Val0 + 1) - 1
                            HLine += 1

                            e.Graphics.FillRectangle(Brushes.White, 40, 80 + Cnt * 20, 130, 16)
                            e.Graphics.DrawString(ToScData(Tournamentidx(HLine - 1)).ScName, ft2, Brushes.Black, 45, Cnt * 20 + 81)

                            ' The bracket runs from the previous row (Cnt - 1) to this one,
                            ' joining rows 0 and 1, 2 and 3, and so on.
                            If i Mod 2 = 1 Then

                                e.Graphics.DrawLine(Pens.White, 180, 85 + (Cnt - 1) * 20, 200, 85 + (Cnt - 1) * 20)  'X1,Y1から(X2,Y2)へ線を引く
                                e.Graphics.DrawLine(Pens.White, 200, 85 + (Cnt - 1) * 20, 200, 85 + Cnt * 20)
                                e.Graphics.DrawLine(Pens.White, 180, 85 + Cnt * 20, 200, 85 + Cnt * 20)

                            End If

                            Cnt += 1
                        Next


                        ' Groups of 4, 6 and 8 share the same join of the two pairs ending at the
                        ' last row. Sizes 6 and 8 then add more joins below.
                        If i = 4 Or i = 6 Or i = 8 Then
                            e.Graphics.DrawLine(Pens.White, 200, 95 + (Cnt - 4) * 20, 220, 95 + (Cnt - 4) * 20)
                            e.Graphics.DrawLine(Pens.White, 220, 95 + (Cnt - 4) * 20, 220, 115 + (Cnt - 3) * 20)
                            e.Graphics.DrawLine(Pens.White, 200, 115 + (Cnt - 3) * 20, 220, 115 + (Cnt - 3) * 20)

                            ' A 4-school group's single join runs straight out to x = 260 and
                            ' takes part in the same StartPosY and StartPosX pairing as the odd
                            ' groups.
                            If i = 4 Then
                                e.Graphics.DrawLine(Pens.White, 220, 95 + (Cnt - 3) * 20, 260, 95 + (Cnt - 3) * 20)
                                If StartPosY = 0 Then
                                    StartPosY = 95 + (Cnt - 3) * 20
                                Else
                                    e.Graphics.DrawLine(Pens.White, 260, StartPosY, 260, 95 + (Cnt - 3) * 20)
                                    StartPosY = 0
                                    If TnLoop = 3 Then
                                        e.Graphics.DrawLine(Pens.White, 260, 95 + (Cnt - 5) * 20, 280, 95 + (Cnt - 5) * 20)
                                        If StartPosX = 0 Then
                                            StartPosX = 95 + (Cnt - 5) * 20
                                        Else
                                            e.Graphics.DrawLine(Pens.White, 280, StartPosX, 280, 95 + (Cnt - 5) * 20)
                                            StartPosX = 0
                                        End If
                                    End If

                                End If
                            End If

                        End If

                        ' In a 6-school group, the third pair is joined at x = 240, and the
                        ' outgoing line leaves from x = 240 to 260.
                        If i = 6 Then
                            e.Graphics.DrawLine(Pens.White, 200, 95 + (Cnt - 6) * 20, 240, 95 + (Cnt - 6) * 20)
                            e.Graphics.DrawLine(Pens.White, 240, 95 + (Cnt - 6) * 20, 240, 95 + (Cnt - 3) * 20)
                            e.Graphics.DrawLine(Pens.White, 220, 95 + (Cnt - 3) * 20, 240, 95 + (Cnt - 3) * 20)

                            e.Graphics.DrawLine(Pens.White, 240, 85 + (Cnt - 4) * 20, 260, 85 + (Cnt - 4) * 20)
                            If StartPosY = 0 Then
                                StartPosY = 85 + (Cnt - 4) * 20
                            Else
                                e.Graphics.DrawLine(Pens.White, 260, StartPosY, 260, 85 + (Cnt - 4) * 20)
                                StartPosY = 0
                                If TnLoop = 3 Then
                                    e.Graphics.DrawLine(Pens.White, 260, 95 + (Cnt - 7) * 20, 280, 95 + (Cnt - 7) * 20)
                                    If StartPosX = 0 Then
                                        StartPosX = 95 + (Cnt - 7) * 20
                                    Else
                                        e.Graphics.DrawLine(Pens.White, 280, StartPosX, 280, 95 + (Cnt - 7) * 20)
                                        StartPosX = 0
                                    End If
                                End If

                            End If
                        End If

                        ' An 8-school group adds the join of the upper two pairs at x = 220 and a
                        ' join of both halves at x = 240 before its outgoing line.
                        If i = 8 Then
                            e.Graphics.DrawLine(Pens.White, 200, 95 + (Cnt - 8) * 20, 220, 95 + (Cnt - 8) * 20)
                            e.Graphics.DrawLine(Pens.White, 220, 95 + (Cnt - 8) * 20, 220, 115 + (Cnt - 7) * 20)
                            e.Graphics.DrawLine(Pens.White, 200, 115 + (Cnt - 7) * 20, 220, 115 + (Cnt - 7) * 20)
                            e.Graphics.DrawLine(Pens.White, 220, 95 + (Cnt - 7) * 20, 240, 95 + (Cnt - 7) * 20)

                            e.Graphics.DrawLine(Pens.White, 240, 95 + (Cnt - 7) * 20, 240, 115 + (Cnt - 4) * 20)
                            e.Graphics.DrawLine(Pens.White, 220, 115 + (Cnt - 4) * 20, 240, 115 + (Cnt - 4) * 20)

                            e.Graphics.DrawLine(Pens.White, 240, 95 + (Cnt - 5) * 20, 260, 95 + (Cnt - 5) * 20)
                            If StartPosY = 0 Then
                                StartPosY = 95 + (Cnt - 5) * 20
                            Else
                                e.Graphics.DrawLine(Pens.White, 260, StartPosY, 260, 95 + (Cnt - 5) * 20)
                                StartPosY = 0
                                If TnLoop = 3 Then
                                    e.Graphics.DrawLine(Pens.White, 260, 95 + (Cnt - 9) * 20, 280, 95 + (Cnt - 9) * 20)
                                    If StartPosX = 0 Then
                                        StartPosX = 95 + (Cnt - 9) * 20
                                    Else
                                        e.Graphics.DrawLine(Pens.White, 280, StartPosX, 280, 95 + (Cnt - 9) * 20)
                                        StartPosX = 0
                                    End If
                                End If

                            End If
                        End If

                    Case Else
                        Cnt += 1
                End Select
            Next


            ' The right column keeps its own waiting-line markers, so a line left waiting in the
            ' left column is never joined to a right-column group.
            Dim StartPosY2 As Integer = 0
            Dim StartPosX2 As Integer = 0
            ' Rows restart at the top for the right column. HLine is not reset, so the right
            ' column continues with the next schools in Tournamentidx.
            Cnt = 0

            ' With a single group there is no right column.
            If TnHVal > 1 Then
                For Val0 = 0 To TnLoop
                    ' Index (TnLoop + 1) + (Val0 + 1) walks the second half of the groups. With 8
                    ' groups that is Tnidx(5) to Tnidx(8).
                    Select Case Tnidx((TnLoop + 1) + (Val0 + 1)) Mod 2

                        Case 1
                            ' This mirrors the left odd-group layout. Boxes are at x = 480, and
                            ' connector x values step leftward: 470, 450, 430, 410, 390, 370.
                            For i = 0 To Tnidx((TnLoop + 1) + (Val0 + 1)) - 1

                                HLine += 1

                                e.Graphics.FillRectangle(Brushes.White, 480, 80 + Cnt * 20, 130, 16)
                                e.Graphics.DrawString(ToScData(Tournamentidx(HLine - 1)).ScName, ft2, Brushes.Black, 485, Cnt * 20 + 81)

                                If i = 0 Then
                                    e.Graphics.DrawLine(Pens.White, 430, 85 + Cnt * 20, 470, 85 + Cnt * 20)  'X1,Y1から(X2,Y2)へ線を引く
                                    e.Graphics.DrawLine(Pens.White, 430, 85 + Cnt * 20, 430, 95 + (Cnt + 1) * 20)
                                    e.Graphics.DrawLine(Pens.White, 430, 95 + (Cnt + 1) * 20, 450, 95 + (Cnt + 1) * 20)
                                End If
                                If i Mod 2 = 1 And i >= 1 Then

                                    e.Graphics.DrawLine(Pens.White, 450, 85 + Cnt * 20, 470, 85 + Cnt * 20)  'X1,Y1から(X2,Y2)へ線を引く
                                    e.Graphics.DrawLine(Pens.White, 450, 85 + Cnt * 20, 450, 85 + (Cnt + 1) * 20)
                                    e.Graphics.DrawLine(Pens.White, 450, 85 + (Cnt + 1) * 20, 470, 85 + (Cnt + 1) * 20)

                                End If

                                Cnt += 1

                            Next

                            ' Same size test as the left column, since i is again the group size
                            ' after the loop.
                            If i = 5 Then
                                e.Graphics.DrawLine(Pens.White, 430, 80 + (Cnt - 4) * 20, 410, 80 + (Cnt - 4) * 20)
                                e.Graphics.DrawLine(Pens.White, 410, 80 + (Cnt - 4) * 20, 410, 115 + (Cnt - 3) * 20)
                                e.Graphics.DrawLine(Pens.White, 450, 115 + (Cnt - 3) * 20, 410, 115 + (Cnt - 3) * 20)

                                e.Graphics.DrawLine(Pens.White, 410, 85 + (Cnt - 3) * 20, 390, 85 + (Cnt - 3) * 20)
                                If StartPosY2 = 0 Then
                                    StartPosY2 = 85 + (Cnt - 3) * 20
                                Else
                                    e.Graphics.DrawLine(Pens.White, 390, StartPosY2, 390, 85 + (Cnt - 3) * 20)
                                    StartPosY2 = 0

                                    If TnLoop = 3 Then
                                        e.Graphics.DrawLine(Pens.White, 390, 85 + (Cnt - 6) * 20, 370, 85 + (Cnt - 6) * 20)
                                        If StartPosX2 = 0 Then
                                            StartPosX2 = 85 + (Cnt - 6) * 20
                                        Else
                                            e.Graphics.DrawLine(Pens.White, 370, StartPosX2, 370, 85 + (Cnt - 6) * 20)
                                            StartPosX2 = 0
                                        End If
                                    End If

                                End If
                            End If

                            If i = 7 Then
                                e.Graphics.DrawLine(Pens.White, 450, 95 + (Cnt - 4) * 20, 430, 95 + (Cnt - 4) * 20)
                                e.Graphics.DrawLine(Pens.White, 430, 95 + (Cnt - 4) * 20, 430, 95 + (Cnt - 2) * 20)
                                e.Graphics.DrawLine(Pens.White, 450, 95 + (Cnt - 2) * 20, 430, 95 + (Cnt - 2) * 20)

                                e.Graphics.DrawLine(Pens.White, 430, 80 + (Cnt - 6) * 20, 410, 80 + (Cnt - 6) * 20)
                                e.Graphics.DrawLine(Pens.White, 410, 80 + (Cnt - 6) * 20, 410, 95 + (Cnt - 3) * 20)
                                e.Graphics.DrawLine(Pens.White, 430, 95 + (Cnt - 3) * 20, 410, 95 + (Cnt - 3) * 20)

                                e.Graphics.DrawLine(Pens.White, 410, 95 + (Cnt - 5) * 20, 390, 95 + (Cnt - 5) * 20)
                                If StartPosY2 = 0 Then
                                    StartPosY2 = 95 + (Cnt - 5) * 20
                                Else
                                    e.Graphics.DrawLine(Pens.White, 390, StartPosY2, 390, 95 + (Cnt - 5) * 20)
                                    StartPosY2 = 0

                                    If TnLoop = 3 Then
                                        e.Graphics.DrawLine(Pens.White, 390, 95 + (Cnt - 9) * 20, 370, 95 + (Cnt - 9) * 20)
                                        If StartPosX2 = 0 Then
                                            StartPosX2 = 95 + (Cnt - 9) * 20
                                        Else
                                            e.Graphics.DrawLine(Pens.White, 370, StartPosX2, 370, 95 + (Cnt - 9) * 20)
                                            StartPosX2 = 0
                                        End If
                                    End If
                                End If
                            End If

                        ' This mirrors the left even-group layout, with pair brackets at x = 450
                        ' to 470.
                        Case 0
                            For i = 0 To Tnidx((TnLoop + 1) + (Val0 + 1)) - 1
                                HLine += 1

                                e.Graphics.FillRectangle(Brushes.White, 480, 80 + Cnt * 20, 130, 16)
                                e.Graphics.DrawString(ToScData(Tournamentidx(HLine - 1)).ScName, ft2, Brushes.Black, 485, Cnt * 20 + 81)

                                If i Mod 2 = 1 Then

                                    e.Graphics.DrawLine(Pens.White, 470, 85 + (Cnt - 1) * 20, 450, 85 + (Cnt - 1) * 20)  'X1,Y1から(X2,Y2)へ線を引く
                                    e.Graphics.DrawLine(Pens.White, 450, 85 + (Cnt - 1) * 20, 450, 85 + Cnt * 20)
                                    e.Graphics.DrawLine(Pens.White, 470, 85 + Cnt * 20, 450, 85 + Cnt * 20)

                                End If
                                Cnt += 1
                            Next

                            ' The same 4, 6 and 8 joins as the left column, with the x values
                            ' mirrored around the centre of the picture.
                            If i = 4 Or i = 6 Or i = 8 Then
                                e.Graphics.DrawLine(Pens.White, 450, 95 + (Cnt - 4) * 20, 430, 95 + (Cnt - 4) * 20)
                                e.Graphics.DrawLine(Pens.White, 430, 95 + (Cnt - 4) * 20, 430, 115 + (Cnt - 3) * 20)
                                e.Graphics.DrawLine(Pens.White, 450, 115 + (Cnt - 3) * 20, 430, 115 + (Cnt - 3) * 20)

                                If i = 4 Then
                                    e.Graphics.DrawLine(Pens.White, 430, 95 + (Cnt - 3) * 20, 390, 95 + (Cnt - 3) * 20)
                                    If StartPosY2 = 0 Then
                                        StartPosY2 = 95 + (Cnt - 3) * 20
                                    Else
                                        e.Graphics.DrawLine(Pens.White, 390, StartPosY2, 390, 95 + (Cnt - 3) * 20)
                                        StartPosY2 = 0
                                        If TnLoop = 3 Then
                                            e.Graphics.DrawLine(Pens.White, 390, 95 + (Cnt - 5) * 20, 370, 95 + (Cnt - 5) * 20)
                                            If StartPosX2 = 0 Then
                                                StartPosX2 = 95 + (Cnt - 5) * 20
                                            Else
                                                e.Graphics.DrawLine(Pens.White, 370, StartPosX2, 370, 95 + (Cnt - 5) * 20)
                                                StartPosX2 = 0
                                            End If
                                        End If
                                    End If
                                End If

                            End If

                            If i = 6 Then
                                e.Graphics.DrawLine(Pens.White, 450, 95 + (Cnt - 6) * 20, 410, 95 + (Cnt - 6) * 20)
                                e.Graphics.DrawLine(Pens.White, 410, 95 + (Cnt - 6) * 20, 410, 95 + (Cnt - 3) * 20)
                                e.Graphics.DrawLine(Pens.White, 430, 95 + (Cnt - 3) * 20, 410, 95 + (Cnt - 3) * 20)

                                e.Graphics.DrawLine(Pens.White, 410, 85 + (Cnt - 4) * 20, 390, 85 + (Cnt - 4) * 20)
                                If StartPosY2 = 0 Then
                                    StartPosY2 = 85 + (Cnt - 4) * 20
                                Else
                                    e.Graphics.DrawLine(Pens.White, 390, StartPosY2, 390, 85 + (Cnt - 4) * 20)
                                    StartPosY2 = 0
                                    If TnLoop = 3 Then
                                        e.Graphics.DrawLine(Pens.White, 390, 95 + (Cnt - 7) * 20, 370, 95 + (Cnt - 7) * 20)
                                        If StartPosX2 = 0 Then
                                            StartPosX2 = 95 + (Cnt - 7) * 20
                                        Else
                                            e.Graphics.DrawLine(Pens.White, 370, StartPosX2, 370, 95 + (Cnt - 7) * 20)
                                            StartPosX2 = 0
                                        End If
                                    End If
                                End If
                            End If

                            If i = 8 Then

                                e.Graphics.DrawLine(Pens.White, 450, 95 + (Cnt - 8) * 20, 430, 95 + (Cnt - 8) * 20)
                                e.Graphics.DrawLine(Pens.White, 430, 95 + (Cnt - 8) * 20, 430, 115 + (Cnt - 7) * 20)
                                e.Graphics.DrawLine(Pens.White, 450, 115 + (Cnt - 7) * 20, 430, 115 + (Cnt - 7) * 20)
                                e.Graphics.DrawLine(Pens.White, 430, 95 + (Cnt - 7) * 20, 410, 95 + (Cnt - 7) * 20)

                                e.Graphics.DrawLine(Pens.White, 410, 95 + (Cnt - 7) * 20, 410, 115 + (Cnt - 4) * 20)
                                e.Graphics.DrawLine(Pens.White, 430, 115 + (Cnt - 4) * 20, 410, 115 + (Cnt - 4) * 20)

                                e.Graphics.DrawLine(Pens.White, 410, 95 + (Cnt - 5) * 20, 390, 95 + (Cnt - 5) * 20)
                                If StartPosY2 = 0 Then
                                    StartPosY2 = 95 + (Cnt - 5) * 20
                                Else
                                    e.Graphics.DrawLine(Pens.White, 390, StartPosY2, 390, 95 + (Cnt - 5) * 20)
                                    StartPosY2 = 0
                                    If TnLoop = 3 Then
                                        e.Graphics.DrawLine(Pens.White, 390, 95 + (Cnt - 9) * 20, 370, 95 + (Cnt - 9) * 20)
                                        If StartPosX2 = 0 Then
                                            StartPosX2 = 95 + (Cnt - 9) * 20
                                        Else
                                            e.Graphics.DrawLine(Pens.White, 370, StartPosX2, 370, 95 + (Cnt - 9) * 20)
                                            StartPosX2 = 0
                                        End If
                                    End If

                                End If
                            End If

                        Case Else
                            Cnt += 1
                    End Select


                Next

            End If

            ' The fonts are disposed only when drawing reaches the end. An exception caught below
            ' skips these two lines.
            ft.Dispose()
            ft2.Dispose()

        Catch ex As Exception
            ' Any failure while drawing ends the paint here with the bracket partly drawn.
            err_log("26")
        End Try

    End Sub

    ''' <summary>
    ''' Draws the national best eight from Summer_GameResult.Team4(1 to 8) as rows 60 pixels apart
    ''' in large type. Pair and group brackets lead to one pink box, which shows the Team6(1) entry
    ''' once its team number is not 0.
    ''' </summary>
    Private Sub PB_Dsp3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_DSP3.Paint
        Dim MoveCnt As Integer = 0
        Dim TeamCode As Integer
        Dim startX As Integer = 180
        Dim startY As Integer = 180
        Dim ft As System.Drawing.Font = New System.Drawing.Font("MS UI Gothic", 14, FontStyle.Bold)
        Dim ft2 As System.Drawing.Font = New System.Drawing.Font("MS UI Gothic", 20)
        Dim ft3 As System.Drawing.Font = New System.Drawing.Font("MS UI Gothic", 12)


        Try

            e.Graphics.DrawString("全国高校野球選手権　全国大会 ベスト８", ft, Brushes.White, 25, 45)

            ' Box i spans y = 80 + (i - 1) * 60 to 45 pixels below that, so the eighth box ends at
            ' y = 545.
            For i As Integer = 1 To 8

                ' If no region matches, TeamCode keeps its previous value, or 0 on the first row,
                ' for the school lookup below.
                e.Graphics.FillRectangle(Brushes.White, 60, 80 + (i - 1) * 60, 230, 45)
                For j As Integer = 0 To UBound(KnData)
                    If KnData(j).KnData1 = Summer_GameResult.Team4(i).Tiku Then
                        e.Graphics.DrawString(KnData(j).KnName, ft3, Brushes.White, 0, (i - 1) * 60 + 95)
                        TeamCode = j
                        Exit For
                    End If
                Next

                For j As Integer = 0 To UBound(ScData)
                    If ScData(j).ScData1 = KnData(TeamCode).KnData1 And ScData(j).ScData2 = Summer_GameResult.Team4(i).Team Then
                        e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 65, (i - 1) * 60 + 90)
                        Exit For
                    End If
                Next

                e.Graphics.DrawLine(Pens.White, 300, 100 + (i - 1) * 60, 340, 100 + (i - 1) * 60)

                ' Odd rows draw the vertical at x = 340 down to the next row's line, joining rows
                ' 1 and 2, 3 and 4, and so on.
                If i Mod 2 = 1 Then
                    e.Graphics.DrawLine(Pens.White, 340, 100 + (i - 1) * 60, 340, 100 + (i) * 60)
                End If

                ' Rows 1 and 5 each get a bracket at x = 340 to 380 over their two pairs, with a
                ' stub to x = 420. For i = 1 the stub is at y = 190, and for i = 5 it is at y =
                ' 430.
                If i Mod 4 = 1 Then
                    e.Graphics.DrawLine(Pens.White, 340, 70 + (i + 2) * 60, 380, 70 + (i + 2) * 60)
                    e.Graphics.DrawLine(Pens.White, 380, 70 + (i + 2) * 60, 380, 70 + i * 60)
                    e.Graphics.DrawLine(Pens.White, 340, 70 + i * 60, 380, 70 + i * 60)
                    e.Graphics.DrawLine(Pens.White, 380, 130 + i * 60, 420, 130 + i * 60)
                End If


                ' Only row 1 passes this test. It draws the vertical at x = 420 from 190 to 430,
                ' joining both stubs, and a pink box at x = 440, y = 290.
                If i Mod 8 = 1 Then
                    e.Graphics.DrawLine(Pens.White, 420, 130 + (i + 4) * 60, 420, 130 + i * 60)
                    e.Graphics.DrawLine(Pens.White, 420, 130 + (i + 2) * 60, 440, 130 + (i + 2) * 60)
                    e.Graphics.FillRectangle(Brushes.LightPink, 440, 110 + (i + 2) * 60, 230, 45)

                    ' MoveCnt becomes 1 here, so the pink box reads Summer_GameResult.Team6(1).
                    MoveCnt += 1
                    ' A team number of 0 leaves the pink box empty.
                    If Summer_GameResult.Team6(MoveCnt).Team <> 0 Then
                        For j As Integer = 0 To UBound(KnData)
                            If KnData(j).KnData1 = Summer_GameResult.Team6(MoveCnt).Tiku Then
                                e.Graphics.DrawString(KnData(j).KnName, ft2, Brushes.White, 430, 140 + (i + 1) * 60)
                                TeamCode = j
                                Exit For
                            End If
                        Next

                        For j As Integer = 0 To UBound(ScData)

                            If ScData(j).ScData1 = KnData(TeamCode).KnData1 And ScData(j).ScData2 = Summer_GameResult.Team6(MoveCnt).Team Then
                                e.Graphics.DrawString(ScData(j).ScName.Trim, ft2, Brushes.Black, 445, 120 + (i + 2) * 60)
                                Exit For
                            End If


                        Next
                    End If

                End If
            Next

            ' The three fonts are disposed only on the normal path; the catch skips this.
            ft.Dispose()
            ft2.Dispose()
            ft3.Dispose()

        Catch ex As Exception
            err_log("37")
        End Try

    End Sub

    ''' <summary>
    ''' The button caption holds the toggle state and names the view the next click will show. A
    ''' caption of "ベスト８" switches to the best-eight box; any other caption switches back to the
    ''' third-round box.
    ''' </summary>
    Private Sub TnBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TnBtn.Click

        If TnBtn.Text = "ベスト８" Then
            TnBtn.Text = "３回戦結果"
            PB_DSP3.Visible = True
            PB_Dsp2.Visible = False
        Else
            TnBtn.Text = "ベスト８"
            PB_Dsp2.Visible = True
            PB_DSP3.Visible = False
        End If

    End Sub

    Private Sub PB_DSP3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_DSP3.Click

    End Sub
End Class
