Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test against the Main form as the program starts it: a copy of the shipped dat/ becomes
''' crntDir, and My.Forms.Main is created and shown on a thread of its own, so each test gets a new
''' default instance.
''' </summary>
Module Harness
    Public Sub Run(ByVal body As Action(Of Main), Optional ByVal prepare As Action(Of String) = Nothing)
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(dir, "dat"))
        For Each f As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dat"))
            File.Copy(f, Path.Combine(dir, "dat", Path.GetFileName(f)))
        Next
        If prepare IsNot Nothing Then prepare(Path.Combine(dir, "dat"))
        crntDir = dir
        MyName = "名無し" : MyBY = 1900 : MyBM = 1 : MyBD = 1 : MyBirth = #1/1/1900#
        subDay = 3 : flagShindan = False
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    Dim form As Main = Global.WindowsApplication1.My.MyProject.Forms.Main
                                    form.Show()
                                    Application.DoEvents()
                                    body(form)
                                    form.Dispose()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        Directory.Delete(dir, True)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Public Sub TwoMembers(ByVal dat As String)
        File.WriteAllText(Path.Combine(dat, "user.dat"), "花子,1990,5,20" & vbCrLf & "太郎,1985,8,3" & vbCrLf)
    End Sub

    ''' <summary>
    ''' Runs act, answering the first modal box or dialog it opens with the button of that text
    ''' (Nothing closes it), and returns the box's message (for another dialog, its type name), or
    ''' Nothing when none opened.
    ''' </summary>
    Public Function Answer(ByVal button As String, ByVal act As Action) As String
        Dim said As String = Nothing
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If TypeOf f Is Main OrElse Not f.Visible Then Continue For
                                       timer.Stop()
                                       Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       said = If(text Is Nothing, f.GetType().Name, CStr(text.GetValue(f)))
                                       Dim target As Control = Find(f, button)
                                       If target Is Nothing Then f.Close() Else CType(target, Button).PerformClick()
                                       Exit Sub
                                   Next
                               End Sub
        timer.Start()
        act()
        timer.Dispose()
        Return said
    End Function

    Private Function Find(ByVal parent As Control, ByVal text As String) As Control
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text = text Then Return c
            Dim inner As Control = Find(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function
End Module
