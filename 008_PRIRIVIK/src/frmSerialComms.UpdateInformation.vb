' Mirrors laser state from the FLSCTL2DLL library's LaserStatus into the shared g_LaserData
' object, and pushes pending edits back to the laser through LaserMsgs. Hardware details and raw
' states are copied one way. Machine interface functions, process cycles and library shapes are
' kept as actual/demand pairs. When a pair differs, the demand is sent, actual is set to demand,
' and intUpdateDelay is set to 10. The laser's reported value is copied into both halves of a pair
' only when intUpdateDelay is 0, and this code only sets that delay to 10 and tests it for 0.
' Process cycles are sent whole through ChangeEntireProcessCycle, and library shapes with one
' ChangeEntireLibraryShape call per changed shape.
Option Strict Off
Option Explicit On

Imports FLCONST2.LaserConstants
Imports FLSCTL2

Partial Friend Class frmSerialComms
    Inherits System.Windows.Forms.Form

#Region "Update Information"

    'This method updates the latest information received from the laser.

    Private Sub UpdateHardwareInformation()
        ' Copies identification data from LaserStatus into g_LaserData, with no demand side and no
        ' messages sent. Only element 1 of the FLCC arrays is copied, while FLCM slots 1 to 6 and
        ' MELRADEX slots 1 to 31 are copied in the loops below. A Byte index holds every bound
        ' used here.
        Dim Index As Byte


        'Copy the hardware information data into the local laser object
        g_LaserData.FLCC_Hardware_Rev(1) = FLSCTL2DLL.LaserStatus.FLCC_Hardware_Rev(1).varValue
        ' Each FLCC software item is copied as three separate fields: manufacturer code, device ID
        ' and version. FLCC_FlashMemory below takes only the code and ID.
        g_LaserData.FLCC_DSP_Software(1).strMemoryDeviceManufacturersCode = FLSCTL2DLL.LaserStatus.FLCC_DSP_Software(1).MemoryDeviceManufacturersCode.varValue
        g_LaserData.FLCC_DSP_Software(1).strMemoryDeviceID = FLSCTL2DLL.LaserStatus.FLCC_DSP_Software(1).MemoryDeviceID.varValue
        g_LaserData.FLCC_DSP_Software(1).strVersion = FLSCTL2DLL.LaserStatus.FLCC_DSP_Software(1).Version.varValue
        g_LaserData.FLCC_FPGA_Software(1).strMemoryDeviceManufacturersCode = FLSCTL2DLL.LaserStatus.FLCC_FPGA_Software(1).MemoryDeviceManufacturersCode.varValue
        g_LaserData.FLCC_FPGA_Software(1).strMemoryDeviceID = FLSCTL2DLL.LaserStatus.FLCC_FPGA_Software(1).MemoryDeviceID.varValue
        g_LaserData.FLCC_FPGA_Software(1).strVersion = FLSCTL2DLL.LaserStatus.FLCC_FPGA_Software(1).Version.varValue
        g_LaserData.FLCC_InterlockPLD1_Software(1).strMemoryDeviceManufacturersCode = FLSCTL2DLL.LaserStatus.FLCC_InterlockPLD1_Software(1).MemoryDeviceManufacturersCode.varValue
        g_LaserData.FLCC_InterlockPLD1_Software(1).strMemoryDeviceID = FLSCTL2DLL.LaserStatus.FLCC_InterlockPLD1_Software(1).MemoryDeviceID.varValue
        g_LaserData.FLCC_InterlockPLD1_Software(1).strVersion = FLSCTL2DLL.LaserStatus.FLCC_InterlockPLD1_Software(1).Version.varValue
        g_LaserData.FLCC_InterlockPLD2_Software(1).strMemoryDeviceManufacturersCode = FLSCTL2DLL.LaserStatus.FLCC_InterlockPLD2_Software(1).MemoryDeviceManufacturersCode.varValue
        g_LaserData.FLCC_InterlockPLD2_Software(1).strMemoryDeviceID = FLSCTL2DLL.LaserStatus.FLCC_InterlockPLD2_Software(1).MemoryDeviceID.varValue
        g_LaserData.FLCC_InterlockPLD2_Software(1).strVersion = FLSCTL2DLL.LaserStatus.FLCC_InterlockPLD2_Software(1).Version.varValue
        g_LaserData.FLCC_DecodePLD_Software(1).strMemoryDeviceManufacturersCode = FLSCTL2DLL.LaserStatus.FLCC_DecodePLD_Software(1).MemoryDeviceManufacturersCode.varValue
        g_LaserData.FLCC_DecodePLD_Software(1).strMemoryDeviceID = FLSCTL2DLL.LaserStatus.FLCC_DecodePLD_Software(1).MemoryDeviceID.varValue
        g_LaserData.FLCC_DecodePLD_Software(1).strVersion = FLSCTL2DLL.LaserStatus.FLCC_DecodePLD_Software(1).Version.varValue
        g_LaserData.FLCC_FlashMemory(1).strMemoryDeviceManufacturersCode = FLSCTL2DLL.LaserStatus.FLCC_FlashMemory(1).MemoryDeviceManufacturersCode.varValue
        g_LaserData.FLCC_FlashMemory(1).strMemoryDeviceID = FLSCTL2DLL.LaserStatus.FLCC_FlashMemory(1).MemoryDeviceID.varValue

        ' FLCM hardware revision and PIC software details are copied for each slot from 1 to 6.
        For Index = 1 To 6
            g_LaserData.FLCM_Hardware_Rev(Index) = FLSCTL2DLL.LaserStatus.FLCM_Hardware_Rev(Index).varValue
            g_LaserData.FLCM_PIC_Software(Index).strMemoryDeviceManufacturersCode = FLSCTL2DLL.LaserStatus.FLCM_PIC_Software(Index).MemoryDeviceManufacturersCode.varValue
            g_LaserData.FLCM_PIC_Software(Index).strMemoryDeviceID = FLSCTL2DLL.LaserStatus.FLCM_PIC_Software(Index).MemoryDeviceID.varValue
            g_LaserData.FLCM_PIC_Software(Index).strVersion = FLSCTL2DLL.LaserStatus.FLCM_PIC_Software(Index).Version.varValue
        Next

        ' Software version and serial number are copied in step, both at the same slot index from
        ' 1 to 31.
        For Index = 1 To 31
            g_LaserData.MELRADEX_SwVersion(Index) = FLSCTL2DLL.LaserStatus.MELRADEX_SwVersion(Index).varValue
            g_LaserData.MELRADEX_SerialNum(Index) = FLSCTL2DLL.LaserStatus.MELRADEX_SerialNum(Index).varValue

        Next

    End Sub


    ''' <summary>
    ''' Keeps the seven machine interface input functions and seven output functions in step with
    ''' the laser. Any changed demand sends all fourteen function codes in one zone configuration
    ''' message, so one entry cannot be changed without also sending the current demands of all the
    ''' others.
    ''' </summary>
    Private Sub UpdateMachineInterfaceInformation()

        Dim Index As Byte
        ' Holds 14 bytes at indices 0 to 13. Inputs 1 to 7 go to bytes 0 to 6, and outputs 1 to 7
        ' go to bytes 7 to 13. The array is built from demand values before any comparison, so
        ' every send below carries the whole requested layout.
        Dim bytMachineFunctions(13) As Byte

        For Index = 0 To 6
            bytMachineFunctions(Index) = g_LaserData.intMachineInterfaceInputFunctions(Index + 1).varDemand
        Next

        For Index = 7 To 13
            ' Index - 7 + 1 maps byte 7 to output 1 and byte 13 to output 7.
            bytMachineFunctions(Index) = g_LaserData.intMachineInterfaceOutputFunctions(Index - 7 + 1).varDemand
        Next

        For Index = 1 To 7

            ' A demand that differs from actual is an edit that has not yet been sent to the
            ' laser.
            If g_LaserData.intMachineInterfaceInputFunctions(Index).varActual <> g_LaserData.intMachineInterfaceInputFunctions(Index).varDemand Then

                ' Each differing entry sends its own copy of the full array, so with two inputs
                ' changed in one pass the same 14 bytes go out twice.
                FLSCTL2DLL.LaserMsgs.SetZoneConfiguration(LaserControlZones.Configure, 1, bytMachineFunctions)
                g_LaserData.intMachineInterfaceInputFunctions(Index).varActual = g_LaserData.intMachineInterfaceInputFunctions(Index).varDemand
                ' Setting the delay before the check below stops this pass, and later passes until
                ' intUpdateDelay is 0 again, from copying the laser's older reported value over
                ' the new demand.
                g_LaserData.intMachineInterfaceInputFunctions(Index).intUpdateDelay = 10
            End If

            ' With no delay pending, the laser's reported value is written to both actual and
            ' demand, so the pair compares equal on the next pass and nothing is sent.
            If (g_LaserData.intMachineInterfaceInputFunctions(Index).intUpdateDelay = 0) Then
                g_LaserData.intMachineInterfaceInputFunctions(Index).varActual = FLSCTL2DLL.LaserStatus.MachineInterfaceInputFunctions(Index).varValue
                g_LaserData.intMachineInterfaceInputFunctions(Index).varDemand = g_LaserData.intMachineInterfaceInputFunctions(Index).varActual
            End If
        Next

        For Index = 1 To 7

            ' Outputs use the same compare, send, delay and read-back steps as inputs, and send
            ' the same 14-byte array.
            If g_LaserData.intMachineInterfaceOutputFunctions(Index).varActual <> g_LaserData.intMachineInterfaceOutputFunctions(Index).varDemand Then

                FLSCTL2DLL.LaserMsgs.SetZoneConfiguration(LaserControlZones.Configure, 1, bytMachineFunctions)
                g_LaserData.intMachineInterfaceOutputFunctions(Index).varActual = g_LaserData.intMachineInterfaceOutputFunctions(Index).varDemand
                g_LaserData.intMachineInterfaceOutputFunctions(Index).intUpdateDelay = 10
            End If

            If (g_LaserData.intMachineInterfaceOutputFunctions(Index).intUpdateDelay = 0) Then
                g_LaserData.intMachineInterfaceOutputFunctions(Index).varActual = FLSCTL2DLL.LaserStatus.MachineInterfaceOutputFunctions(Index).varValue
                g_LaserData.intMachineInterfaceOutputFunctions(Index).varDemand = g_LaserData.intMachineInterfaceOutputFunctions(Index).varActual
            End If
        Next

        ' Raw input and output states are copied as reported, with no demand side.
        g_LaserData.bytMachineInterfaceInputs = FLSCTL2DLL.LaserStatus.MachineInterfaceInputs.varValue
        g_LaserData.bytMachineInterfaceOutputs = FLSCTL2DLL.LaserStatus.MachineInterfaceOutputs.varValue

        ' The reported level is divided by 10 before it is stored, so a raw 125 is stored as 12.5.
        g_LaserData.sinEPCLevel = FLSCTL2DLL.LaserStatus.EPCLevel.varValue / 10


    End Sub

    ''' <summary>
    ''' Reconciles the 50 process cycles. The name is checked first, then the step count, then each
    ''' step's fields. A mismatch in any of them leads to ChangeEntireProcessCycle, and because the
    ''' branches exclude one another and the step loop exits on the first mismatch, each cycle is
    ''' sent at most once per pass.
    ''' </summary>
    Private Sub UpdateProcessCycleInformation()
        Dim Index As Byte
        Dim shtStepIndex As Short

        ' Status-only fields (usage count, InUse actual and last update time) are copied straight
        ' from LaserStatus for every cycle.
        For Index = 1 To 50
            g_LaserData.intUsedProcessCycles(Index) = FLSCTL2DLL.LaserStatus.UsedProcessCycles(Index).varValue
            g_LaserData.clsProcessCycleData(Index).InUse.varActual = FLSCTL2DLL.LaserStatus.ProcessCycle(Index).InUse.varValue
            g_LaserData.clsProcessCycleData(Index).datLastUpdated = FLSCTL2DLL.LaserStatus.ProcessCycle(Index).LastUpdated
        Next

        g_LaserData.intNumberOfFreeProcessCycleSteps = FLSCTL2DLL.LaserStatus.NumberOfFreeProcessCycleSteps.varValue

        For Index = 1 To 50

            ' A name demand that was never set is Nothing. Replacing it with an empty string lets
            ' the ToString call below run without a null reference.
            If g_LaserData.clsProcessCycleData(Index).CycleName.varDemand Is Nothing Then
                g_LaserData.clsProcessCycleData(Index).CycleName.varDemand = ""
            End If


            ' Names are compared as strings. On a change, ChangeEntireProcessCycle sets the step
            ' actuals, and the next lines set the name and step count actuals, so the pair matches
            ' on the next pass.
            If g_LaserData.clsProcessCycleData(Index).CycleName.varActual.ToString <> g_LaserData.clsProcessCycleData(Index).CycleName.varDemand.ToString Then
                ChangeEntireProcessCycle(Index)
                g_LaserData.clsProcessCycleData(Index).CycleName.varActual = g_LaserData.clsProcessCycleData(Index).CycleName.varDemand.ToString
                g_LaserData.clsProcessCycleData(Index).NumberOfSteps.varActual = g_LaserData.clsProcessCycleData(Index).NumberOfSteps.varDemand
                g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 10
            Else
                ' The name is refreshed from the laser only in this branch, when the names already
                ' match and no delay is pending.
                If (g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 0) Then
                    g_LaserData.clsProcessCycleData(Index).CycleName.varActual = FLSCTL2DLL.LaserStatus.ProcessCycle(Index).CycleName.varValue.ToString
                    g_LaserData.clsProcessCycleData(Index).CycleName.varDemand = g_LaserData.clsProcessCycleData(Index).CycleName.varActual.ToString
                End If

                ' The step count is checked only when the name matched. ChangeEntireProcessCycle
                ' sizes its data from the demanded count, so the new count is what gets sent.
                If g_LaserData.clsProcessCycleData(Index).NumberOfSteps.varActual <> g_LaserData.clsProcessCycleData(Index).NumberOfSteps.varDemand Then
                    ChangeEntireProcessCycle(Index)
                    g_LaserData.clsProcessCycleData(Index).NumberOfSteps.varActual = g_LaserData.clsProcessCycleData(Index).NumberOfSteps.varDemand
                    g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 10
                Else
                    If (g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 0) Then
                        g_LaserData.clsProcessCycleData(Index).NumberOfSteps.varActual = FLSCTL2DLL.LaserStatus.ProcessCycle(Index).NumberOfSteps.varValue
                        g_LaserData.clsProcessCycleData(Index).NumberOfSteps.varDemand = g_LaserData.clsProcessCycleData(Index).NumberOfSteps.varActual
                    End If

                    ' At this point the actual step count equals the demand count, either left so
                    ' by the branch above or refreshed from the laser. Each step's fields are
                    ' compared in order: parameter set, output mode, auto step, output data.
                    For shtStepIndex = 1 To g_LaserData.clsProcessCycleData(Index).NumberOfSteps.varActual
                        If g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).ParameterSetNumber.varActual <> g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).ParameterSetNumber.varDemand Then
                            ' ChangeEntireProcessCycle resends every step and sets every step's
                            ' actuals to their demands, so the rest of the loop is skipped with
                            ' Exit For.
                            ChangeEntireProcessCycle(Index)
                            g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 10
                            Exit For
                        Else
                            ' Per-step refresh from the laser runs only when no delay is pending,
                            ' one field at a time, and only for steps reached before any mismatch.
                            If (g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 0) Then
                                g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).ParameterSetNumber.varActual = FLSCTL2DLL.LaserStatus.ProcessCycle(Index).ProcessCycleStep(shtStepIndex).ParameterSetNumber.varValue
                                g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).ParameterSetNumber.varDemand = g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).ParameterSetNumber.varActual
                            End If

                            ' Output mode, auto step and output data are checked only when the
                            ' parameter set number matched, because they sit inside its Else
                            ' branch. A mismatch in any of them resends the cycle and leaves the
                            ' loop in the same way.
                            If g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).OutputMode.varActual <> g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).OutputMode.varDemand Then
                                ChangeEntireProcessCycle(Index)
                                g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 10
                                Exit For
                            Else
                                If (g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 0) Then
                                    g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).OutputMode.varActual = FLSCTL2DLL.LaserStatus.ProcessCycle(Index).ProcessCycleStep(shtStepIndex).OutputMode.varValue
                                    g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).OutputMode.varDemand = g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).OutputMode.varActual
                                End If
                            End If

                            If g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).AutoStep.varActual <> g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).AutoStep.varDemand Then
                                ChangeEntireProcessCycle(Index)
                                g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 10
                                Exit For
                            Else
                                If (g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 0) Then
                                    g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).AutoStep.varActual = FLSCTL2DLL.LaserStatus.ProcessCycle(Index).ProcessCycleStep(shtStepIndex).AutoStep.varValue
                                    g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).AutoStep.varDemand = g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).AutoStep.varActual
                                End If
                            End If

                            ' Output data becomes the third value of this step's triple in the
                            ' array that ChangeEntireProcessCycle sends.
                            If g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).OutputData.varActual <> g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).OutputData.varDemand Then
                                ChangeEntireProcessCycle(Index)
                                g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 10
                                Exit For
                            Else
                                If (g_LaserData.clsProcessCycleData(Index).intUpdateDelay = 0) Then
                                    g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).OutputData.varActual = FLSCTL2DLL.LaserStatus.ProcessCycle(Index).ProcessCycleStep(shtStepIndex).OutputData.varValue
                                    g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).OutputData.varDemand = g_LaserData.clsProcessCycleData(Index).clsProcessCycleStep(shtStepIndex).OutputData.varActual
                                End If
                            End If

                        End If

                    Next

                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Sends one whole process cycle to the laser, built only from demand values, and sets each
    ''' step's parameter set, output mode, auto step and output data actuals to their demands. It
    ''' leaves the name and step count actuals alone; the callers above set those when they differ.
    ''' </summary>
    Private Sub ChangeEntireProcessCycle(ByRef bytCycleNumber As Byte)
        Dim ShtStepIndex As Short
        Dim bytOutputMode As Byte
        ' Three Shorts per step give indices 0 to 3n-1 for n demanded steps, so 4 steps give 12
        ' elements. A demand of 0 steps gives an upper bound of -1, which in Visual Basic makes an
        ' empty array, and the loop below then does not run.
        Dim shtSendData(0 To (g_LaserData.clsProcessCycleData(bytCycleNumber).NumberOfSteps.varDemand * 3) - 1) As Short


        For ShtStepIndex = 1 To g_LaserData.clsProcessCycleData(bytCycleNumber).NumberOfSteps.varDemand
            ' Step k writes to indices 3(k-1), 3(k-1)+1 and 3(k-1)+2, so step 2 uses 3, 4 and 5.
            ' The first of the three is the parameter set number.
            shtSendData((ShtStepIndex - 1) * 3) = g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).ParameterSetNumber.varDemand
            g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).ParameterSetNumber.varActual = g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).ParameterSetNumber.varDemand

            ' The second value is a bit field. Bit value 1 is set when the demanded output mode is
            ' ProcessCycleMode.SetAllData, and bit value 2 when auto step is
            ' FeatureStatus.Disable. Both together give 3, SetAllData alone gives 1, and neither
            ' gives 0. The field is reset for each step so that bits do not carry over.
            bytOutputMode = 0
            If g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).OutputMode.varDemand = ProcessCycleMode.SetAllData Then
                bytOutputMode = CByte(bytOutputMode Or 1)
            End If
            If g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).AutoStep.varDemand = FeatureStatus.Disable Then
                bytOutputMode = CByte(bytOutputMode Or 2)
            End If
            shtSendData(1 + ((ShtStepIndex - 1) * 3)) = bytOutputMode

            ' Actuals are set to demand as well as sent, so UpdateProcessCycleInformation finds no
            ' mismatch on its next pass.
            g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).OutputMode.varActual = g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).OutputMode.varDemand
            g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).AutoStep.varActual = g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).AutoStep.varDemand

            shtSendData(2 + ((ShtStepIndex - 1) * 3)) = g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).OutputData.varDemand
            g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).OutputData.varActual = g_LaserData.clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(ShtStepIndex).OutputData.varDemand
        Next
        ' One call sends the cycle number, the demanded name and the packed step array together.
        FLSCTL2DLL.LaserMsgs.SetProcessCycle(bytCycleNumber, g_LaserData.clsProcessCycleData(bytCycleNumber).CycleName.varDemand, shtSendData)

    End Sub

    ''' <summary>
    ''' Reconciles the library shapes at indices 0 to 59, and copies the 50 association entries at
    ''' indices 1 to 50. Unlike process cycles, every field of a shape is compared in the same pass,
    ''' boolUpdate gathers any mismatch, and ChangeEntireLibraryShape is called at most once per
    ''' shape after all of its fields are checked.
    ''' </summary>
    Private Sub UpdateLibraryShapeInformation()
        Dim Index As Byte
        Dim intLibraryIndex As Short
        ' Set by any mismatch within one shape and cleared after that shape, so a change in one
        ' shape does not cause another shape to be resent.
        Dim boolUpdate As Boolean = False

        For Index = 1 To 50
            g_LaserData.intLibraryShapeAssociation(Index) = FLSCTL2DLL.LaserStatus.LibraryShapeAssociation(Index).varValue
        Next

        ' Shapes are indexed from 0, while the association entries above start at 1.
        For Index = 0 To 59

            'Copy data from the library shape object into the laser control object for all library shapes.
            g_LaserData.UsedLibraryShapes(Index) = FLSCTL2DLL.LaserStatus.UsedLibraryShapes(Index).varValue

            g_LaserData.clsLibraryShape(Index).InUse.varActual = FLSCTL2DLL.LaserStatus.LibraryShape(Index).InUse.varValue
            g_LaserData.clsLibraryShape(Index).datLastUpdated = FLSCTL2DLL.LaserStatus.LibraryShape(Index).LastUpdated
        Next

        g_LaserData.intNumberOfFreeLibraryShapeSegments = FLSCTL2DLL.LaserStatus.NumberOfFreeLibraryShapeSegments.varValue

        For Index = 0 To 59

            'Check to see if the library shape name has been changed.
            If g_LaserData.clsLibraryShape(Index).ShapeName.varActual <> g_LaserData.clsLibraryShape(Index).ShapeName.varDemand Then
                ' The name and segment count actuals are set to demand at once, as in the other
                ' methods.
                boolUpdate = True
                g_LaserData.clsLibraryShape(Index).ShapeName.varActual = g_LaserData.clsLibraryShape(Index).ShapeName.varDemand
                g_LaserData.clsLibraryShape(Index).intUpdateDelay = 10
            End If
            ' The read-back comes after the mismatch check, so a mismatch that has just set the
            ' delay to 10 stops the laser's older value from replacing the new demand in the same
            ' pass.
            If (g_LaserData.clsLibraryShape(Index).intUpdateDelay = 0) Then
                g_LaserData.clsLibraryShape(Index).ShapeName.varActual = FLSCTL2DLL.LaserStatus.LibraryShape(Index).ShapeName.varValue
                g_LaserData.clsLibraryShape(Index).ShapeName.varDemand = g_LaserData.clsLibraryShape(Index).ShapeName.varActual
            End If

            'Check to see if the number of segments in the shape have been changed.
            If g_LaserData.clsLibraryShape(Index).NumberOfSegments.varActual <> g_LaserData.clsLibraryShape(Index).NumberOfSegments.varDemand Then
                boolUpdate = True
                g_LaserData.clsLibraryShape(Index).NumberOfSegments.varActual = g_LaserData.clsLibraryShape(Index).NumberOfSegments.varDemand
                g_LaserData.clsLibraryShape(Index).intUpdateDelay = 10
            End If
            If (g_LaserData.clsLibraryShape(Index).intUpdateDelay = 0) Then
                g_LaserData.clsLibraryShape(Index).NumberOfSegments.varActual = FLSCTL2DLL.LaserStatus.LibraryShape(Index).NumberOfSegments.varValue
                g_LaserData.clsLibraryShape(Index).NumberOfSegments.varDemand = g_LaserData.clsLibraryShape(Index).NumberOfSegments.varActual
            End If
            ' The segment loop runs to the actual segment count, which by now equals the demand
            ' count. Segments added to a grown shape are therefore compared as well.
            For intLibraryIndex = 1 To g_LaserData.clsLibraryShape(Index).NumberOfSegments.varActual
                'Library shape data needs to be "formed" because of the fact that several pieces of data need to be
                'sent all at once.  The information has to be put together so that a command can be sent to the laser.

                If g_LaserData.clsLibraryShape(Index).clsPulseShapeSegment(intLibraryIndex).SegmentEndPoint.varActual <> g_LaserData.clsLibraryShape(Index).clsPulseShapeSegment(intLibraryIndex).SegmentEndPoint.varDemand Then
                    ' Only the flag and the delay change here; the segment's actual value stays as
                    ' it was, unlike the name and count above.
                    boolUpdate = True
                    g_LaserData.clsLibraryShape(Index).intUpdateDelay = 10

                End If
                ' Segment read-back depends on the delay shared by the whole shape, so a change in
                ' any one field of the shape holds off refreshing all of its segments.
                If (g_LaserData.clsLibraryShape(Index).intUpdateDelay = 0) Then
                    g_LaserData.clsLibraryShape(Index).clsPulseShapeSegment(intLibraryIndex).SegmentEndPoint.varActual = FLSCTL2DLL.LaserStatus.LibraryShape(Index).PulseShapeSegment(intLibraryIndex).SegmentEndPoint.varValue
                    g_LaserData.clsLibraryShape(Index).clsPulseShapeSegment(intLibraryIndex).SegmentEndPoint.varDemand = g_LaserData.clsLibraryShape(Index).clsPulseShapeSegment(intLibraryIndex).SegmentEndPoint.varActual
                End If

                If g_LaserData.clsLibraryShape(Index).clsPulseShapeSegment(intLibraryIndex).SegmentDuration.varActual <> g_LaserData.clsLibraryShape(Index).clsPulseShapeSegment(intLibraryIndex).SegmentDuration.varDemand Then
                    boolUpdate = True
                    g_LaserData.clsLibraryShape(Index).intUpdateDelay = 10
                End If
                If (g_LaserData.clsLibraryShape(Index).intUpdateDelay = 0) Then
                    g_LaserData.clsLibraryShape(Index).clsPulseShapeSegment(intLibraryIndex).SegmentDuration.varActual = FLSCTL2DLL.LaserStatus.LibraryShape(Index).PulseShapeSegment(intLibraryIndex).SegmentDuration.varValue
                    g_LaserData.clsLibraryShape(Index).clsPulseShapeSegment(intLibraryIndex).SegmentDuration.varDemand = g_LaserData.clsLibraryShape(Index).clsPulseShapeSegment(intLibraryIndex).SegmentDuration.varActual
                End If
            Next

            ' One resend per shape covers every mismatch found in it during this pass.
            If boolUpdate = True Then
                ChangeEntireLibraryShape(Index)
            End If
            boolUpdate = False
        Next

    End Sub

#End Region

End Class
