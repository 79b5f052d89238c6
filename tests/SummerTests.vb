''' <summary>
''' The summer as the user plays it with 翌日へ alone, a lineup set in April.
''' </summary>
Public Class SummerTests

    <Fact>
    Sub June25_DrawsEveryBracketAndShowsItByDistrict()
        NewGameWithLineup()
        NextDayUntil(6, 25)
        For Each kn In KnData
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
        f.CB.SelectedIndex = 0
        f.Button1.PerformClick()
        Assert.Equal(KnData(0).KnData3, ToScData.Length)
        Assert.True(ToScData.All(Function(sc) sc.ScData1 = KnData(0).KnData1))
        AssertBackToSchedule(f, f.Button2)
    End Sub

    <Fact>
    Sub DistrictRounds_PlayTheUsersGamesListTheResultsAndCrownOneChampion()
        NewGameWithLineup()
        Assert.True(NextDayUntil(7, 30) >= 1)
        For Each kn In KnData
            Dim g As Integer = kn.KnData1
            Dim rounds As Byte() = SummerGameData.Skip(300 * g).Take(kn.KnData3).ToArray()
            Dim top As Byte = rounds.Max()
            Assert.Equal(1, rounds.Count(Function(r) r = top))
            Assert.Equal(kn.KnData3 - 1, GameResult(g).Result(0))
            Assert.Equal(SummerGameMake(300 * g + Array.IndexOf(rounds, top)), SummerGameTeam(g - 1))
        Next
        FormMain.MF_btn4.PerformClick()
        FormMain.Sub_B02.PerformClick()
        Dim f As ResultDsp = FormResultDsp
        Dim result As Byte() = GameResult(SysPara1).Result
        Dim schools As String() = ScData.Where(Function(sc) sc.ScData1 = SysPara1).Select(Function(sc) sc.ScName.Trim).ToArray()
        Assert.Equal(result(0), f.DataGridView1.Rows.Count)
        Assert.Equal(result(22) & "回戦", f.DataGridView1.Item(0, 0).Value)
        Assert.Equal(schools(result(24)), f.DataGridView1.Item(1, 0).Value)
        Assert.Equal(result(26) & " - " & result(27), f.DataGridView1.Item(2, 0).Value)
        Assert.Equal(schools(result(25)), f.DataGridView1.Item(3, 0).Value)
        AssertBackToSchedule(f, f.btn_back)
    End Sub

    <Fact>
    Sub August_DrawsTheNationalBracketAndPlaysFourGamesADay()
        NewGameWithLineup()
        NextDayUntil(8, 1)
        Dim entries As Team_Info() = Summer_GameResult.Team1.Skip(1).Concat(Summer_GameResult.Team2.Skip(1).Take(15)).ToArray()
        Assert.Equal(49, entries.Select(Function(t) t.Tiku).Distinct().Count())
        For Each t In entries
            Assert.Equal(SummerGameTeam(t.Tiku - 1) + 1, t.Team)
        Next
        FormMain.MF_btn4.PerformClick()
        FormMain.Sub_B03.PerformClick()
        Dim f As TournamentDsp = FormTournament
        Assert.True(f.PB_Dsp2.Visible)
        f.TnBtn.PerformClick()
        Assert.True(f.PB_DSP3.Visible)
        Assert.False(f.PB_Dsp2.Visible)
        f.TnBtn.PerformClick()
        Assert.True(f.PB_Dsp2.Visible)
        f.Button2.PerformClick()
        NextDayUntil(8, 8)
        Assert.NotEqual(0, Summer_GameResult.Team2(19).Tiku)
        Assert.Equal(0, Summer_GameResult.Team2(20).Tiku)
    End Sub

    <Fact>
    Sub September1_EndsTheSampleVersion()
        NewGameWithLineup()
        NextDayUntil(8, 31)
        Dim text As String = Nothing
        Assert.Equal(CloseReason.ApplicationExitCall, CloseReasonOf(Sub() text = AnswerMsgBox(Sub() FormMain.MF_btn1.PerformClick())))
        Assert.Equal("サンプル版はここまで！", text)
    End Sub

    <Fact>
    Sub MainGame_ShowsBothSquadsAndPlaysATestGame()
        NewGameWithLineup()
        FrmShow.Show_frm(12)
        Dim f As MainGame = FormMainGame
        Assert.Equal(20, f.DV1.Rows.Count)
        f.ComboBox1.SelectedIndex = 13
        Assert.Equal(KnData(13).KnData3, f.ComboBox2.Items.Count)
        f.ComboBox2.SelectedIndex = 0
        Assert.Equal(60, f.DV2.Rows.Count)
        GameEnd_Flag = 0
        f.Button1.PerformClick()
        Assert.Equal(1, GameEnd_Flag)
        f.Dispose()
    End Sub

End Class
