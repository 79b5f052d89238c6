''' <summary>
''' Lets the user pick a starting lineup. A filtered roster grid (DataGridView1) lists occupied
''' Player slots. An 18-row lineup grid (DataGridView2) holds nine batting-order rows with field
''' positions, then nine bench rows; its columns are order, name and position. ListP_Idx maps each
''' roster row to its Player index, and the shared List2_Idx array holds each lineup row's player
''' id, name and position number (Dif). Button and click handlers change List2_Idx and the grid
''' cells, then repaint. The paint handlers read that state to draw an ability chart comparing the
''' selected roster player (red) with the selected lineup player (blue), and to place the first nine
''' lineup names on a field picture.
''' </summary>
Public Class StartingLineup
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Filter result for one Player slot: 0 shows the slot in the roster grid and any other value
    ''' hides it. List_get recomputes it for every slot.
    ''' </summary>
    Dim List_flag As Integer
    Dim ListIdx As Integer
    ''' <summary>
    ''' Number of roster grid rows, which is also the used length of ListP_Idx. Handlers that read a
    ''' roster selection return early while it is 0, because no roster row can be selected then.
    ''' </summary>
    Dim MaxPlayer As Integer
    ''' <summary>
    ''' Maps roster grid row n to the Player index shown there. For example, if only slots 3 and 41
    ''' are listed, ListP_Idx is {3, 41}.
    ''' </summary>
    Dim ListP_Idx() As Integer
    ''' <summary>
    ''' Lineup row of the position cell that is waiting for a swap partner.
    ''' </summary>
    Dim tmpIdxPos As Integer
    ''' <summary>
    ''' Position number (1 to 9) waiting for a swap partner. 0 means no click is pending, which
    ''' works because position numbers start at 1.
    ''' </summary>
    Dim tmpIdx As Integer

    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        ' Switches to the screen chosen by Show_frm(3) and then disposes this form. The lineup in
        ' List2_Idx is not a field of this form.
        Call Show_frm(3)
        Me.Dispose()
    End Sub

    Private Sub StartingLineup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Every close of this window, including the title-bar button, runs End_Event.
        Call End_Event()
    End Sub
    Private Sub StartingLineup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As Integer
        Dim y As Integer

        Me.Text = GameTitle
        ' Builds the nine batting-order rows. Column 0 holds the order number, column 1 the name
        ' (blank for now) and column 2 the position label. Row x starts at position x+1, so order
        ' 1 is pitcher and order 9 is right field.
        For x = 0 To 8
            DataGridView2.Rows.Add(New String() {CStr(x + 1), " ", ""})
            Select Case x + 1
                Case 1
                    DataGridView2.Item(2, x).Value = "投"
                Case 2
                    DataGridView2.Item(2, x).Value = "捕"
                Case 3
                    DataGridView2.Item(2, x).Value = "一"
                Case 4
                    DataGridView2.Item(2, x).Value = "二"
                Case 5
                    DataGridView2.Item(2, x).Value = "三"
                Case 6
                    DataGridView2.Item(2, x).Value = "遊"
                Case 7
                    DataGridView2.Item(2, x).Value = "左"
                Case 8
                    DataGridView2.Item(2, x).Value = "中"
                Case 9
                    DataGridView2.Item(2, x).Value = "右"
            End Select
            ' Dif holds the position number 1 to 9, which Dif_Set and PictureBox1_Paint turn into
            ' a label and field coordinates.
            List2_Idx(x).Dif = x + 1
        Next
        ' Nine bench rows follow, making 18 lineup rows to match the 18 List2_Idx slots that
        ' Button3 and Button4 use.
        For y = 0 To 8
            DataGridView2.Rows.Add(New String() {"控", " ", ""})
        Next
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.Text
            Case "全　員"
                List_flag = 0
            Case "１年生"
                ' The date is formatted as MMdd and converted to a number, so "0315" becomes 315.
                ' The year is split at 406, and each grade label gives a different flag on each
                ' side of that point.
                If (Int(SysCls.SetSystemDate.ToString("MMdd")) <= 406) Then
                    List_flag = 1
                Else
                    List_flag = 3
                End If
            Case "２年生"
                If (Int(SysCls.SetSystemDate.ToString("MMdd")) <= 406) Then
                    List_flag = 2
                Else
                    List_flag = 1
                End If
            Case "３年生"
                If (Int(SysCls.SetSystemDate.ToString("MMdd")) <= 406) Then
                    List_flag = 3
                Else
                    List_flag = 2
                End If
        End Select

        ' A FormPinfo_para of 1 suppresses exactly one rebuild. The flag is cleared and the
        ' current roster grid is kept.
        If FormPinfo_para = 1 Then
            FormPinfo_para = 0
            Exit Sub
        End If
        ' Clears the rows and the map before List_get refills both, so grid row n and ListP_Idx(n)
        ' stay paired.
        DataGridView1.Rows.Clear()
        ListIdx = 0
        ReDim ListP_Idx(0)
        Call List_get()
    End Sub

    ''' <summary>
    ''' Appends one roster row for each occupied Player slot that passes the grade filter and
    ''' records its Player index. Rows are only added, so the caller must clear the grid and the map
    ''' first.
    ''' </summary>
    Public Sub List_get()
        Dim y As Integer
        Dim P_Idx(0) As Integer
        Dim wsnen As Integer

        MaxPlayer = 0
        For y = 0 To 59
            ' A NameID1 of 0 marks an empty Player slot, which is never listed.
            If Not Player(y).NameID1 = 0 Then
                ' The grade comes from the slot range: 0-19 is 3, 20-39 is 2 and 40-59 is 1. That
                ' grade also fills the row's first column.
                Select Case (y)
                    Case 0 To 19
                        wsnen = 3
                    Case 20 To 39
                        wsnen = 2
                    Case 40 To 59
                        wsnen = 1
                End Select

                Select Case ComboBox1.Text
                    Case "全　員"
                        List_flag = 0
                    Case "１年生"
                        If wsnen = 1 Then
                            List_flag = 0
                        Else
                            List_flag = 1
                        End If
                    Case "２年生"
                        If wsnen = 2 Then
                            List_flag = 0
                        Else
                            List_flag = 1
                        End If
                    Case "３年生"
                        If wsnen = 3 Then
                            List_flag = 0
                        Else
                            List_flag = 1
                        End If
                        If (Int(SysCls.SetSystemDate.ToString("MMdd")) >= 901) Then '新３年生は１年を待たず見学にならないとおかしいが、ST表が面倒なので
                            List_flag = 1
                        End If
                End Select

                ' ReDim Preserve grows the map by one before the row is added, so
                ' ListP_Idx(MaxPlayer) lines up with the new row's index.
                If List_flag = 0 Then
                    ReDim Preserve ListP_Idx(MaxPlayer)
                    DataGridView1.Rows.Add(New String() {CStr(wsnen), NameData1(Player(y).NameID1) + " " + NameData2(Player(y).NameID2)})
                    ListP_Idx(MaxPlayer) = y
                    MaxPlayer = MaxPlayer + 1
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Draws a six-axis ability chart for the selected roster player as a red polygon. If the
    ''' selected lineup row has a player, that player is drawn as a blue polygon on top.
    ''' </summary>
    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint
        Dim StartP_Tf As Integer
        Dim StartP_T As Integer
        Dim StartP_D As Integer
        Dim StartP_Pa As Integer
        Dim last_player As Integer      ' 選択されている選手番号
        Dim D_au As Integer             ' 投手力
        Dim T_au As Integer             ' 守備力
        Dim T_fu As Integer             ' 走力
        Dim P_au As Integer             ' 肩
        Dim P_fu As Integer             ' 打力
        Dim K_au As Integer             ' 学力
        Dim StartP_K As Integer
        Dim StartP_Pf As Integer
        Dim tgb As System.Drawing.SolidBrush
        Dim p As Integer
        Dim he As Integer
        Dim kb As System.Drawing.SolidBrush

        ' With no roster rows there is no selection to read, so nothing is drawn, not even the
        ' grid.
        If MaxPlayer = 0 Then
            Exit Sub
        End If

        last_player = ListP_Idx(DataGridView1.CurrentCell.RowIndex)

        ' Each stat becomes a ring index, 16 - Int(average / 6). Ring 0 is the outer edge and 16
        ' the centre, so higher stats reach further out. Example: 60, 72 and 84 average 72, and 72
        ' / 6 = 12 gives ring 4. Averages of 102 or more give negative indices, which land outside
        ' the outer ring.
        D_au = 16 - Int(Int(Int(Player(last_player).Pdata.seikyu) + Int(Player(last_player).Pdata.kyusitu) + Int(Player(last_player).Pdata.sutamina)) / 3 / 6)
        T_au = 16 - Int(Int(Player(last_player).Kdata.syubisensu) / 6)
        T_fu = 16 - Int(Int(Int(Player(last_player).Bdata.souryoku) + Int(Player(last_player).Bdata.tourui)) / 2 / 6)
        P_au = 16 - Int(Int(Player(last_player).Bdata.kata) / 6)
        P_fu = 16 - Int(Int(Int(Player(last_player).Bdata.senkyu) + Int(Player(last_player).Bdata.kouda) + Int(Player(last_player).Bdata.tyouda)) / 3 / 6)
        ' The bottom axis is fixed at ring 12 for every player.
        K_au = 12
        Dim fnt As System.Drawing.Font = New Font("MS UI Gothic", 10, FontStyle.Bold)
        e.Graphics.DrawString("打       力", fnt, Brushes.Black, 75, 0)
        e.Graphics.DrawString("投手力", fnt, Brushes.Black, 165, 35)
        e.Graphics.DrawString("守備力", fnt, Brushes.Black, 165, 175)
        e.Graphics.DrawString("走力", fnt, Brushes.Black, 0, 35)
        e.Graphics.DrawString("肩", fnt, Brushes.Black, 10, 175)
        e.Graphics.DrawString("学       力", fnt, Brushes.Black, 75, 207)

        ' Ring p sits p*6 px in from the top and bottom vertices and p*5 px in from the side
        ' vertices. Rings past 7 are moved 1 px outward. The dots and polygons below apply the
        ' same offset so they land on the rings.
        For p = 0 To 16
            If p > 7 Then
                he = 1
            Else
                he = 0
            End If
            Dim dp3(6) As System.Drawing.Point
            dp3(0) = New Point(110, 10 + (p * 6) - he)
            dp3(1) = New Point(196 - (p * 5), 60 + (p * 3) - he)
            dp3(2) = New Point(196 - (p * 5), 160 - (p * 3) + he)
            dp3(3) = New Point(110, 210 - (p * 6) + he)
            dp3(4) = New Point(23 + (p * 5), 160 - (p * 3) + he)
            dp3(5) = New Point(23 + (p * 5), 60 + (p * 3) - he)
            dp3(6) = New Point(110, 10 + (p * 6) - he)

            e.Graphics.DrawLines(Pens.LightGray, dp3)
        Next

        ' Six 60-degree pie outlines on the 200 px circle centred at (110,110) draw the outer
        ' circle and spokes at 30, 90, 150, 210, 270 and 330 degrees. These spokes pass through
        ' the hexagon vertices.
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 90, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 150, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 210, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 270, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 330, 60)
        e.Graphics.DrawPie(Pens.Black, 10, 10, 200, 200, 30, 60)

        ' Each dot is a 6 px circle drawn 3 px up and left of its polygon vertex, so it is centred
        ' on that vertex. The same 1 px shift past ring 7 is applied here.
        If D_au > 7 Then StartP_D = 1 Else StartP_D = 0
        e.Graphics.FillEllipse(Brushes.Red, 193 - (D_au * 5), 57 + (D_au * 3) - StartP_D, 6, 6)

        If T_au > 7 Then StartP_T = 1 Else StartP_T = 0
        e.Graphics.FillEllipse(Brushes.Blue, 193 - (T_au * 5), 157 - (T_au * 3) + StartP_T, 6, 6)

        If T_fu > 7 Then StartP_Tf = 1 Else StartP_Tf = 0
        e.Graphics.FillEllipse(Brushes.DarkGray, 20 + (T_fu * 5), 57 + (T_fu * 3) - StartP_Tf, 6, 6)

        If P_au > 7 Then StartP_Pa = 1 Else StartP_Pa = 0
        e.Graphics.FillEllipse(Brushes.DarkGreen, 20 + (P_au * 5), 157 - (P_au * 3) + StartP_Pa, 6, 6)

        If P_fu > 7 Then StartP_Pf = 1 Else StartP_Pf = 0
        e.Graphics.FillEllipse(Brushes.DarkRed, 107, 7 + (P_fu * 6) - StartP_Pf, 6, 6)
        If K_au > 7 Then StartP_K = 1 Else StartP_K = 0
        e.Graphics.FillEllipse(Brushes.Green, 107, 207 - (K_au * 6) + StartP_K, 6, 6)

        Dim dp4(6) As System.Drawing.Point
        ' Vertices run clockwise from the top: batting (P_fu), pitching (D_au), fielding (T_au),
        ' the fixed bottom axis (K_au), shoulder (P_au), running (T_fu). This matches the labels
        ' drawn above.
        dp4(0) = New Point(110, 10 + (P_fu * 6) - StartP_Pf)
        dp4(1) = New Point(196 - (D_au * 5), 60 + (D_au * 3) - StartP_D)
        dp4(2) = New Point(196 - (T_au * 5), 160 - (T_au * 3) + StartP_T)
        dp4(3) = New Point(110, 210 - (K_au * 6) + StartP_K)
        dp4(4) = New Point(23 + (P_au * 5), 160 - (P_au * 3) + StartP_Pa)
        dp4(5) = New Point(23 + (T_fu * 5), 60 + (T_fu * 3) - StartP_Tf)
        dp4(6) = New Point(110, 10 + (P_fu * 6) - StartP_Pf)

        e.Graphics.DrawLines(Pens.Red, dp4)
        ' Alpha 128 fills the polygon half transparent, so the rings show through it.
        tgb = New SolidBrush(Color.FromArgb(128, Color.Red))
        e.Graphics.FillPolygon(tgb, dp4)
        tgb.Dispose()
        fnt.Dispose()

        last_player = 0
        ' Lineup rows without a player skip the blue overlay. The row's id selects the Player
        ' whose stats are charted.
        If List2_Idx(DataGridView2.CurrentCell.RowIndex).name = Nothing Then
            Exit Sub
        End If
        last_player = List2_Idx(DataGridView2.CurrentCell.RowIndex).id

        ' Same ring formulas and vertex layout as the red polygon.
        D_au = 16 - Int(Int(Int(Player(last_player).Pdata.seikyu) + Int(Player(last_player).Pdata.kyusitu) + Int(Player(last_player).Pdata.sutamina)) / 3 / 6)
        T_au = 16 - Int(Int(Player(last_player).Kdata.syubisensu) / 6)
        T_fu = 16 - Int(Int(Int(Player(last_player).Bdata.souryoku) + Int(Player(last_player).Bdata.tourui)) / 2 / 6)
        P_au = 16 - Int(Int(Player(last_player).Bdata.kata) / 6)
        P_fu = 16 - Int(Int(Int(Player(last_player).Bdata.senkyu) + Int(Player(last_player).Bdata.kouda) + Int(Player(last_player).Bdata.tyouda)) / 3 / 6)
        K_au = 12

        If D_au > 7 Then StartP_D = 1 Else StartP_D = 0
        e.Graphics.FillEllipse(Brushes.Red, 193 - (D_au * 5), 57 + (D_au * 3) - StartP_D, 6, 6)

        If T_au > 7 Then StartP_T = 1 Else StartP_T = 0
        e.Graphics.FillEllipse(Brushes.Blue, 193 - (T_au * 5), 157 - (T_au * 3) + StartP_T, 6, 6)

        If T_fu > 7 Then StartP_Tf = 1 Else StartP_Tf = 0
        e.Graphics.FillEllipse(Brushes.DarkGray, 20 + (T_fu * 5), 57 + (T_fu * 3) - StartP_Tf, 6, 6)

        If P_au > 7 Then StartP_Pa = 1 Else StartP_Pa = 0
        e.Graphics.FillEllipse(Brushes.DarkGreen, 20 + (P_au * 5), 157 - (P_au * 3) + StartP_Pa, 6, 6)

        If P_fu > 7 Then StartP_Pf = 1 Else StartP_Pf = 0
        e.Graphics.FillEllipse(Brushes.DarkRed, 107, 7 + (P_fu * 6) - StartP_Pf, 6, 6)
        If K_au > 7 Then StartP_K = 1 Else StartP_K = 0
        e.Graphics.FillEllipse(Brushes.Green, 107, 207 - (K_au * 6) + StartP_K, 6, 6)

        Dim dp5(6) As System.Drawing.Point
        dp5(0) = New Point(110, 10 + (P_fu * 6) - StartP_Pf)
        dp5(1) = New Point(196 - (D_au * 5), 60 + (D_au * 3) - StartP_D)
        dp5(2) = New Point(196 - (T_au * 5), 160 - (T_au * 3) + StartP_T)
        dp5(3) = New Point(110, 210 - (K_au * 6) + StartP_K)
        dp5(4) = New Point(23 + (P_au * 5), 160 - (P_au * 3) + StartP_Pa)
        dp5(5) = New Point(23 + (T_fu * 5), 60 + (T_fu * 3) - StartP_Tf)
        dp5(6) = New Point(110, 10 + (P_fu * 6) - StartP_Pf)

        e.Graphics.DrawLines(Pens.Blue, dp5)
        kb = New SolidBrush(Color.FromArgb(128, Color.Blue))
        e.Graphics.FillPolygon(kb, dp5)
        kb.Dispose()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick, DataGridView2.CellClick
        ' Refreshing the form also repaints its child controls, so both charts and the stat panels
        ' follow the new selection in either grid.
        Me.Refresh()
        PictureBox1.Refresh()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim x As Integer
        Dim y As Integer

        ' Rebuilds the lineup grid with the default order and positions. The names and ids in
        ' List2_Idx are left as they are.
        DataGridView2.Rows.Clear()
        For x = 0 To 8
            DataGridView2.Rows.Add(New String() {CStr(x + 1), " ", ""})
            Select Case x + 1
                Case 1
                    DataGridView2.Item(2, x).Value = "投"
                Case 2
                    DataGridView2.Item(2, x).Value = "捕"
                Case 3
                    DataGridView2.Item(2, x).Value = "一"
                Case 4
                    DataGridView2.Item(2, x).Value = "二"
                Case 5
                    DataGridView2.Item(2, x).Value = "三"
                Case 6
                    DataGridView2.Item(2, x).Value = "遊"
                Case 7
                    DataGridView2.Item(2, x).Value = "左"
                Case 8
                    DataGridView2.Item(2, x).Value = "中"
                Case 9
                    DataGridView2.Item(2, x).Value = "右"
            End Select
            ' Reads the order number back from column 0, which gives the same x + 1 that the load
            ' handler sets.
            List2_Idx(x).Dif = CInt(DataGridView2.Item(0, x).Value)
        Next
        For y = 0 To 8
            DataGridView2.Rows.Add(New String() {"控", " ", ""})
        Next

        Panel2.Select()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim x As Integer

        ' Leaves nine rows, all labelled as bench, with no batting-order rows.
        DataGridView2.Rows.Clear()
        For x = 0 To 8
            DataGridView2.Rows.Add(New String() {"控", " ", ""})
        Next
    End Sub

    Private Sub StartingLineup_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim mFont As New Font("MS UI Gothic", 16, FontStyle.Bold)
        ' The blue text is drawn first, 3 px down and right, so the white text on top appears to
        ' have a shadow.
        e.Graphics.DrawString("ス タ メ ン 設 定", mFont, Brushes.Blue, 13, 13)
        e.Graphics.DrawString("ス タ メ ン 設 定", mFont, Brushes.White, 10, 10)
    End Sub

    ''' <summary>
    ''' Puts the selected roster player into the selected lineup row. If that player already sits in
    ''' another row, the two rows trade players.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim x As Integer

        If MaxPlayer = 0 Then
            Exit Sub
        End If
        For x = 0 To 17
            ' An empty slot (no name) also has id 0, the first Player slot, so it never matches.
            If List2_Idx(x).id = ListP_Idx(DataGridView1.CurrentCell.RowIndex) And List2_Idx(x).name <> Nothing Then
                ' Order matters here: row x takes the current row's old id and name before the
                ' current row is overwritten. Example: player 12 is in row 2 and row 5 holds
                ' player 30. Choosing player 12 for row 5 leaves 30 in row 2 and 12 in row 5.
                List2_Idx(x).id = List2_Idx(DataGridView2.CurrentCell.RowIndex).id
                List2_Idx(x).name = List2_Idx(DataGridView2.CurrentCell.RowIndex).name
                DataGridView2.Item(1, x).Value = List2_Idx(DataGridView2.CurrentCell.RowIndex).name
                DataGridView2.Item(1, DataGridView2.CurrentCell.RowIndex).Value = DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex).Value
                List2_Idx(DataGridView2.CurrentCell.RowIndex).id = ListP_Idx(DataGridView1.CurrentCell.RowIndex)
                List2_Idx(DataGridView2.CurrentCell.RowIndex).name = CStr(DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex).Value)
                Exit Sub
            End If
        Next
        ' The player is not yet in the lineup, so the current row is overwritten and its previous
        ' player drops out.
        DataGridView2.Item(1, DataGridView2.CurrentCell.RowIndex).Value = DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex).Value
        List2_Idx(DataGridView2.CurrentCell.RowIndex).id = ListP_Idx(DataGridView1.CurrentCell.RowIndex)
        List2_Idx(DataGridView2.CurrentCell.RowIndex).name = CStr(DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex).Value)
        Me.Refresh()
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Fills the 18 slots from the first 18 rows of the current list; a shorter list fills as many
    ''' slots as it has rows. Positions are left unchanged; only their labels are refreshed.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim x As Integer

        If MaxPlayer = 0 Then
            Exit Sub
        End If
        For x = 0 To Math.Min(17, MaxPlayer - 1)
            DataGridView2.Item(1, x).Value = DataGridView1.Item(1, x).Value
            ' Roster row x pairs with ListP_Idx(x), so the Player index comes straight from the
            ' map.
            List2_Idx(x).id = ListP_Idx(x)
            List2_Idx(x).name = CStr(DataGridView1.Item(1, x).Value)
        Next
        Call Dif_Set()
        Me.Refresh()
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Writes the names of the first nine lineup rows at field coordinates chosen by their position
    ''' number. Bench rows are not drawn.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim num As Integer
        Dim dX As Integer
        Dim dY As Integer

        Dim mFont As New Font("MS UI Gothic", 10)

        For num = 0 To 8
            ' A Dif outside 1 to 9 leaves dX and dY unchanged. That name then draws at the
            ' previous row's spot, or at (0,0) for row 0.
            Select Case List2_Idx(num).Dif
                Case 1
                    dX = 130
                    dY = 165
                Case 2
                    dX = 130
                    dY = 245
                Case 3
                    dX = 185
                    dY = 185
                Case 4
                    dX = 170
                    dY = 140
                Case 5
                    dX = 70
                    dY = 185
                Case 6
                    dX = 80
                    dY = 140
                Case 7
                    dX = 30
                    dY = 70
                Case 8
                    dX = 130
                    dY = 40
                Case 9
                    dX = 215
                    dY = 70
            End Select


            e.Graphics.DrawString(List2_Idx(num).name, mFont, Brushes.Black, dX, dY)

        Next

    End Sub

    ''' <summary>
    ''' Shows the selected roster player's name above labels for batting average, home runs, RBIs,
    ''' steals and errors.
    ''' </summary>
    Private Sub Panel5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel5.Paint
        Dim mFont As New Font("MS UI Gothic", 8)
        Dim mFont2 As New Font("MS UI Gothic", 9, FontStyle.Bold)

        If MaxPlayer = 0 Then
            Exit Sub
        End If

        e.Graphics.DrawString(CStr(DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex).Value), mFont2, Brushes.Black, 2, 2)
        e.Graphics.DrawString("打率：", mFont, Brushes.Black, 2, 20)
        e.Graphics.DrawString("ＨＲ：", mFont, Brushes.Black, 2, 34)
        e.Graphics.DrawString("打点：", mFont, Brushes.Black, 2, 48)
        e.Graphics.DrawString("盗塁：", mFont, Brushes.Black, 2, 62)
        e.Graphics.DrawString("失策：", mFont, Brushes.Black, 2, 76)
    End Sub

    ''' <summary>
    ''' Same layout as Panel5, with the name taken from the selected lineup row in List2_Idx.
    ''' </summary>
    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint
        Dim mFont As New Font("MS UI Gothic", 8)
        Dim mFont2 As New Font("MS UI Gothic", 9, FontStyle.Bold)

        If MaxPlayer = 0 Then
            Exit Sub
        End If

        e.Graphics.DrawString(List2_Idx(DataGridView2.CurrentCell.RowIndex).name, mFont2, Brushes.Black, 2, 2)
        e.Graphics.DrawString("打率：", mFont, Brushes.Black, 2, 20)
        e.Graphics.DrawString("ＨＲ：", mFont, Brushes.Black, 2, 34)
        e.Graphics.DrawString("打点：", mFont, Brushes.Black, 2, 48)
        e.Graphics.DrawString("盗塁：", mFont, Brushes.Black, 2, 62)
        e.Graphics.DrawString("失策：", mFont, Brushes.Black, 2, 76)
    End Sub

    ''' <summary>
    ''' Swaps field positions between batting-order rows when the user clicks two cells in the
    ''' position column.
    ''' </summary>
    Private Sub DataGridView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView2.Click
        '入れ替え
        If DataGridView2.CurrentCell.ColumnIndex = 2 Then
            ' Bench rows have no position, so a click there cancels any pending swap.
            If DataGridView2.CurrentCell.RowIndex > 8 Then
                tmpIdx = 0
                Exit Sub
            End If

            If tmpIdx = 0 Then
                tmpIdx = List2_Idx(DataGridView2.CurrentCell.RowIndex).Dif
                tmpIdxPos = DataGridView2.CurrentCell.RowIndex
            Else
                ' Example: row 0 has Dif 1 and row 3 has Dif 4. Clicking row 0 then row 3 gives
                ' row 0 Dif 4 and row 3 Dif 1.
                List2_Idx(tmpIdxPos).Dif = List2_Idx(DataGridView2.CurrentCell.RowIndex).Dif
                List2_Idx(DataGridView2.CurrentCell.RowIndex).Dif = tmpIdx
                ' The second row becomes the pending selection, so a third click swaps again with
                ' that row.
                tmpIdx = List2_Idx(DataGridView2.CurrentCell.RowIndex).Dif
                tmpIdxPos = DataGridView2.CurrentCell.RowIndex
            End If
        Else
            tmpIdx = 0
        End If
        ' Relabels the position column and repaints the field so they match the new Dif values.
        Call Dif_Set()
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Rewrites the position labels of the nine batting-order rows from their Dif values and copies
    ''' each label into DifName. A Dif outside 1 to 9 keeps the label already in the cell.
    ''' </summary>
    Public Sub Dif_Set()
        Dim i As Integer

        For i = 0 To 8
            Select Case List2_Idx(i).Dif
                Case 1
                    DataGridView2.Item(2, i).Value = "投"
                Case 2
                    DataGridView2.Item(2, i).Value = "捕"
                Case 3
                    DataGridView2.Item(2, i).Value = "一"
                Case 4
                    DataGridView2.Item(2, i).Value = "二"
                Case 5
                    DataGridView2.Item(2, i).Value = "三"
                Case 6
                    DataGridView2.Item(2, i).Value = "遊"
                Case 7
                    DataGridView2.Item(2, i).Value = "左"
                Case 8
                    DataGridView2.Item(2, i).Value = "中"
                Case 9
                    DataGridView2.Item(2, i).Value = "右"
            End Select
            List2_Idx(i).DifName = CStr(DataGridView2.Item(2, i).Value)
        Next
    End Sub
End Class
