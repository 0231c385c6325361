Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Calls Module1's routines directly, without the form: the setting checks, the POP3 send and
''' receive helpers, log writing, the folder check and the reading of scrambled ini values. The
''' settings live in Module1's shared fields, so tests that use them first call LoadConfig, directly
''' or through FillMailAndFtp, and then set only the fields they vary. The POP3 tests run a
''' one-client server on its own thread while the code under test runs on the test thread. The
''' server thread is joined before the captured command is returned.
''' </summary>
Public Class Module1Tests
    ' Each test starts with no WebCamRemocon.ini.
    Public Sub New()
        ' With no ini, LoadConfig starts every test from the same defaults.
        File.Delete(IniPath)
    End Sub

    ''' <summary>
    ''' Reloads the defaults, then fills the server, account and address fields so that all three
    ''' setting checks begin complete.
    ''' </summary>
    Private Shared Sub FillMailAndFtp()
        LoadConfig()
        MLSmtpServer = "smtp.example" : MLToAddress = "me@example"
        MLPopServer = "pop.example" : MLUser = "cam" : MLPwd = "secret"
        FTPServer = "ftp.example" : FTPUser = "up" : FTPPwd = "ftp-secret"
    End Sub

    <Fact>
    Public Sub SettingChecks_PassOnlyWhenTheirSettingsAreComplete()
        ' With everything filled, all three checks pass. A blank address (a single space counts as
        ' blank), an empty POP password and an empty FTP file name then make each check fail.
        FillMailAndFtp()
        Assert.True(CBool(MlSendSettingCheck()))
        Assert.True(CBool(CommandSettingCheck()))
        Assert.True(CBool(FTPSendSettingCheck()))
        MLToAddress = " " : MLPwd = "" : FTPFileName = ""
        Assert.False(CBool(MlSendSettingCheck()))
        Assert.False(CBool(CommandSettingCheck()))
        Assert.False(CBool(FTPSendSettingCheck()))
    End Sub

    <Fact>
    Public Sub MailSendCheck_NeedsThePopLogonOnlyWhenItIsAsked()
        ' An empty POP user does not stop sending until MLPreLogin asks for a POP logon before
        ' sending.
        FillMailAndFtp()
        MLUser = ""
        Assert.True(CBool(MlSendSettingCheck()))
        MLPreLogin = True
        Assert.False(CBool(MlSendSettingCheck()))
    End Sub

    ' Serves one client on 127.0.0.1: reads its command, answers with the given parts, and returns the command.
    ' It then waits for the client to close, or with hangUp closes first.
    Private Shared Function WithPopServer(answers As String(), client As Action(Of NetworkStream), Optional hangUp As Boolean = False) As String
        ' Port 0 lets the system choose a free port, which the client reads back from
        ' LocalEndpoint.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim heard As String = Nothing
        Dim server As New Thread(
            Sub()
                Using peer = listener.AcceptTcpClient(), stream = peer.GetStream()
                    Dim buffer(255) As Byte
                    ' One Read of up to 256 bytes is taken as the client's whole command.
                    heard = Text.Encoding.ASCII.GetString(buffer, 0, stream.Read(buffer, 0, buffer.Length))
                    For Each part In answers
                        ' The pause before each part makes the answer arrive in separate pieces. A
                        ' multi-line read must therefore keep reading across them.
                        Thread.Sleep(100)
                        Dim bytes = Text.Encoding.ASCII.GetBytes(part)
                        stream.Write(bytes, 0, bytes.Length)
                    Next
                    ' Without hangUp the server waits until the client closes. With hangUp it
                    ' closes right after its last part, cutting the answer short.
                    If Not hangUp Then stream.Read(buffer, 0, buffer.Length)
                End Using
            End Sub)
        server.Start()
        Try
            Using tcp As New TcpClient("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port), stream = tcp.GetStream()
                ' The five-second timeout stops a client that waits for more data from hanging the
                ' test.
                stream.ReadTimeout = 5000
                client(stream)
            End Using
        Finally
            ' Join runs after the client's Using block has closed its socket, which ends the
            ' server's final Read.
            server.Join()
            listener.Stop()
        End Try
        Return heard
    End Function

    <Fact>
    Public Sub PopSendAndReceive_TalkToAPop3Server()
        Dim oneLine As String = Nothing
        ' In single-line mode, ReceiveData returns the status line with its CRLF.
        Dim heard = WithPopServer({"+OK ready" & vbCrLf}, Sub(stream)
                                                              PopSendData(stream, "USER cam" & vbCrLf)
                                                              oneLine = ReceiveData(stream)
                                                          End Sub)
        Assert.Equal("USER cam" & vbCrLf, heard)
        Assert.Equal("+OK ready" & vbCrLf, oneLine)

        Dim list As String = Nothing
        ' The second part starts in the middle of the list. With True, ReceiveData reads on until
        ' the "." line and returns everything, terminator included.
        WithPopServer({"+OK 2 messages" & vbCrLf & "1 120" & vbCrLf, "2 340" & vbCrLf & "." & vbCrLf},
                      Sub(stream)
                          PopSendData(stream, "LIST" & vbCrLf)
                          list = ReceiveData(stream, True)
                      End Sub)
        Assert.Equal("+OK 2 messages" & vbCrLf & "1 120" & vbCrLf & "2 340" & vbCrLf & "." & vbCrLf, list)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ReceiveData_ThrowsOnAnErrAnswer(multiLines As Boolean)
        ' Both single-line and multi-line reads must turn a -ERR status into an
        ' ApplicationException.
        WithPopServer({"-ERR no such message" & vbCrLf},
                      Sub(stream)
                          PopSendData(stream, "RETR 9" & vbCrLf)
                          Assert.Throws(Of ApplicationException)(Function() ReceiveData(stream, multiLines))
                      End Sub)
    End Sub

    <Fact>
    Public Sub ReceiveData_ThrowsWhenTheServerHangsUpMidAnswer()
        WithPopServer({"+OK 2 messages" & vbCrLf & "1 120" & vbCrLf},
                      Sub(stream)
                          PopSendData(stream, "LIST" & vbCrLf)
                          ' Running the read on a task bounds the wait to five seconds. WaitAny
                          ' returning 0 means the read ended; the task wraps its exception, and
                          ' the inner one must be ApplicationException, because the server closed
                          ' before sending the "." line.
                          Dim reading = Task.Run(Function() ReceiveData(stream, True))
                          Assert.Equal(0, Task.WaitAny({reading}, 5000))
                          Assert.IsType(Of ApplicationException)(reading.Exception.InnerException)
                      End Sub, hangUp:=True)
    End Sub

    <Fact>
    Public Sub LogWrite_AppendsLinesToTheLog()
        ' The log is written next to the program. Deleting it first means the file holds only
        ' these two lines, in call order.
        Dim log = Path.Combine(Application.StartupPath, "WebCamlog1.txt")
        File.Delete(log)
        LogWrite("started")
        LogWrite("stopped")
        Assert.Equal({"started", "stopped"}, File.ReadAllLines(log), StringComparer.Ordinal)
    End Sub

    <Fact>
    Public Sub PathCheck_TellsWhetherAFolderExists()
        ' The current directory is saved and restored around PathCheck, so later tests resolve
        ' relative paths from where they started.
        Dim current = Directory.GetCurrentDirectory()
        Try
            Assert.True(CBool(PathCheck(Path.GetTempPath())))
            Assert.False(CBool(PathCheck("/no/such/folder")))
        Finally
            Directory.SetCurrentDirectory(current)
        End Try
    End Sub

    <Fact>
    Public Sub LoadConfig_ReadsScrambledValues_AndAnotherKeyKeepsTheTrialLimit()
        ' The test asserts that the two scrambled entries are read back as "KEY" and "password",
        ' that SiyouSeigen is True with this key, and that a plain number is read unchanged.
        File.WriteAllLines(IniPath, {"ApplicationKey=Y=E=K", "POPPassword=d=r=o=w=s=s=a=p", "MailDayDuration=45"})
        LoadConfig()
        Assert.Equal("KEY", AppKey)
        Assert.True(SiyouSeigen)
        Assert.Equal("password", MLPwd)
        Assert.Equal(45, MLDayDuration)
    End Sub
End Class
