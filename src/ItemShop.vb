''' <summary>
''' A form whose back button reopens form 3 through FrmShow.Show_frm and disposes itself; closing it
''' calls End_Event.
''' </summary>
Public Class ItemShop

    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        Call FrmShow.Show_frm(3)
        Me.Dispose()
    End Sub

    Private Sub ItemShop_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        End_Event()
    End Sub

    Private Sub ItemShop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
