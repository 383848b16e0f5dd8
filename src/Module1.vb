''' <summary>
''' Holds the program's shared state as public module fields: the user's name and birth date,
''' display and print fonts, pens and brushes, the printable-area size, and assorted flags and
''' strings. MyBirth is built once, when the module initializes, by joining MyBY, MyBM and MyBD into
''' a "1900/1/1" style string and parsing it, so later changes to those three strings do not update
''' it. The print routines read MyName, MyBirth, fontA, the pens and the brushes from here, and
''' Print_Go writes pX and pY for the page handler to read.
''' </summary>
Module Module1
    ''''''初期設定''''''
    Public crntDir As String = My.Computer.FileSystem.CurrentDirectory
    Public path_Save As String
    Public fontA As Font = New Font("ＭＳ ゴシック", 10)
    Public bioX As Single
    Public bioY As Single
    Public MyName As String = "名無し"
    Public MyBY As String = 1900
    Public MyBM As String = 1
    Public MyBD As String = 1
    Public MyBirth As DateTime = DateTime.Parse(MyBY & "/" & MyBM & "/" & MyBD)
    Public strDate As String
    Public dtBase As Date = Date.Today
    Public subDay As Integer = 3
    Public mmDpi As Single = 25
    Public bfMous As Integer = 0
    Public MOV_X As Single = 0
    Public MyLine As New Pen(Color.Wheat, 1)
    Public MyLine2 As New Pen(Color.Black, 1)
    Public MyLine3 As New Pen(Color.White, 1)
    Public MyBrs2 As New SolidBrush(Color.Yellow)
    Public MyBrs As New SolidBrush(Color.White)
    Public MyBrsP As New SolidBrush(Color.Red)
    Public MyBrsS As New SolidBrush(Color.SkyBlue)
    Public MyBrsI As New SolidBrush(Color.YellowGreen)
    Public fontLC As New Font("ＭＳ ゴシック", 12)
    Public MyBrsLC As New SolidBrush(Color.Black)

    Public Const fileNameShindan As String = "\dat\sndn.dat"
    '''''''''''''''''''''''

    ''印刷関連''
    Public pX As Single  '印刷可能領域（横）
    Public pY As Single  '印刷可能領域（縦）
    Public strHantei(4) As String
    Public imgChr As Image
    Public imgChr2 As Image
    Public imgWaku As Image

    Public strHanteiAll As String
    Public flagShindan As Boolean = False

    Public flagDrawS As Boolean = False  '少し見長いセリフの描画フラグ
    ''''''''''''''''''''


    '''ﾍﾝ             
    Public strLc As String = ""
    Public flagLc As Boolean = False
    Public timeLc As Integer = 15
    Public strHenFileName As String = ""
End Module
