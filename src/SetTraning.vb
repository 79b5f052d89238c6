''' <summary>
''' Keeps exactly one of five selector buttons, BT1 to BT5, highlighted by painting it light blue
''' and the other four white whenever one is clicked. BT1's highlight is also reapplied when any of
''' Set1 to Set16, SETNG, SETOK, Button1 or Button2 is clicked. The back button calls
''' FrmShow.Show_frm(3) and then disposes this form. Closing the form runs MakeData.End_Event, and
''' loading sets the caption from GameTitle.
''' </summary>
Public Class SetTraning

    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        Call FrmShow.Show_frm(3)
        Call Me.Dispose()
    End Sub

    ''' <summary>
    ''' This handler is shared by twenty-one buttons, so clicking any Set, SETNG, SETOK or numbered
    ''' button moves the highlight back to BT1.
    ''' </summary>
    Private Sub BT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT1.Click, Set16.Click, Set12.Click, Set8.Click, Set4.Click, Set15.Click, Set11.Click, Set7.Click, Set3.Click, Set14.Click, Set13.Click, Set10.Click, Set9.Click, Set6.Click, Set5.Click, Set2.Click, Set1.Click, SETNG.Click, SETOK.Click, Button2.Click, Button1.Click
        BT1.BackColor = Color.LightBlue
        BT2.BackColor = Color.White
        BT3.BackColor = Color.White
        BT4.BackColor = Color.White
        BT5.BackColor = Color.White
    End Sub
    Private Sub BT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT2.Click
        BT1.BackColor = Color.White
        BT2.BackColor = Color.LightBlue
        BT3.BackColor = Color.White
        BT4.BackColor = Color.White
        BT5.BackColor = Color.White
    End Sub
    Private Sub BT3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT3.Click
        BT1.BackColor = Color.White
        BT2.BackColor = Color.White
        BT3.BackColor = Color.LightBlue
        BT4.BackColor = Color.White
        BT5.BackColor = Color.White
    End Sub
    Private Sub BT4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT4.Click
        BT1.BackColor = Color.White
        BT2.BackColor = Color.White
        BT3.BackColor = Color.White
        BT4.BackColor = Color.LightBlue
        BT5.BackColor = Color.White
    End Sub
    Private Sub BT5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT5.Click
        BT1.BackColor = Color.White
        BT2.BackColor = Color.White
        BT3.BackColor = Color.White
        BT4.BackColor = Color.White
        BT5.BackColor = Color.LightBlue
    End Sub

    ''' <summary>
    ''' Runs on every close of this form, whatever started it.
    ''' </summary>
    Private Sub SetTraning_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call MakeData.End_Event()
    End Sub

    Private Sub SetTraning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption comes from the shared GameTitle value on each load.
        Me.Text = GameTitle
    End Sub
End Class
