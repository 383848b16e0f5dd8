Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' Each test runs against a fresh form through Harness.Run. Tests that pass AddressOf TwoMembers
''' start from a user.dat holding two members.
''' </summary>
Public Class MainScreenTests
    <Fact>
    Public Sub RegisterAddsTheRecordToTheListsAndRefusesBadInput()
        Harness.Run(Sub(f)
                        f.txtMyName.Text = "花子"
                        ' An impossible day in month 2 is refused with a date message before
                        ' anything is added. The day is then made valid, so the next two refusals
                        ' come from the name checks.
                        f.cmbMBY.SelectedItem = 1990 : f.cmbMBM.SelectedItem = 2 : f.cmbMBD.SelectedItem = 30
                        Assert.Equal("その日付は存在しません！", Answer("OK", AddressOf f.btnAddUser.PerformClick))
                        f.cmbMBD.SelectedItem = 28 : f.txtMyName.Text = "花,子"
                        Assert.Equal("名前にカンマは使えません！", Answer("OK", AddressOf f.btnAddUser.PerformClick))
                        f.txtMyName.Text = ""
                        ' An empty name opens no box, so Answer returns Nothing, and still adds
                        ' nothing to the lists.
                        Assert.Null(Answer("OK", AddressOf f.btnAddUser.PerformClick))
                        Assert.Empty(f.listUser.Items)
                        f.txtMyName.Text = "花子"
                        ' A valid add puts the full comma record in listUser and the bare name in
                        ' listUserV and listAdm. It then clears the name box and all three date
                        ' combos.
                        f.btnAddUser.PerformClick()
                        Assert.Equal({"花子,1990,2,28"}, f.listUser.Items.Cast(Of String)())
                        Assert.Equal({"花子"}, f.listUserV.Items.Cast(Of String)())
                        Assert.Equal({"花子"}, f.listAdm.Items.Cast(Of String)())
                        Assert.Equal("", f.txtMyName.Text)
                        Assert.Equal({"", "", ""}, {f.cmbMBY.Text, f.cmbMBM.Text, f.cmbMBD.Text})
                    End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedMemberFromTheListsOnlyAfterYes()
        Harness.Run(Sub(f)
                        ' Answering No keeps both members. The selection is set again so the Yes
                        ' pass starts from a known index.
                        f.listUserV.SelectedIndex = 0
                        Answer("No", AddressOf f.btnDlUser.PerformClick)
                        Assert.Equal(2, f.listUser.Items.Count)
                        f.listUserV.SelectedIndex = 0
                        Assert.Equal("削除してもいいですか？", Answer("Yes", AddressOf f.btnDlUser.PerformClick))
                        Assert.Equal({"太郎,1985,8,3"}, f.listUser.Items.Cast(Of String)())
                        Assert.Equal({"太郎"}, f.listUserV.Items.Cast(Of String)())
                        Assert.Equal({"太郎"}, f.listAdm.Items.Cast(Of String)())
                    End Sub, AddressOf TwoMembers)
    End Sub

    <Fact>
    Public Sub SelectingAMemberShowsTheInfoAndChartsThatMember()
        Harness.Run(Sub(f)
                        ' Selecting index 1 copies that member into the module-level MyName and
                        ' MyBirth and fills txtUSerInf with three lines. The day count is
                        ' recomputed here with DateDiff against today, so the check follows the
                        ' current date.
                        f.listUserV.SelectedIndex = 1
                        Assert.Equal("太郎", MyName)
                        Assert.Equal(#8/3/1985#, MyBirth)
                        Dim days As Long = DateDiff(DateInterval.Day, #8/3/1985#, Date.Today)
                        Assert.Equal({"太郎", "生年月日:" & #8/3/1985#, "本日までの経過日数:" & days & "日"}, f.txtUSerInf.Lines)
                    End Sub, AddressOf TwoMembers)
    End Sub

    <Fact>
    Public Sub SaveWritesTheMembersThatTheNextStartLoads()
        Dim saved As String = Nothing
        Harness.Run(Sub(f)
                        f.txtMyName.Text = "次郎"
                        f.cmbMBY.SelectedItem = 2001 : f.cmbMBM.SelectedItem = 12 : f.cmbMBD.SelectedItem = 31
                        f.btnAddUser.PerformClick()
                        ' user.dat is read inside the body because Harness deletes the temp folder
                        ' once Run returns. The second Run writes the same text back, and the next
                        ' start must list all three names in file order.
                        f.btnSaveUser.PerformClick()
                        saved = File.ReadAllText(Path.Combine(crntDir, "dat", "user.dat"))
                    End Sub, AddressOf TwoMembers)
        ' Each record ends with a line break. Carriage returns are stripped so the check holds for
        ' either newline style.
        Assert.Equal("花子,1990,5,20" & vbLf & "太郎,1985,8,3" & vbLf & "次郎,2001,12,31" & vbLf, saved.Replace(vbCr, ""))
        Harness.Run(Sub(f) Assert.Equal({"花子", "太郎", "次郎"}, f.listUserV.Items.Cast(Of String)()),
                    Sub(dat) File.WriteAllText(Path.Combine(dat, "user.dat"), saved))
    End Sub

    <Fact>
    Public Sub RecalculateStartsTheChartSubDayBeforeTheBaseDateAndRefusesBadValues()
        Harness.Run(Sub(f)
                        ' The combos are set through Text rather than SelectedItem so that invalid
                        ' values reach validation. Day 30 of month 2 gives the base-date error,
                        ' and a non-numeric preparation value gives its own error.
                        f.cmbBY.Text = "2026" : f.cmbBM.Text = "2" : f.cmbBD.Text = "30"
                        Assert.Equal("基本日の値が不正です", Answer("OK", AddressOf f.btnDraw.PerformClick))
                        f.cmbBD.Text = "10" : f.cmbJD.Text = "x"
                        Assert.Equal("準備日の値が不正です。", Answer("OK", AddressOf f.btnDraw.PerformClick))
                        f.cmbJD.Text = "5"
                        ' With base day 10 and a value of 5, dtBase becomes day 5 of the same
                        ' month and subDay becomes 5. The chart therefore starts subDay days
                        ' before the base date.
                        f.btnDraw.PerformClick()
                        Assert.Equal(#2/5/2026#, dtBase)
                        Assert.Equal(5, subDay)
                    End Sub)
    End Sub

    <Fact>
    Public Sub DraggingTheChartScrollsADayPerMove()
        Harness.Run(Sub(f)
                        Dim start As Date = dtBase
                        Dim move As MethodInfo = GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance)
                        ' The first move, with no button pressed, only sets the reference point at
                        ' x=100. Left drags to 120 and then 130 move dtBase back one day per
                        ' event, whatever the distance. Dragging back to 90 moves it forward one
                        ' day.
                        For Each m In {New MouseEventArgs(MouseButtons.None, 0, 100, 50, 0), New MouseEventArgs(MouseButtons.Left, 0, 120, 50, 0), New MouseEventArgs(MouseButtons.Left, 0, 130, 50, 0)}
                            move.Invoke(f.picMain, {m})
                        Next
                        Assert.Equal(start.AddDays(-2), dtBase)
                        move.Invoke(f.picMain, {New MouseEventArgs(MouseButtons.Left, 0, 90, 50, 0)})
                        Assert.Equal(start.AddDays(-1), dtBase)
                    End Sub)
    End Sub

    <Fact>
    Public Sub CalendarListsPapersPreviewsAndPrintsAndRefusesBadMargins()
        Harness.Run(Sub(f)
                        ' Raising OnClick on cmbPsize is expected to fill it with PaperSize items.
                        ' The first item whose name starts with A4 is then selected.
                        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.cmbPsize, {EventArgs.Empty})
                        f.cmbPsize.SelectedItem = f.cmbPsize.Items.Cast(Of PaperSize)().First(Function(p) p.PaperName.StartsWith("A4"))
                        ' A non-numeric left margin and then a margin of 500 are each refused with
                        ' their own message before any preview opens.
                        f.txtPRN_ML.Text = "x"
                        Assert.Equal("余白設定に不正な値が入力されています。", Answer("OK", AddressOf f.btnPrintPv.PerformClick))
                        f.txtPRN_ML.Text = "500"
                        Assert.Equal("余白が大きすぎて描写領域を確保できません。", Answer("OK", AddressOf f.btnPrintPv.PerformClick))
                        f.RadioButton2.Checked = True
                        ' With RadioButton2 checked, the button opens a PrintPreviewDialog.
                        ' Answer(Nothing) closes it, and none may stay open afterwards.
                        Assert.Equal("PrintPreviewDialog", Answer(Nothing, AddressOf f.btnPrintPv.PerformClick))
                        Assert.Empty(Application.OpenForms.OfType(Of PrintPreviewDialog)())
                        ' Printing is detected as a new file in the user profile's PDF folder. The
                        ' folder is polled every 500 ms for up to 60 tries, about 30 seconds.
                        ' Counting the files first allows files that already exist.
                        Dim pdf As New DirectoryInfo(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF"))
                        Dim before As Integer = If(pdf.Exists, pdf.GetFiles().Length, 0)
                        f.btnPrint.PerformClick()
                        For i As Integer = 1 To 60
                            pdf.Refresh()
                            If pdf.Exists AndAlso pdf.GetFiles().Length > before Then Exit For
                            Threading.Thread.Sleep(500)
                        Next
                        Assert.Equal(before + 1, pdf.GetFiles().Length)
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaveMarginsWritesThemForTheNextStart()
        Dim saved As String = Nothing
        Harness.Run(Sub(f)
                        ' The four margins are read back from mg.dat inside the body, and the next
                        ' start must show them in the same four boxes.
                        f.txtPRN_MT.Text = "5" : f.txtPRN_MB.Text = "6" : f.txtPRN_ML.Text = "7" : f.txtPRN_MR.Text = "8"
                        Assert.Equal("保存しました。", Answer("OK", AddressOf f.btnSaveMg.PerformClick))
                        saved = File.ReadAllText(Path.Combine(crntDir, "dat", "mg.dat"))
                    End Sub)
        Harness.Run(Sub(f) Assert.Equal({"5", "6", "7", "8"}, {f.txtPRN_MT.Text, f.txtPRN_MB.Text, f.txtPRN_ML.Text, f.txtPRN_MR.Text}),
                    Sub(dat) File.WriteAllText(Path.Combine(dat, "mg.dat"), saved))
    End Sub
End Class
