Imports FiberView.Compatibility


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLaserModules
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its window handle and controls even if
        ' disposing the component list throws.
        Try
            ' Components are only disposed on an explicit Dispose call; when disposing is False,
            ' the call comes from the finalizer and other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region " FIBERVIEW FORM DECLARATIONS "
    ' Independent Y scale 
    Private scrHeight As Integer
    ' Used to control whether or not the form is docked or redocked  
    ' Used to hold information on modules to configure 
    ' Up and down Arrow for the datagrid row highligting control

    ' Status Grid - identifies the Control annd Alarms columns which have column span of 2
    ' Define the Configurations for the Laser and Limits Grids 


    ' Modules Grid - identifies the correct procedure to call for each cell click 

    ' Generic Data context for Read / Write data functions
    Private data As Object

    ' Define a dictionary so that when a datagrid is passed as a key, the appropriate option is obtained 
    ' Book keeping ... despite what you might think, this bool is used as a proxy for "form has been constructed ..."
#End Region


#Region " FORM GLOBALS "

    ' The laser module in the co-ordinates of the laser card - needed to uniquely identify module when
    ' Function(s) called via Delegates.

    ' Used in the ActivateControlMode procedures to decide if laser module is enabled
#End Region
End Class
