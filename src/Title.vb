' Startup splash form. On load it quits if another process with the same name is running, then
' starts a worker that only waits until the form is visible. The completion handler does the real
' loading on the form's thread. It checks five data files under SysDirName and decodes each into
' shared arrays: NameData1, NameData2, NameData3, KnData and ScData. It advances the progress bar
' after each file, then calls GetPara and MesInit, hides itself and calls Show_frm(2).
Option Explicit On

Imports System.Text

Public NotInheritable Class Title

    ''' <summary>
    ''' GetProcessesByName includes this process, so UBound above 0 means at least two copies. With
    ''' two copies UBound is 1, and End stops this one at once.
    ''' </summary>
    Private Sub Title_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        '複数起動チェック
        If UBound(System.Diagnostics.Process.GetProcessesByName( _
          System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then

            ' すでに実行されている
            End
        End If
        ' Cleared here because the status text is only set later, in the completion handler.
        lbl_sta.Text = ""

        '起動処理開始
        Title_BW.RunWorkerAsync()


    End Sub

    ''' <summary>
    ''' Polls every 10 ms until the form is visible, then waits one more second and returns. This
    ''' makes sure RunWorkerCompleted, and so the loading, starts only after the splash is on
    ''' screen.
    ''' </summary>
    Private Sub Title_BW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Title_BW.DoWork

        Try

            While True

                If Me.Visible = True Then
                    '少しウェイト
                    Threading.Thread.Sleep(1000)
                    Exit Sub
                End If

                '少しウェイト
                Threading.Thread.Sleep(10)

            End While

        Catch ex As Exception
            ' The exception is swallowed, so the worker still completes normally and the loading
            ' handler still runs.
            err_log("23")       '引数:エラーコード

        End Try
    End Sub

    ''' <summary>
    ''' The handler is tied to Title_BW.RunWorkerCompleted, so it runs after DoWork returns or after
    ''' its exception is logged.
    ''' </summary>
    Private Sub Title_BW_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Title_BW.RunWorkerCompleted
        '後処理
        Dim ReadData() As Byte          '読込み領域
        Dim FileName As String
        Dim FileName2 As String
        Dim FileName3 As String
        Dim FileName4 As String
        Dim FileName5 As String

        FileName = SysDirName + "\systemA"                   'システムAファイルの指定
        FileName2 = SysDirName + "\systemB"                  'システムBファイルの指定
        FileName3 = SysDirName + "\systemC"                  'システムCファイルの指定
        FileName4 = SysDirName + "\systemD"                  'システムDファイルの指定
        FileName5 = SysDirName + "\systemH"                  'システムHファイルの指定

        Dim RData() As Byte             '読込み領域
        Dim j As Integer
        Dim CN As Integer

        Try
            ' Started before any file is read, so it runs alongside the loading below.
            Title_BW2.RunWorkerAsync()

            With FormTitle

                .PB.Minimum = 0
                .PB.Maximum = 100

            End With

            ' Or, not OrElse, is used, so all five existence checks are evaluated before the
            ' message is shown.
            If System.IO.File.Exists(FileName) = False Or _
                System.IO.File.Exists(FileName2) = False Or _
                System.IO.File.Exists(FileName3) = False Or _
                System.IO.File.Exists(FileName4) = False Or _
                System.IO.File.Exists(FileName5) = False Then

                MsgBox("データファイルが見つかりません。", , GameTitle)
                End_Event()
            End If


            ReadData = System.IO.File.ReadAllBytes(FileName)
            RData = {&H0, &H0, &H0, &H0, &H0, &H0}
            lbl_sta.Text = "システムデータ取得中・・・・・"
            Me.Refresh()
            CN = 0

            ' Six bytes per record, so the file length must be a multiple of 6. A 12-byte file
            ' gives UBound 11 and j = 0, 6, which makes two entries. A shorter tail makes
            ' ReadData(j + n) throw, and the outer Catch handles it.
            For j = 0 To UBound(ReadData) Step 6

                ' Preserve grows the array by one slot per record and keeps the earlier entries.
                ' CN is both the next index and the record count.
                ReDim Preserve NameData1(CN)
                RData = {&H0, &H0, &H0, &H0, &H0, &H0}

                ' The file stores a record's even-position bytes first, then its odd ones. File
                ' bytes b0..b5 become b0 b3 b1 b4 b2 b5 before they are decoded as Shift_JIS (code
                ' page 932).
                RData(0) = ReadData(j)
                RData(2) = ReadData(j + 1)
                RData(4) = ReadData(j + 2)
                RData(1) = ReadData(j + 3)
                RData(3) = ReadData(j + 4)
                RData(5) = ReadData(j + 5)

                NameData1(CN) = Encoding.GetEncoding(932).GetString(RData)
                CN = CN + 1

            Next
            Me.Refresh()
            PB.Value = 20
            System.Threading.Thread.Sleep(100)        '少しウェイト

            ReadData = System.IO.File.ReadAllBytes(FileName2)
            CN = 0

            For j = 0 To UBound(ReadData) Step 6

                ReDim Preserve NameData2(CN)
                RData = {&H0, &H0, &H0, &H0, &H0, &H0}

                RData(0) = ReadData(j)
                RData(2) = ReadData(j + 1)
                RData(4) = ReadData(j + 2)
                RData(1) = ReadData(j + 3)
                RData(3) = ReadData(j + 4)
                RData(5) = ReadData(j + 5)

                NameData2(CN) = Encoding.GetEncoding(932).GetString(RData)
                CN = CN + 1

            Next
            Me.Refresh()
            PB.Value = 40
            System.Threading.Thread.Sleep(100)        '少しウェイト

            ' systemH is read third and fills NameData3, before systemC and systemD.
            ReadData = System.IO.File.ReadAllBytes(FileName5)
            CN = 0

            For j = 0 To UBound(ReadData) Step 6

                ReDim Preserve NameData3(CN)
                RData = {&H0, &H0, &H0, &H0, &H0, &H0}

                RData(0) = ReadData(j)
                RData(2) = ReadData(j + 1)
                RData(4) = ReadData(j + 2)
                RData(1) = ReadData(j + 3)
                RData(3) = ReadData(j + 4)
                RData(5) = ReadData(j + 5)

                NameData3(CN) = Encoding.GetEncoding(932).GetString(RData)
                CN = CN + 1

            Next

            Me.Refresh()
            PB.Value = 50
            System.Threading.Thread.Sleep(100)        '少しウェイト

            ReadData = System.IO.File.ReadAllBytes(FileName3)
            CN = 0

            ' Thirteen-byte records. The first 8 bytes are the name, split the same way (4
            ' even-position bytes, then 4 odd), and the last 5 are single values.
            For j = 0 To UBound(ReadData) Step 13

                ReDim Preserve KnData(CN)
                RData = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                RData(0) = ReadData(j)
                RData(2) = ReadData(j + 1)
                RData(4) = ReadData(j + 2)
                RData(6) = ReadData(j + 3)
                RData(1) = ReadData(j + 4)
                RData(3) = ReadData(j + 5)
                RData(5) = ReadData(j + 6)
                RData(7) = ReadData(j + 7)
                KnData(CN).KnName = Encoding.GetEncoding(932).GetString(RData)
                ' Raw bytes are stored as they are, with no decoding.
                KnData(CN).KnData1 = ReadData(j + 8)
                KnData(CN).KnData2 = ReadData(j + 9)
                KnData(CN).KnData3 = ReadData(j + 10)
                KnData(CN).KnData4 = ReadData(j + 11)
                KnData(CN).KnData5 = ReadData(j + 12)
                CN = CN + 1

            Next

            Me.Refresh()
            PB.Value = 60
            System.Threading.Thread.Sleep(100)        '少しウェイト

            ReadData = System.IO.File.ReadAllBytes(FileName4)
            CN = 0

            ' Thirty-byte stride, but only bytes 0–24 are used: a 20-byte name (10 even-position
            ' bytes, then 10 odd) and five values. Bytes 25–29 of each record are skipped.
            For j = 0 To UBound(ReadData) Step 30

                ReDim Preserve ScData(CN)
                RData = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                RData(0) = ReadData(j)
                RData(2) = ReadData(j + 1)
                RData(4) = ReadData(j + 2)
                RData(6) = ReadData(j + 3)
                RData(8) = ReadData(j + 4)
                RData(10) = ReadData(j + 5)
                RData(12) = ReadData(j + 6)
                RData(14) = ReadData(j + 7)
                RData(16) = ReadData(j + 8)
                RData(18) = ReadData(j + 9)
                RData(1) = ReadData(j + 10)
                RData(3) = ReadData(j + 11)
                RData(5) = ReadData(j + 12)
                RData(7) = ReadData(j + 13)
                RData(9) = ReadData(j + 14)
                RData(11) = ReadData(j + 15)
                RData(13) = ReadData(j + 16)
                RData(15) = ReadData(j + 17)
                RData(17) = ReadData(j + 18)
                RData(19) = ReadData(j + 19)
                ScData(CN).ScName = Encoding.GetEncoding(932).GetString(RData)
                ScData(CN).ScData1 = ReadData(j + 20)
                ScData(CN).ScData2 = ReadData(j + 21)
                ScData(CN).ScData3 = ReadData(j + 22)
                ScData(CN).ScData4 = ReadData(j + 23)
                ScData(CN).ScData5 = ReadData(j + 24)
                CN = CN + 1

            Next


            ' The bar jumps from 60 to 80 without a Refresh before this point.
            PB.Value = 80
            System.Threading.Thread.Sleep(100)        '少しウェイト

            '初期化処理
            GetPara()
            MesInit()
            lbl_sta.Text = "起動中・・・・・・・"
            Me.Refresh()
            ' The pause keeps the final status text visible before the form hides.
            System.Threading.Thread.Sleep(1500)        '少しウェイト

            ' Hidden, not closed, before Show_frm(2) opens the next screen.
            Me.Hide()
            Show_frm(2)

        Catch ex As Exception
            ' Any failure above, such as a short record or an unreadable file, is logged as "22".
            ' Me.Hide is then skipped, so the title form stays shown.
            err_log("22")       '引数:エラーコード

        End Try
    End Sub

End Class
