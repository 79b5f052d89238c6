''' <summary>
''' 予選結果: the games played so far in the user's district, as MakeTournament stores them in
''' GameResult(SysPara1).Result.
''' </summary>
Public Class ResultDsp

    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        ' Showing the schedule before disposing leaves FormMain visible and this screen gone.
        Call FrmShow.Show_frm(3)
        Me.Dispose()
    End Sub

    Private Sub ResultDsp_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call MakeData.End_Event()
    End Sub

    Private Sub ResultDsp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GameTitle
        Call List_get()
    End Sub

    ' 試合結果の一覧
    Public Sub List_get()
        Dim School() As String = {}
        Dim n As Integer
        Dim p As Integer

        '地区の学校（ScData順）
        For i As Integer = 0 To UBound(ScData)
            ' School holds the district's names in ScData order, because result records store
            ' school positions in that order.
            If ScData(i).ScData1 = SysPara1 Then
                ReDim Preserve School(n)
                School(n) = ScData(i).ScName.Trim
                n += 1
            End If
        Next
        ' Result(0) counts the games recorded.
        For i As Integer = 1 To GameResult(SysPara1).Result(0)
            ' Game i's record starts at 15 * i: +7 is the round, +9 and +10 the two schools, +11
            ' and +12 their runs; game 1 reads bytes 22, 24, 25, 26 and 27.
            p = 15 * i
            DataGridView1.Rows.Add(New String() {GameResult(SysPara1).Result(p + 7) & "回戦", _
                School(GameResult(SysPara1).Result(p + 9)), _
                GameResult(SysPara1).Result(p + 11) & " - " & GameResult(SysPara1).Result(p + 12), _
                School(GameResult(SysPara1).Result(p + 10))})
        Next
    End Sub
End Class
