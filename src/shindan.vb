''' <summary>
''' Computes a biorhythm-style reading from the days elapsed since MyBirth and writes Japanese text
''' into the shared strHantei array. Three sine cycles with periods of 23, 28 and 33 days are
''' sampled for today and tomorrow. A cycle is flagged as a caution day when either value rounds
''' near zero, and every unflagged cycle is sorted into one of six tiers by its two-day average.
''' strHantei(0) and (1) hold the caution text, strHantei(2) the tier sentences, and strHantei(3)
''' one random line from a message file chosen by a random unflagged cycle and its tier. Before that
''' line is read, the save file's last write time decides whether LoadSave.LoadShindan or
''' LoadSave.SaveShindanNew runs, and the routine can end early after the load or when all three
''' cycles are flagged.
''' </summary>
Module Shindan

    Public Sub Hantei()

        ' Index 0 holds today's value and index 1 tomorrow's, in each of the three arrays.
        Dim fa As Single() = New Single(2) {}     '身体状態
        Dim fb As Single() = New Single(2) {}     '感情状態
        Dim fc As Single() = New Single(2) {}     '知性状態
        Dim i As Integer


        Dim dtTdy As Date = Date.Today

        For i = 0 To 1

            ' The offset is added to the running date, so i = 0 keeps today and i = 1 moves to
            ' tomorrow.
            dtTdy = dtTdy.Date.AddDays(i)
            ' Each value is the negated sine of the elapsed-day phase, so it lies in [-1, 1]; for
            ' example, 46 elapsed days is 46/23 = 2 full turns, which gives 0 for the 23-day
            ' cycle.
            fa(i) = Math.Sin(DateDiff(DateInterval.Day, MyBirth, dtTdy) / 23 * 2 * Math.PI) * -1
            fb(i) = Math.Sin(DateDiff(DateInterval.Day, MyBirth, dtTdy) / 28 * 2 * Math.PI) * -1
            fc(i) = Math.Sin(DateDiff(DateInterval.Day, MyBirth, dtTdy) / 33 * 2 * Math.PI) * -1

        Next i

        '増加中か減少中か
        Dim fup_a As Boolean = False
        Dim fup_b As Boolean = False
        Dim fup_c As Boolean = False

        '増加中だったらTrue
        If fa(0) > fa(1) Then
            fup_a = True
        End If
        If fb(0) > fb(1) Then
            fup_b = True
        End If
        If fc(0) > fc(1) Then
            fup_c = True
        End If

        '注意日ならTrue
        Dim fflagA As Boolean = False
        Dim fflagB As Boolean = False
        Dim fflagC As Boolean = False
        ' The F1 strings are converted back to numbers for these comparisons, so every test uses
        ' the value rounded to one decimal.
        For i = 0 To 1
            If fa(i).ToString("F1") = 0.0 Then fflagA = True
            If fb(i).ToString("F1") = 0.0 Then fflagB = True
            If fc(i).ToString("F1") = 0.0 Then fflagC = True

            ' Any rounded value strictly between -0.2 and 0.2 flags the cycle on either day, which
            ' already covers the exact-zero test above; e.g. 0.14 rounds to 0.1 and flags, while
            ' 0.26 rounds to 0.3 and does not.
            If fa(i).ToString("F1") < 0.2 And fa(i).ToString("F1") > -0.2 Then fflagA = True
            If fb(i).ToString("F1") < 0.2 And fb(i).ToString("F1") > -0.2 Then fflagB = True
            If fc(i).ToString("F1") < 0.2 And fc(i).ToString("F1") > -0.2 Then fflagC = True

        Next


        ' s1 to s6 are tiers from best (s1) to worst (s6), judged by their messages below; slot 0
        ' is body, 1 emotion, 2 intellect, and an empty string means that cycle is not in the
        ' tier.
        Dim s1(2) As String : s1(0) = "" : s1(1) = "" : s1(2) = ""
        Dim s2(2) As String : s2(0) = "" : s2(1) = "" : s2(2) = ""
        Dim s3(2) As String : s3(0) = "" : s3(1) = "" : s3(2) = ""
        Dim s4(2) As String : s4(0) = "" : s4(1) = "" : s4(2) = ""
        Dim s5(2) As String : s5(0) = "" : s5(1) = "" : s5(2) = ""
        Dim s6(2) As String : s6(0) = "" : s6(1) = "" : s6(2) = ""

        '統合
        'a
        If fflagA = False Then
            ' The rounded two-day average picks the tier: below -0.5 is s1, below -0.2 is s2 or
            ' s3, below 0.6 is s4 or s5, and up to 1.0 is s6; e.g. -0.3 and -0.1 average to -0.2,
            ' which fails "< -0.2" and lands in s4 or s5.
            If ((fa(0) + fa(1)) / 2).ToString("F1") < -0.5 Then
                s1(0) = "「身体」"

            ElseIf ((fa(0) + fa(1)) / 2).ToString("F1") < -0.2 Then

                If fup_a = True Then
                    s2(0) = "「身体」"
                Else
                    s3(0) = "「身体」"
                End If

            ElseIf ((fa(0) + fa(1)) / 2).ToString("F1") < 0.6 Then

                ' fup_a = 0 holds when fup_a is False, so False selects s4 and True selects s5,
                ' whereas in the branch above True selected s2.
                If fup_a = 0 Then
                    s4(0) = "「身体」"
                Else
                    s5(0) = "「身体」"
                End If

            ElseIf ((fa(0) + fa(1)) / 2).ToString("F1") <= 1.0 Then
                ' An average of two values in [-1, 1] never rounds above 1.0, so each unflagged
                ' cycle lands in exactly one tier.
                s6(0) = "「身体」"
            End If
        End If
        'b
        If fflagB = False Then
            ' Emotion uses the same ladder except that the s2/s3 boundary is -0.1.
            If ((fb(0) + fb(1)) / 2).ToString("F1") < -0.5 Then
                s1(1) = "「感情」"

            ElseIf ((fb(0) + fb(1)) / 2).ToString("F1") < -0.1 Then

                If fup_b = True Then
                    s2(1) = "「感情」"
                Else
                    s3(1) = "「感情」"
                End If

            ElseIf ((fb(0) + fb(1)) / 2).ToString("F1") < 0.6 Then

                If fup_b = 0 Then
                    s4(1) = "「感情」"
                Else
                    s5(1) = "「感情」"
                End If

            ElseIf ((fb(0) + fb(1)) / 2).ToString("F1") <= 1.0 Then
                s6(1) = "「感情」"
            End If
        End If
        'c
        If fflagC = False Then
            ' Intellect moves the s1 boundary to -0.6 and the s2/s3 boundary to -0.1.
            If ((fc(0) + fc(1)) / 2).ToString("F1") < -0.6 Then
                s1(2) = "「知性」"

            ElseIf ((fc(0) + fc(1)) / 2).ToString("F1") < -0.1 Then

                If fup_c = True Then
                    s2(2) = "「知性」"
                Else
                    s3(2) = "「知性」"
                End If

            ElseIf ((fc(0) + fc(1)) / 2).ToString("F1") < 0.6 Then

                If fup_c = 0 Then
                    s4(2) = "「知性」"
                Else
                    s5(2) = "「知性」"
                End If

            ElseIf ((fc(0) + fc(1)) / 2).ToString("F1") <= 1.0 Then
                s6(2) = "「知性」"
            End If
        End If


        Dim fflag As Boolean = False
        Dim a As Integer = 0
        Dim add As String = "は"
        ' strHantei is cleared first so text from an earlier call does not carry into the appends
        ' below.
        For i = 0 To UBound(strHantei)
            strHantei(i) = ""
        Next

        ' a counts the flagged cycles, and their names are joined in body, emotion, intellect
        ' order.
        If fflagA = True Then
            a = a + 1
            strHantei(0) = strHantei(0) + "「身体」"
        End If
        If fflagB = True Then
            a = a + 1
            strHantei(0) = strHantei(0) + "「感情」"
        End If
        If fflagC = True Then
            a = a + 1
            strHantei(0) = strHantei(0) + "「知性」"
        End If

        ' The particle after the names follows the count: "は" for one, "ともに" for two, "全てにおいて" for
        ' three.
        If a = 2 Then add = "ともに"
        If a = 3 Then add = "全てにおいて"

        If a > 0 Then strHantei(0) = strHantei(0) + add + "注意すべき日を迎えています。"

        If a > 0 Then
            If fflagA = True Then strHantei(1) = strHantei(1) + "怪我や病気　"
            If fflagB = True Then strHantei(1) = strHantei(1) + "他人との摩擦　"
            If fflagC = True Then strHantei(1) = strHantei(1) + "うっかりミス"
            strHantei(1) = strHantei(1) + "などに十分注意してください。"
            ' With all three cycles flagged the routine stops here, so strHantei(2) and (3) stay
            ' empty and the save file is neither loaded nor written.
            If a = 3 Then
                strHantei(1) = strHantei(1) + "可能であれば自宅でのんびり過ごすことをお勧めします。"
                Exit Sub
            End If
        End If

        '絶不調
        For i = 0 To UBound(s6)
            ' The first filled slot triggers one sentence naming every filled slot of that tier,
            ' and Exit For stops repeats; tiers are appended worst first, each on a new line.
            If s6(i) <> "" Then
                strHantei(2) = strHantei(2) + Environment.NewLine + s6(0) + s6(1) + s6(2) + "は、不調が続いています。注意しましょう。"
                Exit For
            End If
        Next

        '不調
        For i = 0 To UBound(s5)
            If s5(i) <> "" Then
                strHantei(2) = strHantei(2) + Environment.NewLine + s5(0) + s5(1) + s5(2) + "は、やや不調ではありますが、復調の兆しがあります。しかしこの先油断は禁物です。"
                Exit For
            End If
        Next

        'やや不調
        For i = 0 To UBound(s4)
            If s4(i) <> "" Then
                strHantei(2) = strHantei(2) + Environment.NewLine + s4(0) + s4(1) + s4(2) + "はやや不調です。しばらく我慢の時ですね。"
                Exit For
            End If
        Next


        '良い
        For i = 0 To UBound(s3)
            If s3(i) <> "" Then
                strHantei(2) = strHantei(2) + Environment.NewLine + s3(0) + s3(1) + s3(2) + "は、現在はまだ良好ですね。"
                Exit For
            End If
        Next

        '良好
        For i = 0 To UBound(s2)
            If s2(i) <> "" Then
                strHantei(2) = strHantei(2) + Environment.NewLine + s2(0) + s2(1) + s2(2) + "は良好です。これからさらに調子があがりますよ。"
                Exit For
            End If
        Next

        '絶好調
        For i = 0 To UBound(s1)
            If s1(i) <> "" Then
                strHantei(2) = strHantei(2) + Environment.NewLine + s1(0) + s1(1) + s1(2) + "は絶好調です。"
                Exit For
            End If
        Next


        Dim r As New System.Random()
        Dim ranNum As Integer = r.Next(0, 3) '0以上3未満の乱数を求める
        Dim strFName As String = ""
        If a = 3 Then Exit Sub


        ' The loop redraws a cycle index until it hits an unflagged cycle; fewer than three are
        ' flagged here and each unflagged one sits in exactly one tier, so strFName is eventually
        ' set to the name for that cycle and tier.
        While strFName = ""
            ranNum = r.Next(0, 3) '0以上3未満の乱数を求める
            If ranNum = 0 Then

                If s1(0) = "「身体」" Then strFName = "msgps"
                If s2(0) = "「身体」" Then strFName = "msgpa"
                If s3(0) = "「身体」" Then strFName = "msgpb"
                If s4(0) = "「身体」" Then strFName = "msgpc"
                If s5(0) = "「身体」" Then strFName = "msgpd"
                If s6(0) = "「身体」" Then strFName = "msgpe"

            ElseIf ranNum = 1 Then

                If s1(1) = "「感情」" Then strFName = "msgss"
                If s2(1) = "「感情」" Then strFName = "msgsa"
                If s3(1) = "「感情」" Then strFName = "msgsb"
                If s4(1) = "「感情」" Then strFName = "msgsc"
                If s5(1) = "「感情」" Then strFName = "msgsd"
                If s6(1) = "「感情」" Then strFName = "msgse"

            ElseIf ranNum = 2 Then

                If s1(2) = "「知性」" Then strFName = "msgis"
                If s2(2) = "「知性」" Then strFName = "msgia"
                If s3(2) = "「知性」" Then strFName = "msgib"
                If s4(2) = "「知性」" Then strFName = "msgic"
                If s5(2) = "「知性」" Then strFName = "msgid"
                If s6(2) = "「知性」" Then strFName = "msgie"

            End If

        End While
            Dim savFileName As String = crntDir & fileNameShindan
            Dim dtOld As Date
            Dim dtNew As Date
            dtOld = System.IO.File.GetLastWriteTime(savFileName)
            ' Rebuilding the date from year, month and day drops the time of day, so the
            ' comparison asks whether the save file was last written today.
            dtNew = dtOld.Year & "/" & dtOld.Month & "/" & dtOld.Day

            ' flagShindan is reset before LoadShindan; if it is True afterwards, the routine ends
            ' before any message file is read.
            If dtNew = Date.Today Then
                flagShindan = False
                LoadSave.LoadShindan()
                If flagShindan = True Then Exit Sub

            Else
                LoadSave.SaveShindanNew()

            End If

            strLc = TName1("\dat\lci1.dat") + TName1("\dat\lci2.dat")
            timeLc = 15
            Main.Timer1.Enabled = True '判定で使用したので念のため開始しておく

            Dim fName As String = "" 'ファイル名
            Dim line As String '1行
            fName = crntDir & "\dat\" & strFName & ".dat" 'ファイル名

            ' The message file is read twice, and this first pass only counts lines so that a
            ' random line index can be drawn.
            Dim cnt As Integer = 0

            Try

                Dim stream_ As New System.IO.StreamReader(fName, System.Text.Encoding.Default)
                Do
                    line = stream_.ReadLine()
                    If line Is Nothing Then Exit Do
                    cnt = cnt + 1
                Loop
                stream_.Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try


            ' Next(0, cnt) returns 0 to cnt - 1; with an empty or unreadable file cnt is 0, Next
            ' returns 0, no line matches, and strHantei(3) stays empty.
            ranNum = r.Next(0, cnt)

            cnt = 0
            Try

                Dim stream_ As New System.IO.StreamReader(fName, System.Text.Encoding.Default)
                Do
                    line = stream_.ReadLine()
                    If line Is Nothing Then Exit Do
                    ' Only the line at the drawn zero-based position is kept, after a new line;
                    ' e.g. with five lines and ranNum 2, the third line is stored.
                    If ranNum = cnt Then strHantei(3) = Environment.NewLine + line
                    cnt = cnt + 1
                Loop
                stream_.Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try

    End Sub

End Module
