''' <summary>
''' Returns one randomly chosen line from a text file under crntDir by reading the file twice: once
''' to count its lines, and again to stop at the chosen index.
''' </summary>
Module Lacky
    Public Function TName1(ByVal n As String) As String
        Dim r, i As Integer
        Dim s As String
        Dim csvfile As String

        s = ""
        csvfile = crntDir & n
        r = 0
        i = 0
        Dim CNT As Integer = 0
        Dim rd As New System.Random

        Randomize()
        Dim fs = New System.IO.StreamReader(csvfile, System.Text.Encoding.Default)
        Do
            s = fs.ReadLine
            If s Is Nothing Then Exit Do
            i += 1
        Loop
        fs.Close()

        fs = New System.IO.StreamReader(csvfile, System.Text.Encoding.Default)
        ' Next(0, i) yields 0 to i-1, so with 5 lines CNT = 2 returns the third line; an empty
        ' file gives 0, and s ends as Nothing.
        CNT = rd.Next(0, i)
        Do
            s = fs.ReadLine
            If s Is Nothing Then Exit Do
            If r = CNT Then
                Exit Do
            End If
            r += 1
        Loop
        ' In VB, Nothing compares equal to "", so an empty file or a blank chosen line both give
        ' the fallback text.
        If s = "" Then s = "あま～い"
        TName1 = s
        fs.Close()
    End Function
End Module
