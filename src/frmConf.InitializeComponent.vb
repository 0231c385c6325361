Option Strict Off
Option Explicit On

Partial Public Class frmConf
	Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConf))
		Me.cmbCamDev = New System.Windows.Forms.ComboBox
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.tabBasic = New System.Windows.Forms.TabPage
		Me.txtCmdPwd = New System.Windows.Forms.TextBox
		Me.Label15 = New System.Windows.Forms.Label
		Me.ckAutoStart = New System.Windows.Forms.CheckBox
		Me.ckActivate = New System.Windows.Forms.CheckBox
		Me.Label43 = New System.Windows.Forms.Label
		Me.txtCmdDuration = New System.Windows.Forms.TextBox
		Me.Label42 = New System.Windows.Forms.Label
		Me.Label38 = New System.Windows.Forms.Label
		Me.txtAppKey = New System.Windows.Forms.TextBox
		Me.Label28 = New System.Windows.Forms.Label
		Me.tabMailServer = New System.Windows.Forms.TabPage
		Me.txtFromAddress = New System.Windows.Forms.TextBox
		Me.Label34 = New System.Windows.Forms.Label
		Me.txtPopPassword = New System.Windows.Forms.TextBox
		Me.txtPopUserId = New System.Windows.Forms.TextBox
		Me.txtPopServer = New System.Windows.Forms.TextBox
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.ckPopPreLogin = New System.Windows.Forms.CheckBox
		Me.txtSMTPServer = New System.Windows.Forms.TextBox
		Me.Label33 = New System.Windows.Forms.Label
		Me.tabSaveFile = New System.Windows.Forms.TabPage
		Me.Label52 = New System.Windows.Forms.Label
		Me.txtSaveFlPrefix = New System.Windows.Forms.TextBox
		Me.Label51 = New System.Windows.Forms.Label
		Me.rdoFILE_GIF = New System.Windows.Forms.RadioButton
		Me.rdoFILE_JPG = New System.Windows.Forms.RadioButton
		Me.rdoFILE_BMP = New System.Windows.Forms.RadioButton
		Me.cmdBrowseSaveFlPath = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtSaveFlPath = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.txtSaveFlSaveNissu = New System.Windows.Forms.TextBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtSaveFlDuration = New System.Windows.Forms.TextBox
		Me.tabMailSend = New System.Windows.Forms.TabPage
		Me.txtSubjectPrefix = New System.Windows.Forms.TextBox
		Me.Label35 = New System.Windows.Forms.Label
		Me.Label48 = New System.Windows.Forms.Label
		Me.rdoML_GIF = New System.Windows.Forms.RadioButton
		Me.rdoML_JPG = New System.Windows.Forms.RadioButton
		Me.rdoML_BMP = New System.Windows.Forms.RadioButton
		Me.Label12 = New System.Windows.Forms.Label
		Me.txtMlToAddress = New System.Windows.Forms.TextBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label27 = New System.Windows.Forms.Label
		Me.txtMLNightDuration = New System.Windows.Forms.TextBox
		Me.Label26 = New System.Windows.Forms.Label
		Me.txtMLDayDuration = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.txtMLNightEnd = New System.Windows.Forms.TextBox
		Me.txtMLNightStart = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtMLDayEnd = New System.Windows.Forms.TextBox
		Me.txtMLDayStart = New System.Windows.Forms.TextBox
		Me.tabFTPSend = New System.Windows.Forms.TabPage
		Me.lblFTPKakucho = New System.Windows.Forms.Label
		Me.Label47 = New System.Windows.Forms.Label
		Me.rdoFTP_GIF = New System.Windows.Forms.RadioButton
		Me.rdoFTP_JPG = New System.Windows.Forms.RadioButton
		Me.rdoFTP_BMP = New System.Windows.Forms.RadioButton
		Me.Label45 = New System.Windows.Forms.Label
		Me.Label46 = New System.Windows.Forms.Label
		Me.txtFTPDuration = New System.Windows.Forms.TextBox
		Me.txtFTPFileName = New System.Windows.Forms.TextBox
		Me.Label24 = New System.Windows.Forms.Label
		Me.txtFTPDirectory = New System.Windows.Forms.TextBox
		Me.Label23 = New System.Windows.Forms.Label
		Me.txtFTPPwd = New System.Windows.Forms.TextBox
		Me.txtFTPUser = New System.Windows.Forms.TextBox
		Me.txtFTPserver = New System.Windows.Forms.TextBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.tabMonitor = New System.Windows.Forms.TabPage
		Me.cmdRecorder = New System.Windows.Forms.Button
		Me.cmdPlay = New System.Windows.Forms.Button
		Me.cmdBrowseMonWavFile = New System.Windows.Forms.Button
		Me.txtMonWavFile = New System.Windows.Forms.TextBox
		Me.ckSound = New System.Windows.Forms.CheckBox
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.trcRGBKyoyouGosa = New System.Windows.Forms.TrackBar
		Me.lblRGBGosa = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.rdoMonActSaveFl = New System.Windows.Forms.RadioButton
		Me.rdoMonActMail = New System.Windows.Forms.RadioButton
		Me.txtMonSleepTimeOut = New System.Windows.Forms.TextBox
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label41 = New System.Windows.Forms.Label
		Me.Label40 = New System.Windows.Forms.Label
		Me.lblMonSeido = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.trcMonSeido = New System.Windows.Forms.TrackBar
		Me.Label17 = New System.Windows.Forms.Label
		Me.txtMonDuration = New System.Windows.Forms.TextBox
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
		Me.picBefore = New System.Windows.Forms.PictureBox
		Me.picNow = New System.Windows.Forms.PictureBox
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.TabControl1.SuspendLayout()
		Me.tabBasic.SuspendLayout()
		Me.tabMailServer.SuspendLayout()
		Me.tabSaveFile.SuspendLayout()
		Me.tabMailSend.SuspendLayout()
		Me.tabFTPSend.SuspendLayout()
		Me.tabMonitor.SuspendLayout()
		CType(Me.trcRGBKyoyouGosa, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.trcMonSeido, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmbCamDev
		'
		Me.cmbCamDev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCamDev.Location = New System.Drawing.Point(24, 32)
		Me.cmbCamDev.Name = "cmbCamDev"
		Me.cmbCamDev.Size = New System.Drawing.Size(256, 20)
		Me.cmbCamDev.TabIndex = 1
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.tabBasic)
		Me.TabControl1.Controls.Add(Me.tabMailServer)
		Me.TabControl1.Controls.Add(Me.tabSaveFile)
		Me.TabControl1.Controls.Add(Me.tabMailSend)
		Me.TabControl1.Controls.Add(Me.tabFTPSend)
		Me.TabControl1.Controls.Add(Me.tabMonitor)
		Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
		Me.TabControl1.Location = New System.Drawing.Point(0, 0)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(410, 240)
		Me.TabControl1.TabIndex = 1
		'
		'tabBasic
		'
		Me.tabBasic.Controls.Add(Me.txtCmdPwd)
		Me.tabBasic.Controls.Add(Me.Label15)
		Me.tabBasic.Controls.Add(Me.ckAutoStart)
		Me.tabBasic.Controls.Add(Me.ckActivate)
		Me.tabBasic.Controls.Add(Me.Label43)
		Me.tabBasic.Controls.Add(Me.txtCmdDuration)
		Me.tabBasic.Controls.Add(Me.Label42)
		Me.tabBasic.Controls.Add(Me.Label38)
		Me.tabBasic.Controls.Add(Me.txtAppKey)
		Me.tabBasic.Controls.Add(Me.Label28)
		Me.tabBasic.Controls.Add(Me.cmbCamDev)
		Me.tabBasic.Location = New System.Drawing.Point(4, 21)
		Me.tabBasic.Name = "tabBasic"
		Me.tabBasic.Size = New System.Drawing.Size(402, 215)
		Me.tabBasic.TabIndex = 0
		Me.tabBasic.Text = "基本設定"
		'
		'txtCmdPwd
		'
		Me.txtCmdPwd.Location = New System.Drawing.Point(136, 80)
		Me.txtCmdPwd.MaxLength = 4
		Me.txtCmdPwd.Name = "txtCmdPwd"
		Me.txtCmdPwd.Size = New System.Drawing.Size(32, 19)
		Me.txtCmdPwd.TabIndex = 3
		Me.txtCmdPwd.Text = "TextBox1"
		Me.txtCmdPwd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label15.Location = New System.Drawing.Point(128, 64)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(89, 15)
		Me.Label15.TabIndex = 59
		Me.Label15.Text = "コマンドパスワード"
		'
		'ckAutoStart
		'
		Me.ckAutoStart.Location = New System.Drawing.Point(24, 112)
		Me.ckAutoStart.Name = "ckAutoStart"
		Me.ckAutoStart.Size = New System.Drawing.Size(152, 16)
		Me.ckAutoStart.TabIndex = 5
		Me.ckAutoStart.Text = "リモコンモードで起動する"
		'
		'ckActivate
		'
		Me.ckActivate.Location = New System.Drawing.Point(24, 136)
		Me.ckActivate.Name = "ckActivate"
		Me.ckActivate.Size = New System.Drawing.Size(168, 16)
		Me.ckActivate.TabIndex = 4
		Me.ckActivate.TabStop = False
		Me.ckActivate.Text = "画像処理時アクティブにする"
		Me.ckActivate.Visible = False
		'
		'Label43
		'
		Me.Label43.AutoSize = True
		Me.Label43.Location = New System.Drawing.Point(56, 84)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(42, 15)
		Me.Label43.TabIndex = 58
		Me.Label43.Text = "分間隔"
		'
		'txtCmdDuration
		'
		Me.txtCmdDuration.Location = New System.Drawing.Point(24, 80)
		Me.txtCmdDuration.Name = "txtCmdDuration"
		Me.txtCmdDuration.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtCmdDuration.Size = New System.Drawing.Size(32, 19)
		Me.txtCmdDuration.TabIndex = 2
		Me.txtCmdDuration.Text = "1"
		'
		'Label42
		'
		Me.Label42.AutoSize = True
		Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label42.Location = New System.Drawing.Point(16, 64)
		Me.Label42.Name = "Label42"
		Me.Label42.Size = New System.Drawing.Size(90, 15)
		Me.Label42.TabIndex = 56
		Me.Label42.Text = "コマンド受信間隔"
		'
		'Label38
		'
		Me.Label38.AutoSize = True
		Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label38.Location = New System.Drawing.Point(272, 168)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(99, 15)
		Me.Label38.TabIndex = 54
		Me.Label38.Text = "試用制限解除キー"
		'
		'txtAppKey
		'
		Me.txtAppKey.Location = New System.Drawing.Point(280, 184)
		Me.txtAppKey.Name = "txtAppKey"
		Me.txtAppKey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtAppKey.Size = New System.Drawing.Size(104, 19)
		Me.txtAppKey.TabIndex = 6
		Me.txtAppKey.Text = "TextBox13"
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label28.Location = New System.Drawing.Point(16, 16)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(114, 15)
		Me.Label28.TabIndex = 36
		Me.Label28.Text = "キャプチャデバイス設定"
		'
		'tabMailServer
		'
		Me.tabMailServer.Controls.Add(Me.txtFromAddress)
		Me.tabMailServer.Controls.Add(Me.Label34)
		Me.tabMailServer.Controls.Add(Me.txtPopPassword)
		Me.tabMailServer.Controls.Add(Me.txtPopUserId)
		Me.tabMailServer.Controls.Add(Me.txtPopServer)
		Me.tabMailServer.Controls.Add(Me.Label30)
		Me.tabMailServer.Controls.Add(Me.Label31)
		Me.tabMailServer.Controls.Add(Me.Label32)
		Me.tabMailServer.Controls.Add(Me.ckPopPreLogin)
		Me.tabMailServer.Controls.Add(Me.txtSMTPServer)
		Me.tabMailServer.Controls.Add(Me.Label33)
		Me.tabMailServer.Location = New System.Drawing.Point(4, 21)
		Me.tabMailServer.Name = "tabMailServer"
		Me.tabMailServer.Size = New System.Drawing.Size(402, 215)
		Me.tabMailServer.TabIndex = 7
		Me.tabMailServer.Text = "メールサーバー"
		'
		'txtFromAddress
		'
		Me.txtFromAddress.Location = New System.Drawing.Point(24, 184)
		Me.txtFromAddress.Name = "txtFromAddress"
		Me.txtFromAddress.Size = New System.Drawing.Size(192, 19)
		Me.txtFromAddress.TabIndex = 6
		Me.txtFromAddress.Text = "TextBox24"
		'
		'Label34
		'
		Me.Label34.AutoSize = True
		Me.Label34.Location = New System.Drawing.Point(16, 168)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(79, 15)
		Me.Label34.TabIndex = 80
		Me.Label34.Text = "送信元アドレス"
		'
		'txtPopPassword
		'
		Me.txtPopPassword.Location = New System.Drawing.Point(136, 72)
		Me.txtPopPassword.Name = "txtPopPassword"
		Me.txtPopPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPopPassword.Size = New System.Drawing.Size(72, 19)
		Me.txtPopPassword.TabIndex = 3
		Me.txtPopPassword.Text = "TextBox20"
		'
		'txtPopUserId
		'
		Me.txtPopUserId.Location = New System.Drawing.Point(32, 72)
		Me.txtPopUserId.Name = "txtPopUserId"
		Me.txtPopUserId.Size = New System.Drawing.Size(88, 19)
		Me.txtPopUserId.TabIndex = 2
		Me.txtPopUserId.Text = "TextBox21"
		'
		'txtPopServer
		'
		Me.txtPopServer.Location = New System.Drawing.Point(24, 32)
		Me.txtPopServer.Name = "txtPopServer"
		Me.txtPopServer.Size = New System.Drawing.Size(192, 19)
		Me.txtPopServer.TabIndex = 1
		Me.txtPopServer.Text = "TextBox23"
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.Location = New System.Drawing.Point(24, 56)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(58, 15)
		Me.Label30.TabIndex = 78
		Me.Label30.Text = "ユーザーＩＤ"
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.Location = New System.Drawing.Point(128, 56)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(53, 15)
		Me.Label31.TabIndex = 77
		Me.Label31.Text = "パスワード"
		'
		'Label32
		'
		Me.Label32.AutoSize = True
		Me.Label32.Location = New System.Drawing.Point(16, 16)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(101, 15)
		Me.Label32.TabIndex = 76
		Me.Label32.Text = "受信サーバー(POP)"
		'
		'ckPopPreLogin
		'
		Me.ckPopPreLogin.Location = New System.Drawing.Point(32, 144)
		Me.ckPopPreLogin.Name = "ckPopPreLogin"
		Me.ckPopPreLogin.Size = New System.Drawing.Size(248, 16)
		Me.ckPopPreLogin.TabIndex = 5
		Me.ckPopPreLogin.Text = "送信前に受信サーバーへのログオンが必要"
		'
		'txtSMTPServer
		'
		Me.txtSMTPServer.Location = New System.Drawing.Point(24, 120)
		Me.txtSMTPServer.Name = "txtSMTPServer"
		Me.txtSMTPServer.Size = New System.Drawing.Size(192, 19)
		Me.txtSMTPServer.TabIndex = 4
		Me.txtSMTPServer.Text = "TextBox22"
		'
		'Label33
		'
		Me.Label33.AutoSize = True
		Me.Label33.Location = New System.Drawing.Point(16, 104)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(138, 15)
		Me.Label33.TabIndex = 71
		Me.Label33.Text = "送信メールサーバー(SMTP)"
		'
		'tabSaveFile
		'
		Me.tabSaveFile.Controls.Add(Me.Label52)
		Me.tabSaveFile.Controls.Add(Me.txtSaveFlPrefix)
		Me.tabSaveFile.Controls.Add(Me.Label51)
		Me.tabSaveFile.Controls.Add(Me.rdoFILE_GIF)
		Me.tabSaveFile.Controls.Add(Me.rdoFILE_JPG)
		Me.tabSaveFile.Controls.Add(Me.rdoFILE_BMP)
		Me.tabSaveFile.Controls.Add(Me.cmdBrowseSaveFlPath)
		Me.tabSaveFile.Controls.Add(Me.Label1)
		Me.tabSaveFile.Controls.Add(Me.txtSaveFlPath)
		Me.tabSaveFile.Controls.Add(Me.Label9)
		Me.tabSaveFile.Controls.Add(Me.txtSaveFlSaveNissu)
		Me.tabSaveFile.Controls.Add(Me.Label8)
		Me.tabSaveFile.Controls.Add(Me.Label7)
		Me.tabSaveFile.Controls.Add(Me.Label6)
		Me.tabSaveFile.Controls.Add(Me.txtSaveFlDuration)
		Me.tabSaveFile.Location = New System.Drawing.Point(4, 21)
		Me.tabSaveFile.Name = "tabSaveFile"
		Me.tabSaveFile.Size = New System.Drawing.Size(402, 215)
		Me.tabSaveFile.TabIndex = 2
		Me.tabSaveFile.Text = "ファイル保存"
		'
		'Label52
		'
		Me.Label52.AutoSize = True
		Me.Label52.Location = New System.Drawing.Point(16, 56)
		Me.Label52.Name = "Label52"
		Me.Label52.Size = New System.Drawing.Size(98, 15)
		Me.Label52.TabIndex = 64
		Me.Label52.Text = "ファイルプレフィックス"
		'
		'txtSaveFlPrefix
		'
		Me.txtSaveFlPrefix.Location = New System.Drawing.Point(24, 72)
		Me.txtSaveFlPrefix.Name = "txtSaveFlPrefix"
		Me.txtSaveFlPrefix.Size = New System.Drawing.Size(40, 19)
		Me.txtSaveFlPrefix.TabIndex = 3
		Me.txtSaveFlPrefix.Text = "TextBox1"
		'
		'Label51
		'
		Me.Label51.AutoSize = True
		Me.Label51.Location = New System.Drawing.Point(136, 56)
		Me.Label51.Name = "Label51"
		Me.Label51.Size = New System.Drawing.Size(69, 15)
		Me.Label51.TabIndex = 62
		Me.Label51.Text = "イメージタイプ"
		'
		'rdoFILE_GIF
		'
		Me.rdoFILE_GIF.Location = New System.Drawing.Point(240, 72)
		Me.rdoFILE_GIF.Name = "rdoFILE_GIF"
		Me.rdoFILE_GIF.Size = New System.Drawing.Size(48, 16)
		Me.rdoFILE_GIF.TabIndex = 6
		Me.rdoFILE_GIF.Text = "GIF"
		'
		'rdoFILE_JPG
		'
		Me.rdoFILE_JPG.Location = New System.Drawing.Point(192, 72)
		Me.rdoFILE_JPG.Name = "rdoFILE_JPG"
		Me.rdoFILE_JPG.Size = New System.Drawing.Size(48, 16)
		Me.rdoFILE_JPG.TabIndex = 5
		Me.rdoFILE_JPG.Text = "JPG"
		'
		'rdoFILE_BMP
		'
		Me.rdoFILE_BMP.Checked = True
		Me.rdoFILE_BMP.Location = New System.Drawing.Point(144, 72)
		Me.rdoFILE_BMP.Name = "rdoFILE_BMP"
		Me.rdoFILE_BMP.Size = New System.Drawing.Size(48, 16)
		Me.rdoFILE_BMP.TabIndex = 4
		Me.rdoFILE_BMP.TabStop = True
		Me.rdoFILE_BMP.Text = "BMP"
		'
		'cmdBrowseSaveFlPath
		'
		Me.cmdBrowseSaveFlPath.Location = New System.Drawing.Point(320, 32)
		Me.cmdBrowseSaveFlPath.Name = "cmdBrowseSaveFlPath"
		Me.cmdBrowseSaveFlPath.Size = New System.Drawing.Size(56, 23)
		Me.cmdBrowseSaveFlPath.TabIndex = 2
		Me.cmdBrowseSaveFlPath.Text = "参照"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(16, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(40, 15)
		Me.Label1.TabIndex = 24
		Me.Label1.Text = "フォルダ"
		'
		'txtSaveFlPath
		'
		Me.txtSaveFlPath.Location = New System.Drawing.Point(24, 32)
		Me.txtSaveFlPath.Name = "txtSaveFlPath"
		Me.txtSaveFlPath.Size = New System.Drawing.Size(288, 19)
		Me.txtSaveFlPath.TabIndex = 1
		Me.txtSaveFlPath.Text = "TextBox1"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Location = New System.Drawing.Point(104, 148)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(17, 15)
		Me.Label9.TabIndex = 22
		Me.Label9.Text = "日"
		'
		'txtSaveFlSaveNissu
		'
		Me.txtSaveFlSaveNissu.Location = New System.Drawing.Point(72, 144)
		Me.txtSaveFlSaveNissu.Name = "txtSaveFlSaveNissu"
		Me.txtSaveFlSaveNissu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtSaveFlSaveNissu.Size = New System.Drawing.Size(32, 19)
		Me.txtSaveFlSaveNissu.TabIndex = 8
		Me.txtSaveFlSaveNissu.Text = "2"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(16, 148)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(54, 15)
		Me.Label8.TabIndex = 20
		Me.Label8.Text = "保存期間"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(16, 124)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(54, 15)
		Me.Label7.TabIndex = 18
		Me.Label7.Text = "保存間隔"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(104, 124)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(17, 15)
		Me.Label6.TabIndex = 17
		Me.Label6.Text = "分"
		'
		'txtSaveFlDuration
		'
		Me.txtSaveFlDuration.Location = New System.Drawing.Point(72, 120)
		Me.txtSaveFlDuration.Name = "txtSaveFlDuration"
		Me.txtSaveFlDuration.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtSaveFlDuration.Size = New System.Drawing.Size(32, 19)
		Me.txtSaveFlDuration.TabIndex = 7
		Me.txtSaveFlDuration.Text = "TextBox1"
		'
		'tabMailSend
		'
		Me.tabMailSend.Controls.Add(Me.txtSubjectPrefix)
		Me.tabMailSend.Controls.Add(Me.Label35)
		Me.tabMailSend.Controls.Add(Me.Label48)
		Me.tabMailSend.Controls.Add(Me.rdoML_GIF)
		Me.tabMailSend.Controls.Add(Me.rdoML_JPG)
		Me.tabMailSend.Controls.Add(Me.rdoML_BMP)
		Me.tabMailSend.Controls.Add(Me.Label12)
		Me.tabMailSend.Controls.Add(Me.txtMlToAddress)
		Me.tabMailSend.Controls.Add(Me.Label13)
		Me.tabMailSend.Controls.Add(Me.Label27)
		Me.tabMailSend.Controls.Add(Me.txtMLNightDuration)
		Me.tabMailSend.Controls.Add(Me.Label26)
		Me.tabMailSend.Controls.Add(Me.txtMLDayDuration)
		Me.tabMailSend.Controls.Add(Me.Label4)
		Me.tabMailSend.Controls.Add(Me.Label5)
		Me.tabMailSend.Controls.Add(Me.txtMLNightEnd)
		Me.tabMailSend.Controls.Add(Me.txtMLNightStart)
		Me.tabMailSend.Controls.Add(Me.Label3)
		Me.tabMailSend.Controls.Add(Me.Label2)
		Me.tabMailSend.Controls.Add(Me.txtMLDayEnd)
		Me.tabMailSend.Controls.Add(Me.txtMLDayStart)
		Me.tabMailSend.Location = New System.Drawing.Point(4, 21)
		Me.tabMailSend.Name = "tabMailSend"
		Me.tabMailSend.Size = New System.Drawing.Size(402, 215)
		Me.tabMailSend.TabIndex = 5
		Me.tabMailSend.Text = "メール送信"
		'
		'txtSubjectPrefix
		'
		Me.txtSubjectPrefix.Location = New System.Drawing.Point(24, 72)
		Me.txtSubjectPrefix.Name = "txtSubjectPrefix"
		Me.txtSubjectPrefix.Size = New System.Drawing.Size(80, 19)
		Me.txtSubjectPrefix.TabIndex = 5
		Me.txtSubjectPrefix.Text = "TextBox25"
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.Location = New System.Drawing.Point(16, 56)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(88, 15)
		Me.Label35.TabIndex = 73
		Me.Label35.Text = "件名プレフィックス"
		'
		'Label48
		'
		Me.Label48.AutoSize = True
		Me.Label48.Location = New System.Drawing.Point(232, 16)
		Me.Label48.Name = "Label48"
		Me.Label48.Size = New System.Drawing.Size(69, 15)
		Me.Label48.TabIndex = 64
		Me.Label48.Text = "イメージタイプ"
		'
		'rdoML_GIF
		'
		Me.rdoML_GIF.Location = New System.Drawing.Point(336, 32)
		Me.rdoML_GIF.Name = "rdoML_GIF"
		Me.rdoML_GIF.Size = New System.Drawing.Size(48, 16)
		Me.rdoML_GIF.TabIndex = 4
		Me.rdoML_GIF.Text = "GIF"
		'
		'rdoML_JPG
		'
		Me.rdoML_JPG.Location = New System.Drawing.Point(288, 32)
		Me.rdoML_JPG.Name = "rdoML_JPG"
		Me.rdoML_JPG.Size = New System.Drawing.Size(48, 16)
		Me.rdoML_JPG.TabIndex = 3
		Me.rdoML_JPG.Text = "JPG"
		'
		'rdoML_BMP
		'
		Me.rdoML_BMP.Checked = True
		Me.rdoML_BMP.Location = New System.Drawing.Point(240, 32)
		Me.rdoML_BMP.Name = "rdoML_BMP"
		Me.rdoML_BMP.Size = New System.Drawing.Size(48, 16)
		Me.rdoML_BMP.TabIndex = 2
		Me.rdoML_BMP.TabStop = True
		Me.rdoML_BMP.Text = "BMP"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label12.Location = New System.Drawing.Point(16, 128)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(79, 15)
		Me.Label12.TabIndex = 49
		Me.Label12.Text = "定期実行設定"
		'
		'txtMlToAddress
		'
		Me.txtMlToAddress.Location = New System.Drawing.Point(24, 32)
		Me.txtMlToAddress.Name = "txtMlToAddress"
		Me.txtMlToAddress.Size = New System.Drawing.Size(192, 19)
		Me.txtMlToAddress.TabIndex = 1
		Me.txtMlToAddress.Text = "TextBox11"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Location = New System.Drawing.Point(16, 16)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(107, 15)
		Me.Label13.TabIndex = 47
		Me.Label13.Text = "送信先メールアドレス"
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.Label27.Location = New System.Drawing.Point(168, 172)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(42, 15)
		Me.Label27.TabIndex = 46
		Me.Label27.Text = "分間隔"
		'
		'txtMLNightDuration
		'
		Me.txtMLNightDuration.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.txtMLNightDuration.Location = New System.Drawing.Point(144, 168)
		Me.txtMLNightDuration.Name = "txtMLNightDuration"
		Me.txtMLNightDuration.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtMLNightDuration.Size = New System.Drawing.Size(24, 19)
		Me.txtMLNightDuration.TabIndex = 9
		Me.txtMLNightDuration.Text = "TextBox19"
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.Location = New System.Drawing.Point(168, 148)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(42, 15)
		Me.Label26.TabIndex = 44
		Me.Label26.Text = "分間隔"
		'
		'txtMLDayDuration
		'
		Me.txtMLDayDuration.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.txtMLDayDuration.Location = New System.Drawing.Point(144, 144)
		Me.txtMLDayDuration.MaxLength = 2
		Me.txtMLDayDuration.Name = "txtMLDayDuration"
		Me.txtMLDayDuration.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtMLDayDuration.Size = New System.Drawing.Size(24, 19)
		Me.txtMLDayDuration.TabIndex = 8
		Me.txtMLDayDuration.Text = "TextBox18"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(80, 172)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(17, 15)
		Me.Label4.TabIndex = 42
		Me.Label4.Text = "～"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(24, 172)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(29, 15)
		Me.Label5.TabIndex = 41
		Me.Label5.Text = "夜間"
		'
		'txtMLNightEnd
		'
		Me.txtMLNightEnd.Location = New System.Drawing.Point(96, 168)
		Me.txtMLNightEnd.Name = "txtMLNightEnd"
		Me.txtMLNightEnd.ReadOnly = True
		Me.txtMLNightEnd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtMLNightEnd.Size = New System.Drawing.Size(24, 19)
		Me.txtMLNightEnd.TabIndex = 40
		Me.txtMLNightEnd.TabStop = False
		Me.txtMLNightEnd.Text = "8"
		'
		'txtMLNightStart
		'
		Me.txtMLNightStart.Location = New System.Drawing.Point(56, 168)
		Me.txtMLNightStart.Name = "txtMLNightStart"
		Me.txtMLNightStart.ReadOnly = True
		Me.txtMLNightStart.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtMLNightStart.Size = New System.Drawing.Size(24, 19)
		Me.txtMLNightStart.TabIndex = 39
		Me.txtMLNightStart.TabStop = False
		Me.txtMLNightStart.Text = "18"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(80, 148)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(17, 15)
		Me.Label3.TabIndex = 38
		Me.Label3.Text = "～"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(24, 148)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(29, 15)
		Me.Label2.TabIndex = 37
		Me.Label2.Text = "日中"
		'
		'txtMLDayEnd
		'
		Me.txtMLDayEnd.Location = New System.Drawing.Point(96, 144)
		Me.txtMLDayEnd.Name = "txtMLDayEnd"
		Me.txtMLDayEnd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtMLDayEnd.Size = New System.Drawing.Size(24, 19)
		Me.txtMLDayEnd.TabIndex = 7
		Me.txtMLDayEnd.Text = "18"
		'
		'txtMLDayStart
		'
		Me.txtMLDayStart.Location = New System.Drawing.Point(56, 144)
		Me.txtMLDayStart.Name = "txtMLDayStart"
		Me.txtMLDayStart.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtMLDayStart.Size = New System.Drawing.Size(24, 19)
		Me.txtMLDayStart.TabIndex = 6
		Me.txtMLDayStart.Text = "8"
		'
		'tabFTPSend
		'
		Me.tabFTPSend.Controls.Add(Me.lblFTPKakucho)
		Me.tabFTPSend.Controls.Add(Me.Label47)
		Me.tabFTPSend.Controls.Add(Me.rdoFTP_GIF)
		Me.tabFTPSend.Controls.Add(Me.rdoFTP_JPG)
		Me.tabFTPSend.Controls.Add(Me.rdoFTP_BMP)
		Me.tabFTPSend.Controls.Add(Me.Label45)
		Me.tabFTPSend.Controls.Add(Me.Label46)
		Me.tabFTPSend.Controls.Add(Me.txtFTPDuration)
		Me.tabFTPSend.Controls.Add(Me.txtFTPFileName)
		Me.tabFTPSend.Controls.Add(Me.Label24)
		Me.tabFTPSend.Controls.Add(Me.txtFTPDirectory)
		Me.tabFTPSend.Controls.Add(Me.Label23)
		Me.tabFTPSend.Controls.Add(Me.txtFTPPwd)
		Me.tabFTPSend.Controls.Add(Me.txtFTPUser)
		Me.tabFTPSend.Controls.Add(Me.txtFTPserver)
		Me.tabFTPSend.Controls.Add(Me.Label11)
		Me.tabFTPSend.Controls.Add(Me.Label21)
		Me.tabFTPSend.Controls.Add(Me.Label22)
		Me.tabFTPSend.Location = New System.Drawing.Point(4, 21)
		Me.tabFTPSend.Name = "tabFTPSend"
		Me.tabFTPSend.Size = New System.Drawing.Size(402, 215)
		Me.tabFTPSend.TabIndex = 4
		Me.tabFTPSend.Text = "ＦＴＰ送信"
		'
		'lblFTPKakucho
		'
		Me.lblFTPKakucho.AutoSize = True
		Me.lblFTPKakucho.Location = New System.Drawing.Point(304, 116)
		Me.lblFTPKakucho.Name = "lblFTPKakucho"
		Me.lblFTPKakucho.Size = New System.Drawing.Size(28, 15)
		Me.lblFTPKakucho.TabIndex = 59
		Me.lblFTPKakucho.Text = ".bmp"
		'
		'Label47
		'
		Me.Label47.AutoSize = True
		Me.Label47.Location = New System.Drawing.Point(208, 56)
		Me.Label47.Name = "Label47"
		Me.Label47.Size = New System.Drawing.Size(69, 15)
		Me.Label47.TabIndex = 58
		Me.Label47.Text = "イメージタイプ"
		'
		'rdoFTP_GIF
		'
		Me.rdoFTP_GIF.Location = New System.Drawing.Point(312, 72)
		Me.rdoFTP_GIF.Name = "rdoFTP_GIF"
		Me.rdoFTP_GIF.Size = New System.Drawing.Size(48, 16)
		Me.rdoFTP_GIF.TabIndex = 8
		Me.rdoFTP_GIF.Text = "GIF"
		'
		'rdoFTP_JPG
		'
		Me.rdoFTP_JPG.Location = New System.Drawing.Point(264, 72)
		Me.rdoFTP_JPG.Name = "rdoFTP_JPG"
		Me.rdoFTP_JPG.Size = New System.Drawing.Size(48, 16)
		Me.rdoFTP_JPG.TabIndex = 7
		Me.rdoFTP_JPG.Text = "JPG"
		'
		'rdoFTP_BMP
		'
		Me.rdoFTP_BMP.Checked = True
		Me.rdoFTP_BMP.Location = New System.Drawing.Point(216, 72)
		Me.rdoFTP_BMP.Name = "rdoFTP_BMP"
		Me.rdoFTP_BMP.Size = New System.Drawing.Size(48, 16)
		Me.rdoFTP_BMP.TabIndex = 6
		Me.rdoFTP_BMP.TabStop = True
		Me.rdoFTP_BMP.Text = "BMP"
		'
		'Label45
		'
		Me.Label45.AutoSize = True
		Me.Label45.Location = New System.Drawing.Point(16, 164)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(54, 15)
		Me.Label45.TabIndex = 54
		Me.Label45.Text = "送信間隔"
		'
		'Label46
		'
		Me.Label46.AutoSize = True
		Me.Label46.Location = New System.Drawing.Point(104, 164)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(17, 15)
		Me.Label46.TabIndex = 53
		Me.Label46.Text = "分"
		'
		'txtFTPDuration
		'
		Me.txtFTPDuration.Location = New System.Drawing.Point(72, 160)
		Me.txtFTPDuration.Name = "txtFTPDuration"
		Me.txtFTPDuration.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtFTPDuration.Size = New System.Drawing.Size(32, 19)
		Me.txtFTPDuration.TabIndex = 4
		Me.txtFTPDuration.Text = "15"
		'
		'txtFTPFileName
		'
		Me.txtFTPFileName.Location = New System.Drawing.Point(216, 112)
		Me.txtFTPFileName.Name = "txtFTPFileName"
		Me.txtFTPFileName.Size = New System.Drawing.Size(88, 19)
		Me.txtFTPFileName.TabIndex = 9
		Me.txtFTPFileName.Text = "9"
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.Location = New System.Drawing.Point(208, 96)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(51, 15)
		Me.Label24.TabIndex = 42
		Me.Label24.Text = "ファイル名"
		'
		'txtFTPDirectory
		'
		Me.txtFTPDirectory.Location = New System.Drawing.Point(216, 32)
		Me.txtFTPDirectory.Name = "txtFTPDirectory"
		Me.txtFTPDirectory.Size = New System.Drawing.Size(160, 19)
		Me.txtFTPDirectory.TabIndex = 5
		Me.txtFTPDirectory.Text = "5"
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.Location = New System.Drawing.Point(208, 16)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(94, 15)
		Me.Label23.TabIndex = 40
		Me.Label23.Text = "アップロードフォルダ"
		'
		'txtFTPPwd
		'
		Me.txtFTPPwd.Location = New System.Drawing.Point(24, 112)
		Me.txtFTPPwd.Name = "txtFTPPwd"
		Me.txtFTPPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtFTPPwd.Size = New System.Drawing.Size(104, 19)
		Me.txtFTPPwd.TabIndex = 3
		Me.txtFTPPwd.Text = "TextBox6"
		'
		'txtFTPUser
		'
		Me.txtFTPUser.Location = New System.Drawing.Point(24, 72)
		Me.txtFTPUser.Name = "txtFTPUser"
		Me.txtFTPUser.Size = New System.Drawing.Size(104, 19)
		Me.txtFTPUser.TabIndex = 2
		Me.txtFTPUser.Text = "TextBox14"
		'
		'txtFTPserver
		'
		Me.txtFTPserver.Location = New System.Drawing.Point(24, 32)
		Me.txtFTPserver.Name = "txtFTPserver"
		Me.txtFTPserver.Size = New System.Drawing.Size(168, 19)
		Me.txtFTPserver.TabIndex = 1
		Me.txtFTPserver.Text = "TextBox15"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(16, 56)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(58, 15)
		Me.Label11.TabIndex = 35
		Me.Label11.Text = "ユーザーＩＤ"
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.Location = New System.Drawing.Point(16, 96)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(53, 15)
		Me.Label21.TabIndex = 34
		Me.Label21.Text = "パスワード"
		'
		'Label22
		'
		Me.Label22.AutoSize = True
		Me.Label22.Location = New System.Drawing.Point(16, 16)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(126, 15)
		Me.Label22.TabIndex = 33
		Me.Label22.Text = "ＦＴＰサーバー名(アドレス)"
		'
		'tabMonitor
		'
		Me.tabMonitor.Controls.Add(Me.cmdRecorder)
		Me.tabMonitor.Controls.Add(Me.cmdPlay)
		Me.tabMonitor.Controls.Add(Me.cmdBrowseMonWavFile)
		Me.tabMonitor.Controls.Add(Me.txtMonWavFile)
		Me.tabMonitor.Controls.Add(Me.ckSound)
		Me.tabMonitor.Controls.Add(Me.Label16)
		Me.tabMonitor.Controls.Add(Me.Label19)
		Me.tabMonitor.Controls.Add(Me.trcRGBKyoyouGosa)
		Me.tabMonitor.Controls.Add(Me.lblRGBGosa)
		Me.tabMonitor.Controls.Add(Me.Label14)
		Me.tabMonitor.Controls.Add(Me.Label10)
		Me.tabMonitor.Controls.Add(Me.rdoMonActSaveFl)
		Me.tabMonitor.Controls.Add(Me.rdoMonActMail)
		Me.tabMonitor.Controls.Add(Me.txtMonSleepTimeOut)
		Me.tabMonitor.Controls.Add(Me.Label20)
		Me.tabMonitor.Controls.Add(Me.Label41)
		Me.tabMonitor.Controls.Add(Me.Label40)
		Me.tabMonitor.Controls.Add(Me.lblMonSeido)
		Me.tabMonitor.Controls.Add(Me.Label18)
		Me.tabMonitor.Controls.Add(Me.trcMonSeido)
		Me.tabMonitor.Controls.Add(Me.Label17)
		Me.tabMonitor.Controls.Add(Me.txtMonDuration)
		Me.tabMonitor.Location = New System.Drawing.Point(4, 21)
		Me.tabMonitor.Name = "tabMonitor"
		Me.tabMonitor.Size = New System.Drawing.Size(402, 215)
		Me.tabMonitor.TabIndex = 3
		Me.tabMonitor.Text = "監視設定"
		'
		'cmdRecorder
		'
		Me.cmdRecorder.Location = New System.Drawing.Point(248, 168)
		Me.cmdRecorder.Name = "cmdRecorder"
		Me.cmdRecorder.Size = New System.Drawing.Size(96, 24)
		Me.cmdRecorder.TabIndex = 75
		Me.cmdRecorder.Text = "レコーダーの起動"
		'
		'cmdPlay
		'
		Me.cmdPlay.Location = New System.Drawing.Point(192, 168)
		Me.cmdPlay.Name = "cmdPlay"
		Me.cmdPlay.Size = New System.Drawing.Size(48, 23)
		Me.cmdPlay.TabIndex = 74
		Me.cmdPlay.Text = "再生"
		'
		'cmdBrowseMonWavFile
		'
		Me.cmdBrowseMonWavFile.Location = New System.Drawing.Point(352, 144)
		Me.cmdBrowseMonWavFile.Name = "cmdBrowseMonWavFile"
		Me.cmdBrowseMonWavFile.Size = New System.Drawing.Size(40, 23)
		Me.cmdBrowseMonWavFile.TabIndex = 73
		Me.cmdBrowseMonWavFile.Text = "参照"
		'
		'txtMonWavFile
		'
		Me.txtMonWavFile.Location = New System.Drawing.Point(192, 144)
		Me.txtMonWavFile.Name = "txtMonWavFile"
		Me.txtMonWavFile.Size = New System.Drawing.Size(152, 19)
		Me.txtMonWavFile.TabIndex = 72
		Me.txtMonWavFile.Text = "TextBox1"
		'
		'ckSound
		'
		Me.ckSound.Location = New System.Drawing.Point(192, 120)
		Me.ckSound.Name = "ckSound"
		Me.ckSound.Size = New System.Drawing.Size(168, 16)
		Me.ckSound.TabIndex = 71
		Me.ckSound.Text = "検知時にWavファイルを再生"
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.Location = New System.Drawing.Point(128, 152)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(17, 15)
		Me.Label16.TabIndex = 70
		Me.Label16.Text = "大"
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.Location = New System.Drawing.Point(24, 152)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(17, 15)
		Me.Label19.TabIndex = 69
		Me.Label19.Text = "小"
		'
		'trcRGBKyoyouGosa
		'
		Me.trcRGBKyoyouGosa.LargeChange = 2
		Me.trcRGBKyoyouGosa.Location = New System.Drawing.Point(32, 144)
		Me.trcRGBKyoyouGosa.Name = "trcRGBKyoyouGosa"
		Me.trcRGBKyoyouGosa.Size = New System.Drawing.Size(104, 45)
		Me.trcRGBKyoyouGosa.TabIndex = 3
		Me.trcRGBKyoyouGosa.Value = 5
		'
		'lblRGBGosa
		'
		Me.lblRGBGosa.AutoSize = True
		Me.lblRGBGosa.Location = New System.Drawing.Point(16, 128)
		Me.lblRGBGosa.Name = "lblRGBGosa"
		Me.lblRGBGosa.Size = New System.Drawing.Size(78, 15)
		Me.lblRGBGosa.TabIndex = 67
		Me.lblRGBGosa.Text = "RGB許容誤差"
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Location = New System.Drawing.Point(240, 84)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(17, 15)
		Me.Label14.TabIndex = 66
		Me.Label14.Text = "秒"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(192, 16)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(76, 15)
		Me.Label10.TabIndex = 65
		Me.Label10.Text = "検知時の動作"
		'
		'rdoMonActSaveFl
		'
		Me.rdoMonActSaveFl.Location = New System.Drawing.Point(200, 32)
		Me.rdoMonActSaveFl.Name = "rdoMonActSaveFl"
		Me.rdoMonActSaveFl.Size = New System.Drawing.Size(88, 16)
		Me.rdoMonActSaveFl.TabIndex = 4
		Me.rdoMonActSaveFl.Text = "ファイル保存"
		'
		'rdoMonActMail
		'
		Me.rdoMonActMail.Checked = True
		Me.rdoMonActMail.Location = New System.Drawing.Point(288, 32)
		Me.rdoMonActMail.Name = "rdoMonActMail"
		Me.rdoMonActMail.Size = New System.Drawing.Size(80, 16)
		Me.rdoMonActMail.TabIndex = 5
		Me.rdoMonActMail.TabStop = True
		Me.rdoMonActMail.Text = "メール送信"
		'
		'txtMonSleepTimeOut
		'
		Me.txtMonSleepTimeOut.Location = New System.Drawing.Point(200, 80)
		Me.txtMonSleepTimeOut.Name = "txtMonSleepTimeOut"
		Me.txtMonSleepTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtMonSleepTimeOut.Size = New System.Drawing.Size(32, 19)
		Me.txtMonSleepTimeOut.TabIndex = 6
		Me.txtMonSleepTimeOut.Text = "TextBox1"
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.Location = New System.Drawing.Point(192, 64)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(142, 15)
		Me.Label20.TabIndex = 61
		Me.Label20.Text = "検知後再開までの待ち時間"
		'
		'Label41
		'
		Me.Label41.AutoSize = True
		Me.Label41.Location = New System.Drawing.Point(128, 88)
		Me.Label41.Name = "Label41"
		Me.Label41.Size = New System.Drawing.Size(17, 15)
		Me.Label41.TabIndex = 60
		Me.Label41.Text = "低"
		'
		'Label40
		'
		Me.Label40.AutoSize = True
		Me.Label40.Location = New System.Drawing.Point(24, 88)
		Me.Label40.Name = "Label40"
		Me.Label40.Size = New System.Drawing.Size(17, 15)
		Me.Label40.TabIndex = 59
		Me.Label40.Text = "高"
		'
		'lblMonSeido
		'
		Me.lblMonSeido.AutoSize = True
		Me.lblMonSeido.Location = New System.Drawing.Point(16, 64)
		Me.lblMonSeido.Name = "lblMonSeido"
		Me.lblMonSeido.Size = New System.Drawing.Size(54, 15)
		Me.lblMonSeido.TabIndex = 49
		Me.lblMonSeido.Text = "検知感度"
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.Location = New System.Drawing.Point(16, 16)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(54, 15)
		Me.Label18.TabIndex = 48
		Me.Label18.Text = "監視間隔"
		'
		'trcMonSeido
		'
		Me.trcMonSeido.LargeChange = 10
		Me.trcMonSeido.Location = New System.Drawing.Point(32, 80)
		Me.trcMonSeido.Maximum = 99
		Me.trcMonSeido.Minimum = 1
		Me.trcMonSeido.Name = "trcMonSeido"
		Me.trcMonSeido.Size = New System.Drawing.Size(104, 45)
		Me.trcMonSeido.TabIndex = 2
		Me.trcMonSeido.TickFrequency = 10
		Me.trcMonSeido.Value = 5
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.Location = New System.Drawing.Point(64, 36)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(42, 15)
		Me.Label17.TabIndex = 46
		Me.Label17.Text = "秒間隔"
		'
		'txtMonDuration
		'
		Me.txtMonDuration.Location = New System.Drawing.Point(24, 32)
		Me.txtMonDuration.Name = "txtMonDuration"
		Me.txtMonDuration.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtMonDuration.Size = New System.Drawing.Size(32, 19)
		Me.txtMonDuration.TabIndex = 1
		Me.txtMonDuration.Text = "TextBox7"
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(320, 248)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(72, 24)
		Me.cmdCancel.TabIndex = 2
		Me.cmdCancel.Text = "キャンセル"
		'
		'cmdOK
		'
		Me.cmdOK.Location = New System.Drawing.Point(240, 248)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(72, 24)
		Me.cmdOK.TabIndex = 1
		Me.cmdOK.Text = "適用"
		'
		'picBefore
		'
		Me.picBefore.BackColor = System.Drawing.Color.DimGray
		Me.picBefore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picBefore.Location = New System.Drawing.Point(248, 312)
		Me.picBefore.Name = "picBefore"
		Me.picBefore.Size = New System.Drawing.Size(224, 184)
		Me.picBefore.TabIndex = 21
		Me.picBefore.TabStop = False
		'
		'picNow
		'
		Me.picNow.BackColor = System.Drawing.Color.DimGray
		Me.picNow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picNow.Location = New System.Drawing.Point(16, 312)
		Me.picNow.Name = "picNow"
		Me.picNow.Size = New System.Drawing.Size(224, 184)
		Me.picNow.TabIndex = 20
		Me.picNow.TabStop = False
		'
		'frmConf
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.ClientSize = New System.Drawing.Size(410, 280)
		Me.Controls.Add(Me.picBefore)
		Me.Controls.Add(Me.picNow)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.cmdOK)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmConf"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "設定"
		Me.TabControl1.ResumeLayout(False)
		Me.tabBasic.ResumeLayout(False)
		Me.tabMailServer.ResumeLayout(False)
		Me.tabSaveFile.ResumeLayout(False)
		Me.tabMailSend.ResumeLayout(False)
		Me.tabFTPSend.ResumeLayout(False)
		Me.tabMonitor.ResumeLayout(False)
		CType(Me.trcRGBKyoyouGosa, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.trcMonSeido, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
