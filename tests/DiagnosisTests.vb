Imports System.Reflection

Public Class DiagnosisTests
    ''' <summary>
    ''' Tick reaches the protected Timer.OnTick by reflection and invokes it on the form's Timer1.
    ''' The form's Tick handler therefore runs synchronously, once per count, without waiting for
    ''' real intervals.
    ''' </summary>
    Private Shared Sub Tick(ByVal f As Main, ByVal times As Integer)
        Dim onTick As MethodInfo = GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance)
        For i As Integer = 1 To times
            onTick.Invoke(f.Timer1, {EventArgs.Empty})
        Next
    End Sub

    <Fact>
    Public Sub DiagnosisGivesAdviceAndALuckyItemRecordsThemAndCountsDown()
        ' The prepare step writes this member, born six days ago, to adm.dat, so the diagnosis
        ' runs on a known age. At that age strHantei(2) is expected to be one fixed tier line.
        Dim born As Date = Date.Today.AddDays(-6)
        Harness.Run(Sub(f)
                        f.btnShindan.PerformClick()
                        Assert.True(f.pnlShindan.Visible)
                        Assert.Contains("花子さん", f.txtShindan.Text)
                        f.btnShinSt.PerformClick()
                        ' The advice and lucky item are captured here so the second diagnosis, run
                        ' after leaving the screen, can be checked against them.
                        Dim advice As String = strHantei(3).Trim()
                        Dim item As String = strLc
                        Assert.Equal(vbLf & "「身体」「感情」「知性」は絶好調です。", strHantei(2).Replace(vbCr, ""))
                        Assert.Contains(strHantei(3).Trim(), File.ReadAllLines(Path.Combine(crntDir, "dat", "msgps.dat")).Concat(File.ReadAllLines(Path.Combine(crntDir, "dat", "msgss.dat"))).Concat(File.ReadAllLines(Path.Combine(crntDir, "dat", "msgis.dat"))))
                        Assert.Matches("^(赤い|青い|黄色い|白い|小さな|大きな|丸い|あたたかい)(ハンカチ|マグカップ|傘|ボールペン|手帳|りんご|靴下|キーホルダー)$", strLc)
                        ' sndn.dat must hold one comma-joined record: name, birth year, month and
                        ' day, the advice, then the lucky item.
                        Assert.Equal({"花子," & born.Year & "," & born.Month & "," & born.Day & "," & strHantei(3).Trim() & "," & strLc},
                                     File.ReadAllLines(Path.Combine(crntDir, "dat", "sndn.dat")))
                        Assert.True(f.Timer1.Enabled)
                        ' Fourteen ticks leave flagLc False. The fifteenth sets it, stops Timer1
                        ' and leaves a label ending in "1秒です！", so the countdown lasts exactly
                        ' fifteen ticks.
                        Tick(f, 14)
                        Assert.False(flagLc)
                        Tick(f, 1)
                        Assert.EndsWith("1秒です！", f.lbLcInfo.Text)
                        Assert.True(flagLc)
                        Assert.False(f.Timer1.Enabled)
                        ' Once the countdown ends, the pixel at (form width − 600, 260) of picMain
                        ' is expected to be RGB 255,250,230.
                        Using chart As New Bitmap(f.picMain.Width, f.picMain.Height)
                            f.picMain.DrawToBitmap(chart, New Rectangle(Point.Empty, chart.Size))
                            Assert.Equal(Color.FromArgb(255, 250, 230), chart.GetPixel(f.Width - 600, 260))
                        End Using
                        f.btnShinBc.PerformClick()
                        Assert.True(f.pnlMain.Visible And Not f.pnlShindan.Visible)
                        Assert.False(flagDrawS Or flagLc)
                        ' A repeat diagnosis sets flagShindan and ends with the earlier advice and
                        ' item. sndn.dat still has a single line, so a repeat appends no record.
                        f.btnShindan.PerformClick()
                        f.btnShinSt.PerformClick()
                        Assert.True(flagShindan)
                        Assert.EndsWith(advice & vbLf & "ラッキーアイテムは" & item, f.txtShindan.Text.Replace(vbCr, ""))
                        Assert.Single(File.ReadAllLines(Path.Combine(crntDir, "dat", "sndn.dat")))
                    End Sub, Sub(dat) File.WriteAllText(Path.Combine(dat, "adm.dat"), "花子," & born.Year & "," & born.Month & "," & born.Day))
    End Sub
End Class
