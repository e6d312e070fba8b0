Imports FLCONST
Imports FLSER
Imports FiberView.FVCONST
Imports FiberView.FVLIBShapeEditor
Imports FiberView.FVShapeEditor

Imports LaserData.LaserDataManipulation
Imports LaserData.LDDataType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmShapeEditor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'PictureBox drawing constants
    Private Const cGrabHandleWidth As Integer = 6

    'Conversion Constants
    Private Const cToPercentage As Integer = 100
    ''' <summary>
    ''' A Single time in seconds times this gives microseconds, e.g. 0.000025 s becomes 25. The
    ''' factor fits easily within Integer range.
    ''' </summary>
    Private Const cSecondsToMicroseconds As Integer = 1000000

    'Dragging constants
    Private intLockedLeftPosition As Integer
    Private intLockedTopPosition As Integer

    'Dragging Points on the graph

    'Collection for history functionality

    'Pop down menu definitions

    'Graph Properties
    Private intYAxisLength As Integer
    Private intXAxisLength As Integer
    ''' <summary>
    ''' Screen pixels per unit on each axis. As a worked number, a 400 pixel axis spanning 100
    ''' percent gives 4 pixels per percent.
    ''' </summary>
    Private sinPixelsPerPercent As Single
    Private sinPixelsPerUnitDuration As Single

    'Relative display parameters
    ''' <summary>
    ''' The four marker points are Nothing until assigned.
    ''' </summary>
    Private objRelativeModePeakStartPoint As objDataPoint
    Private objRelativeModePeakEndPoint As objDataPoint
    Private objRelativeModeWidthStartPoint As objDataPoint
    Private objRelativeModeWidthEndPoint As objDataPoint

    'Zoom parameters

    'Flags for setting graph type
    Private eGraphType As GraphTypes
    Private eInsertionObject As InsertionObjects

    'Flag that controls how the most recent library shape to load was loaded

    'Variables for controlling library shape loading
End Class
