' Applies localized text to the advanced diagnostics form and trims its navigation tree to suit
' the connected laser. The routine copies resource strings onto tree nodes, labels, buttons and
' toolstrip items. It removes tree nodes and hides monitor panels according to the laser style and
' run-timer flag in clsLaserSpec, the ShowDevTools setting, and the shutter-enable bitmask read
' from frmStart's laser server connection. Tree nodes are found by string key, so the keys used
' here must match the ones the form's tree nodes carry. A caption must be set before its node is
' removed, and never after.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks


Imports System.Windows.Forms
Imports LaserStyles = FLCONST2.LaserConstants.LaserStyles
Partial Public Class frmAdvancedDiagnostics
	Inherits System.Windows.Forms.Form

#Region "Language Definitions (do not put anything else in this region!)"
    ''' <summary>
    ''' Does all of its work in one fixed order. First the form title and protection captions, then
    ''' removals driven by capabilities, then tree handling for each style, then laser subnodes,
    ''' then safety card and shutter nodes, then panel labels, then monitor channels, then the
    ''' remaining labels. TreeNodeCollection's string indexer returns Nothing for a key it does not
    ''' hold. So if the steps are reordered and a Text assignment or a child lookup reaches a key
    ''' that is no longer in its parent collection, it throws a NullReferenceException.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto() 'Created by project Langauges Add-In at 04/03/2016 09:34:02
        ' The form title and the three protection-branch captions are set for every style, before
        ' any style check runs. The Adr and LaserCombined branches below then pass these
        ' protection nodes to removeTreeNode. The default branch overwrites all three captions
        ' with different resources.
        Me.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_frmAdvancedDiagnostics_T
        Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_ProtectionSystems
        Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems").Nodes("tv1BurnBack").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBurnBackProtection_T
        Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems").Nodes("tv1BackReflection").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBackReflectionProtection_T

        ' This check is independent of style, so calibration history is passed to removeTreeNode
        ' for any laser without run timer support. The default-style branch below tests the same
        ' flag again before it sets that node's caption.
        If Not clsLaserSpec.booRunTimersSupported Then
            Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1CalibrationHistory"))
        End If

        ' With Option Strict Off, the setting comes back as Object and is compared late-bound
        ' against False. When it is False, the raw analogue node goes to removeTreeNode. When it
        ' is True, the node keeps the text it already has, because nothing later in this routine
        ' sets it.
        If My.Settings("ShowDevTools") = False Then
            Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1RawAnalogue"))
        End If

        'there are other options that dont apply as well
        If clsLaserSpec.byLaserStyle = LaserStyles.Adr Then
            ' For Adr, the laser cooling and calibration history nodes and both protection
            ' children go to removeTreeNode before the protection parent does. If the parent left
            ' the tree first, Nodes("tv1ProtectionSystems") would return Nothing and the child
            ' lookups would throw.
            Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserCooling"))
            Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1CalibrationHistory"))
            Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems").Nodes("tv1BurnBack"))
            Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems").Nodes("tv1BackReflection"))
			Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems"))
            'due to the combined style these line will be put in to put text to the laser cooling.  
        ElseIf clsLaserSpec.byLaserStyle = LaserStyles.LaserCombined Then
            ' LaserCombined keeps the laser cooling node but drops calibration history and the
            ' whole protection branch, removing children before the parent. The cooling caption is
            ' set last, and it is the only node this branch touches that stays in the tree.
            Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1CalibrationHistory"))
            Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems").Nodes("tv1BurnBack"))
            Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems").Nodes("tv1BackReflection"))
            Call removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems"))
            Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserCooling").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tv1LaserCooling_T
        Else
            ' In the default style every laser and protection node stays, so each one gets a
            ' caption here. The three protection captions replace the values written at the top of
            ' the routine.
            Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserCooling").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tv1LaserCooling_T
            Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems").Nodes("tv1BurnBack").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tv1BurnBack_T
            Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems").Nodes("tv1BackReflection").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tv1BackReflection_T
            Me.trvAdvancedDiagnostics.Nodes("tv1ProtectionSystems").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tv1ProtectionSystems_T
            ' Calibration history may already have gone to removeTreeNode because run timers are
            ' not supported. The same flag guards this assignment, so it never runs against a key
            ' the lookup cannot resolve.
            If clsLaserSpec.booRunTimersSupported Then Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1CalibrationHistory").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tv1CalibrationHistory_T
        End If
        ' These four laser subnodes are captioned for every style. This happens before the Adr
        ' removals that follow, so the Timers and Monitors lookups still find their nodes when
        ' their text is written.
        Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tv1Laser_T
        Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserLimits").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tv1LaserLimits_T
        Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1Timers").Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tv1Timers_T
        Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1Monitors").Text = My.Resources.FiberViewResource.rs_Monitors

        ' For Adr, Timers and Monitors are taken out with TreeNode.Remove after they have been
        ' captioned. The matching monitor panels are hidden separately in the monitor section
        ' below.
        If clsLaserSpec.byLaserStyle = LaserStyles.Adr Then
            Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1Timers").Remove()
            Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1Monitors").Remove()
        ElseIf clsLaserSpec.byLaserStyle = LaserStyles.Adr Then
            Me.trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1Timers").Remove()
        End If

        ' Safety card and shutter nodes are handled only when the style is not LaserCombined. For
        ' LaserCombined, none of these nodes get a caption anywhere in this routine.
        If Not clsLaserSpec.byLaserStyle = LaserStyles.LaserCombined Then
            If clsLaserSpec.byLaserStyle = LaserStyles.Adr Then
                ' byteShuttersEnabled is read as a bitmask from the live laser server connection.
                ' frmStart.LaserServerConnection and its LaserData must therefore already exist
                ' when an Adr laser reaches this point, or the read throws.
                Dim byNumCards As Byte = frmStart.LaserServerConnection.LaserData.byteShuttersEnabled
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Text = My.Resources.FiberViewResource.rs_SafetyCard
                Dim intCounter As Integer
                ' Cards 1 to 4 map to bits 1 to 4 of the mask, and bit 0 is never tested. For
                ' example, a mask of 6 (binary 0110) gives 6 And 2 = 2 and 6 And 4 = 4, so cards 1
                ' and 2 are captioned. 6 And 8 and 6 And 16 are both 0, so cards 3 and 4 are
                ' skipped. The node key and caption are built from the counter, for example
                ' "tv1SafetyCard3" and the safety card text followed by " 3".
                For intCounter = 1 To 4
                    Dim strNodeName As String = "tv1SafetyCard" & intCounter.ToString
                    Dim strNodeText As String = My.Resources.FiberViewResource.rs_SafetyCard & " " & intCounter.ToString
                    ' A card whose bit is clear is neither captioned nor passed to removeTreeNode
                    ' here. It keeps whatever text and children it already had.
                    If (byNumCards And (1 << intCounter)) <> 0 Then
                        Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes(strNodeName).Text = strNodeText
                        ' For each enabled card, the three status children are passed to
                        ' removeTreeNode one at a time by their built keys. An Adr card therefore
                        ' shows its numbered caption but no status entries from this routine.
                        For intStatusCounter As Integer = 1 To 3
                            Dim strStatusNodeName As String = "tv1SafetyCardStatus" & intStatusCounter.ToString
                            removeTreeNode(Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes(strNodeName).Nodes(strStatusNodeName))
                        Next
                    End If
                Next
            Else
                ' Any style other than Adr and LaserCombined captions the shutter branch and all
                ' four safety cards with status children 1 to 3, without consulting the shutter
                ' mask. Captions use the same safety card resource plus a space and the number as
                ' the Adr loop, so both paths produce matching card text.
                Me.trvAdvancedDiagnostics.Nodes("tv1Shutters").Text = My.Resources.FiberViewResource.rs_Shutters
                Me.trvAdvancedDiagnostics.Nodes("tv1Shutters").Nodes("tv1ShutterStatus").Text = My.Resources.FiberViewResource.rs_Shutter_Status
                Me.trvAdvancedDiagnostics.Nodes("tv1Shutters").Nodes("tv1ShutterDiagnostics").Text = My.Resources.FiberViewResource.rs_Shutter_Diagnostics
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Text = My.Resources.FiberViewResource.rs_SafetyCard

                ' Each card's status captions are the status resource followed by a literal space
                ' and index 1, 2 or 3. The node keys repeat under every card, so each lookup must
                ' go through that card's own parent.
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard1").Text = My.Resources.FiberViewResource.rs_SafetyCard & " 1"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard1").Nodes("tv1SafetyCardStatus1").Text = My.Resources.FiberViewResource.rs_Status & " 1"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard1").Nodes("tv1SafetyCardStatus2").Text = My.Resources.FiberViewResource.rs_Status & " 2"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard1").Nodes("tv1SafetyCardStatus3").Text = My.Resources.FiberViewResource.rs_Status & " 3"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Text = My.Resources.FiberViewResource.rs_SafetyCard

                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard2").Text = My.Resources.FiberViewResource.rs_SafetyCard & " 2"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard2").Nodes("tv1SafetyCardStatus1").Text = My.Resources.FiberViewResource.rs_Status & " 1"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard2").Nodes("tv1SafetyCardStatus2").Text = My.Resources.FiberViewResource.rs_Status & " 2"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard2").Nodes("tv1SafetyCardStatus3").Text = My.Resources.FiberViewResource.rs_Status & " 3"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Text = My.Resources.FiberViewResource.rs_SafetyCard

                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard3").Text = My.Resources.FiberViewResource.rs_SafetyCard & " 3"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard3").Nodes("tv1SafetyCardStatus1").Text = My.Resources.FiberViewResource.rs_Status & " 1"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard3").Nodes("tv1SafetyCardStatus2").Text = My.Resources.FiberViewResource.rs_Status & " 2"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard3").Nodes("tv1SafetyCardStatus3").Text = My.Resources.FiberViewResource.rs_Status & " 3"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Text = My.Resources.FiberViewResource.rs_SafetyCard

                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard4").Text = My.Resources.FiberViewResource.rs_SafetyCard & " 4"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard4").Nodes("tv1SafetyCardStatus1").Text = My.Resources.FiberViewResource.rs_Status & " 1"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard4").Nodes("tv1SafetyCardStatus2").Text = My.Resources.FiberViewResource.rs_Status & " 2"
                Me.trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard4").Nodes("tv1SafetyCardStatus3").Text = My.Resources.FiberViewResource.rs_Status & " 3"
            End If
        End If
		' From here to the monitor section, panel labels, separators, toolstrip buttons and
		' tooltips are captioned for every style. This includes panels whose tree nodes were
		' removed above, so these controls must exist on the form whatever the laser style.
		Me.labLaserLimits.Text = My.Resources.FiberViewResource.rs_Limits
		Me.labLaserLimitsSeparator.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labLaserLimitsSeparator_T
		Me.labAlarmLimits.Text = My.Resources.FiberViewResource.rs_AlarmLimits
		Me.labBurnBackProtectionSeparator.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBurnBackProtectionSeparator_T
		Me.labBurnBackProtection.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBurnBackProtection_T
		Me.labSafeModeRecoveryCount.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labSafeModeRecoveryCount_T
		Me.labBurnBackState.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBurnBackState_T
		Me.labWidth.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labWidth_T
		Me.labFrequency.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labFrequency_T
		Me.labPeakCurrent.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labPeakCurrent_T
		Me.labThreshold.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labThreshold_T
		Me.labSampleCount.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labSampleCount_T
		Me.labBurnBackProtectionEnable.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBurnBackProtectionEnable_T
		Me.labSamplePeriod.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labSamplePeriod_T
		Me.labPhaseDelay.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labPhaseDelay_T
		Me.labBackstopAlarmTime.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBackstopAlarmTime_T
		Me.labBackstopAlarmLevel.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBackstopAlarmLevel_T
		Me.labAlarmTime.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labAlarmTime_T
		Me.labAlarmLevel.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labAlarmLevel_T
		Me.labWarningTime.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labWarningTime_T
		Me.labDiffWarning.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labDiffWarning_T
		Me.labDiffAlarm.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labDiffAlarm_T
		Me.labWarningLevel.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labWarningLevel_T
		Me.labAbsWarning.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labAbsWarning_T
		Me.labAbsAlarm.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labAbsAlarm_T
		Me.labBackReflectionProtectionEnable.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBackReflectionProtectionEnable_T
		Me.labBackReflectionProtection.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBackReflectionProtection_T
		Me.labBackReflectionProtectionSeparator.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBackReflectionProtectionSeparator_T
		Me.labModulatorType.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorType_T
		Me.labModulatorAddress.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorAddress_T
		Me.labDiodeTemperature.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labDiodeTemperature_T
		Me.labModulatorEnabledState.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorEnabledState_T
		Me.labModulatorOverTemperature.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorOverTemperature_T
		Me.labModulatorEarthTrip.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorEarthTrip_T
		Me.labModulatorMeanPowerTrip.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorMeanPowerTrip_T
		Me.labDiodeCurrent.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labDiodeCurrent_T
		Me.labModulator.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulator_T
		Me.labModulatorSeparator.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorSeparator_T
		Me.labHiDiodeTempWarning.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labHiDiodeTempWarning_T
		Me.labHiDiodeTempAlarm.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labHiDiodeTempAlarm_T
		Me.Label1.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_Label1_T
		Me.labDiodeHistory.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labDiodeHistory_T
		Me.labDiodeHistorySeparator.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labDiodeHistorySeparator_T
		' These shutter captions are built at run time from two resources joined by a single
		' space. Each translation must read correctly in that fixed order.
		Me.labShutterStatus.Text = My.Resources.FiberViewResource.rs_Shutter & " " & My.Resources.FiberViewResource.rs_Shutter_Status
		Me.labShutterDiagnostics.Text = My.Resources.FiberViewResource.rs_Shutter & " " & My.Resources.FiberViewResource.rs_Shutter_Diagnostics
		Me.lblShutterDiag.Text = My.Resources.FiberViewResource.rs_Shutter
		' Each toolstrip button gets both a caption and a tooltip, taken from a pair of resources
		' named after the button.
		Me.tslbtnPowerTest.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnPowerTest_T
		Me.tslbtnPowerTest.ToolTipText = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnPowerTest_TTT
		Me.tslbtnInterlockStatus.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnInterlockStatus_T
		Me.tslbtnInterlockStatus.ToolTipText = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnInterlockStatus_TTT
		Me.tslbtnSoftwareVersions.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnSoftwareVersions_T
		Me.tslbtnSoftwareVersions.ToolTipText = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnSoftwareVersions_TTT
		Me.tslbtnCommunicationsMonitor.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnCommunicationsMonitor_T
		Me.tslbtnCommunicationsMonitor.ToolTipText = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnCommunicationsMonitor_TTT
		Me.tslbtnMachineInterface.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnMachineInterface_T
		Me.tslbtnMachineInterface.ToolTipText = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnMachineInterface_TTT
		Me.tslbtnAdvancedDiagnostics.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnAdvancedDiagnostics_T
		Me.tslbtnAdvancedDiagnostics.ToolTipText = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_tslbtnAdvancedDiagnostics_TTT
		Me.labLastCalibrationDate.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labLastCalibrationDate_T
		Me.labLastValues.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labLastValues_T
		Me.labInitMaximumDiodeCurrent.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labInitMaximumDiodeCurrent_T
		Me.labInitDiodeCalibrationIntercept.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labInitDiodeCalibrationIntercept_T
		Me.labInitDiodeCalibrationGradient.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labInitDiodeCalibrationGradient_T
		Me.labInitialValues.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labInitialValues_T
		Me.labCurrMaximumDiodeCurrent.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labCurrMaximumDiodeCurrent_T
		Me.labCurrDiodeCalibrationIntercept.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labCurrDiodeCalibrationIntercept_T
		Me.labCurrDiodeCalibrationGradient.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labCurrDiodeCalibrationGradient_T
		Me.labLastCalibration.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labLastCalibration_T
		Me.labInitialCalibration.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labInitialCalibration_T
		Me.labTargetPower.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labTargetPower_T
		Me.labCalibrationHistory.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labCalibrationHistory_T
		Me.labCalibrationHistorySeparator.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labCalibrationHistorySeparator_T
		Me.labNoData.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labNoData_T
		Me.labDiodeGraphDescription.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labDiodeGraphDescription_T
		Me.labSegmentSize.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labSegmentSize_T
		Me.labSegmentCount.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labSegmentCount_T
		Me.labSystemOnTime.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labSystemOnTime_T
		Me.labDiodeOnTimeTotal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labDiodeOnTimeTotal_T
		Me.labLaserOnTime.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labLaserOnTime_T
		Me.labTimers.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labTimers_T
		Me.labFanSpeedTest.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labFanSpeedTest_T
		Me.lblShutterStatus.Text = My.Resources.FiberViewResource.rs_Shutter
		Me.lblShutterCount.Text = My.Resources.FiberViewResource.rs_Shutter_Count
		Me.btnManualFanSpeedSet.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_btnManualFanSpeedSet_T
		Me.btnShutterSensorInputs.Text = My.Resources.FiberViewResource.rs_Shutter_Sensor_Inputs
		' Only the PIC and CPLD prefixes are literal text, so they stay the same whatever the
		' resource culture.
		Me.btnshutterPICWarnings.Text = "PIC " & My.Resources.FiberViewResource.rs_Shutter_Warnings
		Me.btnShutterCPLDAlarms.Text = "CPLD " & My.Resources.FiberViewResource.rs_Shutter_Alarms
		Me.btnShutterCPLDWarnings.Text = "CPLD " & My.Resources.FiberViewResource.rs_Shutter_Warnings
		Me.labMonitors.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitors_T

        ' Monitor panels are chosen by style. LaserCombined captions channels 1 to 3 with the
        ' rs_24VoltMonitor, rs_15NegMonitor and rs_15PosMonitor titles and hides panels 4 to 13.
        ' Adr, whose Monitors node was removed above, hides all 13. Any other style captions all
        ' 13 channels.
        If clsLaserSpec.byLaserStyle = LaserStyles.LaserCombined Then
            Me.labMonitorChannel1Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel1Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel1Title.Text = My.Resources.FiberViewResource.rs_24VoltMonitor

            Me.labMonitorChannel2Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel2Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel2Title.Text = My.Resources.FiberViewResource.rs_15NegMonitor

            Me.labMonitorChannel3Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel3Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel3Title.Text = My.Resources.FiberViewResource.rs_15PosMonitor

            ' These panels are only made invisible. Their Min, Max and Title labels get no caption
            ' in this branch.
            Me.panMonitorChannel4.Visible = False
            Me.panMonitorChannel5.Visible = False
            Me.panMonitorChannel6.Visible = False
            Me.panMonitorChannel7.Visible = False
            Me.panMonitorChannel8.Visible = False
            Me.panMonitorChannel9.Visible = False
            Me.panMonitorChannel10.Visible = False
            Me.panMonitorChannel11.Visible = False
            Me.panMonitorChannel12.Visible = False
            Me.panMonitorChannel13.Visible = False

        ElseIf clsLaserSpec.byLaserStyle = LaserStyles.Adr Then
            ' No channel label is captioned for Adr, because every monitor panel is hidden.
            Me.panMonitorChannel1.Visible = False
            Me.panMonitorChannel2.Visible = False
            Me.panMonitorChannel3.Visible = False
            Me.panMonitorChannel4.Visible = False
            Me.panMonitorChannel5.Visible = False
            Me.panMonitorChannel6.Visible = False
            Me.panMonitorChannel7.Visible = False
            Me.panMonitorChannel8.Visible = False
            Me.panMonitorChannel9.Visible = False
            Me.panMonitorChannel10.Visible = False
            Me.panMonitorChannel11.Visible = False
            Me.panMonitorChannel12.Visible = False
            Me.panMonitorChannel13.Visible = False
        Else
            ' Every channel uses the shared Min and Max resources, and only the title resource
            ' differs per channel. Adding a channel means adding its panel, its three labels and
            ' one title resource, and then handling that panel in the two branches above as well.
            Me.labMonitorChannel1Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel1Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel1Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel1Title_T

            Me.labMonitorChannel2Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel2Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel2Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel2Title_T

            Me.labMonitorChannel3Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel3Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel3Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel3Title_T

            Me.labMonitorChannel4Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel4Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel4Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel4Title_T

            Me.labMonitorChannel5Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel5Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel5Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel5Title_T

            Me.labMonitorChannel6Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel6Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel6Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel6Title_T

            Me.labMonitorChannel7Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel7Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel7Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel7Title_T

            Me.labMonitorChannel8Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel8Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel8Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel8Title_T

            Me.labMonitorChannel9Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel9Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel9Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel9Title_T

            Me.labMonitorChannel10Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel10Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel10Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel10Title_T

            Me.labMonitorChannel11Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel11Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel11Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel11Title_T

            Me.labMonitorChannel12Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel12Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel12Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel12Title_T

            Me.labMonitorChannel13Min.Text = My.Resources.FiberViewResource.rs_Min
            Me.labMonitorChannel13Max.Text = My.Resources.FiberViewResource.rs_Max
            Me.labMonitorChannel13Title.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMonitorChannel13Title_T
        End If

        ' The remaining labels and buttons are captioned for every style, after the monitor
        ' section, whether or not their panels apply to the connected laser.
        Me.runTimeLbl.Text = My.Resources.FiberViewResource.rs_runt_time
        Me.faultCodeLbl.Text = My.Resources.FiberViewResource.rs_fault_code

        Me.powMonitorALbl.Text = My.Resources.FiberViewResource.rs_Power_Monitor_A
        Me.powMonitorBLbl.Text = My.Resources.FiberViewResource.rs_Power_Monitor_B
        Me.cmsTempLbl.Text = My.Resources.FiberViewResource.rs_CMS_Temperature
        Me.diodeTrayTemp.Text = My.Resources.FiberViewResource.rs_Diode_Tray_Temperature
        Me.laserTrayTemp.Text = My.Resources.FiberViewResource.rs_Laser_Tray_Temperature
        Me.spareTrayTempLbl.Text = My.Resources.FiberViewResource.rs_Spare_Tray_Temperature
        Me.currentDemandLbl.Text = My.Resources.FiberViewResource.rs_Current_Demand
        Me.supplyMonitor1Lbl.Text = My.Resources.FiberViewResource.rs_Supply_Monitor_1
        Me.supplyMonitor2Lbl.Text = My.Resources.FiberViewResource.rs_Supply_Monitor_2
        Me.FCMSVoltLbl.Text = My.Resources.FiberViewResource.rs_FCMS_Voltage
        Me.addressSwitchLbl.Text = My.Resources.FiberViewResource.rs_Address_Switch
        ' The laser module enable and disable buttons reuse the modulator enable and disable
        ' resources, so both button pairs always show the same text.
        Me.btnModulatorEnableState.Text = My.Resources.FiberViewResource.rs_Enable_Modulator
        Me.btnModulatorDisableState.Text = My.Resources.FiberViewResource.rs_Disable_Modulator
        Me.btnLaserModuleEnable.Text = My.Resources.FiberViewResource.rs_Enable_Modulator
        Me.btnLaserModuleDisable.Text = My.Resources.FiberViewResource.rs_Disable_Modulator
        Me.labHPFLModulatorStatus.Text = My.Resources.FiberViewResource.rs_HPFL_Modulator_Status
        ' Like the shutter captions, these combine two resources with one space between them, so
        ' the word order comes from this code rather than from the translation.
        Me.labHPFLModulatorDiag.Text = My.Resources.FiberViewResource.rs_HPFL_Modulators & " " & My.Resources.FiberViewResource.rs_diagnostics
        Me.LabLaserModuleAnalogue.Text = My.Resources.FiberViewResource.rs_Laser_Module & " " & My.Resources.FiberViewResource.rs_Analogue
        Me.LabLaserModuleDigital.Text = My.Resources.FiberViewResource.rs_Laser_Module & " " & My.Resources.FiberViewResource.rs_Digital
        Me.labLaserModuleEnable.Text = My.Resources.FiberViewResource.rs_Laser_Module & " " & My.Resources.FiberViewResource.rs_Enable
        Me.combModCurrentLbl.Text = My.Resources.FiberViewResource.rs_Mod_Combined_Current

        Me.MPCTempLbl.Text = My.Resources.FiberViewResource.rs_MPC_Temperature
        Me.HumidityLbl.Text = My.Resources.FiberViewResource.rs_Humidity
        Me.DewPointLbl.Text = My.Resources.FiberViewResource.rs_Dew_Point_Temperature
        Me.LinksLbl.Text = My.Resources.FiberViewResource.rs_Links

        ' The serial-to-CAN label is captioned last and unconditionally, like the other labels in
        ' this closing block.
        Me.lblserialToCan.Text = My.Resources.FiberViewResource.rs_SerialToCan

    End Sub
#End Region

End Class
