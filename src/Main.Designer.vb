<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.picMain = New System.Windows.Forms.PictureBox
        Me.grpBase = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbMBD = New System.Windows.Forms.ComboBox
        Me.cmbMBM = New System.Windows.Forms.ComboBox
        Me.cmbMBY = New System.Windows.Forms.ComboBox
        Me.btnSaveUser = New System.Windows.Forms.Button
        Me.btnDlUser = New System.Windows.Forms.Button
        Me.btnAddUser = New System.Windows.Forms.Button
        Me.listUserV = New System.Windows.Forms.ListBox
        Me.listUser = New System.Windows.Forms.ListBox
        Me.txtMyName = New System.Windows.Forms.TextBox
        Me.grpMain = New System.Windows.Forms.GroupBox
        Me.txtUSerInf = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbBD = New System.Windows.Forms.ComboBox
        Me.btnDraw = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbJD = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbBM = New System.Windows.Forms.ComboBox
        Me.cmbBY = New System.Windows.Forms.ComboBox
        Me.grpPrint = New System.Windows.Forms.GroupBox
        Me.btnSaveMg = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.opPRN_Ptate = New System.Windows.Forms.RadioButton
        Me.btnPrintPv = New System.Windows.Forms.Button
        Me.txtPRN_MB = New System.Windows.Forms.TextBox
        Me.txtPRN_MT = New System.Windows.Forms.TextBox
        Me.txtPRN_MR = New System.Windows.Forms.TextBox
        Me.txtPRN_ML = New System.Windows.Forms.TextBox
        Me.cmbPsize = New System.Windows.Forms.ComboBox
        Me.btnAdm = New System.Windows.Forms.Button
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.pnlBtn = New System.Windows.Forms.Panel
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnInfo = New System.Windows.Forms.Button
        Me.btnShindan = New System.Windows.Forms.Button
        Me.btnMain = New System.Windows.Forms.Button
        Me.pnlInfo = New System.Windows.Forms.Panel
        Me.txtInfo = New System.Windows.Forms.RichTextBox
        Me.pnlAdm = New System.Windows.Forms.Panel
        Me.btnOpMsg = New System.Windows.Forms.Button
        Me.btnOpSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtNo22 = New System.Windows.Forms.TextBox
        Me.txtNo21 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtNo12 = New System.Windows.Forms.TextBox
        Me.txtNo11 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnClI = New System.Windows.Forms.Button
        Me.btnClS = New System.Windows.Forms.Button
        Me.btnClP = New System.Windows.Forms.Button
        Me.btnSk2 = New System.Windows.Forms.Button
        Me.btnSk1 = New System.Windows.Forms.Button
        Me.lbAdm = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.btnAdSet = New System.Windows.Forms.Button
        Me.listAdm = New System.Windows.Forms.ListBox
        Me.pnlShindan = New System.Windows.Forms.Panel
        Me.lbLcInfo = New System.Windows.Forms.Label
        Me.btnShinBc = New System.Windows.Forms.Button
        Me.btnShinSt = New System.Windows.Forms.Button
        Me.txtShindan = New System.Windows.Forms.TextBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlHensyu = New System.Windows.Forms.Panel
        Me.splHen = New System.Windows.Forms.SplitContainer
        Me.btnHenEnd = New System.Windows.Forms.Button
        Me.opHenI = New System.Windows.Forms.RadioButton
        Me.opHenS = New System.Windows.Forms.RadioButton
        Me.opHenP = New System.Windows.Forms.RadioButton
        Me.btnHenE = New System.Windows.Forms.Button
        Me.btnHenD = New System.Windows.Forms.Button
        Me.btnHenC = New System.Windows.Forms.Button
        Me.btnHenB = New System.Windows.Forms.Button
        Me.btnHenA = New System.Windows.Forms.Button
        Me.btnHenS = New System.Windows.Forms.Button
        Me.btnHenSel = New System.Windows.Forms.Button
        Me.btnHenSave = New System.Windows.Forms.Button
        Me.lbHen = New System.Windows.Forms.Label
        Me.btnHenDl = New System.Windows.Forms.Button
        Me.btnHenAdd = New System.Windows.Forms.Button
        Me.txtHen = New System.Windows.Forms.TextBox
        Me.listHen = New System.Windows.Forms.ListBox
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBase.SuspendLayout()
        Me.grpMain.SuspendLayout()
        Me.grpPrint.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlBtn.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.pnlAdm.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlShindan.SuspendLayout()
        Me.pnlHensyu.SuspendLayout()
        Me.splHen.Panel1.SuspendLayout()
        Me.splHen.Panel2.SuspendLayout()
        Me.splHen.SuspendLayout()
        Me.SuspendLayout()
        '
        'picMain
        '
        Me.picMain.BackColor = System.Drawing.Color.Black
        Me.picMain.Location = New System.Drawing.Point(0, 0)
        Me.picMain.Name = "picMain"
        Me.picMain.Size = New System.Drawing.Size(91, 61)
        Me.picMain.TabIndex = 0
        Me.picMain.TabStop = False
        '
        'grpBase
        '
        Me.grpBase.Controls.Add(Me.Label5)
        Me.grpBase.Controls.Add(Me.Label4)
        Me.grpBase.Controls.Add(Me.Label3)
        Me.grpBase.Controls.Add(Me.Label2)
        Me.grpBase.Controls.Add(Me.Label1)
        Me.grpBase.Controls.Add(Me.cmbMBD)
        Me.grpBase.Controls.Add(Me.cmbMBM)
        Me.grpBase.Controls.Add(Me.cmbMBY)
        Me.grpBase.Controls.Add(Me.btnSaveUser)
        Me.grpBase.Controls.Add(Me.btnDlUser)
        Me.grpBase.Controls.Add(Me.btnAddUser)
        Me.grpBase.Controls.Add(Me.listUserV)
        Me.grpBase.Controls.Add(Me.listUser)
        Me.grpBase.Controls.Add(Me.txtMyName)
        Me.grpBase.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpBase.Location = New System.Drawing.Point(3, 8)
        Me.grpBase.Name = "grpBase"
        Me.grpBase.Size = New System.Drawing.Size(43, 169)
        Me.grpBase.TabIndex = 1
        Me.grpBase.TabStop = False
        Me.grpBase.Text = "メンバー登録"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(299, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "日"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(223, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "月"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(147, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "年"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "生年月日"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "お名前"
        '
        'cmbMBD
        '
        Me.cmbMBD.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMBD.FormattingEnabled = True
        Me.cmbMBD.Location = New System.Drawing.Point(253, 49)
        Me.cmbMBD.Name = "cmbMBD"
        Me.cmbMBD.Size = New System.Drawing.Size(40, 24)
        Me.cmbMBD.TabIndex = 8
        '
        'cmbMBM
        '
        Me.cmbMBM.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMBM.FormattingEnabled = True
        Me.cmbMBM.Location = New System.Drawing.Point(176, 49)
        Me.cmbMBM.Name = "cmbMBM"
        Me.cmbMBM.Size = New System.Drawing.Size(40, 24)
        Me.cmbMBM.TabIndex = 7
        '
        'cmbMBY
        '
        Me.cmbMBY.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMBY.FormattingEnabled = True
        Me.cmbMBY.Location = New System.Drawing.Point(78, 49)
        Me.cmbMBY.Name = "cmbMBY"
        Me.cmbMBY.Size = New System.Drawing.Size(63, 24)
        Me.cmbMBY.TabIndex = 6
        '
        'btnSaveUser
        '
        Me.btnSaveUser.Location = New System.Drawing.Point(260, 137)
        Me.btnSaveUser.Name = "btnSaveUser"
        Me.btnSaveUser.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveUser.TabIndex = 5
        Me.btnSaveUser.Text = "保存"
        Me.btnSaveUser.UseVisualStyleBackColor = True
        '
        'btnDlUser
        '
        Me.btnDlUser.Location = New System.Drawing.Point(260, 108)
        Me.btnDlUser.Name = "btnDlUser"
        Me.btnDlUser.Size = New System.Drawing.Size(75, 23)
        Me.btnDlUser.TabIndex = 4
        Me.btnDlUser.Text = "削除"
        Me.btnDlUser.UseVisualStyleBackColor = True
        '
        'btnAddUser
        '
        Me.btnAddUser.Location = New System.Drawing.Point(260, 79)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Size = New System.Drawing.Size(75, 23)
        Me.btnAddUser.TabIndex = 3
        Me.btnAddUser.Text = "登録"
        Me.btnAddUser.UseVisualStyleBackColor = True
        '
        'listUserV
        '
        Me.listUserV.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.listUserV.FormattingEnabled = True
        Me.listUserV.ItemHeight = 16
        Me.listUserV.Location = New System.Drawing.Point(78, 79)
        Me.listUserV.Name = "listUserV"
        Me.listUserV.Size = New System.Drawing.Size(176, 84)
        Me.listUserV.TabIndex = 2
        '
        'listUser
        '
        Me.listUser.FormattingEnabled = True
        Me.listUser.Location = New System.Drawing.Point(6, 85)
        Me.listUser.Name = "listUser"
        Me.listUser.Size = New System.Drawing.Size(55, 69)
        Me.listUser.TabIndex = 1
        Me.listUser.Visible = False
        '
        'txtMyName
        '
        Me.txtMyName.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMyName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMyName.Location = New System.Drawing.Point(78, 19)
        Me.txtMyName.Name = "txtMyName"
        Me.txtMyName.Size = New System.Drawing.Size(138, 23)
        Me.txtMyName.TabIndex = 0
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.txtUSerInf)
        Me.grpMain.Controls.Add(Me.Label11)
        Me.grpMain.Controls.Add(Me.cmbBD)
        Me.grpMain.Controls.Add(Me.btnDraw)
        Me.grpMain.Controls.Add(Me.Label10)
        Me.grpMain.Controls.Add(Me.cmbJD)
        Me.grpMain.Controls.Add(Me.Label9)
        Me.grpMain.Controls.Add(Me.Label8)
        Me.grpMain.Controls.Add(Me.Label7)
        Me.grpMain.Controls.Add(Me.Label6)
        Me.grpMain.Controls.Add(Me.cmbBM)
        Me.grpMain.Controls.Add(Me.cmbBY)
        Me.grpMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpMain.Location = New System.Drawing.Point(196, 8)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(74, 169)
        Me.grpMain.TabIndex = 2
        Me.grpMain.TabStop = False
        Me.grpMain.Text = "表示情報"
        '
        'txtUSerInf
        '
        Me.txtUSerInf.Location = New System.Drawing.Point(11, 82)
        Me.txtUSerInf.Multiline = True
        Me.txtUSerInf.Name = "txtUSerInf"
        Me.txtUSerInf.ReadOnly = True
        Me.txtUSerInf.Size = New System.Drawing.Size(301, 78)
        Me.txtUSerInf.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(301, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "日"
        '
        'cmbBD
        '
        Me.cmbBD.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBD.FormattingEnabled = True
        Me.cmbBD.Location = New System.Drawing.Point(255, 19)
        Me.cmbBD.Name = "cmbBD"
        Me.cmbBD.Size = New System.Drawing.Size(40, 24)
        Me.cmbBD.TabIndex = 17
        '
        'btnDraw
        '
        Me.btnDraw.Location = New System.Drawing.Point(237, 47)
        Me.btnDraw.Name = "btnDraw"
        Me.btnDraw.Size = New System.Drawing.Size(75, 23)
        Me.btnDraw.TabIndex = 16
        Me.btnDraw.Text = "再計算"
        Me.btnDraw.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(161, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "日"
        '
        'cmbJD
        '
        Me.cmbJD.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbJD.FormattingEnabled = True
        Me.cmbJD.Location = New System.Drawing.Point(107, 49)
        Me.cmbJD.Name = "cmbJD"
        Me.cmbJD.Size = New System.Drawing.Size(48, 24)
        Me.cmbJD.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(34, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "準備日"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(234, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "月"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(161, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "年"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "計算基準日"
        '
        'cmbBM
        '
        Me.cmbBM.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBM.FormattingEnabled = True
        Me.cmbBM.Location = New System.Drawing.Point(188, 19)
        Me.cmbBM.Name = "cmbBM"
        Me.cmbBM.Size = New System.Drawing.Size(40, 24)
        Me.cmbBM.TabIndex = 1
        '
        'cmbBY
        '
        Me.cmbBY.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBY.FormattingEnabled = True
        Me.cmbBY.Location = New System.Drawing.Point(92, 19)
        Me.cmbBY.Name = "cmbBY"
        Me.cmbBY.Size = New System.Drawing.Size(63, 24)
        Me.cmbBY.TabIndex = 0
        '
        'grpPrint
        '
        Me.grpPrint.Controls.Add(Me.btnSaveMg)
        Me.grpPrint.Controls.Add(Me.btnPrint)
        Me.grpPrint.Controls.Add(Me.Label17)
        Me.grpPrint.Controls.Add(Me.Label16)
        Me.grpPrint.Controls.Add(Me.Label15)
        Me.grpPrint.Controls.Add(Me.Label14)
        Me.grpPrint.Controls.Add(Me.Label13)
        Me.grpPrint.Controls.Add(Me.Label12)
        Me.grpPrint.Controls.Add(Me.RadioButton2)
        Me.grpPrint.Controls.Add(Me.opPRN_Ptate)
        Me.grpPrint.Controls.Add(Me.btnPrintPv)
        Me.grpPrint.Controls.Add(Me.txtPRN_MB)
        Me.grpPrint.Controls.Add(Me.txtPRN_MT)
        Me.grpPrint.Controls.Add(Me.txtPRN_MR)
        Me.grpPrint.Controls.Add(Me.txtPRN_ML)
        Me.grpPrint.Controls.Add(Me.cmbPsize)
        Me.grpPrint.Location = New System.Drawing.Point(309, 8)
        Me.grpPrint.Name = "grpPrint"
        Me.grpPrint.Size = New System.Drawing.Size(241, 169)
        Me.grpPrint.TabIndex = 3
        Me.grpPrint.TabStop = False
        Me.grpPrint.Text = "カレンダー印刷"
        '
        'btnSaveMg
        '
        Me.btnSaveMg.Location = New System.Drawing.Point(210, 127)
        Me.btnSaveMg.Name = "btnSaveMg"
        Me.btnSaveMg.Size = New System.Drawing.Size(81, 36)
        Me.btnSaveMg.TabIndex = 15
        Me.btnSaveMg.Text = "余白保存"
        Me.btnSaveMg.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(105, 127)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(96, 36)
        Me.btnPrint.TabIndex = 14
        Me.btnPrint.Text = "印刷実行"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(198, 70)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "左　右"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(212, 89)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "下"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(212, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "上"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(198, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "余白設定"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "用紙の向き"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "用紙サイズ"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(80, 100)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "横"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'opPRN_Ptate
        '
        Me.opPRN_Ptate.AutoSize = True
        Me.opPRN_Ptate.Checked = True
        Me.opPRN_Ptate.Location = New System.Drawing.Point(25, 100)
        Me.opPRN_Ptate.Name = "opPRN_Ptate"
        Me.opPRN_Ptate.Size = New System.Drawing.Size(39, 17)
        Me.opPRN_Ptate.TabIndex = 6
        Me.opPRN_Ptate.TabStop = True
        Me.opPRN_Ptate.Text = "縦"
        Me.opPRN_Ptate.UseVisualStyleBackColor = True
        '
        'btnPrintPv
        '
        Me.btnPrintPv.Location = New System.Drawing.Point(9, 127)
        Me.btnPrintPv.Name = "btnPrintPv"
        Me.btnPrintPv.Size = New System.Drawing.Size(96, 36)
        Me.btnPrintPv.TabIndex = 5
        Me.btnPrintPv.Text = "プレビュー"
        Me.btnPrintPv.UseVisualStyleBackColor = True
        '
        'txtPRN_MB
        '
        Me.txtPRN_MB.Location = New System.Drawing.Point(204, 105)
        Me.txtPRN_MB.Name = "txtPRN_MB"
        Me.txtPRN_MB.Size = New System.Drawing.Size(43, 20)
        Me.txtPRN_MB.TabIndex = 4
        Me.txtPRN_MB.Text = "10"
        '
        'txtPRN_MT
        '
        Me.txtPRN_MT.Location = New System.Drawing.Point(204, 26)
        Me.txtPRN_MT.Name = "txtPRN_MT"
        Me.txtPRN_MT.Size = New System.Drawing.Size(43, 20)
        Me.txtPRN_MT.TabIndex = 3
        Me.txtPRN_MT.Text = "10"
        '
        'txtPRN_MR
        '
        Me.txtPRN_MR.Location = New System.Drawing.Point(253, 66)
        Me.txtPRN_MR.Name = "txtPRN_MR"
        Me.txtPRN_MR.Size = New System.Drawing.Size(43, 20)
        Me.txtPRN_MR.TabIndex = 2
        Me.txtPRN_MR.Text = "10"
        '
        'txtPRN_ML
        '
        Me.txtPRN_ML.Location = New System.Drawing.Point(152, 66)
        Me.txtPRN_ML.Name = "txtPRN_ML"
        Me.txtPRN_ML.Size = New System.Drawing.Size(43, 20)
        Me.txtPRN_ML.TabIndex = 1
        Me.txtPRN_ML.Text = "10"
        '
        'cmbPsize
        '
        Me.cmbPsize.FormattingEnabled = True
        Me.cmbPsize.Location = New System.Drawing.Point(6, 41)
        Me.cmbPsize.Name = "cmbPsize"
        Me.cmbPsize.Size = New System.Drawing.Size(142, 21)
        Me.cmbPsize.TabIndex = 0
        '
        'btnAdm
        '
        Me.btnAdm.Location = New System.Drawing.Point(236, 8)
        Me.btnAdm.Name = "btnAdm"
        Me.btnAdm.Size = New System.Drawing.Size(110, 35)
        Me.btnAdm.TabIndex = 4
        Me.btnAdm.Text = "オプション"
        Me.btnAdm.UseVisualStyleBackColor = True
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.grpBase)
        Me.pnlMain.Controls.Add(Me.grpMain)
        Me.pnlMain.Controls.Add(Me.grpPrint)
        Me.pnlMain.Location = New System.Drawing.Point(22, 177)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(84, 210)
        Me.pnlMain.TabIndex = 5
        Me.pnlMain.Visible = False
        '
        'pnlBtn
        '
        Me.pnlBtn.BackColor = System.Drawing.Color.Silver
        Me.pnlBtn.Controls.Add(Me.btnEnd)
        Me.pnlBtn.Controls.Add(Me.btnInfo)
        Me.pnlBtn.Controls.Add(Me.btnShindan)
        Me.pnlBtn.Controls.Add(Me.btnMain)
        Me.pnlBtn.Controls.Add(Me.btnAdm)
        Me.pnlBtn.Location = New System.Drawing.Point(17, 114)
        Me.pnlBtn.Name = "pnlBtn"
        Me.pnlBtn.Size = New System.Drawing.Size(600, 50)
        Me.pnlBtn.TabIndex = 6
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(487, 8)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(74, 35)
        Me.btnEnd.TabIndex = 8
        Me.btnEnd.Text = "終了"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnInfo
        '
        Me.btnInfo.Location = New System.Drawing.Point(352, 8)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(130, 35)
        Me.btnInfo.TabIndex = 7
        Me.btnInfo.Text = "バイオリズムとは"
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'btnShindan
        '
        Me.btnShindan.Location = New System.Drawing.Point(120, 8)
        Me.btnShindan.Name = "btnShindan"
        Me.btnShindan.Size = New System.Drawing.Size(110, 35)
        Me.btnShindan.TabIndex = 6
        Me.btnShindan.Text = "簡単診断"
        Me.btnShindan.UseVisualStyleBackColor = True
        '
        'btnMain
        '
        Me.btnMain.Location = New System.Drawing.Point(5, 8)
        Me.btnMain.Name = "btnMain"
        Me.btnMain.Size = New System.Drawing.Size(110, 35)
        Me.btnMain.TabIndex = 5
        Me.btnMain.Text = "基本画面"
        Me.btnMain.UseVisualStyleBackColor = True
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.White
        Me.pnlInfo.Controls.Add(Me.txtInfo)
        Me.pnlInfo.Location = New System.Drawing.Point(312, 3)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(134, 81)
        Me.pnlInfo.TabIndex = 7
        Me.pnlInfo.Visible = False
        '
        'txtInfo
        '
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtInfo.Location = New System.Drawing.Point(12, 6)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.txtInfo.Size = New System.Drawing.Size(30, 300)
        Me.txtInfo.TabIndex = 1
        Me.txtInfo.Text = resources.GetString("txtInfo.Text")
        '
        'pnlAdm
        '
        Me.pnlAdm.BackColor = System.Drawing.Color.White
        Me.pnlAdm.Controls.Add(Me.btnOpMsg)
        Me.pnlAdm.Controls.Add(Me.btnOpSave)
        Me.pnlAdm.Controls.Add(Me.GroupBox1)
        Me.pnlAdm.Controls.Add(Me.GroupBox2)
        Me.pnlAdm.Controls.Add(Me.lbAdm)
        Me.pnlAdm.Controls.Add(Me.Label18)
        Me.pnlAdm.Controls.Add(Me.TextBox1)
        Me.pnlAdm.Controls.Add(Me.btnAdSet)
        Me.pnlAdm.Controls.Add(Me.listAdm)
        Me.pnlAdm.Location = New System.Drawing.Point(647, 143)
        Me.pnlAdm.Name = "pnlAdm"
        Me.pnlAdm.Size = New System.Drawing.Size(67, 88)
        Me.pnlAdm.TabIndex = 8
        Me.pnlAdm.Visible = False
        '
        'btnOpMsg
        '
        Me.btnOpMsg.Location = New System.Drawing.Point(493, 155)
        Me.btnOpMsg.Name = "btnOpMsg"
        Me.btnOpMsg.Size = New System.Drawing.Size(144, 33)
        Me.btnOpMsg.TabIndex = 13
        Me.btnOpMsg.Text = "診断コメント編集"
        Me.btnOpMsg.UseVisualStyleBackColor = True
        '
        'btnOpSave
        '
        Me.btnOpSave.Location = New System.Drawing.Point(824, 155)
        Me.btnOpSave.Name = "btnOpSave"
        Me.btnOpSave.Size = New System.Drawing.Size(71, 33)
        Me.btnOpSave.TabIndex = 12
        Me.btnOpSave.Text = "保存"
        Me.btnOpSave.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtNo22)
        Me.GroupBox1.Controls.Add(Me.txtNo21)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtNo12)
        Me.GroupBox1.Controls.Add(Me.txtNo11)
        Me.GroupBox1.Location = New System.Drawing.Point(493, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(238, 143)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "年数設定"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(44, 84)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 13)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "計算基準日"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(124, 114)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "最大"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 114)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "最小"
        '
        'txtNo22
        '
        Me.txtNo22.Location = New System.Drawing.Point(165, 111)
        Me.txtNo22.Name = "txtNo22"
        Me.txtNo22.Size = New System.Drawing.Size(69, 20)
        Me.txtNo22.TabIndex = 8
        '
        'txtNo21
        '
        Me.txtNo21.Location = New System.Drawing.Point(47, 111)
        Me.txtNo21.Name = "txtNo21"
        Me.txtNo21.Size = New System.Drawing.Size(69, 20)
        Me.txtNo21.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(44, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(63, 13)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "生年月日"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(124, 55)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 13)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "最大"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "最小"
        '
        'txtNo12
        '
        Me.txtNo12.Location = New System.Drawing.Point(165, 52)
        Me.txtNo12.Name = "txtNo12"
        Me.txtNo12.Size = New System.Drawing.Size(69, 20)
        Me.txtNo12.TabIndex = 1
        '
        'txtNo11
        '
        Me.txtNo11.Location = New System.Drawing.Point(47, 52)
        Me.txtNo11.Name = "txtNo11"
        Me.txtNo11.Size = New System.Drawing.Size(69, 20)
        Me.txtNo11.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnClI)
        Me.GroupBox2.Controls.Add(Me.btnClS)
        Me.GroupBox2.Controls.Add(Me.btnClP)
        Me.GroupBox2.Controls.Add(Me.btnSk2)
        Me.GroupBox2.Controls.Add(Me.btnSk1)
        Me.GroupBox2.Location = New System.Drawing.Point(737, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(172, 143)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "スキン"
        '
        'btnClI
        '
        Me.btnClI.Location = New System.Drawing.Point(83, 98)
        Me.btnClI.Name = "btnClI"
        Me.btnClI.Size = New System.Drawing.Size(75, 33)
        Me.btnClI.TabIndex = 16
        Me.btnClI.Text = "知性色"
        Me.btnClI.UseVisualStyleBackColor = True
        '
        'btnClS
        '
        Me.btnClS.Location = New System.Drawing.Point(83, 59)
        Me.btnClS.Name = "btnClS"
        Me.btnClS.Size = New System.Drawing.Size(75, 33)
        Me.btnClS.TabIndex = 15
        Me.btnClS.Text = "感情色"
        Me.btnClS.UseVisualStyleBackColor = True
        '
        'btnClP
        '
        Me.btnClP.Location = New System.Drawing.Point(83, 22)
        Me.btnClP.Name = "btnClP"
        Me.btnClP.Size = New System.Drawing.Size(75, 33)
        Me.btnClP.TabIndex = 13
        Me.btnClP.Text = "身体色"
        Me.btnClP.UseVisualStyleBackColor = True
        '
        'btnSk2
        '
        Me.btnSk2.Location = New System.Drawing.Point(6, 79)
        Me.btnSk2.Name = "btnSk2"
        Me.btnSk2.Size = New System.Drawing.Size(71, 33)
        Me.btnSk2.TabIndex = 14
        Me.btnSk2.Text = "白基調"
        Me.btnSk2.UseVisualStyleBackColor = True
        '
        'btnSk1
        '
        Me.btnSk1.Location = New System.Drawing.Point(6, 39)
        Me.btnSk1.Name = "btnSk1"
        Me.btnSk1.Size = New System.Drawing.Size(71, 33)
        Me.btnSk1.TabIndex = 13
        Me.btnSk1.Text = "黒基調"
        Me.btnSk1.UseVisualStyleBackColor = True
        '
        'lbAdm
        '
        Me.lbAdm.AutoSize = True
        Me.lbAdm.ForeColor = System.Drawing.Color.Red
        Me.lbAdm.Location = New System.Drawing.Point(203, 117)
        Me.lbAdm.Name = "lbAdm"
        Me.lbAdm.Size = New System.Drawing.Size(56, 13)
        Me.lbAdm.TabIndex = 4
        Me.lbAdm.Text = "Label19"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(203, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 13)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "現在の管理者"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(8, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(479, 80)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = "メンバーの中から管理者となる人物を設定することができます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（メン" & _
            "バーの登録・編集は基本画面でおこないます。）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "管理者設定を行うと、起動" & _
            "時にその人物のバイオリズムが表示されるようになります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "下のリストの中から、" & _
            "管理者を選択し、決定ボタンをおしてください。"
        '
        'btnAdSet
        '
        Me.btnAdSet.Location = New System.Drawing.Point(199, 146)
        Me.btnAdSet.Name = "btnAdSet"
        Me.btnAdSet.Size = New System.Drawing.Size(109, 33)
        Me.btnAdSet.TabIndex = 1
        Me.btnAdSet.Text = "管理者決定"
        Me.btnAdSet.UseVisualStyleBackColor = True
        '
        'listAdm
        '
        Me.listAdm.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.listAdm.FormattingEnabled = True
        Me.listAdm.ItemHeight = 16
        Me.listAdm.Location = New System.Drawing.Point(8, 96)
        Me.listAdm.Name = "listAdm"
        Me.listAdm.Size = New System.Drawing.Size(189, 84)
        Me.listAdm.TabIndex = 0
        '
        'pnlShindan
        '
        Me.pnlShindan.BackColor = System.Drawing.Color.White
        Me.pnlShindan.Controls.Add(Me.lbLcInfo)
        Me.pnlShindan.Controls.Add(Me.btnShinBc)
        Me.pnlShindan.Controls.Add(Me.btnShinSt)
        Me.pnlShindan.Controls.Add(Me.txtShindan)
        Me.pnlShindan.Location = New System.Drawing.Point(633, 36)
        Me.pnlShindan.Name = "pnlShindan"
        Me.pnlShindan.Size = New System.Drawing.Size(211, 85)
        Me.pnlShindan.TabIndex = 9
        Me.pnlShindan.Visible = False
        '
        'lbLcInfo
        '
        Me.lbLcInfo.AutoSize = True
        Me.lbLcInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbLcInfo.Location = New System.Drawing.Point(171, 35)
        Me.lbLcInfo.Name = "lbLcInfo"
        Me.lbLcInfo.Size = New System.Drawing.Size(127, 13)
        Me.lbLcInfo.TabIndex = 4
        Me.lbLcInfo.Text = "ラッキーアイテム"
        Me.lbLcInfo.Visible = False
        '
        'btnShinBc
        '
        Me.btnShinBc.Location = New System.Drawing.Point(3, 24)
        Me.btnShinBc.Name = "btnShinBc"
        Me.btnShinBc.Size = New System.Drawing.Size(78, 38)
        Me.btnShinBc.TabIndex = 2
        Me.btnShinBc.Text = "もどる"
        Me.btnShinBc.UseVisualStyleBackColor = True
        '
        'btnShinSt
        '
        Me.btnShinSt.Location = New System.Drawing.Point(87, 24)
        Me.btnShinSt.Name = "btnShinSt"
        Me.btnShinSt.Size = New System.Drawing.Size(78, 38)
        Me.btnShinSt.TabIndex = 1
        Me.btnShinSt.Text = "診断開始"
        Me.btnShinSt.UseVisualStyleBackColor = True
        '
        'txtShindan
        '
        Me.txtShindan.BackColor = System.Drawing.Color.White
        Me.txtShindan.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShindan.Location = New System.Drawing.Point(0, -1)
        Me.txtShindan.Multiline = True
        Me.txtShindan.Name = "txtShindan"
        Me.txtShindan.ReadOnly = True
        Me.txtShindan.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtShindan.Size = New System.Drawing.Size(100, 19)
        Me.txtShindan.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'pnlHensyu
        '
        Me.pnlHensyu.BackColor = System.Drawing.Color.White
        Me.pnlHensyu.Controls.Add(Me.splHen)
        Me.pnlHensyu.Location = New System.Drawing.Point(166, 5)
        Me.pnlHensyu.Name = "pnlHensyu"
        Me.pnlHensyu.Size = New System.Drawing.Size(360, 256)
        Me.pnlHensyu.TabIndex = 10
        Me.pnlHensyu.Visible = False
        '
        'splHen
        '
        Me.splHen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splHen.Location = New System.Drawing.Point(0, 0)
        Me.splHen.Name = "splHen"
        '
        'splHen.Panel1
        '
        Me.splHen.Panel1.Controls.Add(Me.btnHenEnd)
        Me.splHen.Panel1.Controls.Add(Me.opHenI)
        Me.splHen.Panel1.Controls.Add(Me.opHenS)
        Me.splHen.Panel1.Controls.Add(Me.opHenP)
        Me.splHen.Panel1.Controls.Add(Me.btnHenE)
        Me.splHen.Panel1.Controls.Add(Me.btnHenD)
        Me.splHen.Panel1.Controls.Add(Me.btnHenC)
        Me.splHen.Panel1.Controls.Add(Me.btnHenB)
        Me.splHen.Panel1.Controls.Add(Me.btnHenA)
        Me.splHen.Panel1.Controls.Add(Me.btnHenS)
        '
        'splHen.Panel2
        '
        Me.splHen.Panel2.Controls.Add(Me.btnHenSel)
        Me.splHen.Panel2.Controls.Add(Me.btnHenSave)
        Me.splHen.Panel2.Controls.Add(Me.lbHen)
        Me.splHen.Panel2.Controls.Add(Me.btnHenDl)
        Me.splHen.Panel2.Controls.Add(Me.btnHenAdd)
        Me.splHen.Panel2.Controls.Add(Me.txtHen)
        Me.splHen.Panel2.Controls.Add(Me.listHen)
        Me.splHen.Size = New System.Drawing.Size(360, 256)
        Me.splHen.SplitterDistance = 92
        Me.splHen.TabIndex = 0
        '
        'btnHenEnd
        '
        Me.btnHenEnd.Location = New System.Drawing.Point(3, 10)
        Me.btnHenEnd.Name = "btnHenEnd"
        Me.btnHenEnd.Size = New System.Drawing.Size(194, 39)
        Me.btnHenEnd.TabIndex = 9
        Me.btnHenEnd.Text = "編集終了"
        Me.btnHenEnd.UseVisualStyleBackColor = True
        '
        'opHenI
        '
        Me.opHenI.AutoSize = True
        Me.opHenI.Location = New System.Drawing.Point(132, 79)
        Me.opHenI.Name = "opHenI"
        Me.opHenI.Size = New System.Drawing.Size(53, 17)
        Me.opHenI.TabIndex = 8
        Me.opHenI.Text = "知性"
        Me.opHenI.UseVisualStyleBackColor = True
        '
        'opHenS
        '
        Me.opHenS.AutoSize = True
        Me.opHenS.Location = New System.Drawing.Point(73, 79)
        Me.opHenS.Name = "opHenS"
        Me.opHenS.Size = New System.Drawing.Size(53, 17)
        Me.opHenS.TabIndex = 7
        Me.opHenS.Text = "感情"
        Me.opHenS.UseVisualStyleBackColor = True
        '
        'opHenP
        '
        Me.opHenP.AutoSize = True
        Me.opHenP.Checked = True
        Me.opHenP.Location = New System.Drawing.Point(14, 79)
        Me.opHenP.Name = "opHenP"
        Me.opHenP.Size = New System.Drawing.Size(53, 17)
        Me.opHenP.TabIndex = 6
        Me.opHenP.TabStop = True
        Me.opHenP.Text = "身体"
        Me.opHenP.UseVisualStyleBackColor = True
        '
        'btnHenE
        '
        Me.btnHenE.Location = New System.Drawing.Point(7, 291)
        Me.btnHenE.Name = "btnHenE"
        Me.btnHenE.Size = New System.Drawing.Size(190, 34)
        Me.btnHenE.TabIndex = 5
        Me.btnHenE.Text = "最低調"
        Me.btnHenE.UseVisualStyleBackColor = True
        '
        'btnHenD
        '
        Me.btnHenD.Location = New System.Drawing.Point(7, 255)
        Me.btnHenD.Name = "btnHenD"
        Me.btnHenD.Size = New System.Drawing.Size(190, 34)
        Me.btnHenD.TabIndex = 4
        Me.btnHenD.Text = "低調期で上昇中"
        Me.btnHenD.UseVisualStyleBackColor = True
        '
        'btnHenC
        '
        Me.btnHenC.Location = New System.Drawing.Point(7, 220)
        Me.btnHenC.Name = "btnHenC"
        Me.btnHenC.Size = New System.Drawing.Size(190, 34)
        Me.btnHenC.TabIndex = 3
        Me.btnHenC.Text = "低調期で下降中"
        Me.btnHenC.UseVisualStyleBackColor = True
        '
        'btnHenB
        '
        Me.btnHenB.Location = New System.Drawing.Point(7, 182)
        Me.btnHenB.Name = "btnHenB"
        Me.btnHenB.Size = New System.Drawing.Size(190, 34)
        Me.btnHenB.TabIndex = 2
        Me.btnHenB.Text = "高調期で下降中"
        Me.btnHenB.UseVisualStyleBackColor = True
        '
        'btnHenA
        '
        Me.btnHenA.Location = New System.Drawing.Point(7, 146)
        Me.btnHenA.Name = "btnHenA"
        Me.btnHenA.Size = New System.Drawing.Size(190, 34)
        Me.btnHenA.TabIndex = 1
        Me.btnHenA.Text = "高調期で上昇中"
        Me.btnHenA.UseVisualStyleBackColor = True
        '
        'btnHenS
        '
        Me.btnHenS.Location = New System.Drawing.Point(7, 111)
        Me.btnHenS.Name = "btnHenS"
        Me.btnHenS.Size = New System.Drawing.Size(190, 34)
        Me.btnHenS.TabIndex = 0
        Me.btnHenS.Text = "最高調"
        Me.btnHenS.UseVisualStyleBackColor = True
        '
        'btnHenSel
        '
        Me.btnHenSel.Location = New System.Drawing.Point(89, 112)
        Me.btnHenSel.Name = "btnHenSel"
        Me.btnHenSel.Size = New System.Drawing.Size(90, 37)
        Me.btnHenSel.TabIndex = 6
        Me.btnHenSel.Text = "変更"
        Me.btnHenSel.UseVisualStyleBackColor = True
        '
        'btnHenSave
        '
        Me.btnHenSave.Location = New System.Drawing.Point(271, 112)
        Me.btnHenSave.Name = "btnHenSave"
        Me.btnHenSave.Size = New System.Drawing.Size(90, 37)
        Me.btnHenSave.TabIndex = 5
        Me.btnHenSave.Text = "保存"
        Me.btnHenSave.UseVisualStyleBackColor = True
        '
        'lbHen
        '
        Me.lbHen.AutoSize = True
        Me.lbHen.Location = New System.Drawing.Point(7, 20)
        Me.lbHen.Name = "lbHen"
        Me.lbHen.Size = New System.Drawing.Size(56, 13)
        Me.lbHen.TabIndex = 4
        Me.lbHen.Text = "Label25"
        '
        'btnHenDl
        '
        Me.btnHenDl.Location = New System.Drawing.Point(180, 112)
        Me.btnHenDl.Name = "btnHenDl"
        Me.btnHenDl.Size = New System.Drawing.Size(90, 37)
        Me.btnHenDl.TabIndex = 3
        Me.btnHenDl.Text = "削除"
        Me.btnHenDl.UseVisualStyleBackColor = True
        '
        'btnHenAdd
        '
        Me.btnHenAdd.Location = New System.Drawing.Point(3, 112)
        Me.btnHenAdd.Name = "btnHenAdd"
        Me.btnHenAdd.Size = New System.Drawing.Size(84, 37)
        Me.btnHenAdd.TabIndex = 2
        Me.btnHenAdd.Text = "追加"
        Me.btnHenAdd.UseVisualStyleBackColor = True
        '
        'txtHen
        '
        Me.txtHen.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtHen.Location = New System.Drawing.Point(3, 51)
        Me.txtHen.Multiline = True
        Me.txtHen.Name = "txtHen"
        Me.txtHen.Size = New System.Drawing.Size(361, 60)
        Me.txtHen.TabIndex = 1
        '
        'listHen
        '
        Me.listHen.FormattingEnabled = True
        Me.listHen.Location = New System.Drawing.Point(3, 151)
        Me.listHen.Name = "listHen"
        Me.listHen.Size = New System.Drawing.Size(117, 56)
        Me.listHen.TabIndex = 0
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(914, 440)
        Me.Controls.Add(Me.pnlHensyu)
        Me.Controls.Add(Me.pnlShindan)
        Me.Controls.Add(Me.pnlInfo)
        Me.Controls.Add(Me.pnlBtn)
        Me.Controls.Add(Me.pnlAdm)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.picMain)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "Main"
        Me.Text = "みんなのバイオリズム生活"
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBase.ResumeLayout(False)
        Me.grpBase.PerformLayout()
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        Me.grpPrint.ResumeLayout(False)
        Me.grpPrint.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlBtn.ResumeLayout(False)
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlAdm.ResumeLayout(False)
        Me.pnlAdm.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.pnlShindan.ResumeLayout(False)
        Me.pnlShindan.PerformLayout()
        Me.pnlHensyu.ResumeLayout(False)
        Me.splHen.Panel1.ResumeLayout(False)
        Me.splHen.Panel1.PerformLayout()
        Me.splHen.Panel2.ResumeLayout(False)
        Me.splHen.Panel2.PerformLayout()
        Me.splHen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picMain As System.Windows.Forms.PictureBox
    Friend WithEvents grpBase As System.Windows.Forms.GroupBox
    Friend WithEvents cmbMBD As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMBM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMBY As System.Windows.Forms.ComboBox
    Friend WithEvents btnSaveUser As System.Windows.Forms.Button
    Friend WithEvents btnDlUser As System.Windows.Forms.Button
    Friend WithEvents btnAddUser As System.Windows.Forms.Button
    Friend WithEvents listUserV As System.Windows.Forms.ListBox
    Friend WithEvents listUser As System.Windows.Forms.ListBox
    Friend WithEvents txtMyName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbJD As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbBM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBY As System.Windows.Forms.ComboBox
    Friend WithEvents btnDraw As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbBD As System.Windows.Forms.ComboBox
    Friend WithEvents grpPrint As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPsize As System.Windows.Forms.ComboBox
    Friend WithEvents txtPRN_MB As System.Windows.Forms.TextBox
    Friend WithEvents txtPRN_MT As System.Windows.Forms.TextBox
    Friend WithEvents txtPRN_MR As System.Windows.Forms.TextBox
    Friend WithEvents txtPRN_ML As System.Windows.Forms.TextBox
    Friend WithEvents btnPrintPv As System.Windows.Forms.Button
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents opPRN_Ptate As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtUSerInf As System.Windows.Forms.TextBox
    Friend WithEvents btnAdm As System.Windows.Forms.Button
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlBtn As System.Windows.Forms.Panel
    Friend WithEvents btnMain As System.Windows.Forms.Button
    Friend WithEvents btnShindan As System.Windows.Forms.Button
    Friend WithEvents btnInfo As System.Windows.Forms.Button
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents txtInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlAdm As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnAdSet As System.Windows.Forms.Button
    Friend WithEvents listAdm As System.Windows.Forms.ListBox
    Friend WithEvents lbAdm As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtNo12 As System.Windows.Forms.TextBox
    Friend WithEvents txtNo11 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtNo22 As System.Windows.Forms.TextBox
    Friend WithEvents txtNo21 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpSave As System.Windows.Forms.Button
    Friend WithEvents btnSaveMg As System.Windows.Forms.Button
    Friend WithEvents pnlShindan As System.Windows.Forms.Panel
    Friend WithEvents txtShindan As System.Windows.Forms.TextBox
    Friend WithEvents btnShinSt As System.Windows.Forms.Button
    Friend WithEvents btnShinBc As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSk2 As System.Windows.Forms.Button
    Friend WithEvents btnSk1 As System.Windows.Forms.Button
    Friend WithEvents btnClP As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents btnClI As System.Windows.Forms.Button
    Friend WithEvents btnClS As System.Windows.Forms.Button
    Friend WithEvents lbLcInfo As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents pnlHensyu As System.Windows.Forms.Panel
    Friend WithEvents splHen As System.Windows.Forms.SplitContainer
    Friend WithEvents txtHen As System.Windows.Forms.TextBox
    Friend WithEvents listHen As System.Windows.Forms.ListBox
    Friend WithEvents btnHenAdd As System.Windows.Forms.Button
    Friend WithEvents btnHenDl As System.Windows.Forms.Button
    Friend WithEvents lbHen As System.Windows.Forms.Label
    Friend WithEvents btnHenB As System.Windows.Forms.Button
    Friend WithEvents btnHenA As System.Windows.Forms.Button
    Friend WithEvents btnHenS As System.Windows.Forms.Button
    Friend WithEvents opHenS As System.Windows.Forms.RadioButton
    Friend WithEvents opHenP As System.Windows.Forms.RadioButton
    Friend WithEvents btnHenE As System.Windows.Forms.Button
    Friend WithEvents btnHenD As System.Windows.Forms.Button
    Friend WithEvents btnHenC As System.Windows.Forms.Button
    Friend WithEvents opHenI As System.Windows.Forms.RadioButton
    Friend WithEvents btnHenSave As System.Windows.Forms.Button
    Friend WithEvents btnHenSel As System.Windows.Forms.Button
    Friend WithEvents btnHenEnd As System.Windows.Forms.Button
    Friend WithEvents btnOpMsg As System.Windows.Forms.Button

End Class
