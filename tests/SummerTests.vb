''' <summary>
''' The summer as the user plays it with 翌日へ alone, a lineup set in April.
''' </summary>
Public Class SummerTests

    <Fact>
    Sub June25_DrawsEveryBracketAndShowsItByDistrict()
        ' The lineup is set first because 翌日へ stops on June 25 until nine names are filled.
        NewGameWithLineup()
        NextDayUntil(6, 25)
        For Each kn In KnData
            ' A district's draw is KnData3 bytes at 300 * KnData1; sorted, it must run from 0 to
            ' KnData3 - 1, one slot per school.
            Dim draw As Integer() = SummerGameMake.Skip(300 * kn.KnData1).Take(kn.KnData3).Select(Function(b) CInt(b)).OrderBy(Function(b) b).ToArray()
            Assert.Equal(Enumerable.Range(0, kn.KnData3), draw)
        Next
        FormMain.MF_btn4.PerformClick()
        FormMain.Sub_B01.PerformClick()
        Dim f As TournamentDsp = FormTournament
        Assert.True(f.Visible)
        Assert.Contains("東東京", f.CB.Text)
        ' The bracket's title is looked up by SetData2.
        Assert.Equal(CInt(SysPara1), GetType(TournamentDsp).GetField("SetData2", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
        ' The bracket that opens holds each school of the district once.
        Dim n As Integer = KnData(13).KnData3
        ' The open bracket's slot table: its first n bytes must hold each value from 0 to n - 1
        ' exactly once.
        Dim slots As Byte() = GetType(TournamentDsp).GetField("Tournamentidx", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
        Assert.Equal(Enumerable.Range(0, n), slots.Take(n).Select(Function(b) CInt(b)).OrderBy(Function(b) b))
        f.CB.SelectedIndex = 0
        ' Choosing district 0 and Button1 reloads ToScData with exactly that district's schools.
        f.Button1.PerformClick()
        Assert.Equal(KnData(0).KnData3, ToScData.Length)
        Assert.True(ToScData.All(Function(sc) sc.ScData1 = KnData(0).KnData1))
        ' A small district's picture reaches below the lowest school box that its bracket draws.
        f.CB.SelectedIndex = Array.FindIndex(KnData, Function(kn) kn.KnName.Trim = "山口")
        f.Button1.PerformClick()
        Using bmp As New Bitmap(700, 2000), g As Graphics = Graphics.FromImage(bmp)
            GetType(TournamentDsp).GetMethod("PB_Dsp_Paint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f.PB_Dsp, New PaintEventArgs(g, New Rectangle(0, 0, 700, 2000))})
            ' The handler paints onto a 700 × 2000 bitmap, so no part of the picture is clipped.
            ' The test then finds the lowest row where either of two fixed columns is white, and
            ' the picture box must be taller than that row.
            Dim lowest As Integer = Enumerable.Range(0, 2000).Last(Function(py) bmp.GetPixel(41, py).ToArgb() = Color.White.ToArgb() Or bmp.GetPixel(481, py).ToArgb() = Color.White.ToArgb())
            Assert.True(f.PB_Dsp.Height > lowest, lowest & " " & f.PB_Dsp.Height)
        End Using
        AssertBackToSchedule(f, f.Button2)
    End Sub

    <Fact>
    Sub DistrictRounds_PlayTheUsersGamesListTheResultsAndCrownOneChampion()
        NewGameWithLineup()
        Dim announced As New List(Of String)
        ' The user's school must have played at least one district game by July 30.
        Assert.True(NextDayUntil(7, 30, announced) >= 1)
        ' The first game screen announces the round recorded for the user's first game.
        Dim mine As Byte() = GameResult(SysPara1).Result
        ' The first record naming the user's school on either side: if game 1 has it at byte 24 or
        ' 25, first is 1 and its round is byte 22.
        Dim first As Integer = Enumerable.Range(1, mine(0)).First(Function(k) mine(15 * k + 9) = UserTeamID Or mine(15 * k + 10) = UserTeamID)
        Assert.Contains("  " & mine(15 * first + 7) & "回戦の模様", announced(0))
        For Each kn In KnData
            Dim g As Integer = kn.KnData1
            Dim rounds As Byte() = SummerGameData.Skip(300 * g).Take(kn.KnData3).ToArray()
            Dim top As Byte = rounds.Max()
            Assert.Equal(1, rounds.Count(Function(r) r = top))
            ' Each game eliminates one school, so n schools record n - 1 games, and exactly one
            ' school holds the top round.
            Assert.Equal(kn.KnData3 - 1, GameResult(g).Result(0))
            ' The champion's draw entry must equal SummerGameTeam at the district key minus one.
            Assert.Equal(SummerGameMake(300 * g + Array.IndexOf(rounds, top)), SummerGameTeam(g - 1))
        Next
        FormMain.MF_btn4.PerformClick()
        FormMain.Sub_B02.PerformClick()
        Dim f As ResultDsp = FormResultDsp
        Dim result As Byte() = GameResult(SysPara1).Result
        Dim schools As String() = ScData.Where(Function(sc) sc.ScData1 = SysPara1).Select(Function(sc) sc.ScName.Trim).ToArray()
        ' Row 0 is game 1, read from bytes 22, 24, 25, 26 and 27.
        Assert.Equal(result(0), f.DataGridView1.Rows.Count)
        Assert.Equal(result(22) & "回戦", f.DataGridView1.Item(0, 0).Value)
        Assert.Equal(schools(result(24)), f.DataGridView1.Item(1, 0).Value)
        Assert.Equal(result(26) & " - " & result(27), f.DataGridView1.Item(2, 0).Value)
        Assert.Equal(schools(result(25)), f.DataGridView1.Item(3, 0).Value)
        AssertBackToSchedule(f, f.btn_back)
    End Sub

    <Fact>
    Sub Replay_PlaysTheTopOfTheNinthWhenTheHomeTeamLeadsAndEndsWithTheStoredScore()
        NewGame()
        ' A stored game that ends after the top of the 9th: its bottom half is marked -1.
        PData.FName = "先攻高"
        PData.SName = "後攻高"
        ' Totals sit at index 0: 1 + 1 + 1 = 3 for the visitors and 2 + 3 + 4 + 2 = 11 for the
        ' home side, whose -1 is not counted.
        PData.FScore = New Integer() {3, 0, 1, 0, 0, 0, 0, 1, 0, 1}
        PData.SScore = New Integer() {11, 2, 0, 3, 0, 4, 0, 0, 2, -1}
        ' Entry 0 is not replayed; then one entry for each third out, top and bottom in turn.
        ReDim MainGameLog(17)
        For k As Integer = 1 To 17
            MainGameLog(k).Ocount = 3
            ' k Mod 2 gives 1, 0, 1 and so on, so entry 17 is the top of the 9th, sixteen halves
            ' after entry 1, and no entry follows it.
            MainGameLog(k).omoteura = k Mod 2
        Next
        FrmShow.Show_frm(7)
        Dim f As SubGame = FormSubGame
        Dim field As Func(Of String, FieldInfo) = Function(name) GetType(SubGame).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        ' 開始 starts at the first inning and the first replayed entry; each third out is an out
        ' play (id 0, no play-by-play) until the replay ends.
        SubGame_GameFlag = 0
        SubGame_idx = 1
        field("game_idx").SetValue(f, 1)
        ' Each Select_MesSet(0) replays one entry; the loop stops once DoEndFlag is set or the
        ' index passes 17.
        While field("DoEndFlag").GetValue(f) = 0 AndAlso field("game_idx").GetValue(f) <= 17
            f.Select_MesSet(0)
        End While
        Assert.Equal(17, CInt(field("game_idx").GetValue(f)))
        ' Every replayed entry is only an out, yet the final totals must still be the stored 3 and
        ' 11.
        Assert.Equal(PData.FScore(0), SubGame_DataF.Score(0))
        Assert.Equal(PData.SScore(0), SubGame_DataS.Score(0))
        f.Dispose()
    End Sub

    <Fact>
    Sub August_DrawsTheNationalBracketAndPlaysFourGamesADay()
        NewGameWithLineup()
        NextDayUntil(8, 1)
        ' Team1's 34 slots and Team2's first 15 make 49 entries, one per district.
        Dim entries As Team_Info() = Summer_GameResult.Team1.Skip(1).Concat(Summer_GameResult.Team2.Skip(1).Take(15)).ToArray()
        Assert.Equal(49, entries.Select(Function(t) t.Tiku).Distinct().Count())
        For Each t In entries
            ' Team equals the district's SummerGameTeam entry plus one.
            Assert.Equal(SummerGameTeam(t.Tiku - 1) + 1, t.Team)
        Next
        FormMain.MF_btn4.PerformClick()
        FormMain.Sub_B03.PerformClick()
        Dim f As TournamentDsp = FormTournament
        Assert.True(f.PB_Dsp2.Visible)
        ' TnBtn switches between the two bracket pictures, only one visible at a time.
        f.TnBtn.PerformClick()
        Assert.True(f.PB_DSP3.Visible)
        Assert.False(f.PB_Dsp2.Visible)
        f.TnBtn.PerformClick()
        Assert.True(f.PB_Dsp2.Visible)
        f.Button2.PerformClick()
        NextDayUntil(8, 8)
        ' First-round winner k goes to Team2 slot 15 + k, so slot 19 filled and slot 20 empty
        ' means four pairs have played by August 8.
        Assert.NotEqual(0, Summer_GameResult.Team2(19).Tiku)
        Assert.Equal(0, Summer_GameResult.Team2(20).Tiku)
    End Sub

    <Fact>
    Sub September1_EndsTheSampleVersion()
        NewGameWithLineup()
        NextDayUntil(8, 31)
        Dim text As String = Nothing
        ' The day after August 31 shows the closing message and then exits, asking every open form
        ' to close.
        AssertExitReachesEveryForm(Sub() text = AnswerMsgBox(Sub() FormMain.MF_btn1.PerformClick()))
        Assert.Equal("サンプル版はここまで！", text)
    End Sub

    <Fact>
    Sub MainGame_ShowsBothSquadsAndPlaysATestGame()
        NewGameWithLineup()
        FrmShow.Show_frm(12)
        Dim f As MainGame = FormMainGame
        Assert.Equal(20, f.DV1.Rows.Count)
        f.ComboBox1.SelectedIndex = 13
        ' Choosing district index 13 lists its KnData3 schools, and choosing one of them fills DV2
        ' with all 60 player slots.
        Assert.Equal(KnData(13).KnData3, f.ComboBox2.Items.Count)
        f.ComboBox2.SelectedIndex = 0
        Assert.Equal(60, f.DV2.Rows.Count)
        ' With the user's school named after another one and a suffix, choosing that other one
        ' loads it and not the user's.
        ScData(UBound(ScData)).ScName = CStr(f.ComboBox2.Items(1)).Trim & "二"
        f.ComboBox2.SelectedIndex = 1
        Dim chosen As Integer = GetType(MainGame).GetField("ScDataIdx", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
        Assert.Equal(f.ComboBox2.Text.Trim, ScData(chosen).ScName.Trim)
        ' Cleared first, so a 1 afterwards shows that Button1 played a game to its end.
        GameEnd_Flag = 0
        f.Button1.PerformClick()
        Assert.Equal(1, GameEnd_Flag)
        f.Dispose()
    End Sub

End Class
