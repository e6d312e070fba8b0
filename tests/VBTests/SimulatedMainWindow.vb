Imports Microsoft.Win32
Imports Xunit

' FiberView started as the user starts it and connected to a simulated laser through the start
' form's Simulation button, for the tests of the jobs of its screens.
Module SimulatedMainWindow

    ' A message box that no step of a test answers gets its default button after a few seconds, and
    ' any other modal window is closed after five minutes, so that the tests go on instead of
    ' waiting for ever: a read that timed out when a job fails, or a window's closing question
    ' asked inside a form timer's tick (Mono does not run that timer again until the tick ends).
    ' It runs from the first clean-up on, on the thread of the test (a form timer ticks only on the
    ' thread that made it).
    Private StuckDialogs As Timer
    Private ReadOnly Seen As New Dictionary(Of Form, Date)

    Private Sub StuckDialogs_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            If Not Seen.ContainsKey(f) Then
                Seen(f) = Date.Now
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                ' Mono's message box buttons carry no DialogResult of their own: the button is pressed.
                If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.DialogResult = DialogResult.Cancel
            ElseIf (Date.Now - Seen(f)).TotalMinutes > 5 Then
                f.Close()
            End If
        Next
    End Sub

    ' The main window on the simulated model picked from the start form's Simulation list, at
    ' Maintenance level (Nothing when the display mode opens the tray window instead). The search's Ethernet stage broadcasts on every adapter: it is turned off
    ' through the setting that frmStart's load reads, and the serial search is stopped.
    Function MainWindowOnSimulator(ByVal model As String) As FiberView.frmMain
        ' A laser that another test connected without the start form can leave the comms form
        ' reporting a connection at once, before the new laser's configuration (serial number) is
        ' read: the start is then made again.
        For attempt As Integer = 1 To 2
            Dim main As FiberView.frmMain = StartOnSimulator(model)
            If CStr(Setting("modLaserDefs", "clsLaserSpec").strSerialNumber) <> "" Then Return main
        Next
        Throw New Xunit.Sdk.XunitException("no serial number read from the simulated " & model)
    End Function

    ' The start form as the program shows it (My.Forms' default instance) for a laser of the
    ' program's first start, its search stopped by the user before its first stage. The search's
    ' Ethernet stage broadcasts on every adapter: it is off unless asked for, through the setting
    ' that frmStart's load reads.
    Function StartForm(Optional ByVal ethernetSearch As Boolean = False) As FiberView.frmStart
        CloseFiberView()
        ' The laser's specification and shutters as a fresh program has them (other tests set some).
        SetSetting("modLaserDefs", "clsLaserSpec", Activator.CreateInstance(Setting("modLaserDefs", "clsLaserSpec").GetType()))
        SetSetting("modAppDefs", "shutterControl", Activator.CreateInstance(Setting("modAppDefs", "shutterControl").GetType(), True))
        Registry.CurrentUser.CreateSubKey(FiberViewClassLib.clsBrandingStrings.SoftwareSubKey & "Config").SetValue("SearchEthernetEnabled", ethernetSearch)
        ' My.Application.Info as in the program, whose folder holds the status view's font.
        Dim app As Object = Setting("My.MyProject", "Application")
        GetType(ApplicationServices.ApplicationBase).GetField("m_AssemblyInfo", AnyMember).SetValue(app, New ApplicationServices.AssemblyInfo(Fv))
        Dim start As FiberView.frmStart = SimulatedLaserConnection.Start()
        start.Show()
        DirectCast(Member(start, "btnStopLaserSearch"), Button).PerformClick()
        Return start
    End Function

    Private Function StartOnSimulator(ByVal model As String) As FiberView.frmMain
        Dim start As FiberView.frmStart = StartForm()
        Dim simulation As Button = Member(start, "btnSimulation")
        Assert.True(WaitFor(Function() simulation.Enabled, 20000))
        Dim pick As New Timer With {.Interval = 100}
        AddHandler pick.Tick, Sub()
                                  For Each f As Form In Application.OpenForms.OfType(Of FiberView.frmSimulationSelection).ToList()
                                      For Each item As ListViewItem In DirectCast(Member(f, "lstViewSimLaser"), ListView).Items
                                          item.Selected = item.Text = model
                                      Next
                                  Next
                              End Sub
        pick.Start()
        ' The hidden comms form checks for the laser's first replies after this time (3 s).
        Member(GetType(PRIRIVIK.SerialConnection).GetProperty("SerialCommsForm", AnyMember).GetValue(Nothing), "tmrCommunicationsConnection").Interval = 300
        simulation.PerformClick()
        pick.Dispose()
        Assert.True(WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible AndAlso (TypeOf f Is FiberView.frmMain OrElse f.Name = "frmSysTray")), 30000), model)
        SetSetting("modAppDefs", "shoCurrentAccessLevel", CShort(3))
        Dim main As FiberView.frmMain = Application.OpenForms.OfType(Of FiberView.frmMain).SingleOrDefault(Function(f) f.Visible)
        ' As a user sees it settle: the active set read and shown in the main panel's first form.
        If main IsNot Nothing Then Assert.True(WaitFor(Function() Setting("modLaserDefs", "clsActiveSet").objActual <> 0 AndAlso
                                                       DirectCast(Member(main, "frmPanMainView"), Form).Controls.Find("nudParameterSetNumber", True).Single().Enabled, 10000), model)
        Return main
    End Function

    ' Closes every window of FiberView and its laser connection; the start form no longer hears the
    ' laser events of a later connection. Several forms (frmMain among them) have no Dispose of
    ' their components, so their timers are stopped here. The main
    ' window's closing ends the application (Application.Exit, which ends the next modal loop): a
    ' modal window that closes itself once shown takes that end, so that later dialogs run.
    Sub CloseFiberView()
        If StuckDialogs Is Nothing OrElse StuckDialogs.Tag IsNot Threading.Thread.CurrentThread Then
            StuckDialogs?.Dispose()
            StuckDialogs = New Timer With {.Interval = 3000, .Tag = Threading.Thread.CurrentThread}
            AddHandler StuckDialogs.Tick, AddressOf StuckDialogs_Tick
            StuckDialogs.Start()
        End If
        For Each t As Timer In AnswerTimers
            t.Dispose()
        Next
        AnswerTimers.Clear()
        ' The tests' own windows go too, with the screens docked in them, and the start form, which
        ' hides itself once the main window is up.
        Dim forms As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Namespace = "FiberView" OrElse x.GetType() Is GetType(Form)).ToList()
        Dim start As FiberView.frmStart = Member(Setting("My.MyProject", "Forms"), "m_frmStart")
        If start IsNot Nothing AndAlso Not forms.Contains(start) Then forms.Add(start)
        For Each f As FiberView.frmStart In forms.OfType(Of FiberView.frmStart).Where(Function(x) x.LaserServerEvents IsNot Nothing)
            FiberView.frmStart.LaserServerConnection?.CancelNotify(f.LaserServerEvents)
        Next
        StopFiberViewTimers()
        ' Their handlers read the connection while they go.
        For Each f As Form In forms
            f.Dispose()
        Next
        ' The scheduler stopped first, as frmStart's BreakServerCommunicationsConnection stops it
        ' (a connection whose comms were never made has none).
        Try
            FiberView.frmStart.LaserServerConnection?.SerialConnection.StopScheduler()
        Catch ex As NullReferenceException
        End Try
        FiberView.frmStart.LaserServerConnection?.SerialConnection.CloseConnection()
        ' The start form makes its own laser server when it loads, as at the program's start.
        FiberView.frmStart.LaserServerConnection = Nothing
        ' Back to no laser known, no edits pending and no shape asked of the shape editor (its load
        ' fetches that shape), as before a connection.
        SetSetting("modAppDefs", "booSimulatorOn", False)
        SetSetting("modLaserDefs", "strLaserName", Nothing)
        SetSetting("modAppDefs", "booFormActionsPending", False)
        SetSetting("modAppDefs", "bytRequiredLibraryShapeNumber", CByte(0))
        Using drain As New Form With {.ShowInTaskbar = False}, closer As New Timer With {.Interval = 200, .Enabled = True}
            AddHandler closer.Tick, Sub() drain.Close()
            drain.ShowDialog()
        End Using
    End Sub

    ' The timers of FiberView's forms stop with it, also those of the forms that closed without
    ' disposing them (Mono keeps a thread's timers in its message queue).
    Private Sub StopFiberViewTimers()
        Dim driver As Object = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetField("driver", AnyMember).GetValue(Nothing)
        For Each queue As Object In DirectCast(Member(driver, "MessageQueues"), Hashtable).Values
            For Each t As Timer In DirectCast(Member(queue, "timer_list"), ArrayList).ToArray()
                Dim tick As [Delegate] = Member(t, "Tick")
                If tick IsNot Nothing AndAlso tick.GetInvocationList().Any(Function(d) d.Target?.GetType().Namespace = "FiberView") Then t.Stop()
            Next
        Next
    End Sub

    ' Answers the dialogs that open until the returned timer is disposed: a file dialog takes the
    ' file name given, a message box Yes (or OK).
    Function AnswerDialogs(ByVal fileName As String) As IDisposable
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                       Select Case f.GetType().Name
                                           Case "DialogForm"
                                               Dim dialog As Object = Member(f, "owner")
                                               DirectCast(Member(dialog, "fileNameComboBox"), ComboBox).Text = fileName
                                               DirectCast(Member(dialog, "openSaveButton"), Button).PerformClick()
                                           Case "MessageBoxForm"
                                               f.DialogResult = If(f.AcceptButton?.DialogResult = DialogResult.OK, DialogResult.OK, DialogResult.Yes)
                                       End Select
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function

    ' The simulated laser's state (013's Laser) that the program is connected to.
    Function SimulatedLaserState() As Object
        Return Member(Member(Member(FiberView.frmStart.LaserServerConnection.SerialConnection.GetCommsController, "MINETRODLL"), "simLaser"), "laser")
    End Function

End Module
