''' <summary>
''' What the schedule screen offers, each clicked through as the user does it.
''' </summary>
Public Class ScheduleTests

    <Fact>
    Sub NextDay_BringsFirstYearsOnApril7AndTheSportsTestOnThe15th()
        NewGame()
        FormMain.MF_btn1.PerformClick()
        Assert.Equal("2008年04月02日", FormMain.SysDate.Text)
        NextDayUntil(4, 7)
        For i As Integer = 40 To 59
            Assert.NotEqual(0, Player(i).NameID1)
        Next
        Dim before As Integer = UBound(Player(40).PlayStatsSave)
        NextDayUntil(4, 15)
        Assert.Equal(before + 1, UBound(Player(40).PlayStatsSave))
        Assert.True(Player(40).PlayStatsSave(before).Stats1 > 0)
        ' An event that fails is logged, and the day's buttons come back.
        Dim log As String = AppDomain.CurrentDomain.BaseDirectory & "error.log"
        Dim logged As Integer = If(File.Exists(log), File.ReadAllLines(log).Length, 0)
        NextDayUntil(5, 14)
        Player(41).PlayStatsSave = Nothing
        FormMain.MF_btn1.PerformClick()
        Assert.True(FormMain.MF_btn1.Enabled)
        Assert.EndsWith(" 38", File.ReadAllLines(log)(logged))
    End Sub

    <Fact>
    Sub TeamInfo_ListsTheSquadByGradeAndGoesBack()
        NewGame()
        NextDayUntil(4, 7)
        FormMain.MF_btn2.PerformClick()
        FormMain.Sub_B01.PerformClick()
        Assert.True(FormPInfo.Visible)
        Assert.False(FormMain.Visible)
        Assert.Equal(20, FormPInfo.DataGridView1.Rows.Count)
        Assert.Equal("1", FormPInfo.DataGridView1.Item(0, 0).Value)
        Assert.Equal(NameData1(Player(40).NameID1) & " " & NameData2(Player(40).NameID2), FormPInfo.DataGridView1.Item(1, 0).Value)
        FormPInfo.ComboBox1.SelectedIndex = 2
        Assert.Equal(0, FormPInfo.DataGridView1.Rows.Count)
        FormPInfo.ComboBox1.SelectedIndex = 1
        Assert.Equal(20, FormPInfo.DataGridView1.Rows.Count)
        AssertBackToSchedule(FormPInfo, FormPInfo.btn_back)
    End Sub

    <Fact>
    Sub TeamInfo_DrawsTheSelectedPlayerAndAnEmptyList()
        NewGame()
        NextDayUntil(4, 16)
        ' A third-year in slot 5, as a club has from its second year on.
        Player(5) = Player(59)
        FormMain.MF_btn2.PerformClick()
        FormMain.Sub_B01.PerformClick()
        Dim f As PlayerInfo = FormPInfo
        Assert.Equal(21, f.DataGridView1.Rows.Count)
        ' Each row draws its own player: the third-year first, the last first-year last.
        For Each row As Integer In New Integer() {0, 20}
            f.DataGridView1.CurrentCell = f.DataGridView1.Item(1, row)
            Painted(f, "Panel3_Paint", f.Panel3)
            Painted(f, "GroupBox2_Paint", f.GroupBox2)
        Next
        ' A click on a row repaints the sports-test box as well.
        Dim repainted As Boolean = False
        AddHandler f.GroupBox2.Paint, Sub() repainted = True
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.DataGridView1, New Object() {New DataGridViewCellEventArgs(1, 20)})
        Assert.True(repainted)
        ' The hit-distance line is drawn inside the graph's frame.
        RaiseClick(f.Gra7)
        Dim graph As Bitmap = Painted(f, "Panel5_Paint", f.Panel5)
        Assert.Contains(Enumerable.Range(48, 308).SelectMany(Function(x) Enumerable.Range(10, 150).Select(Function(y) graph.GetPixel(x, y).ToArgb())), Function(c) c = Color.Purple.ToArgb())
        ' A grade with no players draws nothing.
        f.ComboBox1.SelectedIndex = 2
        Assert.Equal(0, f.DataGridView1.Rows.Count)
        Painted(f, "GroupBox2_Paint", f.GroupBox2)
        Painted(f, "Panel5_Paint", f.Panel5)
        AssertBackToSchedule(f, f.btn_back)
    End Sub

    <Fact>
    Sub SchoolInfo_ShowsThePanelAndAClickHidesIt()
        NewGame()
        FormMain.MF_btn2.PerformClick()
        FormMain.Sub_B02.PerformClick()
        Assert.True(FormMain.ScDataDsp.Visible)
        RaiseClick(FormMain.ScDataDsp)
        Assert.False(FormMain.ScDataDsp.Visible)
    End Sub

    <Fact>
    Sub BasicTraining_SwitchesTabsAndGoesBack()
        NewGame()
        FormMain.MF_btn3.PerformClick()
        FormMain.Sub_B01.PerformClick()
        Assert.True(FormSetTraning.Visible)
        FormSetTraning.BT3.PerformClick()
        Assert.Equal(Color.LightBlue, FormSetTraning.BT3.BackColor)
        Assert.Equal(Color.White, FormSetTraning.BT1.BackColor)
        FormSetTraning.Set1.PerformClick()
        Assert.Equal(Color.LightBlue, FormSetTraning.BT1.BackColor)
        Assert.Equal(Color.White, FormSetTraning.BT3.BackColor)
        AssertBackToSchedule(FormSetTraning, FormSetTraning.btn_back)
    End Sub

    <Fact>
    Sub PlayerTraining_ListsTheSquadAndGoesBack()
        NewGame()
        NextDayUntil(4, 7)
        FormMain.MF_btn3.PerformClick()
        FormMain.Sub_B02.PerformClick()
        Assert.True(FormTraning.Visible)
        Dim rows As Integer = Player.Take(60).Count(Function(p) p.NameID1 <> 0)
        Assert.Equal(rows, FormTraning.DataGridView1.Rows.Count)
        Assert.Equal("1", FormTraning.DataGridView1.Item(0, rows - 1).Value)
        AssertBackToSchedule(FormTraning, FormTraning.btn_back)
    End Sub

    <Fact>
    Sub StartingLineup_FillsSwapsAndGoesBack()
        NewGame()
        NextDayUntil(4, 7)
        FormMain.MF_btn3.PerformClick()
        FormMain.Sub_B03.PerformClick()
        Dim f As StartingLineup = FormStartingLineup
        Assert.True(f.Visible)
        Dim name As Func(Of Integer, String) = Function(row) CStr(f.DataGridView1.Item(1, row).Value)

        ' 自動: the first eighteen of the list fill the order and the bench.
        f.Button4.PerformClick()
        For x As Integer = 0 To 17
            Assert.Equal(name(x), List2_Idx(x).name)
        Next

        ' 入れ替え: a player from the list into slot 1, then one already in the order swaps places.
        f.DataGridView1.CurrentCell = f.DataGridView1.Item(1, 19)
        f.DataGridView2.CurrentCell = f.DataGridView2.Item(1, 0)
        f.Button3.PerformClick()
        Assert.Equal(name(19), List2_Idx(0).name)
        f.DataGridView1.CurrentCell = f.DataGridView1.Item(1, 1)
        f.Button3.PerformClick()
        Assert.Equal(name(1), List2_Idx(0).name)
        Assert.Equal(name(19), List2_Idx(1).name)
        Assert.Equal(name(19), f.DataGridView2.Item(1, 1).Value)

        ' Two clicks on 守備 swap the positions: 投 and 遊.
        f.DataGridView2.CurrentCell = f.DataGridView2.Item(2, 0)
        RaiseClick(f.DataGridView2)
        f.DataGridView2.CurrentCell = f.DataGridView2.Item(2, 5)
        RaiseClick(f.DataGridView2)
        Assert.Equal(6, List2_Idx(0).Dif)
        Assert.Equal(1, List2_Idx(5).Dif)
        Assert.Equal("遊", f.DataGridView2.Item(2, 0).Value)

        ' スタメン lays out the order anew with 投捕一… ; 控え leaves nine bench rows.
        RaiseClick(f.Button1)
        Assert.Equal(18, f.DataGridView2.Rows.Count)
        Assert.Equal(1, List2_Idx(0).Dif)
        Assert.Equal(6, List2_Idx(5).Dif)
        RaiseClick(f.Button2)
        Assert.Equal(9, f.DataGridView2.Rows.Count)
        Assert.Equal("控", f.DataGridView2.Item(0, 0).Value)

        AssertBackToSchedule(f, f.btn_back)
    End Sub

    <Fact>
    Sub StartingLineup_PlacesTheFirstSlotsPlayerAndFillsFromAShortList()
        NewGame()
        NextDayUntil(4, 7)
        ' A third-year in Player slot 0, as a club has from its second year on.
        Player(0) = Player(59)
        FormMain.MF_btn3.PerformClick()
        FormMain.Sub_B03.PerformClick()
        Dim f As StartingLineup = FormStartingLineup
        Dim third As String = CStr(f.DataGridView1.Item(1, 0).Value)
        ' 入れ替え: a first-year into slot 6, then the third-year in his place; slot 1 stays empty.
        f.DataGridView1.CurrentCell = f.DataGridView1.Item(1, 1)
        f.DataGridView2.CurrentCell = f.DataGridView2.Item(1, 5)
        f.Button3.PerformClick()
        f.DataGridView1.CurrentCell = f.DataGridView1.Item(1, 0)
        f.Button3.PerformClick()
        Assert.Equal(third, List2_Idx(5).name)
        Assert.Equal(0, List2_Idx(5).id)
        Assert.True(String.IsNullOrEmpty(List2_Idx(0).name))
        ' 自動 with the 3年生 filter, which lists one player, fills slot 1 alone.
        f.ComboBox1.SelectedIndex = 3
        Assert.Equal(1, f.DataGridView1.Rows.Count)
        f.Button4.PerformClick()
        Assert.Equal(third, List2_Idx(0).name)
        AssertBackToSchedule(f, f.btn_back)
    End Sub

    <Fact>
    Sub June25_RefusesTheNextDayUntilTheNineAreSet()
        NewGame()
        NextDayUntil(6, 25)
        Assert.Equal("スタメンを設定してください。", AnswerMsgBox(Sub() FormMain.MF_btn1.PerformClick()))
        Assert.Equal(25, SysCls.SetSystemDate.Day)
        For x As Integer = 0 To 8
            List2_Idx(x).name = "選手" & x
        Next
        FormMain.MF_btn1.PerformClick()
        Assert.Equal(26, SysCls.SetSystemDate.Day)
    End Sub

    <Fact>
    Sub ItemShop_OpensFromThePurchaseButtonAndGoesBack()
        NewGame()
        FormMain.MF_btn5.PerformClick()
        Assert.True(FormItemShop.Visible)
        Assert.Equal("備品購入画面", FormItemShop.Text)
        Assert.False(FormMain.Visible)
        AssertBackToSchedule(FormItemShop, FormItemShop.btn_back)
    End Sub

    <Fact>
    Sub SystemEnd_EndsTheGame()
        NewGame()
        ' チーム情報 enables the seventh button; システム only changes the captions.
        FormMain.MF_btn2.PerformClick()
        FormMain.MF_btn8.PerformClick()
        Assert.Equal("終　了", FormMain.Sub_B07.Text)
        AssertExitReachesEveryForm(Sub() FormMain.Sub_B07.PerformClick())
    End Sub

End Class
