''' <summary>
''' Form for browsing player lists and their stored values from bParaData2, and for starting a short
''' game. Loading fills DV1 from the 60 Player slots and ComboBox1 from KnData. Choosing in
''' ComboBox1 lists matching ScData schools in ComboBox2, and choosing a school there sets ScDataIdx
''' and rebuilds DV2 through List_get2. Grid clicks and arrow keys repaint the whole form, and the
''' paint handlers use the current grid row to pick the record to draw. List_flag, set by List_get,
''' also decides which groups List_get2 adds, and DV2 rows map to tmpPlayerDataB with an offset of
''' one.
''' </summary>
Public Class MainGame
    ''' <summary>
    ''' Shared loop counter: MainGame_Load and ComboBox1_SelectedIndexChanged use this field rather
    ''' than a local, so it holds whatever value the last such loop left.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Index into ScData of the school chosen in ComboBox2; 0 means none, and both MainGame_Paint
    ''' and Panel2_Paint skip school data while it is 0.
    ''' </summary>
    Dim ScDataIdx As Integer
    ''' <summary>
    ''' Set per player by List_get from the ComboBox1 text, where 0 keeps the row; List_get2 later
    ''' reads the value left after the last player to decide which groups go into DV2.
    ''' </summary>
    Dim List_flag As Integer

    ''' <summary>
    ''' Last filled slot of tmpPlayerDataB; List_get2 resets it to 0 and raises it before each copy,
    ''' so slot 0 stays empty.
    ''' </summary>
    Dim ListIdx As Integer          '各データの名簿作成用のID 2006/01/04
    ''' <summary>
    ''' Count of rows List_get added to DV1; Panel1_Paint draws nothing while it is 0, which also
    ''' keeps it from reading DV1.CurrentCell on an empty grid.
    ''' </summary>
    Dim MaxPlayer As Integer
    Private Sub MainGame_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' End_Event runs on every close of this form, whatever the close reason.
        Call End_Event()
    End Sub

    Private Sub MainGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' List_get runs before the combo is filled, so its grade filter sees ComboBox1 text as it
        ' stands at load. Only KnData records with a nonzero KnData1 are offered, since that value
        ' is the key ComboBox1_SelectedIndexChanged matches against ScData1.
        ComboBox1.Items.Clear()
        Call List_get()
        For i = 0 To UBound(KnData)
            If KnData(i).KnData1 <> 0 Then
                ComboBox1.Items.Add(KnData(i).KnName.Trim)
            End If
        Next i
    End Sub
    ''' <summary>
    ''' The school whose whole name equals the text is chosen. Empty text, as when the list is
    ''' cleared, matches the blank record 0, which counts as no school chosen.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' The loop does not stop at the first match, so if two ScData names are equal after
        ' trimming the later index wins; if none match, ScDataIdx keeps its earlier value.
        Dim i As Integer
        For i = 0 To UBound(ScData)
            If ScData(i).ScName.Trim = ComboBox2.Text.Trim Then
                ScDataIdx = i
            End If
        Next
        ' DV2 is rebuilt for the new school before the repaint, so Panel2_Paint reads fresh rows.
        Call List_get2()
        Me.Refresh()
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim j As Integer
        ' Empty text ends here, leaving ComboBox2 and its items as they were.
        If ComboBox1.Text = "" Then Exit Sub

        ComboBox2.Items.Clear()
        For i = 0 To UBound(KnData)
            ' InStr returns the 1-based match position or 0, so any KnData name that contains the
            ' selected text, not only an exact match, pulls in its schools; when one name contains
            ' another, both sets of schools are listed.
            If (InStr(KnData(i).KnName.Trim, ComboBox1.Text.Trim)) Then
                For j = 0 To UBound(ScData)
                    If KnData(i).KnData1 = ScData(j).ScData1 Then
                        ComboBox2.Items.Add(ScData(j).ScName)
                    End If
                Next
            End If
        Next

    End Sub

    Private Sub MainGame_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Header: system name at (25,45), the chosen school text at (175,45) and ManeName(0)
        ' below; both fonts are made per paint and disposed at the end.
        Dim myFont As New System.Drawing.Font("MS UI Gothic", 14, FontStyle.Bold)
        Dim myFont2 As System.Drawing.Font
        e.Graphics.DrawString("[" & SysName & "]", myFont, Brushes.Black, 25, 45)
        e.Graphics.DrawString("[" & ComboBox2.Text.Trim & "]", myFont, Brushes.Black, 175, 45)
        myFont2 = New Font("MS UI Gothic", 12, FontStyle.Bold)
        e.Graphics.DrawString("Ｍ：" & ManeName(0), myFont2, Brushes.Black, 25, 90)

        ' With no school chosen (ScDataIdx 0) the school's KnName and MnName1 lines are skipped.
        If ScDataIdx <> 0 Then
            e.Graphics.DrawString("監：" & ScData(ScDataIdx).KnName, myFont2, Brushes.Black, 175, 70)
            e.Graphics.DrawString("Ｍ：" & ScData(ScDataIdx).MnName1, myFont2, Brushes.Black, 175, 90)
        End If
        myFont.Dispose()
        myFont2.Dispose()
    End Sub


    Public Sub List_get()
        Dim i As Integer
        Dim List_Nen(0) As Integer
        Dim j As Integer
        Dim Nen As Integer

        ' Rows are appended to DV1 without clearing it, and MaxPlayer restarts at 0 so it counts
        ' only this call's rows.
        MaxPlayer = 0
        For i = 0 To 59                 '59人分ループ
            If Player(i).NameID1 <> 0 Then  '名前IDがあれば
                j = i
                '条件振り分け
                Select Case j
                    ' The slot number decides the grade: slots 0-19 give 3, 20-39 give 2, 40-59
                    ' give 1; for example slot 25 is shown as grade 2.
                    Case 0 To 19
                        Nen = 3
                    Case 20 To 39
                        Nen = 2
                    Case 40 To 59
                        Nen = 1
                End Select
                '選択条件の振り分け
                Select Case ComboBox1.Text
                    Case "全　員"
                        List_flag = 0
                    Case "１年生"
                        If Nen <> 1 Then
                            List_flag = 1
                        Else
                            List_flag = 0
                        End If
                    Case "２年生"
                        If Nen <> 2 Then
                            List_flag = 1
                        Else
                            List_flag = 0
                        End If
                    Case "３年生"
                        If Nen <> 3 Then
                            List_flag = 1
                        Else
                            List_flag = 0
                        End If
                        ' MMdd read as an integer: "0915" becomes 915, which is at least 901, so
                        ' from September 1 to year end grade-3 rows are hidden; "0831" gives 831
                        ' and they stay.
                        If Int(SysCls.SetSystemDate.ToString("MMdd")) >= 901 Then List_flag = 1
                End Select

                'リストボックスへ選手名等の登録
                If List_flag = 0 Then
                    ' Each row holds the grade and the two name parts joined by a space, looked up
                    ' in NameData1 and NameData2 by the player's ID fields.
                    DV1.Rows.Add(New String() {Nen, NameData1(Player(i).NameID1) & " " & NameData2(Player(i).NameID2)})
                    MaxPlayer += 1
                End If
            End If
        Next i
    End Sub

    Public Sub List_get2()
        Dim i As Integer
        Dim j As Integer
        Dim List_Nen(0) As Integer

        ' tmpPlayerDataB is reset to one empty slot; rows copied below start at index 1, so DV2
        ' row r maps to slot r+1, the offset Panel2_Paint relies on.
        ListIdx = 0                     '各データの名簿作成用のID 2006/01/04
        ReDim tmpPlayerDataB(ListIdx)

        ' Each NenFlag branch loads names through GetName and builds List_Nen, the cycle positions
        ' (0, 1 or 2) of the groups to show, in order. The base is (year - 2007) Mod 3: 2010 gives
        ' 0, 2011 gives 1.
        If NenFlag = 0 Then             '1年生選択時
            Call GetName(SysCls.SetSystemDate.Year - 1, ScDataIdx, 1)           '選手データの読込
            ReDim List_Nen(1)
            List_Nen(0) = ((SysCls.SetSystemDate.Year - 2 - 2005) Mod 3)
            ' Positions wrap from 2 to 0, so base 1 gives {1,2} and base 2 gives {2,0}.
            If List_Nen(0) = 2 Then
                List_Nen(1) = 0
            Else
                List_Nen(1) = List_Nen(0) + 1
            End If
        ElseIf NenFlag = 1 Then         '1年生選択時
            ' Three groups starting at the base: year 2011 gives {1,2,0}.
            Call GetName(SysCls.SetSystemDate.Year, ScDataIdx, 2)           '選手データの読込
            ReDim List_Nen(2)
            List_Nen(0) = ((SysCls.SetSystemDate.Year - 2 - 2005) Mod 3)
            If List_Nen(0) = 2 Then
                List_Nen(1) = 0
            Else
                List_Nen(1) = List_Nen(0) + 1
            End If
            If List_Nen(1) = 2 Then
                List_Nen(2) = 0
            Else
                List_Nen(2) = List_Nen(1) + 1
            End If
        ElseIf NenFlag = 2 Then         '1年生選択時
            Call GetName(SysCls.SetSystemDate.Year, ScDataIdx, 1)           '選手データの読込
            ReDim List_Nen(1)
            ' This branch starts one step past the base: year 2010 (base 0) gives {1,2}, year 2012
            ' (base 2) gives {0,1}.
            List_Nen(0) = ((SysCls.SetSystemDate.Year - 2 - 2005) Mod 3)
            If List_Nen(0) = 2 Then
                List_Nen(0) = 0
                List_Nen(1) = 1
            Else
                List_Nen(0) = List_Nen(0) + 1
                If List_Nen(0) = 2 Then
                    List_Nen(1) = 0
                Else
                    List_Nen(1) = List_Nen(0) + 1
                End If
            End If
        End If

        '[DV2]に選択した人のデータを登録
        DV2.Rows.Clear()
        ' Position 0 copies the PlayerListA/PlayerDataA group, 1 the B group and 2 the C group.
        ' The first column is UBound+1-i, so with three groups the rows read 3, 2, 1 in list
        ' order, and with two groups 2, 1.
        For i = 0 To UBound(List_Nen)
            Select Case List_Nen(i)
                Case 0      '３年生選択時
                    ' The group is added only when List_flag, as List_get left it, is 0 or the
                    ' other value tested here.
                    If List_flag = 0 Or List_flag = 3 Then
                        For j = 0 To UBound(PlayerListA)
                            ListIdx += 1                                                                                    '名簿のカウントアップ 2006/01/04
                            ' The array grows by one per row so tmpPlayerDataB stays in step with
                            ' DV2.
                            ReDim Preserve tmpPlayerDataB(ListIdx)                                                          '再Dim
                            DV2.Rows.Add(New String() {UBound(List_Nen) + 1 - i, PlayerListA(j)})                          'リスト表示
                            tmpPlayerDataB(ListIdx) = PlayerDataA(j)                                                        'データのコピー
                        Next
                    End If
                Case 1      '２年生選択時
                    If List_flag = 0 Or List_flag = 2 Then
                        For j = 0 To UBound(PlayerListB)
                            ListIdx += 1                                                                                    '名簿のカウントアップ 2006/01/04
                            ReDim Preserve tmpPlayerDataB(ListIdx)                                                          '再Dim
                            DV2.Rows.Add(New String() {UBound(List_Nen) + 1 - i, PlayerListB(j)})                          'リスト表示
                            tmpPlayerDataB(ListIdx) = PlayerDataB(j)                                                        'データのコピー
                        Next
                    End If
                Case 2      '１年生選択時
                    If List_flag = 0 Or List_flag = 1 Then
                        For j = 0 To UBound(PlayerListC)
                            ListIdx += 1                                                                                    '名簿のカウントアップ 2006/01/04
                            ReDim Preserve tmpPlayerDataB(ListIdx)                                                          '再Dim
                            DV2.Rows.Add(New String() {UBound(List_Nen) + 1 - i, PlayerListC(j)})                          'リスト表示
                            tmpPlayerDataB(ListIdx) = PlayerDataC(j)                                                        'データのコピー
                        Next
                    End If
            End Select
        Next
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim myFont As New System.Drawing.Font("MS UI Gothic", 14, FontStyle.Bold)   'パネルの表示設定 2006/01/04
        Dim myFont2 As New System.Drawing.Font("MS UI Gothic", 10, FontStyle.Bold)

        Dim sString As String
        Dim r As Integer
        Dim x As Integer
        Dim y As Integer
        Dim i As Integer

        ' Returns before reading DV1.CurrentCell; both fonts are disposed on this path too.
        If MaxPlayer = 0 Then                                                                       '選手がいない場合表示しない
            myFont.Dispose()
            myFont2.Dispose()
            Exit Sub
        End If

        e.Graphics.DrawString("[" & SysName & "]", myFont, Brushes.Black, 5, 5)                                                     '所属チーム表示
        e.Graphics.DrawString(DV1.Item(1, DV1.CurrentCell.RowIndex).Value, myFont, Brushes.Black, 5, 25)                            '選択した選手の名前を表示

        r = 50
        x = 5
        Dim mm As Integer
        ' The record comes from the current DV1 row plus one, the same one-slot offset List_get2
        ' uses for tmpPlayerDataB.
        Dim idx As Integer = DV1.CurrentCell.RowIndex + 1
        ' Each value sits at record*50+i in bParaData2, i from 1 to 50. Items go two per line: x
        ' moves 150 after each item, and after every even i it returns to 5 while r moves down 10.
        ' Only i 1 to 34 draw anything, but 35 to 50 still advance the layout.
        For i = 1 To 50                                                                             '能力値表示（基本）
            Select Case i
                Case 1
                    ' An even raw value shows the first label and an odd one the second; cases 2
                    ' and 3 test their values the same way.
                    If bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i) Mod 2 = 0 Then
                        sString = "右投げ"
                    Else
                        sString = "左投げ"
                    End If
                    e.Graphics.DrawString("利き腕　：　" & sString, myFont2, Brushes.Black, x, r)
                Case 2
                    If bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i) Mod 2 = 0 Then
                        sString = "オーバースロー"
                    Else
                        sString = "サイドスロー"
                    End If
                    e.Graphics.DrawString("投　法　：　" & sString, myFont2, Brushes.Black, x, r)
                Case 3
                    If bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i) Mod 2 = 0 Then
                        sString = "直球タイプ"
                    Else
                        sString = "変化球タイプ"
                    End If
                    e.Graphics.DrawString("タイプ　　：　" & sString, myFont2, Brushes.Black, x, r)
                Case 4
                    ' Speed is 120 plus 4% of the raw value, cut to a whole number: 250 gives 120
                    ' + 10 = 130.
                    sString = (120 + Int(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i) * 0.04))
                    e.Graphics.DrawString("球　速　：　" & sString & "Km", myFont2, Brushes.Black, x, r)
                Case 5
                    ' Cases 5 to 34 print the raw value with at least two digits, e.g. 7 as "07".
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 6
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 7
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 8
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 9
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 10
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 11
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 12
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 13
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 14
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 15
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 16
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 17
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 18
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 19
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 20
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 21
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 22
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 23
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 24
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 25
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 26
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 27
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 28
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 29
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 30
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 31
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 32
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 33
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                Case 34
                    e.Graphics.DrawString(bParaData2(tmpPlayerDataA(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
            End Select
            x += 150
            If i Mod 2 = 0 Then
                mm += 1
                r += 10
                x = 5
                Continue For
            End If
        Next
        myFont.Dispose()
        myFont2.Dispose()
    End Sub

    Private Sub DV1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DV1.CellClick
        ' Repainting the whole form redraws both panels, which pick up the newly current row.
        Me.Refresh()
    End Sub
    Private Sub DV2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DV2.CellClick
        Me.Refresh()
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        Dim myFont As New System.Drawing.Font("MS UI Gothic", 14, FontStyle.Bold)   'パネルの表示設定 2006/01/04
        Dim myFont2 As New System.Drawing.Font("MS UI Gothic", 8, FontStyle.Bold)

        Dim r As Integer
        Dim x As Integer
        Dim y As Integer
        Dim i As Integer

        e.Graphics.DrawString("[" & ComboBox2.Text.Trim & "]", myFont, Brushes.Black, 5, 5)                                         '所属チーム表示
        ' Player values need a chosen school; without one only the school header text is drawn.
        If ScDataIdx <> 0 Then
            r = 50
            x = 5
            e.Graphics.DrawString(DV2.Item(1, DV2.CurrentCell.RowIndex).Value, myFont, Brushes.Black, 5, 25)                            '選択した選手の名前を表示
            ' DV2 row r reads tmpPlayerDataB(r+1), matching the one-slot offset List_get2 builds.
            Dim idx As Integer = DV2.CurrentCell.RowIndex + 1
            ' Ten values per line: x steps 20 before each draw, so columns fall at 25 to 205.
            ' After every tenth value x returns to 5 and r moves down 10, giving five lines from
            ' r=50 to r=90.
            For i = 1 To 50                                                                             '能力値表示（基本）
                x = x + 20
                e.Graphics.DrawString(bParaData2(tmpPlayerDataB(idx).PlayerDataA * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                If i Mod 10 = 0 Then
                    y += 1
                    r = r + 10
                    x = 5
                End If
            Next

            ' The second block, from the record's PlayerDataB field, starts at r=110, below the
            ' first block's last line at 90.
            r = 110
            x = 5
            For i = 1 To 50                                                                             '能力値表示（得意）
                x = x + 20
                e.Graphics.DrawString(bParaData2(tmpPlayerDataB(idx).PlayerDataB * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                If i Mod 10 = 0 Then
                    y += 1
                    r = r + 10
                    x = 5
                End If
            Next

            ' The third block uses PlayerDataC, with the same layout from r=170.
            r = 170
            x = 5
            For i = 1 To 50                                                                             '能力値表示（隠し）
                x = x + 20
                e.Graphics.DrawString(bParaData2(tmpPlayerDataB(idx).PlayerDataC * 50 + i).ToString("00"), myFont2, Brushes.Black, x, r)
                If i Mod 10 = 0 Then
                    y += 1
                    r = r + 10
                    x = 5
                End If
            Next

        End If
        myFont.Dispose()
        myFont2.Dispose()
    End Sub

    Private Sub DV1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DV1.KeyUp
        ' Only Up and Down repaint here, so the panels follow arrow-key moves; mouse clicks go
        ' through the CellClick handlers.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Me.Refresh()
        End If
    End Sub

    Private Sub DV2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DV2.KeyUp
        ' DV2 gets the same arrow-key repaint, so Panel2 follows its current row.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Me.Refresh()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Init runs before Start; the results are then read from ShortGame.GData.
        Call ShortGame.ShortGame_Init()
        Call ShortGame.ShortGame_Start()

        ' Writes the result to trace output: SysName with the F-prefixed score, hits and errors,
        ' then the chosen school text with the S-prefixed ones.
        Trace.WriteLine(MainInc.SysName)
        Trace.WriteLine(ShortGame.GData.FScore)
        Trace.WriteLine(ShortGame.GData.FHit)
        Trace.WriteLine(ShortGame.GData.FErr)
        Trace.WriteLine(ComboBox2.Text.Trim)
        Trace.WriteLine(ShortGame.GData.SScore)
        Trace.WriteLine(ShortGame.GData.SHit)
        Trace.WriteLine(ShortGame.GData.SErr)
    End Sub
End Class
