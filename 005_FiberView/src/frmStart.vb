Option Strict Off
Option Explicit On

Imports FibervVewClassLibEvent = FiberViewClassLib.clsLaserserverEvents
Imports FiberView.CustomControlLibraries
Imports System.IO
Imports System.Threading
Imports System.Diagnostics

''' <summary>
''' Class: frmStart
''' </summary>
''' <remarks></remarks>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStart
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private autoConnect As Boolean


    ''' <summary>
    ''' Shared, so every frmStart instance and any other class see the same single laser server
    ''' connection; replacing it affects them all.
    ''' </summary>
    Public Shared LaserServerConnection As PRIRIVIK.LaserServer


    ''' <summary>
    ''' Keep track of last Process Cycle number.  Triggers and event when Laser server changes this number
    ''' </summary>
    ''' <remarks></remarks>
    Private intOldActiveProcessCycleNumber As Int32

    ''' <summary>
    ''' Keep track of last User Defined Shape number.  Triggers and event when Laser server changes this number
    ''' </summary>
    ''' <remarks></remarks>
    Private bytOldActiveUserDefinedShapeNumber As Byte

    ''' <summary>
    ''' Starts False, meaning no lost server connection has been recorded yet.
    ''' </summary>
    Private booServerConnectionLost As Boolean
    ''' <summary>
    ''' Immediately populates the User Defined Shape Text Box after the file loads
    ''' </summary>
    ''' <remarks></remarks>
    Private booReadLibraryShapeAfterLoadCompletes As Boolean
    ''' <summary>
    ''' Immediately populates the Process Cycle data once it is loaded
    ''' </summary>
    ''' <remarks></remarks>
    Private booReadProcessCycleDataAfterLoadCompletes As Boolean

    'Program will search for laser and only looks at Com port once to connect


    'Keeps track of how long with established communications status
    ''' <summary>
    ''' Same Short limit of 32767 applies to this countdown value.
    ''' </summary>
    Private countDownConnection As Short

    'Baud rate list

    'Used to track if laser connection is trying to connect or already connected





    ''' <summary>
    ''' The debugger steps over this method rather than into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit Dispose, never from the finalizer
        ' path, and only if the designer created the container.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        ' Always runs, even when there is no components container, so the form's own handle and
        ' resources are still released.
        MyBase.Dispose(disposing)
    End Sub

End Class
