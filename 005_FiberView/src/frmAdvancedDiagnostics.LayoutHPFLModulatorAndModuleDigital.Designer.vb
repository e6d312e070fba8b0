Partial Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedDiagnostics))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.panHPFLModulatorStatus.TabIndex = 284
        Me.Panel2.BackColor = System.Drawing.Color.Green
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnModulatorEnableState)
        Me.Panel2.Location = New System.Drawing.Point(263, 94)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(112, 47)
        Me.Panel2.TabIndex = 295
        '
        'btnModulatorEnableState
        '
        Me.btnModulatorEnableState.BackColor = System.Drawing.SystemColors.Control
        Me.btnModulatorEnableState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModulatorEnableState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnModulatorEnableState.Location = New System.Drawing.Point(0, 0)
        Me.btnModulatorEnableState.Name = "btnModulatorEnableState"
        Me.btnModulatorEnableState.Size = New System.Drawing.Size(110, 45)
        Me.btnModulatorEnableState.TabIndex = 292
        Me.btnModulatorEnableState.Text = "Enable Modulator"
        Me.btnModulatorEnableState.UseVisualStyleBackColor = False
        '
        'DewPointLbl
        '
        Me.DewPointLbl.AutoSize = True
        Me.DewPointLbl.Location = New System.Drawing.Point(260, 288)
        Me.DewPointLbl.Name = "DewPointLbl"
        Me.DewPointLbl.Size = New System.Drawing.Size(127, 13)
        Me.DewPointLbl.TabIndex = 306
        Me.DewPointLbl.Text = "Dew Point Temperature"
        Me.DewPointLbl.Visible = False
        '
        'LabDewPoint
        '
        Me.LabDewPoint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LabDewPoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabDewPoint.Location = New System.Drawing.Point(407, 288)
        Me.LabDewPoint.Name = "LabDewPoint"
        Me.LabDewPoint.Size = New System.Drawing.Size(89, 18)
        Me.LabDewPoint.TabIndex = 305
        Me.LabDewPoint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabDewPoint.Visible = False
        '
        'LinksLbl
        '
        Me.LinksLbl.AutoSize = True
        Me.LinksLbl.Location = New System.Drawing.Point(260, 312)
        Me.LinksLbl.Name = "LinksLbl"
        Me.LinksLbl.Size = New System.Drawing.Size(33, 13)
        Me.LinksLbl.TabIndex = 304
        Me.LinksLbl.Text = "Links"
        Me.LinksLbl.Visible = False
        '
        'HumidityLbl
        '
        Me.HumidityLbl.AutoSize = True
        Me.HumidityLbl.Location = New System.Drawing.Point(260, 264)
        Me.HumidityLbl.Name = "HumidityLbl"
        Me.HumidityLbl.Size = New System.Drawing.Size(53, 13)
        Me.HumidityLbl.TabIndex = 303
        Me.HumidityLbl.Text = "Humidity"
        Me.HumidityLbl.Visible = False
        '
        'MPCTempLbl
        '
        Me.MPCTempLbl.AutoSize = True
        Me.MPCTempLbl.Location = New System.Drawing.Point(260, 240)
        Me.MPCTempLbl.Name = "MPCTempLbl"
        Me.MPCTempLbl.Size = New System.Drawing.Size(117, 13)
        Me.MPCTempLbl.TabIndex = 302
        Me.MPCTempLbl.Text = "Ambient Temperature"
        Me.MPCTempLbl.Visible = False
        '
        'combModCurrentLbl
        '
        Me.combModCurrentLbl.AutoSize = True
        Me.combModCurrentLbl.Location = New System.Drawing.Point(260, 216)
        Me.combModCurrentLbl.Name = "combModCurrentLbl"
        Me.combModCurrentLbl.Size = New System.Drawing.Size(102, 13)
        Me.combModCurrentLbl.TabIndex = 301
        Me.combModCurrentLbl.Text = "Combined Current"
        Me.combModCurrentLbl.Visible = False
        '
        'labLinks
        '
        Me.labLinks.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labLinks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labLinks.Location = New System.Drawing.Point(407, 312)
        Me.labLinks.Name = "labLinks"
        Me.labLinks.Size = New System.Drawing.Size(89, 18)
        Me.labLinks.TabIndex = 300
        Me.labLinks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labLinks.Visible = False
        '
        'labHumidity
        '
        Me.labHumidity.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labHumidity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labHumidity.Location = New System.Drawing.Point(407, 264)
        Me.labHumidity.Name = "labHumidity"
        Me.labHumidity.Size = New System.Drawing.Size(89, 18)
        Me.labHumidity.TabIndex = 299
        Me.labHumidity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labHumidity.Visible = False
        '
        'labMPCTemp
        '
        Me.labMPCTemp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labMPCTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMPCTemp.Location = New System.Drawing.Point(407, 240)
        Me.labMPCTemp.Name = "labMPCTemp"
        Me.labMPCTemp.Size = New System.Drawing.Size(89, 18)
        Me.labMPCTemp.TabIndex = 298
        Me.labMPCTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labMPCTemp.Visible = False
        '
        'labCombModCurrent
        '
        Me.labCombModCurrent.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labCombModCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labCombModCurrent.Location = New System.Drawing.Point(407, 216)
        Me.labCombModCurrent.Name = "labCombModCurrent"
        Me.labCombModCurrent.Size = New System.Drawing.Size(89, 18)
        Me.labCombModCurrent.TabIndex = 297
        Me.labCombModCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labCombModCurrent.Visible = False
        '
        'lblModulatorState
        '
        Me.lblModulatorState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModulatorState.Location = New System.Drawing.Point(263, 45)
        Me.lblModulatorState.Name = "lblModulatorState"
        Me.lblModulatorState.Size = New System.Drawing.Size(233, 24)
        Me.lblModulatorState.TabIndex = 296
        Me.lblModulatorState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModLasTrayTemp
        '
        Me.labModLasTrayTemp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModLasTrayTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModLasTrayTemp.Location = New System.Drawing.Point(150, 168)
        Me.labModLasTrayTemp.Name = "labModLasTrayTemp"
        Me.labModLasTrayTemp.Size = New System.Drawing.Size(89, 18)
        Me.labModLasTrayTemp.TabIndex = 291
        Me.labModLasTrayTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModDiodeTrayTemp
        '
        Me.labModDiodeTrayTemp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModDiodeTrayTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModDiodeTrayTemp.Location = New System.Drawing.Point(150, 120)
        Me.labModDiodeTrayTemp.Name = "labModDiodeTrayTemp"
        Me.labModDiodeTrayTemp.Size = New System.Drawing.Size(89, 18)
        Me.labModDiodeTrayTemp.TabIndex = 290
        Me.labModDiodeTrayTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModFaultCode
        '
        Me.labModFaultCode.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModFaultCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModFaultCode.Location = New System.Drawing.Point(150, 48)
        Me.labModFaultCode.Name = "labModFaultCode"
        Me.labModFaultCode.Size = New System.Drawing.Size(89, 18)
        Me.labModFaultCode.TabIndex = 289
        Me.labModFaultCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModPwMonA
        '
        Me.labModPwMonA.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModPwMonA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModPwMonA.Location = New System.Drawing.Point(150, 72)
        Me.labModPwMonA.Name = "labModPwMonA"
        Me.labModPwMonA.Size = New System.Drawing.Size(89, 18)
        Me.labModPwMonA.TabIndex = 288
        Me.labModPwMonA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModPwMonB
        '
        Me.labModPwMonB.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModPwMonB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModPwMonB.Location = New System.Drawing.Point(150, 96)
        Me.labModPwMonB.Name = "labModPwMonB"
        Me.labModPwMonB.Size = New System.Drawing.Size(89, 18)
        Me.labModPwMonB.TabIndex = 287
        Me.labModPwMonB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModCMSTemp
        '
        Me.labModCMSTemp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModCMSTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModCMSTemp.Location = New System.Drawing.Point(150, 144)
        Me.labModCMSTemp.Name = "labModCMSTemp"
        Me.labModCMSTemp.Size = New System.Drawing.Size(89, 18)
        Me.labModCMSTemp.TabIndex = 286
        Me.labModCMSTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModAddressSw
        '
        Me.labModAddressSw.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModAddressSw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModAddressSw.Location = New System.Drawing.Point(150, 312)
        Me.labModAddressSw.Name = "labModAddressSw"
        Me.labModAddressSw.Size = New System.Drawing.Size(89, 18)
        Me.labModAddressSw.TabIndex = 285
        Me.labModAddressSw.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModFCMSVolt
        '
        Me.labModFCMSVolt.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModFCMSVolt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModFCMSVolt.Location = New System.Drawing.Point(150, 288)
        Me.labModFCMSVolt.Name = "labModFCMSVolt"
        Me.labModFCMSVolt.Size = New System.Drawing.Size(89, 18)
        Me.labModFCMSVolt.TabIndex = 284
        Me.labModFCMSVolt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModSupplyMon2Temp
        '
        Me.labModSupplyMon2Temp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModSupplyMon2Temp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModSupplyMon2Temp.Location = New System.Drawing.Point(150, 264)
        Me.labModSupplyMon2Temp.Name = "labModSupplyMon2Temp"
        Me.labModSupplyMon2Temp.Size = New System.Drawing.Size(89, 18)
        Me.labModSupplyMon2Temp.TabIndex = 283
        Me.labModSupplyMon2Temp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModSupplyMon1Temp
        '
        Me.labModSupplyMon1Temp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModSupplyMon1Temp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModSupplyMon1Temp.Location = New System.Drawing.Point(150, 240)
        Me.labModSupplyMon1Temp.Name = "labModSupplyMon1Temp"
        Me.labModSupplyMon1Temp.Size = New System.Drawing.Size(89, 18)
        Me.labModSupplyMon1Temp.TabIndex = 282
        Me.labModSupplyMon1Temp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModCurrentDemTemp
        '
        Me.labModCurrentDemTemp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModCurrentDemTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModCurrentDemTemp.Location = New System.Drawing.Point(150, 216)
        Me.labModCurrentDemTemp.Name = "labModCurrentDemTemp"
        Me.labModCurrentDemTemp.Size = New System.Drawing.Size(89, 18)
        Me.labModCurrentDemTemp.TabIndex = 281
        Me.labModCurrentDemTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModSpareTrayTemp
        '
        Me.labModSpareTrayTemp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModSpareTrayTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModSpareTrayTemp.Location = New System.Drawing.Point(150, 192)
        Me.labModSpareTrayTemp.Name = "labModSpareTrayTemp"
        Me.labModSpareTrayTemp.Size = New System.Drawing.Size(89, 18)
        Me.labModSpareTrayTemp.TabIndex = 280
        Me.labModSpareTrayTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labModRunTime
        '
        Me.labModRunTime.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labModRunTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labModRunTime.Location = New System.Drawing.Point(150, 24)
        Me.labModRunTime.Name = "labModRunTime"
        Me.labModRunTime.Size = New System.Drawing.Size(89, 18)
        Me.labModRunTime.TabIndex = 279
        Me.labModRunTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'addressSwitchLbl
        '
        Me.addressSwitchLbl.AutoSize = True
        Me.addressSwitchLbl.Location = New System.Drawing.Point(3, 312)
        Me.addressSwitchLbl.Name = "addressSwitchLbl"
        Me.addressSwitchLbl.Size = New System.Drawing.Size(88, 13)
        Me.addressSwitchLbl.TabIndex = 278
        Me.addressSwitchLbl.Text = "Address Switch:"
        '
        'FCMSVoltLbl
        '
        Me.FCMSVoltLbl.AutoSize = True
        Me.FCMSVoltLbl.Location = New System.Drawing.Point(3, 288)
        Me.FCMSVoltLbl.Name = "FCMSVoltLbl"
        Me.FCMSVoltLbl.Size = New System.Drawing.Size(81, 13)
        Me.FCMSVoltLbl.TabIndex = 277
        Me.FCMSVoltLbl.Text = "FCMS Voltage:"
        '
        'supplyMonitor2Lbl
        '
        Me.supplyMonitor2Lbl.AutoSize = True
        Me.supplyMonitor2Lbl.Location = New System.Drawing.Point(3, 264)
        Me.supplyMonitor2Lbl.Name = "supplyMonitor2Lbl"
        Me.supplyMonitor2Lbl.Size = New System.Drawing.Size(99, 13)
        Me.supplyMonitor2Lbl.TabIndex = 276
        Me.supplyMonitor2Lbl.Text = "Supply Monitor 2:"
        '
        'runTimeLbl
        '
        Me.runTimeLbl.AutoSize = True
        Me.runTimeLbl.Location = New System.Drawing.Point(3, 24)
        Me.runTimeLbl.Name = "runTimeLbl"
        Me.runTimeLbl.Size = New System.Drawing.Size(58, 13)
        Me.runTimeLbl.TabIndex = 275
        Me.runTimeLbl.Text = "Run Time:"
        '
        'supplyMonitor1Lbl
        '
        Me.supplyMonitor1Lbl.AutoSize = True
        Me.supplyMonitor1Lbl.Location = New System.Drawing.Point(3, 240)
        Me.supplyMonitor1Lbl.Name = "supplyMonitor1Lbl"
        Me.supplyMonitor1Lbl.Size = New System.Drawing.Size(99, 13)
        Me.supplyMonitor1Lbl.TabIndex = 273
        Me.supplyMonitor1Lbl.Text = "Supply Monitor 1:"
        '
        'cmsTempLbl
        '
        Me.cmsTempLbl.AutoSize = True
        Me.cmsTempLbl.Location = New System.Drawing.Point(3, 144)
        Me.cmsTempLbl.Name = "cmsTempLbl"
        Me.cmsTempLbl.Size = New System.Drawing.Size(cToPercentage, 13)
        Me.cmsTempLbl.TabIndex = 271
        Me.cmsTempLbl.Text = "CMS Temperature:"
        '
        'laserTrayTemp
        '
        Me.laserTrayTemp.AutoSize = True
        Me.laserTrayTemp.Location = New System.Drawing.Point(3, 168)
        Me.laserTrayTemp.Name = "laserTrayTemp"
        Me.laserTrayTemp.Size = New System.Drawing.Size(126, 13)
        Me.laserTrayTemp.TabIndex = 269
        Me.laserTrayTemp.Text = "Laser Tray Temperature:"
        '
        'currentDemandLbl
        '
        Me.currentDemandLbl.AutoSize = True
        Me.currentDemandLbl.Location = New System.Drawing.Point(3, 216)
        Me.currentDemandLbl.Name = "currentDemandLbl"
        Me.currentDemandLbl.Size = New System.Drawing.Size(95, 13)
        Me.currentDemandLbl.TabIndex = 267
        Me.currentDemandLbl.Text = "Current Demand:"
        '
        'spareTrayTempLbl
        '
        Me.spareTrayTempLbl.AutoSize = True
        Me.spareTrayTempLbl.Location = New System.Drawing.Point(3, 192)
        Me.spareTrayTempLbl.Name = "spareTrayTempLbl"
        Me.spareTrayTempLbl.Size = New System.Drawing.Size(129, 13)
        Me.spareTrayTempLbl.TabIndex = 265
        Me.spareTrayTempLbl.Text = "Spare Tray Temperature:"
        '
        'diodeTrayTemp
        '
        Me.diodeTrayTemp.AutoSize = True
        Me.diodeTrayTemp.Location = New System.Drawing.Point(3, 120)
        Me.diodeTrayTemp.Name = "diodeTrayTemp"
        Me.diodeTrayTemp.Size = New System.Drawing.Size(131, 13)
        Me.diodeTrayTemp.TabIndex = 263
        Me.diodeTrayTemp.Text = "Diode Tray Temperature:"
        '
        'powMonitorBLbl
        '
        Me.powMonitorBLbl.AutoSize = True
        Me.powMonitorBLbl.Location = New System.Drawing.Point(3, 96)
        Me.powMonitorBLbl.Name = "powMonitorBLbl"
        Me.powMonitorBLbl.Size = New System.Drawing.Size(96, 13)
        Me.powMonitorBLbl.TabIndex = 261
        Me.powMonitorBLbl.Text = "Power Monitor B:"
        '
        'labHPFLModulatorStatus
        '
        Me.labHPFLModulatorStatus.AutoSize = True
        Me.labHPFLModulatorStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHPFLModulatorStatus.Location = New System.Drawing.Point(23, 4)
        Me.labHPFLModulatorStatus.Name = "labHPFLModulatorStatus"
        Me.labHPFLModulatorStatus.Size = New System.Drawing.Size(138, 13)
        Me.labHPFLModulatorStatus.TabIndex = 260
        Me.labHPFLModulatorStatus.Text = "HPFL Modulator Status"
        '
        'labHPFLModulatorSeparator
        '
        Me.labHPFLModulatorSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labHPFLModulatorSeparator.Location = New System.Drawing.Point(14, 9)
        Me.labHPFLModulatorSeparator.Name = "labHPFLModulatorSeparator"
        Me.labHPFLModulatorSeparator.Size = New System.Drawing.Size(347, 2)
        Me.labHPFLModulatorSeparator.TabIndex = 259
        Me.labHPFLModulatorSeparator.Text = "Label3"
        '
        'powMonitorALbl
        '
        Me.powMonitorALbl.AutoSize = True
        Me.powMonitorALbl.Location = New System.Drawing.Point(3, 72)
        Me.powMonitorALbl.Name = "powMonitorALbl"
        Me.powMonitorALbl.Size = New System.Drawing.Size(97, 13)
        Me.powMonitorALbl.TabIndex = 219
        Me.powMonitorALbl.Text = "Power Monitor A:"
        '
        'faultCodeLbl
        '
        Me.faultCodeLbl.AutoSize = True
        Me.faultCodeLbl.Location = New System.Drawing.Point(3, 48)
        Me.faultCodeLbl.Name = "faultCodeLbl"
        Me.faultCodeLbl.Size = New System.Drawing.Size(66, 13)
        Me.faultCodeLbl.TabIndex = 217
        Me.faultCodeLbl.Text = "Fault Code:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Red
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnModulatorDisableState)
        Me.Panel1.Location = New System.Drawing.Point(384, 94)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(112, 47)
        Me.Panel1.TabIndex = 294
        '
        'btnModulatorDisableState
        '
        Me.btnModulatorDisableState.BackColor = System.Drawing.SystemColors.Control
        Me.btnModulatorDisableState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModulatorDisableState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnModulatorDisableState.Location = New System.Drawing.Point(0, 0)
        Me.btnModulatorDisableState.Name = "btnModulatorDisableState"
        Me.btnModulatorDisableState.Size = New System.Drawing.Size(110, 45)
        Me.btnModulatorDisableState.TabIndex = 293
        Me.btnModulatorDisableState.Text = "Disable Modulator"
        Me.btnModulatorDisableState.UseVisualStyleBackColor = False
        '
        'panHPFLModulatorDiagnostics
        '
        Me.panHPFLModulatorDiagnostics.Controls.Add(Me.dataGridVwModulatorAdvDiag)
        Me.panHPFLModulatorDiagnostics.Controls.Add(Me.labHPFLModulatorDiag)
        Me.panHPFLModulatorDiagnostics.Controls.Add(Me.Label40)
        Me.panHPFLModulatorDiagnostics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHPFLModulatorDiagnostics.Location = New System.Drawing.Point(0, 0)
        Me.panHPFLModulatorDiagnostics.Name = "panHPFLModulatorDiagnostics"
        Me.panHPFLModulatorDiagnostics.Size = New System.Drawing.Size(544, 390)
        Me.panHPFLModulatorDiagnostics.TabIndex = 285
        '
        'dataGridVwModulatorAdvDiag
        '
        Me.dataGridVwModulatorAdvDiag.AllowUserToAddRows = False
        Me.dataGridVwModulatorAdvDiag.AllowUserToDeleteRows = False
        Me.dataGridVwModulatorAdvDiag.AllowUserToResizeColumns = False
        Me.dataGridVwModulatorAdvDiag.AllowUserToResizeRows = False
        Me.dataGridVwModulatorAdvDiag.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dataGridVwModulatorAdvDiag.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dataGridVwModulatorAdvDiag.ColumnHeadersHeight = 18
        Me.dataGridVwModulatorAdvDiag.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dataGridVwModulatorAdvDiag.ColumnHeadersVisible = False
        Me.dataGridVwModulatorAdvDiag.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dataGridVwModulatorAdvDiag.Location = New System.Drawing.Point(2, 51)
        Me.dataGridVwModulatorAdvDiag.MultiSelect = False
        Me.dataGridVwModulatorAdvDiag.Name = "dataGridVwModulatorAdvDiag"
        Me.dataGridVwModulatorAdvDiag.ReadOnly = True
        Me.dataGridVwModulatorAdvDiag.RowHeadersVisible = False
        Me.dataGridVwModulatorAdvDiag.RowHeadersWidth = 187
        Me.dataGridVwModulatorAdvDiag.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dataGridVwModulatorAdvDiag.RowTemplate.Height = 24
        Me.dataGridVwModulatorAdvDiag.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dataGridVwModulatorAdvDiag.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dataGridVwModulatorAdvDiag.ShowEditingIcon = False
        Me.dataGridVwModulatorAdvDiag.Size = New System.Drawing.Size(501, 187)
        Me.dataGridVwModulatorAdvDiag.TabIndex = 261
        Me.dataGridVwModulatorAdvDiag.TabStop = False
        '
        'labHPFLModulatorDiag
        '
        Me.labHPFLModulatorDiag.AutoSize = True
        Me.labHPFLModulatorDiag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHPFLModulatorDiag.Location = New System.Drawing.Point(23, 3)
        Me.labHPFLModulatorDiag.Name = "labHPFLModulatorDiag"
        Me.labHPFLModulatorDiag.Size = New System.Drawing.Size(168, 13)
        Me.labHPFLModulatorDiag.TabIndex = 260
        Me.labHPFLModulatorDiag.Text = "HPFL Modulator Diagnostics"
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label40.Location = New System.Drawing.Point(14, 9)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(347, 2)
        Me.Label40.TabIndex = 259
        Me.Label40.Text = "Label3"
        '
        'tmrModulatorEnabledState
        '
        Me.tmrModulatorEnabledState.Enabled = True
        Me.tmrModulatorEnabledState.Interval = 250
        '
        'panSafetyCardDiagnostics
        '
        Me.panSafetyCardDiagnostics.Controls.Add(Me.dataGridVwSafetyCardAdvDiag)
        Me.panSafetyCardDiagnostics.Controls.Add(Me.labSafetyCardDiag)
        Me.panSafetyCardDiagnostics.Controls.Add(Me.Label10)
        Me.panSafetyCardDiagnostics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panSafetyCardDiagnostics.Location = New System.Drawing.Point(0, 0)
        Me.panSafetyCardDiagnostics.Name = "panSafetyCardDiagnostics"
        Me.panSafetyCardDiagnostics.Size = New System.Drawing.Size(544, 390)
        Me.panSafetyCardDiagnostics.TabIndex = 286
        '
        'dataGridVwSafetyCardAdvDiag
        '
        Me.dataGridVwSafetyCardAdvDiag.AllowUserToAddRows = False
        Me.dataGridVwSafetyCardAdvDiag.AllowUserToDeleteRows = False
        Me.dataGridVwSafetyCardAdvDiag.AllowUserToResizeColumns = False
        Me.dataGridVwSafetyCardAdvDiag.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.Highlight
        Me.dataGridVwSafetyCardAdvDiag.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dataGridVwSafetyCardAdvDiag.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dataGridVwSafetyCardAdvDiag.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dataGridVwSafetyCardAdvDiag.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dataGridVwSafetyCardAdvDiag.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridVwSafetyCardAdvDiag.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dataGridVwSafetyCardAdvDiag.ColumnHeadersHeight = 18
        Me.dataGridVwSafetyCardAdvDiag.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dataGridVwSafetyCardAdvDiag.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dataGridVwSafetyCardAdvDiag.DefaultCellStyle = DataGridViewCellStyle3
        Me.dataGridVwSafetyCardAdvDiag.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dataGridVwSafetyCardAdvDiag.EnableHeadersVisualStyles = False
        Me.dataGridVwSafetyCardAdvDiag.Location = New System.Drawing.Point(6, 14)
        Me.dataGridVwSafetyCardAdvDiag.MultiSelect = False
        Me.dataGridVwSafetyCardAdvDiag.Name = "dataGridVwSafetyCardAdvDiag"
        Me.dataGridVwSafetyCardAdvDiag.ReadOnly = True
        Me.dataGridVwSafetyCardAdvDiag.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridVwSafetyCardAdvDiag.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dataGridVwSafetyCardAdvDiag.RowHeadersVisible = False
        Me.dataGridVwSafetyCardAdvDiag.RowHeadersWidth = 187
        Me.dataGridVwSafetyCardAdvDiag.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.Highlight
        Me.dataGridVwSafetyCardAdvDiag.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dataGridVwSafetyCardAdvDiag.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Control
        Me.dataGridVwSafetyCardAdvDiag.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.Highlight
        Me.dataGridVwSafetyCardAdvDiag.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Control
        Me.dataGridVwSafetyCardAdvDiag.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Highlight
        Me.dataGridVwSafetyCardAdvDiag.RowTemplate.Height = 24
        Me.dataGridVwSafetyCardAdvDiag.RowTemplate.ReadOnly = True
        Me.dataGridVwSafetyCardAdvDiag.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dataGridVwSafetyCardAdvDiag.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dataGridVwSafetyCardAdvDiag.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dataGridVwSafetyCardAdvDiag.ShowEditingIcon = False
        Me.dataGridVwSafetyCardAdvDiag.Size = New System.Drawing.Size(501, 323)
        Me.dataGridVwSafetyCardAdvDiag.TabIndex = 261
        Me.dataGridVwSafetyCardAdvDiag.TabStop = False
        '
        'labSafetyCardDiag
        '
        Me.labSafetyCardDiag.AutoSize = True
        Me.labSafetyCardDiag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSafetyCardDiag.Location = New System.Drawing.Point(23, 0)
        Me.labSafetyCardDiag.Name = "labSafetyCardDiag"
        Me.labSafetyCardDiag.Size = New System.Drawing.Size(143, 13)
        Me.labSafetyCardDiag.TabIndex = 260
        Me.labSafetyCardDiag.Text = "Safety Card Diagnostics"
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(14, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(347, 2)
        Me.Label10.TabIndex = 259
        Me.Label10.Text = "Label3"
        '
        'LabLaserModuleDigital
        '
        Me.LabLaserModuleDigital.AutoSize = True
        Me.LabLaserModuleDigital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabLaserModuleDigital.Location = New System.Drawing.Point(23, 4)
        Me.LabLaserModuleDigital.Name = "LabLaserModuleDigital"
        Me.LabLaserModuleDigital.Size = New System.Drawing.Size(123, 13)
        Me.LabLaserModuleDigital.TabIndex = 260
        Me.LabLaserModuleDigital.Text = "Laser Module Digital"
        '
        'panLaserModuleDigital
        '
        Me.panLaserModuleDigital.Controls.Add(Me.picPumpScatter)
        Me.panLaserModuleDigital.Controls.Add(Me.picSpare1)
        Me.panLaserModuleDigital.Controls.Add(Me.picBdoShortCircuit)
        Me.panLaserModuleDigital.Controls.Add(Me.picBdoOpenCircuit)
        Me.panLaserModuleDigital.Controls.Add(Me.picOutputFailureAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.picOpticalTempAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.picBackReflectionAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.picSpare2)
        Me.panLaserModuleDigital.Controls.Add(Me.picOpticalScatter)
        Me.panLaserModuleDigital.Controls.Add(Me.picSupplyUnderVoltage)
        Me.panLaserModuleDigital.Controls.Add(Me.picShutdownRelayOpen)
        Me.panLaserModuleDigital.Controls.Add(Me.picHeatSinkOverTemp)
        Me.panLaserModuleDigital.Controls.Add(Me.picCondensationDriverPCB)
        Me.panLaserModuleDigital.Controls.Add(Me.picOverPower)
        Me.panLaserModuleDigital.Controls.Add(Me.picDriverPCBOverTemp)
        Me.panLaserModuleDigital.Controls.Add(Me.picCurrentInbalanceDriverPCB)
        Me.panLaserModuleDigital.Controls.Add(Me.picGroundLeak)
        Me.panLaserModuleDigital.Controls.Add(Me.picDriverPCBAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.picCondensationControlPCB)
        Me.panLaserModuleDigital.Controls.Add(Me.picHwAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.picOpticalAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.lblDriverPCBOverTemp)
        Me.panLaserModuleDigital.Controls.Add(Me.lblBdoOpenCircuit)
        Me.panLaserModuleDigital.Controls.Add(Me.lblBdoShortCircuit)
        Me.panLaserModuleDigital.Controls.Add(Me.lblOutputFailureAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.picMasterAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.lblBackReflectionAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.lblOpticalTempAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.lblSpare2)
        Me.panLaserModuleDigital.Controls.Add(Me.lblOpticalScatter)
        Me.panLaserModuleDigital.Controls.Add(Me.lblPumpScatter)
        Me.panLaserModuleDigital.Controls.Add(Me.lblSpare1)
        Me.panLaserModuleDigital.Controls.Add(Me.lblSupplyUnderVoltage)
        Me.panLaserModuleDigital.Controls.Add(Me.lblShutdownRelayOpen)
        Me.panLaserModuleDigital.Controls.Add(Me.lblMasterAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.lblHeatsinkOverTemp)
        Me.panLaserModuleDigital.Controls.Add(Me.lblGroundLeak)
        Me.panLaserModuleDigital.Controls.Add(Me.lblCurrentInbalanceDriverPCB)
        Me.panLaserModuleDigital.Controls.Add(Me.lblCondensationDriverPCB)
        Me.panLaserModuleDigital.Controls.Add(Me.lblOverPower)
        Me.panLaserModuleDigital.Controls.Add(Me.lblDriverPCBAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.lblCondensationControlPCB)
        Me.panLaserModuleDigital.Controls.Add(Me.LabLaserModuleDigital)
        Me.panLaserModuleDigital.Controls.Add(Me.Label39)
        Me.panLaserModuleDigital.Controls.Add(Me.lblOpticalAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.lblHwAlarm)
        Me.panLaserModuleDigital.Controls.Add(Me.ShapeContainer1)
        Me.panLaserModuleDigital.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLaserModuleDigital.Location = New System.Drawing.Point(0, 0)
        Me.panLaserModuleDigital.Name = "panLaserModuleDigital"
        Me.panLaserModuleDigital.Size = New System.Drawing.Size(544, 390)
        Me.panLaserModuleDigital.TabIndex = 287
        '
        'picPumpScatter
        '
        Me.picPumpScatter.Image = CType(resources.GetObject("picPumpScatter.Image"), System.Drawing.Image)
        Me.picPumpScatter.Location = New System.Drawing.Point(66, 154)
        Me.picPumpScatter.Name = "picPumpScatter"
        Me.picPumpScatter.Size = New System.Drawing.Size(17, 17)
        Me.picPumpScatter.TabIndex = 338
        Me.picPumpScatter.TabStop = False
        '
        'picSpare1
        '
        Me.picSpare1.Image = CType(resources.GetObject("picSpare1.Image"), System.Drawing.Image)
        Me.picSpare1.Location = New System.Drawing.Point(66, 133)
        Me.picSpare1.Name = "picSpare1"
        Me.picSpare1.Size = New System.Drawing.Size(17, 17)
        Me.picSpare1.TabIndex = 337
        Me.picSpare1.TabStop = False
        '
        'picBdoShortCircuit
        '
        Me.picBdoShortCircuit.Image = CType(resources.GetObject("picBdoShortCircuit.Image"), System.Drawing.Image)
        Me.picBdoShortCircuit.Location = New System.Drawing.Point(66, 303)
        Me.picBdoShortCircuit.Name = "picBdoShortCircuit"
        Me.picBdoShortCircuit.Size = New System.Drawing.Size(17, 17)
        Me.picBdoShortCircuit.TabIndex = 331
        Me.picBdoShortCircuit.TabStop = False
        '
        'picBdoOpenCircuit
        '
        Me.picBdoOpenCircuit.Image = CType(resources.GetObject("picBdoOpenCircuit.Image"), System.Drawing.Image)
        Me.picBdoOpenCircuit.Location = New System.Drawing.Point(66, 282)
        Me.picBdoOpenCircuit.Name = "picBdoOpenCircuit"
        Me.picBdoOpenCircuit.Size = New System.Drawing.Size(17, 17)
        Me.picBdoOpenCircuit.TabIndex = 330
        Me.picBdoOpenCircuit.TabStop = False
        '
        'picOutputFailureAlarm
        '
        Me.picOutputFailureAlarm.Image = CType(resources.GetObject("picOutputFailureAlarm.Image"), System.Drawing.Image)
        Me.picOutputFailureAlarm.Location = New System.Drawing.Point(66, 261)
        Me.picOutputFailureAlarm.Name = "picOutputFailureAlarm"
        Me.picOutputFailureAlarm.Size = New System.Drawing.Size(17, 17)
        Me.picOutputFailureAlarm.TabIndex = 329
        Me.picOutputFailureAlarm.TabStop = False
        '
        'picOpticalTempAlarm
        '
        Me.picOpticalTempAlarm.Image = CType(resources.GetObject("picOpticalTempAlarm.Image"), System.Drawing.Image)
        Me.picOpticalTempAlarm.Location = New System.Drawing.Point(66, 240)
        Me.picOpticalTempAlarm.Name = "picOpticalTempAlarm"
        Me.picOpticalTempAlarm.Size = New System.Drawing.Size(17, 17)
        Me.picOpticalTempAlarm.TabIndex = 328
        Me.picOpticalTempAlarm.TabStop = False
        '
        'picBackReflectionAlarm
        '
        Me.picBackReflectionAlarm.Image = CType(resources.GetObject("picBackReflectionAlarm.Image"), System.Drawing.Image)
        Me.picBackReflectionAlarm.Location = New System.Drawing.Point(66, 219)
        Me.picBackReflectionAlarm.Name = "picBackReflectionAlarm"
        Me.picBackReflectionAlarm.Size = New System.Drawing.Size(17, 17)
        Me.picBackReflectionAlarm.TabIndex = 327
        Me.picBackReflectionAlarm.TabStop = False
        '
        'picSpare2
        '
        Me.picSpare2.Image = CType(resources.GetObject("picSpare2.Image"), System.Drawing.Image)
        Me.picSpare2.Location = New System.Drawing.Point(66, 198)
        Me.picSpare2.Name = "picSpare2"
        Me.picSpare2.Size = New System.Drawing.Size(17, 17)
        Me.picSpare2.TabIndex = 326
        Me.picSpare2.TabStop = False
        '
        'picOpticalScatter
        '
        Me.picOpticalScatter.Image = CType(resources.GetObject("picOpticalScatter.Image"), System.Drawing.Image)
        Me.picOpticalScatter.Location = New System.Drawing.Point(66, 177)
        Me.picOpticalScatter.Name = "picOpticalScatter"
        Me.picOpticalScatter.Size = New System.Drawing.Size(17, 17)
        Me.picOpticalScatter.TabIndex = 325
        Me.picOpticalScatter.TabStop = False
        '
        'picSupplyUnderVoltage
        '
        Me.picSupplyUnderVoltage.Image = CType(resources.GetObject("picSupplyUnderVoltage.Image"), System.Drawing.Image)
        Me.picSupplyUnderVoltage.Location = New System.Drawing.Point(265, 304)
        Me.picSupplyUnderVoltage.Name = "picSupplyUnderVoltage"
        Me.picSupplyUnderVoltage.Size = New System.Drawing.Size(17, 17)
        Me.picSupplyUnderVoltage.TabIndex = 324
        Me.picSupplyUnderVoltage.TabStop = False
        '
        'picShutdownRelayOpen
        '
        Me.picShutdownRelayOpen.Image = CType(resources.GetObject("picShutdownRelayOpen.Image"), System.Drawing.Image)
        Me.picShutdownRelayOpen.Location = New System.Drawing.Point(265, 283)
        Me.picShutdownRelayOpen.Name = "picShutdownRelayOpen"
        Me.picShutdownRelayOpen.Size = New System.Drawing.Size(17, 17)
        Me.picShutdownRelayOpen.TabIndex = 323
        Me.picShutdownRelayOpen.TabStop = False
        '
        'picHeatSinkOverTemp
        '
        Me.picHeatSinkOverTemp.Image = CType(resources.GetObject("picHeatSinkOverTemp.Image"), System.Drawing.Image)
        Me.picHeatSinkOverTemp.Location = New System.Drawing.Point(265, 262)
        Me.picHeatSinkOverTemp.Name = "picHeatSinkOverTemp"
        Me.picHeatSinkOverTemp.Size = New System.Drawing.Size(17, 17)
        Me.picHeatSinkOverTemp.TabIndex = 322
        Me.picHeatSinkOverTemp.TabStop = False
        '
        'picCondensationDriverPCB
        '
        Me.picCondensationDriverPCB.Image = CType(resources.GetObject("picCondensationDriverPCB.Image"), System.Drawing.Image)
        Me.picCondensationDriverPCB.Location = New System.Drawing.Point(265, 241)
        Me.picCondensationDriverPCB.Name = "picCondensationDriverPCB"
        Me.picCondensationDriverPCB.Size = New System.Drawing.Size(17, 17)
        Me.picCondensationDriverPCB.TabIndex = 321
        Me.picCondensationDriverPCB.TabStop = False
        '
        'picOverPower
        '
        Me.picOverPower.Image = CType(resources.GetObject("picOverPower.Image"), System.Drawing.Image)
        Me.picOverPower.Location = New System.Drawing.Point(265, 220)
        Me.picOverPower.Name = "picOverPower"
        Me.picOverPower.Size = New System.Drawing.Size(17, 17)
        Me.picOverPower.TabIndex = 320
        Me.picOverPower.TabStop = False
        '
        'picDriverPCBOverTemp
        '
        Me.picDriverPCBOverTemp.Image = CType(resources.GetObject("picDriverPCBOverTemp.Image"), System.Drawing.Image)
        Me.picDriverPCBOverTemp.Location = New System.Drawing.Point(265, 199)
        Me.picDriverPCBOverTemp.Name = "picDriverPCBOverTemp"
        Me.picDriverPCBOverTemp.Size = New System.Drawing.Size(17, 17)
        Me.picDriverPCBOverTemp.TabIndex = 319
        Me.picDriverPCBOverTemp.TabStop = False
        '
        'picCurrentInbalanceDriverPCB
        '
        Me.picCurrentInbalanceDriverPCB.Image = CType(resources.GetObject("picCurrentInbalanceDriverPCB.Image"), System.Drawing.Image)
        Me.picCurrentInbalanceDriverPCB.Location = New System.Drawing.Point(265, 178)
        Me.picCurrentInbalanceDriverPCB.Name = "picCurrentInbalanceDriverPCB"
        Me.picCurrentInbalanceDriverPCB.Size = New System.Drawing.Size(17, 17)
        Me.picCurrentInbalanceDriverPCB.TabIndex = 318
        Me.picCurrentInbalanceDriverPCB.TabStop = False
        '
        'picGroundLeak
        '
        Me.picGroundLeak.Image = CType(resources.GetObject("picGroundLeak.Image"), System.Drawing.Image)
        Me.picGroundLeak.Location = New System.Drawing.Point(216, 101)
        Me.picGroundLeak.Name = "picGroundLeak"
        Me.picGroundLeak.Size = New System.Drawing.Size(17, 17)
        Me.picGroundLeak.TabIndex = 317
        Me.picGroundLeak.TabStop = False
        '
        'picDriverPCBAlarm
        '
        Me.picDriverPCBAlarm.Image = CType(resources.GetObject("picDriverPCBAlarm.Image"), System.Drawing.Image)
        Me.picDriverPCBAlarm.Location = New System.Drawing.Point(216, 124)
        Me.picDriverPCBAlarm.Name = "picDriverPCBAlarm"
        Me.picDriverPCBAlarm.Size = New System.Drawing.Size(17, 17)
        Me.picDriverPCBAlarm.TabIndex = 316
        Me.picDriverPCBAlarm.TabStop = False
        '
        'picCondensationControlPCB
        '
        Me.picCondensationControlPCB.Image = CType(resources.GetObject("picCondensationControlPCB.Image"), System.Drawing.Image)
        Me.picCondensationControlPCB.Location = New System.Drawing.Point(216, 80)
        Me.picCondensationControlPCB.Name = "picCondensationControlPCB"
        Me.picCondensationControlPCB.Size = New System.Drawing.Size(17, 17)
        Me.picCondensationControlPCB.TabIndex = 315
        Me.picCondensationControlPCB.TabStop = False
        '
        'picHwAlarm
        '
        Me.picHwAlarm.Image = CType(resources.GetObject("picHwAlarm.Image"), System.Drawing.Image)
        Me.picHwAlarm.Location = New System.Drawing.Point(178, 46)
        Me.picHwAlarm.Name = "picHwAlarm"
        Me.picHwAlarm.Size = New System.Drawing.Size(17, 17)
        Me.picHwAlarm.TabIndex = 314
        Me.picHwAlarm.TabStop = False
        '
        'picOpticalAlarm
        '
        Me.picOpticalAlarm.Image = CType(resources.GetObject("picOpticalAlarm.Image"), System.Drawing.Image)
        Me.picOpticalAlarm.Location = New System.Drawing.Point(12, 99)
        Me.picOpticalAlarm.Name = "picOpticalAlarm"
        Me.picOpticalAlarm.Size = New System.Drawing.Size(17, 17)
        Me.picOpticalAlarm.TabIndex = 313
        Me.picOpticalAlarm.TabStop = False
        '
        'lblDriverPCBOverTemp
        '
        Me.lblDriverPCBOverTemp.AutoSize = True
        Me.lblDriverPCBOverTemp.Location = New System.Drawing.Point(288, 199)
        Me.lblDriverPCBOverTemp.Name = "lblDriverPCBOverTemp"
        Me.lblDriverPCBOverTemp.Size = New System.Drawing.Size(116, 13)
        Me.lblDriverPCBOverTemp.TabIndex = 311
        Me.lblDriverPCBOverTemp.Text = "Driver PCB Over Temp"
        '
        'lblBdoOpenCircuit
        '
        Me.lblBdoOpenCircuit.AutoSize = True
        Me.lblBdoOpenCircuit.Location = New System.Drawing.Point(89, 284)
        Me.lblBdoOpenCircuit.Name = "lblBdoOpenCircuit"
        Me.lblBdoOpenCircuit.Size = New System.Drawing.Size(98, 13)
        Me.lblBdoOpenCircuit.TabIndex = 310
        Me.lblBdoOpenCircuit.Text = "BDO Open Circuit"
        '
        'lblBdoShortCircuit
        '
        Me.lblBdoShortCircuit.AutoSize = True
        Me.lblBdoShortCircuit.Location = New System.Drawing.Point(89, 305)
        Me.lblBdoShortCircuit.Name = "lblBdoShortCircuit"
        Me.lblBdoShortCircuit.Size = New System.Drawing.Size(97, 13)
        Me.lblBdoShortCircuit.TabIndex = 309
        Me.lblBdoShortCircuit.Text = "BDO Short Circuit"
        '
        'lblOutputFailureAlarm
        '
        Me.lblOutputFailureAlarm.AutoSize = True
        Me.lblOutputFailureAlarm.Location = New System.Drawing.Point(89, 263)
        Me.lblOutputFailureAlarm.Name = "lblOutputFailureAlarm"
        Me.lblOutputFailureAlarm.Size = New System.Drawing.Size(115, 13)
        Me.lblOutputFailureAlarm.TabIndex = 308
        Me.lblOutputFailureAlarm.Text = "Output Failure Alarm"
        '
        'picMasterAlarm
        '
        Me.picMasterAlarm.Image = CType(resources.GetObject("picMasterAlarm.Image"), System.Drawing.Image)
        Me.picMasterAlarm.Location = New System.Drawing.Point(12, 45)
        Me.picMasterAlarm.Name = "picMasterAlarm"
        Me.picMasterAlarm.Size = New System.Drawing.Size(17, 17)
        Me.picMasterAlarm.TabIndex = 307
        Me.picMasterAlarm.TabStop = False
        '
        'lblBackReflectionAlarm
        '
        Me.lblBackReflectionAlarm.AutoSize = True
        Me.lblBackReflectionAlarm.Location = New System.Drawing.Point(89, 221)
        Me.lblBackReflectionAlarm.Name = "lblBackReflectionAlarm"
        Me.lblBackReflectionAlarm.Size = New System.Drawing.Size(117, 13)
        Me.lblBackReflectionAlarm.TabIndex = 306
        Me.lblBackReflectionAlarm.Text = "Back Reflection Alarm"
        '
        'lblOpticalTempAlarm
        '
        Me.lblOpticalTempAlarm.AutoSize = True
        Me.lblOpticalTempAlarm.Location = New System.Drawing.Point(89, 242)
        Me.lblOpticalTempAlarm.Name = "lblOpticalTempAlarm"
        Me.lblOpticalTempAlarm.Size = New System.Drawing.Size(106, 13)
        Me.lblOpticalTempAlarm.TabIndex = 304
        Me.lblOpticalTempAlarm.Text = "Optical Temp Alarm"
        '
        'lblSpare2
        '
        Me.lblSpare2.AutoSize = True
        Me.lblSpare2.Location = New System.Drawing.Point(89, 200)
        Me.lblSpare2.Name = "lblSpare2"
        Me.lblSpare2.Size = New System.Drawing.Size(45, 13)
        Me.lblSpare2.TabIndex = 303
        Me.lblSpare2.Text = "Spare 2"
        '
        'lblOpticalScatter
        '
        Me.lblOpticalScatter.AutoSize = True
        Me.lblOpticalScatter.Location = New System.Drawing.Point(89, 179)
        Me.lblOpticalScatter.Name = "lblOpticalScatter"
        Me.lblOpticalScatter.Size = New System.Drawing.Size(82, 13)
        Me.lblOpticalScatter.TabIndex = 302
        Me.lblOpticalScatter.Text = "Optical Scatter"
        '
        'lblPumpScatter
        '
        Me.lblPumpScatter.AutoSize = True
        Me.lblPumpScatter.Location = New System.Drawing.Point(89, 158)
        Me.lblPumpScatter.Name = "lblPumpScatter"
        Me.lblPumpScatter.Size = New System.Drawing.Size(74, 13)
        Me.lblPumpScatter.TabIndex = 301
        Me.lblPumpScatter.Text = "Pump Scatter"
        '
        'lblSpare1
        '
        Me.lblSpare1.AutoSize = True
        Me.lblSpare1.Location = New System.Drawing.Point(89, 137)
        Me.lblSpare1.Name = "lblSpare1"
        Me.lblSpare1.Size = New System.Drawing.Size(45, 13)
        Me.lblSpare1.TabIndex = 278
        Me.lblSpare1.Text = "Spare 1"
        '
        'lblSupplyUnderVoltage
        '
        Me.lblSupplyUnderVoltage.AutoSize = True
        Me.lblSupplyUnderVoltage.Location = New System.Drawing.Point(288, 304)
        Me.lblSupplyUnderVoltage.Name = "lblSupplyUnderVoltage"
        Me.lblSupplyUnderVoltage.Size = New System.Drawing.Size(119, 13)
        Me.lblSupplyUnderVoltage.TabIndex = 277
        Me.lblSupplyUnderVoltage.Text = "Supply Under Voltage"
        '
        'lblShutdownRelayOpen
        '
        Me.lblShutdownRelayOpen.AutoSize = True
        Me.lblShutdownRelayOpen.Location = New System.Drawing.Point(288, 283)
        Me.lblShutdownRelayOpen.Name = "lblShutdownRelayOpen"
        Me.lblShutdownRelayOpen.Size = New System.Drawing.Size(123, 13)
        Me.lblShutdownRelayOpen.TabIndex = 276
        Me.lblShutdownRelayOpen.Text = "Shutdown Relay Open"
        '
        'lblMasterAlarm
        '
        Me.lblMasterAlarm.AutoSize = True
        Me.lblMasterAlarm.Location = New System.Drawing.Point(35, 48)
        Me.lblMasterAlarm.Name = "lblMasterAlarm"
        Me.lblMasterAlarm.Size = New System.Drawing.Size(74, 13)
        Me.lblMasterAlarm.TabIndex = 275
        Me.lblMasterAlarm.Text = "Master Alarm"
        '
        'lblHeatsinkOverTemp
        '
        Me.lblHeatsinkOverTemp.AutoSize = True
        Me.lblHeatsinkOverTemp.Location = New System.Drawing.Point(288, 262)
        Me.lblHeatsinkOverTemp.Name = "lblHeatsinkOverTemp"
        Me.lblHeatsinkOverTemp.Size = New System.Drawing.Size(108, 13)
        Me.lblHeatsinkOverTemp.TabIndex = 273
        Me.lblHeatsinkOverTemp.Text = "Heatsink Over temp"
        '
        'lblGroundLeak
        '
        Me.lblGroundLeak.AutoSize = True
        Me.lblGroundLeak.Location = New System.Drawing.Point(239, 105)
        Me.lblGroundLeak.Name = "lblGroundLeak"
        Me.lblGroundLeak.Size = New System.Drawing.Size(73, 13)
        Me.lblGroundLeak.TabIndex = 271
        Me.lblGroundLeak.Text = "Ground Leak"
        '
        'lblCurrentInbalanceDriverPCB
        '
        Me.lblCurrentInbalanceDriverPCB.AutoSize = True
        Me.lblCurrentInbalanceDriverPCB.Location = New System.Drawing.Point(288, 178)
        Me.lblCurrentInbalanceDriverPCB.Name = "lblCurrentInbalanceDriverPCB"
        Me.lblCurrentInbalanceDriverPCB.Size = New System.Drawing.Size(154, 13)
        Me.lblCurrentInbalanceDriverPCB.TabIndex = 269
        Me.lblCurrentInbalanceDriverPCB.Text = "Current Inbalance Driver PCB"
        '
        'lblCondensationDriverPCB
        '
        Me.lblCondensationDriverPCB.AutoSize = True
        Me.lblCondensationDriverPCB.Location = New System.Drawing.Point(288, 241)
        Me.lblCondensationDriverPCB.Name = "lblCondensationDriverPCB"
        Me.lblCondensationDriverPCB.Size = New System.Drawing.Size(135, 13)
        Me.lblCondensationDriverPCB.TabIndex = 267
        Me.lblCondensationDriverPCB.Text = "Condensation Driver PCB"
        '
        'lblOverPower
        '
        Me.lblOverPower.AutoSize = True
        Me.lblOverPower.Location = New System.Drawing.Point(288, 220)
        Me.lblOverPower.Name = "lblOverPower"
        Me.lblOverPower.Size = New System.Drawing.Size(66, 13)
        Me.lblOverPower.TabIndex = 265
        Me.lblOverPower.Text = "Over Power"
        '
        'lblDriverPCBAlarm
        '
        Me.lblDriverPCBAlarm.AutoSize = True
        Me.lblDriverPCBAlarm.Location = New System.Drawing.Point(239, 126)
        Me.lblDriverPCBAlarm.Name = "lblDriverPCBAlarm"
        Me.lblDriverPCBAlarm.Size = New System.Drawing.Size(91, 13)
        Me.lblDriverPCBAlarm.TabIndex = 263
        Me.lblDriverPCBAlarm.Text = "Driver PCB Alarm"
        '
        'lblCondensationControlPCB
        '
        Me.lblCondensationControlPCB.AutoSize = True
        Me.lblCondensationControlPCB.Location = New System.Drawing.Point(239, 82)
        Me.lblCondensationControlPCB.Name = "lblCondensationControlPCB"
        Me.lblCondensationControlPCB.Size = New System.Drawing.Size(144, 13)
        Me.lblCondensationControlPCB.TabIndex = 261
        Me.lblCondensationControlPCB.Text = "Condensation Control PCB"
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label39.Location = New System.Drawing.Point(14, 9)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(347, 2)
        Me.Label39.TabIndex = 259
        Me.Label39.Text = "Label3"
        '
        'lblOpticalAlarm
        '
        Me.lblOpticalAlarm.AutoSize = True
        Me.lblOpticalAlarm.Location = New System.Drawing.Point(35, 103)
        Me.lblOpticalAlarm.Name = "lblOpticalAlarm"
        Me.lblOpticalAlarm.Size = New System.Drawing.Size(76, 13)
        Me.lblOpticalAlarm.TabIndex = 219
        Me.lblOpticalAlarm.Text = "Optical Alarm"
        '
        'lblHwAlarm
        '
        Me.lblHwAlarm.AutoSize = True
        Me.lblHwAlarm.Location = New System.Drawing.Point(204, 50)
        Me.lblHwAlarm.Name = "lblHwAlarm"
        Me.lblHwAlarm.Size = New System.Drawing.Size(58, 13)
        Me.lblHwAlarm.TabIndex = 217
        Me.lblHwAlarm.Text = "HW Alarm"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape1, Me.LineShape9, Me.LineShape8, Me.LineShape7, Me.LineShape6, Me.LineShape5, Me.LineShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(544, 390)
        Me.ShapeContainer1.TabIndex = 342
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 225
        Me.LineShape3.X2 = 259
        Me.LineShape3.Y1 = 247
        Me.LineShape3.Y2 = 247
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 224
        Me.LineShape1.X2 = 224
        Me.LineShape1.Y1 = 145
        Me.LineShape1.Y2 = 247
        '
        'LineShape9
        '
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 185
        Me.LineShape9.X2 = 208
        Me.LineShape9.Y1 = 132
        Me.LineShape9.Y2 = 132
        '
        'LineShape8
        '
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 19
        Me.LineShape8.X2 = 57
        Me.LineShape8.Y1 = 248
        Me.LineShape8.Y2 = 248
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 19
        Me.LineShape7.X2 = 19
        Me.LineShape7.Y1 = 120
        Me.LineShape7.Y2 = 248
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 185
        Me.LineShape6.X2 = 185
        Me.LineShape6.Y1 = 66
        Me.LineShape6.Y2 = 132
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 20
        Me.LineShape5.X2 = 20
        Me.LineShape5.Y1 = 65
        Me.LineShape5.Y2 = 94
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 110
        Me.LineShape2.X2 = 172
        Me.LineShape2.Y1 = 54
        Me.LineShape2.Y2 = 54
        '
        'panRedPowerSerialToCAN
        '
        Me.panRedPowerSerialToCAN.Controls.Add(Me.btnSend)
        Me.panRedPowerSerialToCAN.Controls.Add(Me.dgSerialToCan)
        Me.panRedPowerSerialToCAN.Controls.Add(Me.lblserialToCan)
        Me.panRedPowerSerialToCAN.Controls.Add(Me.Label7)
        Me.panRedPowerSerialToCAN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panRedPowerSerialToCAN.Location = New System.Drawing.Point(0, 0)
        Me.panRedPowerSerialToCAN.Name = "panRedPowerSerialToCAN"
        Me.panRedPowerSerialToCAN.Size = New System.Drawing.Size(544, 390)
        Me.panRedPowerSerialToCAN.TabIndex = 293
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(289, 315)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(153, 24)
        Me.btnSend.TabIndex = 264
        Me.btnSend.Text = "Send Command"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'dgSerialToCan
        '
        Me.dgSerialToCan.AllowUserToAddRows = False
        Me.dgSerialToCan.AllowUserToDeleteRows = False
        Me.dgSerialToCan.AllowUserToResizeColumns = False
        Me.dgSerialToCan.AllowUserToResizeRows = False
        Me.dgSerialToCan.BackgroundColor = System.Drawing.Color.White
        Me.dgSerialToCan.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        Me.dgSerialToCan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgSerialToCan.ColumnHeadersHeight = 29
        Me.dgSerialToCan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fieldName, Me.data, Me.colTip})
        Me.dgSerialToCan.EnableHeadersVisualStyles = False
        Me.dgSerialToCan.Location = New System.Drawing.Point(14, 23)
        Me.dgSerialToCan.MultiSelect = False
        Me.dgSerialToCan.Name = "dgSerialToCan"
        Me.dgSerialToCan.RowHeadersVisible = False
        Me.dgSerialToCan.RowHeadersWidth = 51
        Me.dgSerialToCan.Size = New System.Drawing.Size(428, 289)
        Me.dgSerialToCan.TabIndex = 263
        '
        'fieldName
        '
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.SteelBlue
        Me.fieldName.DefaultCellStyle = DataGridViewCellStyle7
        Me.fieldName.HeaderText = "Parameter Name"
        Me.fieldName.MinimumWidth = 6
        Me.fieldName.Name = "fieldName"
        Me.fieldName.ReadOnly = True
        Me.fieldName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fieldName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.fieldName.Width = 110
        '
        'data
        '
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        Me.data.DefaultCellStyle = DataGridViewCellStyle8
        Me.data.HeaderText = "Parameter Data"
        Me.data.MinimumWidth = 6
        Me.data.Name = "data"
        Me.data.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.data.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.data.Width = 125
        '
        'colTip
        '
        Me.colTip.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.SteelBlue
        Me.colTip.DefaultCellStyle = DataGridViewCellStyle9
        Me.colTip.HeaderText = "Tip"
        Me.colTip.MinimumWidth = 6
        Me.colTip.Name = "colTip"
        Me.colTip.ReadOnly = True
        '
        'lblserialToCan
        '
        Me.lblserialToCan.AutoSize = True
        Me.lblserialToCan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblserialToCan.Location = New System.Drawing.Point(22, 3)
        Me.lblserialToCan.Name = "lblserialToCan"
        Me.lblserialToCan.Size = New System.Drawing.Size(87, 13)
        Me.lblserialToCan.TabIndex = 262
        Me.lblserialToCan.Text = "Serial To CAN"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(12, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(347, 2)
        Me.Label7.TabIndex = 261
        Me.Label7.Text = "Label3"
        '
        'panAlarmLimits
        '
        Me.panAlarmLimits.Controls.Add(Me.labAlarmLimits)
        Me.panAlarmLimits.Controls.Add(Me.dgAlarmLimits)
        Me.panAlarmLimits.Controls.Add(Me.labAlarmLimitsSeparator)
        Me.panAlarmLimits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAlarmLimits.Location = New System.Drawing.Point(0, 0)
        Me.panAlarmLimits.Name = "panAlarmLimits"
        Me.panAlarmLimits.Size = New System.Drawing.Size(544, 390)
        Me.panAlarmLimits.TabIndex = 295
        '
        'labAlarmLimits
        '
        Me.labAlarmLimits.AutoSize = True
        Me.labAlarmLimits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAlarmLimits.Location = New System.Drawing.Point(27, 7)
        Me.labAlarmLimits.Name = "labAlarmLimits"
        Me.labAlarmLimits.Size = New System.Drawing.Size(74, 13)
        Me.labAlarmLimits.TabIndex = 261
        Me.labAlarmLimits.Text = "Alarm Limits"
        '
        'dgAlarmLimits
        '
        Me.dgAlarmLimits.AllowUserToAddRows = False
        Me.dgAlarmLimits.AllowUserToDeleteRows = False
        Me.dgAlarmLimits.AllowUserToResizeColumns = False
        Me.dgAlarmLimits.AllowUserToResizeRows = False
    End Sub
End Class
