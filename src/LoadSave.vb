''' <summary>
''' Moves data between comma-separated text files under crntDir and Main's controls or shared fields
''' such as MyName, MyBY and MyBrsP. Each routine first rebuilds path_Save, then reads or writes in
''' the system default encoding. Errors inside each Try are shown in a message box rather than
''' raised. LoadShindan compares records against the MyName, MyBY, MyBM and MyBD values that
''' LoadADMDat sets. SaveShindanNew empties the record file, and SaveShindan then appends to it.
''' </summary>
Module LoadSave
    Public Sub SaveDat()
        path_Save = crntDir & "\dat\user.dat"
        Try
            Dim fs = New System.IO.StreamWriter(path_Save, False, System.Text.Encoding.Default)
            Dim i As Integer
            ' Overwrites the file with one listUser item per line in list order, so LoadDat
            ' restores the same order.
            For i = 0 To Main.listUser.Items.Count - 1
                fs.WriteLine(Main.listUser.Items(i))
            Next
            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub LoadDat()
        path_Save = crntDir & "\dat\user.dat"
        Try
            Dim fs As New System.IO.StreamReader(path_Save, System.Text.Encoding.Default)
            Dim s As String
            Dim r() As String
            Do
                s = fs.ReadLine()
                If s Is Nothing Then
                    Exit Do
                End If
                ' The whole line goes to listUser, and only the text before the first comma goes
                ' to listUserV and listAdm, keeping the three lists index-aligned; "Taro,1990,5,3"
                ' adds "Taro".
                Main.listUser.Items.Add(s)
                r = Microsoft.VisualBasic.Split(s, ",")
                Main.listUserV.Items.Add(r(0))
                Main.listAdm.Items.Add(r(0))
            Loop
            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub SaveADMDat(ByVal e As Integer)
        path_Save = crntDir & "\dat\adm.dat"

        Try
            Dim fs = New System.IO.StreamWriter(path_Save, False, System.Text.Encoding.Default)

            ' e indexes listUser, and the file is replaced so it holds only that one line; an
            ' out-of-range index is caught and shown.
            fs.WriteLine(Main.listUser.Items(e))
            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub LoadADMDat()
        path_Save = crntDir & "\dat\adm.dat"
        Dim s As String
        Dim r() As String
        Try
            Using fs As New System.IO.StreamReader(path_Save, System.Text.Encoding.Default)
            Do
                s = fs.ReadLine()
                If s Is Nothing Then
                    Exit Do
                End If
                ' Expects name,year,month,day; a line with fewer than four fields throws and is
                ' caught, and with several lines the last one wins.
                r = Microsoft.VisualBasic.Split(s, ",")
                MyName = r(0)
                MyBY = r(1)
                MyBM = r(2)
                MyBD = r(3)
                ' Builds a "Y/M/D" string, so DateTime.Parse uses the current culture and throws
                ' on an invalid day such as 2/30.
                MyBirth = DateTime.Parse(MyBY & "/" & MyBM & "/" & MyBD)
                Main.lbAdm.Text = r(0) & "さん"
            Loop
            fs.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub SaveOption()
        path_Save = crntDir & "\dat\conf.dat"
        Try
            Dim fs = New System.IO.StreamWriter(path_Save, False, System.Text.Encoding.Default)
            ' Each line starts with a tag that LoadOption matches exactly, so tags must stay
            ' identical in both routines.
            fs.WriteLine("生年月日最小最大," & Main.txtNo11.Text & "," & Main.txtNo12.Text)
            fs.WriteLine("基準日最小最大," & Main.txtNo21.Text & "," & Main.txtNo22.Text)
            ' Only R, G and B are stored, so reloading through FromArgb(r, g, b) gives a fully
            ' opaque colour.
            fs.WriteLine("身体色," & MyBrsP.Color.R & "," & MyBrsP.Color.G & "," & MyBrsP.Color.B)
            fs.WriteLine("感情色," & MyBrsS.Color.R & "," & MyBrsS.Color.G & "," & MyBrsS.Color.B)
            fs.WriteLine("知性色," & MyBrsI.Color.R & "," & MyBrsI.Color.G & "," & MyBrsI.Color.B)
            MessageBox.Show("保存しました。")
            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub LoadOption()
        path_Save = crntDir & "\dat\conf.dat"
        Dim s As String
        Dim r() As String
        Try
            Using fs As New System.IO.StreamReader(path_Save, System.Text.Encoding.Default)
            Do
                s = fs.ReadLine()
                If s Is Nothing Then
                    Exit Do
                End If
                r = Microsoft.VisualBasic.Split(s, ",")
                ' Lines with unknown tags are skipped, and a missing line leaves that control or
                ' brush as it was.
                If r(0) = "生年月日最小最大" Then
                    Main.txtNo11.Text = r(1)
                    Main.txtNo12.Text = r(2)
                End If

                If r(0) = "基準日最小最大" Then
                    Main.txtNo21.Text = r(1)
                    Main.txtNo22.Text = r(2)
                End If

                If r(0) = "身体色" Then
                    MyBrsP.Color = Color.FromArgb(CInt(r(1)), CInt(r(2)), CInt(r(3)))
                End If

                If r(0) = "感情色" Then
                    MyBrsS.Color = Color.FromArgb(CInt(r(1)), CInt(r(2)), CInt(r(3)))
                End If

                If r(0) = "知性色" Then
                    MyBrsI.Color = Color.FromArgb(CInt(r(1)), CInt(r(2)), CInt(r(3)))
                End If
            Loop
            fs.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
        ' Runs even when reading failed, using whatever the text boxes hold; non-numeric text
        ' makes CInt throw outside the Try. Min 1950 and max 1955 add six years, and a min above
        ' the max adds none.
        Main.cmbMBY.Items.Clear()
        Main.cmbBY.Items.Clear()
        Dim i As Integer
        For i = CInt(Main.txtNo11.Text) To CInt(Main.txtNo12.Text)
            Main.cmbMBY.Items.Add(i)
        Next

        For i = CInt(Main.txtNo21.Text) To CInt(Main.txtNo22.Text)
            Main.cmbBY.Items.Add(i)
        Next
    End Sub

    Public Sub SaveMargin()
        path_Save = crntDir & "\dat\mg.dat"

        Try
            Dim fs = New System.IO.StreamWriter(path_Save, False, System.Text.Encoding.Default)

            ' Field order top, bottom, left, right must match LoadMargin's r(1) to r(4).
            fs.WriteLine("余白," + Main.txtPRN_MT.Text + "," + Main.txtPRN_MB.Text + "," + Main.txtPRN_ML.Text + "," + Main.txtPRN_MR.Text)

            MessageBox.Show("保存しました。")
            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub LoadMargin()
        path_Save = crntDir & "\dat\mg.dat"

        Dim s As String
        Dim r() As String
        Try
            Using fs As New System.IO.StreamReader(path_Save, System.Text.Encoding.Default)
            Do
                s = fs.ReadLine()
                If s Is Nothing Then
                    Exit Do
                End If
                r = Microsoft.VisualBasic.Split(s, ",")
                If r(0) = "余白" Then
                    Main.txtPRN_MT.Text = r(1)
                    Main.txtPRN_MB.Text = r(2)
                    Main.txtPRN_ML.Text = r(3)
                    Main.txtPRN_MR.Text = r(4)
                End If
            Loop
            fs.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub SaveShindanNew()
        path_Save = crntDir & fileNameShindan

        Try
            ' Opening without append and closing at once creates or empties the file before any
            ' SaveShindan appends.
            Dim fs = New System.IO.StreamWriter(path_Save, False, System.Text.Encoding.Default)

            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub SaveShindan()
        path_Save = crntDir & fileNameShindan

        Try
            Dim fs = New System.IO.StreamWriter(path_Save, True, System.Text.Encoding.Default)

            ' Appends one record of the four identity fields, strHantei(3) with CR and LF trimmed
            ' from both ends, and strLc; LoadShindan reads them back as r(0) to r(5).
            fs.WriteLine(MyName + "," + MyBY + "," + MyBM + "," + MyBD + "," + strHantei(3).Trim(Chr(13), Chr(10)) + "," + strLc)

            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub LoadShindan()
        path_Save = crntDir & fileNameShindan

        Dim s As String
        Dim r() As String
        Try
            Using fs As New System.IO.StreamReader(path_Save, System.Text.Encoding.Default)
            Do
                s = fs.ReadLine()
                If s Is Nothing Then
                    Exit Do
                End If
                r = Microsoft.VisualBasic.Split(s, ",")
                ' All four identity fields must match; when several records match, the last one
                ' sets strHantei(3).
                If r(0) = MyName And r(1) = MyBY And r(2) = MyBM And r(3) = MyBD Then
                    flagShindan = True
                    strHantei(3) = r(4) & Environment.NewLine & "ラッキーアイテムは" & r(5)
                End If
            Loop
            fs.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub LoadHensyuuFile(ByVal i As String)
        ' listHen is not cleared first, so loading twice appends the lines again.
        strHenFileName = i
        path_Save = crntDir & i
        Dim s As String
        Try
            Dim fs As New System.IO.StreamReader(path_Save, System.Text.Encoding.Default)
            Do
                s = fs.ReadLine()
                If s Is Nothing Then
                    Exit Do
                End If
                Main.listHen.Items.Add(s)

            Loop
            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub

    Public Sub SaveHensyuuFile(ByVal i As String)
        path_Save = crntDir & i

        Try
            Dim fs = New System.IO.StreamWriter(path_Save, False, System.Text.Encoding.Default)

            Dim s As String
            ' Rewrites the whole file from listHen in display order; the name is relative to
            ' crntDir, so passing strHenFileName writes back to the file last loaded.
            For Each s In Main.listHen.Items
                fs.WriteLine(s)

            Next
            MessageBox.Show("保存しました。")
            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub
End Module
