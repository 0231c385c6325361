Imports System.Reflection

''' <summary>
''' Drives the settings form through RunMain and checks each field's input rule: which keys the
''' number boxes take, what a box is reset to when it is left out of range, how the day and night
''' hours follow each other, the clamping of mail intervals, the four-digit password, the warnings
''' for the save folder and prefix, and the track bar labels. Each test works inside the lambda
''' given to RunMain and ends by clicking cmdCancel, which closes the form as RunMain requires.
''' Values are copied into locals while the form is still open. Afterwards they are compared,
''' together with the message texts that Dialogs recorded in the order they were shown.
''' </summary>
Public Class FieldRuleTests
    ' Each test starts with no WebCamRemocon.ini.
    Public Sub New()
        ' Deleting the ini makes LoadConfig fall back to its defaults, so expected values such as
        ' the 8 to 18 day hours do not depend on what an earlier test applied.
        File.Delete(IniPath)
    End Sub

    ''' <summary>
    ''' Calls the protected OnKeyPress through reflection, so the box's KeyPress handlers run on a
    ''' made-up event with no real keystroke. A handler refuses a key by setting Handled, and that
    ''' flag is what is returned.
    ''' </summary>
    Private Shared Function KeyRefused(box As TextBox, key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {e})
        Return e.Handled
    End Function

    <Fact>
    Public Sub NumberBoxes_TakeDigitsOnly()
        RunMain(Sub(frm)
                    ' Each of these eleven boxes must accept a digit and Backspace and must refuse
                    ' a letter. The box name is passed as the assertion message, so a failure
                    ' names the box.
                    For Each box In {frm.txtCmdDuration, frm.txtCmdPwd, frm.txtSaveFlDuration, frm.txtSaveFlSaveNissu,
                                     frm.txtMLDayStart, frm.txtMLDayEnd, frm.txtMLDayDuration, frm.txtMLNightDuration,
                                     frm.txtFTPDuration, frm.txtMonDuration, frm.txtMonSleepTimeOut}
                        Assert.False(KeyRefused(box, "7"c), box.Name)
                        Assert.True(KeyRefused(box, "a"c), box.Name)
                        Assert.False(KeyRefused(box, ControlChars.Back), box.Name)
                    Next
                    ' A free-text box is the contrast: it takes a letter.
                    Assert.False(KeyRefused(frm.txtPopServer, "a"c))
                    frm.cmdCancel.PerformClick()
                End Sub)
    End Sub

    <Fact>
    Public Sub NumberBoxes_ResetToTheirMinimumOutsideTheirRange()
        Dim shown As New List(Of String)
        RunMain(Sub(frm)
                    ' Each value lies just outside its box's range (0 is one below the FTP
                    ' interval). The expected list shows the first five boxes reset to "1" and the
                    ' keep-days box reset to "0".
                    For Each check In {Tuple.Create(frm.txtCmdDuration, "61"), Tuple.Create(frm.txtSaveFlDuration, "61"),
                                       Tuple.Create(frm.txtFTPDuration, "0"), Tuple.Create(frm.txtMonDuration, "301"),
                                       Tuple.Create(frm.txtMonSleepTimeOut, "3601"), Tuple.Create(frm.txtSaveFlSaveNissu, "366")}
                        Leave(check.Item1, check.Item2)
                        shown.Add(check.Item1.Text)
                    Next
                    ' Emptying the keep-days box also brings up its range message and leaves "0".
                    Leave(frm.txtSaveFlSaveNissu, "")
                    shown.Add(frm.txtSaveFlSaveNissu.Text)
                    ' 3600 and 0 are inside their ranges, so both are kept and neither adds a
                    ' message. Only seven messages are expected in all.
                    Leave(frm.txtMonSleepTimeOut, "3600")
                    Leave(frm.txtSaveFlSaveNissu, "0")
                    shown.Add(frm.txtMonSleepTimeOut.Text & "," & frm.txtSaveFlSaveNissu.Text)
                    frm.cmdCancel.PerformClick()
                End Sub)
        Assert.Equal({"1", "1", "1", "1", "1", "0", "0", "3600,0"}, shown, StringComparer.Ordinal)
        Dim nissu = "保存日数に指定できるのは1日から365日間です。0を指定すると削除は行いません。"
        Assert.Equal({"コマンド受信間隔の設定範囲は1～60までです。", "保存間隔の設定範囲は1～60までです。",
                      "送信間隔の設定範囲は1～60までです。", "監視間隔の設定範囲は1～300までです。",
                      "検知後再開までの待ち時間の設定範囲は1～3600までです。", nissu, nissu}, Messages, StringComparer.Ordinal)
    End Sub

    <Fact>
    Public Sub DayHours_StayInOrder_AndTheNightBoxesFollowThem()
        Dim shown As New List(Of String)
        RunMain(Sub(frm)
                    ' Records both pairs as one string, such as "17-18 night 18-17". In every
                    ' snapshot the night starts at the day's end and ends at the day's start.
                    Dim showHours = Sub() shown.Add(frm.txtMLDayStart.Text & "-" & frm.txtMLDayEnd.Text & " night " & frm.txtMLNightStart.Text & "-" & frm.txtMLNightEnd.Text)
                    ' A start of 19 is not before the default end of 18, so the start falls to 17,
                    ' one below the end, and the night follows as 18-17.
                    Leave(frm.txtMLDayStart, "19")
                    showHours()
                    ' An end of 25 is out of range and an end of 3 is before the start. After
                    ' both, the end is still 18, as the second snapshot shows.
                    Leave(frm.txtMLDayEnd, "25")
                    Leave(frm.txtMLDayEnd, "3")
                    showHours()
                    ' Clearing both boxes leaves the day at 0-18 and the night at 18-0.
                    Leave(frm.txtMLDayEnd, "")
                    Leave(frm.txtMLDayStart, "")
                    showHours()
                    frm.cmdCancel.PerformClick()
                End Sub)
        Assert.Equal({"17-18 night 18-17", "17-18 night 18-17", "0-18 night 18-0"}, shown, StringComparer.Ordinal)
        ' The range message carries its own trailing CRLF, so the expected text appends vbCrLf.
        Dim range = "設定範囲は0時から23時までです。" & vbCrLf, notAfterStart = "開始時刻以下の時間は指定できません。"
        Assert.Equal({"終了時刻以上の時間は指定できません。", range, notAfterStart, range, notAfterStart}, Messages, StringComparer.Ordinal)
    End Sub

    <Fact>
    Public Sub WholeDay_LocksTheNightInterval_UntilTheDayIsShorter()
        RunMain(Sub(frm)
                    ' The end is set before the start. Together they make the day cover every
                    ' hour, so the night interval becomes "0" and is locked against both editing
                    ' and tabbing. Shortening the day to 20 unlocks it, and none of these steps
                    ' shows a message.
                    Leave(frm.txtMLDayEnd, "24")
                    Leave(frm.txtMLDayStart, "0")
                    Assert.Equal("0", frm.txtMLNightDuration.Text)
                    Assert.True(frm.txtMLNightDuration.ReadOnly)
                    Assert.False(frm.txtMLNightDuration.TabStop)
                    Leave(frm.txtMLDayEnd, "20")
                    Assert.False(frm.txtMLNightDuration.ReadOnly)
                    Assert.True(frm.txtMLNightDuration.TabStop)
                    frm.cmdCancel.PerformClick()
                End Sub)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub MailIntervals_AreClampedToSixtyMinutes()
        RunMain(Sub(frm)
                    ' Unlike the number boxes, which fall to their minimum, 61 here is clamped
                    ' down to 60 with one message per box. A value of 0, or an empty box, is kept
                    ' as 0 with no message, since only two messages are expected.
                    Leave(frm.txtMLDayDuration, "61")
                    Leave(frm.txtMLNightDuration, "61")
                    Assert.Equal("60,60", frm.txtMLDayDuration.Text & "," & frm.txtMLNightDuration.Text)
                    Leave(frm.txtMLDayDuration, "0")
                    Assert.Equal("0", frm.txtMLDayDuration.Text)
                    Leave(frm.txtMLDayDuration, "")
                    Leave(frm.txtMLNightDuration, "")
                    Assert.Equal("0,0", frm.txtMLDayDuration.Text & "," & frm.txtMLNightDuration.Text)
                    frm.cmdCancel.PerformClick()
                End Sub)
        Dim clamp = "設定範囲は1分以上60分以内です。" & vbCrLf & "0を指定すると定期実行はいたしません。"
        Assert.Equal({clamp, clamp}, Messages, StringComparer.Ordinal)
    End Sub

    <Fact>
    Public Sub CommandPassword_MustHaveFourDigits()
        Dim focused As Boolean
        RunMain(Sub(frm)
                    ' "1234" passes silently. "123" shows the message and keeps the focus in the
                    ' password box, which is read before the form closes.
                    Leave(frm.txtCmdPwd, "1234")
                    Leave(frm.txtCmdPwd, "123")
                    focused = frm.ActiveControl Is frm.txtCmdPwd
                    frm.cmdCancel.PerformClick()
                End Sub)
        Assert.Equal({"コマンドパスワードは数字４桁で指定してください。"}, Messages, StringComparer.Ordinal)
        Assert.True(focused)
    End Sub

    <Fact>
    Public Sub BlankPrefixAndMissingFolder_AreWarnedOfButKept()
        Dim kept As String = Nothing
        RunMain(Sub(frm)
                    ' The temp folder exists, so it passes silently. A blank prefix and then a
                    ' missing folder each bring up a warning, yet the missing path stays in the
                    ' box.
                    Leave(frm.txtSaveFlPath, Path.GetTempPath())
                    Leave(frm.txtSaveFlPrefix, " ")
                    Leave(frm.txtSaveFlPath, "/no/such/folder")
                    kept = frm.txtSaveFlPath.Text
                    frm.cmdCancel.PerformClick()
                End Sub)
        Assert.Equal("/no/such/folder", kept)
        Assert.Equal({"プレフィックス文字は必ず指定してください。",
                      "指定したフォルダは存在しません。" & vbCrLf & "実在するフォルダを指定してください。"}, Messages, StringComparer.Ordinal)
    End Sub

    <Fact>
    Public Sub TrackBarLabels_ShowTheirValues()
        RunMain(Sub(frm)
                    ' Setting Value fires the track bars' change handling, which rewrites both
                    ' labels with the new percentage.
                    frm.trcMonSeido.Value = 45
                    frm.trcRGBKyoyouGosa.Value = 7
                    Assert.Equal("検知感度(画像相違45%で反応)", frm.lblMonSeido.Text)
                    Assert.Equal("RGB許容誤差(7%)", frm.lblRGBGosa.Text)
                    frm.cmdCancel.PerformClick()
                End Sub)
    End Sub
End Class
