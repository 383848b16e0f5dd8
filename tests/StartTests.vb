''' <summary>
''' Starts the form with one member in user.dat, an admin in adm.dat and margins in mg.dat, then
''' checks each was loaded. The member lists are filled, lbAdm shows the admin with a さん suffix and
''' MyBirth holds the admin's birth. The year combos, the 感情 colour button and the right margin,
''' taken from the last mg.dat field, are checked as well.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartLoadsMembersAdminOptionsAndMarginsAndDrawsTheChart()
        Harness.Run(Sub(form)
                        Assert.Equal({"花子"}, form.listUserV.Items.Cast(Of String)())
                        Assert.Equal("花子,1990,5,20", form.listUser.Items(0))
                        Assert.Equal("太郎さん", form.lbAdm.Text)
                        Assert.Equal(#8/3/1985#, MyBirth)
                        Assert.Equal(131, form.cmbMBY.Items.Count)
                        Assert.Equal(2050, form.cmbBY.Items(form.cmbBY.Items.Count - 1))
                        Assert.Equal(Color.FromArgb(135, 206, 235).ToArgb(), form.btnClS.BackColor.ToArgb())
                        Assert.Equal("15", form.txtPRN_MR.Text)
                        ' The chart is rendered to a bitmap and every second column is scanned
                        ' over the top 301 rows. At least one pure red pixel must appear, meaning
                        ' a curve was drawn.
                        Using chart As New Bitmap(form.picMain.Width, form.picMain.Height)
                            form.picMain.DrawToBitmap(chart, New Rectangle(Point.Empty, chart.Size))
                            Dim red As Boolean = False
                            For x As Integer = 0 To chart.Width - 1 Step 2
                                For y As Integer = 0 To 300
                                    If chart.GetPixel(x, y).ToArgb() = Color.Red.ToArgb() Then red = True
                                Next
                            Next
                            Assert.True(red)
                        End Using
                    End Sub,
                    Sub(dat)
                        File.WriteAllText(Path.Combine(dat, "user.dat"), "花子,1990,5,20" & vbCrLf)
                        File.WriteAllText(Path.Combine(dat, "adm.dat"), "太郎,1985,8,3" & vbCrLf)
                        File.WriteAllText(Path.Combine(dat, "mg.dat"), "余白,10,10,10,15" & vbCrLf)
                    End Sub)
    End Sub
End Class
