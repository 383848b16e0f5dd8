''' <summary>
''' Checks the menu buttons and the admin panel's options on a fresh form per test, using Answer to
''' read and dismiss each message box and to press OK in ColorDialog1. Each panel switch shows one
''' panel and hides the one before it. A value saved to the temp dat folder is read inside one Run,
''' then written again by the next Run's prepare step so the following start can be checked. Refused
''' input is tested before valid input, so each refusal message is checked while the earlier state
''' is unchanged.
''' </summary>
Public Class MenuOptionTests
    <Fact>
    Public Sub MenuShowsEachPanelAndEndAsksFirst()
        Harness.Run(Sub(f)
                        ' btnInfo swaps pnlMain for pnlInfo, and txtInfo is expected to contain
                        ' "23".
                        f.btnInfo.PerformClick()
                        Assert.True(f.pnlInfo.Visible And Not f.pnlMain.Visible)
                        Assert.Contains("23", f.txtInfo.Text)
                        f.btnAdm.PerformClick()
                        Assert.True(f.pnlAdm.Visible And Not f.pnlInfo.Visible)
                        f.btnMain.PerformClick()
                        Assert.True(f.pnlMain.Visible And Not f.pnlAdm.Visible)
                        ' Answering No to the end prompt keeps the form visible. Answering Yes
                        ' disposes it.
                        Assert.Equal("終了しますか？", Answer("No", AddressOf f.btnEnd.PerformClick))
                        Assert.True(f.Visible)
                        Answer("Yes", AddressOf f.btnEnd.PerformClick)
                        Assert.True(f.IsDisposed)
                    End Sub)
    End Sub

    <Fact>
    Public Sub AdminIsSavedAndChartedAtTheNextStartAndNeedsASelection()
        Dim saved As String = Nothing
        Harness.Run(Sub(f)
                        f.btnAdm.PerformClick()
                        ' Without a selection in listAdm, btnAdSet only shows a prompt. After
                        ' index 1 is picked, lbAdm shows the bare name and adm.dat holds that
                        ' member's record in user.dat form.
                        Assert.Equal("左のリストから管理者を選んでください。", Answer("OK", AddressOf f.btnAdSet.PerformClick))
                        f.listAdm.SelectedIndex = 1
                        f.btnAdSet.PerformClick()
                        Assert.Equal("太郎", f.lbAdm.Text)
                        saved = File.ReadAllText(Path.Combine(crntDir, "dat", "adm.dat"))
                    End Sub, AddressOf TwoMembers)
        Assert.Equal("太郎,1985,8,3", saved.TrimEnd())
        ' At the next start, adm.dat alone sets MyName and MyBirth, with no list selection.
        Harness.Run(Sub(f)
                        Assert.Equal("太郎", MyName)
                        Assert.Equal(#8/3/1985#, MyBirth)
                    End Sub, Sub(dat) File.WriteAllText(Path.Combine(dat, "adm.dat"), saved))
    End Sub

    <Fact>
    Public Sub YearRangesAreSavedAndRebuildTheListsAndBadRangesAreRefused()
        Harness.Run(Sub(f)
                        f.btnAdm.PerformClick()
                        f.txtNo11.Text = "千九百"
                        ' A non-digit year is refused first. A base-date range whose minimum 2031
                        ' exceeds its maximum 2030 is refused next. A minimum of 2020 then saves.
                        Assert.Equal("年数は数字のみ設定可能です。", Answer("OK", AddressOf f.btnOpSave.PerformClick))
                        f.txtNo11.Text = "1950" : f.txtNo12.Text = "2000" : f.txtNo21.Text = "2031" : f.txtNo22.Text = "2030"
                        Assert.Equal("最小値と最大値に矛盾があります。", Answer("OK", AddressOf f.btnOpSave.PerformClick))
                        f.txtNo21.Text = "2020"
                        Assert.Equal("保存しました。", Answer("OK", AddressOf f.btnOpSave.PerformClick))
                        ' After saving, cmbMBY holds each year from 1950 to 2000 (51 items) and
                        ' cmbBY each year from 2020 to 2030 (11 items). conf.dat gets five lines:
                        ' the two ranges, then three RGB colour entries.
                        Assert.Equal(Enumerable.Range(1950, 51), f.cmbMBY.Items.Cast(Of Integer)())
                        Assert.Equal(Enumerable.Range(2020, 11), f.cmbBY.Items.Cast(Of Integer)())
                        Assert.Equal({"生年月日最小最大,1950,2000", "基準日最小最大,2020,2030", "身体色,255,0,0", "感情色,135,206,235", "知性色,154,205,50"},
                                     File.ReadAllLines(Path.Combine(crntDir, "dat", "conf.dat")))
                    End Sub)
    End Sub

    <Fact>
    Public Sub SkinSwitchesTheChartColoursAndAChosenCurveColourIsSaved()
        Harness.Run(Sub(f)
                        f.btnAdm.PerformClick()
                        ' btnSk2 and btnSk1 swap picMain's background and MyBrs's colour between
                        ' white and black in opposite pairs.
                        f.btnSk2.PerformClick()
                        Assert.Equal(Color.White, f.picMain.BackColor)
                        Assert.Equal(Color.Black, MyBrs.Color)
                        f.btnSk1.PerformClick()
                        Assert.Equal(Color.Black, f.picMain.BackColor)
                        Assert.Equal(Color.White, MyBrs.Color)
                        ' The preset ColorDialog1 colour is returned when Answer presses OK.
                        ' btnClS and MyBrsS take it, compared by ToArgb. Saving the options then
                        ' writes it as 255,165,0 on the 感情色 line.
                        f.ColorDialog1.Color = Color.Orange
                        Answer("OK", AddressOf f.btnClS.PerformClick)
                        Assert.Equal(Color.Orange.ToArgb(), f.btnClS.BackColor.ToArgb())
                        Assert.Equal(Color.Orange.ToArgb(), MyBrsS.Color.ToArgb())
                        Answer("OK", AddressOf f.btnOpSave.PerformClick)
                        Assert.Contains("感情色,255,165,0", File.ReadAllLines(Path.Combine(crntDir, "dat", "conf.dat")))
                    End Sub)
    End Sub

    <Fact>
    Public Sub CommentEditorLoadsEditsAndSavesTheChosenFile()
        Harness.Run(Sub(f)
                        f.btnAdm.PerformClick()
                        ' btnOpMsg opens pnlHensyu with msgps.dat loaded into listHen.
                        f.btnOpMsg.PerformClick()
                        Assert.True(f.pnlHensyu.Visible)
                        Dim dat As String = Path.Combine(crntDir, "dat")
                        Assert.Equal(File.ReadAllLines(Path.Combine(dat, "msgps.dat")), f.listHen.Items.Cast(Of String)())
                        f.opHenS.Checked = True
                        ' With opHenS checked, btnHenC asks for confirmation. No keeps the
                        ' msgps.dat list. Yes loads msgsc.dat and updates lbHen.
                        Answer("No", AddressOf f.btnHenC.PerformClick)
                        Assert.Equal(File.ReadAllLines(Path.Combine(dat, "msgps.dat")), f.listHen.Items.Cast(Of String)())
                        Assert.Equal("編集中のリストがクリアされますが、よろしいですか？", Answer("Yes", AddressOf f.btnHenC.PerformClick))
                        Assert.Equal("感情の低調期下降中のファイルを編集中です。", f.lbHen.Text)
                        Dim lines As New List(Of String)(File.ReadAllLines(Path.Combine(dat, "msgsc.dat")))
                        Assert.Equal(lines, f.listHen.Items.Cast(Of String)())
                        ' An empty txtHen adds nothing. The local list mirrors each expected edit
                        ' (append, delete first, replace index 1 after a Yes), so both listHen and
                        ' the saved msgsc.dat can be compared with it.
                        f.txtHen.Text = ""
                        f.btnHenAdd.PerformClick()
                        f.txtHen.Text = "新しいコメント"
                        f.btnHenAdd.PerformClick()
                        lines.Add("新しいコメント")
                        f.listHen.SelectedIndex = 0
                        f.btnHenDl.PerformClick()
                        lines.RemoveAt(0)
                        f.listHen.SelectedIndex = 1
                        f.txtHen.Text = "書き換え"
                        Answer("Yes", AddressOf f.btnHenSel.PerformClick)
                        lines(1) = "書き換え"
                        Assert.Equal(lines, f.listHen.Items.Cast(Of String)())
                        Assert.Equal("保存しました。", Answer("OK", AddressOf f.btnHenSave.PerformClick))
                        Assert.Equal(lines, File.ReadAllLines(Path.Combine(dat, "msgsc.dat")))
                        ' Deleting down to one item works, but deleting the last one is refused
                        ' with a message and the count stays at 1.
                        While f.listHen.Items.Count > 1
                            f.listHen.SelectedIndex = 0
                            f.btnHenDl.PerformClick()
                        End While
                        Assert.Equal("コメントは最低一個は必要です！", Answer("OK", AddressOf f.btnHenDl.PerformClick))
                        Assert.Equal(1, f.listHen.Items.Count)
                        ' Closing and reopening the editor loads msgps.dat again, not the file
                        ' last edited.
                        f.btnHenEnd.PerformClick()
                        Assert.False(f.pnlHensyu.Visible)
                        f.btnOpMsg.PerformClick()
                        Assert.Equal(File.ReadAllLines(Path.Combine(dat, "msgps.dat")), f.listHen.Items.Cast(Of String)())
                    End Sub)
    End Sub
End Class
