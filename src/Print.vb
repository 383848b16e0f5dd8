Imports System.Drawing.Printing

''' <summary>
''' Print_Go configures a PrintDocument, computes the printable size into pX and pY, and then prints
''' or previews; pd_PrintPage draws each page and depends on pX and pY already being set.
''' </summary>
Module Print

    '印刷クラス
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim L As Single
        Dim T As Single
        Dim W As Single
        Dim i As Integer  '行数
        Dim js As Integer

        Dim yW As Single '横軸比率

        Dim d As System.DateTime

        Dim Fo As System.Drawing.Font

        '文頭余白はCだけ-BだけはC値を取得して２で割る。
        '文頭からBｃの間（以降Bｃ間）は波形上下のテーブルとする。
        ''┌┬┬┬┬┬┬┬┬┐
        ''├┼┼┼┼┼┼┼┼┤
        ''√√√√√√√√√√√――Ｂｃ間A/2
        ''√√√√√√√√√√√――文頭余白A
        ''└┴┴┴┴┴┴┴┴┘

        Dim TitTmp As String

        Dim LPX As Integer
        Dim RPX As Single
        Dim ACX As Single
        Dim BCX As Single

        Dim hyoji As Single
        Dim hyoji1 As Single

        Dim txtW As Single
        Dim txtH As Single


        'フォントの大きさ合わせる
        If pX <= pY Then
            Fo = New Font("ＭＳ ゴシック", pX / 100)
        Else
            Fo = New Font("ＭＳ ゴシック", pY / 100)
        End If

        'ページ余白を取得
        L = e.PageSettings.Margins.Left
        T = e.PageSettings.Margins.Top

        'ここの修正は怪しい
        If e.PageSettings.Landscape = False Then
            T = e.PageSettings.Margins.Left
            L = e.PageSettings.Margins.Top
        End If


        Dim tmpDt As DateTime = DateTime.Parse(Main.cmbBY.Text & "/" & Main.cmbBM.Text & "/1")

        ' The chart starts three days before the 1st, and i = 35 gives 36 columns (js 0 to 35),
        ' each W = pX / 35 wide.
        Dim dayOffset As Integer = -3


        d = tmpDt.Date.AddDays(dayOffset)
        i = 35

        '１行の幅取得
        W = pX / i

        'Bｃ間の幅
        ACX = Fo.Size * 5 + L
        BCX = (pY / 3) + L
        hyoji = (BCX + ACX) / 2
        hyoji1 = (BCX - ACX) / 2 - Fo.Size


        'SinΘの値を表示項目分作成

        Dim yF As Single = 0
        Dim yS As Single = 0
        Dim yI As Single = 0

        yW = fontA.Size / 2

        '文字列配列

        Dim strTime(i) As String
        For js = 0 To UBound(strTime)
            strTime(js) = ""
        Next

        Try

            For js = 0 To i

                If d.Day = 1 Then
                    strDate = d.Month & "月"
                    e.Graphics.DrawString(strDate, Fo, Brushes.Black, T + js * W, Fo.Size + L)
                End If
                strDate = CStr(d.Day)

                e.Graphics.DrawString(strDate, Fo, Brushes.Black, T + js * W, Fo.Size * 3 + L)
                e.Graphics.DrawLine(Pens.Black, T, ACX, pX + T, ACX)
                e.Graphics.DrawLine(Pens.Black, T, BCX, pX + T, BCX)

                e.Graphics.DrawLine(Pens.Black, T + js * W + Fo.Size, ACX, T + js * W + Fo.Size, ACX + Fo.Size)

                e.Graphics.DrawLine(Pens.Black, T, hyoji, pX + T, hyoji)

                e.Graphics.DrawLine(MyLine, T + (dayOffset * W) + yW, ACX + L, T + (dayOffset * W) + yW, BCX)

                e.Graphics.DrawString("＋", Fo, Brushes.Black, T, ACX + Fo.Size)
                e.Graphics.DrawString("0", Fo, Brushes.Black, T, hyoji - Fo.Size)
                e.Graphics.DrawString("－", Fo, Brushes.Black, T, BCX - (Fo.Size * 2))

                ' The cycles are 23, 28 and 33 days, counted in days since MyBirth. The sine is
                ' negated because page y grows downward, so positive values plot above hyoji. For
                ' example, a 23-day difference gives sin(2π) = 0.
                yF = Math.Sin((DateAndTime.DateDiff(DateInterval.Day, MyBirth, d) / 23 * 2 * Math.PI)) * -1
                yS = Math.Sin((DateAndTime.DateDiff(DateInterval.Day, MyBirth, d) / 28 * 2 * Math.PI)) * -1
                yI = Math.Sin((DateAndTime.DateDiff(DateInterval.Day, MyBirth, d) / 33 * 2 * Math.PI)) * -1

                '危険日表示
                If d.Month = Main.cmbBM.Text Then
                    ' Each value is rounded to one decimal. A result of 0 (a raw value within
                    ' about ±0.05) appends ▲, and each of the three cycles can add its own mark to
                    ' the same day.
                    If CDbl(yF.ToString("F1")) = 0 Then
                        strTime(d.Day) = strTime(d.Day) & "▲"
                    End If
                    If CDbl(yS.ToString("F1")) = 0 Then
                        strTime(d.Day) = strTime(d.Day) & "▲"
                    End If
                    If CDbl(yI.ToString("F1")) = 0 Then
                        strTime(d.Day) = strTime(d.Day) & "▲"
                    End If


                    ' The only nonzero one-decimal values strictly between -0.2 and 0.2 are ±0.1,
                    ' so △ marks days that are near zero but not rounded to it.
                    If CDbl(yF.ToString("F1")) <> 0 And CDbl(yF.ToString("F1")) < 0.2 And CDbl(yF.ToString("F1")) > -0.2 Then
                        strTime(d.Day) = strTime(d.Day) & "△"
                    End If
                    If CDbl(yS.ToString("F1")) <> 0 And CDbl(yS.ToString("F1")) < 0.2 And CDbl(yS.ToString("F1")) > -0.2 Then
                        strTime(d.Day) = strTime(d.Day) & "△"
                    End If
                    If CDbl(yI.ToString("F1")) <> 0 And CDbl(yI.ToString("F1")) < 0.2 And CDbl(yI.ToString("F1")) > -0.2 Then
                        strTime(d.Day) = strTime(d.Day) & "△"
                    End If
                End If

                ' Column 0 gets a day label but no curve glyphs. Each glyph is lifted by half a
                ' font size so that it sits centred on its plotted y.
                If js > 0 Then
                    e.Graphics.DrawString("体", Fo, MyBrsP, T + js * W, hyoji + (yF * hyoji1) - (Fo.Size / 2))
                    e.Graphics.DrawString("心", Fo, MyBrsS, T + js * W, hyoji + (yS * hyoji1) - (Fo.Size / 2))
                    e.Graphics.DrawString("知", Fo, MyBrsI, T + js * W, hyoji + (yI * hyoji1) - (Fo.Size / 2))
                End If
                d = d.Date.AddDays(1)

            Next

            TitTmp = MyName & "さんのバイオリズム"

            e.Graphics.DrawString(TitTmp, Fo, Brushes.Black, T + Fo.Size, BCX + Fo.Size)

            ' The second font is sized from the space below the graph, divided by 40.
            Dim Fo2 As Font = New Font("ＭＳ ゴシック", (pY - BCX) / 40)
            e.Graphics.DrawString(tmpDt.Date.Year & "年" & tmpDt.Date.Month & "月", Fo2, Brushes.Black, T + pX / 2 - (Fo2.Size * 5), BCX)


            LPX = T
            RPX = pX + T
            ' The calendar reuses ACX and BCX. The new bottom works out to pY + L - 5 × Fo2.Size,
            ' because the old BCX cancels out of pY - (oldBCX + 5 × Fo2.Size) + oldBCX + L.
            ACX = BCX + (Fo2.Size * 5)
            BCX = pY - ACX + BCX + L
            ' The grid has seven weekday columns and six week rows.
            txtW = pX / 7
            txtH = (BCX - ACX) / 6


            Dim B(6) As String
            B(0) = "Sun"
            B(1) = "Mon"
            B(2) = "Tue"
            B(3) = "Wed"
            B(4) = "Thu"
            B(5) = "Fri"
            B(6) = "Sat"

            ' Eight vertical lines bound the seven columns, and below, seven horizontal lines
            ' bound the six rows; the same loop writes the weekday headers, with Sunday in red and
            ' Saturday in blue.
            For zzz00 As Integer = 0 To 7
                e.Graphics.DrawLine(MyLine2, T + zzz00 * txtW, ACX, T + zzz00 * txtW, BCX)
            Next


            For zz As Integer = 0 To 6
                e.Graphics.DrawLine(MyLine2, LPX, ACX + (zz * txtH), RPX, ACX + (zz * txtH))
                If zz = 0 Then
                    e.Graphics.DrawString(B(zz), Fo2, Brushes.Red, T + (zz * txtW) + Fo2.Size, ACX - (Fo2.Size * 2))
                ElseIf zz = 6 Then
                    e.Graphics.DrawString(B(zz), Fo2, Brushes.Blue, T + (zz * txtW) + Fo2.Size, ACX - (Fo2.Size * 2))
                Else
                    e.Graphics.DrawString(B(zz), Fo2, Brushes.Black, T + (zz * txtW) + Fo2.Size, ACX - (Fo2.Size * 2))
                End If

            Next

            ' wd is the column (Sunday = 0 to Saturday = 6) and pY2 the row, which advances after
            ' each Saturday.
            Dim wd As Integer = 1
            Dim pY2 As Integer = 0
            Dim dtTime As DateTime

            For iB As Integer = 1 To 31
                ' TryParse fails on the first day past the month's end, for example day 29 in a
                ' non-leap February, and that ends the loop.
                If DateTime.TryParse(tmpDt.Year & "/" & tmpDt.Month & "/" & iB, dtTime) = True Then
                    wd = Weekday(CDate(tmpDt.Year & "/" & tmpDt.Month & "/" & iB), vbSunday) - 1

                    If wd = 0 Then
                        e.Graphics.DrawString(CStr(iB), Fo2, Brushes.Red, T + (wd * txtW), ACX + (pY2 * txtH))
                    ElseIf wd = 6 Then
                        e.Graphics.DrawString(CStr(iB), Fo2, Brushes.Blue, T + (wd * txtW), ACX + (pY2 * txtH))
                    Else
                        e.Graphics.DrawString(CStr(iB), Fo2, Brushes.Black, T + (wd * txtW), ACX + (pY2 * txtH))
                    End If
                    ' The day's ▲ and △ markers from the chart pass are drawn 1.5 Fo2 sizes below
                    ' the day number.
                    e.Graphics.DrawString(strTime(iB), Fo, Brushes.Black, T + (wd * txtW), ACX + (pY2 * txtH) + (Fo2.Size * 1.5))

                    If wd = 6 Then
                        pY2 = pY2 + 1
                    End If
                Else
                    Exit For
                End If
            Next
            Fo2.Dispose()

        Catch ex As Exception

        End Try
        Fo.Dispose()

    End Sub

    ''' <summary>
    ''' e selects the output: "PRINT" sends the page to the printer, "PREVIEW" opens a modal
    ''' preview, and any other value only builds and then disposes the document.
    ''' </summary>
    Public Sub Print_Go(ByVal e As String)

        Dim pd As New PrintDocument()

        '印刷クラスの共通に接続
        AddHandler pd.PrintPage, AddressOf pd_PrintPage
        ' The paper size comes straight from the combo box's selected item.
        pd.DefaultPageSettings.PaperSize = Main.cmbPsize.SelectedItem
        pd.DefaultPageSettings.Landscape = Not pd.DefaultPageSettings.Landscape

        ' Or evaluates every check, and any non-numeric margin aborts before anything is printed;
        ' CInt later rounds decimal input.
        If IsNumeric(Main.txtPRN_MB.Text) = False Or
        IsNumeric(Main.txtPRN_MT.Text) = False Or
        IsNumeric(Main.txtPRN_ML.Text) = False Or
        IsNumeric(Main.txtPRN_MR.Text) = False Then
            MessageBox.Show("余白設定に不正な値が入力されています。")
            Exit Sub
        End If

        ' Portrait passes left, right, top and bottom as typed. Landscape rotates them, so the top
        ' box becomes Margins.Left, bottom becomes Right, left becomes Top and right becomes
        ' Bottom.
        If Main.opPRN_Ptate.Checked = True Then
            pd.DefaultPageSettings.Landscape = False
            pd.DefaultPageSettings.Margins = New Printing.Margins(CInt(Main.txtPRN_ML.Text), CInt(Main.txtPRN_MR.Text), CInt(Main.txtPRN_MT.Text), CInt(Main.txtPRN_MB.Text))

        Else
            '横
            pd.DefaultPageSettings.Landscape = True
            pd.DefaultPageSettings.Margins = New Printing.Margins(CInt(Main.txtPRN_MT.Text), CInt(Main.txtPRN_MB.Text), CInt(Main.txtPRN_ML.Text), CInt(Main.txtPRN_MR.Text))

        End If

        ' Paper sizes are in hundredths of an inch. In landscape, pX is taken from the paper
        ' height and pY from the width, so pX is always the page's horizontal extent. The job is
        ' refused when margins leave half or less of a side; for example, a width of 827 with 100
        ' + 100 margins leaves 627, which is more than 413.5.
        If pd.DefaultPageSettings.Landscape = False Then

            pX = pd.DefaultPageSettings.PaperSize.Width - pd.DefaultPageSettings.Margins.Left - pd.DefaultPageSettings.Margins.Right
            pY = pd.DefaultPageSettings.PaperSize.Height - pd.DefaultPageSettings.Margins.Top - pd.DefaultPageSettings.Margins.Bottom
            If pX <= (pd.DefaultPageSettings.PaperSize.Width / 2) Or pY <= (pd.DefaultPageSettings.PaperSize.Height / 2) Then
                MessageBox.Show("余白が大きすぎて描写領域を確保できません。")
                Exit Sub
            End If
        Else
            pY = pd.DefaultPageSettings.PaperSize.Width - pd.DefaultPageSettings.Margins.Left - pd.DefaultPageSettings.Margins.Right
            pX = pd.DefaultPageSettings.PaperSize.Height - pd.DefaultPageSettings.Margins.Top - pd.DefaultPageSettings.Margins.Bottom
            If pY <= (pd.DefaultPageSettings.PaperSize.Width / 2) Or pX <= (pd.DefaultPageSettings.PaperSize.Height / 2) Then
                MessageBox.Show("余白が大きすぎて描写領域を確保できません。")
                Exit Sub
            End If
        End If

        ' The preview dialog drives the same PrintPage handler, and the document is disposed once
        ' printing or the preview finishes.
        If e = "PRINT" Then
            pd.Print()
        ElseIf e = "PREVIEW" Then
            Dim pdp As New PrintPreviewDialog
            pdp.Document = pd

            pdp.ShowDialog()
            pdp.Close()
        End If
        pd.Dispose()
    End Sub
End Module
