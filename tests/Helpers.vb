<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The game keeps its state in modules and its forms belong to the thread that made them, so the
''' tests share one start-up and run one after another on the runner's thread.
''' </summary>
Module Helpers

    ''' <summary>
    ''' Runs the message loop until done() holds or the seconds pass; returns done().
    ''' </summary>
    Function PumpUntil(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return done()
    End Function

    ''' <summary>
    ''' Starts the game as My.Application does: the title screen loads the data files, then the menu
    ''' shows. Done once for the whole run.
    ''' </summary>
    Sub StartGame()
        If FormMenu.Visible Then Return
        ' A game ended by the exit has closed the menu; a new process makes a new one.
        If FormMenu.IsDisposed Then FormMenu = New Menu
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim t As New Title
        t.Show()
        Assert.True(PumpUntil(Function() FormMenu.Visible))
    End Sub

    ''' <summary>
    ''' Menu → NewGame → 関東 → 東東京 → 試験高 → 決定, as the user does it.
    ''' </summary>
    Sub NewGame()
        StartGame()
        ' A run plays several games one after another: each starts as a new process would, with
        ' an empty squad and lineup, a new schedule screen and the menu back.
        ReDim Player(60)
        ReDim List2_Idx(18)
        FormMain.Dispose()
        FormMain = New MainForm
        FormMenu.Show()
        FormMenu.Menu_btn1.PerformClick()
        Assert.True(PumpUntil(Function() FormTeam IsNot Nothing AndAlso FormTeam.Visible))
        ' The screen is drawn before the user picks a district.
        PumpUntil(Function() False, 1)
        FormTeam.TV.SelectedNode = FormTeam.TV.Nodes(1).Nodes(5)
        FormTeam.TB1.Text = "試験高"
        ' Every player is drawn from the game's one Random, and a surname key of 0 marks an empty
        ' slot: a fixed seed gives each run the same squad, with no such player among it.
        generator = New Random(1)
        PumpUntil(Function() False, 1)
        Assert.Null(AnswerMsgBox(Sub() FormTeam.Button1.PerformClick()))
        Assert.True(PumpUntil(Function() FormMain.Visible))
    End Sub

    ''' <summary>
    ''' Clicks a screen's way back: the schedule screen shows and the screen is gone.
    ''' </summary>
    Sub AssertBackToSchedule(ByVal screen As Form, ByVal back As Button)
        back.PerformClick()
        Assert.True(FormMain.Visible)
        Assert.True(screen.IsDisposed)
    End Sub

    ''' <summary>
    ''' Clicks a control the way the mouse does, hidden or not.
    ''' </summary>
    Sub RaiseClick(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Clicks 翌日へ until the schedule screen has reached the month and day. On a day the user's
    ''' school plays, its game screen opens and メイン画面へ goes back; returns how many opened.
    ''' Each game screen's announcement is added to announced.
    ''' </summary>
    Function NextDayUntil(ByVal month As Integer, ByVal day As Integer, Optional ByVal announced As List(Of String) = Nothing) As Integer
        Dim games As Integer = 0
        While Not (SysCls.SetSystemDate.Month = month And SysCls.SetSystemDate.Day = day)
            FormMain.MF_btn1.PerformClick()
            If FormSubGame IsNot Nothing AndAlso FormSubGame.Visible Then
                games += 1
                announced?.Add(CType(GetType(SubGame).GetField("DspMes", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(FormSubGame), String())(1))
                RaiseClick(FormSubGame.btnEnd)
            End If
        End While
        Return games
    End Function

    ''' <summary>
    ''' A new game whose lineup 自動 fills once the first-years have joined on April 7.
    ''' </summary>
    Sub NewGameWithLineup()
        NewGame()
        NextDayUntil(4, 7)
        FormMain.MF_btn3.PerformClick()
        FormMain.Sub_B03.PerformClick()
        FormStartingLineup.Button4.PerformClick()
        FormStartingLineup.btn_back.PerformClick()
    End Sub

    ''' <summary>
    ''' Runs a screen's paint handler for control c onto a bitmap, as a repaint does, and returns it.
    ''' </summary>
    Function Painted(ByVal screen As Form, ByVal handler As String, ByVal c As Control) As Bitmap
        Dim b As New Bitmap(c.Width, c.Height)
        Using g As Graphics = Graphics.FromImage(b)
            screen.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, New Object() {c, New PaintEventArgs(g, c.ClientRectangle)})
        End Using
        Return b
    End Function

    ''' <summary>
    ''' Runs action, answering with OK the message box it shows; returns the box's text, or Nothing
    ''' when none showed.
    ''' </summary>
    Function AnswerMsgBox(ByVal action As Action) As String
        Dim text As String = Nothing
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                               If box IsNot Nothing Then
                                   t.Stop()
                                   text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                   box.Close()
                               End If
                           End Sub
        t.Start()
        action()
        t.Stop()
        Return text
    End Function

    ''' <summary>
    ''' Runs action, which ends the game: the application's exit must ask every open form, each
    ''' running its own FormClosing handler first, and write nothing to error.log. Only the last
    ''' form refuses, so the test run goes on; the forms before it are closed.
    ''' </summary>
    Sub AssertExitReachesEveryForm(ByVal action As Action)
        Dim log As String = AppDomain.CurrentDomain.BaseDirectory & "error.log"
        Dim logged As Integer = If(File.Exists(log), File.ReadAllLines(log).Length, 0)
        Dim forms As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        Dim reached As New List(Of Form)
        Dim refuseLast As FormClosingEventHandler = Sub(s, e)
                                                        If e.CloseReason = CloseReason.ApplicationExitCall Then reached.Add(s)
                                                        e.Cancel = s Is forms.Last()
                                                    End Sub
        For Each f As Form In forms
            AddHandler f.FormClosing, refuseLast
        Next
        action()
        For Each f As Form In forms
            RemoveHandler f.FormClosing, refuseLast
        Next
        Assert.Equal(forms, reached)
        Assert.Equal(logged, If(File.Exists(log), File.ReadAllLines(log).Length, 0))
    End Sub

End Module
