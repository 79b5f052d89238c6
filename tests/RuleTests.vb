''' <summary>
''' The rules the summer rests on: the draw, a district round, the national stages and a game.
''' </summary>
Public Class RuleTests

    <Fact>
    Sub GenerateArray_GivesEachIndexOnce()
        ' Sorted, the 49 bytes must equal 0 to 48, so each index appears exactly once.
        Assert.Equal(Enumerable.Range(0, 49), GenerateArray(49).Select(Function(b) CInt(b)).OrderBy(Function(b) b))
    End Sub

    <Fact>
    Sub DistrictRound_PlaysOnlyTheTeamsInTheRoundAndGivesALoneTeamItsBye()
        StartGame()
        ' KnData1 is the district's key and KnData3 its school count; the district's draw and
        ' rounds sit in a 300-byte block at 300 * key.
        Dim g As Integer = KnData(0).KnData1
        Dim n As Integer = KnData(0).KnData3
        ' A fresh buffer, so the game count in Result(0) starts at 0 and the first record starts
        ' at byte 15.
        ReDim GameResult(g).Result(150000)
        GenerateArray(n).CopyTo(SummerGameMake, 300 * g)
        ' Round 4: the first two slots meet in the first block; the last slot is alone in the last.
        For k As Integer = 0 To n - 1
            SummerGameData(300 * g + k) = 2
        Next
        SummerGameData(300 * g) = 4
        SummerGameData(300 * g + 1) = 4
        SummerGameData(300 * g + n - 1) = 4
        MakeTournament(4, g)
        Dim rounds As Byte() = SummerGameData.Skip(300 * g).Take(n).ToArray()
        ' One game, whose round byte sits at 15 * 1 + 7 = 22.
        Assert.Equal(1, GameResult(g).Result(0))
        Assert.Equal(4, GameResult(g).Result(22))
        ' The winner moves on to round 5 and the loser stays at 4; which of the pair wins is not
        ' fixed, so the two are sorted.
        Assert.Equal(New Byte() {4, 5}, New Byte() {rounds(0), rounds(1)}.OrderBy(Function(r) r))
        Assert.Equal(5, rounds(n - 1))
        Assert.True(rounds.Skip(2).Take(n - 3).All(Function(r) r = 2))
    End Sub

    <Fact>
    Sub NationalStages_SeventeenWinnersJoinTheSeedsThenSixteenEightFourTwo()
        ' Team2's 32 slots take the 15 seeds first and the 17 first-round winners after them; each
        ' later array halves.
        ReDim Summer_GameResult.Team1(34)
        ReDim Summer_GameResult.Team2(32)
        ReDim Summer_GameResult.Team3(16)
        ReDim Summer_GameResult.Team4(8)
        ReDim Summer_GameResult.Team5(4)
        ReDim Summer_GameResult.Team6(2)
        For k As Integer = 1 To 34
            ' Distinct Tiku values from 1 to 49 let each winner be traced back to its pair.
            Summer_GameResult.Team1(k).Tiku = k
        Next
        For k As Integer = 1 To 15
            Summer_GameResult.Team2(k).Tiku = 34 + k
        Next
        Summer_NowGame = 1
        Summer_Count = 0
        For d As Integer = 1 To 12
            MakeKousien(d)
        Next
        ' Pair k is slots 2k - 1 and 2k, so pair 1 is slots 1 and 2.
        Dim winner As Func(Of Team_Info(), Integer, Integer()) = Function(t, k) New Integer() {t(2 * k - 1).Tiku, t(2 * k).Tiku}
        For k As Integer = 1 To 17
            ' Pair k's winner fills slot 15 + k, so pair 17 (slots 33 and 34) lands in slot 32.
            Assert.Contains(Summer_GameResult.Team2(15 + k).Tiku, winner(Summer_GameResult.Team1, k))
        Next
        For k As Integer = 1 To 16
            Assert.Contains(Summer_GameResult.Team3(k).Tiku, winner(Summer_GameResult.Team2, k))
        Next
        ' The eight are drawn anew before they play.
        Dim eight As IEnumerable(Of Integer) = Enumerable.Range(1, 8).Select(Function(k) Summer_GameResult.Team4(k).Tiku)
        For k As Integer = 1 To 8
            Assert.Single(eight.Where(Function(t) winner(Summer_GameResult.Team3, k).Contains(t)))
        Next
        For k As Integer = 1 To 4
            Assert.Contains(Summer_GameResult.Team5(k).Tiku, winner(Summer_GameResult.Team4, k))
        Next
        For k As Integer = 1 To 2
            Assert.Contains(Summer_GameResult.Team6(k).Tiku, winner(Summer_GameResult.Team5, k))
        Next
        Assert.Equal(6, Summer_NowGame)
    End Sub

    <Fact>
    Sub ShortGame_PlaysNineInningsOrMoreAndKeepsTheScore()
        For i As Integer = 1 To 30
            ShortGame_Init()
            ShortGame_Start()
            Assert.Equal(1, GameEnd_Flag)
            ' Index 0 holds the total and each later index one inning, so nine innings give UBound
            ' 9 and extra innings go higher.
            Assert.True(UBound(GData.FScore) >= 9)
            Assert.Equal(GData.FScore.Skip(1).Sum(), GData.FScore(0))
            ' A bottom half not played is marked -1 and adds nothing.
            Assert.Equal(GData.SScore.Skip(1).Where(Function(r) r >= 0).Sum(), GData.SScore(0))
            ' No game ends level.
            Assert.NotEqual(GData.FScore(0), GData.SScore(0))
        Next
    End Sub

End Class
