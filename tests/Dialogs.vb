Imports System.Reflection

' Runs the program's own Sub Main and answers its modal windows from timers, as a user would.
Friend Module Dialogs
    ' The texts of the message boxes shown during the last RunMain, each dismissed.
    Public Messages As New List(Of String)
    ' Whether a folder or file dialog is answered with its OK button or closed.
    Public AcceptDialogs As Boolean

    Public ReadOnly Property IniPath As String
        Get
            Return Path.Combine(Application.StartupPath, "WebCamRemocon.ini")
        End Get
    End Property

    ' Starts the program and calls act on 設定 once it is shown; act ends by closing it.
    Public Sub RunMain(act As Action(Of frmConf))
        Dim failure As Exception = Nothing
        Dim frm As frmConf = Nothing
        Dim ticksLeft = 40
        Dim opener As New Timer With {.Interval = 50}
        Dim answerer As New Timer With {.Interval = 50}
        AddHandler opener.Tick,
            Sub()
                If frm Is Nothing Then
                    frm = Application.OpenForms.OfType(Of frmConf)().FirstOrDefault()
                    If frm Is Nothing OrElse Not frm.Visible Then frm = Nothing : Return
                    Try
                        act(frm)
                    Catch ex As Exception
                        failure = ex
                    End Try
                Else
                    ticksLeft -= 1
                    If ticksLeft > 0 OrElse Not frm.Visible Then Return
                    If failure Is Nothing Then failure = New Exception("設定 stayed open")
                    frm.Close()
                End If
            End Sub
        AddHandler answerer.Tick, AddressOf Answer
        Messages.Clear()
        AcceptDialogs = True
        opener.Start()
        answerer.Start()
        Try
            Module1.Main()
        Finally
            opener.Dispose()
            answerer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("On 設定: " & failure.Message, failure)
    End Sub

    Private seenDialogs As New HashSet(Of Form)

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each shown In Application.OpenForms.Cast(Of Form)().ToList()
            If TypeOf shown Is frmConf OrElse Not shown.Visible Then Continue For
            Dim text = shown.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(shown)))
                shown.Close()
            ElseIf seenDialogs.Add(shown) Then
                ' Answered from the next tick on, once it has opened.
            ElseIf AcceptDialogs Then
                shown.AcceptButton.PerformClick()
            Else
                shown.Close()
            End If
        Next
    End Sub

    ' Types text into box and then moves the focus to 適用, which validates box as leaving it does.
    Public Sub Leave(box As Control, text As String)
        Dim frm = CType(box.FindForm(), frmConf)
        frm.TabControl1.SelectedTab = CType(box.Parent, TabPage)
        frm.ActiveControl = box
        box.Text = text
        frm.ActiveControl = frm.cmdOK
    End Sub
End Module
