' Implements a scrolling strip-chart control. A timer samples the current Value at the refresh
' rate, appends it to a history list whose length is capped at half the control width, and asks
' for a repaint. OnPaint draws a grid whose vertical lines slide left in step with the data, up to
' four horizontal level lines, and one segment for each adjacent pair of samples. The newest
' sample sits at the right edge and samples are two pixels apart. The timer handler,
' SetInitialValues, ClearDisplay, OnPaint and OnResize all share the history list, and each locks
' the list itself before touching it.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Timers
Imports System.Math

<ToolboxBitmap("tracker.bmp"), System.ComponentModel.Description("Tracker - Windows Forms Custom Control")> _
Partial Public Class Tracker
    Inherits System.Windows.Forms.Control

    ''' <summary>
    ''' Horizontal phase of the vertical grid lines in pixels. Each timer tick and each preloaded
    ''' value advances it, so the grid scrolls with the plot.
    ''' </summary>
    Private mover As Integer = 0

    ''' <summary>
    ''' Drives sampling. Its handler is attached and the timer started in the constructor, so
    ''' recording begins as soon as the control exists, whether or not Value has been set.
    ''' </summary>
    Dim tmrRefresh As New System.Timers.Timer

    ''' <summary>
    ''' values holds the sampled readings, oldest first, as boxed objects. mValue is only the latest
    ''' reading and reaches the list when the timer next fires.
    ''' </summary>
    Private mValue As Single, values As New ArrayList(), mMinimum As Integer = 0, mMaximum As Integer = 100
    Private mMinimumRefreshRate As Integer = 100, mMaximumRefreshRate As Integer = 2000
    Private mDisplayGrid As Boolean = True

    Private mGridSpacing As Integer = 12

    Private mPlotPen As Pen = Pens.DarkGreen, mGridPen As Pen = Pens.White, mOffScalePen As Pen = Pens.Pink
    Private mAlarmLevelPen As Pen = Pens.Red, mWarningLevelPen As Pen = Pens.Gold
    Private mDisplayAlarmLevel As Boolean = True, mDisplayWarningLevel As Boolean = True
    Private mDisplayLowAlarmLevel As Boolean = False, mDisplayLowWarningLevel As Boolean = False
    Private mAlarmLevel As Single = 0
    Private mWarningLevel As Single = 0
    Private mLowAlarmLevel As Single = 0
    Private mLowWarningLevel As Single = 0
    Private mRefreshRate As Integer = 1000

    ''' <summary>
    ''' Pixels per sample. The list capacity is Width / intDivision, and OnPaint spaces points by a
    ''' literal 2 pixels, so the two must change together. A 200-pixel-wide control keeps 100
    ''' samples.
    ''' </summary>
    Private Const intDivision = 2

    Dim DefSize As New Size(200, 100)

    Public Sub New()
        InitializeComponent()


        ' this makes our window flicker less when rendered 
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)

        AddHandler tmrRefresh.Elapsed, AddressOf UpdateProcess
        ' The interval is taken from the field directly here, so the clamp in RefreshRate applies
        ' only to later changes.
        tmrRefresh.Interval = mRefreshRate
        tmrRefresh.Enabled = True

    End Sub

    'this will redraw and add data every x milliseconds
    <Category("Behavior"), DefaultValue(1000), Description("The refresh rate of the graph.")> _
    Public Property RefreshRate() As Integer
        Get
            Return mRefreshRate
        End Get
        Set(ByVal Value As Integer)
            ' Out-of-range rates are pinned rather than rejected, so 50 becomes 100 and 5000
            ' becomes 2000. The new interval is applied to the already running timer.
            If Value > mMaximumRefreshRate Then
                mRefreshRate = mMaximumRefreshRate
            ElseIf Value < mMinimumRefreshRate Then
                mRefreshRate = mMinimumRefreshRate
            Else
                mRefreshRate = Value
            End If
            tmrRefresh.Interval = mRefreshRate
        End Set
    End Property

    'displays grid lines if true
    <Category("Behavior"), DefaultValue(True), Description("Display grid lines.")> _
    Public Property DisplayGrid() As Boolean
        Get
            Return mDisplayGrid
        End Get
        Set(ByVal Value As Boolean)
            mDisplayGrid = Value
            Invalidate()
        End Set
    End Property

    'grid location
    <Category("Behavior"), DefaultValue(12), Description("The grid spacing.")> _
    Public Property GridSpacing() As Integer
        Get
            Return mGridSpacing
        End Get
        Set(ByVal Value As Integer)
            ' Zero or negative spacing is ignored, which prevents a division by zero in OnPaint's
            ' grid loops. No repaint is requested, so a new spacing shows at the next tick.
            If Value > 0 Then
                mGridSpacing = Value
            End If
        End Set
    End Property

    <Category("Behavior"), DefaultValue(True), Description("Display alarm level line.")> _
    Public Property DisplayAlarmLevel() As Boolean
        Get
            Return mDisplayAlarmLevel
        End Get
        Set(ByVal Value As Boolean)
            mDisplayAlarmLevel = Value
            Invalidate()
        End Set
    End Property

    <Category("Behavior"), DefaultValue(True), Description("Display warning level line.")> _
    Public Property DisplayWarningLevel() As Boolean
        Get
            Return mDisplayWarningLevel
        End Get
        Set(ByVal Value As Boolean)
            mDisplayWarningLevel = Value
            Invalidate()
        End Set
    End Property

    <Category("Behavior"), DefaultValue(False), Description("Display alarm level line.")> _
    Public Property DisplayLowAlarmLevel() As Boolean
        Get
            Return mDisplayLowAlarmLevel
        End Get
        Set(ByVal Value As Boolean)
            mDisplayLowAlarmLevel = Value
            Invalidate()
        End Set
    End Property

    <Category("Behavior"), DefaultValue(False), Description("Display warning level line.")> _
    Public Property DisplayLowWarningLevel() As Boolean
        Get
            Return mDisplayLowWarningLevel
        End Get
        Set(ByVal Value As Boolean)
            mDisplayLowWarningLevel = Value
            Invalidate()
        End Set
    End Property

    <Category("Behavior"), Description("The current value of Tracker, in the range specified by the Minimum and Maximum properties.")> _
    Public Property Value() As Single
        Get
            Return mValue
        End Get
        Set(ByVal Value As Single)
            ' The value is only stored and gets plotted when the timer next samples it. Setting it
            ' several times within one interval records just the last value.
            mValue = Value
        End Set
    End Property

    <Category("Behavior"), DefaultValue(0), Description("The minimum display value.")> _
    Public Property Minimum() As Integer
        Get
            Return mMinimum
        End Get
        Set(ByVal Value As Integer)
            ' Minimum is pinned to Maximum rather than allowed above it, so moving the range
            ' upward needs Maximum set first. For example, from 0..100, setting Minimum to 200
            ' yields 100..100. An empty range is allowed and makes OnPaint draw only the grid.
            If Value > mMaximum Then
                mMinimum = mMaximum
            Else
                mMinimum = Value
            End If
            Invalidate()
        End Set
    End Property

    <Category("Behavior"), DefaultValue(100), Description("The maximum display value.")> _
    Public Property Maximum() As Integer
        Get
            Return mMaximum
        End Get
        Set(ByVal Value As Integer)
            ' Mirror of Minimum: Maximum cannot drop below Minimum, so moving the range downward
            ' needs Minimum set first.
            If Value < mMinimum Then
                mMaximum = mMinimum
            Else
                mMaximum = Value
            End If
            Invalidate()
        End Set
    End Property

    <Category("Behavior"), Description("The plot pen colour.")> _
    Public Property PlotPen() As Pen
        Get
            Return mPlotPen
        End Get
        Set(ByVal Value As Pen)
            mPlotPen = Value
            Invalidate()
        End Set
    End Property

    'this gets/sets a gridpen
    <Category("Behavior"), Description("The grid pen colour.")> _
    Public Property GridPen() As Pen
        Get
            Return mGridPen
        End Get
        Set(ByVal Value As Pen)
            mGridPen = Value
            Invalidate()
        End Set
    End Property

    'this gets or sets a pen to use for off-scale readings
    <Category("Behavior"), Description("The off scale pen colour.")> _
    Public Property OffScalePen() As Pen
        Get
            Return mOffScalePen
        End Get
        Set(ByVal Value As Pen)
            mOffScalePen = Value
            Invalidate()
        End Set
    End Property

    'gets/sets a pen to use for the alarmlevel line
    <Category("Behavior"), Description("The alarm level pen colour.")> _
    Public Property AlarmLevelPen() As Pen
        Get
            Return mAlarmLevelPen
        End Get
        Set(ByVal Value As Pen)
            mAlarmLevelPen = Value
            Invalidate()
        End Set
    End Property

    'gets/sets a pen to use for the warninglevel line
    <Category("Behavior"), Description("The warning level pen colour.")> _
    Public Property WarningLevelPen() As Pen
        Get
            Return mWarningLevelPen
        End Get
        Set(ByVal Value As Pen)
            mWarningLevelPen = Value
            Invalidate()
        End Set
    End Property

    <Category("Behavior"), Description("The alarm level value.")> _
    Public Property AlarmLevel() As Single
        Get
            Return mAlarmLevel
        End Get
        Set(ByVal Value As Single)
            ' Level values do not request a repaint. A change appears at the next paint, which the
            ' timer triggers every tick.
            mAlarmLevel = Value
        End Set
    End Property

    <Category("Behavior"), Description("The warning level value.")> _
    Public Property WarningLevel() As Single
        Get
            Return mWarningLevel
        End Get
        Set(ByVal Value As Single)
            mWarningLevel = Value
        End Set
    End Property

    <Category("Behavior"), Description("The alarm level value.")> _
    Public Property LowAlarmLevel() As Single
        Get
            Return mLowAlarmLevel
        End Get
        Set(ByVal Value As Single)
            mLowAlarmLevel = Value
        End Set
    End Property

    <Category("Behavior"), Description("The warning level value.")> _
    Public Property LowWarningLevel() As Single
        Get
            Return mLowWarningLevel
        End Get
        Set(ByVal Value As Single)
            mLowWarningLevel = Value
        End Set
    End Property

    ''' <summary>
    ''' Empties the history under the shared lock. No repaint is requested, so the old trace stays
    ''' visible until the next tick.
    ''' </summary>
    Public Sub ClearDisplay()
        SyncLock values
            values.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Preloads the history with the same append-or-shift rule as a timer tick. The grid phase
    ''' advances once per value, so the grid ends where live sampling would have left it. When more
    ''' values arrive than the width holds, only the last Width / 2 remain.
    ''' </summary>
    Public Sub SetInitialValues(ByVal InitialValues As System.Collections.ArrayList) 'InitialValues is a list of values read in before opening the main form
        Try
            Dim e As Integer
            SyncLock values
            For e = 0 To InitialValues.Count - 1
                If (mover >= (mGridSpacing - 2)) Then mover = 0 Else mover += 2
                If values.Count < Width / intDivision Then
                    values.Add(InitialValues(e))
                Else
                    Dim i As Integer
                    ' When the list is full, every element moves down one place and the oldest is
                    ' dropped. The new value then overwrites the last slot, so the count stays at
                    ' capacity.
                    For i = 0 To values.Count - 2
                        values(i) = values(i + 1)
                    Next
                    ' This guards the zero-capacity case. With Width 0 nothing can be added, the
                    ' list stays empty, and Count - 1 would be -1.
                    If values.Count > 0 Then
                        values(values.Count - 1) = InitialValues(e)
                    End If
                End If
            Next e
            End SyncLock
        Catch
        End Try
        Invalidate()
    End Sub

    'this will update the graph with the newly read value
    Private Sub UpdateProcess(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' The grid phase steps 2 pixels per tick and wraps at mGridSpacing - 2; with a spacing of
        ' 12 it cycles 0, 2, 4, 6, 8, 10, 0.
        If (mover >= (mGridSpacing - 2)) Then mover = 0 Else mover += 2
        SyncLock values
        ' Same append-or-shift rule as SetInitialValues, applied to the single latest reading.
        If (values.Count < Width / intDivision) Then
            values.Add(mValue)
        Else
            Dim i As Integer
            For i = 0 To values.Count - 2
                values(i) = values(i + 1)
            Next
            If values.Count > 0 Then
                values(values.Count - 1) = mValue
            End If
        End If
        End SyncLock
        ' Invalidate only queues a repaint; the drawing itself happens in OnPaint.
        Invalidate()
    End Sub

    'draws the actual control
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)


        ' draw grid 
        If mDisplayGrid Then
            Dim i As Integer

            ' Horizontal lines sit at fixed multiples of the spacing. Height 100 and spacing 12
            ' give CInt(8.33) = 8 lines, at y = 12 through 96.
            For i = 1 To CInt(Height / mGridSpacing)
                e.Graphics.DrawLine(mGridPen, 0, i * mGridSpacing, Width, i * mGridSpacing)
            Next i

            ' Vertical lines are shifted left by the current phase, so they move 2 pixels per tick
            ' like the plot. Width 200 gives 17 lines, the last at 204 minus the phase.
            For i = 1 To CInt(Width / mGridSpacing)
                e.Graphics.DrawLine(mGridPen, (i * mGridSpacing) - mover, 0, (i * mGridSpacing) - mover, Height)
            Next i
        End If

        Try
            ' An empty range would divide by zero in every mapping below, so only the grid is
            ' drawn.
            If Maximum - Minimum = 0 Then Return

            If DisplayAlarmLevel Then
                ' A level maps to y = Height * (Maximum - level) / (Maximum - Minimum), with the
                ' level rounded to an integer first. Height 100, range 0..100 and AlarmLevel 80
                ' give y = 20. A value equal to Minimum lands on the bottom edge.
                e.Graphics.DrawLine(mAlarmLevelPen, 0, CInt(Height * (Maximum - CInt(AlarmLevel)) / (Maximum - Minimum)), Width, CInt(Height * (Maximum - CInt(AlarmLevel)) / (Maximum - Minimum)))
            End If

            If DisplayWarningLevel Then
                e.Graphics.DrawLine(mWarningLevelPen, 0, CInt(Height * (Maximum - CInt(WarningLevel)) / (Maximum - Minimum)), Width, CInt(Height * (Maximum - CInt(WarningLevel)) / (Maximum - Minimum)))
            End If

            If DisplayLowAlarmLevel Then
                ' The low levels reuse the alarm and warning pens, so the high and low lines of
                ' each kind share a colour.
                e.Graphics.DrawLine(mAlarmLevelPen, 0, CInt(Height * (Maximum - CInt(LowAlarmLevel)) / (Maximum - Minimum)), Width, CInt(Height * (Maximum - CInt(LowAlarmLevel)) / (Maximum - Minimum)))
            End If

            If DisplayLowWarningLevel Then
                e.Graphics.DrawLine(mWarningLevelPen, 0, CInt(Height * (Maximum - CInt(LowWarningLevel)) / (Maximum - Minimum)), Width, CInt(Height * (Maximum - CInt(LowWarningLevel)) / (Maximum - Minimum)))
            End If

            Dim intIndex As Integer
            SyncLock values
            ' Each pass draws the segment from sample intIndex at x = Width - 2 * (Count -
            ' intIndex) back to its predecessor 2 pixels to the left. The newest sample sits at
            ' Width - 2. With Width 200 and 100 samples, index 1 spans x = 2 to 0.
            For intIndex = 1 To values.Count - 1
                Dim intPlot As Integer = CInt(values(intIndex))
                ' The predecessor is clamped to one unit beyond the scale. A segment leaving an
                ' off-scale reading therefore starts just outside the edge instead of far off the
                ' control.
                Dim intPrevious As Integer = Min(Max(CInt(values(intIndex - 1)), Minimum - 1), Maximum + 1)
                ' Only the current sample picks the pen. A segment coming back into range from an
                ' off-scale reading is drawn with the plot pen.
                If CInt(values(intIndex)) > Maximum Then
                    ' The reading is plotted one unit past the limit so its
                    ' segment is drawn just outside the plot area. For example, Maximum 100 and
                    ' Height 100 plot 101, which maps to y = -1.
                    intPlot = Maximum + 1
                    e.Graphics.DrawLine(mOffScalePen, (Width - 2 * (values.Count - intIndex)), CInt(Height * (Maximum - intPlot) / (Maximum - Minimum)), (Width - 2 * (values.Count - intIndex + 1)), _
                        CInt(Height * (Maximum - intPrevious) / (Maximum - Minimum)))

                ElseIf CInt(values(intIndex)) < Minimum Then
                    ' Same clamp below the scale: Minimum 0 plots -1, which lands one unit past
                    ' the bottom edge.
                    intPlot = Minimum - 1

                    e.Graphics.DrawLine(mOffScalePen, (Width - 2 * (values.Count - intIndex)), CInt(Height * (Maximum - intPlot) / (Maximum - Minimum)), (Width - 2 * (values.Count - intIndex + 1)), _
                        CInt(Height * (Maximum - intPrevious) / (Maximum - Minimum)))
                Else

                    e.Graphics.DrawLine(mPlotPen, (Width - 2 * (values.Count - intIndex)), CInt(Height * (Maximum - intPlot) / (Maximum - Minimum)), (Width - 2 * (values.Count - intIndex + 1)), _
                        CInt(Height * (Maximum - intPrevious) / (Maximum - Minimum)))
                End If
            Next
            End SyncLock
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' With this default 200 by 100 size, the history holds 100 samples.
    ''' </summary>
    Protected Overrides ReadOnly Property DefaultSize() As System.Drawing.Size
        Get
            Dim size As New System.Drawing.Size
            size = DefSize
            Return size

        End Get
    End Property

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        SyncLock values
            ' Shrinking drops the oldest samples from the front, so the newest stay at the right
            ' edge. For example, 80 samples and a new width of 100 remove 30. Growing leaves the
            ' list alone, and later ticks fill the extra room.
            If values.Count > Width / intDivision Then
                values.RemoveRange(0, values.Count - CInt(Width / intDivision))
            End If
        End SyncLock
    End Sub

End Class
