' Shows a two-tab strip, System and Parameters, that requests a form switch through eRequiredForm
' and booSwitchFormRequest whenever the selection changes. A timer polls the laser server's
' processing mode and switches the second tab's caption between cycles and parameters. Each
' caption change also requests the parameters form and selects that tab. The tab text serves as
' state, so the request is raised once per mode change rather than on every tick. The timer is
' stopped when the form closes.
Imports FiberView.modFiberViewConst
Imports System.Resources
Imports FiberView.modAppDefs
Imports FiberView.modLaserDefs

Imports LaserControlInterface


Public Class frmSelectOverView

    ''' <summary>
    ''' Positions of the two tabs; Parameters indexes the tab whose caption the timer changes.
    ''' </summary>
    Private Enum OverViewTabs
        System = 0
        Parameters = 1
    End Enum

    Private Sub WriteLanguageStringsAuto()

        Me.Text = My.Resources.FiberViewResource.rs_frmSelectOverView_frmSelectOverView_T
        Me.tpSystem.Text = My.Resources.FiberViewResource.rs_System
        Me.tpParameters.Text = My.Resources.FiberViewResource.rs_frmSelectOverView_tpParameters_T
    End Sub

    Public Sub frmSelectOverView_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()
        Me.tabSelectOverview.SelectedTab = tpSystem

    End Sub

    ''' <summary>
    ''' Narrows SelectedIndex to Byte, so Get expects a tab to be selected. Set selects by position
    ''' and so raises SelectedIndexChanged.
    ''' </summary>
    Public Property TabIndexSelected() As Byte
        Get
            Return Me.tabSelectOverview.SelectedIndex
        End Get
        Set(ByVal value As Byte)
            Me.tabSelectOverview.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Bound to SelectedIndexChanged, not Click, so selections made in code, such as by the timer
    ''' or TabIndexSelected, also send a request.
    ''' </summary>
    Public Sub tabSelectOverView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabSelectOverview.SelectedIndexChanged

        ' each tab click switches form and sets button appearance for selected tab
        ' this is required to overcome the tabcontrol design sets which sets colour of button when underlying form switches
        Select Case Me.tabSelectOverview.SelectedIndex

            Case 0
                'system monitor
                eRequiredForm = eDisplayForms.System
                booSwitchFormRequest = True

            Case 1
                'system overview + parameter editor
                eRequiredForm = eDisplayForms.Parameters
                booSwitchFormRequest = True

        End Select
    End Sub

    Private Sub tmrUpdateDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick

        ' Processing mode 1 shows the cycles caption, and any other mode shows the parameters
        ' caption.
        If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = CType(1, FLCONST2.LaserConstants.ProcessingMode) Then
            ' Acts only when the caption differs, so a steady mode changes nothing. On a switch,
            ' the same parameters form is requested whichever caption is shown.
            If Not Me.tabSelectOverview.TabPages(OverViewTabs.Parameters).Text = My.Resources.FiberViewResource.rs_frmSelectOverView_Cycles Then
                Me.tabSelectOverview.TabPages(OverViewTabs.Parameters).Text = My.Resources.FiberViewResource.rs_frmSelectOverView_Cycles
                modAppDefs.eRequiredForm = modAppDefs.eDisplayForms.Parameters
                modAppDefs.booSwitchFormRequest = True
                Me.tabSelectOverview.SelectedTab = tpParameters
            End If
        Else
            If Not Me.tabSelectOverview.TabPages(OverViewTabs.Parameters).Text = My.Resources.FiberViewResource.rs_frmSelectOverView_Parameters Then
                Me.tabSelectOverview.TabPages(OverViewTabs.Parameters).Text = My.Resources.FiberViewResource.rs_frmSelectOverView_Parameters
                modAppDefs.eRequiredForm = modAppDefs.eDisplayForms.Parameters
                modAppDefs.booSwitchFormRequest = True
                Me.tabSelectOverview.SelectedTab = tpParameters
            End If
        End If

    End Sub

    Private Sub frmSelectOverView_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stopped so no further tick reads the server connection or edits the tabs while the form
        ' closes.
        Me.tmrUpdateDisplay.Stop()
    End Sub
End Class
