''' <summary>
''' Draws a scrolling biorhythm chart and runs the form's menus, user list, diagnosis view,
''' lucky-item countdown, print setup and comment-file editor from shared event handlers. Load sets
''' the layout and the starting state. After that, handlers change shared module-level values such
''' as dtBase, subDay, MyBirth, flagDrawS and flagLc, then call picMain.Refresh. picMain_Paint reads
''' those values back to draw one column per day starting at dtBase, plotting three sine curves for
''' the selected person. Saving and loading go through LoadSave, and Shindan.Hantei fills strHantei
''' for the diagnosis text.
''' </summary>
Public Class Main

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '表示サイズを設定
        Me.Size = New Size(1024, 768)
        Me.Location = New Point(0, 0)
        picMain.Dock = DockStyle.Fill


        ' All three images are read from the dat folder under crntDir. picMain_Paint draws them
        ' later, only while flagDrawS is set.
        imgChr = Image.FromFile(crntDir & "/dat/ch.bmp")
        imgChr2 = Image.FromFile(crntDir & "/dat/ch2.bmp")
        imgWaku = Image.FromFile(crntDir & "/dat/waku.bmp")

        '保存ファイルの読み込み
        LoadSave.LoadDat()
        LoadSave.LoadADMDat()
        LoadSave.LoadMargin()
        LoadSave.LoadOption()

        ' The saved state is loaded first, so these buttons show the brush colours it restored.
        btnClP.BackColor = MyBrsP.Color
        btnClS.BackColor = MyBrsS.Color
        btnClI.BackColor = MyBrsI.Color
        'サイズ、座標決定
        pnlBtn.Size = New Size(btnEnd.Left + btnEnd.Width + 30, 50)
        ' pnlInfo, pnlMain and pnlAdm all get the same location and size below the button bar.
        ' Menu_Click keeps only one of them visible at a time.
        pnlBtn.Location = New Point(0, 330)
        pnlInfo.Location = New Point(0, pnlBtn.Top + pnlBtn.Height + 10)
        pnlInfo.Size = New Size(Me.Width - 20, 240)
        txtInfo.Height = pnlInfo.Height - 30

        pnlMain.Location = New Point(0, pnlBtn.Top + pnlBtn.Height + 10)
        pnlMain.Size = New Size(Me.Width - 20, 240)
        pnlAdm.Location = New Point(0, pnlBtn.Top + pnlBtn.Height + 10)
        pnlAdm.Size = New Size(Me.Width - 20, 240)
        pnlShindan.Location = New Point(50, 300)
        pnlShindan.Size = New Size(350, 200)

        grpBase.Size = New Size(340, 170)
        grpBase.Location = New Point(10, 5)

        ' Month and day lists cover 1–31 for every month. An impossible pair such as 2/30 is
        ' caught later by Date.TryParse, not here.
        For i As Integer = 1 To 12
            cmbMBM.Items.Add(i)
            cmbBM.Items.Add(i)
        Next
        For i As Integer = 1 To 31
            cmbMBD.Items.Add(i)
            cmbBD.Items.Add(i)
        Next
        For i As Integer = 1 To 15
            cmbJD.Items.Add(i)
        Next

        grpMain.Location = New Point(grpBase.Left + grpBase.Width + 5, grpBase.Top)
        grpMain.Size = New Size(325, grpBase.Height)

        ' cmbJD offers 1–15 and holds subDay, the number of past days shown to the left of the
        ' marked column.
        cmbJD.Text = subDay
        cmbBY.Text = dtBase.Year
        cmbBM.Text = dtBase.Month
        cmbBD.Text = dtBase.Day

        grpPrint.Location = New Point(grpMain.Left + grpMain.Width + 5, grpBase.Top)
        grpPrint.Size = New Size(300, grpBase.Height)

        ' Starting dtBase subDay days before today puts today in column subDay, where the paint
        ' handler draws the dotted vertical line.
        dtBase = Date.Today
        dtBase = dtBase.Date.AddDays(-subDay)

        MyLine.DashStyle = Drawing2D.DashStyle.Dot

        pnlMain.Visible = True
    End Sub

    Private Sub Main_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ClientSizeChanged
        ' Keeps the diagnosis panel's right edge 500 pixels left of the form's right edge. That is
        ' where the paint handler starts the character image, so the two don't overlap after a
        ' resize.
        pnlShindan.Location = New Point(Me.Width - 500 - pnlShindan.Width, 300)
        picMain.Refresh()
    End Sub

    Private Sub picMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMain.MouseMove
        ' Dragging with the left button moves the chart one day per move event. Moving right shows
        ' earlier dates (MOV_X = -1) and moving left shows later ones.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' When X is unchanged, neither branch runs. MOV_X keeps its last value, so the chart
            ' still steps one day in the previous direction.
            If e.X > bfMous Then
                MOV_X = -1
            End If
            If e.X < bfMous Then
                MOV_X = 1
            End If
            dtBase = dtBase.Date.AddDays(+Int(MOV_X))
            picMain.Refresh()
        End If
        ' bfMous is updated on every move, even with no button pressed. The first event of a drag
        ' therefore compares against the pointer's latest position.
        bfMous = e.X
    End Sub

#Region "描画アレコレ"
    Private Sub picMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picMain.Paint




        ' The colour key is built per paint and disposed at the end of the handler.
        Dim atrChr As New System.Drawing.Imaging.ImageAttributes()
        '黒色(Color.FromArgb(0, 0, 0))を
        '透過色にする
        atrChr.SetColorKey(Color.Black, Color.Black)

        ' dtBS walks forward one day per column from dtBase, and dtBase itself is left unchanged
        ' by painting.
        Dim dtBS As DateTime
        dtBS = dtBase

        ' X0 is the left margin for the "＋/0/－" labels. Y0 is the top offset that all vertical
        ' positions below are measured from.
        Dim X0 As Single = 60
        Dim Y0 As Single = 10
        Dim findDateP As Single = 0
        Dim findDateS As Single = 0
        Dim findDateI As Single = 0
        ' halfFont, half the font size, centres ticks and glyphs on their date column or curve
        ' point.
        Dim halfFont As Single = fontA.Size / 2
        ' axisX is the zero line's offset from Y0. Curve values of ±1 are drawn 100 pixels above
        ' or below it, so the chart spans Y0+60 to Y0+260.
        Dim axisX As Single = 160


        Dim i As Integer

        Try


            ' One day per mmDpi pixels. For example, with width 1000 and mmDpi 20, Int(940/20) − 2
            ' = 45, so columns 0–45 (46 days) are drawn.
            For i = 0 To Int((picMain.Width - Int(X0)) / mmDpi) - 2
                ' A month name is drawn only on the 1st of a month, and only when that day is not
                ' today. January also adds the year.
                If dtBS = Date.Today Then
                ElseIf dtBS.Day = 1 Then
                    If dtBS.Month = 1 Then
                        strDate = dtBS.Month & "月（" & dtBS.Year & "年）"
                    Else
                        strDate = dtBS.Month & "月"
                    End If

                    e.Graphics.DrawString(strDate, fontA, MyBrs, X0 + i * mmDpi, Y0 + 15)
                End If
                strDate = dtBS.Day
                e.Graphics.DrawString(strDate, fontA, MyBrs, X0 + i * mmDpi, Y0 + 30)
                ' This and the other horizontal lines, axis labels, caption and hint don't depend
                ' on i, so each pass redraws them at the same place.
                e.Graphics.DrawLine(MyLine3, X0, Y0 + 45, picMain.Width - X0, Y0 + 45)


                ' A short tick under each date, shifted by halfFont to sit under the middle of the
                ' digits.
                e.Graphics.DrawLine(MyLine3, X0 + i * mmDpi + halfFont, Y0 + 45, X0 + i * mmDpi + halfFont, Y0 + 55)
                e.Graphics.DrawLine(MyLine3, X0, Y0 + 280, picMain.Width - X0, Y0 + 280)
                e.Graphics.DrawLine(MyLine3, X0, Y0 + axisX, picMain.Width - X0, Y0 + axisX)


                ' The dotted line stays at column subDay while the chart scrolls. It lines up with
                ' today only while dtBase is today minus subDay.
                e.Graphics.DrawLine(MyLine, X0 + subDay * mmDpi + halfFont, Y0, X0 + subDay * mmDpi + halfFont, 300 - Y0)  '本日を示す縦罫線
                e.Graphics.DrawString("＋", fontA, MyBrs, X0 - 20, Y0 - halfFont + 45)
                e.Graphics.DrawString("0", fontA, MyBrs, X0 - 20, Y0 + axisX - halfFont)
                e.Graphics.DrawString("－", fontA, MyBrs, X0 - 20, 300 - Y0 - halfFont)

                'この辺サイン関数
                findDateP = Math.Sin(DateDiff(DateInterval.Day, MyBirth, dtBS) / 23 * 2 * Math.PI) * -1
                ' With findDateP, these give each curve's value for dtBS: sine of days lived
                ' divided by the cycle length (23, 28, 33) times 2π, negated because screen Y
                ' grows downward. For example, 23k + 5.75 days gives sin(π/2) = 1, so −1 puts the
                ' glyph 100 px above the axis.
                findDateS = Math.Sin(DateDiff(DateInterval.Day, MyBirth, dtBS) / 28 * 2 * Math.PI) * -1
                findDateI = Math.Sin(DateDiff(DateInterval.Day, MyBirth, dtBS) / 33 * 2 * Math.PI) * -1


                ' Each curve is plotted as a single character per day in its own brush, whose
                ' colour the btnClP/S/I buttons can change.
                e.Graphics.DrawString("体", fontA, MyBrsP, X0 + i * mmDpi, Y0 + axisX + findDateP * 100 - halfFont)
                e.Graphics.DrawString("心", fontA, MyBrsS, X0 + i * mmDpi, Y0 + axisX + findDateS * 100 - halfFont)
                e.Graphics.DrawString("知", fontA, MyBrsI, X0 + i * mmDpi, Y0 + axisX + findDateI * 100 - halfFont)

                ' The caption shows dtBase plus subDay, the date in the marked column, together
                ' with the selected person's name.
                e.Graphics.DrawString(dtBase.Date.AddDays(subDay) & "　～" & MyName & " さんのバイオリズム～", fontA, MyBrs2, X0 + subDay * mmDpi + halfFont, Y0)
                e.Graphics.DrawString("クリック＋左右移動で日付スクロール", fontA, MyBrs, 150, 300)
                ' Uses .Date so each column steps exactly one calendar day.
                dtBS = dtBS.Date.AddDays(1)
            Next

            ' flagDrawS is set only while the diagnosis view is open. flagLc, set when the
            ' countdown ends, switches to the second image plus a framed lucky-item message.
            If flagDrawS Then
                If flagLc = False Then
                    ' Source 400×500 pixels is scaled to 500×625 (×1.25) at the form's right side,
                    ' with black pixels left transparent.
                    e.Graphics.DrawImage(imgChr, New Rectangle(Me.Width - 500, 110, 500, 625), 0, 0, 400, 500, GraphicsUnit.Pixel, atrChr)
                Else
                    e.Graphics.DrawImage(imgChr2, New Rectangle(Me.Width - 500, 110, 500, 625), 0, 0, 400, 500, GraphicsUnit.Pixel, atrChr)
                    e.Graphics.DrawImage(imgWaku, New Rectangle(Me.Width - 630, 170, 250, 100), 0, 0, 400, 210, GraphicsUnit.Pixel, atrChr)
                    e.Graphics.DrawString("今日のラッキーアイテムは" & System.Environment.NewLine & System.Environment.NewLine & strLc, fontLC, MyBrsLC, Me.Width - 620, 185)
                End If

                ' The frame image is stretched to 430×230, starting 10 pixels above and left of
                ' pnlShindan, so it surrounds the panel.
                e.Graphics.DrawImage(imgWaku, New Rectangle(pnlShindan.Left - 10, pnlShindan.Top - 10, 430, 230), 0, 0, 400, 210, GraphicsUnit.Pixel, atrChr)

            End If


        Catch ex As Exception
        End Try

        atrChr.Dispose()

    End Sub
#End Region

#Region "ユーザー登録"
    ''' <summary>
    ''' One handler serves eight controls and branches on sender. listUser holds
    ''' "name,year,month,day" records, while listUserV and listAdm hold only names, all at the same
    ''' indexes.
    ''' </summary>
    Private Sub btnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click, listUserV.SelectedIndexChanged, btnDlUser.Click, btnAdSet.Click, btnOpSave.Click, btnSaveUser.Click, btnSaveMg.Click, btnOpMsg.Click


        Dim strBirth As String
        Dim OK As DateTime
        ' A new user needs a name and all three birth parts. The date must parse and the name must
        ' not contain a comma, because records are split on commas.
        If sender Is btnAddUser Then
            If txtMyName.Text = "" Or cmbMBY.SelectedIndex < 0 Or cmbMBM.SelectedIndex < 0 Or cmbMBD.SelectedIndex < 0 Then
                Exit Sub
            End If


            MyBY = cmbMBY.SelectedItem
            MyBM = cmbMBM.SelectedItem
            MyBD = cmbMBD.SelectedItem

            strBirth = MyBY & "/" & MyBM & "/" & MyBD
            If Date.TryParse(strBirth, OK) = False Then
                MessageBox.Show("その日付は存在しません！")
                Exit Sub
            End If
            If txtMyName.Text.IndexOf(",") > -1 Then
                MessageBox.Show("名前にカンマは使えません！")
                Exit Sub
            End If
            ' Appending to all three lists together keeps their indexes aligned. Delete and select
            ' rely on that.
            listUser.Items.Add(txtMyName.Text & "," & cmbMBY.SelectedItem & "," & cmbMBM.SelectedItem & "," & cmbMBD.SelectedItem)
            listUserV.Items.Add(txtMyName.Text)
            listAdm.Items.Add(txtMyName.Text)
            txtMyName.Text = ""
            cmbMBY.Text = ""
            cmbMBM.Text = ""
            cmbMBD.Text = ""

        ElseIf sender Is btnDlUser Then
            If listUserV.SelectedIndex < 0 Then Exit Sub
            If MessageBox.Show("削除してもいいですか？", "削除確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' listUserV is removed from last because its SelectedIndex is the index used for
                ' the other two lists.
                If listUserV.SelectedIndex < 0 Then Exit Sub
                listUser.Items.RemoveAt(listUserV.SelectedIndex)
                listAdm.Items.RemoveAt(listUserV.SelectedIndex)
                listUserV.Items.RemoveAt(listUserV.SelectedIndex)
            End If

        ElseIf sender Is listUserV Then
            '##########情報表示欄との関係部#########################
            If listUserV.SelectedIndex < 0 Then Exit Sub
            ' The selected name's index picks the full record from listUser. Its fields become
            ' MyName and MyBirth, which the paint handler uses for the curves.
            If listUser.Items.Count = 0 Then Exit Sub
            Dim A() As String
            Dim lstString As String

            lstString = listUser.Items.Item(listUserV.SelectedIndex)


            A = Split(lstString, ",")
            MyName = A(0)
            MyBY = A(1)
            MyBM = A(2)
            MyBD = A(3)

            MyBirth = Date.Parse(MyBY & "/" & MyBM & "/" & MyBD)
            txtUSerInf.Text = MyName & System.Environment.NewLine & "生年月日:" & MyBirth
            ' Days lived to today is the same DateDiff the curves use, shown as a number.
            txtUSerInf.Text += System.Environment.NewLine & "本日までの経過日数:" & DateDiff(DateInterval.Day, MyBirth, Date.Today) & "日"
            picMain.Refresh()
        ElseIf sender Is btnSaveUser Then
            LoadSave.SaveDat()
        ElseIf sender Is btnAdSet Then
            If listAdm.SelectedIndex < 0 Then
                MessageBox.Show("左のリストから管理者を選んでください。")
                Exit Sub
            End If
            ' The selected index in listAdm is passed to LoadSave.SaveADMDat, and the chosen name
            ' is shown in lbAdm.
            LoadSave.SaveADMDat(listAdm.SelectedIndex)
            lbAdm.Text = listAdm.SelectedItem
        ElseIf sender Is btnOpSave Then
            ' The four option boxes must all be numeric and form two min/max pairs (11 ≤ 12, 21 ≤
            ' 22) before they are saved.
            If IsNumeric(txtNo11.Text) = False Or IsNumeric(txtNo12.Text) = False Or IsNumeric(txtNo21.Text) = False Or IsNumeric(txtNo22.Text) = False Then
                MessageBox.Show("年数は数字のみ設定可能です。")
                Exit Sub
            End If
            If CDbl(txtNo11.Text) > CDbl(txtNo12.Text) Or CDbl(txtNo21.Text) > CDbl(txtNo22.Text) Then
                MessageBox.Show("最小値と最大値に矛盾があります。")
                Exit Sub
            End If
            ' Reloading right after saving makes the in-memory options come from the written file.
            LoadSave.SaveOption()
            LoadSave.LoadOption()

        ElseIf sender Is btnSaveMg Then
            LoadSave.SaveMargin()
        ElseIf sender Is btnOpMsg Then
            ' The comment editor fills the form and always starts on the physical-peak message
            ' file.
            Me.pnlHensyu.Dock = DockStyle.Fill
            listHen.Width = 600
            listHen.Height = Me.Height - (btnHenAdd.Top + 100)
            pnlHensyu.Visible = True
            lbHen.Text = "身体の最高調のファイルを編集中です。"
            listHen.Items.Clear()
            LoadSave.LoadHensyuuFile("\dat\msgps.dat")

        End If
    End Sub

    Private Sub btnDraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDraw.Click
        Dim strBirth As String
        Dim OK As DateTime
        ' The base date is rebuilt from the three combos and checked with TryParse before
        ' Date.Parse uses it. cmbJD must be numeric.
        strBirth = cmbBY.Text & "/" & cmbBM.Text & "/" & cmbBD.Text
        If Date.TryParse(strBirth, OK) = False Then
            MessageBox.Show("基本日の値が不正です")
            Exit Sub
        End If

        If IsNumeric(cmbJD.Text) = False Then
            MessageBox.Show("準備日の値が不正です。")
            Exit Sub
        End If

        dtBase = Date.Parse(strBirth)
        subDay = Int(cmbJD.Text)

        ' The base date is placed in column subDay. For example, with subDay 5 the chart starts
        ' five days earlier and the base date sits under the dotted line.
        dtBase = dtBase.Date.AddDays(-subDay)

        picMain.Refresh()
    End Sub


#End Region

#Region "印刷アレコレ"
    ''' <summary>
    ''' Both buttons share Print_Go and differ only in the mode string passed to it.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPv.Click, btnPrint.Click
        If sender Is btnPrintPv Then
            Print_Go("PREVIEW")
        ElseIf sender Is btnPrint Then
            Print_Go("PRINT")
        End If
    End Sub
    ''' <summary>
    ''' Every click rebuilds the list from the default printer's paper sizes. The combo stores
    ''' PaperSize objects and shows their PaperName.
    ''' </summary>
    Private Sub SelectPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPsize.Click
        Dim pcd As System.Drawing.Printing.PrintDocument
        Dim pprSize As System.Drawing.Printing.PaperSize
        cmbPsize.Items.Clear()
        cmbPsize.DisplayMember = "PaperName"
        pcd = New System.Drawing.Printing.PrintDocument()

        For Each pprSize In pcd.PrinterSettings.PaperSizes
            cmbPsize.Items.Add(pprSize)
        Next
        pcd.Dispose()
    End Sub
#End Region

#Region "メニュー処理周り"
    ''' <summary>
    ''' Every menu button first hides all panels, then shows the one it owns. 終了 answered No
    ''' shows the panel that was open again.
    ''' </summary>
    Private Sub Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMain.Click, btnInfo.Click, btnAdm.Click, btnShindan.Click, btnShinBc.Click, btnShinSt.Click, btnEnd.Click
        ' The visible main panel is remembered before everything is hidden, so a cancelled exit
        ' can show it again.
        Dim pnlOpen As Panel = Array.Find({pnlInfo, pnlMain, pnlAdm}, Function(p) p.Visible)
        pnlInfo.Visible = False
        pnlMain.Visible = False
        pnlAdm.Visible = False
        pnlShindan.Visible = False
        btnShinSt.Visible = True


        ' Leaving diagnosis resets its state: drawing flags off, countdown stopped and timeLc back
        ' to 15. Dragging on the chart is re-enabled.
        If sender Is btnMain Or sender Is btnShinBc Then
            picMain.Enabled = True
            pnlBtn.Visible = True
            pnlMain.Visible = True
            flagDrawS = False
            flagLc = False
            lbLcInfo.Visible = False
            Timer1.Enabled = False
            timeLc = 15
            picMain.Refresh()
        ElseIf sender Is btnInfo Then
            txtInfo.Width = 600
            pnlInfo.Visible = True
        ElseIf sender Is btnAdm Then
            pnlAdm.Visible = True
        ElseIf sender Is btnShindan Then
            ' While diagnosing, dragging is disabled and the chart is reset so today is in column
            ' subDay, matching the day the diagnosis reads from.
            picMain.Enabled = False
            flagDrawS = True
            pnlShindan.Visible = True
            txtShindan.Size = New Size(pnlShindan.Width, pnlShindan.Height - 50)
            btnShinBc.Location = New Point(0, txtShindan.Height + 5)
            btnShinSt.Location = New Point(btnShinBc.Width + 10, txtShindan.Height + 5)
            lbLcInfo.Location = New Point(btnShinBc.Left + btnShinBc.Width + 10, txtShindan.Height + 10)
            pnlBtn.Visible = False
            dtBase = Date.Today
            dtBase = dtBase.Date.AddDays(-subDay)
            picMain.Refresh()
            txtShindan.Text = "明後日までの数値から、体調を診断します。" & System.Environment.NewLine & "対象者は" & MyName & "さんでよろしいですか？"
        ElseIf sender Is btnShinSt Then
            btnShinSt.Visible = False
            pnlBtn.Visible = False
            pnlShindan.Visible = True
            ' Shindan.Hantei runs first, and its four strHantei parts are joined into the shown
            ' text. LoadSave.SaveShindan runs only while flagShindan is False.
            Shindan.Hantei()
            strHanteiAll = strHantei(0) & strHantei(1) & strHantei(2) & strHantei(3)
            txtShindan.Text = strHanteiAll
            If flagShindan = False Then
                LoadSave.SaveShindan()
            End If

        ElseIf sender Is btnEnd Then
            If MessageBox.Show("終了しますか？", "終了確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Application.Exit()
            Else
                pnlOpen.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Two fixed themes set the background, line and text colours. The three colour buttons change
    ''' only their own curve brush and swatch.
    ''' </summary>
    Private Sub skin(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSk1.Click, btnSk2.Click, btnClP.Click, btnClS.Click, btnClI.Click
        If sender Is btnSk1 Then
            picMain.BackColor = Color.Black

            MyLine.Color = Color.Wheat
            MyLine3.Color = Color.White
            MyBrs.Color = Color.White
            MyBrs2.Color = Color.Yellow
        ElseIf sender Is btnSk2 Then
            picMain.BackColor = Color.White

            MyLine.Color = Color.Black
            MyLine3.Color = Color.Black
            MyBrs.Color = Color.Black
            MyBrs2.Color = Color.Blue
        ElseIf sender Is btnClP Then
            If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                btnClP.BackColor = ColorDialog1.Color
                MyBrsP.Color = ColorDialog1.Color
            End If
        ElseIf sender Is btnClS Then
            If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                btnClS.BackColor = ColorDialog1.Color
                MyBrsS.Color = ColorDialog1.Color
            End If
        ElseIf sender Is btnClI Then
            If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                btnClI.BackColor = ColorDialog1.Color
                MyBrsI.Color = ColorDialog1.Color
            End If
        End If

        ' Repaints after every branch, including a cancelled colour dialog.
        picMain.Refresh()


    End Sub
#End Region

#Region "ラッキーアイテム周り"
    ''' <summary>
    ''' Each tick shows the remaining count and then decrements it. Starting from 15, the label
    ''' shows 15 down to 1, and on the 15th tick flagLc is set and the chart repaints with the lucky
    ''' item.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lbLcInfo.Visible = True
        lbLcInfo.Text = "ラッキーアイテム出現まで" & System.Environment.NewLine & timeLc & "秒です！"
        timeLc = timeLc - 1
        If timeLc = 0 Then
            Timer1.Enabled = False
            lbLcInfo.Visible = False
            flagLc = True
            picMain.Refresh()
        End If
    End Sub
#End Region

#Region "コメント編集周り"
    ''' <summary>
    ''' One handler edits the comment list. Each file name is msg plus p/s/i (the selected option:
    ''' physical, emotional, intellectual) plus s/a/b/c/d/e (the pressed button: peak, rising high,
    ''' falling high, falling low, rising low, lowest).
    ''' </summary>
    Private Sub Hensyu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHenEnd.Click, btnHenSave.Click, btnHenSel.Click, btnHenA.Click, btnHenAdd.Click, btnHenB.Click, btnHenC.Click, btnHenD.Click, btnHenE.Click, btnHenS.Click, btnHenDl.Click, listHen.SelectedIndexChanged

        If sender Is btnHenAdd Then
            If txtHen.Text = "" Then
                Exit Sub
            End If
            listHen.Items.Add(txtHen.Text)
            txtHen.Text = ""
        ElseIf sender Is btnHenDl Then
            ' Deleting is refused while only one comment is left, so a saved file always keeps at
            ' least one line.
            If listHen.Items.Count <= 1 Then
                MessageBox.Show("コメントは最低一個は必要です！")
                Exit Sub
            End If

            If listHen.SelectedIndex < 0 Then Exit Sub
            listHen.Items.RemoveAt(listHen.SelectedIndex)
        ElseIf sender Is btnHenS Then
            ' Loading another file first asks for confirmation, since the edited list is cleared.
            ' If no option is checked, the list stays empty.
            If MessageBox.Show("編集中のリストがクリアされますが、よろしいですか？", "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            listHen.Items.Clear()
            If opHenP.Checked = True Then
                lbHen.Text = "身体の最高調のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgps.dat")
            ElseIf opHenS.Checked = True Then
                lbHen.Text = "感情の最高調のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgss.dat")
            ElseIf opHenI.Checked = True Then
                lbHen.Text = "知性の最高調のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgis.dat")
            End If
        ElseIf sender Is btnHenA Then
            If MessageBox.Show("編集中のリストがクリアされますが、よろしいですか？", "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            listHen.Items.Clear()
            If opHenP.Checked = True Then
                lbHen.Text = "身体の高調期上昇中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgpa.dat")
            ElseIf opHenS.Checked = True Then
                lbHen.Text = "感情の高調期上昇中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgsa.dat")
            ElseIf opHenI.Checked = True Then
                lbHen.Text = "知性の高調期上昇中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgia.dat")
            End If
        ElseIf sender Is btnHenB Then
            If MessageBox.Show("編集中のリストがクリアされますが、よろしいですか？", "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            listHen.Items.Clear()
            If opHenP.Checked = True Then
                lbHen.Text = "身体の高調期下降中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgpb.dat")
            ElseIf opHenS.Checked = True Then
                lbHen.Text = "感情の高調期下降中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgsb.dat")
            ElseIf opHenI.Checked = True Then
                lbHen.Text = "知性の高調期下降中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgib.dat")
            End If
        ElseIf sender Is btnHenC Then
            If MessageBox.Show("編集中のリストがクリアされますが、よろしいですか？", "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            listHen.Items.Clear()
            If opHenP.Checked = True Then
                lbHen.Text = "身体の低調期下降中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgpc.dat")
            ElseIf opHenS.Checked = True Then
                lbHen.Text = "感情の低調期下降中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgsc.dat")
            ElseIf opHenI.Checked = True Then
                lbHen.Text = "知性の低調期下降中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgic.dat")
            End If
        ElseIf sender Is btnHenD Then
            If MessageBox.Show("編集中のリストがクリアされますが、よろしいですか？", "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            listHen.Items.Clear()
            If opHenP.Checked = True Then
                lbHen.Text = "身体の低調期上昇中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgpd.dat")
            ElseIf opHenS.Checked = True Then
                lbHen.Text = "感情の低調期上昇中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgsd.dat")

            ElseIf opHenI.Checked = True Then
                lbHen.Text = "知性の低調期上昇中のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgid.dat")
            End If
        ElseIf sender Is btnHenE Then
            If MessageBox.Show("編集中のリストがクリアされますが、よろしいですか？", "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            listHen.Items.Clear()
            If opHenP.Checked = True Then
                lbHen.Text = "身体の最低調のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgpe.dat")
            ElseIf opHenS.Checked = True Then
                lbHen.Text = "感情の最低調のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgse.dat")
            ElseIf opHenI.Checked = True Then
                lbHen.Text = "知性の最低調のファイルを編集中です。"
                LoadSave.LoadHensyuuFile("\dat\msgie.dat")
            End If
        ElseIf sender Is listHen Then
            If listHen.SelectedIndex < 0 Then Exit Sub
            txtHen.Text = listHen.SelectedItem
        ElseIf sender Is btnHenSel Then
            If listHen.SelectedIndex < 0 Then Exit Sub
            If txtHen.Text = "" Then
                Exit Sub
            End If
            If MessageBox.Show("選択行のコメントを、編集中のテキストに置き換えますか？", "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' Replaces the selected line in place with the text box content, keeping its position
            ' in the list.
            listHen.Items(listHen.SelectedIndex) = txtHen.Text
        ElseIf sender Is btnHenSave Then
            ' Saves to whatever file name strHenFileName holds at the moment the button is
            ' pressed.
            LoadSave.SaveHensyuuFile(strHenFileName)
        ElseIf sender Is btnHenEnd Then
            pnlHensyu.Visible = False
        End If


    End Sub
#End Region

End Class
