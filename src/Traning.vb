''' <summary>
''' 選手練習設定: the squad by grade and name. Player slots 0–19 hold grade 3, 20–39 grade 2 and
''' 40–59 grade 1.
''' </summary>
Public Class Traning

    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        Call FrmShow.Show_frm(3)
        Me.Dispose()
    End Sub

    Private Sub Traning_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call MakeData.End_Event()
    End Sub

    Private Sub Traning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GameTitle
        Call List_get()
    End Sub

    ' リストの作成
    Public Sub List_get()
        For i As Integer = 0 To 59
            ' A surname key of 0 marks an empty slot, which gets no row.
            If Player(i).NameID1 <> 0 Then
                ' Grade is 3 - Int(i / 20): slot 0 gives 3, slot 25 gives 3 - Int(1.25) = 2, slot
                ' 59 gives 3 - Int(2.95) = 1.
                DataGridView1.Rows.Add(New String() {3 - Int(i / 20), NameData1(Player(i).NameID1) & " " & NameData2(Player(i).NameID2)})
            End If
        Next
    End Sub
End Class
