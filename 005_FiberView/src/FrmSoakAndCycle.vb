' Partial designer half of the soak-and-cycle settings form: it declares the form's label, combo
' box, grid columns and layout panels as WithEvents fields so their events can be handled with
' Handles clauses. Dispose releases the designer's component container before the base form cleans
' up. Private fields keep the soak start time, a time span, file and directory path strings, a
' cycle step duration and a wait flag. Two user32 functions are declared for finding a window and
' bringing it to the front.
Option Explicit On

Imports LaserData

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSoakAndCycle
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's disposal run even if disposing the components throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed components
            ' are left alone; the container is also skipped if it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chSamplesAfterAlarm As System.Windows.Forms.Label
    Friend WithEvents samplesNumberAfterAlarmComboBx As System.Windows.Forms.ComboBox
    Friend WithEvents lblSoakAndCycle As System.Windows.Forms.Label
    ''' <summary>
    ''' Nine grid columns: two check box, two combo box and five text columns.
    ''' </summary>
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SoakItemEnabled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CurrentValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Phase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParameterSet As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents LaserAction As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Hours As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Minutes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Seconds As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Enable As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel

#Region " private Declarations "

    'CYCLING PROPERTIES
    'SOAKING PROPERTIES
    ''' <summary>
    ''' DateTime.Now follows the system clock, so differences taken from it shift if the clock is
    ''' changed during a run.
    ''' </summary>
    Private dateTimeSoakStarted As DateTime
    Private timediff As TimeSpan
    Private soakFile As String
    Private soakDirectory As String
    Private soakPath As String
    Private cycleStepDuration As Long
    Private waitingForParamSetChange As Boolean

#Region " Dll Imports and Methods "
    ''' <summary>
    ''' The ANSI FindWindowA export matches a window by class name and title and returns IntPtr.Zero
    ''' when none matches.
    ''' </summary>
    Private Declare Function FindWindow Lib "user32.dll" Alias _
    "FindWindowA" (ByVal lpClassName As String, ByVal _
    lpWindowName As String) As IntPtr

    ''' <summary>
    ''' The Win32 function returns nonzero on success, so its result is declared as Integer rather
    ''' than Boolean.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As IntPtr) As Integer

#End Region


#End Region

End Class
