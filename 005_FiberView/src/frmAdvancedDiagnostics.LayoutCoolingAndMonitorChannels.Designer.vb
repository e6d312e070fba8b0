Partial Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()

        'End of labDiodeOnTimeTotalVal  
        labDiodeOnTimeTotalVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        labDiodeOnTimeTotalVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        labDiodeOnTimeTotalVal.Dock = System.Windows.Forms.DockStyle.Fill
        labDiodeOnTimeTotalVal.Location = New System.Drawing.Point(175, 19)
        labDiodeOnTimeTotalVal.MinimumSize = New System.Drawing.Size(80, 20)
        labDiodeOnTimeTotalVal.Name = "labDiodeOnTimeTotalVal"
        labDiodeOnTimeTotalVal.Size = New System.Drawing.Size(80, 20)
        labDiodeOnTimeTotalVal.TabIndex = 289
        labDiodeOnTimeTotalVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ToolTip1.SetToolTip(labDiodeOnTimeTotalVal, "dd:hh:mm")
        '
        'labSegmentCountVal
        '
        Me.labSegmentCountVal.AutoSize = True
        Me.labSegmentCountVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labSegmentCountVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSegmentCountVal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSegmentCountVal.Location = New System.Drawing.Point(261, 19)
        Me.labSegmentCountVal.MinimumSize = New System.Drawing.Size(80, 20)
        Me.labSegmentCountVal.Name = "labSegmentCountVal"
        Me.labSegmentCountVal.Size = New System.Drawing.Size(80, 20)
        Me.labSegmentCountVal.TabIndex = 296
        Me.labSegmentCountVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labSegmentCount
        '
        Me.labSegmentCount.AutoSize = True
        Me.labSegmentCount.Location = New System.Drawing.Point(261, 0)
        Me.labSegmentCount.Name = "labSegmentCount"
        Me.labSegmentCount.Padding = New System.Windows.Forms.Padding(3)
        Me.labSegmentCount.Size = New System.Drawing.Size(69, 19)
        Me.labSegmentCount.TabIndex = 295
        Me.labSegmentCount.Text = "Segments :"
        '
        'Panel5
        '
        Panel5.Controls.Add(Me.picDiodeRunTimesHistogram)
        Panel5.Controls.Add(Me.labNoData)
        Panel5.Location = New System.Drawing.Point(3, 88)
        Panel5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 10)
        Panel5.Name = "Panel5"
        Panel5.Size = New System.Drawing.Size(249, 235)
        Panel5.TabIndex = 305
        '
        'picDiodeRunTimesHistogram
        '
        Me.picDiodeRunTimesHistogram.BackColor = System.Drawing.SystemColors.Control
        Me.picDiodeRunTimesHistogram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picDiodeRunTimesHistogram.Location = New System.Drawing.Point(0, 0)
        Me.picDiodeRunTimesHistogram.Name = "picDiodeRunTimesHistogram"
        Me.picDiodeRunTimesHistogram.Size = New System.Drawing.Size(249, 235)
        Me.picDiodeRunTimesHistogram.TabIndex = 223
        Me.picDiodeRunTimesHistogram.TabStop = False
        '
        'labNoData
        '
        Me.labNoData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.labNoData.AutoSize = True
        Me.labNoData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNoData.Location = New System.Drawing.Point(32, 67)
        Me.labNoData.Name = "labNoData"
        Me.labNoData.Size = New System.Drawing.Size(65, 16)
        Me.labNoData.TabIndex = 301
        Me.labNoData.Text = "No Data"
        '
        'lvDiodeRunTimes
        '
        Me.lvDiodeRunTimes.BackColor = System.Drawing.SystemColors.Control
        Me.lvDiodeRunTimes.GridLines = True
        Me.lvDiodeRunTimes.HideSelection = False
        Me.lvDiodeRunTimes.Location = New System.Drawing.Point(258, 88)
        Me.lvDiodeRunTimes.Margin = New System.Windows.Forms.Padding(3, 3, 30, 3)
        Me.lvDiodeRunTimes.MinimumSize = New System.Drawing.Size(120, 200)
        Me.lvDiodeRunTimes.Name = "lvDiodeRunTimes"
        Me.lvDiodeRunTimes.Size = New System.Drawing.Size(165, 235)
        Me.lvDiodeRunTimes.TabIndex = 302
        Me.lvDiodeRunTimes.UseCompatibleStateImageBehavior = False
        Me.lvDiodeRunTimes.View = System.Windows.Forms.View.List
        '
        'panLaserModuleEnable
        '
        Me.panLaserModuleEnable.Controls.Add(Me.btnLaserModuleDisable)
        Me.panLaserModuleEnable.Controls.Add(Me.btnLaserModuleEnable)
        Me.panLaserModuleEnable.Controls.Add(Me.lblLaserModuleState)
        Me.panLaserModuleEnable.Controls.Add(Me.labLaserModuleEnable)
        Me.panLaserModuleEnable.Controls.Add(Me.Label27)
        Me.panLaserModuleEnable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLaserModuleEnable.Location = New System.Drawing.Point(0, 0)
        Me.panLaserModuleEnable.Name = "panLaserModuleEnable"
        Me.panLaserModuleEnable.Size = New System.Drawing.Size(544, 390)
        Me.panLaserModuleEnable.TabIndex = 289
        '
        'btnLaserModuleDisable
        '
        Me.btnLaserModuleDisable.BackColor = System.Drawing.SystemColors.Control
        Me.btnLaserModuleDisable.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.btnLaserModuleDisable.FlatAppearance.BorderSize = 2
        Me.btnLaserModuleDisable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLaserModuleDisable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLaserModuleDisable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnLaserModuleDisable.Location = New System.Drawing.Point(204, 135)
        Me.btnLaserModuleDisable.Name = "btnLaserModuleDisable"
        Me.btnLaserModuleDisable.Size = New System.Drawing.Size(112, 52)
        Me.btnLaserModuleDisable.TabIndex = 293
        Me.btnLaserModuleDisable.Text = "Disable Module"
        Me.btnLaserModuleDisable.UseVisualStyleBackColor = False
        '
        'btnLaserModuleEnable
        '
        Me.btnLaserModuleEnable.BackColor = System.Drawing.SystemColors.Control
        Me.btnLaserModuleEnable.FlatAppearance.BorderColor = System.Drawing.Color.Green
        Me.btnLaserModuleEnable.FlatAppearance.BorderSize = 2
        Me.btnLaserModuleEnable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLaserModuleEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLaserModuleEnable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnLaserModuleEnable.Location = New System.Drawing.Point(56, 135)
        Me.btnLaserModuleEnable.Name = "btnLaserModuleEnable"
        Me.btnLaserModuleEnable.Size = New System.Drawing.Size(112, 52)
        Me.btnLaserModuleEnable.TabIndex = 292
        Me.btnLaserModuleEnable.Text = "Enable Module"
        Me.btnLaserModuleEnable.UseVisualStyleBackColor = False
        '
        'lblLaserModuleState
        '
        Me.lblLaserModuleState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLaserModuleState.Location = New System.Drawing.Point(15, 63)
        Me.lblLaserModuleState.Name = "lblLaserModuleState"
        Me.lblLaserModuleState.Size = New System.Drawing.Size(343, 44)
        Me.lblLaserModuleState.TabIndex = 296
        Me.lblLaserModuleState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labLaserModuleEnable
        '
        Me.labLaserModuleEnable.AutoSize = True
        Me.labLaserModuleEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserModuleEnable.Location = New System.Drawing.Point(23, 4)
        Me.labLaserModuleEnable.Name = "labLaserModuleEnable"
        Me.labLaserModuleEnable.Size = New System.Drawing.Size(174, 13)
        Me.labLaserModuleEnable.TabIndex = 260
        Me.labLaserModuleEnable.Text = "Laser Module Enable\Disable"
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Location = New System.Drawing.Point(14, 9)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(347, 2)
        Me.Label27.TabIndex = 259
        Me.Label27.Text = "Label3"
        '
        'tmrThirtySeconds
        '
        Me.tmrThirtySeconds.Interval = 30000
        '
        'chkboxShutter1DiagSelect
        '
        Me.chkboxShutter1DiagSelect.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkboxShutter1DiagSelect.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkboxShutter1DiagSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxShutter1DiagSelect.Location = New System.Drawing.Point(177, 277)
        Me.chkboxShutter1DiagSelect.Name = "chkboxShutter1DiagSelect"
        Me.chkboxShutter1DiagSelect.Size = New System.Drawing.Size(58, 24)
        Me.chkboxShutter1DiagSelect.TabIndex = 283
        Me.chkboxShutter1DiagSelect.Text = "1"
        Me.chkboxShutter1DiagSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkboxShutter1DiagSelect, "Select Shutter...")
        Me.chkboxShutter1DiagSelect.UseVisualStyleBackColor = True
        '
        'chkboxShutter2DiagSelect
        '
        Me.chkboxShutter2DiagSelect.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkboxShutter2DiagSelect.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkboxShutter2DiagSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxShutter2DiagSelect.Location = New System.Drawing.Point(241, 277)
        Me.chkboxShutter2DiagSelect.Name = "chkboxShutter2DiagSelect"
        Me.chkboxShutter2DiagSelect.Size = New System.Drawing.Size(58, 24)
        Me.chkboxShutter2DiagSelect.TabIndex = 284
        Me.chkboxShutter2DiagSelect.Text = "2"
        Me.chkboxShutter2DiagSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkboxShutter2DiagSelect, "Select Shutter...")
        Me.chkboxShutter2DiagSelect.UseVisualStyleBackColor = True
        '
        'chkboxShutter3DiagSelect
        '
        Me.chkboxShutter3DiagSelect.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkboxShutter3DiagSelect.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkboxShutter3DiagSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxShutter3DiagSelect.Location = New System.Drawing.Point(305, 277)
        Me.chkboxShutter3DiagSelect.Name = "chkboxShutter3DiagSelect"
        Me.chkboxShutter3DiagSelect.Size = New System.Drawing.Size(58, 24)
        Me.chkboxShutter3DiagSelect.TabIndex = 285
        Me.chkboxShutter3DiagSelect.Text = "3"
        Me.chkboxShutter3DiagSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkboxShutter3DiagSelect, "Select Shutter...")
        Me.chkboxShutter3DiagSelect.UseVisualStyleBackColor = True
        '
        'chkboxShutter4DiagSelect
        '
        Me.chkboxShutter4DiagSelect.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkboxShutter4DiagSelect.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkboxShutter4DiagSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxShutter4DiagSelect.Location = New System.Drawing.Point(369, 277)
        Me.chkboxShutter4DiagSelect.Name = "chkboxShutter4DiagSelect"
        Me.chkboxShutter4DiagSelect.Size = New System.Drawing.Size(58, 24)
        Me.chkboxShutter4DiagSelect.TabIndex = 286
        Me.chkboxShutter4DiagSelect.Text = "4"
        Me.chkboxShutter4DiagSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkboxShutter4DiagSelect, "Select Shutter...")
        Me.chkboxShutter4DiagSelect.UseVisualStyleBackColor = True
        '
        'chkboxShutter4StatusSelect
        '
        Me.chkboxShutter4StatusSelect.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkboxShutter4StatusSelect.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkboxShutter4StatusSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxShutter4StatusSelect.Location = New System.Drawing.Point(350, 191)
        Me.chkboxShutter4StatusSelect.Name = "chkboxShutter4StatusSelect"
        Me.chkboxShutter4StatusSelect.Size = New System.Drawing.Size(58, 24)
        Me.chkboxShutter4StatusSelect.TabIndex = 291
        Me.chkboxShutter4StatusSelect.Text = "4"
        Me.chkboxShutter4StatusSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkboxShutter4StatusSelect, "Select Shutter...")
        Me.chkboxShutter4StatusSelect.UseVisualStyleBackColor = True
        '
        'chkboxShutter3StatusSelect
        '
        Me.chkboxShutter3StatusSelect.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkboxShutter3StatusSelect.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkboxShutter3StatusSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxShutter3StatusSelect.Location = New System.Drawing.Point(286, 191)
        Me.chkboxShutter3StatusSelect.Name = "chkboxShutter3StatusSelect"
        Me.chkboxShutter3StatusSelect.Size = New System.Drawing.Size(58, 24)
        Me.chkboxShutter3StatusSelect.TabIndex = 290
        Me.chkboxShutter3StatusSelect.Text = "3"
        Me.chkboxShutter3StatusSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkboxShutter3StatusSelect, "Select Shutter...")
        Me.chkboxShutter3StatusSelect.UseVisualStyleBackColor = True
        '
        'chkboxShutter2StatusSelect
        '
        Me.chkboxShutter2StatusSelect.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkboxShutter2StatusSelect.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkboxShutter2StatusSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxShutter2StatusSelect.Location = New System.Drawing.Point(222, 191)
        Me.chkboxShutter2StatusSelect.Name = "chkboxShutter2StatusSelect"
        Me.chkboxShutter2StatusSelect.Size = New System.Drawing.Size(58, 24)
        Me.chkboxShutter2StatusSelect.TabIndex = 289
        Me.chkboxShutter2StatusSelect.Text = "2"
        Me.chkboxShutter2StatusSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkboxShutter2StatusSelect, "Select Shutter...")
        Me.chkboxShutter2StatusSelect.UseVisualStyleBackColor = True
        '
        'chkboxShutter1StatusSelect
        '
        Me.chkboxShutter1StatusSelect.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkboxShutter1StatusSelect.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkboxShutter1StatusSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxShutter1StatusSelect.Location = New System.Drawing.Point(158, 191)
        Me.chkboxShutter1StatusSelect.Name = "chkboxShutter1StatusSelect"
        Me.chkboxShutter1StatusSelect.Size = New System.Drawing.Size(58, 24)
        Me.chkboxShutter1StatusSelect.TabIndex = 288
        Me.chkboxShutter1StatusSelect.Text = "1"
        Me.chkboxShutter1StatusSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkboxShutter1StatusSelect, "Select Shutter...")
        Me.chkboxShutter1StatusSelect.UseVisualStyleBackColor = True
        '
        'panLaserCooling
        '
        Me.panLaserCooling.Controls.Add(Me.labFanSpeedVal)
        Me.panLaserCooling.Controls.Add(Me.labRpm)
        Me.panLaserCooling.Controls.Add(Me.labFanSpeed)
        Me.panLaserCooling.Controls.Add(Me.labFanSpeedDemandVal)
        Me.panLaserCooling.Controls.Add(Me.pgFanSpeedDemand)
        Me.panLaserCooling.Controls.Add(Me.labFanSpeedDemand)
        Me.panLaserCooling.Controls.Add(Me.labFanSpeedTest)
        Me.panLaserCooling.Controls.Add(Me.nudFanSpeedTest)
        Me.panLaserCooling.Controls.Add(Me.btnManualFanSpeedSet)
        Me.panLaserCooling.Controls.Add(Me.labFanRunOnTimeVal)
        Me.panLaserCooling.Controls.Add(Me.labFanRunOnTime)
        Me.panLaserCooling.Controls.Add(Me.labMinFanSpeedTempVal)
        Me.panLaserCooling.Controls.Add(Me.labMinFanSpeedTemp)
        Me.panLaserCooling.Controls.Add(Me.labMaxFanSpeedTempVal)
        Me.panLaserCooling.Controls.Add(Me.labMaxFanSpeedTemp)
        Me.panLaserCooling.Controls.Add(Me.labFanVal)
        Me.panLaserCooling.Controls.Add(Me.labFan)
        Me.panLaserCooling.Controls.Add(Me.labCoolingTypeVal)
        Me.panLaserCooling.Controls.Add(Me.labCoolingType)
        Me.panLaserCooling.Controls.Add(Me.labLaserCooling)
        Me.panLaserCooling.Controls.Add(Me.labLaserCoolingSeparator)
        Me.panLaserCooling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLaserCooling.Location = New System.Drawing.Point(0, 0)
        Me.panLaserCooling.Name = "panLaserCooling"
        Me.panLaserCooling.Size = New System.Drawing.Size(544, 390)
        Me.panLaserCooling.TabIndex = 278
        '
        'labFanSpeedVal
        '
        Me.labFanSpeedVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labFanSpeedVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFanSpeedVal.Location = New System.Drawing.Point(191, 247)
        Me.labFanSpeedVal.Name = "labFanSpeedVal"
        Me.labFanSpeedVal.Size = New System.Drawing.Size(121, 18)
        Me.labFanSpeedVal.TabIndex = 292
        Me.labFanSpeedVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labRpm
        '
        Me.labRpm.AutoSize = True
        Me.labRpm.Location = New System.Drawing.Point(313, 250)
        Me.labRpm.Name = "labRpm"
        Me.labRpm.Size = New System.Drawing.Size(27, 13)
        Me.labRpm.TabIndex = 291
        Me.labRpm.Text = "rpm"
        Me.labRpm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labFanSpeed
        '
        Me.labFanSpeed.AutoSize = True
        Me.labFanSpeed.Location = New System.Drawing.Point(38, 250)
        Me.labFanSpeed.Name = "labFanSpeed"
        Me.labFanSpeed.Size = New System.Drawing.Size(61, 13)
        Me.labFanSpeed.TabIndex = 289
        Me.labFanSpeed.Text = "Fan Speed"
        Me.labFanSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labFanSpeedDemandVal
        '
        Me.labFanSpeedDemandVal.BackColor = System.Drawing.SystemColors.Control
        Me.labFanSpeedDemandVal.Location = New System.Drawing.Point(313, 217)
        Me.labFanSpeedDemandVal.Name = "labFanSpeedDemandVal"
        Me.labFanSpeedDemandVal.Size = New System.Drawing.Size(47, 18)
        Me.labFanSpeedDemandVal.TabIndex = 288
        Me.labFanSpeedDemandVal.Text = "10 %"
        Me.labFanSpeedDemandVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pgFanSpeedDemand
        '
        Me.pgFanSpeedDemand.Location = New System.Drawing.Point(191, 217)
        Me.pgFanSpeedDemand.Name = "pgFanSpeedDemand"
        Me.pgFanSpeedDemand.Size = New System.Drawing.Size(121, 18)
        Me.pgFanSpeedDemand.TabIndex = 286
        '
        'labFanSpeedDemand
        '
        Me.labFanSpeedDemand.AutoSize = True
        Me.labFanSpeedDemand.Location = New System.Drawing.Point(38, 220)
        Me.labFanSpeedDemand.Name = "labFanSpeedDemand"
        Me.labFanSpeedDemand.Size = New System.Drawing.Size(107, 13)
        Me.labFanSpeedDemand.TabIndex = 285
        Me.labFanSpeedDemand.Text = "Fan Speed Demand"
        Me.labFanSpeedDemand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labFanSpeedTest
        '
        Me.labFanSpeedTest.AutoSize = True
        Me.labFanSpeedTest.Location = New System.Drawing.Point(38, 188)
        Me.labFanSpeedTest.Name = "labFanSpeedTest"
        Me.labFanSpeedTest.Size = New System.Drawing.Size(84, 13)
        Me.labFanSpeedTest.TabIndex = 284
        Me.labFanSpeedTest.Text = "Fan Speed Test"
        Me.labFanSpeedTest.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudFanSpeedTest
        '
        Me.nudFanSpeedTest.Location = New System.Drawing.Point(191, 183)
        Me.nudFanSpeedTest.Name = "nudFanSpeedTest"
        Me.nudFanSpeedTest.Size = New System.Drawing.Size(46, 22)
        Me.nudFanSpeedTest.TabIndex = 282
        Me.nudFanSpeedTest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnManualFanSpeedSet
        '
        Me.btnManualFanSpeedSet.Location = New System.Drawing.Point(243, 181)
        Me.btnManualFanSpeedSet.Name = "btnManualFanSpeedSet"
        Me.btnManualFanSpeedSet.Size = New System.Drawing.Size(69, 26)
        Me.btnManualFanSpeedSet.TabIndex = 283
        Me.btnManualFanSpeedSet.Text = "Set"
        Me.btnManualFanSpeedSet.UseVisualStyleBackColor = True
        '
        'labFanRunOnTimeVal
        '
        Me.labFanRunOnTimeVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labFanRunOnTimeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFanRunOnTimeVal.Location = New System.Drawing.Point(191, 150)
        Me.labFanRunOnTimeVal.Name = "labFanRunOnTimeVal"
        Me.labFanRunOnTimeVal.Size = New System.Drawing.Size(121, 18)
        Me.labFanRunOnTimeVal.TabIndex = 281
        Me.labFanRunOnTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFanRunOnTime
        '
        Me.labFanRunOnTime.AutoSize = True
        Me.labFanRunOnTime.Location = New System.Drawing.Point(38, 153)
        Me.labFanRunOnTime.Name = "labFanRunOnTime"
        Me.labFanRunOnTime.Size = New System.Drawing.Size(96, 13)
        Me.labFanRunOnTime.TabIndex = 280
        Me.labFanRunOnTime.Text = "Fan Run On Time"
        Me.labFanRunOnTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMinFanSpeedTempVal
        '
        Me.labMinFanSpeedTempVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labMinFanSpeedTempVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMinFanSpeedTempVal.Location = New System.Drawing.Point(191, 124)
        Me.labMinFanSpeedTempVal.Name = "labMinFanSpeedTempVal"
        Me.labMinFanSpeedTempVal.Size = New System.Drawing.Size(121, 18)
        Me.labMinFanSpeedTempVal.TabIndex = 279
        Me.labMinFanSpeedTempVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labMinFanSpeedTemp
        '
        Me.labMinFanSpeedTemp.AutoSize = True
        Me.labMinFanSpeedTemp.Location = New System.Drawing.Point(38, 127)
        Me.labMinFanSpeedTemp.Name = "labMinFanSpeedTemp"
        Me.labMinFanSpeedTemp.Size = New System.Drawing.Size(114, 13)
        Me.labMinFanSpeedTemp.TabIndex = 278
        Me.labMinFanSpeedTemp.Text = "Min Fan Speed Temp"
        Me.labMinFanSpeedTemp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMaxFanSpeedTempVal
        '
        Me.labMaxFanSpeedTempVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labMaxFanSpeedTempVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMaxFanSpeedTempVal.Location = New System.Drawing.Point(191, 98)
        Me.labMaxFanSpeedTempVal.Name = "labMaxFanSpeedTempVal"
        Me.labMaxFanSpeedTempVal.Size = New System.Drawing.Size(121, 18)
        Me.labMaxFanSpeedTempVal.TabIndex = 277
        Me.labMaxFanSpeedTempVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labMaxFanSpeedTemp
        '
        Me.labMaxFanSpeedTemp.AutoSize = True
        Me.labMaxFanSpeedTemp.Location = New System.Drawing.Point(38, 101)
        Me.labMaxFanSpeedTemp.Name = "labMaxFanSpeedTemp"
        Me.labMaxFanSpeedTemp.Size = New System.Drawing.Size(115, 13)
        Me.labMaxFanSpeedTemp.TabIndex = 276
        Me.labMaxFanSpeedTemp.Text = "Max Fan Speed Temp"
        Me.labMaxFanSpeedTemp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labFanVal
        '
        Me.labFanVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labFanVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFanVal.Location = New System.Drawing.Point(191, 73)
        Me.labFanVal.Name = "labFanVal"
        Me.labFanVal.Size = New System.Drawing.Size(121, 18)
        Me.labFanVal.TabIndex = 275
        Me.labFanVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFan
        '
        Me.labFan.AutoSize = True
        Me.labFan.Location = New System.Drawing.Point(38, 76)
        Me.labFan.Name = "labFan"
        Me.labFan.Size = New System.Drawing.Size(26, 13)
        Me.labFan.TabIndex = 274
        Me.labFan.Text = "Fan"
        Me.labFan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labCoolingTypeVal
        '
        Me.labCoolingTypeVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labCoolingTypeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labCoolingTypeVal.Location = New System.Drawing.Point(191, 47)
        Me.labCoolingTypeVal.Name = "labCoolingTypeVal"
        Me.labCoolingTypeVal.Size = New System.Drawing.Size(121, 18)
        Me.labCoolingTypeVal.TabIndex = 273
        Me.labCoolingTypeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labCoolingType
        '
        Me.labCoolingType.AutoSize = True
        Me.labCoolingType.Location = New System.Drawing.Point(38, 50)
        Me.labCoolingType.Name = "labCoolingType"
        Me.labCoolingType.Size = New System.Drawing.Size(74, 13)
        Me.labCoolingType.TabIndex = 272
        Me.labCoolingType.Text = "Cooling Type"
        Me.labCoolingType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labLaserCooling
        '
        Me.labLaserCooling.AutoSize = True
        Me.labLaserCooling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserCooling.Location = New System.Drawing.Point(23, 3)
        Me.labLaserCooling.Name = "labLaserCooling"
        Me.labLaserCooling.Size = New System.Drawing.Size(84, 13)
        Me.labLaserCooling.TabIndex = 222
        Me.labLaserCooling.Text = "Laser Cooling"
        '
        'labLaserCoolingSeparator
        '
        Me.labLaserCoolingSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labLaserCoolingSeparator.Location = New System.Drawing.Point(14, 9)
        Me.labLaserCoolingSeparator.Name = "labLaserCoolingSeparator"
        Me.labLaserCoolingSeparator.Size = New System.Drawing.Size(347, 2)
        Me.labLaserCoolingSeparator.TabIndex = 221
        Me.labLaserCoolingSeparator.Text = "Label3"
        '
        'panMonitors
        '
        Me.panMonitors.AutoScroll = True
        Me.panMonitors.BackColor = System.Drawing.SystemColors.Control
        Me.panMonitors.Controls.Add(Me.panMonitorsContainer)
        Me.panMonitors.Controls.Add(Me.labMonitors)
        Me.panMonitors.Controls.Add(Me.labMonitorsSeparator)
        Me.panMonitors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMonitors.Location = New System.Drawing.Point(0, 0)
        Me.panMonitors.Name = "panMonitors"
        Me.panMonitors.Size = New System.Drawing.Size(544, 390)
        Me.panMonitors.TabIndex = 279
        '
        'panMonitorsContainer
        '
        Me.panMonitorsContainer.AutoSize = True
        Me.panMonitorsContainer.BackColor = System.Drawing.SystemColors.Control
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel12)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel10)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel9)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel8)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel7)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel6)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel5)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel4)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel3)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel2)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel1)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel11)
        Me.panMonitorsContainer.Controls.Add(Me.panMonitorChannel13)
        Me.panMonitorsContainer.Location = New System.Drawing.Point(0, 18)
        Me.panMonitorsContainer.Name = "panMonitorsContainer"
        Me.panMonitorsContainer.Size = New System.Drawing.Size(478, 1565)
        Me.panMonitorsContainer.TabIndex = 223
        '
        'panMonitorChannel12
        '
        Me.panMonitorChannel12.Controls.Add(Me.nudMonitorChannel12Max)
        Me.panMonitorChannel12.Controls.Add(Me.labMonitorChannel12Min)
        Me.panMonitorChannel12.Controls.Add(Me.labMonitorChannel12Max)
        Me.panMonitorChannel12.Controls.Add(Me.nudMonitorChannel12Min)
        Me.panMonitorChannel12.Controls.Add(Me.labMonitorChannel12Val)
        Me.panMonitorChannel12.Controls.Add(Me.labMonitorChannel12Title)
        Me.panMonitorChannel12.Controls.Add(Me.picMonitorChannel12)
        Me.panMonitorChannel12.Location = New System.Drawing.Point(0, 1326)
        Me.panMonitorChannel12.Name = "panMonitorChannel12"
        Me.panMonitorChannel12.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel12.TabIndex = 288
        '
        'nudMonitorChannel12Max
        '
        Me.nudMonitorChannel12Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel12Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel12Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel12Max.Name = "nudMonitorChannel12Max"
        Me.nudMonitorChannel12Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel12Max.TabIndex = 69
        Me.nudMonitorChannel12Max.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'labMonitorChannel12Min
        '
        Me.labMonitorChannel12Min.AutoSize = True
        Me.labMonitorChannel12Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel12Min.Name = "labMonitorChannel12Min"
        Me.labMonitorChannel12Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel12Min.TabIndex = 72
        Me.labMonitorChannel12Min.Text = "Min"
        '
        'labMonitorChannel12Max
        '
        Me.labMonitorChannel12Max.AutoSize = True
        Me.labMonitorChannel12Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel12Max.Name = "labMonitorChannel12Max"
        Me.labMonitorChannel12Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel12Max.TabIndex = 71
        Me.labMonitorChannel12Max.Text = "Max"
        '
        'nudMonitorChannel12Min
        '
        Me.nudMonitorChannel12Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel12Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel12Min.Name = "nudMonitorChannel12Min"
        Me.nudMonitorChannel12Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel12Min.TabIndex = 70
        '
        'labMonitorChannel12Val
        '
        Me.labMonitorChannel12Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel12Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel12Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel12Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel12Val.Name = "labMonitorChannel12Val"
        Me.labMonitorChannel12Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel12Val.TabIndex = 60
        Me.labMonitorChannel12Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel12Title
        '
        Me.labMonitorChannel12Title.AutoSize = True
        Me.labMonitorChannel12Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel12Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel12Title.Name = "labMonitorChannel12Title"
        Me.labMonitorChannel12Title.Size = New System.Drawing.Size(82, 13)
        Me.labMonitorChannel12Title.TabIndex = 59
        Me.labMonitorChannel12Title.Text = "5 Volt Monitor"
        '
        'picMonitorChannel12
        '
        Me.picMonitorChannel12.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel12.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel12.Name = "picMonitorChannel12"
        Me.picMonitorChannel12.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel12.TabIndex = 58
        Me.picMonitorChannel12.TabStop = False
        '
        'panMonitorChannel10
        '
        Me.panMonitorChannel10.Controls.Add(Me.nudMonitorChannel10Max)
        Me.panMonitorChannel10.Controls.Add(Me.labMonitorChannel10Min)
        Me.panMonitorChannel10.Controls.Add(Me.labMonitorChannel10Max)
        Me.panMonitorChannel10.Controls.Add(Me.nudMonitorChannel10Min)
        Me.panMonitorChannel10.Controls.Add(Me.labMonitorChannel10Val)
        Me.panMonitorChannel10.Controls.Add(Me.labMonitorChannel10Title)
        Me.panMonitorChannel10.Controls.Add(Me.picMonitorChannel10)
        Me.panMonitorChannel10.Location = New System.Drawing.Point(0, 1078)
        Me.panMonitorChannel10.Name = "panMonitorChannel10"
        Me.panMonitorChannel10.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel10.TabIndex = 286
        '
        'nudMonitorChannel10Max
        '
        Me.nudMonitorChannel10Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel10Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel10Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel10Max.Name = "nudMonitorChannel10Max"
        Me.nudMonitorChannel10Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel10Max.TabIndex = 69
        Me.nudMonitorChannel10Max.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'labMonitorChannel10Min
        '
        Me.labMonitorChannel10Min.AutoSize = True
        Me.labMonitorChannel10Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel10Min.Name = "labMonitorChannel10Min"
        Me.labMonitorChannel10Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel10Min.TabIndex = 72
        Me.labMonitorChannel10Min.Text = "Min"
        '
        'labMonitorChannel10Max
        '
        Me.labMonitorChannel10Max.AutoSize = True
        Me.labMonitorChannel10Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel10Max.Name = "labMonitorChannel10Max"
        Me.labMonitorChannel10Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel10Max.TabIndex = 71
        Me.labMonitorChannel10Max.Text = "Max"
        '
        'nudMonitorChannel10Min
        '
        Me.nudMonitorChannel10Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel10Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel10Min.Name = "nudMonitorChannel10Min"
        Me.nudMonitorChannel10Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel10Min.TabIndex = 70
        '
        'labMonitorChannel10Val
        '
        Me.labMonitorChannel10Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel10Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel10Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel10Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel10Val.Name = "labMonitorChannel10Val"
        Me.labMonitorChannel10Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel10Val.TabIndex = 60
        Me.labMonitorChannel10Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel10Title
        '
        Me.labMonitorChannel10Title.AutoSize = True
        Me.labMonitorChannel10Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel10Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel10Title.Name = "labMonitorChannel10Title"
        Me.labMonitorChannel10Title.Size = New System.Drawing.Size(50, 13)
        Me.labMonitorChannel10Title.TabIndex = 59
        Me.labMonitorChannel10Title.Text = "GP AnIn"
        '
        'picMonitorChannel10
        '
        Me.picMonitorChannel10.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel10.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel10.Name = "picMonitorChannel10"
        Me.picMonitorChannel10.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel10.TabIndex = 58
        Me.picMonitorChannel10.TabStop = False
        '
        'panMonitorChannel9
        '
        Me.panMonitorChannel9.Controls.Add(Me.nudMonitorChannel9Max)
        Me.panMonitorChannel9.Controls.Add(Me.labMonitorChannel9Min)
        Me.panMonitorChannel9.Controls.Add(Me.labMonitorChannel9Max)
        Me.panMonitorChannel9.Controls.Add(Me.nudMonitorChannel9Min)
        Me.panMonitorChannel9.Controls.Add(Me.labMonitorChannel9Val)
        Me.panMonitorChannel9.Controls.Add(Me.labMonitorChannel9Title)
        Me.panMonitorChannel9.Controls.Add(Me.picMonitorChannel9)
        Me.panMonitorChannel9.Location = New System.Drawing.Point(0, 957)
        Me.panMonitorChannel9.Name = "panMonitorChannel9"
        Me.panMonitorChannel9.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel9.TabIndex = 285
        '
        'nudMonitorChannel9Max
        '
        Me.nudMonitorChannel9Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel9Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel9Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel9Max.Name = "nudMonitorChannel9Max"
        Me.nudMonitorChannel9Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel9Max.TabIndex = 65
        Me.nudMonitorChannel9Max.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'labMonitorChannel9Min
        '
        Me.labMonitorChannel9Min.AutoSize = True
        Me.labMonitorChannel9Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel9Min.Name = "labMonitorChannel9Min"
        Me.labMonitorChannel9Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel9Min.TabIndex = 68
        Me.labMonitorChannel9Min.Text = "Min"
        '
        'labMonitorChannel9Max
        '
        Me.labMonitorChannel9Max.AutoSize = True
        Me.labMonitorChannel9Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel9Max.Name = "labMonitorChannel9Max"
        Me.labMonitorChannel9Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel9Max.TabIndex = 67
        Me.labMonitorChannel9Max.Text = "Max"
        '
        'nudMonitorChannel9Min
        '
        Me.nudMonitorChannel9Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel9Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel9Min.Name = "nudMonitorChannel9Min"
        Me.nudMonitorChannel9Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel9Min.TabIndex = 66
        '
        'labMonitorChannel9Val
        '
        Me.labMonitorChannel9Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel9Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel9Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel9Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel9Val.Name = "labMonitorChannel9Val"
        Me.labMonitorChannel9Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel9Val.TabIndex = 60
        Me.labMonitorChannel9Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel9Title
        '
        Me.labMonitorChannel9Title.AutoSize = True
        Me.labMonitorChannel9Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel9Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel9Title.Name = "labMonitorChannel9Title"
        Me.labMonitorChannel9Title.Size = New System.Drawing.Size(68, 13)
        Me.labMonitorChannel9Title.TabIndex = 59
        Me.labMonitorChannel9Title.Text = "BR Monitor"
        '
        'picMonitorChannel9
        '
        Me.picMonitorChannel9.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel9.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel9.Name = "picMonitorChannel9"
        Me.picMonitorChannel9.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel9.TabIndex = 58
        Me.picMonitorChannel9.TabStop = False
        '
        'panMonitorChannel8
        '
        Me.panMonitorChannel8.Controls.Add(Me.nudMonitorChannel8Max)
        Me.panMonitorChannel8.Controls.Add(Me.labMonitorChannel8Min)
        Me.panMonitorChannel8.Controls.Add(Me.labMonitorChannel8Max)
        Me.panMonitorChannel8.Controls.Add(Me.nudMonitorChannel8Min)
        Me.panMonitorChannel8.Controls.Add(Me.labMonitorChannel8Val)
        Me.panMonitorChannel8.Controls.Add(Me.labMonitorChannel8Title)
        Me.panMonitorChannel8.Controls.Add(Me.picMonitorChannel8)
        Me.panMonitorChannel8.Location = New System.Drawing.Point(0, 838)
        Me.panMonitorChannel8.Name = "panMonitorChannel8"
        Me.panMonitorChannel8.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel8.TabIndex = 284
        '
        'nudMonitorChannel8Max
        '
        Me.nudMonitorChannel8Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel8Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel8Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel8Max.Name = "nudMonitorChannel8Max"
        Me.nudMonitorChannel8Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel8Max.TabIndex = 65
        Me.nudMonitorChannel8Max.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'labMonitorChannel8Min
        '
        Me.labMonitorChannel8Min.AutoSize = True
        Me.labMonitorChannel8Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel8Min.Name = "labMonitorChannel8Min"
        Me.labMonitorChannel8Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel8Min.TabIndex = 68
        Me.labMonitorChannel8Min.Text = "Min"
        '
        'labMonitorChannel8Max
        '
        Me.labMonitorChannel8Max.AutoSize = True
        Me.labMonitorChannel8Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel8Max.Name = "labMonitorChannel8Max"
        Me.labMonitorChannel8Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel8Max.TabIndex = 67
        Me.labMonitorChannel8Max.Text = "Max"
        '
        'nudMonitorChannel8Min
        '
        Me.nudMonitorChannel8Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel8Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel8Min.Name = "nudMonitorChannel8Min"
        Me.nudMonitorChannel8Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel8Min.TabIndex = 66
        '
        'labMonitorChannel8Val
        '
        Me.labMonitorChannel8Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel8Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel8Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel8Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel8Val.Name = "labMonitorChannel8Val"
        Me.labMonitorChannel8Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel8Val.TabIndex = 60
        Me.labMonitorChannel8Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel8Title
        '
        Me.labMonitorChannel8Title.AutoSize = True
        Me.labMonitorChannel8Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel8Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel8Title.Name = "labMonitorChannel8Title"
        Me.labMonitorChannel8Title.Size = New System.Drawing.Size(74, 13)
        Me.labMonitorChannel8Title.TabIndex = 59
        Me.labMonitorChannel8Title.Text = "Thermistor 3"
        '
        'picMonitorChannel8
        '
        Me.picMonitorChannel8.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel8.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel8.Name = "picMonitorChannel8"
        Me.picMonitorChannel8.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel8.TabIndex = 58
        Me.picMonitorChannel8.TabStop = False
        '
        'panMonitorChannel7
        '
        Me.panMonitorChannel7.Controls.Add(Me.nudMonitorChannel7Max)
        Me.panMonitorChannel7.Controls.Add(Me.labMonitorChannel7Min)
        Me.panMonitorChannel7.Controls.Add(Me.labMonitorChannel7Max)
        Me.panMonitorChannel7.Controls.Add(Me.nudMonitorChannel7Min)
        Me.panMonitorChannel7.Controls.Add(Me.labMonitorChannel7Val)
        Me.panMonitorChannel7.Controls.Add(Me.labMonitorChannel7Title)
        Me.panMonitorChannel7.Controls.Add(Me.picMonitorChannel7)
        Me.panMonitorChannel7.Location = New System.Drawing.Point(0, 719)
        Me.panMonitorChannel7.Name = "panMonitorChannel7"
        Me.panMonitorChannel7.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel7.TabIndex = 283
        '
        'nudMonitorChannel7Max
        '
        Me.nudMonitorChannel7Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel7Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel7Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel7Max.Name = "nudMonitorChannel7Max"
        Me.nudMonitorChannel7Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel7Max.TabIndex = 65
        Me.nudMonitorChannel7Max.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'labMonitorChannel7Min
        '
        Me.labMonitorChannel7Min.AutoSize = True
        Me.labMonitorChannel7Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel7Min.Name = "labMonitorChannel7Min"
        Me.labMonitorChannel7Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel7Min.TabIndex = 68
        Me.labMonitorChannel7Min.Text = "Min"
        '
        'labMonitorChannel7Max
        '
        Me.labMonitorChannel7Max.AutoSize = True
        Me.labMonitorChannel7Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel7Max.Name = "labMonitorChannel7Max"
        Me.labMonitorChannel7Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel7Max.TabIndex = 67
        Me.labMonitorChannel7Max.Text = "Max"
        '
        'nudMonitorChannel7Min
        '
        Me.nudMonitorChannel7Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel7Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel7Min.Name = "nudMonitorChannel7Min"
        Me.nudMonitorChannel7Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel7Min.TabIndex = 66
        '
        'labMonitorChannel7Val
        '
        Me.labMonitorChannel7Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel7Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel7Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel7Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel7Val.Name = "labMonitorChannel7Val"
        Me.labMonitorChannel7Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel7Val.TabIndex = 60
        Me.labMonitorChannel7Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel7Title
        '
        Me.labMonitorChannel7Title.AutoSize = True
        Me.labMonitorChannel7Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel7Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel7Title.Name = "labMonitorChannel7Title"
        Me.labMonitorChannel7Title.Size = New System.Drawing.Size(74, 13)
        Me.labMonitorChannel7Title.TabIndex = 59
        Me.labMonitorChannel7Title.Text = "Thermistor 2"
        '
        'picMonitorChannel7
        '
        Me.picMonitorChannel7.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel7.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel7.Name = "picMonitorChannel7"
        Me.picMonitorChannel7.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel7.TabIndex = 58
        Me.picMonitorChannel7.TabStop = False
        '
        'panMonitorChannel6
        '
        Me.panMonitorChannel6.Controls.Add(Me.nudMonitorChannel6Max)
        Me.panMonitorChannel6.Controls.Add(Me.labMonitorChannel6Min)
        Me.panMonitorChannel6.Controls.Add(Me.labMonitorChannel6Max)
        Me.panMonitorChannel6.Controls.Add(Me.nudMonitorChannel6Min)
        Me.panMonitorChannel6.Controls.Add(Me.labMonitorChannel6Val)
        Me.panMonitorChannel6.Controls.Add(Me.labMonitorChannel6Title)
        Me.panMonitorChannel6.Controls.Add(Me.picMonitorChannel6)
        Me.panMonitorChannel6.Location = New System.Drawing.Point(0, 600)
        Me.panMonitorChannel6.Name = "panMonitorChannel6"
        Me.panMonitorChannel6.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel6.TabIndex = 282
        '
        'nudMonitorChannel6Max
        '
        Me.nudMonitorChannel6Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel6Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel6Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel6Max.Name = "nudMonitorChannel6Max"
        Me.nudMonitorChannel6Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel6Max.TabIndex = 65
        Me.nudMonitorChannel6Max.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'labMonitorChannel6Min
        '
        Me.labMonitorChannel6Min.AutoSize = True
        Me.labMonitorChannel6Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel6Min.Name = "labMonitorChannel6Min"
        Me.labMonitorChannel6Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel6Min.TabIndex = 68
        Me.labMonitorChannel6Min.Text = "Min"
        '
        'labMonitorChannel6Max
        '
        Me.labMonitorChannel6Max.AutoSize = True
        Me.labMonitorChannel6Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel6Max.Name = "labMonitorChannel6Max"
        Me.labMonitorChannel6Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel6Max.TabIndex = 67
        Me.labMonitorChannel6Max.Text = "Max"
        '
        'nudMonitorChannel6Min
        '
        Me.nudMonitorChannel6Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel6Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel6Min.Name = "nudMonitorChannel6Min"
        Me.nudMonitorChannel6Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel6Min.TabIndex = 66
        '
        'labMonitorChannel6Val
        '
        Me.labMonitorChannel6Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel6Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel6Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel6Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel6Val.Name = "labMonitorChannel6Val"
        Me.labMonitorChannel6Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel6Val.TabIndex = 60
        Me.labMonitorChannel6Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel6Title
        '
        Me.labMonitorChannel6Title.AutoSize = True
        Me.labMonitorChannel6Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel6Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel6Title.Name = "labMonitorChannel6Title"
        Me.labMonitorChannel6Title.Size = New System.Drawing.Size(74, 13)
        Me.labMonitorChannel6Title.TabIndex = 59
        Me.labMonitorChannel6Title.Text = "Thermistor 1"
        '
        'picMonitorChannel6
        '
        Me.picMonitorChannel6.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel6.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel6.Name = "picMonitorChannel6"
        Me.picMonitorChannel6.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel6.TabIndex = 58
        Me.picMonitorChannel6.TabStop = False
        '
        'panMonitorChannel5
        '
        Me.panMonitorChannel5.Controls.Add(Me.nudMonitorChannel5Max)
        Me.panMonitorChannel5.Controls.Add(Me.labMonitorChannel5Min)
        Me.panMonitorChannel5.Controls.Add(Me.labMonitorChannel5Max)
        Me.panMonitorChannel5.Controls.Add(Me.nudMonitorChannel5Min)
        Me.panMonitorChannel5.Controls.Add(Me.labMonitorChannel5Val)
        Me.panMonitorChannel5.Controls.Add(Me.labMonitorChannel5Title)
        Me.panMonitorChannel5.Controls.Add(Me.picMonitorChannel5)
        Me.panMonitorChannel5.Location = New System.Drawing.Point(0, 482)
        Me.panMonitorChannel5.Name = "panMonitorChannel5"
        Me.panMonitorChannel5.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel5.TabIndex = 281
        '
        'nudMonitorChannel5Max
        '
        Me.nudMonitorChannel5Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel5Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel5Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel5Max.Name = "nudMonitorChannel5Max"
        Me.nudMonitorChannel5Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel5Max.TabIndex = 65
        Me.nudMonitorChannel5Max.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'labMonitorChannel5Min
        '
        Me.labMonitorChannel5Min.AutoSize = True
        Me.labMonitorChannel5Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel5Min.Name = "labMonitorChannel5Min"
        Me.labMonitorChannel5Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel5Min.TabIndex = 68
        Me.labMonitorChannel5Min.Text = "Min"
        '
        'labMonitorChannel5Max
        '
        Me.labMonitorChannel5Max.AutoSize = True
        Me.labMonitorChannel5Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel5Max.Name = "labMonitorChannel5Max"
        Me.labMonitorChannel5Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel5Max.TabIndex = 67
        Me.labMonitorChannel5Max.Text = "Max"
        '
        'nudMonitorChannel5Min
        '
        Me.nudMonitorChannel5Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel5Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel5Min.Name = "nudMonitorChannel5Min"
        Me.nudMonitorChannel5Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel5Min.TabIndex = 66
        '
        'labMonitorChannel5Val
        '
        Me.labMonitorChannel5Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel5Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel5Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel5Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel5Val.Name = "labMonitorChannel5Val"
        Me.labMonitorChannel5Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel5Val.TabIndex = 60
        Me.labMonitorChannel5Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel5Title
        '
        Me.labMonitorChannel5Title.AutoSize = True
        Me.labMonitorChannel5Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel5Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel5Title.Name = "labMonitorChannel5Title"
        Me.labMonitorChannel5Title.Size = New System.Drawing.Size(97, 13)
        Me.labMonitorChannel5Title.TabIndex = 59
        Me.labMonitorChannel5Title.Text = "24 Volt Monitor 2"
        '
        'picMonitorChannel5
        '
        Me.picMonitorChannel5.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel5.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel5.Name = "picMonitorChannel5"
        Me.picMonitorChannel5.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel5.TabIndex = 58
        Me.picMonitorChannel5.TabStop = False
        '
        'panMonitorChannel4
        '
        Me.panMonitorChannel4.Controls.Add(Me.nudMonitorChannel4Max)
        Me.panMonitorChannel4.Controls.Add(Me.labMonitorChannel4Min)
        Me.panMonitorChannel4.Controls.Add(Me.labMonitorChannel4Max)
        Me.panMonitorChannel4.Controls.Add(Me.nudMonitorChannel4Min)
        Me.panMonitorChannel4.Controls.Add(Me.labMonitorChannel4Val)
        Me.panMonitorChannel4.Controls.Add(Me.labMonitorChannel4Title)
        Me.panMonitorChannel4.Controls.Add(Me.picMonitorChannel4)
        Me.panMonitorChannel4.Location = New System.Drawing.Point(0, 363)
        Me.panMonitorChannel4.Name = "panMonitorChannel4"
        Me.panMonitorChannel4.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel4.TabIndex = 280
        '
        'nudMonitorChannel4Max
        '
        Me.nudMonitorChannel4Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel4Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel4Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel4Max.Name = "nudMonitorChannel4Max"
        Me.nudMonitorChannel4Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel4Max.TabIndex = 65
        Me.nudMonitorChannel4Max.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'labMonitorChannel4Min
        '
        Me.labMonitorChannel4Min.AutoSize = True
        Me.labMonitorChannel4Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel4Min.Name = "labMonitorChannel4Min"
        Me.labMonitorChannel4Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel4Min.TabIndex = 68
        Me.labMonitorChannel4Min.Text = "Min"
        '
        'labMonitorChannel4Max
        '
        Me.labMonitorChannel4Max.AutoSize = True
        Me.labMonitorChannel4Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel4Max.Name = "labMonitorChannel4Max"
        Me.labMonitorChannel4Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel4Max.TabIndex = 67
        Me.labMonitorChannel4Max.Text = "Max"
        '
        'nudMonitorChannel4Min
        '
        Me.nudMonitorChannel4Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel4Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel4Min.Name = "nudMonitorChannel4Min"
        Me.nudMonitorChannel4Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel4Min.TabIndex = 66
        '
        'labMonitorChannel4Val
        '
        Me.labMonitorChannel4Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel4Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel4Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMonitorChannel4Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel4Val.Name = "labMonitorChannel4Val"

    End Sub

End Class
