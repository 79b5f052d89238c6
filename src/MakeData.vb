''' <summary>
''' Generates roster files of random fixed-size byte records, reads them back into name lists and
''' player structures, and plays automatic tournament rounds over shared global state. ChrMake and
''' ChrMakeKan write records whose two-byte keys index the NameData tables. GetName, ADDGetMyTeam
''' and List_get2 read the yearly files, and each year goes into one of three slots chosen by year
''' Mod 3. MakeTournament plays one round for a group, updates SummerGameData and GameResult, and
''' calls List_get2 for the user's opponent. MakeKousien moves the national bracket forward four
''' games per call, and ADDGetMyTeam copies player structures out of bParaData2, which GetPara
''' loads.
''' </summary>
Module MakeData
    ''' <summary>
    ''' Team index whose lineup List_get2 builds; MakeTournament sets it to the user's opponent
    ''' before calling it.
    ''' </summary>
    Dim ScDataIdx As Integer
    ''' <summary>
    ''' Running index into tmpPlayerDataB while List_get2 appends players; index 0 is left empty, so
    ''' the first player lands at 1.
    ''' </summary>
    Dim ListIdx As Integer
    ''' <summary>
    ''' Slot filter read by List_get2; the value 0 admits all three slots.
    ''' </summary>
    Dim List_flag As Integer
    ''' <summary>
    ''' Writes one year's roster file of 80,000 random 20-byte records, 1,600,001 bytes in all, with
    ''' the loop stopping at offset 1,599,980. Bytes 0-1 and 2-3 hold the two name keys that GetName
    ''' and ADDGetMyTeam look up in NameData1 and NameData2. Bytes 4-9 hold six values from 0 to 99,
    ''' which they read as yInfo and mInfo, and bytes 10-19 stay zero. Any exception is logged with
    ''' code 28.
    ''' </summary>
    Public Sub ChrMake(ByVal SetYear As Integer)
        Try
            Dim NetPath As String = DirName & "\" & SetYear & FileStr
            Dim One_Data(1600000) As Byte
            Dim tmpRnd As Integer
            Dim tmpWkByte() As Byte
            Dim i As Integer
            For i = 0 To UBound(One_Data) - 20 Step 20
                ' The first key comes from a tiered spread, so small keys are most common. Since
                ' Random.Next excludes its upper bound, tmpRnd 0-4 (0.5%) gives 15001-24072, 5-17
                ' (1.3%) gives 10001-14999, 18-65 (4.8%) gives 5001-9999, 66-136 (7.1%) gives
                ' 2501-4999, 137-261 (12.5%) gives 1001-2499, 262-374 (11.3%) gives 501-999, and
                ' 375-999 (62.5%) gives 0-499.
                tmpRnd = generator.Next(0, 1000)
                If (tmpRnd < 5) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(15001, 24073))
                ElseIf (tmpRnd < 18) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(10001, 15000))
                ElseIf (tmpRnd < 66) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(5001, 10000))
                ElseIf (tmpRnd < 137) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(2501, 5000))
                ElseIf (tmpRnd < 262) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(1001, 2500))
                ElseIf (tmpRnd < 375) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(501, 1000))
                ElseIf (tmpRnd >= 375) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(0, 500))
                Else
                    tmpWkByte = BitConverter.GetBytes(generator.Next(0, 24073))
                End If
                ' Only the two low bytes of the four-byte Int32 are kept. Every key is below
                ' 32768, so BitConverter.ToInt16 on the reading side gives back the same positive
                ' value.
                One_Data(i) = tmpWkByte(0)
                One_Data(i + 1) = tmpWkByte(1)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 1000))
                One_Data(i + 2) = tmpWkByte(0)
                One_Data(i + 3) = tmpWkByte(1)
                ' Each of the six values is below 100, so its low byte alone holds it.
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 4) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 5) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 6) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 7) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 8) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 9) = tmpWkByte(0)
            Next
            System.IO.File.WriteAllBytes(NetPath, One_Data)
        Catch ex As Exception
            err_log("28")
        End Try
    End Sub

    ' 作成したデータをファイル化する

    Public Sub ChrMakeKan()
        ' Writes the SCKN file with one 100-byte record per ScData entry from index 0 to
        ' UBound(ScData) - 1, and names each entry from the keys just drawn. Bytes 0-3 and 30-33
        ' are two key pairs drawn as in ChrMake, bytes 4-9 and 34-39 hold six values below 100
        ' each, and every other byte stays zero. Record 0 differs: its first pair names nothing,
        ' and its second pair becomes the only entry of ManeName. Errors are logged with code 28.
        Try
            Dim NetPath As String = DirName & "\" & "SCKN"
            ' One_Data holds UBound(ScData) * 100 + 1 bytes. With UBound(ScData) = 50 the loop
            ' runs i = 0 to 4900 and writes records 0 to 49, so the last ScData entry gets no
            ' record.
            Dim One_Data(UBound(ScData) * 100) As Byte
            Dim tmpRnd As Integer
            Dim tmpWkByte() As Byte
            Dim i As Integer
            For i = 0 To UBound(One_Data) - 100 Step 100
                ' i / 100 is floating-point division, but i is a multiple of 100, so it gives an
                ' exact record index here and in the ScData subscripts below.
                If i / 100 >= UBound(ScData) Then
                    Exit For
                End If
                tmpRnd = generator.Next(0, 1000)
                If (tmpRnd < 5) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(15001, 24073))
                ElseIf (tmpRnd < 18) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(10001, 15000))
                ElseIf (tmpRnd < 66) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(5001, 10000))
                ElseIf (tmpRnd < 137) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(2501, 5000))
                ElseIf (tmpRnd < 262) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(1001, 2500))
                ElseIf (tmpRnd < 375) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(501, 1000))
                ElseIf (tmpRnd >= 375) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(0, 500))
                Else
                    tmpWkByte = BitConverter.GetBytes(generator.Next(0, 24073))
                End If
                One_Data(i) = tmpWkByte(0)
                One_Data(i + 1) = tmpWkByte(1)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 1000))
                One_Data(i + 2) = tmpWkByte(0)
                One_Data(i + 3) = tmpWkByte(1)
                ' The key pair is read back from the bytes just written rather than from
                ' tmpWkByte, which the second key has already replaced. This keeps KnName in step
                ' with the bytes stored in the file.
                If i > 0 Then
                    Dim Byte_Work1(1) As Byte
                    Dim NameKey1 As Int16
                    Dim NameKey2 As Int16
                    Byte_Work1 = New Byte() {0, 0}
                    Byte_Work1(0) = One_Data(i)
                    Byte_Work1(1) = One_Data(i + 1)
                    NameKey1 = BitConverter.ToInt16(Byte_Work1, 0)
                    Byte_Work1(0) = One_Data(i + 2)
                    Byte_Work1(1) = One_Data(i + 3)
                    NameKey2 = BitConverter.ToInt16(Byte_Work1, 0)
                    ' KnName joins a NameData1 entry and a NameData2 entry with a space, the same
                    ' pattern GetName uses for player names.
                    ScData(i / 100).KnName = NameData1(NameKey1) & " " & NameData2(NameKey2)
                End If
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 4) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 5) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 6) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 7) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 8) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 9) = tmpWkByte(0)
                ' The second key pair, at bytes 30-33, uses the same tiered draw, but its second
                ' key indexes NameData3 instead of NameData2.
                tmpRnd = generator.Next(0, 1000)
                If (tmpRnd < 5) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(15001, 24073))
                ElseIf (tmpRnd < 18) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(10001, 15000))
                ElseIf (tmpRnd < 66) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(5001, 10000))
                ElseIf (tmpRnd < 137) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(2501, 5000))
                ElseIf (tmpRnd < 262) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(1001, 2500))
                ElseIf (tmpRnd < 375) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(501, 1000))
                ElseIf (tmpRnd >= 375) Then
                    tmpWkByte = BitConverter.GetBytes(generator.Next(0, 500))
                Else
                    tmpWkByte = BitConverter.GetBytes(generator.Next(0, 24073))
                End If
                One_Data(i + 30) = tmpWkByte(0)
                One_Data(i + 31) = tmpWkByte(1)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 1000))
                One_Data(i + 32) = tmpWkByte(0)
                One_Data(i + 33) = tmpWkByte(1)
                If i = 0 Then
                    Dim Byte_Work1(1) As Byte
                    Dim NameKey1 As Int16
                    Dim NameKey2 As Int16
                    Byte_Work1 = New Byte() {0, 0}
                    ' ManeName is rebuilt with a single element, so after this run it holds only
                    ' record 0's name.
                    ReDim ManeName(0)
                    Byte_Work1(0) = One_Data(30)
                    Byte_Work1(1) = One_Data(31)
                    NameKey1 = BitConverter.ToInt16(Byte_Work1, 0)
                    Byte_Work1(0) = One_Data(32)
                    Byte_Work1(1) = One_Data(33)
                    NameKey2 = BitConverter.ToInt16(Byte_Work1, 0)
                    ManeName(0) = NameData1(NameKey1) & " " & NameData3(NameKey2)
                End If
                If i > 0 Then
                    Dim Byte_Work1(1) As Byte
                    Dim NameKey1 As Int16
                    Dim NameKey2 As Int16
                    Byte_Work1 = New Byte() {0, 0}
                    Byte_Work1(0) = One_Data(i + 30)
                    Byte_Work1(1) = One_Data(i + 31)
                    NameKey1 = BitConverter.ToInt16(Byte_Work1, 0)
                    Byte_Work1(0) = One_Data(i + 32)
                    Byte_Work1(1) = One_Data(i + 33)
                    NameKey2 = BitConverter.ToInt16(Byte_Work1, 0)
                    ' MnName1 takes the pair at bytes 30-33 of each record after the first, so
                    ' this method does not set ScData(0).MnName1.
                    ScData(i / 100).MnName1 = NameData1(NameKey1) & " " & NameData3(NameKey2)
                End If
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 34) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 35) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 36) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 37) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 38) = tmpWkByte(0)
                tmpWkByte = BitConverter.GetBytes(generator.Next(0, 100))
                One_Data(i + 39) = tmpWkByte(0)
            Next
            System.IO.File.WriteAllBytes(NetPath, One_Data)
        Catch ex As Exception
            err_log("28")
        End Try
    End Sub
    ''' <summary>
    ''' Loads up to 20 consecutive 20-byte records, starting at record TeamCode, from each file for
    ''' SetYear down to SetYear - LoopCount. (year - 2005) Mod 3 sends each year to list A, B or C:
    ''' with SetYear 2010 and LoopCount 2, 2010 goes to C, 2009 to B and 2008 to A. nRead restarts
    ''' at 0 and every store does ReDim Preserve to nRead, so each slot's arrays end with exactly
    ''' that year's records.
    ''' </summary>
    Public Sub GetName(ByVal SetYear As Integer, ByVal TeamCode As Integer, ByVal LoopCount As Integer)
        Dim One_Data1() As Byte
        Dim Byte_Work1(1) As Byte
        Dim nRead As Integer
        Dim NameKey1 As Int16
        Dim NameKey2 As Int16
        Dim yInfo(2) As Integer
        Dim mInfo(2) As Integer
        Dim NetPath As String
        Dim RecPos As Integer
        Dim matome As Integer
        For matome = 0 To LoopCount
            NetPath = DirName & "\" & SetYear - matome & FileStr
            'ファイル有無チェックFILE-NO-CHECK
            If System.IO.File.Exists(NetPath) = False Then
                MsgBox("データファイルが見つかりません。", vbOKOnly, GameTitle)
                End_Event()
            End If
            'ファイル読込READ-FILE
            One_Data1 = IO.File.ReadAllBytes(NetPath)
            nRead = 0
            ' RecPos stops at UBound - 20, so a record is read only when all 20 of its bytes lie
            ' in the file. A TeamCode near the end of the file can therefore yield fewer than 20
            ' records.
            For RecPos = (TeamCode * 20) To UBound(One_Data1) - 20 Step 20
                Byte_Work1 = New Byte() {0, 0}
                Byte_Work1(0) = One_Data1(RecPos)
                Byte_Work1(1) = One_Data1(RecPos + 1)
                ' Keys are decoded as Int16 in the byte order BitConverter used when ChrMake wrote
                ' them, and they index NameData1 and NameData2 directly.
                NameKey1 = BitConverter.ToInt16(Byte_Work1, 0)
                Byte_Work1(0) = One_Data1(RecPos + 2)
                Byte_Work1(1) = One_Data1(RecPos + 3)
                NameKey2 = BitConverter.ToInt16(Byte_Work1, 0)
                ' yInfo takes bytes 4-6 and mInfo takes bytes 7-9, the six values below 100.
                yInfo(0) = One_Data1(RecPos + 4)
                yInfo(1) = One_Data1(RecPos + 5)
                yInfo(2) = One_Data1(RecPos + 6)
                mInfo(0) = One_Data1(RecPos + 7)
                mInfo(1) = One_Data1(RecPos + 8)
                mInfo(2) = One_Data1(RecPos + 9)
                '名前作成
                Select Case (SetYear - matome - 2005) Mod 3
                    Case 0
                        ReDim Preserve PlayerListA(nRead)
                        ReDim Preserve PlayerDataA(nRead)
                        PlayerListA(nRead) = NameData1(NameKey1) & " " & NameData2(NameKey2)
                        PlayerDataA(nRead).PlayerDataA = yInfo(0)
                        PlayerDataA(nRead).PlayerDataB = yInfo(1)
                        PlayerDataA(nRead).PlayerDataC = yInfo(2)
                        PlayerDataA(nRead).PlayerExpA = mInfo(0)
                        PlayerDataA(nRead).PlayerExpB = mInfo(1)
                        PlayerDataA(nRead).PlayerExpC = mInfo(2)
                    Case 1
                        ReDim Preserve PlayerListB(nRead)
                        ReDim Preserve PlayerDataB(nRead)
                        PlayerListB(nRead) = NameData1(NameKey1) & " " & NameData2(NameKey2)
                        PlayerDataB(nRead).PlayerDataA = yInfo(0)
                        PlayerDataB(nRead).PlayerDataB = yInfo(1)
                        PlayerDataB(nRead).PlayerDataC = yInfo(2)
                        PlayerDataB(nRead).PlayerExpA = mInfo(0)
                        PlayerDataB(nRead).PlayerExpB = mInfo(1)
                        PlayerDataB(nRead).PlayerExpC = mInfo(2)
                    Case 2
                        ReDim Preserve PlayerListC(nRead)
                        ReDim Preserve PlayerDataC(nRead)
                        PlayerListC(nRead) = NameData1(NameKey1) & " " & NameData2(NameKey2)
                        PlayerDataC(nRead).PlayerDataA = yInfo(0)
                        PlayerDataC(nRead).PlayerDataB = yInfo(1)
                        PlayerDataC(nRead).PlayerDataC = yInfo(2)
                        PlayerDataC(nRead).PlayerExpA = mInfo(0)
                        PlayerDataC(nRead).PlayerExpB = mInfo(1)
                        PlayerDataC(nRead).PlayerExpC = mInfo(2)
                End Select
                nRead = nRead + 1
                ' The cap is twenty records per year, however many remain in the file.
                If nRead = 20 Then
                    Exit For
                End If
            Next
        Next
    End Sub
    Public Sub GetPara()
        Try
            ' Loads the system parameter files from SysDirName rather than DirName. ADDGetMyTeam
            ' reads player structures out of bParaData2, so it needs this buffer filled first.
            ' Errors are logged with code 30.
            Dim NetPath As String = SysDirName & "\" & "systemE"
            If System.IO.File.Exists(NetPath) = False Then
                MsgBox("データファイルが見つかりません。", vbOKOnly, GameTitle)
                End_Event()
            End If
            bParaData1 = IO.File.ReadAllBytes(NetPath)
            NetPath = SysDirName & "\" & "systemF"
            If System.IO.File.Exists(NetPath) = False Then
                MsgBox("データファイルが見つかりません。", vbOKOnly, GameTitle)
                End_Event()
            End If
            bParaData2 = IO.File.ReadAllBytes(NetPath)
            NetPath = SysDirName & "\" & "systemG"
            If System.IO.File.Exists(NetPath) = False Then
                MsgBox("データファイルが見つかりません。", vbOKOnly, GameTitle)
                End_Event()
            End If
            bParaData2 = IO.File.ReadAllBytes(NetPath)
        Catch ex As Exception
            err_log("30")
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes three labels on the main form from globals: the money with the 万円 unit, then the
    ''' total record and the current record as wins 勝, losses 負 and draws 分.
    ''' </summary>
    Public Sub Main_Dsp()
        'メイン画面表示
        FormMain.lbl_mony.Text = DefMony & "万円"
        FormMain.lbl_total.Text = TotalWin & "勝" & TotalLose & "負" & TotalDorw & "分"
        FormMain.lbl_now.Text = NowWin & "勝" & NowLose & "負" & NowDorw & "分"
    End Sub
    ''' <summary>
    ''' Plays round GameSta for every team of group GroupID and records who advances. Each group
    ''' owns a 300-byte slice of SummerGameMake, whose entries serve as team indexes into ToScData,
    ''' and of SummerGameData, which holds the round each team has reached. A team plays only while
    ''' its byte equals GameSta, and a win or a bye sets it to GameSta + 1. Teams are split into
    ''' blocks, and a block with a single survivor is held over to meet the next one. Errors are
    ''' logged with code 31.
    ''' </summary>
    Public Sub MakeTournament(ByVal GameSta As Integer, ByVal GroupID As Integer)
        Dim BlockSize As Integer
        Dim BlockRest As Integer
        Dim nAdd As Integer
        Dim CntAdd As Integer
        Dim NowTeamCount As Integer
        Dim OddFlag As Integer
        Dim TomurnmentFlag As Integer
        Dim Loop1 As Integer
        Dim Loop2 As Integer
        Dim Loop3 As Integer
        Dim GameKeyFlag As Integer
        Dim NokoriTeamCount As Integer
        Dim GroupList() As GroupTeamList
        'greenerダミーフラグ
        Dim GreenerDumyFlag As Integer
        Dim teamnum As Integer
        Dim GreenerTeamID As Integer
        Dim GreenerTeamPtr As Integer
        Dim greenerCount As Integer
        Try


            'ofsetに渡すグループの全チームを最初のチームから設定
            GreenerTeamID = -1
            GreenerTeamPtr = -1
            TomurnmentFlag = 1
            GameKeyFlag = 1
            NowTeamCount = 0
            ' NokoriTeamCount ends as the largest block's slot count. CntAdd starts at 1, so
            ' CntAdd - 1 is the number of teams still in the round.
            NokoriTeamCount = 1
            CntAdd = 1
            'まず、対象となるＧｒｏｕｐのチームデータを取得する

            '対象データ分のバッファを用意する
            ReDim ToScData(0)
            ' ToScData keeps the group's ScData entries in their original order. The team IDs read
            ' from SummerGameMake index this list, for example when the ShortGame.PData names are
            ' filled in.
            For Loop3 = 0 To UBound(ScData)
                If ScData(Loop3).ScData1 = GroupID Then
                    ReDim Preserve ToScData(teamnum)
                    ToScData(teamnum) = ScData(Loop3)
                    teamnum += 1
                End If
            Next

            Dim StuTeamData1() As Byte
            ReDim StuTeamData1(teamnum - 1)
            Array.Copy(SummerGameMake, 300 * GroupID, StuTeamData1, 0, teamnum)

            Dim StuTeamData() As Byte
            ReDim StuTeamData(teamnum - 1)
            '上がったチームリスト
            Array.Copy(SummerGameData, 300 * GroupID, StuTeamData, 0, teamnum)
            ' In round 1, every team of the group is first marked as being in that round.
            If GameSta = 1 Then
                For Loop3 = 0 To teamnum - 1 Step 1
                    SummerGameData(300 * GroupID + Loop3) = GameSta
                Next Loop3
            End If
            For Loop3 = 0 To teamnum - 1 Step 1
                If SummerGameData(300 * GroupID + Loop3) = GameSta Then
                    CntAdd += 1
                End If
            Next Loop3
            ' UBound is one less than the team count, so 2 to 9 teams give 1 block, 10 to 17 give
            ' 2, 18 to 33 give 4, and so on up to 64 blocks for 513 teams.
            Select Case UBound(StuTeamData1)
                Case 1 To 8
                    greenerCount = 1
                Case 9 To 16
                    greenerCount = 2
                Case 17 To 32
                    greenerCount = 4
                Case 33 To 64
                    greenerCount = 8
                Case 65 To 128
                    greenerCount = 16
                Case 129 To 256
                    greenerCount = 32
                Case 257 To 512
                    greenerCount = 64
            End Select
            'グループ構造体を作成(グリナー分+1
            ReDim GroupList(greenerCount)
            ' Teams are spread evenly over the GroupList entries, and the remainder goes one each
            ' to entries 2, 3 and so on. With 22 teams, greenerCount is 4, BlockSize 5 and
            ' BlockRest 2, so entries 1 to 4 get 5, 6, 6 and 5 slots.
            BlockSize = Int((UBound(StuTeamData1) + 1) / greenerCount)
            BlockRest = (UBound(StuTeamData1) + 1) Mod greenerCount
            For Loop1 = 1 To greenerCount
                If (Loop1 <= (BlockRest + 1) And BlockRest <> 0) And Loop1 <> 1 Then
                    ' Team arrays are used from index 1, so ReDim to n gives n usable slots and
                    ' index 0 stays empty.
                    ReDim GroupList(Loop1).Team(BlockSize + 1)
                    nAdd = BlockSize + 1
                Else
                    ReDim GroupList(Loop1).Team(BlockSize)
                    nAdd = BlockSize
                End If
                If nAdd > NokoriTeamCount Then
                    NokoriTeamCount = nAdd
                End If
            Next Loop1
            For Loop1 = 1 To greenerCount
                ' These two arrays are rebuilt for each block. tmpKeepID2 is declared without an
                ' initializer and keeps its value across iterations, so it walks positions 1 to
                ' teamnum in order across all blocks.
                Dim tmpTeamID1(UBound(GroupList(Loop1).Team)) As Integer
                Dim tmpTeamID2(UBound(GroupList(Loop1).Team)) As Integer
                Dim tmpKeepID As Integer
                Dim tmpKeepID2 As Integer
                TomurnmentFlag = 1
                For Loop2 = 1 To UBound(GroupList(Loop1).Team)
                    tmpKeepID2 = tmpKeepID2 + 1

                    ' Only teams still in this round are collected. Survivor k is tmpTeamID1(k),
                    ' 1-based, holding the team ID, and its slice offset is tmpTeamID2(k - 1),
                    ' 0-based.
                    If SummerGameData(300 * GroupID + tmpKeepID2 - 1) = GameSta Then

                        tmpTeamID1(TomurnmentFlag) = StuTeamData1(tmpKeepID2 - 1)
                        tmpTeamID2(TomurnmentFlag - 1) = tmpKeepID2 - 1
                        TomurnmentFlag = TomurnmentFlag + 1

                    End If
                Next Loop2
                tmpKeepID = TomurnmentFlag - 1
                '1チームのみのチームがあっただけの場合、不戦勝とする
                If GreenerTeamID <> -1 And tmpKeepID > 1 Then
                    NowTeamCount = 0
                    GreenerTeamID = -1
                    SummerGameData(300 * GroupID + GreenerTeamPtr) = GameSta + 1
                End If
                ' In round 3 with blocks of more than four slots, the held-over team and this
                ' block's first survivor both advance when the last two blocks are equal in size
                ' or the second-to-last block has four slots.
                If NokoriTeamCount > 4 And GameSta = 3 And GreenerTeamID <> -1 Then
                    If (UBound(GroupList(greenerCount).Team) = UBound(GroupList(greenerCount - 1).Team) Or UBound(GroupList(greenerCount - 1).Team) = 4) Then
                        NowTeamCount = 0
                        GreenerTeamID = -1
                        SummerGameData(300 * GroupID + GreenerTeamPtr) = GameSta + 1
                        SummerGameData(300 * GroupID + tmpTeamID2(0)) = GameSta + 1
                    End If

                End If
                ' A block with one survivor either holds it over or pairs it with the team already
                ' held into a two-team game. A block with no survivors plays nothing, and two or
                ' more survivors play in pairs.
                If tmpKeepID = 1 Then
                    If GreenerTeamID = -1 Then
                        'グリナーダミーを設定する
                        GreenerTeamID = tmpTeamID1(1)
                        GreenerTeamPtr = tmpTeamID2(0)
                        NowTeamCount = 1
                    Else
                        '前回のグリナーダミーを設定する
                        tmpTeamID1(2) = tmpTeamID1(1)
                        tmpTeamID1(1) = GreenerTeamID
                        tmpTeamID2(1) = tmpTeamID2(0)
                        tmpTeamID2(0) = GreenerTeamPtr
                        tmpKeepID = 2
                        NowTeamCount = 0
                        GreenerTeamID = -1
                        ' Only in this merged case is the round named by the number of teams left.
                        ' A count of 8 gives the quarterfinal, 4 the semifinal and 2 the final,
                        ' each setting its own GameResult flag, and any other count uses the
                        ' numbered round title.
                        Select Case CntAdd - 1
                            Case 8
                                '８の場合、準々決勝
                                GameResult(GroupID).Result(2) = 1
                                SubGame_Title = "準々決勝"
                            Case 4
                                GameResult(GroupID).Result(3) = 1
                                SubGame_Title = "準決勝"
                            Case 2
                                GameResult(GroupID).Result(4) = 1
                                SubGame_Title = "決勝"
                            Case Else

                                SubGame_Title = GameSta & "回戦"
                                GameResult(GroupID).Result(1) = GameSta
                                NowTeamCount = 0
                        End Select

                    End If
                ElseIf tmpKeepID = 0 Then
                    NowTeamCount = 1
                Else

                    SubGame_Title = GameSta & "回戦"
                    GameResult(GroupID).Result(1) = GameSta
                    NowTeamCount = 0
                End If
                ' NowTeamCount 0 means this block plays now; 1 means it was held over or had no
                ' survivors.
                If NowTeamCount = 0 Then


                    ' Only 2, 4, 6 and 8 survivors count as even. Any other count, including 10,
                    ' sets OddFlag, so the pairing loop starts at the second survivor.
                    Select Case tmpKeepID
                        Case 2, 4, 6, 8
                            OddFlag = 0
                        Case Else
                            OddFlag = 1
                    End Select
                    'ファイナルブロックチームを探す
                    GameKeyFlag = 1
                    GreenerDumyFlag = 1
                    '一回戦でかちぬきチームが一組しかないとき、不戦勝とする
                    If OddFlag = 1 And (SubGame_Title = "1回戦" Or SubGame_Title = "2回戦" Or SubGame_Title = "3回戦" Or SubGame_Title = "4回戦" Or SubGame_Title = "5回戦") Then
                        SummerGameData(300 * GroupID + tmpTeamID2(GameKeyFlag - 1)) = GameSta + 1
                        GreenerDumyFlag = GreenerDumyFlag + 1
                        GameKeyFlag = 2
                    End If
                    ' Loop2 is the first team of each pair, and one more is added to it after each
                    ' game, so it steps by two. With 10 survivors in round 1, survivor 1 gets the
                    ' bye above, the games are 2-3, 4-5, 6-7 and 8-9, and Loop2 = 10 reaches the
                    ' bye branch.
                    For Loop2 = 1 + OddFlag To tmpKeepID
                        If Loop2 >= tmpKeepID Then
                            '不戦勝なので次の回戦へ
                            SummerGameData(300 * GroupID + tmpTeamID2(GreenerDumyFlag - 1) - 1) = GameSta + 1
                            GreenerDumyFlag = GreenerDumyFlag + 1
                        Else
                            ' For round 3 blocks with more than eight survivors, under the same
                            ' block-size test used earlier, the entries named by tmpTeamID1(Loop2
                            ' + 1) and tmpTeamID1(Loop2 + 2) are also marked as advanced.
                            If tmpKeepID > 8 And GameSta = 3 Then
                                If (UBound(GroupList(greenerCount).Team) = UBound(GroupList(greenerCount - 1).Team) Or UBound(GroupList(greenerCount - 1).Team) = 8) Then
                                    NowTeamCount = 1
                                    '設定

                                    SummerGameData(300 * GroupID + tmpTeamID1(Loop2 + 1)) = GameSta + 1
                                    SummerGameData(300 * GroupID + tmpTeamID1(Loop2 + 2)) = GameSta + 1
                                End If
                            End If


                            ' The GData scores read below come from the game these two calls run.
                            ShortGame_Init()
                            ShortGame_Start()
                            ' When the user's team plays in the user's group, the game is copied
                            ' into ShortGame.PData and MainGameLog and MyGameFlag is raised. The
                            ' opponent's ID then goes to ScDataIdx so that List_get2 builds that
                            ' team's lineup.
                            If GroupID = SysPara1 And (tmpTeamID1(Loop2) = UserTeamID Or tmpTeamID1(Loop2 + 1) = UserTeamID) Then
                                ShortGame.PData.FName = ToScData(tmpTeamID1(Loop2)).ScName
                                ShortGame.PData.FScore = GData.FScore
                                ShortGame.PData.FHit = GData.FHit
                                ShortGame.PData.FErr = GData.FErr
                                ShortGame.PData.SName = ToScData(tmpTeamID1(Loop2 + 1)).ScName
                                ShortGame.PData.SScore = GData.SScore
                                ShortGame.PData.SHit = GData.SHit
                                ShortGame.PData.SErr = GData.SErr
                                ShortGame.PData.Title = SubGame_Title
                                MainGameLog = GameLog
                                MyGameFlag = 1
                                If tmpTeamID1(Loop2) = UserTeamID Then
                                    ScDataIdx = tmpTeamID1(Loop2 + 1)
                                    List_get2()
                                Else
                                    ScDataIdx = tmpTeamID1(Loop2)
                                    List_get2()
                                End If
                            End If


                            ' A higher first score advances the first team; a tie or a higher
                            ' second score advances the second. In the final, the winner's ID is
                            ' also stored in SummerGameTeam(GroupID - 1).
                            If GData.FScore(0) > GData.SScore(0) Then
                                SummerGameData(300 * GroupID + tmpTeamID2(Loop2 - 1)) = GameSta + 1
                                '優勝の場合
                                If GameResult(GroupID).Result(4) = 1 Then
                                    SummerGameTeam(GroupID - 1) = tmpTeamID1(Loop2)
                                End If
                            Else
                                SummerGameData(300 * GroupID + tmpTeamID2(Loop2)) = GameSta + 1
                                If GameResult(GroupID).Result(4) = 1 Then
                                    SummerGameTeam(GroupID - 1) = tmpTeamID1(Loop2 + 1)
                                End If

                            End If

                            ' Result(0) counts the games logged for the group, and game n fills
                            ' Result(15n + 1) to Result(15n + 12). These hold six flags set to 1,
                            ' the round, the teams left in it, both team IDs and both scores, so
                            ' the first game writes Result(16) to Result(27).
                            GameResult(GroupID).Result(0) += 1
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 1) = 1
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 2) = 1
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 3) = 1
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 4) = 1
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 5) = 1
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 6) = 1
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 7) = GameSta
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 8) = CntAdd - 1
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 9) = tmpTeamID1(Loop2)
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 10) = tmpTeamID1(Loop2 + 1)
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 11) = GData.FScore(0)
                            GameResult(GroupID).Result(15 * (GameResult(GroupID).Result(0)) + 12) = GData.SScore(0)

                            ' GreenerDumyFlag moves past both teams of the pair, which keeps it in
                            ' step with the survivor index used by the bye branch.
                            GreenerDumyFlag = GreenerDumyFlag + 2
                            GameKeyFlag = GameKeyFlag + 1
                            Loop2 = Loop2 + 1
                        End If
                    Next

                End If
            Next

            ' A team still held over after the last block has no one left to play, so it advances.
            If GreenerTeamID <> -1 Then
                '不戦勝とする
                NowTeamCount = 0
                GreenerTeamID = -1
                SummerGameData(300 * GroupID + GreenerTeamPtr) = GameSta + 1
            End If

        Catch ex As Exception
            err_log("31")
        End Try
    End Sub
    ''' <summary>
    ''' Returns a random order of the bytes 0 to size - 1 using a forward Fisher-Yates shuffle; size
    ''' 9 gives each of 0 to 8 exactly once. Size 0 gives an empty array. CByte throws for values
    ''' past 255, so for size above 256 the error is logged with code 32 and the array comes back
    ''' unshuffled with its unfilled places zero.
    ''' </summary>
    Public Function GenerateArray(ByVal size As Integer) As Byte()
        ' 配列を作成する
        Dim array(size - 1) As Byte
        Try


            For i As Integer = 0 To size - 1
                array(i) = CByte(i)
            Next

            ' 配列をシャッフルする
            Dim randomizer As New Random()
            For i As Integer = 0 To size - 1
                ' j is drawn from i up to size - 1, so each place swaps with itself or with a
                ' later place, which gives every ordering the same chance.
                Dim j As Integer = randomizer.Next(i, size)
                Dim tmp As Byte = array(j)
                array(j) = array(i)
                array(i) = tmp
            Next

            Return array
        Catch ex As Exception
            err_log("32")
            Return array
        End Try

    End Function

    ''' <summary>
    ''' True only while Application.Exit is running inside End_Event.
    ''' </summary>
    Private Exiting As Boolean

    Public Sub End_Event()
        ' Mono's Application.Exit raises FormClosing on every open form, and most screens call
        ' End_Event from that handler: a call made while the exit is under way returns at once.
        If Exiting Then Exit Sub
        Exiting = True
        Application.Exit()
        ' Cleared once Application.Exit returns, so a later End_Event call can start a new exit.
        Exiting = False
    End Sub
    ''' <summary>
    ''' Plays the next four national games and carries each winner into the next round's array.
    ''' Summer_NowGame is the current round, from 1 to 6, and Summer_Count is the number of games
    ''' played in it. A round with teams at entries 1 to UBound has UBound / 2 games, and game k
    ''' pairs entries 2k - 1 and 2k. Errors are logged with code 36.
    ''' </summary>
    Public Sub MakeKousien(ByVal iDay As Integer)
        '高校野球の自動戦
        Dim Flag1 As Integer = 0
        Dim Flag2 As Integer = 0
        Try

            For Flag1 = 1 To 4
                ' The round switch is checked before each game, so the pass after a round's last
                ' game resets Summer_Count and moves on. With UBound(Team3) = 16, the pass after
                ' game 8 finds Summer_Count = 8 and starts round 4.
                Select Case Summer_NowGame
                    Case 1
                        If Summer_Count = UBound(Summer_GameResult.Team1) / 2 Then
                            Summer_Count = 0
                            Summer_NowGame = 2
                        End If
                    Case 2
                        If Summer_Count = UBound(Summer_GameResult.Team2) / 2 Then
                            Summer_Count = 0
                            Summer_NowGame = 3
                        End If
                    Case 3
                        If Summer_Count = UBound(Summer_GameResult.Team3) / 2 Then
                            Summer_Count = 0
                            Summer_NowGame = 4
                            ' ReDim without Preserve gives Team4 a new array while
                            ' tmp_GameResult.Team4 keeps the old one. Entries 1 to 8 can then be
                            ' refilled from the old array in the random order that
                            ' GenerateArray(8) returns.
                            tmp_GameResult.Team4 = Summer_GameResult.Team4
                            ReDim Summer_GameResult.Team4(8)
                            Dim TName1() As Byte
                            TName1 = GenerateArray(8)
                            Summer_GameResult.Team4(1) = tmp_GameResult.Team4(TName1(0) + 1)
                            Summer_GameResult.Team4(2) = tmp_GameResult.Team4(TName1(1) + 1)
                            Summer_GameResult.Team4(3) = tmp_GameResult.Team4(TName1(2) + 1)
                            Summer_GameResult.Team4(4) = tmp_GameResult.Team4(TName1(3) + 1)
                            Summer_GameResult.Team4(5) = tmp_GameResult.Team4(TName1(4) + 1)
                            Summer_GameResult.Team4(6) = tmp_GameResult.Team4(TName1(5) + 1)
                            Summer_GameResult.Team4(7) = tmp_GameResult.Team4(TName1(6) + 1)
                            Summer_GameResult.Team4(8) = tmp_GameResult.Team4(TName1(7) + 1)

                        End If
                    Case 4
                        If Summer_Count = UBound(Summer_GameResult.Team4) / 2 Then
                            Summer_Count = 0
                            Summer_NowGame = 5
                        End If
                    Case 5
                        If Summer_Count = UBound(Summer_GameResult.Team5) / 2 Then
                            Summer_Count = 0
                            Summer_NowGame = 6
                        End If
                    Case 6

                End Select

                Summer_Count += 1
                ShortGame_Init()
                ShortGame_Start()

                ' A higher FScore(0) carries forward the entry at 2k; otherwise, ties included,
                ' the entry at 2k - 1 goes on. Its Tiku value moves with it.
                If GData.FScore(0) > GData.SScore(0) Then
                    Select Case Summer_NowGame
                        Case 1
                            ' Round 1 winners start at Team2 entry 16, so game 1 fills Team2(16)
                            ' and entries 1 to 15 are not written here. In later rounds, the
                            ' winner of game k goes to entry k.
                            Summer_GameResult.Team2(Summer_Count + 15).Team = Summer_GameResult.Team1(Summer_Count * 2).Team
                            Summer_GameResult.Team2(Summer_Count + 15).Tiku = Summer_GameResult.Team1(Summer_Count * 2).Tiku
                        Case 2
                            Summer_GameResult.Team3(Summer_Count).Team = Summer_GameResult.Team2(Summer_Count * 2).Team
                            Summer_GameResult.Team3(Summer_Count).Tiku = Summer_GameResult.Team2(Summer_Count * 2).Tiku
                        Case 3
                            Summer_GameResult.Team4(Summer_Count).Team = Summer_GameResult.Team3(Summer_Count * 2).Team
                            Summer_GameResult.Team4(Summer_Count).Tiku = Summer_GameResult.Team3(Summer_Count * 2).Tiku
                        Case 4
                            Summer_GameResult.Team5(Summer_Count).Team = Summer_GameResult.Team4(Summer_Count * 2).Team
                            Summer_GameResult.Team5(Summer_Count).Tiku = Summer_GameResult.Team4(Summer_Count * 2).Tiku
                        Case 5
                            Summer_GameResult.Team6(Summer_Count).Team = Summer_GameResult.Team5(Summer_Count * 2).Team
                            Summer_GameResult.Team6(Summer_Count).Tiku = Summer_GameResult.Team5(Summer_Count * 2).Tiku
                        ' In round 6 the game is still played and counted, but no winner is
                        ' carried anywhere.
                        Case 6
                    End Select
                Else
                    Select Case Summer_NowGame
                        Case 1
                            Summer_GameResult.Team2(Summer_Count + 15).Team = Summer_GameResult.Team1(Summer_Count * 2 - 1).Team
                            Summer_GameResult.Team2(Summer_Count + 15).Tiku = Summer_GameResult.Team1(Summer_Count * 2 - 1).Tiku
                        Case 2
                            Summer_GameResult.Team3(Summer_Count).Team = Summer_GameResult.Team2(Summer_Count * 2 - 1).Team
                            Summer_GameResult.Team3(Summer_Count).Tiku = Summer_GameResult.Team2(Summer_Count * 2 - 1).Tiku
                        Case 3
                            Summer_GameResult.Team4(Summer_Count).Team = Summer_GameResult.Team3(Summer_Count * 2 - 1).Team
                            Summer_GameResult.Team4(Summer_Count).Tiku = Summer_GameResult.Team3(Summer_Count * 2 - 1).Tiku
                        Case 4
                            Summer_GameResult.Team5(Summer_Count).Team = Summer_GameResult.Team4(Summer_Count * 2 - 1).Team
                            Summer_GameResult.Team5(Summer_Count).Tiku = Summer_GameResult.Team4(Summer_Count * 2 - 1).Tiku
                        Case 5
                            Summer_GameResult.Team6(Summer_Count).Team = Summer_GameResult.Team5(Summer_Count * 2 - 1).Team
                            Summer_GameResult.Team6(Summer_Count).Tiku = Summer_GameResult.Team5(Summer_Count * 2 - 1).Tiku
                        Case 6
                    End Select
                End If
            Next
        Catch ex As Exception
            err_log("36")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds entries 0 to 59 of Player. The existing entries move down by 20, and entries 40 to
    ''' 59 are filled from the first 20 records of the SetYear file. Each new player keeps its two
    ''' name keys as IDs, and its Kdata, Pdata and Bdata structures are copied from bParaData2 at
    ''' offsets of 50 times the record's bytes 4, 5 and 6.
    ''' </summary>
    Public Sub ADDGetMyTeam(ByVal SetYear As Integer)
        Dim One_Data1() As Byte
        Dim Byte_Work1(1) As Byte
        Dim nRead As Integer
        Dim yInfo(2) As Integer
        Dim mInfo(2) As Integer
        Dim NetPath As String
        Dim NameKey1 As Short
        Dim NameKey2 As Short
        Dim Loop1 As Integer
        NetPath = DirName & "\" & SetYear & FileStr
        'ファイル有無チェックFILE-NO-CHECK
        If System.IO.File.Exists(NetPath) = False Then
            MsgBox("データファイルが見つかりません。", vbOKOnly, GameTitle)
            End_Event()
        End If
        'ファイル読込READ-FILE
        One_Data1 = IO.File.ReadAllBytes(NetPath)
        nRead = 0

        Dim Sdata As Int32
        Dim pBuf As IntPtr


        '前半20はAチーム　１章はBチーム　2章はCチーム
        ' 元データクリア

        For nRead = 0 To UBound(Player)
            ' Ascending order matters here. Entries 20 to 39 are copied down before entries 40 to
            ' 59 overwrite them, and 40 to 59 are cleared only after they have been copied.
            Select Case nRead
                Case 0 To 19
                    Player(nRead) = Player(nRead + 20)
                Case 20 To 39
                    Player(nRead) = Player(nRead + 20)
                Case 40 To 59
                    Player(nRead) = Nothing
            End Select

        Next
        For Loop1 = 0 To 19


            Byte_Work1 = New Byte() {0, 0}
            ' The new players always come from records 0 to 19 of the file, which start 20 bytes
            ' apart.
            Byte_Work1(0) = One_Data1(Loop1 * 20)
            Byte_Work1(1) = One_Data1(Loop1 * 20 + 1)
            NameKey1 = BitConverter.ToInt16(Byte_Work1, 0)
            Byte_Work1(0) = One_Data1((Loop1 * 20) + 2)
            Byte_Work1(1) = One_Data1((Loop1 * 20) + 3)
            NameKey2 = BitConverter.ToInt16(Byte_Work1, 0)
            yInfo(0) = One_Data1((Loop1 * 20) + 4)
            yInfo(1) = One_Data1((Loop1 * 20) + 5)
            yInfo(2) = One_Data1((Loop1 * 20) + 6)
            mInfo(0) = One_Data1((Loop1 * 20) + 7)
            mInfo(1) = One_Data1((Loop1 * 20) + 8)
            mInfo(2) = One_Data1((Loop1 * 20) + 9)
            Player(Loop1 + 40).NameID1 = NameKey1
            Player(Loop1 + 40).NameID2 = NameKey2
            ' PlayStatsSave is reset to a single element for the new player.
            ReDim Player(Loop1 + 40).PlayStatsSave(0)
            ' Each structure is filled by copying Marshal.SizeOf bytes from bParaData2 into
            ' unmanaged memory and reading them back with PtrToStructure. For example, a value of
            ' 12 in byte 4 starts Kdata at offset 600. The memory is freed after each read, and
            ' offset plus size must stay within bParaData2.
            Sdata = System.Runtime.InteropServices.Marshal.SizeOf(Player(Loop1 + 40).Kdata)
            pBuf = System.Runtime.InteropServices.Marshal.AllocHGlobal(Sdata)
            System.Runtime.InteropServices.Marshal.Copy(bParaData2, (yInfo(0) * 50), pBuf, Sdata)
            Player(Loop1 + 40).Kdata = CType(System.Runtime.InteropServices.Marshal.PtrToStructure(pBuf, GetType(Player_K_Data)), Player_K_Data)
            System.Runtime.InteropServices.Marshal.FreeHGlobal(pBuf)
            Sdata = System.Runtime.InteropServices.Marshal.SizeOf(Player(Loop1 + 40).Pdata)
            pBuf = System.Runtime.InteropServices.Marshal.AllocHGlobal(Sdata)
            System.Runtime.InteropServices.Marshal.Copy(bParaData2, (yInfo(1) * 50), pBuf, Sdata)
            Player(Loop1 + 40).Pdata = CType(System.Runtime.InteropServices.Marshal.PtrToStructure(pBuf, GetType(Player_P_data)), Player_P_data)
            System.Runtime.InteropServices.Marshal.FreeHGlobal(pBuf)
            Sdata = System.Runtime.InteropServices.Marshal.SizeOf(Player(Loop1 + 40).Bdata)
            pBuf = System.Runtime.InteropServices.Marshal.AllocHGlobal(Sdata)
            System.Runtime.InteropServices.Marshal.Copy(bParaData2, (yInfo(2) * 50), pBuf, Sdata)
            Player(Loop1 + 40).Bdata = CType(System.Runtime.InteropServices.Marshal.PtrToStructure(pBuf, GetType(Player_B_data)), Player_B_data)
            System.Runtime.InteropServices.Marshal.FreeHGlobal(pBuf)
        Next

    End Sub
    ''' <summary>
    ''' Builds the CPU lineup for team ScDataIdx. GetName loads two or three past years into slots
    ''' A, B and C, and the slots are appended oldest year first into tmpPlayerDataB from index 1.
    ''' The first 17 names go to CPU_Idx(0) through CPU_Idx(16). CPU_Idx(0) through CPU_Idx(8) then
    ''' get the nine field positions in random order.
    ''' </summary>
    Public Sub List_get2()
        Dim Loop1 As Integer
        Dim NenSet() As Integer
        Dim Rnddata() As Byte
        Dim ListCount As Integer
        ReDim NenSet(0)
        ListIdx = 0
        ReDim tmpPlayerDataB(ListIdx)

        ' NenFlag picks the years, where Y is SysCls.SetSystemDate.Year: 0 loads Y-1 and Y-2, 1
        ' loads Y, Y-1 and Y-2, and 2 loads Y and Y-1. NenSet lists their slots oldest first. With
        ' Y = 2010 and NenFlag 1 it holds 0, 1, 2, so 2008's list A comes before 2009's B and
        ' 2010's C.
        If NenFlag = 0 Then
            GetName(SysCls.SetSystemDate.Year - 1, ScDataIdx, 1)

            ReDim NenSet(1)
            NenSet(0) = (SysCls.SetSystemDate.Year - 2 - 2005) Mod 3
            If NenSet(0) = 2 Then
                NenSet(1) = 0
            Else
                NenSet(1) = NenSet(0) + 1
            End If
        ElseIf NenFlag = 1 Then
            GetName(SysCls.SetSystemDate.Year, ScDataIdx, 2)

            ReDim NenSet(2)
            NenSet(0) = (SysCls.SetSystemDate.Year - 2 - 2005) Mod 3
            If NenSet(0) = 2 Then
                NenSet(1) = 0
            Else
                NenSet(1) = NenSet(0) + 1
            End If
            If NenSet(1) = 2 Then
                NenSet(2) = 0
            Else
                NenSet(2) = NenSet(1) + 1
            End If
        ElseIf NenFlag = 2 Then
            GetName(SysCls.SetSystemDate.Year, ScDataIdx, 1)

            ReDim NenSet(1)
            ' In this branch NenSet(0) becomes the slot after Y-2's, which is Y-1's, and NenSet(1)
            ' becomes the slot after that, which is Y's.
            NenSet(0) = (SysCls.SetSystemDate.Year - 2 - 2005) Mod 3
            If NenSet(0) = 2 Then
                NenSet(0) = 0
                NenSet(1) = 1
            Else
                NenSet(0) = NenSet(0) + 1
                If NenSet(0) = 2 Then
                    NenSet(1) = 0
                Else
                    NenSet(1) = NenSet(0) + 1
                End If
            End If

        End If
        For Loop1 = 0 To UBound(NenSet)
            Select Case NenSet(Loop1)
                Case 0
                    ' List_flag 0 admits every slot, while 3 admits only A, 2 only B and 1 only C.
                    If List_flag = 0 Or List_flag = 3 Then
                        For ListCount = 0 To UBound(PlayerListA)
                            ListIdx = ListIdx + 1
                            ReDim Preserve tmpPlayerDataB(ListIdx)
                            tmpPlayerDataB(ListIdx) = PlayerDataA(ListCount)

                            ' The data entry is stored before this test, so the entry at ListIdx
                            ' 18 gets no name, and names reach only CPU_Idx(0) to CPU_Idx(16).
                            If ListIdx > 17 Then
                                Exit For
                            End If
                            CPU_Idx(ListIdx - 1).name = PlayerListA(ListCount)
                        Next
                    End If
                Case 1
                    If List_flag = 0 Or List_flag = 2 Then
                        For ListCount = 0 To UBound(PlayerListB)
                            ListIdx = ListIdx + 1
                            ReDim Preserve tmpPlayerDataB(ListIdx)
                            tmpPlayerDataB(ListIdx) = PlayerDataB(ListCount)
                            If ListIdx > 17 Then
                                Exit For
                            End If
                            CPU_Idx(ListIdx - 1).name = PlayerListB(ListCount)
                        Next
                    End If
                Case 2
                    If List_flag = 0 Or List_flag = 1 Then
                        For ListCount = 0 To UBound(PlayerListC)
                            ListIdx = ListIdx + 1
                            ReDim Preserve tmpPlayerDataB(ListIdx)
                            tmpPlayerDataB(ListIdx) = PlayerDataC(ListCount)
                            If ListIdx > 17 Then
                                Exit For
                            End If
                            CPU_Idx(ListIdx - 1).name = PlayerListC(ListCount)
                        Next
                    End If
            End Select

        Next

        ' GenerateArray(9) is an ordering of 0 to 8, so adding 1 gives each of the nine players a
        ' different Dif from 1 to 9.
        Rnddata = GenerateArray(9)
        For Loop1 = 0 To 8
            CPU_Idx(Loop1).Dif = Rnddata(Loop1) + 1
        Next
        For Loop1 = 0 To 8
            ' Dif maps to the position label: pitcher, catcher, first base, second base, third
            ' base, shortstop, left field, center field and right field.
            Select Case CPU_Idx(Loop1).Dif
                Case 1
                    CPU_Idx(Loop1).DifName = "投"
                Case 2
                    CPU_Idx(Loop1).DifName = "捕"
                Case 3
                    CPU_Idx(Loop1).DifName = "一"
                Case 4
                    CPU_Idx(Loop1).DifName = "二"
                Case 5
                    CPU_Idx(Loop1).DifName = "三"
                Case 6
                    CPU_Idx(Loop1).DifName = "遊"
                Case 7
                    CPU_Idx(Loop1).DifName = "左"
                Case 8
                    CPU_Idx(Loop1).DifName = "中"
                Case 9
                    CPU_Idx(Loop1).DifName = "右"
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Holds one block's slots for MakeTournament. Only its UBound is read, and since index 0 is
    ''' unused that value is the block's slot count.
    ''' </summary>
    Public Structure GroupTeamList
        Dim Team() As Integer
    End Structure
End Module
