Partial Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedDiagnostics))
        Me.labThresholdVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labThresholdVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labThresholdVal.Location = New System.Drawing.Point(183, 146)
        Me.labThresholdVal.Name = "labThresholdVal"
        Me.labThresholdVal.Size = New System.Drawing.Size(89, 18)
        Me.labThresholdVal.TabIndex = 251
        Me.labThresholdVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labSampleCountVal
        '
        Me.labSampleCountVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labSampleCountVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSampleCountVal.Location = New System.Drawing.Point(183, 116)
        Me.labSampleCountVal.Name = "labSampleCountVal"
        Me.labSampleCountVal.Size = New System.Drawing.Size(89, 18)
        Me.labSampleCountVal.TabIndex = 250
        Me.labSampleCountVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labPeakCurrent
        '
        Me.labPeakCurrent.AutoSize = True
        Me.labPeakCurrent.Location = New System.Drawing.Point(21, 176)
        Me.labPeakCurrent.Name = "labPeakCurrent"
        Me.labPeakCurrent.Size = New System.Drawing.Size(89, 13)
        Me.labPeakCurrent.TabIndex = 249
        Me.labPeakCurrent.Text = "Peak Current (A)"
        '
        'labThreshold
        '
        Me.labThreshold.AutoSize = True
        Me.labThreshold.Location = New System.Drawing.Point(21, 146)
        Me.labThreshold.Name = "labThreshold"
        Me.labThreshold.Size = New System.Drawing.Size(77, 13)
        Me.labThreshold.TabIndex = 248
        Me.labThreshold.Text = "Threshold (%)"
        '
        'labSampleCount
        '
        Me.labSampleCount.AutoSize = True
        Me.labSampleCount.Location = New System.Drawing.Point(21, 116)
        Me.labSampleCount.Name = "labSampleCount"
        Me.labSampleCount.Size = New System.Drawing.Size(79, 13)
        Me.labSampleCount.TabIndex = 247
        Me.labSampleCount.Text = "Sample Count"
        '
        'labBurnBackProtectionEnableVal
        '
        Me.labBurnBackProtectionEnableVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labBurnBackProtectionEnableVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labBurnBackProtectionEnableVal.Location = New System.Drawing.Point(183, 26)
        Me.labBurnBackProtectionEnableVal.Name = "labBurnBackProtectionEnableVal"
        Me.labBurnBackProtectionEnableVal.Size = New System.Drawing.Size(89, 18)
        Me.labBurnBackProtectionEnableVal.TabIndex = 246
        Me.labBurnBackProtectionEnableVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labBurnBackProtectionEnable
        '
        Me.labBurnBackProtectionEnable.AutoSize = True
        Me.labBurnBackProtectionEnable.Location = New System.Drawing.Point(21, 26)
        Me.labBurnBackProtectionEnable.Name = "labBurnBackProtectionEnable"
        Me.labBurnBackProtectionEnable.Size = New System.Drawing.Size(60, 13)
        Me.labBurnBackProtectionEnable.TabIndex = 245
        Me.labBurnBackProtectionEnable.Text = "Protection"
        '
        'labSamplePeriodVal
        '
        Me.labSamplePeriodVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labSamplePeriodVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSamplePeriodVal.Location = New System.Drawing.Point(183, 86)
        Me.labSamplePeriodVal.Name = "labSamplePeriodVal"
        Me.labSamplePeriodVal.Size = New System.Drawing.Size(89, 18)
        Me.labSamplePeriodVal.TabIndex = 244
        Me.labSamplePeriodVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labPhaseDelayVal
        '
        Me.labPhaseDelayVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labPhaseDelayVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labPhaseDelayVal.Location = New System.Drawing.Point(183, 56)
        Me.labPhaseDelayVal.Name = "labPhaseDelayVal"
        Me.labPhaseDelayVal.Size = New System.Drawing.Size(89, 18)
        Me.labPhaseDelayVal.TabIndex = 243
        Me.labPhaseDelayVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labSamplePeriod
        '
        Me.labSamplePeriod.AutoSize = True
        Me.labSamplePeriod.Location = New System.Drawing.Point(21, 86)
        Me.labSamplePeriod.Name = "labSamplePeriod"
        Me.labSamplePeriod.Size = New System.Drawing.Size(101, 13)
        Me.labSamplePeriod.TabIndex = 242
        Me.labSamplePeriod.Text = "Sample Period (us)"
        '
        'labPhaseDelay
        '
        Me.labPhaseDelay.AutoSize = True
        Me.labPhaseDelay.Location = New System.Drawing.Point(21, 56)
        Me.labPhaseDelay.Name = "labPhaseDelay"
        Me.labPhaseDelay.Size = New System.Drawing.Size(89, 13)
        Me.labPhaseDelay.TabIndex = 241
        Me.labPhaseDelay.Text = "Phase Delay (us)"
        '
        'panBackReflection
        '
        Me.panBackReflection.Controls.Add(Me.labBackstopAlarmTimeVal)
        Me.panBackReflection.Controls.Add(Me.labBackstopAlarmTime)
        Me.panBackReflection.Controls.Add(Me.labBackstopAlarmLevelVal)
        Me.panBackReflection.Controls.Add(Me.labBackstopAlarmLevel)
        Me.panBackReflection.Controls.Add(Me.labAlarmTimeVal)
        Me.panBackReflection.Controls.Add(Me.labAlarmTime)
        Me.panBackReflection.Controls.Add(Me.labAlarmLevelVal)
        Me.panBackReflection.Controls.Add(Me.labAlarmLevel)
        Me.panBackReflection.Controls.Add(Me.labWarningTimeVal)
        Me.panBackReflection.Controls.Add(Me.labWarningTime)
        Me.panBackReflection.Controls.Add(Me.labDiffWarningVal)
        Me.panBackReflection.Controls.Add(Me.labDiffAlarmVal)
        Me.panBackReflection.Controls.Add(Me.labWarningLevelVal)
        Me.panBackReflection.Controls.Add(Me.labDiffWarning)
        Me.panBackReflection.Controls.Add(Me.labDiffAlarm)
        Me.panBackReflection.Controls.Add(Me.labWarningLevel)
        Me.panBackReflection.Controls.Add(Me.labBackReflectionProtectionEnableVal)
        Me.panBackReflection.Controls.Add(Me.labAbsWarningVal)
        Me.panBackReflection.Controls.Add(Me.labAbsAlarmVal)
        Me.panBackReflection.Controls.Add(Me.labAbsWarning)
        Me.panBackReflection.Controls.Add(Me.labAbsAlarm)
        Me.panBackReflection.Controls.Add(Me.labBackReflectionProtectionEnable)
        Me.panBackReflection.Controls.Add(Me.labBackReflectionProtection)
        Me.panBackReflection.Controls.Add(Me.labBackReflectionProtectionSeparator)
        Me.panBackReflection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panBackReflection.Location = New System.Drawing.Point(0, 0)
        Me.panBackReflection.Name = "panBackReflection"
        Me.panBackReflection.Size = New System.Drawing.Size(544, 390)
        Me.panBackReflection.TabIndex = 271
        '
        'labBackstopAlarmTimeVal
        '
        Me.labBackstopAlarmTimeVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labBackstopAlarmTimeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labBackstopAlarmTimeVal.Location = New System.Drawing.Point(217, 311)
        Me.labBackstopAlarmTimeVal.Name = "labBackstopAlarmTimeVal"
        Me.labBackstopAlarmTimeVal.Size = New System.Drawing.Size(89, 18)
        Me.labBackstopAlarmTimeVal.TabIndex = 280
        Me.labBackstopAlarmTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labBackstopAlarmTime
        '
        Me.labBackstopAlarmTime.AutoSize = True
        Me.labBackstopAlarmTime.Location = New System.Drawing.Point(35, 314)
        Me.labBackstopAlarmTime.Name = "labBackstopAlarmTime"
        Me.labBackstopAlarmTime.Size = New System.Drawing.Size(135, 13)
        Me.labBackstopAlarmTime.TabIndex = 279
        Me.labBackstopAlarmTime.Text = "Backstop Alarm Time (ms)"
        '
        'labBackstopAlarmLevelVal
        '
        Me.labBackstopAlarmLevelVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labBackstopAlarmLevelVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labBackstopAlarmLevelVal.Location = New System.Drawing.Point(217, 282)
        Me.labBackstopAlarmLevelVal.Name = "labBackstopAlarmLevelVal"
        Me.labBackstopAlarmLevelVal.Size = New System.Drawing.Size(89, 18)
        Me.labBackstopAlarmLevelVal.TabIndex = 278
        Me.labBackstopAlarmLevelVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labBackstopAlarmLevel
        '
        Me.labBackstopAlarmLevel.AutoSize = True
        Me.labBackstopAlarmLevel.Location = New System.Drawing.Point(35, 285)
        Me.labBackstopAlarmLevel.Name = "labBackstopAlarmLevel"
        Me.labBackstopAlarmLevel.Size = New System.Drawing.Size(129, 13)
        Me.labBackstopAlarmLevel.TabIndex = 277
        Me.labBackstopAlarmLevel.Text = "Backstop Alarm Level (V)"
        '
        'labAlarmTimeVal
        '
        Me.labAlarmTimeVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labAlarmTimeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labAlarmTimeVal.Location = New System.Drawing.Point(217, 253)
        Me.labAlarmTimeVal.Name = "labAlarmTimeVal"
        Me.labAlarmTimeVal.Size = New System.Drawing.Size(89, 18)
        Me.labAlarmTimeVal.TabIndex = 276
        Me.labAlarmTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAlarmTime
        '
        Me.labAlarmTime.AutoSize = True
        Me.labAlarmTime.Location = New System.Drawing.Point(35, 256)
        Me.labAlarmTime.Name = "labAlarmTime"
        Me.labAlarmTime.Size = New System.Drawing.Size(86, 13)
        Me.labAlarmTime.TabIndex = 275
        Me.labAlarmTime.Text = "Alarm Time (ms)"
        '
        'labAlarmLevelVal
        '
        Me.labAlarmLevelVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labAlarmLevelVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labAlarmLevelVal.Location = New System.Drawing.Point(217, 224)
        Me.labAlarmLevelVal.Name = "labAlarmLevelVal"
        Me.labAlarmLevelVal.Size = New System.Drawing.Size(89, 18)
        Me.labAlarmLevelVal.TabIndex = 274
        Me.labAlarmLevelVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAlarmLevel
        '
        Me.labAlarmLevel.AutoSize = True
        Me.labAlarmLevel.Location = New System.Drawing.Point(35, 227)
        Me.labAlarmLevel.Name = "labAlarmLevel"
        Me.labAlarmLevel.Size = New System.Drawing.Size(80, 13)
        Me.labAlarmLevel.TabIndex = 273
        Me.labAlarmLevel.Text = "Alarm Level (V)"
        '
        'labWarningTimeVal
        '
        Me.labWarningTimeVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labWarningTimeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labWarningTimeVal.Location = New System.Drawing.Point(217, 195)
        Me.labWarningTimeVal.Name = "labWarningTimeVal"
        Me.labWarningTimeVal.Size = New System.Drawing.Size(89, 18)
        Me.labWarningTimeVal.TabIndex = 272
        Me.labWarningTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labWarningTime
        '
        Me.labWarningTime.AutoSize = True
        Me.labWarningTime.Location = New System.Drawing.Point(35, 198)
        Me.labWarningTime.Name = "labWarningTime"
        Me.labWarningTime.Size = New System.Drawing.Size(102, 13)
        Me.labWarningTime.TabIndex = 271
        Me.labWarningTime.Text = "Warning Time (ms)"
        '
        'labDiffWarningVal
        '
        Me.labDiffWarningVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labDiffWarningVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDiffWarningVal.Location = New System.Drawing.Point(217, 137)
        Me.labDiffWarningVal.Name = "labDiffWarningVal"
        Me.labDiffWarningVal.Size = New System.Drawing.Size(89, 18)
        Me.labDiffWarningVal.TabIndex = 270
        Me.labDiffWarningVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labDiffAlarmVal
        '
        Me.labDiffAlarmVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labDiffAlarmVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDiffAlarmVal.Location = New System.Drawing.Point(217, 108)
        Me.labDiffAlarmVal.Name = "labDiffAlarmVal"
        Me.labDiffAlarmVal.Size = New System.Drawing.Size(89, 18)
        Me.labDiffAlarmVal.TabIndex = 269
        Me.labDiffAlarmVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labWarningLevelVal
        '
        Me.labWarningLevelVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labWarningLevelVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labWarningLevelVal.Location = New System.Drawing.Point(217, 166)
        Me.labWarningLevelVal.Name = "labWarningLevelVal"
        Me.labWarningLevelVal.Size = New System.Drawing.Size(89, 18)
        Me.labWarningLevelVal.TabIndex = 268
        Me.labWarningLevelVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labDiffWarning
        '
        Me.labDiffWarning.AutoSize = True
        Me.labDiffWarning.Location = New System.Drawing.Point(35, 140)
        Me.labDiffWarning.Name = "labDiffWarning"
        Me.labDiffWarning.Size = New System.Drawing.Size(120, 13)
        Me.labDiffWarning.TabIndex = 267
        Me.labDiffWarning.Text = "Diff Temp Warning (C)"
        '
        'labDiffAlarm
        '
        Me.labDiffAlarm.AutoSize = True
        Me.labDiffAlarm.Location = New System.Drawing.Point(35, 111)
        Me.labDiffAlarm.Name = "labDiffAlarm"
        Me.labDiffAlarm.Size = New System.Drawing.Size(107, 13)
        Me.labDiffAlarm.TabIndex = 266
        Me.labDiffAlarm.Text = "Diff Temp Alarm  (C)"
        '
        'labWarningLevel
        '
        Me.labWarningLevel.AutoSize = True
        Me.labWarningLevel.Location = New System.Drawing.Point(35, 169)
        Me.labWarningLevel.Name = "labWarningLevel"
        Me.labWarningLevel.Size = New System.Drawing.Size(96, 13)
        Me.labWarningLevel.TabIndex = 265
        Me.labWarningLevel.Text = "Warning Level (V)"
        '
        'labBackReflectionProtectionEnableVal
        '
        Me.labBackReflectionProtectionEnableVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labBackReflectionProtectionEnableVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labBackReflectionProtectionEnableVal.Location = New System.Drawing.Point(217, 21)
        Me.labBackReflectionProtectionEnableVal.Name = "labBackReflectionProtectionEnableVal"
        Me.labBackReflectionProtectionEnableVal.Size = New System.Drawing.Size(89, 18)
        Me.labBackReflectionProtectionEnableVal.TabIndex = 264
        Me.labBackReflectionProtectionEnableVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAbsWarningVal
        '
        Me.labAbsWarningVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labAbsWarningVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labAbsWarningVal.Location = New System.Drawing.Point(217, 79)
        Me.labAbsWarningVal.Name = "labAbsWarningVal"
        Me.labAbsWarningVal.Size = New System.Drawing.Size(89, 18)
        Me.labAbsWarningVal.TabIndex = 263
        Me.labAbsWarningVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAbsAlarmVal
        '
        Me.labAbsAlarmVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labAbsAlarmVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labAbsAlarmVal.Location = New System.Drawing.Point(217, 50)
        Me.labAbsAlarmVal.Name = "labAbsAlarmVal"
        Me.labAbsAlarmVal.Size = New System.Drawing.Size(89, 18)
        Me.labAbsAlarmVal.TabIndex = 262
        Me.labAbsAlarmVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAbsWarning
        '
        Me.labAbsWarning.AutoSize = True
        Me.labAbsWarning.Location = New System.Drawing.Point(35, 82)
        Me.labAbsWarning.Name = "labAbsWarning"
        Me.labAbsWarning.Size = New System.Drawing.Size(120, 13)
        Me.labAbsWarning.TabIndex = 261
        Me.labAbsWarning.Text = "Abs Temp Warning (C)"
        '
        'labAbsAlarm
        '
        Me.labAbsAlarm.AutoSize = True
        Me.labAbsAlarm.Location = New System.Drawing.Point(35, 53)
        Me.labAbsAlarm.Name = "labAbsAlarm"
        Me.labAbsAlarm.Size = New System.Drawing.Size(107, 13)
        Me.labAbsAlarm.TabIndex = 260
        Me.labAbsAlarm.Text = "Abs Temp Alarm  (C)"
        '
        'labBackReflectionProtectionEnable
        '
        Me.labBackReflectionProtectionEnable.AutoSize = True
        Me.labBackReflectionProtectionEnable.Location = New System.Drawing.Point(35, 24)
        Me.labBackReflectionProtectionEnable.Name = "labBackReflectionProtectionEnable"
        Me.labBackReflectionProtectionEnable.Size = New System.Drawing.Size(60, 13)
        Me.labBackReflectionProtectionEnable.TabIndex = 259
        Me.labBackReflectionProtectionEnable.Text = "Protection"
        '
        'labBackReflectionProtection
        '
        Me.labBackReflectionProtection.AutoSize = True
        Me.labBackReflectionProtection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBackReflectionProtection.Location = New System.Drawing.Point(23, 3)
        Me.labBackReflectionProtection.Name = "labBackReflectionProtection"
        Me.labBackReflectionProtection.Size = New System.Drawing.Size(160, 13)
        Me.labBackReflectionProtection.TabIndex = 258
        Me.labBackReflectionProtection.Text = "Back Reflection Protection"
        '
        'labBackReflectionProtectionSeparator
        '
        Me.labBackReflectionProtectionSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labBackReflectionProtectionSeparator.Location = New System.Drawing.Point(14, 9)
        Me.labBackReflectionProtectionSeparator.Name = "labBackReflectionProtectionSeparator"
        Me.labBackReflectionProtectionSeparator.Size = New System.Drawing.Size(347, 2)
        Me.labBackReflectionProtectionSeparator.TabIndex = 257
        Me.labBackReflectionProtectionSeparator.Text = "Label3"
        '
        'panModulatorStatus
        '
        Me.panModulatorStatus.Controls.Add(Me.labModulatorTypeVal)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorType)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorAddressVal)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorAddress)
        Me.panModulatorStatus.Controls.Add(Me.labDiodeTemperatureVal)
        Me.panModulatorStatus.Controls.Add(Me.labDiodeTemperature)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorEnabledStateVal)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorEnabledState)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorOverTemperatureVal)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorOverTemperature)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorEarthTripVal)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorEarthTrip)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorMeanPowerTripVal)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorMeanPowerTrip)
        Me.panModulatorStatus.Controls.Add(Me.labDiodeCurrentVal)
        Me.panModulatorStatus.Controls.Add(Me.labDiodeCurrent)
        Me.panModulatorStatus.Controls.Add(Me.labModulator)
        Me.panModulatorStatus.Controls.Add(Me.labModulatorSeparator)
        Me.panModulatorStatus.Controls.Add(Me.labHiDiodeTempWarningVal)
        Me.panModulatorStatus.Controls.Add(Me.labHiDiodeTempWarning)
        Me.panModulatorStatus.Controls.Add(Me.labHiDiodeTempAlarmVal)
        Me.panModulatorStatus.Controls.Add(Me.labHiDiodeTempAlarm)
        Me.panModulatorStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panModulatorStatus.Location = New System.Drawing.Point(0, 0)
        Me.panModulatorStatus.Name = "panModulatorStatus"
        Me.panModulatorStatus.Size = New System.Drawing.Size(544, 390)
        Me.panModulatorStatus.TabIndex = 272
        '
        'labModulatorTypeVal
        '
        Me.labModulatorTypeVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModulatorTypeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModulatorTypeVal.Location = New System.Drawing.Point(200, 41)
        Me.labModulatorTypeVal.Name = "labModulatorTypeVal"
        Me.labModulatorTypeVal.Size = New System.Drawing.Size(89, 18)
        Me.labModulatorTypeVal.TabIndex = 276
        Me.labModulatorTypeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModulatorType
        '
        Me.labModulatorType.AutoSize = True
        Me.labModulatorType.Location = New System.Drawing.Point(40, 41)
        Me.labModulatorType.Name = "labModulatorType"
        Me.labModulatorType.Size = New System.Drawing.Size(46, 13)
        Me.labModulatorType.TabIndex = 275
        Me.labModulatorType.Text = "Type (A)"
        '
        'labModulatorAddressVal
        '
        Me.labModulatorAddressVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModulatorAddressVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModulatorAddressVal.Location = New System.Drawing.Point(200, 310)
        Me.labModulatorAddressVal.Name = "labModulatorAddressVal"
        Me.labModulatorAddressVal.Size = New System.Drawing.Size(89, 18)
        Me.labModulatorAddressVal.TabIndex = 274
        Me.labModulatorAddressVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModulatorAddress
        '
        Me.labModulatorAddress.AutoSize = True
        Me.labModulatorAddress.Location = New System.Drawing.Point(40, 310)
        Me.labModulatorAddress.Name = "labModulatorAddress"
        Me.labModulatorAddress.Size = New System.Drawing.Size(48, 13)
        Me.labModulatorAddress.TabIndex = 273
        Me.labModulatorAddress.Text = "Address"
        '
        'labDiodeTemperatureVal
        '
        Me.labDiodeTemperatureVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labDiodeTemperatureVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDiodeTemperatureVal.Location = New System.Drawing.Point(200, 160)
        Me.labDiodeTemperatureVal.Name = "labDiodeTemperatureVal"
        Me.labDiodeTemperatureVal.Size = New System.Drawing.Size(89, 18)
        Me.labDiodeTemperatureVal.TabIndex = 272
        Me.labDiodeTemperatureVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labDiodeTemperature
        '
        Me.labDiodeTemperature.AutoSize = True
        Me.labDiodeTemperature.Location = New System.Drawing.Point(40, 160)
        Me.labDiodeTemperature.Name = "labDiodeTemperature"
        Me.labDiodeTemperature.Size = New System.Drawing.Size(121, 13)
        Me.labDiodeTemperature.TabIndex = 271
        Me.labDiodeTemperature.Text = "Diode Temperature (C)"
        '
        'labModulatorEnabledStateVal
        '
        Me.labModulatorEnabledStateVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModulatorEnabledStateVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModulatorEnabledStateVal.Location = New System.Drawing.Point(200, 190)
        Me.labModulatorEnabledStateVal.Name = "labModulatorEnabledStateVal"
        Me.labModulatorEnabledStateVal.Size = New System.Drawing.Size(89, 18)
        Me.labModulatorEnabledStateVal.TabIndex = 270
        Me.labModulatorEnabledStateVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModulatorEnabledState
        '
        Me.labModulatorEnabledState.AutoSize = True
        Me.labModulatorEnabledState.Location = New System.Drawing.Point(40, 190)
        Me.labModulatorEnabledState.Name = "labModulatorEnabledState"
        Me.labModulatorEnabledState.Size = New System.Drawing.Size(78, 13)
        Me.labModulatorEnabledState.TabIndex = 269
        Me.labModulatorEnabledState.Text = "Enabled State"
        '
        'labModulatorOverTemperatureVal
        '
        Me.labModulatorOverTemperatureVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModulatorOverTemperatureVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModulatorOverTemperatureVal.Location = New System.Drawing.Point(200, 280)
        Me.labModulatorOverTemperatureVal.Name = "labModulatorOverTemperatureVal"
        Me.labModulatorOverTemperatureVal.Size = New System.Drawing.Size(89, 18)
        Me.labModulatorOverTemperatureVal.TabIndex = 268
        Me.labModulatorOverTemperatureVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModulatorOverTemperature
        '
        Me.labModulatorOverTemperature.AutoSize = True
        Me.labModulatorOverTemperature.Location = New System.Drawing.Point(40, 280)
        Me.labModulatorOverTemperature.Name = "labModulatorOverTemperature"
        Me.labModulatorOverTemperature.Size = New System.Drawing.Size(98, 13)
        Me.labModulatorOverTemperature.TabIndex = 267
        Me.labModulatorOverTemperature.Text = "Over Temperature"
        '
        'labModulatorEarthTripVal
        '
        Me.labModulatorEarthTripVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModulatorEarthTripVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModulatorEarthTripVal.Location = New System.Drawing.Point(200, 250)
        Me.labModulatorEarthTripVal.Name = "labModulatorEarthTripVal"
        Me.labModulatorEarthTripVal.Size = New System.Drawing.Size(89, 18)
        Me.labModulatorEarthTripVal.TabIndex = 266
        Me.labModulatorEarthTripVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModulatorEarthTrip
        '
        Me.labModulatorEarthTrip.AutoSize = True
        Me.labModulatorEarthTrip.Location = New System.Drawing.Point(40, 250)
        Me.labModulatorEarthTrip.Name = "labModulatorEarthTrip"
        Me.labModulatorEarthTrip.Size = New System.Drawing.Size(53, 13)
        Me.labModulatorEarthTrip.TabIndex = 265
        Me.labModulatorEarthTrip.Text = "EarthTrip"
        '
        'labModulatorMeanPowerTripVal
        '
        Me.labModulatorMeanPowerTripVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModulatorMeanPowerTripVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModulatorMeanPowerTripVal.Location = New System.Drawing.Point(200, 220)
        Me.labModulatorMeanPowerTripVal.Name = "labModulatorMeanPowerTripVal"
        Me.labModulatorMeanPowerTripVal.Size = New System.Drawing.Size(89, 18)
        Me.labModulatorMeanPowerTripVal.TabIndex = 264
        Me.labModulatorMeanPowerTripVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModulatorMeanPowerTrip
        '
        Me.labModulatorMeanPowerTrip.AutoSize = True
        Me.labModulatorMeanPowerTrip.Location = New System.Drawing.Point(40, 220)
        Me.labModulatorMeanPowerTrip.Name = "labModulatorMeanPowerTrip"
        Me.labModulatorMeanPowerTrip.Size = New System.Drawing.Size(87, 13)
        Me.labModulatorMeanPowerTrip.TabIndex = 263
        Me.labModulatorMeanPowerTrip.Text = "MeanPowerTrip"
        '
        'labDiodeCurrentVal
        '
        Me.labDiodeCurrentVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labDiodeCurrentVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDiodeCurrentVal.Location = New System.Drawing.Point(200, 130)
        Me.labDiodeCurrentVal.Name = "labDiodeCurrentVal"
        Me.labDiodeCurrentVal.Size = New System.Drawing.Size(89, 18)
        Me.labDiodeCurrentVal.TabIndex = 262
        Me.labDiodeCurrentVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labDiodeCurrent
        '
        Me.labDiodeCurrent.AutoSize = True
        Me.labDiodeCurrent.Location = New System.Drawing.Point(40, 130)
        Me.labDiodeCurrent.Name = "labDiodeCurrent"
        Me.labDiodeCurrent.Size = New System.Drawing.Size(96, 13)
        Me.labDiodeCurrent.TabIndex = 261
        Me.labDiodeCurrent.Text = "Diode Current (A)"
        '
        'labModulator
        '
        Me.labModulator.AutoSize = True
        Me.labModulator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labModulator.Location = New System.Drawing.Point(23, 3)
        Me.labModulator.Name = "labModulator"
        Me.labModulator.Size = New System.Drawing.Size(63, 13)
        Me.labModulator.TabIndex = 260
        Me.labModulator.Text = "Modulator"
        '
        'labModulatorSeparator
        '
        Me.labModulatorSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labModulatorSeparator.Location = New System.Drawing.Point(14, 9)
        Me.labModulatorSeparator.Name = "labModulatorSeparator"
        Me.labModulatorSeparator.Size = New System.Drawing.Size(347, 2)
        Me.labModulatorSeparator.TabIndex = 259
        Me.labModulatorSeparator.Text = "Label3"
        '
        'labHiDiodeTempWarningVal
        '
        Me.labHiDiodeTempWarningVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labHiDiodeTempWarningVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labHiDiodeTempWarningVal.Location = New System.Drawing.Point(200, cToPercentage)
        Me.labHiDiodeTempWarningVal.Name = "labHiDiodeTempWarningVal"
        Me.labHiDiodeTempWarningVal.Size = New System.Drawing.Size(89, 18)
        Me.labHiDiodeTempWarningVal.TabIndex = 220
        Me.labHiDiodeTempWarningVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labHiDiodeTempWarning
        '
        Me.labHiDiodeTempWarning.AutoSize = True
        Me.labHiDiodeTempWarning.Location = New System.Drawing.Point(40, cToPercentage)
        Me.labHiDiodeTempWarning.Name = "labHiDiodeTempWarning"
        Me.labHiDiodeTempWarning.Size = New System.Drawing.Size(99, 13)
        Me.labHiDiodeTempWarning.TabIndex = 219
        Me.labHiDiodeTempWarning.Text = "Hi Diode Warn (C)"
        '
        'labHiDiodeTempAlarmVal
        '
        Me.labHiDiodeTempAlarmVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labHiDiodeTempAlarmVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labHiDiodeTempAlarmVal.Location = New System.Drawing.Point(200, 70)
        Me.labHiDiodeTempAlarmVal.Name = "labHiDiodeTempAlarmVal"
        Me.labHiDiodeTempAlarmVal.Size = New System.Drawing.Size(89, 18)
        Me.labHiDiodeTempAlarmVal.TabIndex = 218
        Me.labHiDiodeTempAlarmVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labHiDiodeTempAlarm
        '
        Me.labHiDiodeTempAlarm.AutoSize = True
        Me.labHiDiodeTempAlarm.Location = New System.Drawing.Point(40, 70)
        Me.labHiDiodeTempAlarm.Name = "labHiDiodeTempAlarm"
        Me.labHiDiodeTempAlarm.Size = New System.Drawing.Size(cToPercentage, 13)
        Me.labHiDiodeTempAlarm.TabIndex = 217
        Me.labHiDiodeTempAlarm.Text = "Hi Diode Alarm (C)"
        '
        'panDiodeHistory
        '
        Me.panDiodeHistory.Controls.Add(Me.Label1)
        Me.panDiodeHistory.Controls.Add(Me.labDiodeHistory)
        Me.panDiodeHistory.Controls.Add(Me.labDiodeHistorySeparator)
        Me.panDiodeHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDiodeHistory.Location = New System.Drawing.Point(0, 0)
        Me.panDiodeHistory.Name = "panDiodeHistory"
        Me.panDiodeHistory.Size = New System.Drawing.Size(544, 390)
        Me.panDiodeHistory.TabIndex = 273
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 13)
        Me.Label1.TabIndex = 263
        Me.Label1.Text = "No Information Available"
        '
        'labDiodeHistory
        '
        Me.labDiodeHistory.AutoSize = True
        Me.labDiodeHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDiodeHistory.Location = New System.Drawing.Point(23, 3)
        Me.labDiodeHistory.Name = "labDiodeHistory"
        Me.labDiodeHistory.Size = New System.Drawing.Size(83, 13)
        Me.labDiodeHistory.TabIndex = 262
        Me.labDiodeHistory.Text = "Diode History"
        '
        'labDiodeHistorySeparator
        '
        Me.labDiodeHistorySeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDiodeHistorySeparator.Location = New System.Drawing.Point(14, 9)
        Me.labDiodeHistorySeparator.Name = "labDiodeHistorySeparator"
        Me.labDiodeHistorySeparator.Size = New System.Drawing.Size(347, 2)
        Me.labDiodeHistorySeparator.TabIndex = 261
        Me.labDiodeHistorySeparator.Text = "Label3"
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel2.SetColumnSpan(Me.tsLocalToolStrip, 2)
        Me.tsLocalToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.tslbtnPowerTest, Me.tslbtnInterlockStatus, Me.tslbtnSoftwareVersions, Me.tslbtnCommunicationsMonitor, Me.tslbtnMachineInterface, Me.tslbtnAdvancedDiagnostics, Me.ToolStripSeparator3})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(40, 28)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(231, 28)
        Me.tsLocalToolStrip.TabIndex = 274
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'tslbtnPowerTest
        '
        Me.tslbtnPowerTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnPowerTest.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslbtnPowerTest.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnPowerTest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnPowerTest.Name = "tslbtnPowerTest"
        Me.tslbtnPowerTest.Size = New System.Drawing.Size(34, 25)
        Me.tslbtnPowerTest.Text = "Pow"
        Me.tslbtnPowerTest.ToolTipText = "Power Test"
        '
        'tslbtnInterlockStatus
        '
        Me.tslbtnInterlockStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnInterlockStatus.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnInterlockStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnInterlockStatus.Name = "tslbtnInterlockStatus"
        Me.tslbtnInterlockStatus.Size = New System.Drawing.Size(34, 25)
        Me.tslbtnInterlockStatus.Text = "Intlk"
        Me.tslbtnInterlockStatus.ToolTipText = "Interlock Status"
        '
        'tslbtnSoftwareVersions
        '
        Me.tslbtnSoftwareVersions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnSoftwareVersions.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSoftwareVersions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSoftwareVersions.Name = "tslbtnSoftwareVersions"
        Me.tslbtnSoftwareVersions.Size = New System.Drawing.Size(32, 25)
        Me.tslbtnSoftwareVersions.Text = "Soft"
        Me.tslbtnSoftwareVersions.ToolTipText = "Software Versions"
        '
        'tslbtnCommunicationsMonitor
        '
        Me.tslbtnCommunicationsMonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnCommunicationsMonitor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnCommunicationsMonitor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnCommunicationsMonitor.Name = "tslbtnCommunicationsMonitor"
        Me.tslbtnCommunicationsMonitor.Size = New System.Drawing.Size(37, 25)
        Me.tslbtnCommunicationsMonitor.Text = "Com"
        Me.tslbtnCommunicationsMonitor.ToolTipText = "Communications Monitor"
        '
        'tslbtnMachineInterface
        '
        Me.tslbtnMachineInterface.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnMachineInterface.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnMachineInterface.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnMachineInterface.Name = "tslbtnMachineInterface"
        Me.tslbtnMachineInterface.Size = New System.Drawing.Size(39, 25)
        Me.tslbtnMachineInterface.Text = "MCIF"
        Me.tslbtnMachineInterface.ToolTipText = "Machine Interface"
        '
        'tslbtnAdvancedDiagnostics
        '
        Me.tslbtnAdvancedDiagnostics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnAdvancedDiagnostics.Image = CType(resources.GetObject("tslbtnAdvancedDiagnostics.Image"), System.Drawing.Image)
        Me.tslbtnAdvancedDiagnostics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnAdvancedDiagnostics.Name = "tslbtnAdvancedDiagnostics"
        Me.tslbtnAdvancedDiagnostics.Size = New System.Drawing.Size(40, 25)
        Me.tslbtnAdvancedDiagnostics.Text = "Diags"
        Me.tslbtnAdvancedDiagnostics.ToolTipText = "Advanced Diagnostics"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'panCalibrationHistory
        '
        Me.panCalibrationHistory.Controls.Add(Me.labLastCalibrationDateVal)
        Me.panCalibrationHistory.Controls.Add(Me.labLastCalibrationDate)
        Me.panCalibrationHistory.Controls.Add(Me.labLastValues)
        Me.panCalibrationHistory.Controls.Add(Me.labInitMaximumDiodeCurrentVal)
        Me.panCalibrationHistory.Controls.Add(Me.labInitMaximumDiodeCurrent)
        Me.panCalibrationHistory.Controls.Add(Me.labInitDiodeCalibrationInterceptVal)
        Me.panCalibrationHistory.Controls.Add(Me.labInitDiodeCalibrationIntercept)
        Me.panCalibrationHistory.Controls.Add(Me.labInitDiodeCalibrationGradientVal)
        Me.panCalibrationHistory.Controls.Add(Me.labInitDiodeCalibrationGradient)
        Me.panCalibrationHistory.Controls.Add(Me.labInitialValues)
        Me.panCalibrationHistory.Controls.Add(Me.labCurrMaximumDiodeCurrentVal)
        Me.panCalibrationHistory.Controls.Add(Me.labCurrMaximumDiodeCurrent)
        Me.panCalibrationHistory.Controls.Add(Me.labCurrDiodeCalibrationInterceptVal)
        Me.panCalibrationHistory.Controls.Add(Me.labCurrDiodeCalibrationIntercept)
        Me.panCalibrationHistory.Controls.Add(Me.labCurrDiodeCalibrationGradientVal)
        Me.panCalibrationHistory.Controls.Add(Me.labCurrDiodeCalibrationGradient)
        Me.panCalibrationHistory.Controls.Add(Me.labLastCalibrationColour)
        Me.panCalibrationHistory.Controls.Add(Me.labLastCalibration)
        Me.panCalibrationHistory.Controls.Add(Me.labInitialCalibrationColour)
        Me.panCalibrationHistory.Controls.Add(Me.labInitialCalibration)
        Me.panCalibrationHistory.Controls.Add(Me.labTargetPowerColour)
        Me.panCalibrationHistory.Controls.Add(Me.labTargetPower)
        Me.panCalibrationHistory.Controls.Add(Me.picOutputDisplay)
        Me.panCalibrationHistory.Controls.Add(Me.labCalibrationHistory)
        Me.panCalibrationHistory.Controls.Add(Me.labCalibrationHistorySeparator)
        Me.panCalibrationHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panCalibrationHistory.Location = New System.Drawing.Point(0, 0)
        Me.panCalibrationHistory.Name = "panCalibrationHistory"
        Me.panCalibrationHistory.Size = New System.Drawing.Size(544, 390)
        Me.panCalibrationHistory.TabIndex = 276
        '
        'labLastCalibrationDateVal
        '
        Me.labLastCalibrationDateVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labLastCalibrationDateVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labLastCalibrationDateVal.Location = New System.Drawing.Point(340, 278)
        Me.labLastCalibrationDateVal.Name = "labLastCalibrationDateVal"
        Me.labLastCalibrationDateVal.Size = New System.Drawing.Size(131, 18)
        Me.labLastCalibrationDateVal.TabIndex = 294
        Me.labLastCalibrationDateVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labLastCalibrationDate
        '
        Me.labLastCalibrationDate.AutoSize = True
        Me.labLastCalibrationDate.Location = New System.Drawing.Point(337, 255)
        Me.labLastCalibrationDate.Name = "labLastCalibrationDate"
        Me.labLastCalibrationDate.Size = New System.Drawing.Size(120, 13)
        Me.labLastCalibrationDate.TabIndex = 293
        Me.labLastCalibrationDate.Text = "Last Calibration Date :"
        '
        'labLastValues
        '
        Me.labLastValues.AutoSize = True
        Me.labLastValues.Location = New System.Drawing.Point(337, 141)
        Me.labLastValues.Name = "labLastValues"
        Me.labLastValues.Size = New System.Drawing.Size(120, 13)
        Me.labLastValues.TabIndex = 292
        Me.labLastValues.Text = "Last Calibration Data :"
        '
        'labInitMaximumDiodeCurrentVal
        '
        Me.labInitMaximumDiodeCurrentVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labInitMaximumDiodeCurrentVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labInitMaximumDiodeCurrentVal.Location = New System.Drawing.Point(452, 49)
        Me.labInitMaximumDiodeCurrentVal.Name = "labInitMaximumDiodeCurrentVal"
        Me.labInitMaximumDiodeCurrentVal.Size = New System.Drawing.Size(47, 18)
        Me.labInitMaximumDiodeCurrentVal.TabIndex = 291
        Me.labInitMaximumDiodeCurrentVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labInitMaximumDiodeCurrent
        '
        Me.labInitMaximumDiodeCurrent.AutoSize = True
        Me.labInitMaximumDiodeCurrent.Location = New System.Drawing.Point(337, 48)
        Me.labInitMaximumDiodeCurrent.Name = "labInitMaximumDiodeCurrent"
        Me.labInitMaximumDiodeCurrent.Size = New System.Drawing.Size(86, 13)
        Me.labInitMaximumDiodeCurrent.TabIndex = 290
        Me.labInitMaximumDiodeCurrent.Text = "Max Current (A)"
        '
        'labInitDiodeCalibrationInterceptVal
        '
        Me.labInitDiodeCalibrationInterceptVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labInitDiodeCalibrationInterceptVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labInitDiodeCalibrationInterceptVal.Location = New System.Drawing.Point(452, 107)
        Me.labInitDiodeCalibrationInterceptVal.Name = "labInitDiodeCalibrationInterceptVal"
        Me.labInitDiodeCalibrationInterceptVal.Size = New System.Drawing.Size(47, 18)
        Me.labInitDiodeCalibrationInterceptVal.TabIndex = 289
        Me.labInitDiodeCalibrationInterceptVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labInitDiodeCalibrationIntercept
        '
        Me.labInitDiodeCalibrationIntercept.AutoSize = True
        Me.labInitDiodeCalibrationIntercept.Location = New System.Drawing.Point(337, 106)
        Me.labInitDiodeCalibrationIntercept.Name = "labInitDiodeCalibrationIntercept"
        Me.labInitDiodeCalibrationIntercept.Size = New System.Drawing.Size(61, 13)
        Me.labInitDiodeCalibrationIntercept.TabIndex = 288
        Me.labInitDiodeCalibrationIntercept.Text = "Y Intercept"
        '
        'labInitDiodeCalibrationGradientVal
        '
        Me.labInitDiodeCalibrationGradientVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labInitDiodeCalibrationGradientVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labInitDiodeCalibrationGradientVal.Location = New System.Drawing.Point(452, 78)
        Me.labInitDiodeCalibrationGradientVal.Name = "labInitDiodeCalibrationGradientVal"
        Me.labInitDiodeCalibrationGradientVal.Size = New System.Drawing.Size(47, 18)
        Me.labInitDiodeCalibrationGradientVal.TabIndex = 287
        Me.labInitDiodeCalibrationGradientVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labInitDiodeCalibrationGradient
        '
        Me.labInitDiodeCalibrationGradient.AutoSize = True
        Me.labInitDiodeCalibrationGradient.Location = New System.Drawing.Point(337, 77)
        Me.labInitDiodeCalibrationGradient.Name = "labInitDiodeCalibrationGradient"
        Me.labInitDiodeCalibrationGradient.Size = New System.Drawing.Size(52, 13)
        Me.labInitDiodeCalibrationGradient.TabIndex = 286
        Me.labInitDiodeCalibrationGradient.Text = "Gradient"
        '
        'labInitialValues
        '
        Me.labInitialValues.AutoSize = True
        Me.labInitialValues.Location = New System.Drawing.Point(337, 24)
        Me.labInitialValues.Name = "labInitialValues"
        Me.labInitialValues.Size = New System.Drawing.Size(129, 13)
        Me.labInitialValues.TabIndex = 285
        Me.labInitialValues.Text = "Initial Calibration Data :"
        '
        'labCurrMaximumDiodeCurrentVal
        '
        Me.labCurrMaximumDiodeCurrentVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labCurrMaximumDiodeCurrentVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labCurrMaximumDiodeCurrentVal.Location = New System.Drawing.Point(452, 167)
        Me.labCurrMaximumDiodeCurrentVal.Name = "labCurrMaximumDiodeCurrentVal"
        Me.labCurrMaximumDiodeCurrentVal.Size = New System.Drawing.Size(47, 18)
        Me.labCurrMaximumDiodeCurrentVal.TabIndex = 284
        Me.labCurrMaximumDiodeCurrentVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labCurrMaximumDiodeCurrent
        '
        Me.labCurrMaximumDiodeCurrent.AutoSize = True
        Me.labCurrMaximumDiodeCurrent.Location = New System.Drawing.Point(337, 166)
        Me.labCurrMaximumDiodeCurrent.Name = "labCurrMaximumDiodeCurrent"
        Me.labCurrMaximumDiodeCurrent.Size = New System.Drawing.Size(86, 13)
        Me.labCurrMaximumDiodeCurrent.TabIndex = 283
        Me.labCurrMaximumDiodeCurrent.Text = "Max Current (A)"
        '
        'labCurrDiodeCalibrationInterceptVal
        '
        Me.labCurrDiodeCalibrationInterceptVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labCurrDiodeCalibrationInterceptVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labCurrDiodeCalibrationInterceptVal.Location = New System.Drawing.Point(452, 225)
        Me.labCurrDiodeCalibrationInterceptVal.Name = "labCurrDiodeCalibrationInterceptVal"
        Me.labCurrDiodeCalibrationInterceptVal.Size = New System.Drawing.Size(47, 18)
        Me.labCurrDiodeCalibrationInterceptVal.TabIndex = 282
        Me.labCurrDiodeCalibrationInterceptVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labCurrDiodeCalibrationIntercept
        '
        Me.labCurrDiodeCalibrationIntercept.AutoSize = True
        Me.labCurrDiodeCalibrationIntercept.Location = New System.Drawing.Point(337, 224)
        Me.labCurrDiodeCalibrationIntercept.Name = "labCurrDiodeCalibrationIntercept"
        Me.labCurrDiodeCalibrationIntercept.Size = New System.Drawing.Size(61, 13)
        Me.labCurrDiodeCalibrationIntercept.TabIndex = 281
        Me.labCurrDiodeCalibrationIntercept.Text = "Y Intercept"
        '
        'labCurrDiodeCalibrationGradientVal
        '
        Me.labCurrDiodeCalibrationGradientVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labCurrDiodeCalibrationGradientVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labCurrDiodeCalibrationGradientVal.Location = New System.Drawing.Point(452, 196)
        Me.labCurrDiodeCalibrationGradientVal.Name = "labCurrDiodeCalibrationGradientVal"
        Me.labCurrDiodeCalibrationGradientVal.Size = New System.Drawing.Size(47, 18)
        Me.labCurrDiodeCalibrationGradientVal.TabIndex = 280
        Me.labCurrDiodeCalibrationGradientVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labCurrDiodeCalibrationGradient
        '
        Me.labCurrDiodeCalibrationGradient.AutoSize = True
        Me.labCurrDiodeCalibrationGradient.Location = New System.Drawing.Point(337, 195)
        Me.labCurrDiodeCalibrationGradient.Name = "labCurrDiodeCalibrationGradient"
        Me.labCurrDiodeCalibrationGradient.Size = New System.Drawing.Size(52, 13)
        Me.labCurrDiodeCalibrationGradient.TabIndex = 279
        Me.labCurrDiodeCalibrationGradient.Text = "Gradient"
        '
        'labLastCalibrationColour
        '
        Me.labLastCalibrationColour.BackColor = System.Drawing.Color.Blue
        Me.labLastCalibrationColour.Location = New System.Drawing.Point(345, 325)
        Me.labLastCalibrationColour.Name = "labLastCalibrationColour"
        Me.labLastCalibrationColour.Size = New System.Drawing.Size(16, 7)
        Me.labLastCalibrationColour.TabIndex = 229
        '
        'labLastCalibration
        '
        Me.labLastCalibration.Location = New System.Drawing.Point(258, 321)
        Me.labLastCalibration.Name = "labLastCalibration"
        Me.labLastCalibration.Size = New System.Drawing.Size(92, 18)
        Me.labLastCalibration.TabIndex = 228
        Me.labLastCalibration.Text = "Last Calibration :"
        '
        'labInitialCalibrationColour
        '
        Me.labInitialCalibrationColour.BackColor = System.Drawing.Color.Green
        Me.labInitialCalibrationColour.Location = New System.Drawing.Point(220, 325)
        Me.labInitialCalibrationColour.Name = "labInitialCalibrationColour"
        Me.labInitialCalibrationColour.Size = New System.Drawing.Size(16, 7)
        Me.labInitialCalibrationColour.TabIndex = 227
        '
        'labInitialCalibration
        '
        Me.labInitialCalibration.Location = New System.Drawing.Point(128, 321)
        Me.labInitialCalibration.Name = "labInitialCalibration"
        Me.labInitialCalibration.Size = New System.Drawing.Size(92, 18)
        Me.labInitialCalibration.TabIndex = 226
        Me.labInitialCalibration.Text = "Initial Calibration :"
        '
        'labTargetPowerColour
        '
        Me.labTargetPowerColour.BackColor = System.Drawing.Color.Red
        Me.labTargetPowerColour.Location = New System.Drawing.Point(90, 325)
        Me.labTargetPowerColour.Name = "labTargetPowerColour"
        Me.labTargetPowerColour.Size = New System.Drawing.Size(16, 7)
        Me.labTargetPowerColour.TabIndex = 225
        '
        'labTargetPower
        '
        Me.labTargetPower.Location = New System.Drawing.Point(11, 321)
        Me.labTargetPower.Name = "labTargetPower"
        Me.labTargetPower.Size = New System.Drawing.Size(83, 18)
        Me.labTargetPower.TabIndex = 224
        Me.labTargetPower.Text = "Target Power :"
        '
        'picOutputDisplay
        '
        Me.picOutputDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.picOutputDisplay.Location = New System.Drawing.Point(7, 27)
        Me.picOutputDisplay.Name = "picOutputDisplay"
        Me.picOutputDisplay.Size = New System.Drawing.Size(328, 266)
        Me.picOutputDisplay.TabIndex = 223
        Me.picOutputDisplay.TabStop = False
        '
        'labCalibrationHistory
        '
        Me.labCalibrationHistory.AutoSize = True
        Me.labCalibrationHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCalibrationHistory.Location = New System.Drawing.Point(23, 3)
        Me.labCalibrationHistory.Name = "labCalibrationHistory"
        Me.labCalibrationHistory.Size = New System.Drawing.Size(110, 13)
        Me.labCalibrationHistory.TabIndex = 222
        Me.labCalibrationHistory.Text = "Calibration History"
        '
        'labCalibrationHistorySeparator
        '
        Me.labCalibrationHistorySeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labCalibrationHistorySeparator.Location = New System.Drawing.Point(14, 9)
        Me.labCalibrationHistorySeparator.Name = "labCalibrationHistorySeparator"
        Me.labCalibrationHistorySeparator.Size = New System.Drawing.Size(499, 2)
        Me.labCalibrationHistorySeparator.TabIndex = 221
        Me.labCalibrationHistorySeparator.Text = "Label3"
        '
        'panTimers
        '
        Me.panTimers.AutoScroll = True
        Me.panTimers.BackColor = System.Drawing.SystemColors.Control
        Me.panTimers.Controls.Add(Me.TableLayoutPanel1)
        Me.panTimers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panTimers.Location = New System.Drawing.Point(0, 0)
        Me.panTimers.Name = "panTimers"
        Me.panTimers.Size = New System.Drawing.Size(544, 390)
        Me.panTimers.TabIndex = 277
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.labDiodeGraphDescription, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lvDiodeRunTimes, 1, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(468, 333)
        Me.TableLayoutPanel1.TabIndex = 303
        '
        'labDiodeGraphDescription
        '
        Me.labDiodeGraphDescription.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.labDiodeGraphDescription, 2)
        Me.labDiodeGraphDescription.Location = New System.Drawing.Point(3, 69)
        Me.labDiodeGraphDescription.Margin = New System.Windows.Forms.Padding(3)
        Me.labDiodeGraphDescription.Name = "labDiodeGraphDescription"
        Me.labDiodeGraphDescription.Size = New System.Drawing.Size(238, 13)
        Me.labDiodeGraphDescription.TabIndex = 278
        Me.labDiodeGraphDescription.Text = "Diode Utilisation - Seconds per Current Band"
        '
        'Panel3
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel3, 2)
        Me.Panel3.Controls.Add(Me.labTimers)
        Me.Panel3.Controls.Add(Me.labTimersSeparator)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(434, 15)
        Me.Panel3.TabIndex = 303
        '
        'labTimers
        '
        Me.labTimers.AutoSize = True
        Me.labTimers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTimers.Location = New System.Drawing.Point(25, 0)
        Me.labTimers.Name = "labTimers"
        Me.labTimers.Size = New System.Drawing.Size(44, 13)
        Me.labTimers.TabIndex = 222
        Me.labTimers.Text = "Timers"
        '
        'labTimersSeparator
        '
        Me.labTimersSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labTimersSeparator.Location = New System.Drawing.Point(16, 6)
        Me.labTimersSeparator.Name = "labTimersSeparator"
        Me.labTimersSeparator.Size = New System.Drawing.Size(350, 2)
        Me.labTimersSeparator.TabIndex = 221
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoScroll = True
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.ColumnCount = 6
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel3, 2)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.labSystemOnTime, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labSystemOnTimeVal, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.labLaserOnTime, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labSegmentSizeVal, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.labLaserOnTimeVal, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.labDiodeOnTimeTotal, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labSegmentSize, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labDiodeOnTimeTotalVal, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.labSegmentCountVal, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.labSegmentCount, 4, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 24)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(437, 39)
        Me.TableLayoutPanel3.TabIndex = 304
        '
        'labSystemOnTime
        '
        Me.labSystemOnTime.AutoSize = True
        Me.labSystemOnTime.Location = New System.Drawing.Point(3, 0)
        Me.labSystemOnTime.Name = "labSystemOnTime"
        Me.labSystemOnTime.Padding = New System.Windows.Forms.Padding(3)
        Me.labSystemOnTime.Size = New System.Drawing.Size(73, 19)
        Me.labSystemOnTime.TabIndex = 290
        Me.labSystemOnTime.Text = "System On :"
        '
        'labSystemOnTimeVal
        '
        Me.labSystemOnTimeVal.AutoSize = True
        Me.labSystemOnTimeVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labSystemOnTimeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSystemOnTimeVal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSystemOnTimeVal.Location = New System.Drawing.Point(3, 19)
        Me.labSystemOnTimeVal.MinimumSize = New System.Drawing.Size(80, 20)
        Me.labSystemOnTimeVal.Name = "labSystemOnTimeVal"
        Me.labSystemOnTimeVal.Size = New System.Drawing.Size(80, 20)
        Me.labSystemOnTimeVal.TabIndex = 291
        Me.labSystemOnTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.labSystemOnTimeVal, "dd:hh:mm")
        '
        'labLaserOnTime
        '
        Me.labLaserOnTime.AutoSize = True
        Me.labLaserOnTime.Location = New System.Drawing.Point(89, 0)
        Me.labLaserOnTime.Name = "labLaserOnTime"
        Me.labLaserOnTime.Padding = New System.Windows.Forms.Padding(3)
        Me.labLaserOnTime.Size = New System.Drawing.Size(64, 19)
        Me.labLaserOnTime.TabIndex = 286
        Me.labLaserOnTime.Text = "Laser On :"
        '
        'labSegmentSizeVal
        '
        Me.labSegmentSizeVal.AutoSize = True
        Me.labSegmentSizeVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labSegmentSizeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSegmentSizeVal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSegmentSizeVal.Location = New System.Drawing.Point(347, 19)
        Me.labSegmentSizeVal.MinimumSize = New System.Drawing.Size(80, 20)
        Me.labSegmentSizeVal.Name = "labSegmentSizeVal"
        Me.labSegmentSizeVal.Size = New System.Drawing.Size(87, 20)
        Me.labSegmentSizeVal.TabIndex = 298
        Me.labSegmentSizeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.labSegmentSizeVal, "A")
        '
        'labLaserOnTimeVal
        '
        Me.labLaserOnTimeVal.AutoSize = True
        Me.labLaserOnTimeVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labLaserOnTimeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labLaserOnTimeVal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labLaserOnTimeVal.Location = New System.Drawing.Point(89, 19)
        Me.labLaserOnTimeVal.MinimumSize = New System.Drawing.Size(80, 20)
        Me.labLaserOnTimeVal.Name = "labLaserOnTimeVal"
        Me.labLaserOnTimeVal.Size = New System.Drawing.Size(80, 20)
        Me.labLaserOnTimeVal.TabIndex = 287
        Me.labLaserOnTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.labLaserOnTimeVal, "dd:hh:mm")
        '
        'labDiodeOnTimeTotal
        '
        Me.labDiodeOnTimeTotal.AutoSize = True
        Me.labDiodeOnTimeTotal.Location = New System.Drawing.Point(175, 0)
        Me.labDiodeOnTimeTotal.Name = "labDiodeOnTimeTotal"
        Me.labDiodeOnTimeTotal.Padding = New System.Windows.Forms.Padding(3)
        Me.labDiodeOnTimeTotal.Size = New System.Drawing.Size(69, 19)
        Me.labDiodeOnTimeTotal.TabIndex = 288
        Me.labDiodeOnTimeTotal.Text = "Diode On :"
        '
        'labSegmentSize
        '
        Me.labSegmentSize.AutoSize = True
        Me.labSegmentSize.Location = New System.Drawing.Point(347, 0)
        Me.labSegmentSize.Name = "labSegmentSize"
        Me.labSegmentSize.Padding = New System.Windows.Forms.Padding(3)
        Me.labSegmentSize.Size = New System.Drawing.Size(87, 19)
        Me.labSegmentSize.TabIndex = 297
        Me.labSegmentSize.Text = "Segment Size :"
        '
        'labDiodeOnTimeTotalVal
        '
        Me.labDiodeOnTimeTotalVal.AutoSize = True
    End Sub
End Class
