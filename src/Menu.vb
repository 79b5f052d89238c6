''' <summary>
''' Backs the main menu form: each button either opens another form through FrmShow.Show_frm with a
''' numeric screen id or runs a test routine, and closing the menu runs End_Event.
''' </summary>
Public Class Menu

    Private Sub Menu_btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_btn1.Click
        ' Hiding rather than closing keeps the menu alive and does not raise FormClosing, so
        ' End_Event is not run yet.
        Call FrmShow.Show_frm(4)
        Hide()
    End Sub

    Private Sub Menu_btn12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_btn12.Click
        '試合を一括処理して、パフォーマンスを調べるテスト
        Dim i As Integer
        Trace.WriteLine("▼試合処理開始▼:" & Now())
        ' Runs 3000 init-and-start pairs between the two timestamped trace lines, so their
        ' difference gives the total processing time.
        For i = 1 To 3000 'for文で回すこと
            Call ShortGame_Init()
            Call ShortGame_Start()
        Next i
        Trace.WriteLine("▲試合処理終了▲:" & Now())
    End Sub

    Private Sub Menu_btn11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_btn11.Click
        Call FrmShow.Show_frm(6)
    End Sub

    Private Sub Menu_btn10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_btn10.Click
        '抽選会テスト
        'GenerateArray関数に試合数を指定する（16,32,60）
        Call GenerateArray(60)
    End Sub

    Private Sub Menu_btn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_btn9.Click
        '日程生成データについて
        Dim buf As Byte()
        Dim buf0Handle As IntPtr
        ReDim buf(300)
        buf0Handle = Runtime.InteropServices.Marshal.AllocHGlobal(300)
        ' Copies 300 elements, starting at index 300 of SummerGameMake, into unmanaged memory and
        ' then into buf; buf has 301 slots, so buf(300) stays zero.
        Runtime.InteropServices.Marshal.Copy(SummerGameMake, 300, buf0Handle, 300)
        Runtime.InteropServices.Marshal.Copy(buf0Handle, buf, 0, 300)
        '解放
        Runtime.InteropServices.Marshal.FreeHGlobal(buf0Handle)
    End Sub

    Private Sub Menu_btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_btn5.Click
        '試合経過表示
        Call FrmShow.Show_frm(7)
    End Sub

    Private Sub Menu_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'ファイル書き込み用
        Call End_Event()
    End Sub

    Private Sub Menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GameTitle
    End Sub
End Class
