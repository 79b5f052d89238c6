''' <summary>
''' Supplies canned text for in-game story events and the yearly calendar, writing both into shared
''' arrays declared in MainInc. Rnd_ivent loads one event's dialogue into drawString and sets MaxIdx
''' to the number of lines it filled, so a reader can step from index 0 to MaxIdx - 1. MesInit
''' rebuilds Schedule as a fixed list of dated entries in calendar order. Neither routine returns a
''' value; callers read the shared arrays afterwards.
''' </summary>
Module Ivent_Inc

    ''' <summary>
    ''' Each case writes its lines starting at index 0 and sets MaxIdx to their count, e.g. ID 3
    ''' fills slots 0 and 1 and sets MaxIdx to 2. Slots at or above MaxIdx keep whatever an earlier
    ''' event left there, and an ID outside 0 to 4 changes neither MaxIdx nor drawString, so the
    ''' previous event's text stays in place.
    ''' </summary>
    Public Sub Rnd_ivent(ByVal ID As Integer)

        Select Case ID

            Case 0

                MaxIdx = 4
                ' Each entry is a bracketed speaker label, a vbCrLf, then the spoken text, so the
                ' label sits on its own line above the words.
                drawString(0) = "【甲子園太郎】" & vbCrLf & "グキッ！！！ウッッ！"
                drawString(1) = "【マネージャー：甲子園花子】" & vbCrLf & "大変です監督！甲子園太郎君が・・・・・怪我をしました！"
                drawString(2) = "【甲子園太郎】" & vbCrLf & "すいません僕の不注意で・・・・早く直します！！"
                drawString(3) = "【マネージャー：甲子園花子】" & vbCrLf & "医師の診断によると全治15日だそうです。"

            Case 1

                MaxIdx = 4
                drawString(0) = "【校長】" & vbCrLf & "最近調子が良いみたいだね。"
                drawString(1) = "【マネージャー：甲子園花子】" & vbCrLf & "あっ！校長先生！"
                drawString(2) = "【校長】" & vbCrLf & "そういえば野球部宛にこんなものが届いておったぞ。" & vbCrLf & "これからもがんばってくれたまえ。"
                drawString(3) = "【マネージャー：甲子園花子】" & vbCrLf & "監督。何が届いたのでしょうかね。"

            Case 2

                MaxIdx = 3
                drawString(0) = "【選手達】" & vbCrLf & "やった！甲子園出場だ～～～～！"
                ' One slot can hold several vbCrLf breaks, giving a multi-line message without
                ' using more slots.
                drawString(1) = "【校長】" & vbCrLf & "よくがんばったね君たち。" & vbCrLf & "今度は甲子園優勝を目指して頑張りなさい。" & vbCrLf & "わずかだが部費を追加しておいたぞ。"
                drawString(2) = "【マネージャー：甲子園花子】" & vbCrLf & "監督部費がちょっぴり増えました！"

            Case 3

                MaxIdx = 2
                drawString(0) = "【甲子園太郎】" & vbCrLf & "（練習きついなぁ・・・・・・・・）" & vbCrLf & "（これ以上すると倒れちゃうよ・・・・・）" & vbCrLf & "よし明日はさぼっちゃえ！"
                drawString(1) = "【マネージャー：甲子園花子】" & vbCrLf & "監督！甲子園太郎君が・・・・・練習を休みました。"

            Case 4

                MaxIdx = 4
                drawString(0) = "【甲子園太郎】" & vbCrLf & "うぉぉぉぉぉぉ！！！！！！"
                drawString(1) = "【マネージャー：甲子園花子】" & vbCrLf & "甲子園太郎君がものすごく燃えてるんですけど・・・" & vbCrLf & "何に燃えてるんでしょうか・・・・"
                drawString(2) = "【甲子園太郎】" & vbCrLf & "ぐぉぉぉぉぉぉぉぉ！！！！！！"
                drawString(3) = "【マネージャー：甲子園花子】" & vbCrLf & "どうやら守備練習に燃えていたようです。"

        End Select

    End Sub

    ''' <summary>
    ''' ReDim without Preserve discards any earlier schedule, so calling this again resets it to the
    ''' same 23 entries. iDate reads as month * 100 + day, matching the labels: 101 is New Year's
    ''' Day and 1224 is Christmas Eve, so ascending iDate is calendar order.
    ''' </summary>
    Public Sub MesInit()

        ' Upper bound 22 gives exactly 23 slots for the 23 blocks below; adding an event means
        ' raising this bound, or the last With throws IndexOutOfRangeException.
        ReDim MainInc.Schedule(22)

        Dim Count As Integer = 0

        With Schedule(Count)
            .iDate = 101
            .sName = "元旦 / 初詣 / おみくじ"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 214
            .sName = "バレンタイン"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 314
            .sName = "春の選抜 抽選日"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 322
            .sName = "春の選抜"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 331
            .sName = "卒業式"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 407
            .sName = "入学式 / 新入生入部"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 415
            .sName = "春季地区大会 抽選日"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 420
            .sName = "春季地区大会 地方大会"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 601
            .sName = "春季地区大会 ブロック大会"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 626
            .sName = "第＠＠回全国高等学校野球選手権大会 予選組合せ抽選会"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 701
            .sName = "第＠＠回全国高等学校野球選手権大会 予選開催"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 801
            .sName = "第＠＠回全国高等学校野球選手権大会 本戦開催"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 901
            .sName = "３年生　引退"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 902
            .sName = "秋季地区大会 抽選日"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 905
            .sName = "秋季地区大会 地方大会"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 925
            .sName = "秋季地区大会 ブロック大会"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 1005
            .sName = "第＠＠回国民体育大会"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 1010
            .sName = "体育祭"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 1030
            .sName = "第＠＠回ドラフト会議"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 1103
            .sName = "文化祭"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 1115
            .sName = "第＠＠回明治神宮大会"
        End With
        Count += 1

        With Schedule(Count)
            .iDate = 1224
            .sName = "クリスマスイヴ"
        End With
        Count += 1

        ' The last entry lands at index 22, so Count is not advanced afterwards.
        With Schedule(Count)
            .iDate = 1231
            .sName = "大晦日"
        End With

    End Sub

End Module
