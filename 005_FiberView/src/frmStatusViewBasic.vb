<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStatusViewBasic
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCabinetDoorsOpenStatus As System.Windows.Forms.Label
    Friend WithEvents lblPSUsDischargedStatus As System.Windows.Forms.Label
    Friend WithEvents lblPSUsDischarged As System.Windows.Forms.Label
    Friend WithEvents lblCabinetDoorsOpen As System.Windows.Forms.Label
    Friend WithEvents picCabinetDoorsOpen As System.Windows.Forms.PictureBox
    Friend WithEvents picPSUsDischarged As System.Windows.Forms.PictureBox
    Friend WithEvents lblPSUsReadyStatus As System.Windows.Forms.Label
    Friend WithEvents picPSUsReady As System.Windows.Forms.PictureBox
    Friend WithEvents lblPSUsReady As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' Created when the form is constructed, so this list is never Nothing.
    ''' </summary>
    Private oldWarningList As New List(Of String)
    Private booHistoryFrozen As Boolean
    Private cMenu As New ContextMenu
    ''' <summary>
    ''' This is only a starting value. Nothing in this declaration derives it from the laser.
    ''' </summary>
    Private sinCalculatedMaximumEnergy As Single = 10
    Private risingTrigger As Boolean = False ''variable needed to log the shutter close Trigger after interlock and safety card restriction have been cleared
    ''' <summary>
    ''' VB arithmetic is checked by default. Incrementing past 255 throws an OverflowException
    ''' instead of wrapping, so the counter must be reset or capped before it reaches that value.
    ''' </summary>
    Private timeoutCountEnablePSU As Byte = 0 ''counter to monitor EPC timeout upon requesting PSU enable
    Private enablePSURequest As Boolean = False ''flag that indicates a user has made a request for the EPC to enable the PSUs
    Private safeModeDelay As Integer = 0 ''amount of time in minutes that the user wishes to remain in SafeMode before the enable safe mode flag is reset

    ''' <summary>
    ''' InitializeComponent must run first. Until it does, every control field above is Nothing and
    ''' no Handles wiring exists, so any setup that touches controls belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from the finalizer. Managed objects such as the
        ' components container may already be finalized then and must not be touched. The
        ' container is also Nothing when the designer created no components that need it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths so the base form always releases its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
