' Hosts the main tab strip and turns tab choices into form-switch requests. A click writes the
' target form into eRequiredForm and sets booSwitchFormRequest, which are shared flags read
' elsewhere. The two event handlers work together through selectedTab, which remembers the last
' working tab. SelectedIndexChanged checks access levels and may push the selection back, while
' Click sends the request. Load may remove the laser-module and controller-log tabs, so Click
' finds those two by reference rather than by a fixed index. A shared reference to the tab control
' is given to other code through GetTabPages.
Imports FiberView.modAppDefs
Imports FiberView.modFunctions
Imports FiberView.modLaserDefs
Public Class frmSelectMainView

    ''' <summary>
    ''' Holds the last non-System tab chosen. The System tab restores it, and the maintenance
    ''' fallback compares against it. It starts as the parameters tab.
    ''' </summary>
    Private selectedTab As TabPage
    ''' <summary>
    ''' Gives the position of each tab as laid out before Load removes any. Only ProcessCycleEditor
    ''' is used to index the tabs.
    ''' </summary>
    Private Enum MainViewTabs
        System = 0
        Monitors = 1
        Parameters = 2
        ProcessCycleEditor = 3
        Logs = 4
        Maintenance = 5
        LaserModules = 6
        ControllerLogs = 7
    End Enum
    ''' <summary>
    ''' Shared across instances, so it holds the tab control of the most recently constructed or
    ''' loaded form. It is Nothing until an instance exists.
    ''' </summary>
    Private Shared tabPages As TabControl

    Private Sub WriteLanguageStringsAuto()

        Me.Text = My.Resources.FiberViewResource.rs_frmSelectMainView_frmSelectMainView_T
        Me.tpLogs.Text = My.Resources.FiberViewResource.rs_frmSelectMainView_tpLogs_T
        Me.tpParameters.Text = My.Resources.FiberViewResource.rs_frmSelectMainView_tpParameters_T
        Me.tpProcessCycleEditor.Text = My.Resources.FiberViewResource.rs_frmSelectMainView_tpProcessCycleEditor_T
        Me.tpSystemOverview.Text = My.Resources.FiberViewResource.rs_frmSelectMainView_tpSystemOverview_T
        Me.tpMaintenance.Text = My.Resources.FiberViewResource.rs_frmSelectMainView_tpMaintenance_T
        Me.tpSystem.Text = My.Resources.FiberViewResource.rs_System
        Me.tpLaserModules.Text = My.Resources.FiberViewResource.rs_Laser_Module
        Me.tpControllerLogs.Text = My.Resources.FiberViewResource.rs_Control & " " & My.Resources.FiberViewResource.rs_Logs
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.tabSelectMainView.SelectedTab = Me.tpParameters
        tabPages = tabSelectMainView
        selectedTab = tpParameters
    End Sub

    Private Sub frmSelectMainView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteLanguageStringsAuto()

        ' Runs before any tab is removed, while position 3 still matches MainViewTabs.
        Me.tabSelectMainView.TabPages.Item(MainViewTabs.ProcessCycleEditor).Enabled = clsLaserSpec.booProcessCyclesSupported
        Me.tabSelectMainView.SelectedTab = tpParameters
        tabPages = tabSelectMainView
        selectedTab = tpParameters


        'remove the laser modules tab for other laser styles
        If Not clsLaserSpec.byLaserStyle = 129 Then
            Me.tabSelectMainView.Controls.Remove(tpLaserModules)
        End If

        If Not clsLaserSpec.booControlLogsAvailable Then
            Me.tabSelectMainView.Controls.Remove(tpControllerLogs)
        End If

    End Sub

    Private Sub tabSelectMainView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabSelectMainView.Click
        ' each tab click switches form and sets button appearance for selected tab
        ' this is required to overcome the tabcontrol design sets which sets colour of button when underlying form switches

        Select Case Me.tabSelectMainView.SelectedIndex

            Case 0
                'select System Tab irrespective of last tab 
                booSwitchFormRequest = True
                eRequiredForm = eDisplayForms.SystemStatus
                ' The System tab is never left selected. The request is sent and the strip snaps
                ' back to selectedTab, which is not updated here.
                Me.tabSelectMainView.SelectedTab = selectedTab

            Case 1
                'monitors
                eRequiredForm = eDisplayForms.SystemOverview
                booSwitchFormRequest = True
                selectedTab = tpSystemOverview

            Case 2
                'parameter editor
                eRequiredForm = eDisplayForms.ParameterEditor
                booSwitchFormRequest = True
                selectedTab = tpParameters

            Case 3
                'Edit groups
                eRequiredForm = eDisplayForms.ProcessCycleEditor
                booSwitchFormRequest = True
                selectedTab = tpProcessCycleEditor


            Case 4
                'Logs
                eRequiredForm = eDisplayForms.Logs
                booSwitchFormRequest = True
                selectedTab = tpLogs


            Case 5
                'Maintenance
                eRequiredForm = eDisplayForms.Maintenance
                booSwitchFormRequest = True
                selectedTab = tpMaintenance

            ' IndexOf gives -1 for a removed tab, which never equals the index of the clicked tab,
            ' so that case is skipped. With laser modules removed, controller logs sits at 6 and
            ' matches the next case instead. The fixed indices 0 to 5 are tested first.
            Case Me.tabSelectMainView.TabPages.IndexOf(tpLaserModules)
                'Laser Modules
                eRequiredForm = eDisplayForms.LaserModules
                booSwitchFormRequest = True
                selectedTab = tpLaserModules

            Case Me.tabSelectMainView.TabPages.IndexOf(tpControllerLogs)
                'Controller Logs
                eRequiredForm = eDisplayForms.ControllerLogs
                booSwitchFormRequest = True
                selectedTab = tpControllerLogs

        End Select

    End Sub
    ''' <summary>
    ''' Lets other code reach the tab control without a form reference; it returns the shared field.
    ''' </summary>
    Public Shared ReadOnly Property GetTabPages() As TabControl
        Get
            Return tabPages
        End Get
    End Property

    Private Sub tabSelectMainView_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tabSelectMainView.SelectedIndexChanged


        ' each tab click switches form and sets button appearance for selected tab
        ' this is required to overcome the tabcontrol design sets which sets colour of button when underlying form switches

        Select Case Me.tabSelectMainView.SelectedIndex
            ' Cases 0 and 1 need no permission, 2 and 3 need level 2, and 4 onward need level 3.
            ' These indices are fixed, so controller logs at 6 after a removal still gets the
            ' level-3 check.
            Case 0
            Case 1
            Case 2
                'parameter editor
                SetSelectedProgrammerTab()
            Case 3
                'Edit groups
                SetSelectedProgrammerTab()
            Case 4
                'Logs
                SetSelectedMaintenanceTab()
            Case 5
                'Maintenance
                SetSelectedMaintenanceTab()
            Case 6
                'Laser Modules
                SetSelectedMaintenanceTab()
            Case 7
                'Controller Logs
                SetSelectedMaintenanceTab()

        End Select

    End Sub
    Private Sub SetSelectedProgrammerTab()
        ' Sends the user to the overview tab when level 2 is not granted. That reselection raises
        ' SelectedIndexChanged again with index 1, which does nothing.
        If NoPermisionAtThisAccessLevel(2, Me) Then
            Me.tabSelectMainView.SelectedTab = tpSystemOverview
        End If
    End Sub

    Private Sub SetSelectedMaintenanceTab()
        If NoPermisionAtThisAccessLevel(3, Me) Then

            ' Falls back to the last allowed tab by matching its text, otherwise to parameters.
            ' Choosing parameters raises SelectedIndexChanged again with index 2, so the level-2
            ' check then runs on that fallback.
            If selectedTab.Text = tpSystemOverview.Text Then
                Me.tabSelectMainView.SelectedTab = tpSystemOverview
            ElseIf selectedTab.Text = tpProcessCycleEditor.Text Then
                Me.tabSelectMainView.SelectedTab = tpProcessCycleEditor
            Else
                Me.tabSelectMainView.SelectedTab = tpParameters
            End If

            ' Recorded so the System tab and later fallbacks return here rather than to the
            ' refused tab.
            selectedTab = Me.tabSelectMainView.SelectedTab
        End If
    End Sub

End Class
