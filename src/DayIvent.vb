''' <summary>
''' Runs the game calendar: Ivent takes one date and, in a fixed order, fires each yearly, monthly
''' or seasonal event that matches it. It shares module-level state with the rest of the program,
''' such as NenFlag, DayIdx, SummerGameMake and the Summer_GameResult arrays. On the 15th it records
''' a stat snapshot for each player in use. On 25 June it lays out tournament blocks in
''' SummerGameMake, calls MakeTournament for groups of them daily from 29 June to 29 July, seeds
''' Summer_GameResult on 1 August, then calls MakeKousien daily from 8 August. The main form's eight
''' buttons stay disabled for the whole call and are re-enabled at the end, even when an event
''' throws.
''' </summary>
Module DayIvent
    ''' <summary>
    ''' Counts the KnData entries copied into SummerGameMake on 25 June; reset to 0 at the start of
    ''' each copy.
    ''' </summary>
    Private idx As Integer
    ''' <summary>
    ''' Day counter for August games: zeroed on 1 August and raised by one before each MakeKousien
    ''' call, so 8 August passes 1 and 9 August passes 2.
    ''' </summary>
    Private IndexGame As Integer
    Public Sub Ivent(ByVal tmpDate As Date)    'イベント発生関数
        Try
            ' Disabled first so no main-form button can be pressed while the day's events change
            ' shared state; both the normal path and the Catch turn them back on.
            btn_enabled(False)
            ' NenFlag marks the part of the year: 0 from 1 January, 1 from 7 April, 2 from 31
            ' August.
            If tmpDate.Day = 1 And tmpDate.Month = 1 Then
                NenFlag = 0
            End If
            ' Once a year, on 4 January, DefMony grows by 50.
            If tmpDate.Day = 4 And tmpDate.Month = 1 Then
                DefMony = DefMony + 50
                Call Main_Dsp()
            End If
            If tmpDate.Day = 15 Then
                Dim PlayerIdx As Integer
                ' Slots whose NameID1 is 0 are skipped.
                For PlayerIdx = 0 To 59
                    If Player(PlayerIdx).NameID1 <> 0 Then
                        ' Grows the snapshot array by one each 15th; the values below go into
                        ' index UBound - 1, the element that was last before the growth, so the
                        ' new last element keeps its defaults.
                        ReDim Preserve Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) + 1)
                        ' Worked example with souryoku 50: Stats1 = (8.5 - 1.5) * 100 = 700,
                        ' Stats2 = (70 + 30) * 100 = 10000, Stats3 = 45 * 100 = 4500, Stats10 =
                        ' (5.5 + 1.5) * 100 = 700; Int floors each rating first.
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats1 = (8.5 - Int(Player(PlayerIdx).Bdata.souryoku) * 0.03) * 100
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats2 = (70 + Int(Player(PlayerIdx).Bdata.souryoku) * 0.6) * 100
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats3 = (Int(Player(PlayerIdx).Bdata.souryoku) * 0.9) * 100
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats4 = Int(Player(PlayerIdx).Pdata.kyusitu)
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats5 = Int(Player(PlayerIdx).Bdata.souryoku)
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats6 = (120 + Int(Player(PlayerIdx).Pdata.kyusoku) * 0.4)
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats7 = (7000 + Int(Player(PlayerIdx).Bdata.tyouda) * 90)
                        ' Averages of two or three ratings, floored by the outer Int: kouda 61 and
                        ' senkyu 50 give Int(55.5) = 55.
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats8 = (Int((Int(Player(PlayerIdx).Bdata.kouda) + Int(Player(PlayerIdx).Bdata.senkyu)) / 2))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats9 = (Int((Int(Player(PlayerIdx).Bdata.banto) + Int(Player(PlayerIdx).Bdata.senkyu) + Int(Player(PlayerIdx).Bdata.gida)) / 3))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats10 = (5.5 + Int(Player(PlayerIdx).Bdata.souryoku) * 0.03) * 100
                        ' The game's one Random: clock-seeded ones made in this loop would repeat
                        ' one sequence for every player. Next(0, 10) returns 0 to 9, so each stat
                        ' is multiplied by 1.000 to 1.009. Example: 700 becomes at most 706.3.
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats1 = Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats1 * (1 + (generator.Next(0, 10) / 1000))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats2 = Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats2 * (1 + (generator.Next(0, 10) / 1000))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats3 = Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats3 * (1 + (generator.Next(0, 10) / 1000))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats4 = Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats4 * (1 + (generator.Next(0, 10) / 1000))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats5 = Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats5 * (1 + (generator.Next(0, 10) / 1000))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats6 = Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats6 * (1 + (generator.Next(0, 10) / 1000))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats7 = Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats7 * (1 + (generator.Next(0, 10) / 1000))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats8 = Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats8 * (1 + (generator.Next(0, 10) / 1000))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats9 = Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats9 * (1 + (generator.Next(0, 10) / 1000))
                        Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats10 = Player(PlayerIdx).PlayStatsSave(UBound(Player(PlayerIdx).PlayStatsSave) - 1).Stats10 * (1 + (generator.Next(0, 10) / 1000))
                    End If
                Next
                Call Main_Dsp()
            End If
            ' On 7 April each year ChrMake and ADDGetMyTeam run before NenFlag moves to 1.
            If tmpDate.Day = 7 And tmpDate.Month = 4 Then
                '毎年
                Call ChrMake(tmpDate.Year)
                ' The year here comes from SysCls.SetSystemDate, not from tmpDate as in the
                ' ChrMake call.
                Call ADDGetMyTeam(SysCls.SetSystemDate.Year)
                NenFlag = 1
            End If
            If tmpDate.Day = 31 And tmpDate.Month = 8 Then
                NenFlag = 2
            End If
            '25日にトーナメント表を作る
            If tmpDate.Day = 25 And tmpDate.Month = 6 Then
                Dim KnIdx As Integer
                ' Restarted so it ends as the number of KnData entries with a nonzero KnData1.
                idx = 0
                For KnIdx = 0 To UBound(KnData)
                    If KnData(KnIdx).KnData1 <> 0 Then
                        ' KnData1 picks the 300-element block of SummerGameMake that receives
                        ' GenerateArray's array for KnData3; KnData1 = 2 writes from offset 600.
                        GenerateArray(KnData(KnIdx).KnData3).CopyTo(SummerGameMake, 300 * KnData(KnIdx).KnData1)
                        idx = idx + 1
                    End If
                Next
                ' Block 59 starts at offset 17700; it is the block read back on 1 August.
                GenerateArray(49).CopyTo(SummerGameMake, 300 * 59)  'コピー（「予選敗退」を作る)
                ' DayIdx must be 0 before 29 June, since the daily window below counts up from it
                ' to choose the groups.
                IdxID = 0
                DayIdx = 0
            End If
            ' Month and two-digit day are joined into one number, e.g. 29 June gives 629 and 29
            ' July gives 729, so the test holds from 29 June to 29 July inclusive, 31 days.
            If Int(tmpDate.Month & tmpDate.Day.ToString("00")) > 628 And Int(tmpDate.Month & tmpDate.Day.ToString("00")) < 730 Then
                DayIdx = DayIdx + 1
                Dim GroupID As Integer
                ' Round 1 takes five groups a day: DayIdx 1 runs groups 1 to 5, DayIdx 10 runs 46
                ' to 50, and the GroupID <= 49 check drops 50.
                For GroupID = DayIdx * 5 - 4 To DayIdx * 5
                    If GroupID <= 49 Then
                        Call MakeTournament(1, GroupID)
                    End If
                Next
                ' Each later round r starts at DayIdx 2r - 1 and trails the round before by two
                ' days on the same groups; on DayIdx 5 round 1 plays groups 21-25, round 2 groups
                ' 11-15, round 3 groups 1-5.
                If DayIdx >= 3 Then
                    For GroupID = (DayIdx - 2) * 5 - 4 To (DayIdx - 2) * 5
                        If GroupID <= 49 Then
                            Call MakeTournament(2, GroupID)
                        End If
                    Next
                End If
                If DayIdx >= 5 Then
                    For GroupID = (DayIdx - 4) * 5 - 4 To (DayIdx - 4) * 5
                        If GroupID <= 49 Then
                            Call MakeTournament(3, GroupID)
                        End If
                    Next
                End If
                If DayIdx >= 7 Then
                    For GroupID = (DayIdx - 6) * 5 - 4 To (DayIdx - 6) * 5
                        If GroupID <= 49 Then
                            Call MakeTournament(4, GroupID)
                        End If
                    Next
                End If
                If DayIdx >= 9 Then
                    For GroupID = (DayIdx - 8) * 5 - 4 To (DayIdx - 8) * 5
                        If GroupID <= 49 Then
                            Call MakeTournament(5, GroupID)
                        End If
                    Next
                End If
                If DayIdx >= 11 Then
                    For GroupID = (DayIdx - 10) * 5 - 4 To (DayIdx - 10) * 5
                        If GroupID <= 49 Then
                            Call MakeTournament(6, GroupID)
                        End If
                    Next
                End If
                If DayIdx >= 13 Then
                    For GroupID = (DayIdx - 12) * 5 - 4 To (DayIdx - 12) * 5
                        If GroupID <= 49 Then
                            Call MakeTournament(7, GroupID)
                        End If
                    Next
                End If
                ' Round 8 reaches groups 46 to 49 on DayIdx 24, inside the 31-day window; after
                ' that every round's range is past 49 and nothing runs.
                If DayIdx >= 15 Then
                    For GroupID = (DayIdx - 14) * 5 - 4 To (DayIdx - 14) * 5
                        If GroupID <= 49 Then
                            Call MakeTournament(8, GroupID)
                        End If
                    Next
                End If
            End If
            ' Checked on every date, not only scheduled ones; the flag is cleared before form 7
            ' opens, so it fires once per setting.
            If MyGameFlag = 1 Then  '練習日
                MyGameFlag = 0
                Call FrmShow.Show_frm(7)
                FormMain.Hide()
            End If
            ' On 1 September the player is told the sample version ends here, then End_Event is
            ' called.
            If tmpDate.Day = 1 And tmpDate.Month = 9 Then  '終了
                MsgBox("サンプル版はここまで！")
                Call End_Event()
            End If
            '１日を迎えたらゲームを作成
            If tmpDate.Day = 1 And tmpDate.Month = 8 Then
                ' Holds 50 bytes, indices 0 to 49, filled from block 59 of SummerGameMake.
                Dim Chk_Na1(49) As Byte
                '出場チームを取り出す
                Array.Copy(SummerGameMake, 300 * 59, Chk_Na1, 0, UBound(Chk_Na1))
                Dim idx2 As Integer
                ' Each ReDim gives one element more than its bound, e.g. Team1 gets indices 0 to
                ' 34; slot 0 of Team1 and Team2 is not filled below.
                ReDim Summer_GameResult.Team1(34)
                ReDim Summer_GameResult.Team2(32)
                ReDim Summer_GameResult.Team3(16)
                ReDim Summer_GameResult.Team4(8)
                ReDim tmp_GameResult.Team4(8)
                ReDim Summer_GameResult.Team5(4)
                ReDim Summer_GameResult.Team6(2)

                ' Entries 15 to 48 of Chk_Na1 go to Team1 slots 1 to 34; Team and Tiku are both
                ' stored one higher than their source, so byte 0 gives Tiku 1.
                For idx2 = 1 To 34
                    Summer_GameResult.Team1(idx2).Team = SummerGameTeam(Chk_Na1(idx2 + 14)) + 1
                    Summer_GameResult.Team1(idx2).Tiku = Chk_Na1(idx2 + 14) + 1
                Next idx2
                ' Entries 0 to 14 go to Team2 slots 1 to 15.
                For idx2 = 1 To 15
                    Summer_GameResult.Team2(idx2).Team = SummerGameTeam(Chk_Na1(idx2 - 1)) + 1
                    Summer_GameResult.Team2(idx2).Tiku = Chk_Na1(idx2 - 1) + 1
                Next idx2
                ' Setting Summer_NowGame to 1 lets the 8 August check start; IndexGame restarts so
                ' the first MakeKousien call gets 1.
                Summer_NowGame = 1
                Summer_Count = 0
                IndexGame = 0

            End If
            ' From 8 August, one call a day while Summer_NowGame is at most 6; once it passes 6
            ' the calls stop.
            If tmpDate.Day >= 8 And tmpDate.Month = 8 And Summer_NowGame <= 6 Then

                IndexGame = IndexGame + 1
                Call MakeKousien(IndexGame)
            End If

            btn_enabled(True)
            ' Focus returns to the first button only on success; the Catch path re-enables without
            ' it.
            FormMain.MF_btn1.Focus()
        Catch ex As Exception
            ' A failed event is logged and the buttons come back, so the player can go on.
            FrmShow.err_log("38")
            btn_enabled(True)
        End Try
    End Sub
    ''' <summary>
    ''' Sets all eight main-form buttons, MF_btn1 to MF_btn8, to one state: False while Ivent runs,
    ''' True when it ends or fails.
    ''' </summary>
    Public Sub btn_enabled(ByVal flag As Boolean)
        'イベント発生時に設定を いったん でいける
        Try
            If flag = False Then
                FormMain.MF_btn1.Enabled = False
                FormMain.MF_btn2.Enabled = False
                FormMain.MF_btn3.Enabled = False
                FormMain.MF_btn4.Enabled = False
                FormMain.MF_btn5.Enabled = False
                FormMain.MF_btn6.Enabled = False
                FormMain.MF_btn7.Enabled = False
                FormMain.MF_btn8.Enabled = False
            Else
                FormMain.MF_btn1.Enabled = True
                FormMain.MF_btn2.Enabled = True
                FormMain.MF_btn3.Enabled = True
                FormMain.MF_btn4.Enabled = True
                FormMain.MF_btn5.Enabled = True
                FormMain.MF_btn6.Enabled = True
                FormMain.MF_btn7.Enabled = True
                FormMain.MF_btn8.Enabled = True
            End If
        Catch ex As Exception
            ' Logged with code 1 and not thrown, so Ivent's Catch can call this without a second
            ' exception.
            Call err_log("1")
        End Try
    End Sub
End Module
