''' <summary>
''' Simulates a short baseball game one at-bat at a time and records each at-bat in GameLog.
''' ShortGame_Init must run first: it sizes the ability and log arrays and resets the scores, bases
''' and outs. ShortGame_Start then loops until GameEnd_Flag is 1. On each pass it rerolls abilities
''' through ShortGame_StartInit, appends a log entry, picks an outcome from the difference of two
''' random draws, and calls ShortGame_Reslt. ShortGame_Reslt moves runners, credits runs and closes
''' the half-inning on three outs. The three routines share the module-level fields, and the score
''' arrays hold each inning's runs by index, with index 0 holding the running total.
''' </summary>
Module ShortGame

    ''' <summary>
    ''' Para is sized to 21 values by ShortGame_Init, but this module reads only Para(1) for the
    ''' second side and Para(3) for the first.
    ''' </summary>
    Public Structure PlayerData  '能力値
        Dim Para() As Short
    End Structure

    ''' <summary>
    ''' FScore and SScore are indexed by inning number, and element 0 accumulates each side's total
    ''' as half-innings close.
    ''' </summary>
    Public Structure GameData     'ゲーム中の情報
        Dim CountBall As Short     'ボールカウント
        Dim CountStrike As Short   'ストライクカウント
        Dim CountOut As Short      'アウトカウント
        Dim FirstRun As Boolean    'ランナー１塁
        Dim SecontRun As Boolean   'ランナー２塁
        Dim ThirdRun As Boolean    'ランナー３塁
        Dim FScore() As Integer    '先攻の得点
        Dim FHit As Integer        '先攻のヒット数
        Dim FErr As Integer        '先攻のエラー数
        Dim SScore() As Integer    '後攻の得点
        Dim SHit As Integer        '後攻のヒット数
        Dim SErr As Integer        '後攻のエラー数
    End Structure

    Public Structure PlayerGameData  'プレイヤー情報
        Dim FName As String        '先攻の打者名
        Dim FScore() As Integer    '先攻の得点(トータル)
        Dim FHit As Integer        '先攻のヒット(トータル)
        Dim FErr As Integer        '先攻のエラー(トータル)
        Dim SName As String        '後攻の打者名
        Dim SScore() As Integer    '後攻の得点(トータル)
        Dim SHit As Integer        '後攻のヒット(トータル)
        Dim SErr As Integer        '後攻のエラー(トータル)
        Dim Title As String        '回戦名
    End Structure

    Public PData As PlayerGameData = Nothing   'プレイヤー情報
    Private P_data As PlayerData = Nothing     '先攻の能力値
    Private B_data As PlayerData = Nothing     '後攻の能力値
    Public GData As GameData = Nothing         'ゲーム中の情報
    ''' <summary>
    ''' The Start loop stops when this is 1, and ShortGame_Reslt sets it only when a half-inning
    ''' closes with the game decided.
    ''' </summary>
    Public GameEnd_Flag As Integer = 0         'ゲームエンドフラグ 1=終了
    ''' <summary>
    ''' Set to the number of bases the batter takes (1 to 4) by Start, then consumed and reset to 0
    ''' by ShortGame_Reslt.
    ''' </summary>
    Private RunCount As Integer = 0            'ランナー進行数
    Private LoopI As Integer
    ''' <summary>
    ''' When 1, the next StartInit rerolls P_data and clears the flag, so P_data is drawn once per
    ''' game while B_data is redrawn before every at-bat.
    ''' </summary>
    Private PicChengFlag As Integer
    ''' <summary>
    ''' A value of 1 means the top half, with runs going to FScore, and 0 means the bottom half,
    ''' with runs going to SScore.
    ''' </summary>
    Private Ining_Flag As Integer              '表裏フラグ
    ''' <summary>
    ''' Doubles as the index of the current inning's slot in FScore and SScore.
    ''' </summary>
    Private IningCount As Integer = 0          'イニング数
    ''' <summary>
    ''' The BCheck and PCheck fields hold cumulative percentage thresholds that Start compares
    ''' against scaled ability values.
    ''' </summary>
    Private BCheckA As Integer
    Private BCheckB As Integer
    Private BCheckC As Integer
    Private BCheckD As Integer
    Private BCheckE As Integer
    Private PCheckA As Integer
    Private PCheckB As Integer
    Private PCheckC As Integer
    Private PCheckD As Integer
    Private PCheckE As Integer
    ''' <summary>
    ''' Holds the outcome text of the current at-bat until ShortGame_Reslt copies it into GameLog
    ''' and clears it.
    ''' </summary>
    Private StrLog As String

    ''' <summary>
    ''' Must be called before ShortGame_Start, because the Para arrays and GameLog(0) that Start
    ''' relies on are created here.
    ''' </summary>
    Public Sub ShortGame_Init()
        ReDim P_data.Para(20)
        ReDim B_data.Para(20)
        ReDim GameLog(0)
        GameEnd_Flag = 0
        IningCount = 1
        ' Resizing to IningCount = 1 leaves slots 0 and 1; any later innings from a previous game
        ' are dropped, and the next lines zero the two remaining slots.
        ReDim Preserve GData.SScore(IningCount)
        ReDim Preserve GData.FScore(IningCount)
        GData.SScore(0) = 0
        GData.FScore(0) = 0
        GData.SScore(IningCount) = 0
        GData.FScore(IningCount) = 0
        GData.CountOut = 0
        GData.FirstRun = False
        GData.SecontRun = False
        GData.ThirdRun = False
        GData.SErr = 0
        GData.SHit = 0
        GData.FErr = 0
        GData.FHit = 0
        ' Forces the first StartInit of the game to roll P_data.
        PicChengFlag = 1
        Ining_Flag = 1
        ' The starting log entry represents inning 1, top half.
        GameLog(0).ining = 1
        GameLog(0).omoteura = 1
    End Sub

    Public Sub ShortGame_StartInit()
        Try
            ' B_data is redrawn with bounds 30 and 40 on every call, while P_data is drawn with
            ' bounds 70 and 90 only while PicChengFlag is 1.
            For LoopI = 0 To 20
                B_data.Para(LoopI) = generator.Next(30, 40)
            Next LoopI

            If PicChengFlag = 1 Then
                For LoopI = 0 To 20
                    P_data.Para(LoopI) = generator.Next(70, 90)
                Next LoopI
                PicChengFlag = 0
            End If

            ' The thresholds are cumulative sums: BCheckA = 10+5+25+55 = 95, BCheckB = 40, BCheckC
            ' = 15 and BCheckD = 10, all read as percentages of B_data.Para(1).
            Dim A() As Integer = {10, 5, 25, 55, 5}
            BCheckA = A(0) + A(1) + A(2) + A(3)
            BCheckB = A(0) + A(1) + A(2)
            BCheckC = A(0) + A(1)
            BCheckD = A(0)
            BCheckE = A(0)

            ' By the same summing, PCheckA = 95, PCheckB = 60, PCheckC = 40 and PCheckD = 20, read
            ' as percentages of P_data.Para(3).
            Dim B() As Integer = {20, 20, 20, 35, 5}
            PCheckA = B(0) + B(1) + B(2) + B(3)
            PCheckB = B(0) + B(1) + B(2)
            PCheckC = B(0) + B(1)
            PCheckD = B(0)
            PCheckE = B(0)

        Catch ex As Exception
            ' Exceptions are reported through FrmShow.err_log with code 33 and then swallowed,
            ' which is where a call made before Init sized Para would end up.
            FrmShow.err_log("33")
        End Try
    End Sub

    '↓↓↓↓↓↓↓↓↓↓↓ 全てのパターンを考慮した評価部 ↓↓↓↓↓↓↓↓↓↓↓


    Public Sub ShortGame_Reslt()
        ' Counts the runs scored on this play, which are added to the batting side's inning slot
        ' below.
        Dim PRun As Integer = 0
        Try
            ' On the third out, the half-inning is closed and the method returns early, so the
            ' runner handling below does not run for this at-bat.
            If GData.CountOut = 3 Then
                GameLog(UBound(GameLog)).ining = IningCount         'セット中のデータにデータを追加
                GameLog(UBound(GameLog)).omoteura = Ining_Flag
                ' CInt(True) is -1 in Visual Basic, so R1 to R3 hold -1 for an occupied base and 0
                ' for an empty one.
                GameLog(UBound(GameLog)).R1 = CInt(GData.FirstRun)
                GameLog(UBound(GameLog)).R2 = CInt(GData.SecontRun)
                GameLog(UBound(GameLog)).R3 = CInt(GData.ThirdRun)
                GData.FirstRun = False
                GData.SecontRun = False
                GData.ThirdRun = False
                GData.CountOut = 0
                ' At the end of the top half, the inning's runs are folded into FScore(0) before
                ' the side switches.
                If Ining_Flag = 1 Then                              '表だったら
                    GData.FScore(0) = GData.FScore(0) + GData.FScore(IningCount)
                    Ining_Flag = 0
                    ' From the ninth inning on, a second side already leading skips its bottom
                    ' half, and -1 marks that skipped slot; for example, inning 9 with totals 2
                    ' and 3 ends the game.
                    If IningCount >= 9 And GData.FScore(0) < GData.SScore(0) Then
                        GameEnd_Flag = 1                            'ゲームエンドフラグオン
                        GData.SScore(IningCount) = -1                '9回終了で後攻リード場合×
                    End If
                Else
                    ' At the end of the bottom half, the total is updated and the next inning's
                    ' score slots are created and zeroed.
                    GData.SScore(0) = GData.SScore(0) + GData.SScore(IningCount)
                    Ining_Flag = 1
                    IningCount += 1
                    ReDim Preserve GData.SScore(IningCount)
                    ReDim Preserve GData.FScore(IningCount)
                    GData.SScore(IningCount) = 0
                    GData.FScore(IningCount) = 0
                    ' After the ninth bottom half, IningCount is 10, so a 3-3 tie plays another
                    ' inning while any difference ends the game.
                    If IningCount >= 10 And GData.FScore(0) <> GData.SScore(0) Then
                        GameEnd_Flag = 1                             '10回以降同点でなければゲームエンドフラグオン
                    End If
                End If
                ' The closing log entry records 3 outs along with the text of the at-bat that made
                ' the third out.
                GameLog(UBound(GameLog)).Ocount = 3
                GameLog(UBound(GameLog)).Log = StrLog

                StrLog = ""
                Exit Sub
            End If

            ' Bases are processed from third to first, so each base is vacated before the runner
            ' behind is moved onto it.
            If RunCount > 0 Then              'ランナーの動き
                Select Case RunCount
                    ' On a single, third scores, second moves to third, first moves to second and
                    ' the batter takes first; with the bases loaded this gives 1 run and leaves
                    ' all bases occupied.
                    Case 1
                        If GData.ThirdRun = True Then
                            PRun = 1
                            GData.ThirdRun = False
                        End If
                        If GData.SecontRun = True Then
                            GData.ThirdRun = True
                            GData.SecontRun = False
                        End If
                        If GData.FirstRun = True Then
                            GData.SecontRun = True
                        End If
                        GData.FirstRun = True
                    ' On a double, runners on third and second score, first goes to third and the
                    ' batter takes second; with runners on first and second this gives 1 run and
                    ' ends with runners on second and third.
                    Case 2
                        If GData.ThirdRun = True Then
                            PRun = 1
                            GData.ThirdRun = False
                        End If
                        If GData.SecontRun = True Then
                            PRun = PRun + 1
                        End If
                        If GData.FirstRun = True Then
                            GData.ThirdRun = True
                            GData.FirstRun = False
                        End If
                        GData.SecontRun = True
                    ' On a triple, every runner scores and only the batter remains, on third.
                    Case 3
                        If GData.ThirdRun = True Then
                            PRun = 1
                            GData.ThirdRun = False
                        End If
                        If GData.SecontRun = True Then
                            PRun = PRun + 1
                            GData.SecontRun = False
                        End If
                        If GData.FirstRun = True Then
                            PRun = PRun + 1
                            GData.FirstRun = False
                        End If
                        GData.ThirdRun = True
                    ' The batter's own run is the starting 1, and each occupied base adds one, so
                    ' a home run with the bases loaded gives PRun = 4.
                    Case 4
                        PRun = 1
                        If GData.ThirdRun = True Then
                            PRun = PRun + 1
                            GData.ThirdRun = False
                        End If
                        If GData.SecontRun = True Then
                            PRun = PRun + 1
                            GData.SecontRun = False
                        End If
                        If GData.FirstRun = True Then
                            PRun = PRun + 1
                            GData.FirstRun = False
                        End If
                End Select

                ' The log's score field holds the batting side's runs so far in this inning, not
                ' the game total.
                If PRun <> 0 Then
                    If Ining_Flag = 1 Then          '表裏フラグにより加算するプレイヤーを認識
                        GData.FScore(IningCount) = GData.FScore(IningCount) + PRun
                        GameLog(UBound(GameLog)).score = GData.FScore(IningCount)
                    Else
                        GData.SScore(IningCount) = GData.SScore(IningCount) + PRun
                        GameLog(UBound(GameLog)).score = GData.SScore(IningCount)
                    End If
                End If
                ' Cleared so the next at-bat does not reapply the same advance.
                RunCount = 0
            End If
            ' For every at-bat that is not the third out, the current state is written into the
            ' entry Start appended just before this call.
            GameLog(UBound(GameLog)).ining = IningCount         'バイアウト時以外もデータを追加
            GameLog(UBound(GameLog)).omoteura = Ining_Flag
            GameLog(UBound(GameLog)).R1 = CInt(GData.FirstRun)
            GameLog(UBound(GameLog)).R2 = CInt(GData.SecontRun)
            GameLog(UBound(GameLog)).R3 = CInt(GData.ThirdRun)
            GameLog(UBound(GameLog)).Ocount = GData.CountOut
            GameLog(UBound(GameLog)).Log = StrLog

            StrLog = ""
        Catch ex As Exception
            ' Reported with code 34 and then swallowed.
            FrmShow.err_log("34")
        End Try
    End Sub


    ''' <summary>
    ''' Runs at-bats until GameEnd_Flag is 1, and it depends on ShortGame_Init having run first.
    ''' </summary>
    Public Sub ShortGame_Start()
        Dim AtariNum As Integer

        Try
            Do Until GameEnd_Flag = 1                                'ゲームエンドフラグがオフの時実行

                ShortGame_StartInit()

                ' Each at-bat gets a fresh last element, which ShortGame_Reslt fills in; entry 0
                ' from Init stays as the starting record.
                ReDim Preserve GameLog(UBound(GameLog) + 1)
                'Atari処理

                AtariNum = generator.Next(0, P_data.Para(3)) - generator.Next(0, B_data.Para(1))

                ' AtariNum is a draw bounded by P_data.Para(3) minus a draw bounded by
                ' B_data.Para(1); a negative value is judged as a hit or a fine play, and any
                ' other value as an out or an error.
                Select Case AtariNum                                ' 乱数を判定
                    Case Is < 0
                        ' Tests the magnitude against thresholds from largest to smallest, so the
                        ' first match wins; with Para(1) = 35, a home run needs at least 33.25, a
                        ' triple 14, a double 5.25 and a single 3.5, and anything lower is a fine
                        ' play that counts as an out.
                        Select Case AtariNum * -1                   ' 乱数がマイナスの場合
                            Case Is >= B_data.Para(1) * (BCheckA / 100)
                                StrLog = "ホームラン"
                                RunCount = 4
                            Case Is >= B_data.Para(1) * (BCheckB / 100)
                                StrLog = "三塁打"
                                RunCount = 3
                            Case Is >= B_data.Para(1) * (BCheckC / 100)
                                StrLog = "二塁打"
                                RunCount = 2
                            Case Is >= B_data.Para(1) * (BCheckD / 100)
                                StrLog = "シングルヒット"
                                RunCount = 1
                            Case Else
                                StrLog = "ファインプレー"
                                GData.CountOut = GData.CountOut + 1
                        End Select
                    Case Else                                               ' それ以外の場合
                        ' With Para(3) = 80, a strikeout needs at least 76, a liner 48, a fly 32
                        ' and a grounder 16, and anything below 16, including 0, is an error.
                        Select Case AtariNum
                            Case Is >= P_data.Para(3) * (PCheckA / 100)
                                StrLog = "三振"
                                GData.CountOut = GData.CountOut + 1
                            Case Is >= P_data.Para(3) * (PCheckB / 100)
                                StrLog = "ライナー"
                                GData.CountOut = GData.CountOut + 1
                            Case Is >= P_data.Para(3) * (PCheckC / 100)
                                StrLog = "フライ"
                                GData.CountOut = GData.CountOut + 1
                            Case Is >= P_data.Para(3) * (PCheckD / 100)
                                StrLog = "ゴロ"
                                GData.CountOut = GData.CountOut + 1
                            Case Else
                                StrLog = "エラー"
                                ' An error puts the batter on first, so ShortGame_Reslt moves the
                                ' runners as it does for a single.
                                RunCount = 1 '仮（ファンブル扱い）
                        End Select
                End Select

                ' ShortGame_Reslt applies this at-bat before the loop checks GameEnd_Flag again.
                ShortGame_Reslt()
            Loop

        Catch ex As Exception
            ' Reported with code 35, and an exception here ends the game loop.
            FrmShow.err_log("35")
        End Try

    End Sub
End Module
