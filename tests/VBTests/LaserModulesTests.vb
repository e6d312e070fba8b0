Imports System.Reflection
Imports PRIRIVIK
Imports Xunit

''' <summary>
''' The Laser Module view of the main window on the simulated Cased laser (one module).
''' </summary>
Public Class LaserModulesTests

    ' Whether the form's window is on the screen (Mono's own record of its X window).
    Private Shared Function OnScreen(ByVal f As Form) As Boolean
        Dim hwnd As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.Hwnd")
        Return CBool(Member(hwnd.GetMethod("ObjectFromHandle", AnyMember).Invoke(Nothing, {f.Handle}), "Mapped"))
    End Function

    <Fact>
    Public Sub LaserModulesFillTheirGridUndockAndDockBack()
        Dim main As FiberView.frmMain = MainOn("Cased")
        Dim server As LaserServer = FiberView.frmStart.LaserServerConnection
        server.SerialConnection.ExecuteSingleCommunicationsTask("HPFLNumberOfModulators")
        Assert.True(WaitFor(Function() server.LaserData.lmCount > 0, 3000))
        ' What frmMain's Load sets up: its tab strip, Advanced display, the modules form.
        Dim tabs As New FiberView.frmSelectMainView
        SetSetting("modAppDefs", "eProgramDisplayMode", [Enum].Parse(Setting("modAppDefs", "eProgramDisplayMode").GetType(), "Advanced"))
        Dim modules As New FiberView.frmLaserModules
        GetType(FiberView.frmMain).GetProperty("frmNewLaserModules", AnyMember).SetValue(main, modules)
        Assert.NotEqual(IntPtr.Zero, main.Handle)
        Click(main, "msmView_Display_LaserModules")
        Assert.Same(Member(main, "panMainView"), modules.Parent)
        ' Undocked, it is a window of its own; its Refresh reads the module into the grid (the
        ' software version is the first row).
        Click(modules, "tsDock")
        Application.DoEvents()
        Assert.True(modules.TopLevel AndAlso OnScreen(modules))
        Click(modules, "tsRefresh")
        Dim details As DataGridView = Member(modules, "dgDetails")
        Assert.True(WaitFor(Function() details.ColumnCount > 1 AndAlso CStr(details.Rows(0).Cells(1).Value) = server.LaserData.MELRADEX_SwVersion(1) AndAlso CStr(details.Rows(0).Cells(1).Value) <> "0", 10000))
        Click(modules, "tsDock")
        Application.DoEvents()
        Assert.Same(Member(main, "panMainView"), modules.Parent)
        Assert.False(modules.IsDisposed)
        main.Dispose()
        tabs.Dispose()
    End Sub

End Class
