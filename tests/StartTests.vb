''' <summary>
''' Checks start-up and a new game. Start-up must fill the name tables and 49 districts whose school
''' counts match ScData. A new game must write its save files, join the user's school to 東東京 at
''' KnData index 13 and open the schedule on its first day.
''' </summary>
Public Class StartTests

    <Fact>
    Sub StartUp_LoadsTheShippedDataFiles()
        StartGame()
        Assert.True(UBound(NameData1) >= 24072)
        Assert.True(UBound(NameData2) >= 999)
        Assert.True(UBound(NameData3) >= 999)
        Assert.Contains("東東京", KnData(13).KnName)
        Assert.DoesNotContain(ChrW(0).ToString(), KnData(13).KnName)
        Assert.Equal(49, KnData.Length)
        For Each kn In KnData
            Assert.Equal(kn.KnData3, ScData.Count(Function(sc) sc.ScData1 = kn.KnData1))
        Next
        Assert.NotEqual("", NameData1(24072).Trim)
    End Sub

    <Fact>
    Sub NewGame_CreatesTheSchoolAndOpensTheSchedule()
        StartGame()
        Dim before As Integer = KnData(13).KnData3
        NewGame()
        Assert.True(File.Exists(DirName & "\2006"))
        Assert.True(File.Exists(DirName & "\2007"))
        Assert.True(File.Exists(DirName & "\SCKN"))
        ' The new school is appended last to ScData and raises its district's count by one.
        Assert.Equal(before + 1, KnData(13).KnData3)
        Assert.Equal("試験高", ScData(UBound(ScData)).ScName)
        Assert.Equal(KnData(13).KnData1, ScData(UBound(ScData)).ScData1)
        Assert.Equal("2008年04月01日", FormMain.SysDate.Text)
        Assert.Equal("50万円", FormMain.lbl_mony.Text)
        Assert.Equal("試験高", FormMain.Label1.Text)
    End Sub

End Class
