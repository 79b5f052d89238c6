''' <summary>
''' Opens screens by number and logs failures. Show_frm shows the existing menu (2) or schedule
''' screen (3); for 4 to 10, 12 and 13 it builds a new form, stores it in its shared variable and
''' shows it. Any exception raised while building or showing a screen is logged as code 2. err_log
''' appends one line, the time and then the code, to error.log in the executable's folder, and drops
''' any failure of its own.
''' </summary>
Module FrmShow

    '画面表示
    Public Sub Show_frm(ByVal id As Integer)
        Try
            ' Ids 1, 11 and any other value match no case and show nothing.
            Select Case id
                Case 2
                    FormMenu.Show()
                Case 3
                    FormMain.Show()
                Case 4
                    FormTeam = New TeamSelect
                    FormTeam.Show()
                Case 5
                    FormItemShop = New ItemShop
                    FormItemShop.Show()
                Case 6
                    FormTournament = New TournamentDsp
                    FormTournament.Show()
                Case 7
                    FormSubGame = New SubGame
                    FormSubGame.Show()
                Case 8
                    FormResultDsp = New ResultDsp
                    FormResultDsp.Show()
                Case 9
                    FormSetTraning = New SetTraning
                    FormSetTraning.Show()
                Case 10
                    FormTraning = New Traning
                    FormTraning.Show()
                Case 12
                    FormMainGame = New MainGame
                    FormMainGame.Show()
                Case 13
                    FormStartingLineup = New StartingLineup
                    FormStartingLineup.Show()
            End Select
        Catch ex As Exception
            err_log("2")
        End Try
    End Sub

    'エラーログ出力
    Public Sub err_log(ByVal code As String)
        Try
            System.IO.File.AppendAllText(System.AppDomain.CurrentDomain.BaseDirectory & "error.log", _
                Now.ToString("yyyy/MM/dd HH:mm:ss") & " " & code & vbCrLf)
        Catch ex As Exception
        End Try
    End Sub

End Module
