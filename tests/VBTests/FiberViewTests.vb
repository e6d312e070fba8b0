Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32
Imports PRIRIVIK
Imports Xunit

''' <summary>
''' FiberView itself: the start form's laser search, every form and image resource, the regression
''' fit, the message box and the interlock screen on the simulated laser.
''' </summary>
Public Class FiberViewTests

    <Fact>
    Public Sub StartFormSearchesForLasersAndFindsNone()
        ' The search's Ethernet stage broadcasts on every adapter: it is turned off through the
        ' setting that frmStart's load reads, so only the serial stage runs.
        Dim config As RegistryKey = Registry.CurrentUser.CreateSubKey(FiberViewClassLib.clsBrandingStrings.SoftwareSubKey & "Config")
        Dim oldSetting As Object = config.GetValue("SearchEthernetEnabled")
        config.SetValue("SearchEthernetEnabled", False)
        ' The default instance that the program's start shows (My.MyApplication's MainForm).
        CloseFiberView()
        Dim start As FiberView.frmStart = SimulatedLaserConnection.Start()
        Try
            start.Show()
            Assert.NotNull(FiberView.frmStart.LaserServerConnection)
            Assert.False(Setting("modAppDefs", "SearchEthernetEnabled"))
            Dim status As TextBox = Member(start, "txBxConStatus")
            Assert.True(WaitFor(Function() status.Text = Global.My.Resources.FiberViewResource.rs_No_Lasers_Found & "...", 20000), status.Text)
            Assert.Equal(0, DirectCast(Member(start, "listVwLasersFound"), ListView).Items.Count)
            Assert.False(DirectCast(Member(start, "tmrSearchForLaser"), Windows.Forms.Timer).Enabled)
        Finally
            CloseFiberView()
            If oldSetting Is Nothing Then config.DeleteValue("SearchEthernetEnabled") Else config.SetValue("SearchEthernetEnabled", oldSetting)
        End Try
    End Sub

    <Fact>
    Public Sub EveryFormAndImageResourceLoads()
        Connect("Rack")
        Dim failed As New List(Of String)
        ' A dialog that a constructor opens is closed and counted as a failure.
        Dim closer As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                        failed.Add("dialog " & f.Text)
                                        f.Close()
                                    Next
                                End Sub
        closer.Start()
        For Each t As Type In Fv.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso Not x.IsAbstract AndAlso x.GetConstructor(Type.EmptyTypes) IsNot Nothing)
            ' Constructed in place, so that a form whose constructor throws is still disposed (its
            ' timers stopped).
            Dim f As Form = Runtime.Serialization.FormatterServices.GetUninitializedObject(t)
            Try
                t.GetConstructor(Type.EmptyTypes).Invoke(f, Nothing)
            Catch ex As TargetInvocationException
                failed.Add(t.Name & ": " & ex.InnerException.ToString())
            Finally
                Try
                    f.Dispose()
                Catch
                End Try
            End Try
        Next
        closer.Stop()
        For Each p As PropertyInfo In GetType(FiberView.My.Resources.Resources).GetProperties(AnyMember)
            If (p.PropertyType Is GetType(Bitmap) OrElse p.PropertyType Is GetType(Icon)) AndAlso p.GetValue(Nothing) Is Nothing Then failed.Add(p.Name)
        Next
        Assert.Empty(failed)
    End Sub

    <Fact>
    Public Sub RegressionFitsAKnownPolynomial()
        Dim fit As New FiberView.clsRegressionObject With {.Degree = 2}
        For Each x As Double In {0, 1, 2, 3, 5, 8}
            fit.XYAdd(x, 2 - 3 * x + 0.5 * x * x)
        Next
        For Each x As Double In {-2, 4, 10}
            Assert.Equal(2 - 3 * x + 0.5 * x * x, fit.RegVal(x), 6)
        Next
    End Sub

    <Fact>
    Public Sub MsgBoxReturnsTheButtonPressed()
        Dim box As New FiberView.frmMsgBox
        AddHandler box.Shown, Sub() DirectCast(box.Controls.Find("btnNo", True).Single(), Button).PerformClick()
        Assert.Equal(DialogResult.No, box.ShowDialog("Title", "Heading", "Message", "", MessageBoxButtons.YesNoCancel))
    End Sub

    <Fact>
    Public Sub InterlockScreenShowsAnInterlockTheLaserReportsOpen()
        Dim server As LaserServer = Connect("Rack")
        Dim screen As New FiberView.frmInterlockStatus
        screen.Show()
        Dim rows As ListView.ListViewItemCollection = DirectCast(screen.Controls.Find("lvInterlocks", True).Single(), ListView).Items
        Dim shows As Func(Of String, Boolean) = Function(state)
                                                    server.SerialConnection.ExecuteSingleCommunicationsTask("ReadLaserHPFLInterlockStatus")
                                                    Return WaitFor(Function() rows(0).SubItems(1).Text = state, 3000)
                                                End Function
        Assert.Equal(Global.My.Resources.FiberViewResource.rs_frmInterlockStatus_Estop_Channel_1_T, rows(0).Text)
        Assert.True(shows(Global.My.Resources.FiberViewResource.rs_OK))
        ' The simulated laser answers the interlock read of this style (0x75) from its lock status:
        ' any lock clears every channel, which the laser thus reports open.
        Dim minetro As Object = Member(server.SerialConnection.GetCommsController, "MINETRODLL")
        Member(Member(minetro, "simLaser"), "laser").LockStatus = CByte(1)
        Assert.True(shows(Global.My.Resources.FiberViewResource.rs_Open))
        screen.Dispose()
    End Sub
End Class
