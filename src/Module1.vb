Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Net.Sockets

''' <summary>
''' Holds the program's shared state as module-level globals, together with the routines that fill,
''' save and check it. Main loads settings from an INI-style file beside the executable, shows the
''' settings form modally, and writes the settings back once the form closes. LoadConfig and
''' SaveConfig match on key names compared case-insensitively, and password-like values go through
''' Ango when saved and Fukugo when loaded. The check functions report whether the mail, command or
''' FTP settings are complete. PopReceiveData and the ReceiveData and PopSendData overloads move raw
''' POP3 text over a NetworkStream, and the user32, avicap32 and winmm declarations give other code
''' capture windows and sound playback.
''' </summary>
Module Module1

    '---GLOBAL変数---
    Public AppTitle As String = "WebCamリモコン"
    Public CmdPrefix As String = "WEBCAM"

    ''' <summary>
    ''' LoadConfig also resets this to "WebCam" before reading the file, so this initializer matters
    ''' only if LoadConfig is never called.
    ''' </summary>
    Public MLFileName As String = "WebCam"
    Public iDevice As Integer = 0
    Public hHwnd As Integer
    Public CmdPwd As String
    Public CmdActFlag As Boolean = False

    Public DevMode As Boolean

    ''' <summary>
    ''' The capture message codes below are offsets from this base value, so changing it shifts
    ''' every WM_CAP_* constant with it.
    ''' </summary>
    Public Const WM_CAP As Short = &H400S
    Public Const WM_CAP_DRIVER_CONNECT As Integer = WM_CAP + 10
    Public Const WM_CAP_DRIVER_DISCONNECT As Integer = WM_CAP + 11
    Public Const WM_CAP_EDIT_COPY As Integer = WM_CAP + 30
    Public Const WS_CHILD As Integer = &H40000000
    Public Const WS_VISIBLE As Integer = &H10000000

    Public Const WM_CAP_SET_PREVIEW As Integer = WM_CAP + 50
    Public Const WM_CAP_SET_PREVIEWRATE As Integer = WM_CAP + 52
    Public Const WM_CAP_SET_SCALE As Integer = WM_CAP + 53
    Public Const SWP_NOMOVE As Short = &H2S
    Public Const SWP_NOSIZE As Short = 1
    Public Const SWP_NOZORDER As Short = &H4S
    Public Const HWND_BOTTOM As Short = 1

    Public Const SND_ASYNC As Integer = &H1

    Public CamDev As String
    Public AppKey As String
    Public SiyouSeigen As Boolean
    Public ActFlag As Boolean
    Public byMode As String
    Public DeviceStaus As Boolean
    Public CamMinDiff As Single
    Public CmdLastReceive As Date

    Public AutoStart As Boolean
    Public ActActivate As Boolean
    Public MLSmtpServer As String
    Public MLPopServer As String
    Public MLUser As String
    Public MLPwd As String
    Public MLPreLogin As Boolean
    Public MLFromAddress As String
    Public MLSubjectPrefix As String
    Public MLToAddress As String
    Public CmdMlToAddress As String
    Public CmdDuration As Integer
    Public MLImageType As String
    Public MLDayStartTime As Integer
    Public MLDayEndTime As Integer
    Public MLDayDuration As Integer
    Public MLNightDuration As Integer

    Public SaveFlImageType As String
    Public SaveFlPrefix As String
    Public SaveFlDuration As Integer
    Public SaveFlSaveNissu As Integer
    Public SaveFlPath As String
    Public SaveFlDeleteTime As Date

    Public FTPImageType As String
    Public FTPServer As String
    Public FTPUser As String
    Public FTPPwd As String
    Public FTPDirectory As String
    Public FTPFileName As String
    Public FTPDuration As Integer

    Public HitAverage As Single
    ''' <summary>
    ''' VB array bounds are inclusive, so this has 11 slots, indexed 0 to 10.
    ''' </summary>
    Public HitHistory(10) As Single
    Public MonSleepStartTime As Date
    Public MonSleepTimeOut As Integer
    Public MonDuration As Integer
    Public MonActionType As String
    Public MonSeido As Integer
    Public RGBKyoyouGosa As Integer
    Public MonLastCheckTime As Date
    Public MonPlayWav As Boolean
    Public MonWavFile As String
    Public MonSa As Single

    ''' <summary>
    ''' lParam is declared As Object, so how it is marshaled depends on the argument each caller
    ''' passes.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Object) As Integer
    Public Declare Function SetWindowPos Lib "user32" Alias "SetWindowPos" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Public Declare Function DestroyWindow Lib "user32" (ByVal hndw As Integer) As Boolean
    Public Declare Function capCreateCaptureWindowA Lib "avicap32.dll" (ByVal lpszWindowName As String, ByVal dwStyle As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Short, ByVal hWndParent As Integer, ByVal nID As Integer) As Integer
    Public Declare Function capGetDriverDescriptionA Lib "avicap32.dll" (ByVal wDriver As Short, ByVal lpszName As String, ByVal cbName As Integer, ByVal lpszVer As String, ByVal cbVer As Integer) As Boolean

    ''' <summary>
    ''' The empty body is never run: DllImport sends calls to winmm's PlaySound, and the file name
    ''' is marshaled as an ANSI string, as LPStr specifies.
    ''' </summary>
    <DllImport("winmm.dll", EntryPoint:="PlaySound")>
    Public Function PlaySound(<MarshalAs(UnmanagedType.LPStr)> ByVal pszSound As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer
    End Function

    ''' <summary>
    ''' The order matters because the form reads and edits the globals. Loading must come first so
    ''' the form shows stored values, and saving comes after ShowDialog returns so the form's edits
    ''' are kept.
    ''' </summary>
    Public Sub Main()
        LoadConfig()
        Dim frm As New frmConf
        frm.ShowDialog()
        SaveConfig()
    End Sub

    ''' <summary>
    ''' Every setting gets a default first, and then only the keys found in the file overwrite it. A
    ''' missing or unreadable file leaves all defaults in place. DevMode, CamDev, AppKey and byMode
    ''' get no default here.
    ''' </summary>
    Public Sub LoadConfig()
        Dim val As String
        CmdPwd = "9999"
        SiyouSeigen = True
        MLSmtpServer = ""
        MLPopServer = ""
        MLUser = ""
        MLPwd = ""
        MLPreLogin = False
        MLFromAddress = "WebCam@xxxx.xxxx.xx"
        MLSubjectPrefix = "[WebCam]"
        MLToAddress = ""
        AutoStart = False
        ActActivate = False

        CamMinDiff = 40
        CmdDuration = 1
        MLImageType = "BMP"
        MLFileName = "WebCam"
        MLDayStartTime = 8
        MLDayEndTime = 18
        MLDayDuration = 30
        MLNightDuration = 60

        SaveFlImageType = "BMP"
        SaveFlPrefix = "WC"
        SaveFlDuration = 15
        SaveFlSaveNissu = 3
        SaveFlPath = System.Windows.Forms.Application.StartupPath

        FTPImageType = "BMP"
        FTPServer = ""
        FTPUser = ""
        FTPPwd = ""
        FTPDirectory = "/"
        FTPFileName = "WebCam"
        FTPDuration = 10

        MonDuration = 3
        MonActionType = "SAVEFL"
        MonSleepTimeOut = 300
        MonSeido = 20
        RGBKyoyouGosa = 2
        MonPlayWav = False
        MonWavFile = ""

        Try
            ' Everything in this outer Try, including opening the file, is inside the catch-all,
            ' so a failure just keeps the values assigned so far.
            Dim fn As Integer = FreeFile()
            FileOpen(fn, System.Windows.Forms.Application.StartupPath + "\WebCamRemocon.ini", OpenMode.Input)
            Dim data As String
            Dim values() As String
            Do Until EOF(fn)
                data = LineInput(fn)
                values = Split(data, "=")
                ' A line without "=" or with a value of the wrong type is skipped, and the rest
                ' are still read.
                Try
                    ' The value is everything after the first "=", so "FTPServer=a=b" gives val
                    ' "a=b". A line with no "=" makes values(0) the whole line, and
                    ' Substring(length + 1, -1) throws, which skips that line.
                    val = data.Substring(values(0).Length + 1, data.Length - values(0).Length - 1)
                    ' UCase makes key matching case-insensitive, and that is how the mixed-case
                    ' names written by SaveConfig ("POPServer") find these upper-case cases.
                    ' Unknown keys fall through and are ignored.
                    Select Case UCase(values(0))
                        Case "COMMANDPASSWORD"
                            CmdPwd = val
                        Case "DEVMODE"
                            DevMode = CBool(val)
                        Case "CAMERADEVICE"
                            CamDev = val
                        Case "APPLICATIONKEY"
                            ' The stored key is unscrambled with Fukugo. SiyouSeigen becomes False
                            ' only when the result equals the literal below, ignoring case; any
                            ' other key, or none, keeps it True.
                            AppKey = CStr(Fukugo(val))
                            If UCase(AppKey) = "APPLICATION_KEY_PLACEHOLDER" Then SiyouSeigen = False Else SiyouSeigen = True
                        Case "DEFAULTMODE"
                            byMode = val
                        Case "POPSERVER"
                            MLPopServer = val
                        Case "SMTPSERVER"
                            MLSmtpServer = val
                        Case "POPUSERID"
                            MLUser = val
                        Case "POPPASSWORD"
                            MLPwd = CStr(Fukugo(val))
                        Case "MAILFROMADDRESS"
                            MLFromAddress = val
                        Case "MAILTOADDRESS"
                            MLToAddress = val
                        Case "MAILSUBJECTPREFIX"
                            MLSubjectPrefix = val
                        Case "MAILPOPPRELOGON"
                            MLPreLogin = CBool(val)
                        Case "MAILFILENAME"
                            MLFileName = val
                        Case "MAILIMAGETYPE"
                            MLImageType = val
                        Case "MAILDAYSTARTTIME"
                            MLDayStartTime = CInt(val)
                        Case "MAILDAYENDTIME"
                            MLDayEndTime = CInt(val)
                        Case "MAILDAYDURATION"
                            MLDayDuration = CInt(val)
                        Case "MAILNIGHTDURATION"
                            MLNightDuration = CInt(val)
                        Case "SAVEFILEIMAGETYPE"
                            SaveFlImageType = val
                        Case "SAVEFILEDURATION"
                            SaveFlDuration = CInt(val)
                        Case "SAVEFILENISSU"
                            SaveFlSaveNissu = CInt(val)
                        Case "SAVEFILEPATH"
                            SaveFlPath = val
                        Case "SAVEFILEPREFIX"
                            SaveFlPrefix = val
                        Case "FTPIMAGETYPE"
                            FTPImageType = val
                        Case "FTPSERVER"
                            FTPServer = val
                        Case "FTPUSERID"
                            FTPUser = val
                        Case "FTPPASSWORD"
                            FTPPwd = CStr(Fukugo(val))
                        Case "FTPDIRECTORY"
                            FTPDirectory = val
                        Case "FTPFILENAME"
                            FTPFileName = val
                        Case "FTPDURATION"
                            FTPDuration = CInt(val)
                        Case "CMDDURATION"
                            CmdDuration = CInt(val)
                        ' Both spellings are accepted on load, while SaveConfig writes only
                        ' CameraMinimamDiff.
                        Case "CAMMINDIFF", "CAMERAMINIMAMDIFF"
                            CamMinDiff = CSng(val)
                        Case "MONACTIONTYPE"
                            MonActionType = val
                        Case "MONDURATION"
                            MonDuration = CInt(val)
                        Case "MONSLEEPTIMEOUT"
                            MonSleepTimeOut = CInt(val)
                        Case "MONSEIDO"
                            MonSeido = CInt(val)
                        Case "MONPLAYWAV"
                            MonPlayWav = CBool(val)
                        Case "MONWAVFILE"
                            MonWavFile = val
                        Case "ACTIVATE"
                            ActActivate = CBool(val)
                        Case "AUTOSTART"
                            AutoStart = CBool(val)
                        Case "RGBKYOYOUGOSA"
                            RGBKyoyouGosa = CInt(val)
                    End Select
                Catch ex As Exception
                End Try
            Loop
            FileClose(fn)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' OpenMode.Output truncates the file, so only the keys written here survive a save. Each key
    ''' must match a Case in LoadConfig (ignoring case) or its value is dropped on the next load.
    ''' </summary>
    Public Sub SaveConfig()
        Dim fn As Integer = FreeFile()
        FileOpen(fn, System.Windows.Forms.Application.StartupPath + "\WebCamRemocon.ini", OpenMode.Output)
        PrintField(fn, "CameraDevice", CamDev)
        ' The command password is written as plain text, unlike the passwords passed through Ango.
        PrintField(fn, "CommandPassword", CmdPwd)
        ' Ango output is random on every save, so the file changes even when the value does not.
        ' LoadConfig's Fukugo undoes it.
        PrintField(fn, "ApplicationKey", Ango(AppKey))
        PrintField(fn, "DefaultMode", byMode)
        PrintField(fn, "POPServer", MLPopServer)
        PrintField(fn, "SMTPServer", MLSmtpServer)
        PrintField(fn, "POPUserID", MLUser)
        PrintField(fn, "POPPassword", Ango(MLPwd))
        PrintField(fn, "MailFromAddress", MLFromAddress)
        PrintField(fn, "MailToAddress", MLToAddress)
        PrintField(fn, "MailSubjectPrefix", MLSubjectPrefix)
        PrintField(fn, "MailPOPPreLogon", CStr(MLPreLogin))
        PrintField(fn, "MailFileName", MLFileName)
        PrintField(fn, "MailImageType", MLImageType)
        PrintField(fn, "MailDayStartTime", CStr(MLDayStartTime))
        PrintField(fn, "MailDayEndTime", CStr(MLDayEndTime))
        PrintField(fn, "MailDayDuration", CStr(MLDayDuration))
        PrintField(fn, "MailNightDuration", CStr(MLNightDuration))
        PrintField(fn, "SaveFileImageType", SaveFlImageType)
        PrintField(fn, "SaveFileDuration", CStr(SaveFlDuration))
        PrintField(fn, "SaveFileNissu", CStr(SaveFlSaveNissu))
        PrintField(fn, "SaveFilePath", SaveFlPath)
        PrintField(fn, "SaveFilePrefix", SaveFlPrefix)
        PrintField(fn, "FTPImageType", FTPImageType)
        PrintField(fn, "FTPServer", FTPServer)
        PrintField(fn, "FTPUserID", FTPUser)
        PrintField(fn, "FTPPassword", Ango(FTPPwd))
        PrintField(fn, "FTPDirectory", FTPDirectory)
        PrintField(fn, "FTPFileName", FTPFileName)
        PrintField(fn, "FTPDuration", CStr(FTPDuration))
        PrintField(fn, "CMDDuration", CStr(CmdDuration))
        PrintField(fn, "CameraMinimamDiff", CStr(CamMinDiff))
        PrintField(fn, "MonActionType", MonActionType)
        PrintField(fn, "MonDuration", CStr(MonDuration))
        PrintField(fn, "MonSleepTimeOut", CStr(MonSleepTimeOut))
        PrintField(fn, "MonSeido", CStr(MonSeido))
        PrintField(fn, "MonPlayWav", CStr(MonPlayWav))
        PrintField(fn, "MonWavFile", MonWavFile)
        PrintField(fn, "RGBKyoyouGosa", CStr(RGBKyoyouGosa))
        PrintField(fn, "Activate", CStr(ActActivate))
        PrintField(fn, "AutoStart", CStr(AutoStart))
        PrintField(fn, "DevMode", CStr(DevMode))
        FileClose(fn)
    End Sub

    ''' <summary>
    ''' Writes one "name=value" line; LoadConfig splits on the first "=", so a value that itself
    ''' contains "=" still round-trips.
    ''' </summary>
    Public Sub PrintField(ByVal fn As Integer, ByVal fldName As String, ByVal fldData As String)
        Dim msg As String
        msg = fldName + "=" + fldData
        PrintLine(fn, msg)
    End Sub

    ''' <summary>
    ''' Walks the string from its last character to its first and follows each character with a
    ''' random filler from Chr(48) to Chr(120) (Int(Rnd*73) gives 0..72). Example: "ab" becomes
    ''' "b?a?". The return type is Object, which is why callers wrap it in CStr.
    ''' </summary>
    Public Function Ango(ByVal pwd As String)
        Dim i As Integer
        Dim result As String
        If pwd Is Nothing = True Then
            result = ""
        Else
            ' For an empty string the loop does not run and result stays Nothing, which
            ' PrintField's concatenation writes as an empty value.
            For i = pwd.Length - 1 To 0 Step -1
                result = result + pwd.Substring(i, 1) + Chr(Int(Rnd(1) * 73) + 48)
            Next
        End If
        Return result
    End Function

    ''' <summary>
    ''' Reverses Ango: it keeps the characters at even indexes, which are the real ones, and
    ''' reverses them. Example: "bXaY" keeps "ba", which reverses to "ab". An empty input returns
    ''' Nothing, since the loop never runs.
    ''' </summary>
    Public Function Fukugo(ByVal pwd As String)
        Dim i As Integer
        Dim result As String
        If pwd Is Nothing = True Then
            result = ""
        Else
            For i = 0 To pwd.Length - 1 Step 2
                result = result + pwd.Substring(i, 1)
            Next
            result = StrReverse(result)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Mail sending needs an SMTP server, both addresses and a file name. The POP server, user and
    ''' password are required only when POP-before-SMTP login (MLPreLogin) is on. Every check runs,
    ''' and any blank field makes the result False.
    ''' </summary>
    Public Function MlSendSettingCheck()
        MlSendSettingCheck = True
        ' Trim from Microsoft.VisualBasic returns "" for Nothing, so unset fields count as blank
        ' rather than throwing.
        If Trim(MLSmtpServer).Length = 0 Then MlSendSettingCheck = False
        If Trim(MLToAddress).Length = 0 Then MlSendSettingCheck = False
        If Trim(MLFromAddress).Length = 0 Then MlSendSettingCheck = False
        If Trim(MLFileName).Length = 0 Then MlSendSettingCheck = False
        If MLPreLogin = True Then
            If Trim(MLPopServer).Length = 0 Then MlSendSettingCheck = False
            If Trim(MLUser).Length = 0 Then MlSendSettingCheck = False
            If Trim(MLPwd).Length = 0 Then MlSendSettingCheck = False
        End If
        Return MlSendSettingCheck
    End Function

    ''' <summary>
    ''' Command handling needs both the POP receive settings and the SMTP send settings. The result
    ''' is returned by assigning to the function name, which is why there is no Return statement.
    ''' </summary>
    Public Function CommandSettingCheck()
        CommandSettingCheck = True
        If Trim(MLPopServer).Length = 0 Then CommandSettingCheck = False
        If Trim(MLUser).Length = 0 Then CommandSettingCheck = False
        If Trim(MLPwd).Length = 0 Then CommandSettingCheck = False
        If Trim(MLSmtpServer).Length = 0 Then CommandSettingCheck = False
        If Trim(MLFromAddress).Length = 0 Then CommandSettingCheck = False
    End Function

    ''' <summary>
    ''' All four FTP fields must be non-blank; the directory is not checked, and it defaults to "/".
    ''' </summary>
    Public Function FTPSendSettingCheck()
        FTPSendSettingCheck = True
        If Trim(FTPServer).Length = 0 Then FTPSendSettingCheck = False
        If Trim(FTPUser).Length = 0 Then FTPSendSettingCheck = False
        If Trim(FTPPwd).Length = 0 Then FTPSendSettingCheck = False
        If Trim(FTPFileName).Length = 0 Then FTPSendSettingCheck = False
    End Function

    '================================================================================
    'POP3で受信するテキストを、ストリームから読み込んで返す
    'multiLinesは、複数行受信するならばTrue、それ以外はFalse
    '================================================================================
    Public Function PopReceiveData(stream As NetworkStream, multiLines As Boolean, bufferSize As Integer, enc As System.Text.Encoding) As String
        '受信バッファの作成
        Dim resBytes As Byte() = New Byte(bufferSize - 1) {}
        ' Holds the count from the latest Read. Zero means the peer closed the connection, and the
        ' loop turns that into an exception.
        Dim resSize As Integer = 0

        Dim msg As String = ""
        ' Every chunk is kept in this buffer and the whole buffer is decoded again on each pass,
        ' so a multi-byte character split across two reads still decodes correctly.
        Dim ms As New MemoryStream()

        ' And binds tighter than Or, so reading continues while more bytes are buffered, or while
        ' a single-line or -ERR reply lacks a final CRLF, or while a multi-line +OK reply lacks
        ' the CRLF "." CRLF terminator. Example: with multiLines True, "+OK 2 messages" CRLF keeps
        ' reading, but "-ERR x" CRLF stops and then throws.
        Do
            '受信
            resSize = stream.Read(resBytes, 0, resBytes.Length)
            '切断されたら、それ以上は届かない
            If resSize = 0 Then Throw New ApplicationException("Connection closed")
            '受信したデータを蓄積
            ms.Write(resBytes, 0, resSize)
            '文字列に変換
            msg = enc.GetString(ms.ToArray())
        Loop While stream.DataAvailable Or (Not multiLines Or msg.StartsWith("-ERR")) And Not msg.EndsWith(vbCrLf) Or multiLines And Not msg.StartsWith("-ERR") And Not msg.EndsWith(vbCrLf + "." + vbCrLf)
        ' The MemoryStream is closed only on normal exit; an exception from Read leaves it for the
        ' garbage collector.
        ms.Close()

        ' An error reply is raised as an exception, so callers never get a "-ERR" string back.
        If msg.StartsWith("-ERR") Then
            Throw New ApplicationException("Received Error")
        End If

        Return msg
    End Function


    Public Function ReceiveData(stream As NetworkStream, multiLines As Boolean, bufferSize As Integer) As String
        ' Received text is always decoded with code page 50220 on this path; callers that need
        ' another encoding call PopReceiveData directly.
        Return PopReceiveData(stream, multiLines, bufferSize, System.Text.Encoding.GetEncoding(50220))
    End Function

    Public Function ReceiveData(stream As NetworkStream, multiLines As Boolean) As String
        ' The default buffer of 256 bytes only sets the chunk size per Read; longer replies are
        ' read in several passes.
        Return ReceiveData(stream, multiLines, 256)
    End Function

    Public Function ReceiveData(stream As NetworkStream) As String
        ' With no flag given, a single-line reply is assumed: reading stops at the first CRLF once
        ' no more data is buffered.
        Return ReceiveData(stream, False)
    End Function

    '================================================================================
    '文字列をストリームに送信する
    '================================================================================
    Public Sub PopSendData(stream As NetworkStream, msg As String, enc As System.Text.Encoding)
        '文字列をByte型配列に変換
        Dim sendBytes As Byte() = enc.GetBytes(msg)

        'データを送信する
        stream.Write(sendBytes, 0, sendBytes.Length)
    End Sub

    ''' <summary>
    ''' Commands are sent as ASCII, so non-ASCII characters in msg will not reach the server
    ''' unchanged.
    ''' </summary>
    Public Sub PopSendData(stream As NetworkStream, msg As String)
        PopSendData(stream, msg, Encoding.ASCII)
    End Sub

    ''' <summary>
    ''' The log file is opened in Append mode, which creates it if absent, and closed on every call.
    ''' No timestamp is added, so callers must include one if they want it.
    ''' </summary>
    Public Sub LogWrite(ByVal MSG As String)
        Dim fn As Integer = FreeFile()
        FileOpen(fn, System.Windows.Forms.Application.StartupPath + "\WebCamlog1.txt", OpenMode.Append)
        PrintLine(fn, MSG)
        FileClose(fn)
    End Sub

    ''' <summary>
    ''' Tests a path by making it the current directory. On success the process's working directory
    ''' stays changed, which affects any later relative paths. Any failure returns False, and the
    ''' return type is Object.
    ''' </summary>
    Function PathCheck(ByVal path As String)
        Try
            ChDir(path)
            PathCheck = True
        Catch ex As Exception
            PathCheck = False
        End Try
    End Function

End Module
