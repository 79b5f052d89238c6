Imports System.Threading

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
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim t As New Title
        t.Show()
        Assert.True(PumpUntil(Function() FormMenu.Visible))
    End Sub

    ''' <summary>
    ''' Menu → NewGame → a district of the tree → a school name → 決定, as the user does it.
    ''' </summary>
    Sub NewGame(ByVal region As Integer, ByVal district As Integer, ByVal school As String)
        StartGame()
        FormMenu.Menu_btn1.PerformClick()
        Assert.True(PumpUntil(Function() FormTeam IsNot Nothing AndAlso FormTeam.Visible))
        FormTeam.TV.SelectedNode = FormTeam.TV.Nodes(region).Nodes(district)
        FormTeam.TB1.Text = school
        PumpUntil(Function() False, 1)
        FormTeam.Button1.PerformClick()
        Assert.True(PumpUntil(Function() FormMain.Visible))
    End Sub

End Module
