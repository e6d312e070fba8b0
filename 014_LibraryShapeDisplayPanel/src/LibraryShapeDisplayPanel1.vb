' Shows one library pulse shape as a panel of labels plus a filled power-versus-time trace drawn
' on picCanvas. Assigning ShapeData fills the labels, works out the axis maxima and turns each
' segment into a canvas point stored in colDataPoints, then invalidates the canvas. The Paint
' handler rescales and draws those points into an off-screen bitmap. WhereUsed must be assigned
' before the mouse enters a minimised panel, because the hover tooltip reads strWhereUsed.
' MinimisedView hides the labels and shrinks the panel, but the labels keep their text so the
' tooltip can still show it.
Imports System.Text.RegularExpressions
Imports System.Drawing.Drawing2D

Public Class LibraryShapeDisplayPanel1
    Private myShapeData As New FiberViewClassLib.clsLibraryShape
    ''' <summary>
    ''' Set only by the MinimisedView setter; when True, the hover handlers build a tooltip from the
    ''' hidden labels' text.
    ''' </summary>
    Private booMinimisedView As Boolean = False
    ''' <summary>
    ''' When True, hovering turns the panel red and leaving restores colDefaultBackgroundColour.
    ''' </summary>
    Private booCanHighlight As Boolean = False
    ''' <summary>
    ''' Entries may be Nothing and are skipped. A Nothing first element means the shape is unused.
    ''' Index 0 is read, so the array must have at least one element.
    ''' </summary>
    Private strWhereUsed() As String
    Private ReadOnly colDefaultBackgroundColour As Object = SystemColors.Control
    ''' <summary>
    ''' Canvas points in drawing order, one per segment end, plus a trailing point at zero power
    ''' when the last segment does not end at zero.
    ''' </summary>
    Private colDataPoints As New Collection
    Private intYAxisLength As Integer
    Private intXAxisLength As Integer
    ''' <summary>
    ''' Recomputed from the current canvas size and axis maxima by CalculateAxisLengthsAndScaling
    ''' before points are placed and again on every paint.
    ''' </summary>
    Private sinPixelsPerPercent As Single
    Private sinPixelsPerUnitDuration As Single

    ''' <summary>
    ''' Defaults of 100 keep the scaling divisions finite if the canvas paints before any shape is
    ''' assigned.
    ''' </summary>
    Private sinXAxisDuration As Single = 100
    Private sinYAxisPower As Single = 100

    Private booDisplayRelative As Boolean = False
    Private objRelativeModePeakStartPoint As objDataPoint
    Private objRelativeModePeakEndPoint As objDataPoint
    Private objRelativeModeWidthStartPoint As objDataPoint
    Private objRelativeModeWidthEndPoint As objDataPoint
    ''' <summary>
    ''' Margins in pixels between the canvas edges and the axes; the axes are drawn at the left
    ''' margin and at the base margin.
    ''' </summary>
    Private cLeftMargin As Integer = 2
    Private cRightMargin As Integer = 2
    Private cBaseMargin As Integer = 2
    Private cTopMargin As Integer = 2

    Private Sub WriteLanguageStringsAuto()
        '$AUTOSTART
        labShape.Text = My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_labShape_T
        labName.Text = My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_labName_T
        labSegments.Text = My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_labSegments_T
        labUsedIn.Text = My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_labUsedIn_T
        labMaxX.Text = My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_labMaxX_T
        labMaxY.Text = My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_labMaxY_T
        '$AUTOEND
    End Sub

    Private Sub LibraryShapeDisplayPanel1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        WriteLanguageStringsAuto()
    End Sub

    ''' <summary>
    ''' The panel and picCanvas each handle enter and leave, so the highlight and tooltip still
    ''' apply when the pointer moves straight onto the canvas. The tooltip is rebuilt on each entry,
    ''' so it always reflects the current label values.
    ''' </summary>
    Private Sub LibraryShapeDisplayPanel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        If booMinimisedView Then
            ToolTip1.SetToolTip(picCanvas, My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Shape___ & labShapeVal.Text & Environment.NewLine & My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Name___ & labNameVal.Text & Environment.NewLine & My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Used_In___ & CreateShortUsedInString() & Environment.NewLine & My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Segments___ & labSegmentsVal.Text & Environment.NewLine & My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Max_X___ & labMaxXVal.Text & Environment.NewLine & My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Max_Y___ & labMaxYVal.Text)
        End If

        If booCanHighlight Then
            BackColor = Color.Red
        End If

    End Sub

    Private Sub LibraryShapeDisplayPanel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        If booCanHighlight Then
            BackColor = colDefaultBackgroundColour
        End If
    End Sub

    ''' <summary>
    ''' Same tooltip and highlight as the panel's own MouseEnter, applied when the pointer is over
    ''' the canvas itself.
    ''' </summary>
    Private Sub picCanvas_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCanvas.MouseEnter
        If booMinimisedView Then
            ToolTip1.SetToolTip(picCanvas, My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Shape___ & labShapeVal.Text & Environment.NewLine & My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Name___ & labNameVal.Text & Environment.NewLine & My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Used_In___ & CreateShortUsedInString() & Environment.NewLine & My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Segments___ & labSegmentsVal.Text & Environment.NewLine & My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Max_X___ & labMaxXVal.Text & Environment.NewLine & My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Max_Y___ & labMaxYVal.Text)
        End If
        If booCanHighlight Then
            BackColor = Color.Red
        End If
    End Sub

    Private Sub picCanvas_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCanvas.MouseLeave
        If booCanHighlight Then
            BackColor = colDefaultBackgroundColour
        End If
    End Sub
    ''' <summary>
    ''' Forwards a double-click on the canvas to the owner, with this panel as the sender.
    ''' </summary>
    Public Event DisplayAreaDoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs)

    Private Sub DisplayArea_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCanvas.DoubleClick

        RaiseEvent DisplayAreaDoubleClick(Me, e)

    End Sub

    ''' <summary>
    ''' Only a True value changes the layout. Assigning False records the flag but leaves the labels
    ''' hidden and the size unchanged.
    ''' </summary>
    Public WriteOnly Property MinimisedView() As Boolean
        Set(ByVal Value As Boolean)
            booMinimisedView = Value
            If booMinimisedView Then
                labShape.Visible = False
                labShapeVal.Visible = False
                labName.Visible = False
                labNameVal.Visible = False
                labUsedIn.Visible = False
                lbWhereUsed.Visible = False
                labSegments.Visible = False
                labSegmentsVal.Visible = False
                labMaxX.Visible = False
                labMaxXVal.Visible = False
                labMaxY.Visible = False
                labMaxYVal.Visible = False

                ' Fixed compact size, with the canvas moved to the top-left corner in place of the
                ' hidden labels.
                Me.Width = 162
                Me.Height = 100

                picCanvas.Left = 6
                picCanvas.Top = 6

            End If
        End Set
    End Property
    Public WriteOnly Property ShapeID() As String
        Set(ByVal Value As String)
            labShapeVal.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Each assignment rebuilds the labels and plotted points straight away through
    ''' PopulateControl.
    ''' </summary>
    Public WriteOnly Property ShapeData() As FiberViewClassLib.clsLibraryShape
        Set(ByVal Value As FiberViewClassLib.clsLibraryShape)
            myShapeData = Value
            PopulateControl()
        End Set
    End Property
    ''' <summary>
    ''' Fills the list box with the non-Nothing names. It shows the Not Used text when the first
    ''' element is Nothing, even if later elements are set.
    ''' </summary>
    Public WriteOnly Property WhereUsed() As String()
        Set(ByVal Value() As String)
            strWhereUsed = Value
            lbWhereUsed.Items.Clear()
            If strWhereUsed(0) IsNot Nothing Then
                For intX As Integer = 0 To UBound(strWhereUsed)
                    If strWhereUsed(intX) IsNot Nothing Then
                        lbWhereUsed.Items.Add(strWhereUsed(intX))
                    End If
                Next intX
            Else
                lbWhereUsed.Items.Add(My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Not_Used)
            End If
        End Set
    End Property
    Public WriteOnly Property NoBorder() As Boolean
        Set(ByVal Value As Boolean)
            If Value Then
                Me.BorderStyle = BorderStyle.None
            Else
                Me.BorderStyle = BorderStyle.FixedSingle
            End If
        End Set
    End Property
    ''' <summary>
    ''' Runs in two passes over segments 1 to NumberOfSegments. The first pass finds the total
    ''' duration (the X maximum) and the largest segment end power (the Y maximum). The second pass
    ''' scales each cumulative duration and end power into a canvas point.
    ''' </summary>
    Private Sub PopulateControl()
        Dim intCumulativeDurations As Integer = 0

        labNameVal.Text = CStr(myShapeData.clsSaveName.objActual)
        labSegmentsVal.Text = myShapeData.NumberOfSegments.objActual.ToString

        ' The Y maximum starts at 0, so end powers at or below zero never raise it.
        sinXAxisDuration = 0
        sinYAxisPower = 0

        Dim intX As Integer
        For intX = 1 To myShapeData.NumberOfSegments.objActual
            intCumulativeDurations += myShapeData.clsPulseShapeSegment(intX).SegmentDuration.objActual
            If myShapeData.clsPulseShapeSegment(intX).SegmentEndPoint.objActual > sinYAxisPower Then
                sinYAxisPower = myShapeData.clsPulseShapeSegment(intX).SegmentEndPoint.objActual
            End If
        Next
        sinXAxisDuration = intCumulativeDurations

        ' A zero axis maximum would make the scaling divide by zero, so the axis falls back to 100
        ' while the label still shows 0.
        If sinXAxisDuration = 0 Then
            sinXAxisDuration = 100
            labMaxXVal.Text = "0"
        Else
            labMaxXVal.Text = sinXAxisDuration.ToString
        End If
        If sinYAxisPower = 0 Then
            sinYAxisPower = 100
            labMaxYVal.Text = "0"
        Else
            labMaxYVal.Text = sinYAxisPower.ToString
        End If

        ' The scale must be known before the second pass can convert values to pixels.
        CalculateAxisLengthsAndScaling()
        intCumulativeDurations = 0
        Dim pntPoint As Point
        Dim objPoint As objDataPoint

        ' Each point sits at the end of its segment. For example, durations 10 then 20 give points
        ' at X values 10 and 30.
        For intX = 1 To myShapeData.NumberOfSegments.objActual
            intCumulativeDurations += myShapeData.clsPulseShapeSegment(intX).SegmentDuration.objActual
            pntPoint.X = ConvertDurationValueToXCanvasLocation(intCumulativeDurations, cLeftMargin, sinPixelsPerUnitDuration)
            pntPoint.Y = ConvertPowerValueToYCanvasLocation(myShapeData.clsPulseShapeSegment(intX).SegmentEndPoint.objActual, picCanvas.Height - cBaseMargin, sinPixelsPerPercent)
            objPoint = New objDataPoint(pntPoint, True, intCumulativeDurations, myShapeData.clsPulseShapeSegment(intX).SegmentEndPoint.objActual, False)
            colDataPoints.Add(objPoint)
        Next
        ' Adds a drop to zero power at the final time, so the trace and its fill close down onto
        ' the baseline.
        If myShapeData.clsPulseShapeSegment(myShapeData.NumberOfSegments.objActual).SegmentEndPoint.objActual <> 0 Then
            pntPoint.X = ConvertDurationValueToXCanvasLocation(intCumulativeDurations, cLeftMargin, sinPixelsPerUnitDuration)
            pntPoint.Y = ConvertPowerValueToYCanvasLocation(0, picCanvas.Height - cBaseMargin, sinPixelsPerPercent)
            objPoint = New objDataPoint(pntPoint, True, intCumulativeDurations, 0, False)
            colDataPoints.Add(objPoint)
        End If
        picCanvas.Invalidate()
    End Sub
    ''' <summary>
    ''' Adds the scaled duration to the left margin, and the Single result is converted to Integer
    ''' on return. For example, with a 150-pixel axis and a total of 300, the scale is 0.5, so a
    ''' duration of 120 maps to 2 + 60 = 62.
    ''' </summary>
    Public Shared Function ConvertDurationValueToXCanvasLocation(ByVal sinDurationValue As Single, ByVal cLeftMargin As Integer, ByVal sinPixelsPerUnitDuration As Single) As Integer
        Return cLeftMargin + (sinDurationValue * sinPixelsPerUnitDuration)
    End Function
    ''' <summary>
    ''' Canvas Y grows downward, so the scaled power is subtracted from the baseline. For example,
    ''' with baseline 102 and 2 pixels per percent, a power of 25 gives 102 − 50 = 52.
    ''' </summary>
    Public Shared Function ConvertPowerValueToYCanvasLocation(ByVal sinPowerValue As Single, ByVal intBaseLine As Integer, ByVal sinPixelsPerPercent As Single) As Single
        Return intBaseLine - (sinPowerValue * sinPixelsPerPercent)
    End Function
    ''' <summary>
    ''' Plot area is the canvas minus the margins. For example, a 104-pixel-high canvas gives a
    ''' 100-pixel Y axis, and with a Y maximum of 50 that is 2 pixels per percent.
    ''' </summary>
    Private Sub CalculateAxisLengthsAndScaling()
        intYAxisLength = picCanvas.Height - (cBaseMargin + cTopMargin)
        sinPixelsPerPercent = intYAxisLength / sinYAxisPower

        intXAxisLength = picCanvas.Width - cRightMargin - cLeftMargin
        sinPixelsPerUnitDuration = intXAxisLength / sinXAxisDuration
    End Sub
    ''' <summary>
    ''' Builds a space-separated list of only the digits of each where-used entry, with a trailing
    ''' space. For example, entries "Job 12" and "Job 7" give "12 7 ".
    ''' </summary>
    Private Function CreateShortUsedInString() As String
        Dim strShapeUseString As String = ""

        If strWhereUsed(0) IsNot Nothing Then
            For intX As Integer = 0 To UBound(strWhereUsed)
                If strWhereUsed(intX) IsNot Nothing Then
                    strShapeUseString &= GetNumberFromString(strWhereUsed(intX)) & " "
                End If
            Next intX
        Else
            lbWhereUsed.Items.Add(My.Resources.FiberViewResource.rs_LibraryShapeDisplayPanel1_Not_Used)
        End If
        Return strShapeUseString

    End Function
    ''' <summary>
    ''' Splitting on every non-digit and joining with no separator keeps only the digits in order.
    ''' For example, "A1-b23" becomes "123", and text with no digits becomes an empty string.
    ''' </summary>
    Public Shared Function GetNumberFromString(ByVal strString) As String

        Return String.Join(Nothing, Regex.Split(strString, "[^\d]"))

    End Function

    ' ********************************************************************************************************************** PAINT

    Private Sub picCanvas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCanvas.LostFocus


    End Sub
    ''' <summary>
    ''' Everything is drawn onto a bitmap first and then copied to the canvas in one call, so the
    ''' partly drawn image is never shown.
    ''' </summary>
    Private Sub picCanvas_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picCanvas.Paint

        Dim pntFirstPoint As Point
        Dim pntLastPoint As Point

        Dim colPointsArray() As Point

        Dim bmp As New Bitmap(picCanvas.ClientSize.Width, picCanvas.ClientSize.Height)
        Dim fGraphic As Graphics = Graphics.FromImage(bmp)

        Dim myLineColour As Color = Color.Green
        Dim linePen As New Pen(myLineColour, 2)

        Dim solidBlackPen As New Pen(Color.Black, 1)
        Dim dashedWhitePen As New Pen(Color.WhiteSmoke, 1)
        dashedWhitePen.DashStyle = DashStyle.Dash

        Dim dashedRedPen As New Pen(Color.Red, 1)
        dashedRedPen.DashStyle = DashStyle.Dash

        Dim colGradientBackColour As Color = Color.White
        Dim colGradientFillColour As Color = myLineColour

        ' Rescales on each paint so the axes and fill area follow the canvas's current size.
        CalculateAxisLengthsAndScaling()

        pntFirstPoint = New Point(cLeftMargin, picCanvas.Height - cBaseMargin)
        pntLastPoint = New Point(cLeftMargin, cTopMargin)
        fGraphic.DrawLine(solidBlackPen, pntFirstPoint, pntLastPoint)

        pntFirstPoint = New Point(cLeftMargin, picCanvas.Height - cBaseMargin)
        pntLastPoint = New Point(picCanvas.Width - cRightMargin, picCanvas.Height - cBaseMargin)
        fGraphic.DrawLine(solidBlackPen, pntFirstPoint, pntLastPoint)

        ' The fill needs at least three data points. The polygon is closed from the baseline start
        ' point through all the data points, and the last edge returns to that start.
        If colDataPoints.Count > 2 Then
            Dim intArrayCounter As Integer = 0
            Dim objDataPoint As objDataPoint
            ' Upper bound Count gives one extra slot, for the baseline point at index 0.
            ReDim colPointsArray(colDataPoints.Count)
            colPointsArray(0) = New Point(cLeftMargin + 1, picCanvas.Height - cBaseMargin)
            intArrayCounter += 1
            For Each objDataPoint In colDataPoints
                colPointsArray(intArrayCounter) = objDataPoint.Location
                intArrayCounter += 1
            Next
            Dim linGrBrush As LinearGradientBrush
            Dim fillRect As New Drawing.Rectangle(cLeftMargin, cTopMargin, intXAxisLength, intYAxisLength)
            ' The vertical gradient spans the plot area, running from the line colour at the top
            ' to white at the baseline.
            linGrBrush = New Drawing2D.LinearGradientBrush(fillRect, colGradientFillColour, colGradientBackColour, LinearGradientMode.Vertical)
            fGraphic.FillPolygon(linGrBrush, colPointsArray)
            linGrBrush.Dispose()
        End If

        Dim objPoint As objDataPoint

        ReDim colPointsArray(colDataPoints.Count - 1)
        Dim intX As Integer = 0
        For Each objPoint In colDataPoints
            colPointsArray(intX) = objPoint.Location
            intX += 1

        Next

        ' DrawLines needs at least two points, so a single point is not drawn. The line starts at
        ' the first segment end, not at the origin.
        If colDataPoints.Count > 1 Then
            fGraphic.DrawLines(linePen, colPointsArray)
        End If

        ' Draws two dashed red lines between the stored relative-mode peak points and width
        ' points; these points must be set whenever the flag is True.
        If booDisplayRelative Then
            fGraphic.DrawLine(dashedRedPen, objRelativeModePeakStartPoint.Location, objRelativeModePeakEndPoint.Location)
            fGraphic.DrawLine(dashedRedPen, objRelativeModeWidthStartPoint.Location, objRelativeModeWidthEndPoint.Location)
        End If

        'Mask out extraneous
        ReDim colPointsArray(5)
        ' Together these six points form an L-shaped band along the top and right edges, outside
        ' the axes. The band is filled with the canvas back colour to hide anything drawn past the
        ' plot area, such as the ends of the 2-pixel line.
        colPointsArray(0) = New Point(cLeftMargin + 1, 0)
        colPointsArray(1) = New Point(cLeftMargin + 1, cTopMargin + 1)
        colPointsArray(2) = New Point(picCanvas.Width - cRightMargin + 1, cTopMargin + 1)
        colPointsArray(3) = New Point(picCanvas.Width - cRightMargin + 1, picCanvas.Height - cBaseMargin)
        colPointsArray(4) = New Point(picCanvas.Width, picCanvas.Height - cBaseMargin)
        colPointsArray(5) = New Point(picCanvas.Width, 0)
        Using brMask As New SolidBrush(Me.picCanvas.BackColor)
            fGraphic.FillPolygon(brMask, colPointsArray)
        End Using
        ' Drawing the bitmap unscaled at the origin keeps pixel positions exactly as calculated.
        e.Graphics.DrawImageUnscaled(bmp, 0, 0)
        ' Release the graphic.
        solidBlackPen.Dispose()

        linePen.Dispose()
        dashedWhitePen.Dispose()
        dashedRedPen.Dispose()
        fGraphic.Dispose()
        bmp.Dispose()

    End Sub

End Class
