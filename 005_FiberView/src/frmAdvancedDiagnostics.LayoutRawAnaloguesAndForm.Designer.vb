Partial Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedDiagnostics))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.SteelBlue
        Me.dgAlarmLimits.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgAlarmLimits.BackgroundColor = System.Drawing.Color.White
        Me.dgAlarmLimits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgAlarmLimits.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(0, 4, 0, 4)
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAlarmLimits.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgAlarmLimits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAlarmLimits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colHiAlarmVal, Me.colHiWarnVal, Me.colVal, Me.colLowWarnVal, Me.colLowAlarmVal})
        Me.dgAlarmLimits.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgAlarmLimits.EnableHeadersVisualStyles = False
        Me.dgAlarmLimits.GridColor = System.Drawing.Color.LightGray
        Me.dgAlarmLimits.Location = New System.Drawing.Point(7, 37)
        Me.dgAlarmLimits.MultiSelect = False
        Me.dgAlarmLimits.Name = "dgAlarmLimits"
        Me.dgAlarmLimits.ReadOnly = True
        Me.dgAlarmLimits.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgAlarmLimits.RowHeadersVisible = False
        Me.dgAlarmLimits.RowHeadersWidth = 51
        Me.dgAlarmLimits.Size = New System.Drawing.Size(467, 253)
        Me.dgAlarmLimits.TabIndex = 0
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colName.HeaderText = "Description"
        Me.colName.MinimumWidth = 6
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colHiAlarmVal
        '
        Me.colHiAlarmVal.HeaderText = "High Alarm"
        Me.colHiAlarmVal.MinimumWidth = 6
        Me.colHiAlarmVal.Name = "colHiAlarmVal"
        Me.colHiAlarmVal.ReadOnly = True
        Me.colHiAlarmVal.Width = 60
        '
        'colHiWarnVal
        '
        Me.colHiWarnVal.HeaderText = "High Warning"
        Me.colHiWarnVal.MinimumWidth = 6
        Me.colHiWarnVal.Name = "colHiWarnVal"
        Me.colHiWarnVal.ReadOnly = True
        Me.colHiWarnVal.Width = 60
        '
        'colVal
        '
        Me.colVal.HeaderText = "Actual Value"
        Me.colVal.MinimumWidth = 6
        Me.colVal.Name = "colVal"
        Me.colVal.ReadOnly = True
        Me.colVal.Width = 60
        '
        'colLowWarnVal
        '
        Me.colLowWarnVal.HeaderText = "Low Warning"
        Me.colLowWarnVal.MinimumWidth = 6
        Me.colLowWarnVal.Name = "colLowWarnVal"
        Me.colLowWarnVal.ReadOnly = True
        Me.colLowWarnVal.Width = 60
        '
        'colLowAlarmVal
        '
        Me.colLowAlarmVal.HeaderText = "Low Alarm"
        Me.colLowAlarmVal.MinimumWidth = 6
        Me.colLowAlarmVal.Name = "colLowAlarmVal"
        Me.colLowAlarmVal.ReadOnly = True
        Me.colLowAlarmVal.Width = 60
        '
        'labAlarmLimitsSeparator
        '
        Me.labAlarmLimitsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labAlarmLimitsSeparator.Location = New System.Drawing.Point(17, 14)
        Me.labAlarmLimitsSeparator.Name = "labAlarmLimitsSeparator"
        Me.labAlarmLimitsSeparator.Size = New System.Drawing.Size(347, 2)
        Me.labAlarmLimitsSeparator.TabIndex = 262
        Me.labAlarmLimitsSeparator.Text = "Label3"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.tsLocalToolStrip, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.trvAdvancedDiagnostics, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel4, 1, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(721, 424)
        Me.TableLayoutPanel2.TabIndex = 296
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PanRawAnalogues)
        Me.Panel4.Controls.Add(Me.panLaserLimits)
        Me.Panel4.Controls.Add(Me.panShutterStatus)
        Me.Panel4.Controls.Add(Me.panMonitors)
        Me.Panel4.Controls.Add(Me.panTimers)
        Me.Panel4.Controls.Add(Me.panLaserModuleAnalogue)
        Me.Panel4.Controls.Add(Me.panSafetyCardDiagnostics)
        Me.Panel4.Controls.Add(Me.panLaserCooling)
        Me.Panel4.Controls.Add(Me.panDiodeHistory)
        Me.Panel4.Controls.Add(Me.panLaserModuleDigital)
        Me.Panel4.Controls.Add(Me.panCalibrationHistory)
        Me.Panel4.Controls.Add(Me.panHPFLModulatorDiagnostics)
        Me.Panel4.Controls.Add(Me.panRedPowerSerialToCAN)
        Me.Panel4.Controls.Add(Me.panShutterDiagnostics)
        Me.Panel4.Controls.Add(Me.panAlarmLimits)
        Me.Panel4.Controls.Add(Me.panLaserModuleEnable)
        Me.Panel4.Controls.Add(Me.panHPFLModulatorStatus)
        Me.Panel4.Controls.Add(Me.panBackReflection)
        Me.Panel4.Controls.Add(Me.panBurnBackProtection)
        Me.Panel4.Controls.Add(Me.panModulatorStatus)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(174, 31)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(544, 390)
        Me.Panel4.TabIndex = 275
        '
        'PanRawAnalogues
        '
        Me.PanRawAnalogues.Controls.Add(Me.TextBox1)
        Me.PanRawAnalogues.Controls.Add(Me.btnStopLogging)
        Me.PanRawAnalogues.Controls.Add(Me.btnAutoLog)
        Me.PanRawAnalogues.Controls.Add(Me.P1EnergyMonA)
        Me.PanRawAnalogues.Controls.Add(Me.btnReadP3SpareAnIn2)
        Me.PanRawAnalogues.Controls.Add(Me.btnReadExtDemand)
        Me.PanRawAnalogues.Controls.Add(Me.btnReadP2EnergyMonB)
        Me.PanRawAnalogues.Controls.Add(Me.btnReadTherm3)
        Me.PanRawAnalogues.Controls.Add(Me.btnReadTherm2)
        Me.PanRawAnalogues.Controls.Add(Me.btnReadTherm1)
        Me.PanRawAnalogues.Controls.Add(Me.btnRead24V)
        Me.PanRawAnalogues.Controls.Add(Me.btnReadOverflow)
        Me.PanRawAnalogues.Controls.Add(Me.lblP1EnergyMonAVal)
        Me.PanRawAnalogues.Controls.Add(Me.lblP3SpareAnInVal)
        Me.PanRawAnalogues.Controls.Add(Me.lblExtDemandVal)
        Me.PanRawAnalogues.Controls.Add(Me.lblP2EnergyMonVal)
        Me.PanRawAnalogues.Controls.Add(Me.lblTherm3Val)
        Me.PanRawAnalogues.Controls.Add(Me.lblTherm2Val)
        Me.PanRawAnalogues.Controls.Add(Me.lblTherm1Val)
        Me.PanRawAnalogues.Controls.Add(Me.lbl24VVal)
        Me.PanRawAnalogues.Controls.Add(Me.lblOverflowVal)
        Me.PanRawAnalogues.Controls.Add(Me.Label2)
        Me.PanRawAnalogues.Controls.Add(Me.lblSpareAnIn2)
        Me.PanRawAnalogues.Controls.Add(Me.lblExtDemand)
        Me.PanRawAnalogues.Controls.Add(Me.lblEnergyMonB)
        Me.PanRawAnalogues.Controls.Add(Me.lblTherm3)
        Me.PanRawAnalogues.Controls.Add(Me.lblTherm2)
        Me.PanRawAnalogues.Controls.Add(Me.lblTherm1)
        Me.PanRawAnalogues.Controls.Add(Me.lbl24v)
        Me.PanRawAnalogues.Controls.Add(Me.lblOverflow)
        Me.PanRawAnalogues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanRawAnalogues.Location = New System.Drawing.Point(0, 0)
        Me.PanRawAnalogues.Name = "PanRawAnalogues"
        Me.PanRawAnalogues.Size = New System.Drawing.Size(544, 390)
        Me.PanRawAnalogues.TabIndex = 319
        '
        'btnStopLogging
        '
        Me.btnStopLogging.Location = New System.Drawing.Point(165, 308)
        Me.btnStopLogging.Name = "btnStopLogging"
        Me.btnStopLogging.Size = New System.Drawing.Size(124, 25)
        Me.btnStopLogging.TabIndex = 28
        Me.btnStopLogging.Text = "Stop logging"
        Me.btnStopLogging.UseVisualStyleBackColor = True
        '
        'btnAutoLog
        '
        Me.btnAutoLog.Location = New System.Drawing.Point(12, 307)
        Me.btnAutoLog.Name = "btnAutoLog"
        Me.btnAutoLog.Size = New System.Drawing.Size(124, 25)
        Me.btnAutoLog.TabIndex = 27
        Me.btnAutoLog.Text = "Start logging"
        Me.btnAutoLog.UseVisualStyleBackColor = True
        '
        'P1EnergyMonA
        '
        Me.P1EnergyMonA.Location = New System.Drawing.Point(392, 268)
        Me.P1EnergyMonA.Name = "P1EnergyMonA"
        Me.P1EnergyMonA.Size = New System.Drawing.Size(42, 21)
        Me.P1EnergyMonA.TabIndex = 26
        Me.P1EnergyMonA.Text = "Read"
        Me.P1EnergyMonA.UseVisualStyleBackColor = True
        '
        'btnReadP3SpareAnIn2
        '
        Me.btnReadP3SpareAnIn2.Location = New System.Drawing.Point(392, 237)
        Me.btnReadP3SpareAnIn2.Name = "btnReadP3SpareAnIn2"
        Me.btnReadP3SpareAnIn2.Size = New System.Drawing.Size(42, 21)
        Me.btnReadP3SpareAnIn2.TabIndex = 25
        Me.btnReadP3SpareAnIn2.Text = "Read"
        Me.btnReadP3SpareAnIn2.UseVisualStyleBackColor = True
        '
        'btnReadExtDemand
        '
        Me.btnReadExtDemand.Location = New System.Drawing.Point(391, 207)
        Me.btnReadExtDemand.Name = "btnReadExtDemand"
        Me.btnReadExtDemand.Size = New System.Drawing.Size(42, 21)
        Me.btnReadExtDemand.TabIndex = 24
        Me.btnReadExtDemand.Text = "Read"
        Me.btnReadExtDemand.UseVisualStyleBackColor = True
        '
        'btnReadP2EnergyMonB
        '
        Me.btnReadP2EnergyMonB.Location = New System.Drawing.Point(392, 173)
        Me.btnReadP2EnergyMonB.Name = "btnReadP2EnergyMonB"
        Me.btnReadP2EnergyMonB.Size = New System.Drawing.Size(42, 21)
        Me.btnReadP2EnergyMonB.TabIndex = 23
        Me.btnReadP2EnergyMonB.Text = "Read"
        Me.btnReadP2EnergyMonB.UseVisualStyleBackColor = True
        '
        'btnReadTherm3
        '
        Me.btnReadTherm3.Location = New System.Drawing.Point(392, 142)
        Me.btnReadTherm3.Name = "btnReadTherm3"
        Me.btnReadTherm3.Size = New System.Drawing.Size(42, 21)
        Me.btnReadTherm3.TabIndex = 22
        Me.btnReadTherm3.Text = "Read"
        Me.btnReadTherm3.UseVisualStyleBackColor = True
        '
        'btnReadTherm2
        '
        Me.btnReadTherm2.Location = New System.Drawing.Point(391, 111)
        Me.btnReadTherm2.Name = "btnReadTherm2"
        Me.btnReadTherm2.Size = New System.Drawing.Size(42, 21)
        Me.btnReadTherm2.TabIndex = 21
        Me.btnReadTherm2.Text = "Read"
        Me.btnReadTherm2.UseVisualStyleBackColor = True
        '
        'btnReadTherm1
        '
        Me.btnReadTherm1.Location = New System.Drawing.Point(391, 81)
        Me.btnReadTherm1.Name = "btnReadTherm1"
        Me.btnReadTherm1.Size = New System.Drawing.Size(42, 21)
        Me.btnReadTherm1.TabIndex = 20
        Me.btnReadTherm1.Text = "Read"
        Me.btnReadTherm1.UseVisualStyleBackColor = True
        '
        'btnRead24V
        '
        Me.btnRead24V.Location = New System.Drawing.Point(391, 52)
        Me.btnRead24V.Name = "btnRead24V"
        Me.btnRead24V.Size = New System.Drawing.Size(42, 21)
        Me.btnRead24V.TabIndex = 19
        Me.btnRead24V.Text = "Read"
        Me.btnRead24V.UseVisualStyleBackColor = True
        '
        'btnReadOverflow
        '
        Me.btnReadOverflow.Location = New System.Drawing.Point(391, 22)
        Me.btnReadOverflow.Name = "btnReadOverflow"
        Me.btnReadOverflow.Size = New System.Drawing.Size(42, 21)
        Me.btnReadOverflow.TabIndex = 18
        Me.btnReadOverflow.Text = "Read"
        Me.btnReadOverflow.UseVisualStyleBackColor = True
        '
        'lblP1EnergyMonAVal
        '
        Me.lblP1EnergyMonAVal.BackColor = System.Drawing.Color.White
        Me.lblP1EnergyMonAVal.Location = New System.Drawing.Point(223, 270)
        Me.lblP1EnergyMonAVal.Name = "lblP1EnergyMonAVal"
        Me.lblP1EnergyMonAVal.Size = New System.Drawing.Size(144, 19)
        Me.lblP1EnergyMonAVal.TabIndex = 17
        '
        'lblP3SpareAnInVal
        '
        Me.lblP3SpareAnInVal.BackColor = System.Drawing.Color.White
        Me.lblP3SpareAnInVal.Location = New System.Drawing.Point(223, 240)
        Me.lblP3SpareAnInVal.Name = "lblP3SpareAnInVal"
        Me.lblP3SpareAnInVal.Size = New System.Drawing.Size(144, 19)
        Me.lblP3SpareAnInVal.TabIndex = 16
        '
        'lblExtDemandVal
        '
        Me.lblExtDemandVal.BackColor = System.Drawing.Color.White
        Me.lblExtDemandVal.Location = New System.Drawing.Point(223, 210)
        Me.lblExtDemandVal.Name = "lblExtDemandVal"
        Me.lblExtDemandVal.Size = New System.Drawing.Size(144, 19)
        Me.lblExtDemandVal.TabIndex = 15
        '
        'lblP2EnergyMonVal
        '
        Me.lblP2EnergyMonVal.BackColor = System.Drawing.Color.White
        Me.lblP2EnergyMonVal.Location = New System.Drawing.Point(223, 176)
        Me.lblP2EnergyMonVal.Name = "lblP2EnergyMonVal"
        Me.lblP2EnergyMonVal.Size = New System.Drawing.Size(144, 19)
        Me.lblP2EnergyMonVal.TabIndex = 14
        '
        'lblTherm3Val
        '
        Me.lblTherm3Val.BackColor = System.Drawing.Color.White
        Me.lblTherm3Val.Location = New System.Drawing.Point(223, 145)
        Me.lblTherm3Val.Name = "lblTherm3Val"
        Me.lblTherm3Val.Size = New System.Drawing.Size(144, 19)
        Me.lblTherm3Val.TabIndex = 13
        '
        'lblTherm2Val
        '
        Me.lblTherm2Val.BackColor = System.Drawing.Color.White
        Me.lblTherm2Val.Location = New System.Drawing.Point(222, 113)
        Me.lblTherm2Val.Name = "lblTherm2Val"
        Me.lblTherm2Val.Size = New System.Drawing.Size(144, 19)
        Me.lblTherm2Val.TabIndex = 12
        '
        'lblTherm1Val
        '
        Me.lblTherm1Val.BackColor = System.Drawing.Color.White
        Me.lblTherm1Val.Location = New System.Drawing.Point(223, 83)
        Me.lblTherm1Val.Name = "lblTherm1Val"
        Me.lblTherm1Val.Size = New System.Drawing.Size(144, 19)
        Me.lblTherm1Val.TabIndex = 11
        '
        'lbl24VVal
        '
        Me.lbl24VVal.BackColor = System.Drawing.Color.White
        Me.lbl24VVal.Location = New System.Drawing.Point(223, 54)
        Me.lbl24VVal.Name = "lbl24VVal"
        Me.lbl24VVal.Size = New System.Drawing.Size(144, 19)
        Me.lbl24VVal.TabIndex = 10
        '
        'lblOverflowVal
        '
        Me.lblOverflowVal.BackColor = System.Drawing.Color.White
        Me.lblOverflowVal.Location = New System.Drawing.Point(223, 23)
        Me.lblOverflowVal.Name = "lblOverflowVal"
        Me.lblOverflowVal.Size = New System.Drawing.Size(144, 19)
        Me.lblOverflowVal.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 274)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "P1 Energy Monitor A raw value"
        '
        'lblSpareAnIn2
        '
        Me.lblSpareAnIn2.AutoSize = True
        Me.lblSpareAnIn2.Location = New System.Drawing.Point(12, 243)
        Me.lblSpareAnIn2.Name = "lblSpareAnIn2"
        Me.lblSpareAnIn2.Size = New System.Drawing.Size(139, 13)
        Me.lblSpareAnIn2.TabIndex = 7
        Me.lblSpareAnIn2.Text = "P3 Spare AnIn 2 raw value"
        '
        'lblExtDemand
        '
        Me.lblExtDemand.AutoSize = True
        Me.lblExtDemand.Location = New System.Drawing.Point(12, 212)
        Me.lblExtDemand.Name = "lblExtDemand"
        Me.lblExtDemand.Size = New System.Drawing.Size(146, 13)
        Me.lblExtDemand.TabIndex = 6
        Me.lblExtDemand.Text = "External Demand raw value"
        '
        'lblEnergyMonB
        '
        Me.lblEnergyMonB.AutoSize = True
        Me.lblEnergyMonB.Location = New System.Drawing.Point(12, 181)
        Me.lblEnergyMonB.Name = "lblEnergyMonB"
        Me.lblEnergyMonB.Size = New System.Drawing.Size(144, 13)
        Me.lblEnergyMonB.TabIndex = 5
        Me.lblEnergyMonB.Text = "P2 Energy mon B raw value"
        '
        'lblTherm3
        '
        Me.lblTherm3.AutoSize = True
        Me.lblTherm3.Location = New System.Drawing.Point(12, 150)
        Me.lblTherm3.Name = "lblTherm3"
        Me.lblTherm3.Size = New System.Drawing.Size(120, 13)
        Me.lblTherm3.TabIndex = 4
        Me.lblTherm3.Text = "Thermistor3 raw value"
        '
        'lblTherm2
        '
        Me.lblTherm2.AutoSize = True
        Me.lblTherm2.Location = New System.Drawing.Point(12, 119)
        Me.lblTherm2.Name = "lblTherm2"
        Me.lblTherm2.Size = New System.Drawing.Size(120, 13)
        Me.lblTherm2.TabIndex = 3
        Me.lblTherm2.Text = "Thermistor2 raw value"
        '
        'lblTherm1
        '
        Me.lblTherm1.AutoSize = True
        Me.lblTherm1.Location = New System.Drawing.Point(12, 88)
        Me.lblTherm1.Name = "lblTherm1"
        Me.lblTherm1.Size = New System.Drawing.Size(120, 13)
        Me.lblTherm1.TabIndex = 2
        Me.lblTherm1.Text = "Thermistor1 raw value"
        '
        'lbl24v
        '
        Me.lbl24v.AutoSize = True
        Me.lbl24v.Location = New System.Drawing.Point(12, 57)
        Me.lbl24v.Name = "lbl24v"
        Me.lbl24v.Size = New System.Drawing.Size(122, 13)
        Me.lbl24v.TabIndex = 1
        Me.lbl24v.Text = "24V monitor raw value"
        '
        'lblOverflow
        '
        Me.lblOverflow.AutoSize = True
        Me.lblOverflow.Location = New System.Drawing.Point(12, 26)
        Me.lblOverflow.Name = "lblOverflow"
        Me.lblOverflow.Size = New System.Drawing.Size(106, 13)
        Me.lblOverflow.TabIndex = 0
        Me.lblOverflow.Text = "Overflow raw value"
        '
        'tmrAnalogueDiags
        '
        Me.tmrAnalogueDiags.Interval = 1000
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(14, 339)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(499, 48)
        Me.TextBox1.TabIndex = 30
        Me.TextBox1.Text = "To read these values a special build of DSP is required using command ReadParamete" & _
            "rSetParameter 0x5E"
        '
        'frmAdvancedDiagnostics
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(721, 424)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvancedDiagnostics"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Advanced Diagnostics"
        Me.panLaserLimits.ResumeLayout(False)
        Me.panLaserLimits.PerformLayout()
        CType(Me.dgLaserLimits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panBurnBackProtection.ResumeLayout(False)
        Me.panBurnBackProtection.PerformLayout()
        Me.panBackReflection.ResumeLayout(False)
        Me.panBackReflection.PerformLayout()
        Me.panModulatorStatus.ResumeLayout(False)
        Me.panModulatorStatus.PerformLayout()
        Me.panDiodeHistory.ResumeLayout(False)
        Me.panDiodeHistory.PerformLayout()
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        Me.panCalibrationHistory.ResumeLayout(False)
        Me.panCalibrationHistory.PerformLayout()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTimers.ResumeLayout(False)
        Me.panTimers.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.picDiodeRunTimesHistogram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panLaserModuleEnable.ResumeLayout(False)
        Me.panLaserModuleEnable.PerformLayout()
        Me.panLaserCooling.ResumeLayout(False)
        Me.panLaserCooling.PerformLayout()
        CType(Me.nudFanSpeedTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitors.ResumeLayout(False)
        Me.panMonitors.PerformLayout()
        Me.panMonitorsContainer.ResumeLayout(False)
        Me.panMonitorChannel12.ResumeLayout(False)
        Me.panMonitorChannel12.PerformLayout()
        CType(Me.nudMonitorChannel12Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel12Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel10.ResumeLayout(False)
        Me.panMonitorChannel10.PerformLayout()
        CType(Me.nudMonitorChannel10Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel10Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel9.ResumeLayout(False)
        Me.panMonitorChannel9.PerformLayout()
        CType(Me.nudMonitorChannel9Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel9Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel8.ResumeLayout(False)
        Me.panMonitorChannel8.PerformLayout()
        CType(Me.nudMonitorChannel8Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel8Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel7.ResumeLayout(False)
        Me.panMonitorChannel7.PerformLayout()
        CType(Me.nudMonitorChannel7Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel7Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel6.ResumeLayout(False)
        Me.panMonitorChannel6.PerformLayout()
        CType(Me.nudMonitorChannel6Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel6Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel5.ResumeLayout(False)
        Me.panMonitorChannel5.PerformLayout()
        CType(Me.nudMonitorChannel5Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel5Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel4.ResumeLayout(False)
        Me.panMonitorChannel4.PerformLayout()
        CType(Me.nudMonitorChannel4Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel4Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel3.ResumeLayout(False)
        Me.panMonitorChannel3.PerformLayout()
        CType(Me.nudMonitorChannel3Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel3Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel2.ResumeLayout(False)
        Me.panMonitorChannel2.PerformLayout()
        CType(Me.nudMonitorChannel2Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel2Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel1.ResumeLayout(False)
        Me.panMonitorChannel1.PerformLayout()
        CType(Me.nudMonitorChannel1Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel1Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel11.ResumeLayout(False)
        Me.panMonitorChannel11.PerformLayout()
        CType(Me.nudMonitorChannel11Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel11Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonitorChannel13.ResumeLayout(False)
        Me.panMonitorChannel13.PerformLayout()
        CType(Me.nudMonitorChannel13Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonitorChannel13Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonitorChannel13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panLaserModuleAnalogue.ResumeLayout(False)
        Me.panLaserModuleAnalogue.PerformLayout()
        Me.panShutterStatus.ResumeLayout(False)
        Me.panShutterStatus.PerformLayout()
        CType(Me.dataGridViewShuttStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sltpanShutterDiagnostics.Panel1.ResumeLayout(False)
        Me.sltpanShutterDiagnostics.Panel2.ResumeLayout(False)
        CType(Me.sltpanShutterDiagnostics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sltpanShutterDiagnostics.ResumeLayout(False)
        CType(Me.dataGridVwShutterAdvDiagnostics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panShutterDiagnostics.ResumeLayout(False)
        Me.panShutterDiagnostics.PerformLayout()
        Me.panHPFLModulatorStatus.ResumeLayout(False)
        Me.panHPFLModulatorStatus.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.panHPFLModulatorDiagnostics.ResumeLayout(False)
        Me.panHPFLModulatorDiagnostics.PerformLayout()
        CType(Me.dataGridVwModulatorAdvDiag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSafetyCardDiagnostics.ResumeLayout(False)
        Me.panSafetyCardDiagnostics.PerformLayout()
        CType(Me.dataGridVwSafetyCardAdvDiag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panLaserModuleDigital.ResumeLayout(False)
        Me.panLaserModuleDigital.PerformLayout()
        CType(Me.picPumpScatter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpare1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBdoShortCircuit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBdoOpenCircuit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutputFailureAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOpticalTempAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBackReflectionAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpare2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOpticalScatter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSupplyUnderVoltage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShutdownRelayOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHeatSinkOverTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCondensationDriverPCB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOverPower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDriverPCBOverTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurrentInbalanceDriverPCB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGroundLeak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDriverPCBAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCondensationControlPCB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHwAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOpticalAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMasterAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRedPowerSerialToCAN.ResumeLayout(False)
        Me.panRedPowerSerialToCAN.PerformLayout()
        CType(Me.dgSerialToCan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAlarmLimits.ResumeLayout(False)
        Me.panAlarmLimits.PerformLayout()
        CType(Me.dgAlarmLimits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.PanRawAnalogues.ResumeLayout(False)
        Me.PanRawAnalogues.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
