''' <summary>
''' Runs the whole settings form through Main. It covers the defaults with no ini, Apply writing all
''' six tabs and the next start showing them again, Cancel, the Browse buttons with their dialogs
''' answered by Dialogs, and the play and recorder buttons. Controls are looked up by name, and
''' Shown turns check boxes, radio buttons and track bars into strings. That lets one dictionary
''' describe both what is entered and what must come back. After each RunMain, the ini on disk is
''' read back through IniValue.
''' </summary>
Public Class SettingsDialogTests
    ' Each test starts with no WebCamRemocon.ini.
    Public Sub New()
        ' Each test starts with no ini, so the defaults and the values written are its own.
        File.Delete(IniPath)
    End Sub

    ' What is typed on the six tabs, by control name.
    Private Shared ReadOnly Typed As New Dictionary(Of String, String) From {
        {"cmbCamDev", "Stand-in Camera 1"}, {"txtCmdDuration", "5"}, {"txtCmdPwd", "1234"}, {"ckAutoStart", "True"},
        {"txtAppKey", "NOT-THE-KEY"},
        {"txtPopServer", "pop.example"}, {"txtPopUserId", "cam"}, {"txtPopPassword", "pop=secret"},
        {"txtSMTPServer", "smtp.example"}, {"ckPopPreLogin", "True"}, {"txtFromAddress", "cam@example"},
        {"txtSaveFlPath", Path.GetTempPath()}, {"txtSaveFlDuration", "20"}, {"txtSaveFlSaveNissu", "7"},
        {"txtSaveFlPrefix", "CAM"}, {"rdoFILE_JPG", "True"},
        {"txtMlToAddress", "me@example"}, {"txtSubjectPrefix", "[Cam]"}, {"txtMLDayStart", "7"}, {"txtMLDayEnd", "19"},
        {"txtMLDayDuration", "20"}, {"txtMLNightDuration", "45"}, {"rdoML_GIF", "True"},
        {"txtFTPserver", "ftp.example"}, {"txtFTPUser", "up"}, {"txtFTPPwd", "ftp-secret"}, {"txtFTPDirectory", "/cam"},
        {"txtFTPFileName", "shot"}, {"txtFTPDuration", "12"}, {"rdoFTP_GIF", "True"},
        {"txtMonDuration", "9"}, {"txtMonSleepTimeOut", "120"}, {"trcMonSeido", "33"}, {"trcRGBKyoyouGosa", "4"},
        {"rdoMonActMail", "True"}, {"ckSound", "True"}, {"txtMonWavFile", "/tmp/alarm.wav"}}

    Private Shared Function Find(frm As frmConf, name As String) As Control
        ' The search goes into nested containers because the controls sit on tab pages. A name
        ' that is not found makes the (0) index throw.
        Return frm.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Shown(c As Control) As String
        ' CStr of a Boolean gives "True" or "False", matching the "True" entries in Typed.
        If TypeOf c Is CheckBox Then Return CStr(CType(c, CheckBox).Checked)
        If TypeOf c Is RadioButton Then Return CStr(CType(c, RadioButton).Checked)
        If TypeOf c Is TrackBar Then Return CStr(CType(c, TrackBar).Value)
        Return c.Text
    End Function

    Private Shared Function IniValue(name As String) As String
        ' Single throws if the key is missing or appears twice. Appending "=" stops a key from
        ' matching a longer key that begins with the same letters.
        Dim line = File.ReadAllLines(IniPath).Single(Function(l) l.StartsWith(name & "="))
        ' Everything after the key's first "=" is the value, so a value that contains "=" is kept
        ' whole.
        Return line.Substring(name.Length + 1)
    End Function

    <Fact>
    Public Sub Start_WithoutIni_ShowsDefaultsOnAllTabs()
        Dim seen As New List(Of String)
        RunMain(Sub(frm)
                    seen.AddRange(frm.cmbCamDev.Items.Cast(Of String)())
                    For Each name In {"txtCmdPwd", "txtFromAddress", "txtSaveFlPrefix", "rdoFILE_BMP", "txtMLDayStart",
                                      "txtMLNightStart", "txtFTPDirectory", "txtMonSleepTimeOut", "lblMonSeido", "lblRGBGosa"}
                        seen.Add(Shown(Find(frm, name)))
                    Next
                    frm.cmdCancel.PerformClick()
                End Sub)
        ' The camera list must hold exactly these two devices, ahead of the ten defaults. Among
        ' those defaults, BMP is selected and the labels show 20% and 2%.
        Assert.Equal({"Stand-in Camera 0", "Stand-in Camera 1", "9999", "WebCam@xxxx.xxxx.xx", "WC", "True", "8", "18", "/",
                      "300", "検知感度(画像相違20%で反応)", "RGB許容誤差(2%)"}, seen, StringComparer.Ordinal)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub Apply_WritesTheSixTabsToTheIni_AndTheNextStartShowsThem()
        RunMain(Sub(frm)
                    For Each entry In Typed
                        Dim c = Find(frm, entry.Key)
                        ' Every check box and radio button in Typed is set to Checked whatever its
                        ' entry says, which is why each of their entries is "True".
                        If TypeOf c Is CheckBox Then
                            CType(c, CheckBox).Checked = True
                        ElseIf TypeOf c Is RadioButton Then
                            CType(c, RadioButton).Checked = True
                        ElseIf TypeOf c Is TrackBar Then
                            CType(c, TrackBar).Value = CInt(entry.Value)
                        Else
                            c.Text = entry.Value
                        End If
                    Next
                    frm.cmdOK.PerformClick()
                End Sub)
        Assert.Equal("Stand-in Camera 1", IniValue("CameraDevice"))
        Assert.Equal("pop.example", IniValue("POPServer"))
        Assert.Equal("19", IniValue("MailDayEndTime"))
        ' None of the three secrets may be stored as typed. Fukugo must turn both stored passwords
        ' back into what was entered, while the application key is only checked not to be stored
        ' as typed.
        For Each secret In {"POPPassword", "FTPPassword", "ApplicationKey"}
            Assert.DoesNotContain(IniValue(secret), {"pop=secret", "ftp-secret", "NOT-THE-KEY"})
        Next
        Assert.Equal("pop=secret", Fukugo(IniValue("POPPassword")))
        Assert.Equal("ftp-secret", Fukugo(IniValue("FTPPassword")))

        Dim shownAgain As New List(Of String)
        ' The second start must show every entry of Typed again. Clicking OK rewrites the ini, and
        ' the camera device is still the one chosen.
        RunMain(Sub(frm)
                    For Each name In Typed.Keys
                        shownAgain.Add(Shown(Find(frm, name)))
                    Next
                    frm.cmdOK.PerformClick()
                End Sub)
        Assert.Equal(Typed.Values, shownAgain, StringComparer.Ordinal)
        ' SiyouSeigen is True after a start with this application key.
        Assert.True(SiyouSeigen)
        Assert.Equal("Stand-in Camera 1", IniValue("CameraDevice"))
    End Sub

    <Fact>
    Public Sub Cancel_ClosesWithTheSettingsUnchanged()
        Dim result As DialogResult
        RunMain(Sub(frm)
                    ' The edits are made but then cancelled. The ini found afterwards holds the
                    ' default password 9999 and an empty POP server, so neither edit was written.
                    frm.txtCmdPwd.Text = "1234"
                    frm.txtPopServer.Text = "pop.example"
                    frm.cmdCancel.PerformClick()
                    result = frm.DialogResult
                End Sub)
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Equal("9999", IniValue("CommandPassword"))
        Assert.Equal("", IniValue("POPServer"))
    End Sub

    <Fact>
    Public Sub Browse_PutsTheChosenFolderAndWavFileInTheirBoxes()
        ' A real folder and file are created because the chosen paths are compared with the boxes
        ' afterwards.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "RemoteCamBrowse")).FullName
        Dim wav = Path.Combine(folder, "alarm.wav")
        File.WriteAllText(wav, "RIFF")
        RunMain(Sub(frm)
                    frm.TabControl1.SelectedTab = frm.tabSaveFile
                    ' Presetting SelectedPath and FileName decides what each dialog returns, since
                    ' Dialogs only presses its accept button. Each tab is selected before its
                    ' Browse button is clicked.
                    frm.FolderBrowserDialog1.SelectedPath = folder
                    frm.cmdBrowseSaveFlPath.PerformClick()
                    frm.TabControl1.SelectedTab = frm.tabMonitor
                    frm.OpenFileDialog1.FileName = wav
                    frm.cmdBrowseMonWavFile.PerformClick()
                    Assert.Equal(folder, frm.txtSaveFlPath.Text)
                    Assert.Equal(wav, frm.txtMonWavFile.Text)
                    frm.cmdCancel.PerformClick()
                End Sub)
    End Sub

    <Fact>
    Public Sub Browse_Cancelled_KeepsTheFolder()
        RunMain(Sub(frm)
                    frm.TabControl1.SelectedTab = frm.tabSaveFile
                    frm.txtSaveFlPath.Text = "/kept"
                    frm.FolderBrowserDialog1.SelectedPath = Path.GetTempPath()
                    ' With AcceptDialogs False, Dialogs closes the folder dialog instead of
                    ' accepting it, and the box keeps "/kept".
                    AcceptDialogs = False
                    frm.cmdBrowseSaveFlPath.PerformClick()
                    Assert.Equal("/kept", frm.txtSaveFlPath.Text)
                    frm.cmdCancel.PerformClick()
                End Sub)
    End Sub

    <Fact>
    Public Sub PlayAndRecorder_RunWithoutAMessage()
        Dim wav = Path.Combine(Path.GetTempPath(), "RemoteCamPlay.wav")
        ' The file holds only a short header. Neither button may bring up a message box, because
        ' Dialogs would record it in Messages.
        File.WriteAllBytes(wav, Text.Encoding.ASCII.GetBytes("RIFF" & New String(ChrW(0), 4) & "WAVEfmt "))
        RunMain(Sub(frm)
                    frm.txtMonWavFile.Text = wav
                    frm.cmdPlay.PerformClick()
                    frm.cmdRecorder.PerformClick()
                    frm.cmdCancel.PerformClick()
                End Sub)
        Assert.Empty(Messages)
    End Sub
End Class
