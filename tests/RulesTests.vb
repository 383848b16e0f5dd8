''' <summary>
''' Calls Shindan.Hantei directly for a chosen number of days lived and checks the four strHantei
''' slots: a caution line, a care line, per-rhythm tier text and the advice line. NamedMessages
''' rewrites each msg file so it holds only its own name, which lets strHantei(3) show which file
''' was chosen. TName1 is checked separately: it draws a line of a given file, or a fallback string
''' when the file is empty.
''' </summary>
Public Class RulesTests
    ' Each msg*.dat holds one line, its own name, so strHantei(3) tells which file a tier picked.
    Private Shared Sub NamedMessages(ByVal dat As String)
        ' Three letters times six letters give eighteen files, msgps.dat through msgie.dat.
        For Each c As String In {"p", "s", "i"}
            For Each t As String In {"s", "a", "b", "c", "d", "e"}
                File.WriteAllText(Path.Combine(dat, "msg" & c & t & ".dat"), "msg" & c & t & vbCrLf)
            Next
        Next
    End Sub

    Private Shared Sub Diagnose(ByVal daysLived As Integer)
        ' Only MyBirth is set, relative to today, so daysLived fixes the expected result whatever
        ' the calendar date.
        MyBirth = Date.Today.AddDays(-daysLived)
        Shindan.Hantei()
    End Sub

    <Fact>
    Public Sub AllThreeNearZeroExitsEarlyWithTheCautionOnly()
        Harness.Run(Sub(f)
                        ' At zero days lived, all three rhythms are near zero. Only slots 0 and 1
                        ' are filled, slots 2 and 3 stay empty, and no sndn.dat is written.
                        Diagnose(0)
                        Assert.Equal("「身体」「感情」「知性」全てにおいて注意すべき日を迎えています。", strHantei(0))
                        Assert.Equal("怪我や病気　他人との摩擦　うっかりミスなどに十分注意してください。可能であれば自宅でのんびり過ごすことをお勧めします。", strHantei(1))
                        Assert.Equal("", strHantei(2) & strHantei(3))
                        Assert.False(File.Exists(Path.Combine(crntDir, "dat", "sndn.dat")))
                    End Sub, AddressOf NamedMessages)
    End Sub

    <Theory>
    <InlineData(56, "「身体」「感情」ともに注意すべき日を迎えています。", "怪我や病気　他人との摩擦　などに十分注意してください。", "|「知性」は、不調が続いています。注意しましょう。", "msgie")>
    <InlineData(69, "「身体」「感情」ともに注意すべき日を迎えています。", "怪我や病気　他人との摩擦　などに十分注意してください。", "|「知性」は良好です。これからさらに調子があがりますよ。", "msgia")>
    <InlineData(33, "「身体」「知性」ともに注意すべき日を迎えています。", "怪我や病気　うっかりミスなどに十分注意してください。", "|「感情」は絶好調です。", "msgss")>
    <InlineData(12, "「身体」は注意すべき日を迎えています。", "怪我や病気　などに十分注意してください。", "|「感情」は、現在はまだ良好ですね。|「知性」は絶好調です。", "msgsb msgis")>
    <InlineData(44, "", "", "|「身体」は、やや不調ではありますが、復調の兆しがあります。しかしこの先油断は禁物です。|「感情」はやや不調です。しばらく我慢の時ですね。|「知性」は絶好調です。", "msgpd msgsc msgis")>
    Public Sub TodayAndTomorrowDecideCautionTiersAndTheAdviceFile(ByVal daysLived As Integer, ByVal caution As String, ByVal care As String, ByVal tiers As String, ByVal files As String)
        Harness.Run(Sub(f)
                        Diagnose(daysLived)
                        Assert.Equal(caution, strHantei(0))
                        Assert.Equal(care, strHantei(1))
                        Assert.Equal(tiers, strHantei(2).Replace(Environment.NewLine, "|"))
                        ' When a case allows more than one advice file, files lists them separated
                        ' by spaces, and any one of them passes.
                        Assert.Contains(strHantei(3).Trim(), files.Split(" "c))
                    End Sub, AddressOf NamedMessages)
    End Sub

    <Fact>
    Public Sub LuckyItemHalfIsALineOfItsFileOrTheFallbackWhenEmpty()
        Harness.Run(Sub(f)
                        File.WriteAllText(Path.Combine(crntDir, "dat", "few.dat"), "一" & vbCrLf & "二" & vbCrLf & "三" & vbCrLf)
                        File.WriteAllText(Path.Combine(crntDir, "dat", "none.dat"), "")
                        Dim seen As New HashSet(Of String)
                        ' TName1 draws at random, so it is called until all three lines have
                        ' appeared, up to 1000 times. Each draw must be one of the file's lines.
                        For i As Integer = 1 To 1000
                            seen.Add(TName1("\dat\few.dat"))
                            Assert.Subset(New HashSet(Of String)({"一", "二", "三"}), seen)
                            If seen.Count = 3 Then Exit For
                        Next
                        Assert.Equal(3, seen.Count)
                        Assert.Equal("あま～い", TName1("\dat\none.dat"))
                    End Sub)
    End Sub
End Class
