' Fills a settings dialog from shared configuration values on load, checks entries as the user
' edits them, and writes the values back when OK is pressed. SetDialogField copies the shared
' values into the controls, then LoadDeviceList appends the capture driver names to the camera
' list. GetDialogField does the reverse and is called only from cmdOK_Click, just before the form
' closes. Numeric boxes are guarded twice: KeyPress handlers drop non-digit keys, and Validating
' handlers, mostly through InputNumCheck, rewrite out-of-range text, so GetDialogField's CInt
' calls usually see numbers. The day-hour boxes feed the night-hour boxes through TextChanged,
' keeping the night window the complement of the day window.
Option Strict Off
Option Explicit On

Partial Public Class frmConf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SetDialogField runs first, so the stored camera name is already in the combo box text.
    ''' LoadDeviceList then adds the driver names and sets that text again when one of them matches.
    ''' </summary>
    Private Sub frmConf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call SetDialogField()

        Call LoadDeviceList(CamDev)
    End Sub
    Private Sub SetDialogField()

        Me.cmbCamDev.Text = CamDev
        Me.txtCmdPwd.Text = CmdPwd

        Me.txtPopServer.Text = MLPopServer
        Me.txtSMTPServer.Text = MLSmtpServer
        Me.txtPopUserId.Text = MLUser
        Me.txtPopPassword.Text = MLPwd
        Me.txtSubjectPrefix.Text = MLSubjectPrefix
        Me.txtFromAddress.Text = MLFromAddress
        If MLPreLogin = True Then
            Me.ckPopPreLogin.Checked = True
        Else
            Me.ckPopPreLogin.Checked = False
        End If

        If ActActivate = True Then
            Me.ckActivate.Checked = True
        Else
            Me.ckActivate.Checked = False
        End If

        If AutoStart = True Then
            Me.ckAutoStart.Checked = True
        Else
            Me.ckAutoStart.Checked = False
        End If


        Me.txtCmdDuration.Text = CmdDuration

        Me.txtMonDuration.Text = MonDuration
        Me.txtMonSleepTimeOut.Text = MonSleepTimeOut
        ' A TrackBar throws when Value is set outside its Minimum..Maximum, so MonSeido must
        ' already lie in the designer's range. The assignment also fires trcMonSeido_ValueChanged,
        ' which writes the same label text that is set again below.
        Me.trcMonSeido.Value = MonSeido
        ' Any value other than "MAIL" selects the save-file button, and GetDialogField then stores
        ' "SAVEFL", so an unknown action type becomes "SAVEFL" once OK is pressed.
        If MonActionType = "MAIL" Then
            Me.rdoMonActMail.Checked = True
        Else
            Me.rdoMonActSaveFl.Checked = True
        End If

        Me.trcRGBKyoyouGosa.Value = RGBKyoyouGosa

        If MonPlayWav Then
            Me.ckSound.Checked = True
        Else
            Me.ckSound.Checked = False
        End If
        Me.txtMonWavFile.Text = MonWavFile


        ' The labels are set here as well because a TrackBar raises ValueChanged only when Value
        ' actually changes, so a stored value equal to the designer default would leave the label
        ' unset.
        Me.lblMonSeido.Text = "検知感度(画像相違" & MonSeido & "%で反応)"
        Me.lblRGBGosa.Text = "RGB許容誤差(" & RGBKyoyouGosa & "%)"

        Me.txtSaveFlPath.Text = SaveFlPath
        Me.txtSaveFlDuration.Text = SaveFlDuration
        Me.txtSaveFlSaveNissu.Text = SaveFlSaveNissu
        Me.txtSaveFlPrefix.Text = SaveFlPrefix
        ' If the stored type is none of the three, no button is checked here, and GetDialogField's
        ' three Ifs then leave SaveFlImageType as it was.
        Select Case SaveFlImageType
            Case "BMP"
                Me.rdoFILE_BMP.Checked = True
            Case "JPG"
                Me.rdoFILE_JPG.Checked = True
            Case "GIF"
                Me.rdoFILE_GIF.Checked = True
        End Select

        'FTP
        Me.txtFTPserver.Text = FTPServer
        Me.txtFTPUser.Text = FTPUser
        Me.txtFTPPwd.Text = FTPPwd
        Me.txtFTPDirectory.Text = FTPDirectory
        Me.txtFTPDuration.Text = FTPDuration
        Me.txtFTPFileName.Text = FTPFileName
        ' Checking an FTP button fires its CheckedChanged handler, which also sets the extension
        ' label to match.
        Select Case FTPImageType
            Case "BMP"
                Me.rdoFTP_BMP.Checked = True
            Case "JPG"
                Me.rdoFTP_JPG.Checked = True
            Case "GIF"
                Me.rdoFTP_GIF.Checked = True
        End Select

        'ML
        Me.txtMlToAddress.Text = MLToAddress
        ' Setting the day boxes fires their TextChanged handlers, which copy the same values into
        ' the night boxes. The two night assignments below give the same result: night starts when
        ' day ends and ends when day starts, so day 8–18 gives night 18–8.
        Me.txtMLDayStart.Text = MLDayStartTime
        Me.txtMLDayEnd.Text = MLDayEndTime
        Me.txtMLNightStart.Text = MLDayEndTime
        Me.txtMLNightEnd.Text = MLDayStartTime
        Me.txtMLDayDuration.Text = MLDayDuration
        Me.txtMLNightDuration.Text = MLNightDuration

        Select Case MLImageType
            Case "BMP"
                Me.rdoML_BMP.Checked = True
            Case "JPG"
                Me.rdoML_JPG.Checked = True
            Case "GIF"
                Me.rdoML_GIF.Checked = True
        End Select
        Me.txtAppKey.Text = AppKey
    End Sub
    ''' <summary>
    ''' Fields are assigned one by one with no rollback. If a CInt call throws on an empty or
    ''' non-numeric box, every value assigned before it has already changed, and the exception
    ''' leaves cmdOK_Click before Close runs.
    ''' </summary>
    Private Sub GetDialogField()
        CamDev = Me.cmbCamDev.Text
        CmdPwd = Me.txtCmdPwd.Text

        MLPopServer = Me.txtPopServer.Text
        MLSmtpServer = Me.txtSMTPServer.Text
        MLUser = Me.txtPopUserId.Text
        MLPwd = Me.txtPopPassword.Text
        MLSubjectPrefix = Me.txtSubjectPrefix.Text
        MLFromAddress = Me.txtFromAddress.Text
        If Me.ckPopPreLogin.Checked Then
            MLPreLogin = True
        Else
            MLPreLogin = False
        End If

        CmdDuration = CInt(Me.txtCmdDuration.Text)

        MonDuration = CInt(Me.txtMonDuration.Text)
        MonSleepTimeOut = CInt(Me.txtMonSleepTimeOut.Text)

        MonSeido = Me.trcMonSeido.Value
        RGBKyoyouGosa = Me.trcRGBKyoyouGosa.Value

        If Me.rdoMonActMail.Checked Then
            MonActionType = "MAIL"
        Else
            MonActionType = "SAVEFL"
        End If

        If Me.ckActivate.Checked Then
            ActActivate = True
        Else
            ActActivate = False
        End If

        If Me.ckAutoStart.Checked Then
            AutoStart = True
        Else
            AutoStart = False
        End If

        If Me.ckSound.Checked Then
            MonPlayWav = True
        Else
            MonPlayWav = False
        End If

        MonWavFile = Me.txtMonWavFile.Text

        SaveFlPath = Me.txtSaveFlPath.Text
        SaveFlDuration = CInt(Me.txtSaveFlDuration.Text)
        SaveFlSaveNissu = CInt(Me.txtSaveFlSaveNissu.Text)
        ' The prefix is stored trimmed, matching the blank check in txtSaveFlPrefix_Validated.
        SaveFlPrefix = Trim(Me.txtSaveFlPrefix.Text)

        If Me.rdoFILE_BMP.Checked Then
            SaveFlImageType = "BMP"
        End If
        If Me.rdoFILE_JPG.Checked Then
            SaveFlImageType = "JPG"
        End If
        If Me.rdoFILE_GIF.Checked Then
            SaveFlImageType = "GIF"
        End If

        FTPServer = Me.txtFTPserver.Text
        FTPUser = Me.txtFTPUser.Text
        FTPPwd = Me.txtFTPPwd.Text
        FTPDirectory = Me.txtFTPDirectory.Text
        FTPDuration = CInt(Me.txtFTPDuration.Text)
        FTPFileName = Me.txtFTPFileName.Text

        If Me.rdoFTP_BMP.Checked Then
            FTPImageType = "BMP"
        End If
        If Me.rdoFTP_JPG.Checked Then
            FTPImageType = "JPG"
        End If
        If Me.rdoFTP_GIF.Checked Then
            FTPImageType = "GIF"
        End If

        MLToAddress = Me.txtMlToAddress.Text
        ' The night boxes are read after the day boxes into the same two fields, so their text
        ' decides the stored hours. The TextChanged handlers normally keep both pairs equal.
        MLDayStartTime = CInt(Me.txtMLDayStart.Text)
        MLDayEndTime = CInt(Me.txtMLDayEnd.Text)
        MLDayEndTime = CInt(Me.txtMLNightStart.Text)
        MLDayStartTime = CInt(Me.txtMLNightEnd.Text)
        MLDayDuration = CInt(Me.txtMLDayDuration.Text)
        MLNightDuration = CInt(Me.txtMLNightDuration.Text)

        If Me.rdoML_BMP.Checked Then
            MLImageType = "BMP"
        End If
        If Me.rdoML_JPG.Checked Then
            MLImageType = "JPG"
        End If
        If Me.rdoML_GIF.Checked Then
            MLImageType = "GIF"
        End If
        AppKey = Me.txtAppKey.Text
    End Sub
    ''' <summary>
    ''' Asks the capture driver API for the description at index 0, 1, 2 and so on until it returns
    ''' False, adding each name to the combo box. The parameter shadows the shared CamDev of the
    ''' same name. Any exception ends the scan silently, keeping the names added so far.
    ''' </summary>
    Private Sub LoadDeviceList(ByVal CamDev As String)
        Dim Cnt As Integer
        Dim ret As Boolean
        'VFWでキャプチャー可能なデバイスを列挙する
        Dim strName As String
        Dim strVer As String
        Try

            'バッファの確保
            strName = Space(100)
            strVer = Space(100)

            'WebCam名称をコンボボックスに追加
            Cnt = 0
            Do
                ret = capGetDriverDescriptionA(CShort(Cnt), strName, 100, strVer, 100)

                If ret = True Then
                    ' The driver writes a NUL-terminated name into the padded buffer, so the text
                    ' before the first NUL, trimmed, is both listed and compared with the stored name.
                    Dim strDevName As String = Split(strName, vbNullChar)(0).Trim
                    Me.cmbCamDev.Items.Add(strDevName)
                    If CamDev = strDevName Then
                        Me.cmbCamDev.Text = CamDev
                    End If
                End If
                ' Loop While tests ret after the increment, so the first index with no driver ends
                ' the loop and is never listed.
                Cnt += 1
            Loop While ret = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tabFTPSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabFTPSend.Click

    End Sub

    Private Sub tabMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMonitor.Click

    End Sub

    ''' <summary>
    ''' GetDialogField is called only here in this form, so the controls are written back only when
    ''' OK is clicked.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Call GetDialogField()

        'フォームをUnload
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each FTP type button updates the extension label only when it becomes checked. The
    ''' CheckedChanged raised on the button being unchecked does nothing.
    ''' </summary>
    Private Sub rdoFTP_BMP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFTP_BMP.CheckedChanged
        If Me.rdoFTP_BMP.Checked Then
            Me.lblFTPKakucho.Text = ".bmp"
        End If
    End Sub

    Private Sub rdoFTP_JPG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFTP_JPG.CheckedChanged
        If Me.rdoFTP_JPG.Checked Then
            Me.lblFTPKakucho.Text = ".jpg"
        End If
    End Sub

    Private Sub rdoFTP_GIF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFTP_GIF.CheckedChanged
        If Me.rdoFTP_GIF.Checked Then
            Me.lblFTPKakucho.Text = ".gif"
        End If
    End Sub


    Private Sub tabSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabSaveFile.Click

    End Sub

    ''' <summary>
    ''' Copies the day start into the night end on every keystroke, before validation has run. The
    ''' night box may briefly hold out-of-range text until the day-start Validating handler corrects
    ''' the day box, which fires this handler again.
    ''' </summary>
    Private Sub txtMLDayStart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMLDayStart.TextChanged

        Me.txtMLNightEnd.Text = Me.txtMLDayStart.Text
    End Sub

    Private Sub txtMLDayEnd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMLDayEnd.TextChanged

        Me.txtMLNightStart.Text = Me.txtMLDayEnd.Text
    End Sub

    Private Sub txtSaveFlPrefix_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSaveFlPrefix.TextChanged

    End Sub

    ''' <summary>
    ''' Validated cannot cancel, so a blank or all-space prefix only produces a warning and focus
    ''' still moves on.
    ''' </summary>
    Private Sub txtSaveFlPrefix_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSaveFlPrefix.Validated

        If Trim(Me.txtSaveFlPrefix.Text).Length = 0 Then
            MsgBox("プレフィックス文字は必ず指定してください。", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' The box changes only on OK; cancelling the folder dialog keeps the current path.
    ''' </summary>
    Private Sub cmdBrowseSaveFlPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSaveFlPath.Click

        Dim RST As DialogResult
        RST = Me.FolderBrowserDialog1.ShowDialog()

        If RST = Windows.Forms.DialogResult.OK Then
            Me.txtSaveFlPath.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Non-numeric text becomes 0, which the message describes as no periodic run. Only values
    ''' above 60 are pulled back to 60: 90 becomes 60 while 0 stays.
    ''' </summary>
    Private Sub txtMLDayDuration_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMLDayDuration.Validating

        If Not IsNumeric(Me.txtMLDayDuration.Text) Then Me.txtMLDayDuration.Text = "0"
        If CInt(Me.txtMLDayDuration.Text) > 60 Then
            Dim MSG As Object
            MSG = "設定範囲は1分以上60分以内です。" & vbCrLf
            MSG = MSG & "0を指定すると定期実行はいたしません。"
            Me.txtMLDayDuration.Text = "60"
            MsgBox(MSG, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub txtMLNightDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMLNightDuration.TextChanged

    End Sub

    Private Sub txtMLNightDuration_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMLNightDuration.Validating

        If Not IsNumeric(Me.txtMLNightDuration.Text) Then Me.txtMLNightDuration.Text = "0"
        If CInt(Me.txtMLNightDuration.Text) > 60 Then
            Dim MSG As Object
            MSG = "設定範囲は1分以上60分以内です。" & vbCrLf
            MSG = MSG & "0を指定すると定期実行はいたしません。"
            MsgBox(MSG, MsgBoxStyle.Exclamation)
            Me.txtMLNightDuration.Text = "60"
        End If
    End Sub

    Private Sub txtMLDayDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMLDayDuration.TextChanged

    End Sub


    Private Sub txtMLDayDuration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMLDayDuration.KeyPress

        ' Only characters Char.IsNumber accepts, and Backspace, reach the box from the keyboard;
        ' pasted text is not filtered here, which is why Validating still parses the value.
        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub txtMLNightDuration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMLNightDuration.KeyPress

        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub txtMLDayStart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMLDayStart.KeyPress

        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub txtMLDayEnd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMLDayEnd.KeyPress

        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub txtFTPDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTPDuration.TextChanged

    End Sub

    Private Sub txtFTPDuration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFTPDuration.KeyPress

        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub txtSaveFlDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSaveFlDuration.TextChanged

    End Sub

    Private Sub txtSaveFlDuration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSaveFlDuration.KeyPress

        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub txtSaveFlSaveNissu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSaveFlSaveNissu.KeyPress

        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Range 0–365 with a custom message. Because InputNumCheck falls back to its minimum, an entry
    ''' of 400 becomes 0, not 365.
    ''' </summary>
    Private Sub txtSaveFlSaveNissu_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSaveFlSaveNissu.Validating

        txtSaveFlSaveNissu.Text = InputNumCheck(txtSaveFlSaveNissu.Text, 0, 365, "", "保存日数に指定できるのは1日から365日間です。0を指定すると削除は行いません。")
    End Sub

    Private Sub txtSaveFlDuration_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSaveFlDuration.Validating

        ' An out-of-range value such as 0 or 75 becomes 1, the minimum, after a range message
        ' built from the field name.
        txtSaveFlDuration.Text = InputNumCheck(txtSaveFlDuration.Text, 1, 60, "保存間隔", "")
    End Sub

    Private Sub txtFTPDuration_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFTPDuration.Validating

        txtFTPDuration.Text = InputNumCheck(txtFTPDuration.Text, 1, 60, "送信間隔", "")
    End Sub

    ''' <summary>
    ''' Clamps the start hour to 0–23, then forces it below the end hour: with end 10 and start 12,
    ''' the start becomes 9. It reads txtMLDayEnd through CInt, so it relies on that box already
    ''' holding a number.
    ''' </summary>
    Private Sub txtMLDayStart_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMLDayStart.Validating
        Dim MSG As Object
        MSG = "設定範囲は0時から23時までです。" & vbCrLf
        If Not IsNumeric(Me.txtMLDayStart.Text) Then Me.txtMLDayStart.Text = "0"
        If CInt(Me.txtMLDayStart.Text) < 0 Then
            MsgBox(MSG, MsgBoxStyle.Exclamation)
            Me.txtMLDayStart.Text = "0"
        ElseIf CInt(Me.txtMLDayStart.Text) > 23 Then
            MsgBox(MSG, MsgBoxStyle.Exclamation)
            Me.txtMLDayStart.Text = "23"
        End If

        If CInt(Me.txtMLDayStart.Text) >= CInt(Me.txtMLDayEnd.Text) Then

            MSG = "終了時刻以上の時間は指定できません。"
            MsgBox(MSG, MsgBoxStyle.Exclamation)
            Me.txtMLDayStart.Text = CStr(CInt(Me.txtMLDayEnd.Text) - 1)

        End If

        ' A day running from 0 to 24 covers the whole day and leaves no night window, so the night
        ' interval is zeroed and locked. Any other pair unlocks it.
        If (CInt(Me.txtMLDayStart.Text) = 0) And (CInt(Me.txtMLDayEnd.Text) = 24) Then
            Me.txtMLNightDuration.Text = "0"
            Me.txtMLNightDuration.ReadOnly = True
            Me.txtMLNightDuration.TabStop = False
        Else
            Me.txtMLNightDuration.ReadOnly = False
            Me.txtMLNightDuration.TabStop = True
        End If
    End Sub

    ''' <summary>
    ''' The end hour is clamped to 1–24, one above the start hour's range, so start &lt; end can
    ''' always hold. With start 8 and end 5, the end becomes 9.
    ''' </summary>
    Private Sub txtMLDayEnd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMLDayEnd.Validating
        Dim MSG As Object
        MSG = "設定範囲は0時から23時までです。" & vbCrLf
        If Not IsNumeric(Me.txtMLDayEnd.Text) Then Me.txtMLDayEnd.Text = "0"
        If CInt(Me.txtMLDayEnd.Text) < 1 Then
            MsgBox(MSG, MsgBoxStyle.Exclamation)
            Me.txtMLDayEnd.Text = "1"
        ElseIf CInt(Me.txtMLDayEnd.Text) > 24 Then
            MsgBox(MSG, MsgBoxStyle.Exclamation)
            Me.txtMLDayEnd.Text = "24"
        End If

        If CInt(Me.txtMLDayStart.Text) >= CInt(Me.txtMLDayEnd.Text) Then

            MSG = "開始時刻以下の時間は指定できません。"
            MsgBox(MSG, MsgBoxStyle.Exclamation)
            Me.txtMLDayEnd.Text = CStr(CInt(Me.txtMLDayStart.Text) + 1)

        End If

        If (CInt(Me.txtMLDayStart.Text) = 0) And (CInt(Me.txtMLDayEnd.Text) = 24) Then
            Me.txtMLNightDuration.Text = "0"
            Me.txtMLNightDuration.ReadOnly = True
            Me.txtMLNightDuration.TabStop = False
        Else
            Me.txtMLNightDuration.ReadOnly = False
            Me.txtMLNightDuration.TabStop = True
        End If
    End Sub

    ''' <summary>
    ''' The outcome depends only on PathCheck. On False a message is shown, and the text is kept
    ''' either way.
    ''' </summary>
    Private Sub txtSaveFlPath_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSaveFlPath.Validated
        Dim MSG As Object
        If PathCheck(Me.txtSaveFlPath.Text) = False Then
            MSG = "指定したフォルダは存在しません。" & vbCrLf
            MSG = MSG & "実在するフォルダを指定してください。"
            MsgBox(MSG, MsgBoxStyle.Exclamation)

        End If
    End Sub

    ''' <summary>
    ''' Keeps the label in step with the slider while it moves.
    ''' </summary>
    Private Sub trcMonSeido_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trcMonSeido.ValueChanged

        Me.lblMonSeido.Text = "検知感度(画像相違" & Me.trcMonSeido.Value & "%で反応)"
    End Sub

    Private Sub txtCmdDuration_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCmdDuration.Validating

        Me.txtCmdDuration.Text = InputNumCheck(txtCmdDuration.Text, 1, 60, "コマンド受信間隔", "")
    End Sub
    ''' <summary>
    ''' Converts iValue with CInt and returns it if it lies within iMin..iMax inclusive. Otherwise,
    ''' or when CInt throws on text such as "" or "abc", it warns and returns iMin, never clamping
    ''' to iMax. An empty MSG is replaced by a message naming FieldName and both bounds. With no As
    ''' clause the result is an Object holding an Integer, converted to the Text string implicitly
    ''' under Option Strict Off.
    ''' </summary>
    Private Function InputNumCheck(ByVal iValue As String, ByVal iMin As Integer, ByVal iMax As Integer, ByVal FieldName As String, ByVal MSG As String)

        Dim WKCnt As Integer
        If MSG = "" Then
            MSG = FieldName & "の設定範囲は" & iMin & "～" & iMax & "までです。"
        End If
        Try

            WKCnt = CInt(iValue)
            If WKCnt < iMin Or WKCnt > iMax Then
                WKCnt = iMin
                MsgBox(MSG, MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            WKCnt = iMin
            MsgBox(MSG, MsgBoxStyle.Exclamation)
        End Try
        InputNumCheck = WKCnt
    End Function

    Private Sub txtMonDuration_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMonDuration.Validating

        ' Range 1–300; an entry of 500 becomes 1.
        Me.txtMonDuration.Text = InputNumCheck(txtMonDuration.Text, 1, 300, "監視間隔", "")
    End Sub

    Private Sub txtMonSleepTimeOut_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMonSleepTimeOut.Validating

        ' Range 1–3600; out-of-range or unparsable text becomes 1.
        Me.txtMonSleepTimeOut.Text = InputNumCheck(txtMonSleepTimeOut.Text, 1, 3600, "検知後再開までの待ち時間", "")
    End Sub

    Private Sub txtMonSleepTimeOut_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMonSleepTimeOut.KeyPress

        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub txtMonDuration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMonDuration.KeyPress

        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub txtCmdDuration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCmdDuration.KeyPress
        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub trcMonSeido_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trcMonSeido.Scroll

    End Sub

    Private Sub trcRGBKyoyouGosa_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trcRGBKyoyouGosa.Scroll

    End Sub

    Private Sub trcRGBKyoyouGosa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trcRGBKyoyouGosa.ValueChanged
        Me.lblRGBGosa.Text = "RGB許容誤差(" & Me.trcRGBKyoyouGosa.Value & "%)"
    End Sub

    Private Sub txtMonDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonDuration.TextChanged

    End Sub

    Private Sub txtCmdPwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCmdPwd.TextChanged

    End Sub

    ''' <summary>
    ''' This digits-only filter and the four-character length check in Validating together limit the
    ''' command password to four number characters. Char.IsNumber also accepts non-ASCII number
    ''' characters such as full-width digits.
    ''' </summary>
    Private Sub txtCmdPwd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCmdPwd.KeyPress
        If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub txtCmdPwd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCmdPwd.Validating
        ' e.Cancel is left unset, so the warning and the Focus call are the only response to a
        ' wrong length. An empty box triggers it as well.
        If Me.txtCmdPwd.Text.Length <> 4 Then
            Dim MSG As String
            MSG = "コマンドパスワードは数字４桁で指定してください。"
            MsgBox(MSG, MsgBoxStyle.Exclamation, AppTitle)
            Me.txtCmdPwd.Focus()
        End If
    End Sub

    Private Sub cmdBrowseMonWavFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseMonWavFile.Click
        Dim RST As DialogResult
        ' The filter limits the dialog to .wav files, and the text box changes only when OK is
        ' chosen.
        Me.OpenFileDialog1.Filter = "*.wav|*.wav"

        RST = Me.OpenFileDialog1.ShowDialog()

        If RST = Windows.Forms.DialogResult.OK Then
            Me.txtMonWavFile.Text = Me.OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlay.Click
        ' Any failure while playing, thrown or returned as 0, is reported as a missing WAV file.
        Try
            ' SND_ASYNC makes PlaySound return without waiting for the sound to finish, so the
            ' click handler does not block during playback.
            If PlaySound(Me.txtMonWavFile.Text, 0, SND_ASYNC) = 0 Then Throw New ApplicationException("PlaySound failed")
        Catch
            Dim MSG As String
            MSG = "Wavファイルを指定してください"
            MsgBox(MSG, MsgBoxStyle.Exclamation, AppTitle)
        End Try
    End Sub

    Private Sub cmdRecorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecorder.Click
        ' Shell starts the program in a normal, focused window and returns without waiting for it
        ' to exit.
        Call Shell("sndrec32.exe", AppWinStyle.NormalFocus)
    End Sub
End Class
