Imports System.Reflection
Imports PRIRIVIK
Imports Xunit

' For the tests of windows that a click opens modally: frmMain on a simulated laser, and a user's
' answers to the modal windows as they come up (Mono's message box, input box, print and file
' dialogs are windows of the program too).
Module ModalAnswers

    ' A visible window beside the main window, which the tests leave hidden: under Mono a modal
    ' window disables every visible window while it is up, and they must be usable again once it
    ' closes.
    Friend Function VisibleWindow() As Form
        Dim f As New Form With {.ShowInTaskbar = False}
        f.Show()
        Return f
    End Function

    ' Clicks a menu or toolbar item or a button of a form, by its name, once the form offers it.
    Friend Sub Click(ByVal owner As Object, ByVal name As String)
        Dim item As Object = Member(owner, name)
        Assert.True(WaitFor(Function() item.Enabled, 5000), name)
        If TypeOf item Is ToolStripItem Then DirectCast(item, ToolStripItem).PerformClick() Else DirectCast(item, Button).PerformClick()
    End Sub

    ' Answers the modal windows as they come up: on each tick the newest modal window is handed to
    ' the current step, which returns True once it has acted; a window left unanswered for four
    ' minutes is closed and noted. Returns the message boxes seen ("title: text"), those notes and the
    ' exceptions of the answers.
    Friend Function Answer(ParamArray steps As Func(Of Form, Boolean)()) As List(Of String)
        Dim messages As New List(Of String)
        answered = messages
        Dim i As Integer = 0
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Dim timer As New Windows.Forms.Timer With {.Interval = 150}
        ' A window is answered from the tick after the one that first sees it, once its modal loop
        ' runs (Mono can tick while ShowDialog is still making the window).
        Dim previous As Form = Nothing
        AddHandler timer.Tick, Sub()
                                   Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   Dim seenBefore As Boolean = top IsNot Nothing AndAlso top Is previous
                                   previous = top
                                   If Not seenBefore Then Exit Sub
                                   If top.GetType().Name = "MessageBoxForm" AndAlso Not messages.Contains(top.Text & ": " & Member(top, "msgbox_text")) Then messages.Add(top.Text & ": " & Member(top, "msgbox_text"))
                                   If i < steps.Length AndAlso steps(i)(top) Then
                                       i += 1
                                       waited.Restart()
                                   ElseIf waited.ElapsedMilliseconds > 240000 Then
                                       messages.Add("unanswered " & top.GetType().Name)
                                       top.Close()
                                       waited.Restart()
                                   End If
                                   If i = steps.Length Then timer.Stop()
                               End Sub
        timer.Start()
        AnswerTimers.Add(timer)
        Return messages
    End Function

    ' The answers still waiting for their windows; a test's clean-up ends them.
    Friend ReadOnly AnswerTimers As New List(Of Windows.Forms.Timer)

    ' A step: presses the button of the modal window of this title (or of this form type).
    Friend Function Press(ByVal title As String, ByVal button As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.Text <> title AndAlso f.GetType().Name <> title Then Return False
                   Later(f, Sub() Find(Of Button)(f, button).PerformClick())
                   Return True
               End Function
    End Function

    ' A step: runs an action on the modal form of this type once the condition holds.
    Friend Function Act(Of T As Form)(ByVal action As Action(Of T), Optional ByVal ready As Func(Of T, Boolean) = Nothing) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is T OrElse (ready IsNot Nothing AndAlso Not ready(f)) Then Return False
                   Later(f, Sub() action(f))
                   Return True
               End Function
    End Function

    ' A step: types the password into the password window and presses OK.
    Friend Function Enter(ByVal password As String) As Func(Of Form, Boolean)
        Return Act(Of FiberView.frmPassword)(Sub(p)
                                                 Member(p, "txtPassword").Text = password
                                                 Click(p, "cmdOk")
                                             End Sub)
    End Function

    ' A step: types a path into the file dialog that has this button ("Save", "Open") and presses it.
    Friend Function FileDialog(ByVal path As String, ByVal button As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.GetType().Name <> "DialogForm" OrElse Find(Of Button)(f, button) Is Nothing Then Return False
                   f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Later(f, Sub() Find(Of Button)(f, button).PerformClick())
                   Return True
               End Function
    End Function

    Private answered As List(Of String)

    ' Runs an action once the timer's tick is over (a click that opens another modal window must
    ' not hold the tick, or the timer cannot answer that window); an exception it throws is noted
    ' with the messages.
    Private Sub Later(ByVal f As Form, ByVal action As Action)
        Dim messages As List(Of String) = answered
        f.BeginInvoke(Sub()
                          Try
                              action()
                          Catch ex As Exception
                              messages.Add(ex.ToString())
                          End Try
                      End Sub)
    End Sub

    ' The first control of a type (and text) inside a window.
    Friend Function Find(Of T As Control)(ByVal parent As Control, Optional ByVal text As String = Nothing) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso (text Is Nothing OrElse c.Text = text) Then Return c
            Dim inner As T = Find(Of T)(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

End Module
