' Builds a grid of 50 pierce-detect parameter rows when the form loads, and writes one row's
' values into the laser's parameter set data when that row's Set button is clicked. Each input is
' named with a prefix plus its row number, and each button carries that number in its Tag, which
' is how the click handler finds the row's inputs. The ranges and defaults for sample time and
' timeout depend on clsLaserSpec.booHighSpecPierceDetectAvailable.
Imports FiberView.modLaserDefs
Imports FiberView.frmStart
Imports FiberView.My.Resources.FiberViewResource

Public Class frmPierceDetectParameters
    Private Const colParamID As Integer = 0
    Private Const colThresh As Integer = 1
    Private Const colSample As Integer = 2
    Private Const colTimeout As Integer = 3
    Private Const colSet As Integer = 4
    ''' <summary>
    ''' Grid rows are numbered 1 to this value, and the same number is the clsParameterSetData index
    ''' that the row's Set button writes to.
    ''' </summary>
    Private Const numParamSets As Integer = 50

    ''' <summary>
    ''' Raised with True by the Set handler before the new values are stored; the handler does not
    ''' read the ByRef flag afterwards.
    ''' </summary>
    Public Event pierceDetectChanged(ByRef paramsUpdated As Boolean)

    ''' <summary>
    ''' Called when the form loads to populate the table of parameter sets from Pierce Detect.  For each row,
    ''' it puts a NumericUpDown object and a button into the table to change settings for that row.  
    ''' </summary>
    Private Sub CreateTable()
        lblParamSetID.Text = rs_Parameters_Set
        lblThreshold.Text = rs_frmAdvancedDiagnostics_labThreshold_T
        lblSample.Text = rs_SampleTimeMs
        lblTimeout.Text = rs_TimePeriodMs
        ' This style covers row 0 only, which holds the header labels because the loop starts at
        ' row 1.
        tpFiberPierce.RowStyles.Add(New RowStyle(SizeType.Absolute, 30))
        For row As Integer = 1 To numParamSets
            ' Layout is suspended while each row's five controls are added, so the panel arranges
            ' them once per row rather than once per control.
            tpFiberPierce.SuspendLayout()
            tpFiberPierce.RowCount += 1
            tpFiberPierce.Controls.Add(GetParamIdControl(row), colParamID, row)
            tpFiberPierce.Controls.Add(GetThreshControl(row), colThresh, row)
            tpFiberPierce.Controls.Add(GetSampleControl(row), colSample, row)
            tpFiberPierce.Controls.Add(GetTimeoutControl(row), colTimeout, row)
            tpFiberPierce.Controls.Add(GetSetButtonControl(row), colSet, row)
            tpFiberPierce.ResumeLayout()
        Next row
    End Sub

    Private Function GetParamIdControl(ByVal row As Integer) As TextBox
        Dim tb As TextBox = New TextBox
        tb.Text = row.ToString
        tb.Anchor = AnchorStyles.Bottom
        Return tb
    End Function

    Private Function GetThreshControl(ByVal row As Integer) As NumericUpDown
        Dim ud As NumericUpDown = New NumericUpDown
        ToolTip1.SetToolTip(ud, "MIN = 0, MAX = 100 in 0.1% increments")
        ud.DecimalPlaces = 1
        ud.Increment = 0.1
        ' NumericUpDown's default range is 0 to 100, so each threshold starts at its maximum.
        ud.Value = 100
        ud.Name = "udPDThreshold" & row.ToString
        ud.Anchor = AnchorStyles.Bottom
        Return ud
    End Function

    Private Function GetSampleControl(ByVal row As Integer) As NumericUpDown
        Dim mx As Integer
        Dim ttt As String
        ' The sample time can go up to 500 ms on high-spec units and 20 ms otherwise, and it
        ' starts at that maximum in either case.
        If clsLaserSpec.booHighSpecPierceDetectAvailable Then
            mx = 500
            ttt = "MIN = 1, MAX = " & mx.ToString & " in 1ms increments"
        Else
            mx = 20
            ttt = "MIN = 1, MAX = " & mx.ToString & " in 1ms increments"
        End If
        Dim ud As NumericUpDown = New NumericUpDown
        ToolTip1.SetToolTip(ud, ttt)
        ud.Maximum = mx
        ud.Minimum = 1
        ud.Value = mx
        ud.Name = "udPDSampleTime" & row.ToString
        ud.Anchor = AnchorStyles.Bottom
        Return ud
    End Function

    Private Function GetTimeoutControl(ByVal row As Integer) As NumericUpDown
        Dim mx As Integer
        Dim ttt As String
        ' The timeout works the same way: up to 60000 ms on high-spec units, otherwise 5000 ms,
        ' starting at the maximum.
        If clsLaserSpec.booHighSpecPierceDetectAvailable Then
            mx = 60000
            ttt = "MIN = 1, MAX = " & mx.ToString & " in 1ms increments"
        Else
            mx = 5000
            ttt = "MIN = 1, MAX = " & mx.ToString & " in 1ms increments"
        End If
        Dim ud As NumericUpDown = New NumericUpDown
        ToolTip1.SetToolTip(ud, ttt)
        ud.Maximum = mx
        ud.Minimum = 1
        ud.Value = mx
        ud.Name = "udPDTimeoutPeriod" & row.ToString
        ud.Anchor = AnchorStyles.Bottom
        Return ud
    End Function

    Private Function GetSetButtonControl(ByVal row As Integer) As Button
        Dim btn As Button = New Button
        btn.Text = rs_Set
        btn.Name = "btnSet" & row.ToString
        ' The click handler appends this Tag to each control-name prefix to locate the row's
        ' inputs.
        btn.Tag = row.ToString
        btn.Anchor = AnchorStyles.Bottom
        btn.AutoSize = True
        AddHandler btn.Click, AddressOf btnCntr_Click
        Return btn
    End Function

    Private Sub btnCntr_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim n As Integer = Convert.ToInt32(sender.tag)
            ' Find searches nested controls and takes the first match; if a name is missing,
            ' indexing the empty result throws and the Catch shows the message.
            Dim upThresh As NumericUpDown = CType(Controls.Find("udPDThreshold" + sender.tag, True)(0), NumericUpDown)
            Dim upSample As NumericUpDown = CType(Controls.Find("udPDSampleTime" + sender.tag, True)(0), NumericUpDown)
            Dim upTimeout As NumericUpDown = CType(Controls.Find("udPDTimeoutPeriod" + sender.tag, True)(0), NumericUpDown)
            Dim params As Boolean = True
            RaiseEvent pierceDetectChanged(params)
            ' The threshold is stored in tenths of a percent, so 37.5 becomes 375; the local set
            ' is updated first, then copied to LaserServerConnection.LaserData.
            clsParameterSetData(n).clsMeanDerivGain.objDemand = upThresh.Value * 10 : LaserServerConnection.LaserData.clsParameterSetData(n).clsMeanDerivGain.varDemand = clsParameterSetData(n).clsMeanDerivGain.objDemand
            ' Sample time goes into clsHighPowerTrip and, on the next line, the timeout into
            ' clsLowPowerTrip, both unscaled milliseconds.
            clsParameterSetData(n).clsHighPowerTrip.objDemand = upSample.Value : LaserServerConnection.LaserData.clsParameterSetData(n).clsHighPowerTrip.varDemand = clsParameterSetData(n).clsHighPowerTrip.objDemand
            clsParameterSetData(n).clsLowPowerTrip.objDemand = upTimeout.Value : LaserServerConnection.LaserData.clsParameterSetData(n).clsLowPowerTrip.varDemand = clsParameterSetData(n).clsLowPowerTrip.objDemand
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmPierceDetectParameters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = rs_PierceDetect
        CreateTable()
        ' This adds numParamSets, which is 50 pixels, to the table's width.
        Me.Width = tpFiberPierce.Width + numParamSets
    End Sub


End Class
