' Turns one reply packet from the laser into updates of a StatusRecords object and a three-byte
' result for the caller. The single function takes the command code from byte 1 and picks the
' Select Case branch for it. That branch checks the command's own status byte, whose position
' differs per command, and copies the payload into timestamped records only when that status is
' zero. It then removes the matching entry from modMessageStack. A static software version number
' carries over from version replies (0x23) to parameter-set replies (0x5B), so the version should
' be decoded first; any exception during decoding is caught and reported as result 13 with extra
' byte 0xFE.
Imports FLCONST2.LaserConstants

Partial Module modDecodeReceiveData
    ''' <summary>
    ''' Decodes a response packet received from the laser, stores the returned values in the status records
    ''' and removes the matching command from the message stack.
    ''' Byte 1 of the packet holds the command code the laser is answering.
    ''' </summary>
    ''' <param name="byRxData">bytes received from the laser</param>
    ''' <param name="gLaserStatus">status records to update</param>
    ''' <returns>three bytes: result code (0 = good, 12 = receive error, 13 = laser reported error), command code, extra info</returns>
    Public Function DecodeReceivedData(ByRef byRxData() As Byte, ByVal gLaserStatus As StatusRecords) As Byte()
        ' Static, so it keeps its value between calls for the life of the process. It is set only
        ' when a version reply for DSP software arrives (command 0x23, group 2, item 2). The
        ' parameter-set reply (0x5B) reads it to decide whether current demands are divided by
        ' ten. Until a version reply has been decoded it stays 0, which sends style 0x81 lasers
        ' down the unscaled path.
        Static lVersionSoftware As Long
        ' The three-byte result handed back to the caller: index 0 is the result code, index 1 the
        ' command code written as its decimal value, and index 2 the laser's status byte or other
        ' extra information.
        Dim byDataFromLaser() As Byte
        ' Scratch variables shared by many branches. RxOrInter holds a flag byte and Idx the
        ' result of masking one bit out of it. iIdx and I2 are loop counters, and I2 also carries
        ' the signed calibration intercepts in the identity block.
        Dim iIdx, I2, Idx, RxOrInter As Integer
        ' iLastByte holds the segment or step count computed for shape and process-cycle replies,
        ' iShapeNum walks the shape name and segments, and RxIdx walks the payload bytes of a
        ' memory read.
        Dim iShapeNum, iLastByte, RxIdx As Short
        Dim s As String

        ' Gives the result indices 0 to 2 before the Try, so the Catch block can write all three
        ' entries whatever point decoding had reached.
        ReDim byDataFromLaser(2)

        Try
            ' With debugEnabled set, the raw packet is written to the console before any decoding,
            ' so the exact bytes behind a later result can be checked; this block only reads the
            ' packet.
            If debugEnabled Then
                Dim ts As String = ""
                For ii As Integer = 0 To byRxData.Length - 1
                    ' Each byte becomes two upper-case hex digits followed by a comma, so a packet
                    ' 01 A4 00 prints as "Rx [0x01,0xA4,0x00,]" with a trailing comma.
                    ts &= String.Format("0x{0:X2},", byRxData(ii))
                Next
                Console.WriteLine("Rx [" & ts & "]")
                Console.WriteLine(Environment.NewLine)
            End If

            ' Starting all three bytes at zero means that a reply whose branch finds no error, or
            ' whose command code matches no Case at all, returns 0,0,0, which the caller reads as
            ' success.
            byDataFromLaser(0) = 0 'set response to good
            byDataFromLaser(1) = 0 'already saved in parameters and then refreshed text boxes
            byDataFromLaser(2) = 0 'extra info
            ' A Byte is enough because it only indexes the 16 name bytes, positions 4 to 19, in
            ' the parameter-set and process-cycle replies.
            Dim iNameByte As Byte

            ' A usable packet needs at least byte 0 and the command code in byte 1. Anything
            ' shorter returns result 12 with command 0, and no stack entry is removed because no
            ' command can be identified.
            If byRxData.Length < 2 Then
                'recieve error code 12 = 0x0C 
                byDataFromLaser(0) = 12
                byDataFromLaser(1) = 0
                byDataFromLaser(2) = 0
                Return byDataFromLaser
            End If
            ' The 0xFF test reads byte 2, so two-byte packets skip it and go straight to the
            ' command dispatch, where most branches then read past the end and end in the Catch.
            If byRxData.Length > 2 Then
                ' A value of 255 in byte 2 is treated as a receive error for every command except
                ' reset system (0x05), which has no return data. The command code and the 255 are
                ' echoed in result bytes 1 and 2. No RemoveMessageFromStack call is made on this
                ' path, so the pending entry for that command is left in the stack.
                If byRxData(2) = 255 And byRxData(1) <> &H5 Then
                    'if 3rd byte is FF return error 0C (high power sensor installed in place of normal sensor)
                    'FFchar1\char2
                    byDataFromLaser(0) = 12
                    byDataFromLaser(1) = byRxData(1)
                    byDataFromLaser(2) = byRxData(2)
                    Return byDataFromLaser
                End If
            End If

            ' Every branch below follows one pattern: test the command's status byte, store
            ' payload only when it is zero, otherwise set the result to 13 with the command code
            ' in decimal and the status byte, and finally remove the matching stack entry. The
            ' status is byte 2 for simple set commands and byte 3, 4 or 5 for commands that echo
            ' zone, unit or parameter numbers first. Codes with no Case fall through with the
            ' result still 0,0,0 and nothing removed.
            Select Case byRxData(1)
                ' Simple acknowledgements like this one carry only a status byte at index 2. A
                ' non-zero status is passed back as extra info in result byte 2. The stack entry
                ' is removed whether or not the laser reported an error, so a failed command is
                ' not retried from here.
                Case &H0 'set laser off B00 L -- 0x00:h
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 0
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetLaserOff") '3/28/151.0.57
                Case &H1 'set laser standby B01 L -- 0x01:h
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 1
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetLaserStandby")
                Case &H2 'set laser on B02 L -- 0x02:h 
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 2
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetLaserOn") '3/28/151.0.57
                Case &H4 'Control Process Cycle B04 L -- 0x04:h
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        ' Result byte 1 always carries the command code in decimal rather than
                        ' hex, so 0x04 gives 4 here, 0x1A later gives 26 and 0x5B gives 91.
                        byDataFromLaser(1) = 4
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ControlProcessCycle") '3/28/151.0.57
                ' Reset system has no status byte to test, so the branch only clears its stack
                ' entry. It is also the one code that the 0xFF receive-error check above lets
                ' through, so a reset reply is accepted even when byte 2 is 255.
                Case &H5 'Reset system B05LL
                    'no return data for this commmand and no command can be sent to laser  
                    modMessageStack.RemoveMessageFromStack("ResetSystem") '2/26/161.0.190
                Case &H6 'Recover from safe mode B06
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 6
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("RecoverFromSafeMode") '2/26/161.0.190
                Case &H7 'sets value of fan speed B07 L C
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 7
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("TestFanSpeed") '3/28/151.0.57
                ' Here the status sits at index 4, behind two echoed bytes at 2 and 3. A packet
                ' shorter than five bytes therefore raises an index error, which the outer Catch
                ' reports as 13 with 0xFE, and the stack entry is not removed.
                Case &H8 'sets value of solenoid state B08 C C L -- 0x08:c:c:h 
                    'response to this message is sent immediately after a SET
                    '81char1\char2
                    '82char1\char2
                    If byRxData(4) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 8
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetSolenoidState") '3/28/151.0.57
                Case &H9 ' read solenoid state B09 C CCCC -- 0x09:AnsChar:c:c:c:c  
                    ' Status is byte 4; byte 2 says what was read and byte 3 names the solenoid.
                    ' When byte 2 is 1 the state is the single byte 5. Otherwise bytes 5 and 6
                    ' form a 16-bit set point with byte 5 as the high byte, so 0x01,0x2C gives 256
                    ' + 44 = 300.
                    If byRxData(4) = 0 Then
                        If byRxData(2) = 1 Then
                            ' SolenoidSelected, SolenoidState and SolenoidSetPoint are single
                            ' records, so the last reply for any solenoid overwrites them; byte 3
                            ' tells the reader which solenoid the values belong to.
                            gLaserStatus.SolenoidSelected.varValue = byRxData(3)
                            gLaserStatus.SolenoidState.varValue = byRxData(5)
                            gLaserStatus.SolenoidState.datTimeStamp = Now
                        Else
                            gLaserStatus.SolenoidSelected.varValue = byRxData(3)
                            gLaserStatus.SolenoidSetPoint.varValue = byRxData(5) * 256
                            gLaserStatus.SolenoidSetPoint.varValue += byRxData(6)
                            gLaserStatus.SolenoidSetPoint.datTimeStamp = Now
                        End If
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 9
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadSolenoidState") '3/28/151.0.57
                Case &HA 'system digital output control
                    ' Digital output control keeps its status in byte 3, one position later than
                    ' the neighbouring simple set commands, and stores nothing on success.
                    If byRxData(3) = 0 Then
                        'don't do anything for now 
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 10
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetSystemControl") '3/28/151.0.57
                Case &H10 'sets the value of the pointing diode state
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 16
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetPointingDiodeState")
                Case &H11 'reads the value of the pointing diode state
                    ' On a non-zero status the record is not touched, so a failed read leaves the
                    ' previous value and its old timestamp in place; this holds for every read
                    ' branch that tests status before storing.
                    If byRxData(2) = 0 Then
                        gLaserStatus.PointingDiodeOn.varValue = byRxData(3)
                        gLaserStatus.PointingDiodeOn.datTimeStamp = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 17
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadPointingDiodeState") '3/28/151.0.57
                Case &H12 'sets the value of the pointing diode brightness
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 18
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetPointingDiodeBrightness")
                Case &H13 'reads the pointing diode brightness (current as % of the maximum possible current)
                    If byRxData(2) = 0 Then
                        ' The brightness byte is stored as received, 0 to 255, with no scaling or
                        ' range check.
                        gLaserStatus.PointingDiodeBrightness.varValue = byRxData(3)
                        gLaserStatus.PointingDiodeBrightness.datTimeStamp = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 19
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadPointingDiodeBrightness")
                Case &H14 'sets the state of the shutter (enabled or disabled)
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 20
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetShutterOpenState") '3/28/151.0.57
                Case &H15
                    ' Bytes 3 and 4 form a 16-bit state word with byte 3 as the high byte, so
                    ' 0x00,0x03 gives 3 and 0x01,0x00 gives 256. The bits are kept packed in
                    ' ShutterOpenState rather than split into separate flags.
                    If byRxData(2) = 0 Then
                        gLaserStatus.ShutterOpenState.varValue = byRxData(3) * 256
                        gLaserStatus.ShutterOpenState.varValue += byRxData(4)
                        gLaserStatus.ShutterOpenState.datTimeStamp = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 21
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadShutterOpenState") '3/28/151.0.57

                Case &H16
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 22
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetShutterRemoteState")
                Case &H17
                    ' Same word layout as the open-state reply: byte 3 times 256 plus byte 4.
                    If byRxData(2) = 0 Then
                        gLaserStatus.ShutterRemoteState.varValue = byRxData(3) * 256
                        gLaserStatus.ShutterRemoteState.varValue += byRxData(4)
                        gLaserStatus.ShutterRemoteState.datTimeStamp = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 23
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadShutterRemoteState") '3/28/151.0.57

                Case &H18
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 24
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetShutterCount")
                Case &H19
                    Dim m, n As Integer
                    m = byRxData(2)
                    n = byRxData(3)
                    ' The status is byte 4, after two echoed bytes, and the stack key carries the
                    ' fixed suffix ",1,1" whatever bytes 2 and 3 contain.
                    If byRxData(4) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 25
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetPowerMonitorGain,1,1")
                Case &H1A ' read monitor gain/ monitor offset and Temp Gain/Setpoint   '
                    'normal Mon Gain data type 12 0xC U INT16 1 / 999 Percentage value
                    '70% gain would be returned as 700 (decimal)
                    'normal Mon Offset data type 13 0xD U INT16 0 / 999 Percentage value
                    '28.4% output would be returned as 284 (decimal)
                    '    Normal Temperature Gain data type 14 0xE U INT16 1 / 11247
                    '                          Gain value – see text for range
                    'Normal Temperature Setpoint data type 15    INT16           -9999 /
                    'temperature value – see text for range
                    Dim m, n As Integer
                    m = byRxData(2)
                    n = byRxData(3)
                    If byRxData(4) = 0 Then
                        ' Byte 3 selects which pair came back: 1 gives power monitor gain and
                        ' offset, 2 gives temperature compensation gain and set point. Each value
                        ' is a 16-bit word from bytes 5-6 and 7-8, high byte first. A gain of 70.0
                        ' % arrives as 0x02,0xBC, i.e. 2 * 256 + 188 = 700. Any other value in
                        ' byte 3 stores nothing but still removes the entry.
                        If n = 1 Then
                            gLaserStatus.PowerMonitorGain = byRxData(5) * 256
                            gLaserStatus.PowerMonitorGain += byRxData(6)
                            gLaserStatus.PowerMonitorOffset = byRxData(7) * 256
                            gLaserStatus.PowerMonitorOffset += byRxData(8)
                        ElseIf n = 2 Then
                            gLaserStatus.TemperatureCompensationGain = byRxData(5) * 256
                            gLaserStatus.TemperatureCompensationGain += byRxData(6)
                            gLaserStatus.TemperatureCompensationSetpoint = byRxData(7) * 256
                            gLaserStatus.TemperatureCompensationSetpoint += byRxData(8)
                        End If
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 26
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    ' Both sub-reads are cleared under the same fixed key ending ",1,1", so the
                    ' value of byte 3 does not affect which entry goes.
                    modMessageStack.RemoveMessageFromStack("ReadPowerMonitorGain,1,1")
                Case &H20
                    'M,0,0,L,
                    '    0x20 (Detailed Laser ASCII Strings Response)
                    If byRxData(4) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 32
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    ' The status for set zone configuration is byte 4. Byte 2, the echoed block
                    ' number, becomes the key suffix via Format with an empty format string, which
                    ' gives its plain decimal text: block 1 removes "SetZoneConfiguration,1".
                    modMessageStack.RemoveMessageFromStack("SetZoneConfiguration," & Format(byRxData(2), "")) '3/28/151.0.57
                Case &H21
                    ' Status is byte 4 and byte 2 selects the configuration block. Blocks 1, 3, 5
                    ' and 8 are decoded. For any other block only the connected laser number is
                    ' stored before the entry is removed.
                    If byRxData(4) = 0 Then
                        ' The connected laser number comes from byte 0 of the packet, the
                        ' addressing byte ahead of the command code, not from the payload.
                        gLaserStatus.ConnectedLaserNumber.varValue = byRxData(0)
                        gLaserStatus.ConnectedLaserNumber.datTimeStamp = Now
                        Select Case byRxData(2)
                            Case 1
                                ' The laser name is a fixed 16-byte field, bytes 5 to 20. Reading
                                ' stops at the first zero byte, so a zero-padded field yields just
                                ' the name, and trailing spaces are then trimmed.
                                s = ""
                                For iIdx = 5 To 20
                                    If (byRxData(iIdx) <> 0) Then
                                        s &= Chr(byRxData(iIdx))
                                    Else
                                        Exit For
                                    End If
                                Next

                                gLaserStatus.LaserName.varValue = s.Trim
                                gLaserStatus.LaserName.datTimeStamp = Now

                                s = ""
                                ' The serial number is the next 16-byte field, bytes 21 to 36,
                                ' read with the same stop-at-zero rule.
                                For iIdx = 21 To 36
                                    If (byRxData(iIdx) <> 0) Then
                                        s &= Chr(byRxData(iIdx))
                                    Else
                                        Exit For
                                    End If
                                Next

                                gLaserStatus.SerialNumber.varValue = s.Trim
                                gLaserStatus.SerialNumber.datTimeStamp = Now

                                s = ""
                                ' The 12 bytes 37 to 48 become hex text with no separators. Hex
                                ' drops leading zeros, so 0x0A contributes "A" and 0x1F
                                ' contributes "1F", and the length of the text varies with the
                                ' byte values.
                                For iIdx = 37 To 48
                                    s &= Format(Hex(byRxData(iIdx)), "")
                                Next

                                gLaserStatus.MACAddress.varValue = s.Trim
                                gLaserStatus.MACAddress.datTimeStamp = Now

                                ' From here on the block uses fixed offsets up to byte 82, so a
                                ' block 1 reply must be at least 83 bytes long. A shorter packet
                                ' raises an index error part way through: fields already written
                                ' keep their new values, the rest keep old ones, and the Catch
                                ' returns 13 with 0xFE.
                                gLaserStatus.LaserStyle.varValue = byRxData(49)
                                gLaserStatus.LaserStyle.datTimeStamp = Now

                                ' Maximum output power is the only four-byte field in this block,
                                ' bytes 50-53; the current limits and calibration values that
                                ' follow are two-byte fields.
                                gLaserStatus.MaxOutputPower.varValue = FourBytesToDouble(byRxData(50), byRxData(51), byRxData(52), byRxData(53))
                                gLaserStatus.MaxOutputPower.datTimeStamp = Now

                                gLaserStatus.MaxModulatorCurrent.varValue = TwoBytesToDouble(byRxData(54), byRxData(55))
                                gLaserStatus.MaxModulatorCurrent.datTimeStamp = Now

                                gLaserStatus.AbsMaxDiodeCurrent.varValue = TwoBytesToDouble(byRxData(56), byRxData(57))
                                gLaserStatus.AbsMaxDiodeCurrent.datTimeStamp = Now

                                gLaserStatus.InitialMaxDiodeCurrent.varValue = TwoBytesToDouble(byRxData(58), byRxData(59))
                                gLaserStatus.InitialMaxDiodeCurrent.datTimeStamp = Now

                                gLaserStatus.MaxDiodeCurrent.varValue = TwoBytesToDouble(byRxData(60), byRxData(61))
                                gLaserStatus.MaxDiodeCurrent.datTimeStamp = Now

                                gLaserStatus.InitialDiodeCalibrationGraphGradient.varValue = TwoBytesToDouble(byRxData(62), byRxData(63))
                                gLaserStatus.InitialDiodeCalibrationGraphGradient.datTimeStamp = Now
                                'Y intercept previously calculated as unsigned, but as temperatures can be negative
                                'it appears to need signed value
                                I2 = CInt(TwoBytesToDouble(byRxData(64), byRxData(65)))
                                ' The intercept is a signed 16-bit value, so anything above 32767
                                ' is wrapped by subtracting 65536: a raw 65436 becomes -100, while
                                ' 100 stays 100.
                                If I2 > 32767 Then
                                    I2 -= 65536
                                End If
                                gLaserStatus.InitialDiodeCalibrationGraphYAxisIntercept.varValue = I2
                                gLaserStatus.InitialDiodeCalibrationGraphYAxisIntercept.datTimeStamp = Now

                                gLaserStatus.CurrentDiodeCalibrationGraphGradient.varValue = TwoBytesToDouble(byRxData(66), byRxData(67))
                                gLaserStatus.CurrentDiodeCalibrationGraphGradient.datTimeStamp = Now
                                'Y intercept previously calculated as unsigned, but as temperatures can be negative it appears to need signed value
                                I2 = CInt(TwoBytesToDouble(byRxData(68), byRxData(69)))
                                ' Same signed conversion for the current calibration graph, so a
                                ' raw 65535 is stored as -1.
                                If I2 > 32767 Then
                                    I2 -= 65536
                                End If
                                gLaserStatus.CurrentDiodeCalibrationGraphYAxisIntercept.varValue = I2
                                gLaserStatus.CurrentDiodeCalibrationGraphYAxisIntercept.datTimeStamp = Now

                                gLaserStatus.OutputPowerHeadroom.varValue = byRxData(70)
                                gLaserStatus.OutputPowerHeadroom.datTimeStamp = Now

                                ' Byte 71 packs three fields. Bits 0-1 give the modulator count,
                                ' bit 1 on its own gives VhpConfiguration, and bits 2-7 shifted
                                ' down give the build configuration, 0 to 63. For 0x06 the count
                                ' is 6 And 3 = 2, bit 1 is set so VhpConfiguration is 1, and (6
                                ' And 252) >> 2 = 1. These values later steer the 0x27 and 0x75
                                ' decoding.
                                gLaserStatus.NumberOfModulators.varValue = CShort(byRxData(71) And 3)
                                gLaserStatus.NumberOfModulators.datTimeStamp = Now

                                gLaserStatus.VhpConfiguration.varValue = If((byRxData(71) And 2) = 0, 0, 1)
                                gLaserStatus.VhpConfiguration.datTimeStamp = Now

                                gLaserStatus.BuildConfiguration.varValue = CShort((byRxData(71) And 252) >> 2)
                                gLaserStatus.BuildConfiguration.datTimeStamp = Now

                                'hardware configuration flags
                                RxOrInter = byRxData(72)
                                ' Byte 72 holds one hardware flag per bit: bit 0 water cooled, 1
                                ' fibre pierce, 2 pointing diode, 3 fan, 4 solenoid, 5 shutters, 6
                                ' external modulator. Each test masks one bit and compares it with
                                ' that bit's value. For example 0x2C (44 = 32 + 8 + 4) sets
                                ' shutters, fan and pointing diode and clears the rest.
                                Idx = RxOrInter And 1
                                If Idx = 1 Then gLaserStatus.WaterCooled.varValue = OnOffStates.True_On Else gLaserStatus.WaterCooled.varValue = OnOffStates.False_Off
                                gLaserStatus.WaterCooled.datTimeStamp = Now

                                Idx = RxOrInter And 2
                                If Idx = 2 Then gLaserStatus.FibrePierceEnabled.varValue = OnOffStates.True_On Else gLaserStatus.FibrePierceEnabled.varValue = OnOffStates.False_Off
                                gLaserStatus.FibrePierceEnabled.datTimeStamp = Now

                                Idx = RxOrInter And 4
                                If Idx = 4 Then gLaserStatus.PointingDiodeFitted.varValue = OnOffStates.True_On Else gLaserStatus.PointingDiodeFitted.varValue = OnOffStates.False_Off
                                gLaserStatus.PointingDiodeFitted.datTimeStamp = Now

                                Idx = RxOrInter And 8
                                If Idx = 8 Then gLaserStatus.FanFitted.varValue = OnOffStates.True_On Else gLaserStatus.FanFitted.varValue = OnOffStates.False_Off
                                gLaserStatus.FanFitted.datTimeStamp = Now

                                Idx = RxOrInter And 16
                                If Idx = 16 Then gLaserStatus.SolenoidFitted.varValue = OnOffStates.True_On Else gLaserStatus.SolenoidFitted.varValue = OnOffStates.False_Off
                                gLaserStatus.SolenoidFitted.datTimeStamp = Now

                                Idx = RxOrInter And 32
                                If Idx = 32 Then gLaserStatus.ShuttersFitted.varValue = OnOffStates.True_On Else gLaserStatus.ShuttersFitted.varValue = OnOffStates.False_Off
                                gLaserStatus.ShuttersFitted.datTimeStamp = Now

                                Idx = RxOrInter And 64
                                If Idx = 64 Then gLaserStatus.ExternalModulatorFitted.varValue = OnOffStates.True_On Else gLaserStatus.ExternalModulatorFitted.varValue = OnOffStates.False_Off

                                'this previously decoded to 4 bytes, but it is a 16 bit value only
                                gLaserStatus.FibrePierceScaleFactor.varValue = TwoBytesToDouble(byRxData(73), byRxData(74))
                                gLaserStatus.FibrePierceScaleFactor.datTimeStamp = Now
                                ' Case and spare temperature alarm and warning limits occupy bytes
                                ' 75 to 82 as four two-byte fields, stored unsigned.
                                gLaserStatus.CaseTemperatureHiAlarmLimit.varValue = TwoBytesToDouble(byRxData(75), byRxData(76))
                                gLaserStatus.CaseTemperatureHiAlarmLimit.datTimeStamp = Now
                                gLaserStatus.CaseTemperatureHiWarningLimit.varValue = TwoBytesToDouble(byRxData(77), byRxData(78))
                                gLaserStatus.CaseTemperatureHiWarningLimit.datTimeStamp = Now
                                gLaserStatus.SpareTemperatureHiAlarmLimit.varValue = TwoBytesToDouble(byRxData(79), byRxData(80))
                                gLaserStatus.SpareTemperatureHiAlarmLimit.datTimeStamp = Now
                                gLaserStatus.SpareTemperatureHiWarningLimit.varValue = TwoBytesToDouble(byRxData(81), byRxData(82))
                                gLaserStatus.SpareTemperatureHiWarningLimit.datTimeStamp = Now
                                ' Output threshold in byte 83 is optional: it is read only when
                                ' the packet reaches past index 82, so the 83-byte form and longer
                                ' forms are both accepted.
                                If UBound(byRxData) > 82 Then
                                    gLaserStatus.OutputThreshold.varValue = byRxData(83)
                                    gLaserStatus.OutputThreshold.datTimeStamp = Now
                                End If ' UBound(byRxData) > 82
                            Case 3
                                ' Block 3 is per diode: byte 3 indexes the diode temperature limit
                                ' arrays, so an index outside those arrays throws and the Catch
                                ' reports 13 with 0xFE.
                                gLaserStatus.DiodeTemperatureHiAlarmLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(5), byRxData(6))
                                gLaserStatus.DiodeTemperatureHiAlarmLimit(byRxData(3)).datTimeStamp = Now
                                gLaserStatus.DiodeTemperatureHiWarningLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(7), byRxData(8))
                                gLaserStatus.DiodeTemperatureHiWarningLimit(byRxData(3)).datTimeStamp = Now

                            Case 5
                                ' Block 5 holds seven input functions in bytes 5 to 11 and seven
                                ' output functions in bytes 12 to 18, stored at array positions 1
                                ' to 7. For iIdx = 1 the input comes from byte 5 and the output
                                ' from byte 12.
                                For iIdx = 1 To 7
                                    gLaserStatus.MachineInterfaceInputFunctions(iIdx).varValue = byRxData(4 + iIdx)
                                    gLaserStatus.MachineInterfaceInputFunctions(iIdx).datTimeStamp = Now
                                Next
                                For iIdx = 1 To 7
                                    gLaserStatus.MachineInterfaceOutputFunctions(iIdx).varValue = byRxData(11 + iIdx)
                                    gLaserStatus.MachineInterfaceOutputFunctions(iIdx).datTimeStamp = Now
                                Next
                            Case 8
                                ' Block 8 is decoded only when byte 5 equals 1, and byte 3 picks
                                ' the module whose arrays are filled. Byte 7 is the bias setting.
                                ' Then come 18 two-byte limits from bytes 8-9 to 42-43, and byte
                                ' 44 is the dew point enabled status, so the packet must be at
                                ' least 45 bytes long.
                                If byRxData(5) = 1 Then
                                    gLaserStatus.RedPower_BiasSetting(byRxData(3)).varValue = byRxData(7)
                                    gLaserStatus.RedPower_BiasSetting(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm1HighAlarmLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(8), byRxData(9))
                                    gLaserStatus.RedPower_Therm1HighAlarmLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm1HighWarningLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(10), byRxData(11))
                                    gLaserStatus.RedPower_Therm1HighWarningLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm2HighAlarmLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(12), byRxData(13))
                                    gLaserStatus.RedPower_Therm2HighAlarmLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm2HighWarningLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(14), byRxData(15))
                                    gLaserStatus.RedPower_Therm2HighWarningLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm3HighAlarmLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(16), byRxData(17))
                                    gLaserStatus.RedPower_Therm3HighAlarmLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm3HighWarningLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(18), byRxData(19))
                                    gLaserStatus.RedPower_Therm3HighWarningLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm4HighAlarmLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(20), byRxData(21))
                                    gLaserStatus.RedPower_Therm4HighAlarmLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm4HighWarningLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(22), byRxData(23))
                                    gLaserStatus.RedPower_Therm4HighWarningLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm5HighAlarmLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(24), byRxData(25))
                                    gLaserStatus.RedPower_Therm5HighAlarmLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm5HighWarningLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(26), byRxData(27))
                                    gLaserStatus.RedPower_Therm5HighWarningLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm5LowAlarmLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(28), byRxData(29))
                                    gLaserStatus.RedPower_Therm5LowAlarmLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm5LowWarningLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(30), byRxData(31))
                                    gLaserStatus.RedPower_Therm5LowWarningLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm6HighAlarmLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(32), byRxData(33))
                                    gLaserStatus.RedPower_Therm6HighAlarmLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm6HighWarningLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(34), byRxData(35))
                                    gLaserStatus.RedPower_Therm6HighWarningLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm6LowAlarmLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(36), byRxData(37))
                                    gLaserStatus.RedPower_Therm6LowAlarmLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Therm6LowWarningLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(38), byRxData(39))
                                    gLaserStatus.RedPower_Therm6LowWarningLimit(byRxData(3)).datTimeStamp = Now

                                    ' The two dew point limits, bytes 40-41 and 42-43, follow the
                                    ' twelve thermistor limits and use the same two-byte form.
                                    gLaserStatus.RedPower_DewPointAlarmLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(40), byRxData(41))
                                    gLaserStatus.RedPower_DewPointAlarmLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_DewPointWarningLimit(byRxData(3)).varValue = TwoBytesToDouble(byRxData(42), byRxData(43))
                                    gLaserStatus.RedPower_DewPointWarningLimit(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_DewPointEnabledStatus(byRxData(3)).varValue = byRxData(44)
                                    gLaserStatus.RedPower_DewPointEnabledStatus(byRxData(3)).datTimeStamp = Now

                                End If
                            Case 2
                            Case 4
                        End Select

                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 33
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    ' The key suffix is the block number from byte 2, so the identity block clears
                    ' "ReadZoneConfiguration,1".
                    modMessageStack.RemoveMessageFromStack("ReadZoneConfiguration," & Format(byRxData(2), "")) '3/28/151.0.57
                Case &H23 'read version number
                    ' Version replies keep the status in byte 5, behind four header bytes: byte 2
                    ' selects the board group, byte 3 the unit index into the per-unit arrays, and
                    ' byte 4 the item. For groups 2 and 3 the text is every byte from 6 to the end
                    ' of the packet, turned into characters one by one with no terminator or
                    ' trimming.
                    If byRxData(5) = 0 Then
                        s = ""
                        Select Case byRxData(2)
                            Case 2
                                For iIdx = 6 To UBound(byRxData)
                                    s &= Chr(byRxData(iIdx))
                                Next
                                Select Case byRxData(4)
                                    Case 1
                                        ' Item 1 is a hardware revision stored directly as text.
                                        ' Items 2 to 6 go into the Version field of per-unit
                                        ' software records, whose other fields are filled by the
                                        ' 0x81 reply.
                                        gLaserStatus.FLCC_Hardware_Rev(byRxData(3)).varValue = s
                                        gLaserStatus.FLCC_Hardware_Rev(byRxData(3)).datTimeStamp = Now
                                    Case 2
                                        gLaserStatus.FLCC_DSP_Software(byRxData(3)).Version.varValue = s
                                        gLaserStatus.FLCC_DSP_Software(byRxData(3)).Version.datTimeStamp = Now
                                        ' After a DSP software version is stored, the static
                                        ' lVersionSoftware is recomputed from element 1 of the
                                        ' array, not from the element just written. The number is
                                        ' what the 0x5B branch compares against 8653.
                                        lVersionSoftware = NewConvertSoftwareVersionStringToNumeric(CStr(gLaserStatus.FLCC_DSP_Software(1).Version.varValue))
                                    Case 3
                                        gLaserStatus.FLCC_FPGA_Software(byRxData(3)).Version.varValue = s
                                        gLaserStatus.FLCC_FPGA_Software(byRxData(3)).Version.datTimeStamp = Now
                                    Case 4
                                        gLaserStatus.FLCC_InterlockPLD1_Software(byRxData(3)).Version.varValue = s
                                        gLaserStatus.FLCC_InterlockPLD1_Software(byRxData(3)).Version.datTimeStamp = Now
                                    Case 5
                                        gLaserStatus.FLCC_InterlockPLD2_Software(byRxData(3)).Version.varValue = s
                                        gLaserStatus.FLCC_InterlockPLD2_Software(byRxData(3)).Version.datTimeStamp = Now
                                    Case 6
                                        gLaserStatus.FLCC_DecodePLD_Software(byRxData(3)).Version.varValue = s
                                        gLaserStatus.FLCC_DecodePLD_Software(byRxData(3)).Version.datTimeStamp = Now
                                End Select
                            Case 3
                                For iIdx = 6 To UBound(byRxData)
                                    s &= Chr(byRxData(iIdx))
                                Next
                                Select Case byRxData(4)
                                    Case 1
                                        ' Group 3 has only two items: 1 for the hardware revision
                                        ' and 2 for the software version, both stored as text.
                                        gLaserStatus.FLCM_Hardware_Rev(byRxData(3)).varValue = s
                                        gLaserStatus.FLCM_Hardware_Rev(byRxData(3)).datTimeStamp = Now
                                    Case 2
                                        gLaserStatus.FLCM_PIC_Software(byRxData(3)).Version.varValue = s
                                        gLaserStatus.FLCM_PIC_Software(byRxData(3)).Version.datTimeStamp = Now
                                End Select
                            Case 8
                                Dim iSerialStart, iSerialEnd, iVersionStart, iVersionEnd As Integer
                                ' For item 1 the version is three numeric bytes read in reverse
                                ' order, so bytes 6, 7, 8 holding 3, 1, 2 give "2.1.3". For other
                                ' items the same three bytes are taken as characters and joined
                                ' with dots.
                                If byRxData(4) = 1 Then
                                    s = byRxData(8).ToString & "." & byRxData(7).ToString & "." & byRxData(6).ToString
                                Else
                                    iVersionStart = 6
                                    iVersionEnd = 8
                                    For iIdx = iVersionStart To iVersionEnd
                                        s &= Chr(byRxData(iIdx))
                                        If iIdx < iVersionEnd Then s &= "."
                                    Next
                                End If
                                gLaserStatus.MELRADEX_SwVersion(byRxData(3)).varValue = s
                                gLaserStatus.MELRADEX_SwVersion(byRxData(3)).datTimeStamp = Now
                                ' The serial number is bytes 9 to 16 as characters, or 9 to 18
                                ' when item 1 was read, so it is eight or ten characters long and
                                ' the packet must reach that end index.
                                iSerialStart = 9
                                iSerialEnd = 16
                                If byRxData(4) = 1 Then iSerialEnd = 18
                                s = ""
                                For iIdx = iSerialStart To iSerialEnd
                                    s &= Chr(byRxData(iIdx))
                                Next
                                gLaserStatus.MELRADEX_SerialNum(byRxData(3)).varValue = s
                                gLaserStatus.MELRADEX_SerialNum(byRxData(3)).datTimeStamp = Now
                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 35
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadVersionNumber") '3/28/151.0.57
                Case &H25
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 37
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetShutterEnabledState") '3/28/151.0.57
                Case &H26 'Read shutter enabled state
                    If byRxData(2) = 0 Then
                        ' Enabled state uses the same high-then-low 16-bit word in bytes 3 and 4
                        ' as the other shutter state reads.
                        gLaserStatus.ShutterEnabledState.varValue = byRxData(3) * 256
                        gLaserStatus.ShutterEnabledState.varValue += byRxData(4)
                        gLaserStatus.ShutterEnabledState.datTimeStamp = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 38
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadShutterEnabledState") '3/28/151.0.57
                Case &H27
                    ' Status is byte 2. The mask layout depends on LaserStyle, BuildConfiguration
                    ' and VhpConfiguration, which are stored by the 0x21 identity block, so that
                    ' block must be decoded first. Style 0x81 with build configuration 1 and
                    ' VhpConfiguration 1 reads a four-byte mask when the packet is exactly seven
                    ' bytes long, and a two-byte mask otherwise.
                    If byRxData(2) = 0 Then
                        If (gLaserStatus.LaserStyle.varValue = &H81 And gLaserStatus.BuildConfiguration.varValue = 1 And gLaserStatus.VhpConfiguration.varValue = 1) Then
                            If byRxData.Length = 7 Then
                                ' The bytes are stored in reverse, lowest first, because a
                                ' BitArray built from a byte array takes bits 0-7 from its first
                                ' element. Bytes 3 to 6 holding 0,0,0,6 become {6,0,0,0}.
                                gLaserStatus.lmConfigured = New Byte() {byRxData(6), byRxData(5), byRxData(4), byRxData(3)}
                            Else
                                gLaserStatus.lmConfigured = New Byte() {byRxData(4), byRxData(3)}
                                gLaserStatus.HPFLNumberOfModulators.varValue = byRxData(3) * 256
                                gLaserStatus.HPFLNumberOfModulators.varValue += byRxData(4)
                            End If
                        Else
                            'Tell test code only what modulators we expect 
                            'High Power no MPC 0,0,0,6
                            'High Power with MPC 0,0,0,2
                            If debugEnabled Then
                                ' With debugging on and style 0x81, bytes 3 and 4 of the received
                                ' array are replaced before use. Build configuration 0 or 1 gives
                                ' a count of 6, 2 or 3 gives 2, and other builds keep the received
                                ' bytes. Because byRxData is passed ByRef, the caller's array
                                ' holds the replaced values afterwards.
                                If gLaserStatus.LaserStyle.varValue = &H81 Then
                                    If gLaserStatus.BuildConfiguration.varValue = 0 Or gLaserStatus.BuildConfiguration.varValue = 1 Then '0,0,0,6
                                        byRxData(3) = 0
                                        byRxData(4) = 6
                                    ElseIf gLaserStatus.BuildConfiguration.varValue = 2 Or gLaserStatus.BuildConfiguration.varValue = 3 Then '0,0,0,2
                                        byRxData(3) = 0
                                        byRxData(4) = 2
                                    End If
                                End If
                            End If
                            ' In the two-byte form the mask is stored low byte first for BitArray.
                            ' The same two bytes form HPFLNumberOfModulators as byte 3 * 256 +
                            ' byte 4, so 0,6 gives 6.
                            gLaserStatus.lmConfigured = New Byte() {byRxData(4), byRxData(3)}

                            gLaserStatus.HPFLNumberOfModulators.varValue = byRxData(3) * 256
                            gLaserStatus.HPFLNumberOfModulators.varValue += byRxData(4)
                            gLaserStatus.HPFLNumberOfModulators.datTimeStamp = Now
                        End If

                        ' For styles 0x80 and above the mask is expanded into lmBitArray and its
                        ' set bits are counted into lmCount. The count starts at bit index 1, so
                        ' bit 0 of the first stored byte is not counted. A mask {6,0}, bits 1 and
                        ' 2, gives 2, and {7,0} also gives 2.
                        If gLaserStatus.LaserStyle.varValue >= &H80 Then
                            Dim bitCount As Integer = 0
                            If gLaserStatus.lmConfigured IsNot Nothing Then
                                gLaserStatus.lmBitArray = New System.Collections.BitArray(gLaserStatus.lmConfigured)
                                For bi As Integer = 1 To gLaserStatus.lmBitArray.Count - 1
                                    If gLaserStatus.lmBitArray(bi) Then
                                        bitCount += 1
                                    End If
                                Next
                                ' lmCount is replaced only here, so for styles below 0x80 it keeps
                                ' whatever value it had before.
                                gLaserStatus.lmCount = bitCount
                            End If
                        End If
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 39
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("HPFLNumberOfModulators")
                Case &H28
                    ' Trial period information is decoded only for style 0x81. For any other style
                    ' the reply is discarded without an error code and the stack entry is still
                    ' removed.
                    If (gLaserStatus.LaserStyle.varValue = &H81) Then
                        If byRxData(3) = 0 Then
                            For I2 = 4 To UBound(byRxData)
                                ' Status is byte 3. Every byte from 4 to the end goes into the
                                ' runtime array starting at index 0, so a 12-byte packet fills
                                ' entries 0 to 7 and the array must be at least as long as the
                                ' payload.
                                gLaserStatus.clsTrialPeriodInformationRuntime(I2 - 4).varValue = byRxData(I2)
                                gLaserStatus.clsTrialPeriodInformationRuntime(I2 - 4).datTimeStamp = Now
                            Next
                        Else
                            byDataFromLaser(0) = 13
                            byDataFromLaser(1) = 40
                            byDataFromLaser(2) = byRxData(3)
                        End If

                    End If
                    modMessageStack.RemoveMessageFromStack("ReadTrialPeriodInformation")
                Case &H29 'process mon conf write
                    'm,0,0,0,L,
                    If byRxData(3) = 0 Then

                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 41
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetProcessMonitoringConfig") '3/28/151.0.57

                Case &H2A ' read process mon conf
                    'm,0,0,0,CCLLLLL
                    If byRxData(3) = 0 Then
                        ' Status is byte 3. The pierce detect threshold arrives in tenths, so a
                        ' raw 125 is stored as 12.5; sample time and timeout period are stored
                        ' raw.
                        gLaserStatus.RedPower_PierceDetectThresh.varValue = TwoBytesToDouble(byRxData(4), byRxData(5)) / 10
                        gLaserStatus.RedPower_PierceSampleTime.varValue = TwoBytesToDouble(byRxData(6), byRxData(7))
                        gLaserStatus.RedPower_PierceTimeoutPeriod.varValue = TwoBytesToDouble(byRxData(8), byRxData(9))
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 42
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadProcessMonitoringConfig") '3/28/151.0.57
                Case &H2B 'General Config Commands
                    ' Status is byte 4, and only sub-type 0 in byte 2 is decoded. It gives ten
                    ' two-byte limits from bytes 6-7 to 24-25: optics 1 and 2 high alarm and
                    ' warning, pumps high alarm and warning, and ambient high and low alarm and
                    ' warning. Other sub-types store nothing.
                    If byRxData(4) = 0 Then
                        If byRxData(2) = 0 Then
                            gLaserStatus.Optics1HighAlarmLimit.varValue = TwoBytesToDouble(byRxData(6), byRxData(7))
                            gLaserStatus.Optics1HighAlarmLimit.datTimeStamp = Now
                            gLaserStatus.Optics1HighWarningLimit.varValue = TwoBytesToDouble(byRxData(8), byRxData(9))
                            gLaserStatus.Optics1HighWarningLimit.datTimeStamp = Now
                            gLaserStatus.Optics2HighAlarmLimit.varValue = TwoBytesToDouble(byRxData(10), byRxData(11))
                            gLaserStatus.Optics2HighAlarmLimit.datTimeStamp = Now
                            gLaserStatus.Optics2HighWarningLimit.varValue = TwoBytesToDouble(byRxData(12), byRxData(13))
                            gLaserStatus.Optics2HighWarningLimit.datTimeStamp = Now
                            gLaserStatus.PumpsHighAlarmLimit.varValue = TwoBytesToDouble(byRxData(14), byRxData(15))
                            gLaserStatus.PumpsHighAlarmLimit.datTimeStamp = Now
                            gLaserStatus.PumpsHighWarningLimit.varValue = TwoBytesToDouble(byRxData(16), byRxData(17))
                            gLaserStatus.PumpsHighWarningLimit.datTimeStamp = Now
                            gLaserStatus.AmbientHighAlarmLimit.varValue = TwoBytesToDouble(byRxData(18), byRxData(19))
                            gLaserStatus.AmbientHighAlarmLimit.datTimeStamp = Now
                            gLaserStatus.AmbientHighWarningLimit.varValue = TwoBytesToDouble(byRxData(20), byRxData(21))
                            gLaserStatus.AmbientHighWarningLimit.datTimeStamp = Now
                            gLaserStatus.AmbientLowAlarmLimit.varValue = TwoBytesToDouble(byRxData(22), byRxData(23))
                            gLaserStatus.AmbientLowAlarmLimit.datTimeStamp = Now
                            gLaserStatus.AmbientLowWarningLimit.varValue = TwoBytesToDouble(byRxData(24), byRxData(25))
                            gLaserStatus.AmbientLowWarningLimit.datTimeStamp = Now


                        End If
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 43
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    ' The entry removed is "ReadLaserTempConfig", while the 0x6D temperature
                    ' reading clears "ReadLaserTemp".
                    modMessageStack.RemoveMessageFromStack("ReadLaserTempConfig") '3/28/151.0.57

                ' The compliance value in byte 3 is stored before the status test, so a non-zero
                ' value is both recorded in TimelockCompliance and reported as result 13.
                Case &H3F
                    '    Returned:  0x3F:char1-3:24 hr (1 hour stamps)
                    gLaserStatus.TimelockCompliance.varValue = byRxData(3)
                    If byRxData(3) = 0 Then
                        'leave this routine
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 63
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetTrialPeriod")
                Case &H42
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 66
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetControlMode") '3/28/151.0.57
                Case &H44 'set processing mode 'm,0,Q 0x44:char1:
                    'M,Q,L, 
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 68
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetProcessingMode")
                Case &H45 'read processing mode
                    ' Processing mode is the single byte 3. The same record is also written by the
                    ' zone status replies 0x50 and 0x69, so whichever of these is decoded last
                    ' sets the value.
                    If byRxData(2) = 0 Then
                        gLaserStatus.ProcessingMode.varValue = byRxData(3)
                        gLaserStatus.ProcessingMode.datTimeStamp = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 69
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadProcessingMode") '3/28/151.0.57
                Case &H46 '70  Set Advanced Laser Mode
                    'm,0,2,Advanced Laser Mode Parameter,L,     
                    If byRxData(3) = 0 Then

                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 70
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetAdvancedLaserMode")
                Case &H47 ' 71 Read Advanced Laser Mode
                    'm,0,2,Advanced Laser Mode Parameter,AdvancedLaserModeEnabled,L,nnnn
                    If byRxData(3) = 0 Then
                        ' Byte 2 selects the advanced mode that was read. 0 gives the low power
                        ' enable flag in byte 4 plus two module ids in bytes 5 and 6, 1 gives the
                        ' simmer level, and 2 gives the temperature compensation flag; the last
                        ' two also come from byte 4.
                        If byRxData(2) = 0 Then
                            gLaserStatus.LowPowerModeEnabled.varValue = byRxData(4)
                            gLaserStatus.LowPowerModeEnabled.datTimeStamp = Now
                            ' The two module ids go into a plain array rather than
                            ' value-and-timestamp records.
                            gLaserStatus.LowPowerModeModuleIds(0) = byRxData(5)
                            gLaserStatus.LowPowerModeModuleIds(1) = byRxData(6)
                        ElseIf byRxData(2) = 1 Then
                            gLaserStatus.SimmerLevel.varValue = byRxData(4)
                            gLaserStatus.SimmerLevel.datTimeStamp = Now
                        ElseIf byRxData(2) = 2 Then
                            gLaserStatus.TempCompEnabled.varValue = byRxData(4)
                            gLaserStatus.TempCompEnabled.datTimeStamp = Now
                        End If
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 71
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadAdvancedLaserMode")
                Case &H50 'm,0/1/255,1/2,L, nnnnnnnn              
                    'm,0/1/255,1,LaserState,8 real value,LaserPower in W,8 real value,LaserEnergy1 mJ, 8 real value,LaserEnergy2 mJ,4 unsigned,InputVoltage
                    'm,0/1/255,3,0.00,4 signed value,DiodeCurrent A,4 signed value,Diode Temp oC
                    If byRxData(4) = 0 Then
                        ' Status is byte 4, byte 2 selects the zone type and byte 3 the unit
                        ' within it. Type 1 is the whole-laser block starting at byte 5, type 3 a
                        ' per-modulator block, and type 8 a per-module block whose byte 5 picks
                        ' one of two layouts. The 0x69 reply writes the same records with every
                        ' field one byte later.
                        Select Case byRxData(2)
                            Case 1
                                gLaserStatus.LaserState.varValue = byRxData(5)
                                gLaserStatus.LaserState.datTimeStamp = Now
                                'here apply Double Word to double
                                gLaserStatus.LaserPower.varValue = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))
                                gLaserStatus.LaserPower.datTimeStamp = Now
                                ' Laser power and the two energies are four-byte values at 6-9,
                                ' 10-13 and 14-17; case, CMS and spare temperatures that follow
                                ' are two-byte values.
                                gLaserStatus.LaserEnergy1.varValue = FourBytesToDouble(byRxData(10), byRxData(11), byRxData(12), byRxData(13))
                                gLaserStatus.LaserEnergy1.datTimeStamp = Now
                                gLaserStatus.LaserEnergy2.varValue = FourBytesToDouble(byRxData(14), byRxData(15), byRxData(16), byRxData(17))
                                gLaserStatus.LaserEnergy2.datTimeStamp = Now
                                'apply 2 byte to double
                                gLaserStatus.CaseTemperature.varValue = TwoBytesToDouble(byRxData(18), byRxData(19))
                                gLaserStatus.CaseTemperature.datTimeStamp = Now
                                ' Here the active parameter set and its changed flag are single
                                ' bytes, while the 0x54 reply writes ActiveParameterSet from four
                                ' bytes; both update the same record.
                                gLaserStatus.ActiveParameterSet.varValue = byRxData(20)
                                gLaserStatus.ActiveParameterSet.datTimeStamp = Now
                                gLaserStatus.ActiveParameterSetChanged.varValue = byRxData(21)
                                gLaserStatus.ActiveParameterSetChanged.datTimeStamp = Now

                                gLaserStatus.BurstModeSetting.varValue = byRxData(22)
                                gLaserStatus.BurstModeSetting.datTimeStamp = Now
                                gLaserStatus.ControlMode.varValue = byRxData(23)
                                gLaserStatus.ControlMode.datTimeStamp = Now
                                gLaserStatus.ProcessingMode.varValue = byRxData(24)
                                gLaserStatus.ProcessingMode.datTimeStamp = Now
                                gLaserStatus.CMSTemperature.varValue = TwoBytesToDouble(byRxData(25), byRxData(26))
                                gLaserStatus.CMSTemperature.datTimeStamp = Now
                                gLaserStatus.SpareTemperature.varValue = TwoBytesToDouble(byRxData(27), byRxData(28))
                                gLaserStatus.SpareTemperature.datTimeStamp = Now
                            Case 2
                            Case 3
                                ' Type 3: byte 3 is the modulator index into every per-modulator
                                ' array below. An index outside those arrays throws, and the Catch
                                ' then returns 13 with 0xFE without removing the stack entry.
                                gLaserStatus.DiodeCurrent(byRxData(3)).varValue = TwoBytesToDouble(byRxData(5), byRxData(6))
                                gLaserStatus.DiodeCurrent(byRxData(3)).datTimeStamp = Now
                                'apply 2 byte to double
                                gLaserStatus.DiodeTemperature(byRxData(3)).varValue = TwoBytesToDouble(byRxData(7), byRxData(8))
                                gLaserStatus.DiodeTemperature(byRxData(3)).datTimeStamp = Now

                                ' Byte 9 is the modulator flag byte: bit 0 enabled, bit 1 mean
                                ' power trip, bit 2 earth trip, bit 3 over-temperature, and bits
                                ' 5-7 the address.
                                RxOrInter = byRxData(9)
                                Idx = RxOrInter And 1
                                If Idx = 1 Then gLaserStatus.ModulatorEnabledState(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.ModulatorEnabledState(byRxData(3)).varValue = OnOffStates.False_Off
                                gLaserStatus.ModulatorEnabledState(byRxData(3)).datTimeStamp = Now

                                Idx = RxOrInter And 2
                                If Idx = 2 Then gLaserStatus.ModulatorMeanPowerTrip(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.ModulatorMeanPowerTrip(byRxData(3)).varValue = OnOffStates.False_Off
                                gLaserStatus.ModulatorMeanPowerTrip(byRxData(3)).datTimeStamp = Now

                                Idx = RxOrInter And 4
                                If Idx = 4 Then gLaserStatus.ModulatorEarthTrip(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.ModulatorEarthTrip(byRxData(3)).varValue = OnOffStates.False_Off
                                gLaserStatus.ModulatorEarthTrip(byRxData(3)).datTimeStamp = Now

                                Idx = RxOrInter And 8
                                ' Over-temperature is read the other way round from the three
                                ' flags above: bit 3 set stores False_Off and bit 3 clear stores
                                ' True_On.
                                If Idx = 8 Then gLaserStatus.ModulatorOverTemperature(byRxData(3)).varValue = OnOffStates.False_Off Else gLaserStatus.ModulatorOverTemperature(byRxData(3)).varValue = OnOffStates.True_On
                                gLaserStatus.ModulatorOverTemperature(byRxData(3)).datTimeStamp = Now

                                ' The address is rebuilt from zero out of bits 5, 6 and 7 with
                                ' weights 1, 2 and 4, giving 0 to 7. A flag byte 0xA0 has bits 5
                                ' and 7 set and yields 1 + 4 = 5.
                                gLaserStatus.ModulatorAddress(byRxData(3)).varValue = 0
                                Idx = RxOrInter And 32
                                If Idx = 32 Then gLaserStatus.ModulatorAddress(byRxData(3)).varValue += &H1
                                Idx = RxOrInter And 64
                                If Idx = 64 Then gLaserStatus.ModulatorAddress(byRxData(3)).varValue += &H2
                                Idx = RxOrInter And 128
                                If Idx = 128 Then gLaserStatus.ModulatorAddress(byRxData(3)).varValue += &H4
                                gLaserStatus.ModulatorAddress(byRxData(3)).datTimeStamp = Now
                            Case 8
                                'm,0,0,8,0,2,MM,SS,B,B,00,00,00,00,00,00,00,00,00,00,00,00,00
                                'm,0,0,8,0,1,DO,B,B0,B1,HH,HH,HH,HH,HH,HH
                                If byRxData(5) = 0 Then
                                    ' Layout 0 of type 8 stores LaserModuleType as 0. It then
                                    ' decodes fault bytes 16, 17, 19, 20 and 21 bit by bit into
                                    ' the per-module arrays indexed by byte 3, followed by
                                    ' two-byte analogue values from byte 30 onward.
                                    gLaserStatus.LaserModuleType.varValue = byRxData(5)
                                    gLaserStatus.LaserModuleType.datTimeStamp = Now

                                    RxOrInter = byRxData(16)
                                    Idx = RxOrInter And 1

                                    Idx = RxOrInter And 2
                                    If Idx = 2 Then gLaserStatus.MELRADEX_OpticalFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_OpticalFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_OpticalFault(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 4
                                    If Idx = 4 Then gLaserStatus.MELRADEX_HardwareFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_HardwareFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_HardwareFault(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 8
                                    If Idx = 8 Then gLaserStatus.MELRADEX_OEMFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_OEMFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_OEMFault(byRxData(3)).datTimeStamp = Now

                                    ' Byte 17 supplies relay A from bit 0, relay B from bit 1 and
                                    ' the driver fault from bit 5; its other bits are ignored.
                                    RxOrInter = byRxData(17)
                                    Idx = RxOrInter And 1
                                    If Idx = 1 Then gLaserStatus.MELRADEX_ShutdownRelayAState(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_ShutdownRelayAState(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_ShutdownRelayAState(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 2
                                    If Idx = 2 Then gLaserStatus.MELRADEX_ShutdownRelayBState(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_ShutdownRelayBState(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_ShutdownRelayBState(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 32
                                    If Idx = 32 Then gLaserStatus.MELRADEX_DriverFaultState(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_DriverFaultState(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_DriverFaultState(byRxData(3)).datTimeStamp = Now

                                    ' Byte 19 uses all eight bits, bit 0 to bit 7, each feeding
                                    ' one fault flag from back reflection up to cold plate
                                    ' temperature.
                                    RxOrInter = byRxData(19)
                                    Idx = RxOrInter And 1
                                    If Idx = 1 Then gLaserStatus.MELRADEX_BackReflectionFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_BackReflectionFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_BackReflectionFault(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 2
                                    If Idx = 2 Then gLaserStatus.MELRADEX_OutputFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_OutputFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_OutputFault(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 4
                                    If Idx = 4 Then gLaserStatus.MELRADEX_GroundFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_GroundFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_GroundFault(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 8
                                    If Idx = 8 Then gLaserStatus.MELRADEX_ScatteredLightFault2(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_ScatteredLightFault2(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_ScatteredLightFault2(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 16
                                    If Idx = 16 Then gLaserStatus.MELRADEX_ScatteredLightFault1(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_ScatteredLightFault1(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_ScatteredLightFault1(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 32
                                    If Idx = 32 Then gLaserStatus.MELRADEX_BDOFault1(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_BDOFault1(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_BDOFault1(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 64
                                    If Idx = 64 Then gLaserStatus.MELRADEX_BDOFault2(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_BDOFault2(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_BDOFault2(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 128
                                    If Idx = 128 Then gLaserStatus.MELRADEX_ColdPlateTempFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_ColdPlateTempFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_ColdPlateTempFault(byRxData(3)).datTimeStamp = Now

                                    ' Byte 20 uses bits 0, 1 and 3 only.
                                    RxOrInter = byRxData(20)
                                    Idx = RxOrInter And 1
                                    If Idx = 1 Then gLaserStatus.MELRADEX_LT_OVER_T(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_LT_OVER_T(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_LT_OVER_T(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 2
                                    If Idx = 2 Then gLaserStatus.MELRADEX_LT_OSD_FB(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_LT_OSD_FB(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_LT_OSD_FB(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 8
                                    If Idx = 8 Then gLaserStatus.MELRADEX_LT_OSD_WL(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_LT_OSD_WL(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_LT_OSD_WL(byRxData(3)).datTimeStamp = Now

                                    ' Byte 21 uses bits 0 to 4, one fault flag each.
                                    RxOrInter = byRxData(21)
                                    Idx = RxOrInter And 1
                                    If Idx = 1 Then gLaserStatus.MELRADEX_PumpFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_PumpFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_PumpFault(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 2
                                    If Idx = 2 Then gLaserStatus.MELRADEX_UnbalancedDriverFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_UnbalancedDriverFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_UnbalancedDriverFault(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 4
                                    If Idx = 4 Then gLaserStatus.MELRADEX_OverPowerFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_OverPowerFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_OverPowerFault(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 8
                                    If Idx = 8 Then gLaserStatus.MELRADEX_DriverCondenseFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_DriverCondenseFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_DriverCondenseFault(byRxData(3)).datTimeStamp = Now

                                    Idx = RxOrInter And 16
                                    If Idx = 16 Then gLaserStatus.MELRADEX_OEMCondenseFault(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.MELRADEX_OEMCondenseFault(byRxData(3)).varValue = OnOffStates.False_Off
                                    gLaserStatus.MELRADEX_OEMCondenseFault(byRxData(3)).datTimeStamp = Now

                                    ' From byte 30 the values are consecutive two-byte fields: two
                                    ' heat-sink temperatures at 30-33, a voltage at 34-35, four
                                    ' currents at 36-43 and four voltages at 44-51.
                                    gLaserStatus.MELRADEX_HeatSinkTemp1(byRxData(3)).varValue = TwoBytesToDouble(byRxData(30), byRxData(31))
                                    gLaserStatus.MELRADEX_HeatSinkTemp1(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_HeatSinkTemp2(byRxData(3)).varValue = TwoBytesToDouble(byRxData(32), byRxData(33))
                                    gLaserStatus.MELRADEX_HeatSinkTemp2(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_BDOVoltage(byRxData(3)).varValue = TwoBytesToDouble(byRxData(34), byRxData(35))
                                    gLaserStatus.MELRADEX_BDOVoltage(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_Current0(byRxData(3)).varValue = TwoBytesToDouble(byRxData(36), byRxData(37))
                                    gLaserStatus.MELRADEX_Current0(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_Current1(byRxData(3)).varValue = TwoBytesToDouble(byRxData(38), byRxData(39))
                                    gLaserStatus.MELRADEX_Current1(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_Current2(byRxData(3)).varValue = TwoBytesToDouble(byRxData(40), byRxData(41))
                                    gLaserStatus.MELRADEX_Current2(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_Current3(byRxData(3)).varValue = TwoBytesToDouble(byRxData(42), byRxData(43))
                                    gLaserStatus.MELRADEX_Current3(byRxData(3)).datTimeStamp = Now

                                    gLaserStatus.MELRADEX_Voltage0(byRxData(3)).varValue = TwoBytesToDouble(byRxData(44), byRxData(45))
                                    gLaserStatus.MELRADEX_Voltage0(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_Voltage1(byRxData(3)).varValue = TwoBytesToDouble(byRxData(46), byRxData(47))
                                    gLaserStatus.MELRADEX_Voltage1(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_Voltage2(byRxData(3)).varValue = TwoBytesToDouble(byRxData(48), byRxData(49))
                                    gLaserStatus.MELRADEX_Voltage2(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_Voltage3(byRxData(3)).varValue = TwoBytesToDouble(byRxData(50), byRxData(51))
                                    gLaserStatus.MELRADEX_Voltage3(byRxData(3)).datTimeStamp = Now

                                    ' The three power monitor values sit at 54-55, 56-57 and 58-59
                                    ' and the driver PCB temperature at 60-61, so this layout
                                    ' needs a packet of at least 62 bytes.
                                    gLaserStatus.MELRADEX_OutputPowerMonitor(byRxData(3)).varValue = TwoBytesToDouble(byRxData(54), byRxData(55))
                                    gLaserStatus.MELRADEX_OutputPowerMonitor(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_SeedPowerMonitor(byRxData(3)).varValue = TwoBytesToDouble(byRxData(56), byRxData(57))
                                    gLaserStatus.MELRADEX_SeedPowerMonitor(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.MELRADEX_RALPower(byRxData(3)).varValue = TwoBytesToDouble(byRxData(58), byRxData(59))
                                    gLaserStatus.MELRADEX_RALPower(byRxData(3)).datTimeStamp = Now


                                    gLaserStatus.MELRADEX_DriverPCBTemp(byRxData(3)).varValue = TwoBytesToDouble(byRxData(60), byRxData(61))
                                    gLaserStatus.MELRADEX_DriverPCBTemp(byRxData(3)).datTimeStamp = Now
                                ElseIf byRxData(5) = 1 Then
                                    'reads the general purpose configuration status of all red power modules in system
                                    gLaserStatus.LaserModuleType.varValue = byRxData(5)
                                    ' Layout 1 stores LaserModuleType as 1, then two status bytes
                                    ' from 7 and 8 and five digital I/O bytes from 9 to 13, all
                                    ' into arrays indexed by byte 3; two-byte analogue values
                                    ' follow from byte 14.
                                    gLaserStatus.LaserModuleType.datTimeStamp = Now

                                    gLaserStatus.RedPower_StatusByte0(byRxData(3)).varValue = byRxData(7)
                                    gLaserStatus.RedPower_StatusByte0(byRxData(3)).datTimeStamp = Now

                                    gLaserStatus.RedPower_StatusByte1(byRxData(3)).varValue = byRxData(8)
                                    gLaserStatus.RedPower_StatusByte1(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_DigitalIo0(byRxData(3)).varValue = byRxData(9)
                                    gLaserStatus.RedPower_DigitalIo0(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_DigitalIo1(byRxData(3)).varValue = byRxData(10)
                                    gLaserStatus.RedPower_DigitalIo1(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_DigitalIo2(byRxData(3)).varValue = byRxData(11)
                                    gLaserStatus.RedPower_DigitalIo2(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_DigitalIo3(byRxData(3)).varValue = byRxData(12)
                                    gLaserStatus.RedPower_DigitalIo3(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_DigitalIo4(byRxData(3)).varValue = byRxData(13)
                                    gLaserStatus.RedPower_DigitalIo4(byRxData(3)).datTimeStamp = Now

                                    gLaserStatus.RedPower_BDOVoltage(byRxData(3)).varValue = TwoBytesToDouble(byRxData(14), byRxData(15))
                                    gLaserStatus.RedPower_BDOVoltage(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_ExtSetpoint(byRxData(3)).varValue = TwoBytesToDouble(byRxData(16), byRxData(17))
                                    gLaserStatus.RedPower_ExtSetpoint(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_PDOF1(byRxData(3)).varValue = TwoBytesToDouble(byRxData(18), byRxData(19))
                                    gLaserStatus.RedPower_PDOF1(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_PDOF2(byRxData(3)).varValue = TwoBytesToDouble(byRxData(20), byRxData(21))
                                    gLaserStatus.RedPower_PDOF2(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_Humidity(byRxData(3)).varValue = TwoBytesToDouble(byRxData(22), byRxData(23))
                                    gLaserStatus.RedPower_Humidity(byRxData(3)).datTimeStamp = Now

                                    'Dew point data is a signed INT16 (-80 / +50). The value returned is a 2's complement value
                                    'multiplied by 10 to get a resolution of 1 decimal place
                                    '40D = 4.0
                                    'FFFFFC18 = -100 = -10.0
                                    '0009 = 0.9
                                    Dim temp As Double
                                    ' The dew point is a signed 16-bit value in tenths of a
                                    ' degree.
                                    temp = TwoBytesToDouble(byRxData(24), byRxData(25))
                                    ' Raw values above 32767 are negative. The two's complement is
                                    ' undone by XOR with 0xFFFF plus 1, then divided by ten and
                                    ' negated: 65436 gives (99 + 1) / 10 = 10 and is stored as
                                    ' -10.0. Positive raw values are just divided by ten, so 40
                                    ' gives 4.0.
                                    If temp > 32767 Then
                                        Dim negTemp As Double = (CLng(temp) Xor &HFFFF) + 1
                                        negTemp /= 10
                                        gLaserStatus.RedPower_DewPoint(byRxData(3)).varValue = negTemp * -1
                                    Else
                                        Select Case temp
                                            Case 0
                                                gLaserStatus.RedPower_DewPoint(byRxData(3)).varValue = 0
                                            Case Else
                                                gLaserStatus.RedPower_DewPoint(byRxData(3)).varValue = temp / 10
                                        End Select
                                    End If
                                    gLaserStatus.RedPower_DewPoint(byRxData(3)).datTimeStamp = Now

                                    ' Fan speed and fan PWM are stored raw, without the tenths
                                    ' scaling used for the dew point.
                                    gLaserStatus.RedPower_FanSpeed(byRxData(3)).varValue = TwoBytesToDouble(byRxData(26), byRxData(27))
                                    gLaserStatus.RedPower_FanSpeed(byRxData(3)).datTimeStamp = Now
                                    gLaserStatus.RedPower_FanPWM(byRxData(3)).varValue = TwoBytesToDouble(byRxData(28), byRxData(29))
                                    gLaserStatus.RedPower_FanPWM(byRxData(3)).datTimeStamp = Now

                                    gLaserStatus.RedPower_Therm1(byRxData(3)).varValue = TwoBytesToDouble(byRxData(30), byRxData(31))
                                    ' A raw 65535 from a thermistor channel is replaced by 0, so
                                    ' none of the six stored readings keeps that all-ones value.
                                    If gLaserStatus.RedPower_Therm1(byRxData(3)).varValue = 65535 Then gLaserStatus.RedPower_Therm1(byRxData(3)).varValue = 0
                                    gLaserStatus.RedPower_Therm1(byRxData(3)).datTimeStamp = Now

                                    gLaserStatus.RedPower_Therm2(byRxData(3)).varValue = TwoBytesToDouble(byRxData(32), byRxData(33))
                                    If gLaserStatus.RedPower_Therm2(byRxData(3)).varValue = 65535 Then gLaserStatus.RedPower_Therm2(byRxData(3)).varValue = 0
                                    gLaserStatus.RedPower_Therm2(byRxData(3)).datTimeStamp = Now

                                    gLaserStatus.RedPower_Therm3(byRxData(3)).varValue = TwoBytesToDouble(byRxData(34), byRxData(35))
                                    If gLaserStatus.RedPower_Therm3(byRxData(3)).varValue = 65535 Then gLaserStatus.RedPower_Therm3(byRxData(3)).varValue = 0
                                    gLaserStatus.RedPower_Therm3(byRxData(3)).datTimeStamp = Now

                                    gLaserStatus.RedPower_Therm4(byRxData(3)).varValue = TwoBytesToDouble(byRxData(36), byRxData(37))
                                    If gLaserStatus.RedPower_Therm4(byRxData(3)).varValue = 65535 Then gLaserStatus.RedPower_Therm4(byRxData(3)).varValue = 0
                                    gLaserStatus.RedPower_Therm4(byRxData(3)).datTimeStamp = Now

                                    gLaserStatus.RedPower_Therm5(byRxData(3)).varValue = TwoBytesToDouble(byRxData(38), byRxData(39))
                                    If gLaserStatus.RedPower_Therm5(byRxData(3)).varValue = 65535 Then gLaserStatus.RedPower_Therm5(byRxData(3)).varValue = 0
                                    gLaserStatus.RedPower_Therm5(byRxData(3)).datTimeStamp = Now

                                    gLaserStatus.RedPower_Therm6(byRxData(3)).varValue = TwoBytesToDouble(byRxData(40), byRxData(41))
                                    If gLaserStatus.RedPower_Therm6(byRxData(3)).varValue = 65535 Then gLaserStatus.RedPower_Therm6(byRxData(3)).varValue = 0
                                    gLaserStatus.RedPower_Therm6(byRxData(3)).datTimeStamp = Now

                                End If

                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 80
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    ' The key suffix is the zone type from byte 2, e.g. "ReadZoneStatus,3" for a
                    ' modulator reply; the 0x69 reply clears "ReadZoneStatusEx" entries instead.
                    modMessageStack.RemoveMessageFromStack("ReadZoneStatus," & Format(byRxData(2), "")) '3/28/151.0.57
                Case &H51 'Set Discrete Zone Parameter
                    ' The discrete parameter set reply keeps its status in byte 5, and the key
                    ' suffix comes from byte 4, the parameter number, not from the zone address.
                    If byRxData(5) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 81
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetDiscreteZoneParameter," & Format(byRxData(4), "")) '3/28/151.0.57
                Case &H52 'Read Discrete Zone Parameter
                    '    Returned:  0x52:ZoneAddress:DefinedDiscreteParameter:char1&char 2
                    If byRxData(5) = 0 Then
                        ' Status is byte 5; byte 2 is the zone type, byte 3 the unit, byte 4 the
                        ' parameter and byte 6 the value. Each zone type below is tested by its
                        ' own If, and any type or parameter that is not listed is accepted without
                        ' storing anything.
                        If byRxData(2) = 1 Then
                            Select Case byRxData(4)
                                Case 1
                                    ' For zone type 1, parameter 1 is the primary comms state and
                                    ' 2 the primary lock state, both written without timestamps.
                                    gLaserStatus.PrimaryComsState.varValue = byRxData(6)
                                Case 2
                                    gLaserStatus.PrimaryLockState.varValue = byRxData(6)
                            End Select
                        End If
                        If byRxData(2) = 3 Then
                            ' For zone type 3 the modulator number in byte 3 is a bit position in
                            ' the ModulatorEnabled mask. A non-zero value ORs in 2 ^ n and zero
                            ' ANDs with its complement, so n = 2 sets or clears the value 4 and
                            ' leaves the other modulators' bits unchanged.
                            If byRxData(6) > 0 Then
                                gLaserStatus.ModulatorEnabled.varValue = gLaserStatus.ModulatorEnabled.varValue _
                                                                       Or 2 ^ (byRxData(3))
                            Else
                                gLaserStatus.ModulatorEnabled.varValue = gLaserStatus.ModulatorEnabled.varValue _
                                                                       And Not CLng(2 ^ (byRxData(3)))
                            End If
                        End If
                        If byRxData(2) = 4 Then
                            ' Zone types 4 and 7 with parameter 1 copy the raw byte 6 into the
                            ' pointing diode timeout and PSU enable records.
                            If byRxData(4) = 1 Then gLaserStatus.PointingDiodeTimeoutDisableState.varValue = byRxData(6)
                        End If
                        If byRxData(2) = 7 Then
                            If byRxData(4) = 1 Then gLaserStatus.PsuEnableState.varValue = byRxData(6)
                        End If
                        If byRxData(2) = 8 And byRxData(4) = 1 Then
                            ' Zone type 8 parameter 1 turns any non-zero value into 1, so
                            ' RedPower_Enabled holds only 0 or 1 for the unit in byte 3.
                            If byRxData(6) > 0 Then
                                gLaserStatus.RedPower_Enabled(byRxData(3)).varValue = 1
                            Else
                                gLaserStatus.RedPower_Enabled(byRxData(3)).varValue = 0
                            End If


                        End If

                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 82
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    ' Keyed by the parameter number in byte 4, matching the scheme of the 0x51 set
                    ' reply.
                    modMessageStack.RemoveMessageFromStack("ReadDiscreteZoneParameter," & Format(byRxData(4), "")) '3/28/151.0.57

                Case &H53
                    '    Returned:  0x53:ZoneAddress:DefinedContinuousParameter:char1-4:char5-char8
                    If byRxData(5) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 83
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    ' The variable parameter set reply mirrors 0x51: status in byte 5 and key
                    ' suffix from byte 4.
                    modMessageStack.RemoveMessageFromStack("SetVariableZoneParameter," & Format(byRxData(4), "")) '3/28/151.0.57
                Case &H54
                    ' Variable parameters come back as a four-byte value at bytes 6-9; byte 2 is
                    ' the zone type and byte 4 the parameter.
                    If byRxData(5) = 0 Then 'determine whether command received was correct
                        Select Case byRxData(2)
                            Case 1
                                Select Case byRxData(4)
                                    Case 1
                                        ' Zone type 1 parameters 1 to 6 cover active parameter
                                        ' set, diode life remaining, active process cycle and
                                        ' three burst mode values. Type 5 has only parameter 1,
                                        ' the EPC level.
                                        gLaserStatus.ActiveParameterSet.varValue = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))
                                        gLaserStatus.ActiveParameterSet.datTimeStamp = Now
                                    Case 2
                                        gLaserStatus.DiodeLifeRemaining.varValue = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))
                                        gLaserStatus.DiodeLifeRemaining.datTimeStamp = Now
                                    Case 3
                                        gLaserStatus.ActiveProcessCycle.varValue = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))
                                        gLaserStatus.ActiveProcessCycle.datTimeStamp = Now
                                    Case 4
                                        gLaserStatus.BurstModeSetting.varValue = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))
                                        gLaserStatus.BurstModeSetting.datTimeStamp = Now
                                    Case 5
                                        gLaserStatus.BurstModeRequiredDuration.varValue = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))
                                        gLaserStatus.BurstModeRequiredDuration.datTimeStamp = Now
                                    Case 6
                                        gLaserStatus.BurstModeElapsedDuration.varValue = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))
                                        gLaserStatus.BurstModeElapsedDuration.datTimeStamp = Now
                                End Select
                            Case 5
                                Select Case byRxData(4)
                                    Case 1
                                        gLaserStatus.EPCLevel.varValue = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))
                                        gLaserStatus.EPCLevel.datTimeStamp = Now
                                    Case Else

                                End Select
                            Case 8
                                Select Case byRxData(4)
                                    Case 1
                                        ' Type 8 parameter 1 takes only byte 6 as the bias for the
                                        ' unit in byte 3, while the 0x21 block 8 reply writes the
                                        ' same record from its byte 7.
                                        gLaserStatus.RedPower_BiasSetting(byRxData(3)).varValue = byRxData(6)
                                    Case Else

                                End Select

                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 84
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadVariableZoneParameter," & Format(byRxData(4), "")) '3/28/151.0.57


                Case &H56
                    ' The set library shape reply keeps its status in byte 3, and the shape number
                    ' echoed in byte 2 becomes the key suffix.
                    If byRxData(3) = 0 Then
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 86
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetLibraryShape," & Format(byRxData(2), "")) '1.0.41
                Case &H57 'Read Library shape
                    If (byRxData(3) = 0) Then
                        ' The shape name is 16 characters from bytes 4 to 19, taken as they are
                        ' with no terminator check or trimming, so padding bytes stay in the name.
                        Dim sShapeNameRead As String = ""
                        For iShapeNum = 4 To 19
                            sShapeNameRead &= Chr(byRxData(iShapeNum))
                        Next
                        gLaserStatus.LibraryShape(byRxData(2)).ShapeName.varValue = sShapeNameRead
                        gLaserStatus.LibraryShape(byRxData(2)).ShapeName.datTimeStamp = Now
                        ' Segments are four bytes each after a 20-byte header, so the count is
                        ' (UBound - 19) / 4. A 28-byte packet has UBound 27 and gives (27 - 19) /
                        ' 4 = 2 segments.
                        iLastByte = (UBound(byRxData) - 19) / 4
                        gLaserStatus.LibraryShape(byRxData(2)).NumberOfSegments.varValue = iLastByte
                        gLaserStatus.LibraryShape(byRxData(2)).NumberOfSegments.datTimeStamp = Now

                        For iShapeNum = 1 To iLastByte
                            Dim loc As Short
                            ' Segment n starts at byte 20 + (n - 1) * 4, with its end point in the
                            ' first two bytes and its duration in the next two, so segment 2 uses
                            ' bytes 24-25 and 26-27.
                            loc = 20 + (iShapeNum - 1) * 4
                            gLaserStatus.LibraryShape(byRxData(2)).LibraryShapeSegment(iShapeNum).SegmentEndPoint.varValue = TwoBytesToDouble(byRxData(loc), byRxData(loc + 1))
                            gLaserStatus.LibraryShape(byRxData(2)).LibraryShapeSegment(iShapeNum).SegmentEndPoint.datTimeStamp = Now
                            gLaserStatus.LibraryShape(byRxData(2)).LibraryShapeSegment(iShapeNum).SegmentDuration.varValue = (TwoBytesToDouble(byRxData(loc + 2), byRxData(loc + 3)))
                            gLaserStatus.LibraryShape(byRxData(2)).LibraryShapeSegment(iShapeNum).SegmentDuration.datTimeStamp = Now
                        Next
                        ' LastUpdated is set once after every segment is stored, giving the whole
                        ' shape one time besides the per-field stamps.
                        gLaserStatus.LibraryShape(byRxData(2)).LastUpdated = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 87
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadLibraryShape," & Format(byRxData(2), "")) '3/28/151.0.57
                Case &H5A 'Set param set
                    If byRxData(3) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 90
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    ' The key suffix is the parameter set number from byte 2, and the status sits
                    ' in byte 3.
                    modMessageStack.RemoveMessageFromStack("SetParameterSet," & Format(byRxData(2), "")) '3/28/151.0.57
                Case &H5B
                    ' Byte 2 is the parameter set number used to index ParameterSet and
                    ' ParamSetReadReceived, and status is byte 3. Fields follow at fixed offsets
                    ' up to byte 69, so a full reply is at least 70 bytes long.
                    If (byRxData(3) = 0) Then
                        Dim sParamSetName As String = ""
                        ' The set name is 16 characters from bytes 4 to 19, kept untrimmed.
                        For iNameByte = 4 To 19
                            sParamSetName &= Chr(byRxData(iNameByte))
                        Next
                        gLaserStatus.ParameterSet(byRxData(2)).clsSaveName.varValue = sParamSetName
                        gLaserStatus.ParameterSet(byRxData(2)).clsSaveName.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsShapeLibraryID.varValue = TwoBytesToDouble(byRxData(20), byRxData(21))
                        gLaserStatus.ParameterSet(byRxData(2)).clsShapeLibraryID.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsMeanPowerTarget.varValue = TwoBytesToDouble(byRxData(22), byRxData(23))
                        gLaserStatus.ParameterSet(byRxData(2)).clsMeanPowerTarget.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsPeakPowerTarget.varValue = TwoBytesToDouble(byRxData(24), byRxData(25))
                        gLaserStatus.ParameterSet(byRxData(2)).clsPeakPowerTarget.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsEnergyTarget.varValue = TwoBytesToDouble(byRxData(26), byRxData(27))
                        gLaserStatus.ParameterSet(byRxData(2)).clsEnergyTarget.datTimeStamp = Now
                        ' Current demands are divided by ten for style 0x82 lasers, and for style
                        ' 0x81 lasers whose DSP software number in the static lVersionSoftware is
                        ' 8653 or more; for them a raw 125 becomes 12.5. Other lasers keep the raw
                        ' value, and so does style 0x81 when no version reply has been decoded
                        ' yet.
                        If (gLaserStatus.LaserStyle.varValue = &H81 And lVersionSoftware >= 8653) Or (gLaserStatus.LaserStyle.varValue = &H82) Then
                            If TwoBytesToDouble(byRxData(28), byRxData(29)) <> 0 Then
                                gLaserStatus.ParameterSet(byRxData(2)).clsMeanCurrentDemand.varValue = TwoBytesToDouble(byRxData(28), byRxData(29)) / 10
                            Else
                                gLaserStatus.ParameterSet(byRxData(2)).clsMeanCurrentDemand.varValue = 0
                            End If
                            If TwoBytesToDouble(byRxData(30), byRxData(31)) <> 0 Then
                                gLaserStatus.ParameterSet(byRxData(2)).clsPeakCurrentDemand.varValue = TwoBytesToDouble(byRxData(30), byRxData(31)) / 10
                            Else
                                gLaserStatus.ParameterSet(byRxData(2)).clsPeakCurrentDemand.varValue = 0
                            End If
                        Else
                            gLaserStatus.ParameterSet(byRxData(2)).clsMeanCurrentDemand.varValue = TwoBytesToDouble(byRxData(28), byRxData(29))
                            gLaserStatus.ParameterSet(byRxData(2)).clsMeanCurrentDemand.datTimeStamp = Now
                            gLaserStatus.ParameterSet(byRxData(2)).clsPeakCurrentDemand.varValue = TwoBytesToDouble(byRxData(30), byRxData(31))
                            gLaserStatus.ParameterSet(byRxData(2)).clsPeakCurrentDemand.datTimeStamp = Now
                        End If
                        ' Modulation width, modulation frequency and the two ramp times are
                        ' four-byte fields at 32-35, 36-39, 40-43 and 44-47. The six peak and mean
                        ' gains that follow are two-byte fields from 48 to 59.
                        gLaserStatus.ParameterSet(byRxData(2)).clsModulationWidth.varValue = FourBytesToDouble(byRxData(32), byRxData(33), byRxData(34), byRxData(35))
                        gLaserStatus.ParameterSet(byRxData(2)).clsModulationWidth.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsModulationFrequency.varValue = FourBytesToDouble(byRxData(36), byRxData(37), byRxData(38), byRxData(39))
                        gLaserStatus.ParameterSet(byRxData(2)).clsModulationFrequency.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsRampUpTime.varValue = FourBytesToDouble(byRxData(40), byRxData(41), byRxData(42), byRxData(43))
                        gLaserStatus.ParameterSet(byRxData(2)).clsRampUpTime.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsRampDownTime.varValue = FourBytesToDouble(byRxData(44), byRxData(45), byRxData(46), byRxData(47))
                        gLaserStatus.ParameterSet(byRxData(2)).clsRampDownTime.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsPeakPropGain.varValue = TwoBytesToDouble(byRxData(48), byRxData(49))
                        gLaserStatus.ParameterSet(byRxData(2)).clsPeakPropGain.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsPeakIntegGain.varValue = TwoBytesToDouble(byRxData(50), byRxData(51))
                        gLaserStatus.ParameterSet(byRxData(2)).clsPeakIntegGain.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsPeakDerivGain.varValue = TwoBytesToDouble(byRxData(52), byRxData(53))
                        gLaserStatus.ParameterSet(byRxData(2)).clsPeakDerivGain.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsMeanPropGain.varValue = TwoBytesToDouble(byRxData(54), byRxData(55))
                        gLaserStatus.ParameterSet(byRxData(2)).clsMeanPropGain.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsMeanIntegGain.varValue = TwoBytesToDouble(byRxData(56), byRxData(57))
                        gLaserStatus.ParameterSet(byRxData(2)).clsMeanIntegGain.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsMeanDerivGain.varValue = TwoBytesToDouble(byRxData(58), byRxData(59))
                        gLaserStatus.ParameterSet(byRxData(2)).clsMeanDerivGain.datTimeStamp = Now

                        ' The high and low power trip levels are two-byte fields at 60-61 and
                        ' 62-63.
                        gLaserStatus.ParameterSet(byRxData(2)).clsHighPowerTrip.varValue = TwoBytesToDouble(byRxData(60), byRxData(61))
                        gLaserStatus.ParameterSet(byRxData(2)).clsHighPowerTrip.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).clsLowPowerTrip.varValue = TwoBytesToDouble(byRxData(62), byRxData(63))
                        gLaserStatus.ParameterSet(byRxData(2)).clsLowPowerTrip.datTimeStamp = Now

                        ' Byte 64 holds eight feature flags, one per bit from bit 0 to bit 7, each
                        ' mapped to FeatureStatus True_On or False_Off. For example 0x03 enables
                        ' only external power control and external trigger.
                        RxOrInter = byRxData(64)
                        Idx = RxOrInter And 1 'bit 0
                        If Idx = 1 Then gLaserStatus.ParameterSet(byRxData(2)).clsExternalPowerControlEnabled.varValue = FeatureStatus.True_On Else gLaserStatus.ParameterSet(byRxData(2)).clsExternalPowerControlEnabled.varValue = FeatureStatus.False_Off
                        gLaserStatus.ParameterSet(byRxData(2)).clsExternalPowerControlEnabled.datTimeStamp = Now

                        Idx = RxOrInter And 2 'bit 1
                        If Idx = 2 Then gLaserStatus.ParameterSet(byRxData(2)).clsExternalTriggerEnabled.varValue = FeatureStatus.True_On Else gLaserStatus.ParameterSet(byRxData(2)).clsExternalTriggerEnabled.varValue = FeatureStatus.False_Off
                        gLaserStatus.ParameterSet(byRxData(2)).clsExternalTriggerEnabled.datTimeStamp = Now

                        Idx = RxOrInter And 4 'bit 2
                        If Idx = 4 Then gLaserStatus.ParameterSet(byRxData(2)).clsExternalVariMode.varValue = FeatureStatus.True_On Else gLaserStatus.ParameterSet(byRxData(2)).clsExternalVariMode.varValue = FeatureStatus.False_Off
                        gLaserStatus.ParameterSet(byRxData(2)).clsExternalVariMode.datTimeStamp = Now

                        Idx = RxOrInter And 8 'bit 3
                        If Idx = 8 Then gLaserStatus.ParameterSet(byRxData(2)).clsVariMode.varValue = FeatureStatus.True_On Else gLaserStatus.ParameterSet(byRxData(2)).clsVariMode.varValue = FeatureStatus.False_Off
                        gLaserStatus.ParameterSet(byRxData(2)).clsVariMode.datTimeStamp = Now

                        Idx = RxOrInter And 16 'bit 4
                        If Idx = 16 Then gLaserStatus.ParameterSet(byRxData(2)).clsExternalPowerControlMode.varValue = FeatureStatus.True_On Else gLaserStatus.ParameterSet(byRxData(2)).clsExternalPowerControlMode.varValue = FeatureStatus.False_Off
                        gLaserStatus.ParameterSet(byRxData(2)).clsExternalPowerControlMode.datTimeStamp = Now

                        Idx = RxOrInter And 32 'bit 5
                        If Idx = 32 Then gLaserStatus.ParameterSet(byRxData(2)).clsExternalTriggerMode.varValue = FeatureStatus.True_On Else gLaserStatus.ParameterSet(byRxData(2)).clsExternalTriggerMode.varValue = FeatureStatus.False_Off
                        gLaserStatus.ParameterSet(byRxData(2)).clsExternalTriggerMode.datTimeStamp = Now

                        Idx = RxOrInter And 64 'bit 6
                        If Idx = 64 Then gLaserStatus.ParameterSet(byRxData(2)).clsFibrePierceEnabled.varValue = FeatureStatus.True_On Else gLaserStatus.ParameterSet(byRxData(2)).clsFibrePierceEnabled.varValue = FeatureStatus.False_Off
                        gLaserStatus.ParameterSet(byRxData(2)).clsFibrePierceEnabled.datTimeStamp = Now

                        Idx = RxOrInter And 128 'bit 7
                        gLaserStatus.ParameterSet(byRxData(2)).clsExternalSimmerMode.varValue = If(Idx = 128, FeatureStatus.True_On, FeatureStatus.False_Off)
                        gLaserStatus.ParameterSet(byRxData(2)).clsExternalSimmerMode.datTimeStamp = Now
                        ' Byte 65 contributes only bit 0, the simmer mode flag; its other bits are
                        ' ignored.
                        RxOrInter = byRxData(65)
                        Idx = RxOrInter And 1 'bit 0
                        gLaserStatus.ParameterSet(byRxData(2)).clsSimmerMode.varValue = If(Idx = 1, FeatureStatus.True_On, FeatureStatus.False_Off)
                        gLaserStatus.ParameterSet(byRxData(2)).clsSimmerMode.datTimeStamp = Now

                        ' The ramp time for a parameter set change is the final four-byte field,
                        ' bytes 66-69.
                        gLaserStatus.ParameterSet(byRxData(2)).clsParameterSetChangeRampTime.varValue = FourBytesToDouble(byRxData(66), byRxData(67), byRxData(68), byRxData(69))
                        gLaserStatus.ParameterSet(byRxData(2)).clsParameterSetChangeRampTime.datTimeStamp = Now
                        gLaserStatus.ParameterSet(byRxData(2)).LastUpdated = Now
                        ' ParamSetReadReceived is set last, so it only becomes True for this set
                        ' when every earlier field decoded without an exception in this call.
                        gLaserStatus.ParamSetReadReceived(byRxData(2)) = True
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 91
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadParameterSet," & Format(byRxData(2), "")) '3/28/151.0.57
                Case &H5C 'read library shape association
                    ' Status is byte 2. Fifty association bytes at 3 to 52 go to entries 1 to 50,
                    ' entry n coming from byte n + 2, so the packet needs at least 53 bytes.
                    If byRxData(2) = 0 Then
                        For iIdx = 1 To 50
                            gLaserStatus.LibraryShapeAssociation(iIdx).varValue = byRxData(iIdx + 2)
                            gLaserStatus.LibraryShapeAssociation(iIdx).datTimeStamp = Now
                        Next
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 92
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadLibraryShapeAssociation") '3/28/151.0.57
                Case &H5E
                    ' Six bytes are packed into a fresh array: the two echoed bytes 2 and 3,
                    ' skipping the status in byte 4, then bytes 5 to 8.
                    If byRxData(4) = 0 Then
                        Dim ar(5) As Byte
                        ar(0) = byRxData(2)
                        ar(1) = byRxData(3)
                        ar(2) = byRxData(5)
                        ar(3) = byRxData(6)
                        ar(4) = byRxData(7)
                        ar(5) = byRxData(8)
                        ' AnDiags is replaced by the new array rather than updated in place, so a
                        ' reader holding the old array does not see these values.
                        gLaserStatus.AnDiags = ar
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 94
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadParameterSetParameter")
                Case &H61 'reads lib shape status B61 L XXXX AAAA ~ AAAA -- 0x20:h:d:d:d:d:LL:@(LL):
                    ' Status is byte 2 and the number of free segments is bytes 3-4. Every byte
                    ' from 5 on is the number of a shape in use.
                    If byRxData(2) = 0 Then
                        gLaserStatus.NumberOfFreeLibraryShapeSegments.varValue = TwoBytesToDouble(byRxData(3), byRxData(4))
                        gLaserStatus.NumberOfFreeLibraryShapeSegments.datTimeStamp = Now
                        ' The list length is UBound - 4, so an 8-byte packet gives three shape
                        ' numbers at bytes 5, 6 and 7, and a 5-byte packet gives none.
                        Dim iMaxWaveformNumberInUseList As Byte
                        'first clear all numbers
                        iMaxWaveformNumberInUseList = UBound(byRxData) - 4
                        ' All 59 InUse flags are cleared first, so any shape missing from this
                        ' reply ends up unused; the next loop then sets only the listed shapes.
                        For iIdx = 1 To 59
                            gLaserStatus.LibraryShape(iIdx).InUse.varValue = False
                            gLaserStatus.LibraryShape(iIdx).InUse.datTimeStamp = Now

                        Next
                        'extract just the active numbers
                        For iIdx = 1 To iMaxWaveformNumberInUseList
                            ' UsedLibraryShapes receives the numbers packed from slot 1 in the
                            ' order they arrived.
                            gLaserStatus.UsedLibraryShapes(iIdx).varValue = byRxData(iIdx + 4)
                            gLaserStatus.UsedLibraryShapes(iIdx).datTimeStamp = Now
                            ' The shape number itself indexes LibraryShape, so a listed number
                            ' outside the array bounds throws and the Catch reports 13 with 0xFE.
                            gLaserStatus.LibraryShape(byRxData(iIdx + 4)).InUse.varValue = True
                            gLaserStatus.LibraryShape(byRxData(iIdx + 4)).InUse.datTimeStamp = Now

                        Next
                        'replace the data not needed with zeros
                        For iIdx = iMaxWaveformNumberInUseList + 1 To 59
                            ' Slots after the last listed shape are zeroed up to 59, so
                            ' UsedLibraryShapes reads as a packed list followed by zeros; with
                            ' three shapes, slots 4 to 59 become 0.
                            gLaserStatus.UsedLibraryShapes(iIdx).varValue = 0
                            gLaserStatus.UsedLibraryShapes(iIdx).datTimeStamp = Now
                        Next

                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 97
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadShapeLibraryStatus") '3/28/151.0.57

                Case &H62 'delete shape 0x62:char1:
                    'M,V,S,Delete Shape,L,
                    If byRxData(3) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 98
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("DeleteLibraryShape")
                Case &H63 'Set process cycle
                    If byRxData(3) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 99
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetProcessCycle," & Format(byRxData(2), "")) '3/28/151.0.57
                Case &H64 'reads Process cycle 64 Y YYYY  SS aabbccdd aabbccdd aabbccdd aabbccdd aabbccdd
                    ' Byte 2 is the cycle number and status is byte 3. The name is 16 characters
                    ' from bytes 4 to 19, followed by four-byte steps.
                    If byRxData(3) = 0 Then
                        Dim sCycleName As String = ""
                        For iNameByte = 4 To 19
                            sCycleName &= Chr(byRxData(iNameByte))
                        Next
                        gLaserStatus.ProcessCycle(byRxData(2)).CycleName.varValue = sCycleName
                        gLaserStatus.ProcessCycle(byRxData(2)).CycleName.datTimeStamp = Now

                        ' The step count uses the same formula as shape segments, (UBound - 19) /
                        ' 4, so a 28-byte packet gives two steps.
                        iLastByte = (UBound(byRxData) - 19) / 4
                        gLaserStatus.ProcessCycle(byRxData(2)).NumberOfSteps.varValue = iLastByte
                        gLaserStatus.ProcessCycle(byRxData(2)).NumberOfSteps.datTimeStamp = Now
                        Dim byFlags As Byte
                        For iIdx = 1 To iLastByte
                            Dim loc As Short
                            ' Step n reads bytes loc + 1 to loc + 4, where loc = 19 + (n - 1) * 4,
                            ' so step 1 occupies bytes 20-23: parameter set number, flag byte,
                            ' then two-byte output data.
                            loc = 19 + (iIdx - 1) * 4

                            gLaserStatus.ProcessCycle(byRxData(2)).ProcessCycleStep(iIdx).ParameterSetNumber.varValue = byRxData(loc + 1)
                            gLaserStatus.ProcessCycle(byRxData(2)).ProcessCycleStep(iIdx).ParameterSetNumber.datTimeStamp = Now
                            byFlags = byRxData(loc + 2)

                            ' Flag bit 0 set means Manual output mode and clear means External.
                            Idx = byFlags And 1 'bit 0
                            If Idx = 1 Then gLaserStatus.ProcessCycle(byRxData(2)).ProcessCycleStep(iIdx).OutputMode.varValue = ProcessCycleMode.Manual Else gLaserStatus.ProcessCycle(byRxData(2)).ProcessCycleStep(iIdx).OutputMode.varValue = ProcessCycleMode.External
                            gLaserStatus.ProcessCycle(byRxData(2)).ProcessCycleStep(iIdx).OutputMode.datTimeStamp = Now

                            ' Auto step is read the other way round: bit 1 set stores False_Off
                            ' and clear stores True_On.
                            Idx = byFlags And 2 'bit 1
                            If Idx = 2 Then gLaserStatus.ProcessCycle(byRxData(2)).ProcessCycleStep(iIdx).AutoStep.varValue = OnOffStates.False_Off Else gLaserStatus.ProcessCycle(byRxData(2)).ProcessCycleStep(iIdx).AutoStep.varValue = OnOffStates.True_On
                            gLaserStatus.ProcessCycle(byRxData(2)).ProcessCycleStep(iIdx).AutoStep.datTimeStamp = Now

                            ' Output data for step 1 comes from bytes 22-23.
                            gLaserStatus.ProcessCycle(byRxData(2)).ProcessCycleStep(iIdx).OutputData.varValue = TwoBytesToDouble(byRxData(loc + 3), byRxData(loc + 4))
                            gLaserStatus.ProcessCycle(byRxData(2)).ProcessCycleStep(iIdx).OutputData.datTimeStamp = Now

                        Next

                        gLaserStatus.ProcessCycle(byRxData(2)).LastUpdated = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 100
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadProcessCycle," & Format(byRxData(2), "")) '3/28/151.0.57
                Case &H67
                    ' Same layout as the shape library status 0x61 but for process cycles: bytes 5
                    ' onward list cycles in use, free steps are in bytes 3-4, and the clearing and
                    ' zero-fill loops run to 50 instead of 59.
                    If byRxData(2) = 0 Then
                        gLaserStatus.NumberOfFreeProcessCycleSteps.varValue = TwoBytesToDouble(byRxData(3), byRxData(4))
                        gLaserStatus.NumberOfFreeProcessCycleSteps.datTimeStamp = Now
                        ' The list length is again UBound - 4, so a 7-byte reply lists two cycles
                        ' in bytes 5 and 6.
                        Dim iMaxWaveformNumberInUseList As Byte
                        'first clear all numbers
                        iMaxWaveformNumberInUseList = UBound(byRxData) - 4
                        For iIdx = 1 To 50
                            gLaserStatus.ProcessCycle(iIdx).InUse.varValue = False
                            gLaserStatus.ProcessCycle(iIdx).InUse.datTimeStamp = Now
                        Next
                        'extract just the active numbers
                        For iIdx = 1 To iMaxWaveformNumberInUseList
                            gLaserStatus.UsedProcessCycles(iIdx).varValue = byRxData(iIdx + 4)
                            gLaserStatus.UsedProcessCycles(iIdx).datTimeStamp = Now
                            gLaserStatus.ProcessCycle(byRxData(iIdx + 4)).InUse.varValue = True
                            gLaserStatus.ProcessCycle(byRxData(iIdx + 4)).InUse.datTimeStamp = Now
                        Next
                        'replace the data not needed with zeros
                        For iIdx = iMaxWaveformNumberInUseList + 1 To 50
                            gLaserStatus.UsedProcessCycles(iIdx).varValue = 0
                            gLaserStatus.UsedProcessCycles(iIdx).datTimeStamp = Now
                        Next
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 103
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadProcessCycleLibraryStatus")
                Case &H69 'reads Zone status
                    ' Extended zone status keeps its status in byte 5, with the type in byte 2 and
                    ' the unit in byte 3. Every field sits one byte later than in 0x50. Byte 4 is
                    ' compared with thresholds below to decide which trailing fields are present.
                    If byRxData(5) = 0 Then
                        Select Case byRxData(2)
                            Case 1
                                gLaserStatus.LaserState.varValue = byRxData(6)
                                gLaserStatus.LaserState.datTimeStamp = Now
                                'here apply Double Word to double
                                gLaserStatus.LaserPower.varValue = FourBytesToDouble(byRxData(7), byRxData(8), byRxData(9), byRxData(10))
                                gLaserStatus.LaserPower.datTimeStamp = Now
                                gLaserStatus.LaserEnergy1.varValue = FourBytesToDouble(byRxData(11), byRxData(12), byRxData(13), byRxData(14))
                                gLaserStatus.LaserEnergy1.datTimeStamp = Now
                                gLaserStatus.LaserEnergy2.varValue = FourBytesToDouble(byRxData(15), byRxData(16), byRxData(17), byRxData(18))
                                gLaserStatus.LaserEnergy2.datTimeStamp = Now
                                'apply 2 byte to double
                                gLaserStatus.CaseTemperature.varValue = TwoBytesToDouble(byRxData(19), byRxData(20))
                                gLaserStatus.CaseTemperature.datTimeStamp = Now
                                ' Active parameter set, changed flag, burst mode, control mode and
                                ' processing mode are single bytes 21 to 25, updating the same
                                ' records as the 0x50 reply.
                                gLaserStatus.ActiveParameterSet.varValue = byRxData(21)
                                gLaserStatus.ActiveParameterSet.datTimeStamp = Now
                                gLaserStatus.ActiveParameterSetChanged.varValue = byRxData(22)
                                gLaserStatus.ActiveParameterSetChanged.datTimeStamp = Now

                                gLaserStatus.BurstModeSetting.varValue = byRxData(23)
                                gLaserStatus.BurstModeSetting.datTimeStamp = Now
                                gLaserStatus.ControlMode.varValue = byRxData(24)
                                gLaserStatus.ControlMode.datTimeStamp = Now
                                gLaserStatus.ProcessingMode.varValue = byRxData(25)
                                gLaserStatus.ProcessingMode.datTimeStamp = Now
                                gLaserStatus.CMSTemperature.varValue = TwoBytesToDouble(byRxData(26), byRxData(27))
                                gLaserStatus.CMSTemperature.datTimeStamp = Now
                                gLaserStatus.SpareTemperature.varValue = TwoBytesToDouble(byRxData(28), byRxData(29))
                                gLaserStatus.SpareTemperature.datTimeStamp = Now

                                ' This form adds the active process cycle, its active and wait
                                ' states, the active step number and the burst elapsed time, in
                                ' bytes 30 to 36.
                                gLaserStatus.ActiveProcessCycle.varValue = byRxData(30)
                                gLaserStatus.ActiveProcessCycle.datTimeStamp = Now
                                gLaserStatus.ProcessCycleActiveState.varValue = byRxData(31)
                                gLaserStatus.ProcessCycleActiveState.datTimeStamp = Now
                                gLaserStatus.ProcessCycleWaitState.varValue = byRxData(32)
                                gLaserStatus.ProcessCycleWaitState.datTimeStamp = Now

                                gLaserStatus.ProcessCycleActiveStepNumber.varValue = TwoBytesToDouble(byRxData(33), byRxData(34))
                                gLaserStatus.ProcessCycleActiveStepNumber.datTimeStamp = Now

                                gLaserStatus.BurstModeElapsedDuration.varValue = TwoBytesToDouble(byRxData(35), byRxData(36))
                                gLaserStatus.BurstModeElapsedDuration.datTimeStamp = Now
                                ' Byte 4 gates the trailing fields. Above 31, the fan speed in
                                ' byte 37 is read and stored only if it is 100 or less. Above 33,
                                ' byte 38 gives the solenoid state from bit 0 and the safe
                                ' recovery status from bit 1, the latter stored as 0 or 2. Above
                                ' 34, byte 39 is the comms status.
                                If byRxData(4) > 31 Then
                                    If byRxData(37) <= 100 Then
                                        gLaserStatus.FanSpeedActual.varValue = byRxData(37)
                                        gLaserStatus.FanSpeedActual.datTimeStamp = Now
                                    End If
                                End If
                                If byRxData(4) > 33 Then
                                    ' Masking keeps only bit 0, so SolenoidState is 0 or 1 even
                                    ' when other bits of byte 38 are set.
                                    gLaserStatus.SolenoidState.varValue = (byRxData(38) And 1)
                                    gLaserStatus.SolenoidState.datTimeStamp = Now
                                End If
                                If byRxData(4) > 33 Then
                                    gLaserStatus.SafeRecoveryStatus.varValue = (byRxData(38) And 2)
                                    gLaserStatus.SafeRecoveryStatus.datTimeStamp = Now
                                End If

                                If byRxData(4) > 34 Then
                                    ' The comms status is stored with 128 added, so a raw 1 is
                                    ' kept as 129.
                                    gLaserStatus.PrimaryCOMSStatus.varValue = byRxData(39) + 128
                                    gLaserStatus.PrimaryCOMSStatus.datTimeStamp = Now
                                End If
                                ' The last primary IP address in bytes 40-43 is read only when
                                ' byte 4 is from 36 to 39, and each part goes into its own slot 1
                                ' to 4.
                                If byRxData(4) > 35 And byRxData(4) < 40 Then
                                    gLaserStatus.LastPrimaryIPAddress(1).varValue = byRxData(40)
                                    gLaserStatus.LastPrimaryIPAddress(2).varValue = byRxData(41)
                                    gLaserStatus.LastPrimaryIPAddress(3).varValue = byRxData(42)
                                    gLaserStatus.LastPrimaryIPAddress(4).varValue = byRxData(43)
                                    gLaserStatus.LastPrimaryIPAddress(1).datTimeStamp = Now

                                End If

                            Case 2
                            Case 3
                                ' Type 3 mirrors the 0x50 modulator block one byte later: current
                                ' at 6-7, temperature at 8-9 and the flag byte at 10, with the
                                ' same reversed over-temperature bit and three-bit address.
                                gLaserStatus.DiodeCurrent(byRxData(3)).varValue = TwoBytesToDouble(byRxData(6), byRxData(7))
                                gLaserStatus.DiodeCurrent(byRxData(3)).datTimeStamp = Now
                                'apply 2 byte to double
                                gLaserStatus.DiodeTemperature(byRxData(3)).varValue = TwoBytesToDouble(byRxData(8), byRxData(9))
                                gLaserStatus.DiodeTemperature(byRxData(3)).datTimeStamp = Now

                                RxOrInter = byRxData(10)
                                Idx = RxOrInter And 1
                                If Idx = 1 Then gLaserStatus.ModulatorEnabledState(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.ModulatorEnabledState(byRxData(3)).varValue = OnOffStates.False_Off
                                gLaserStatus.ModulatorEnabledState(byRxData(3)).datTimeStamp = Now

                                Idx = RxOrInter And 2
                                If Idx = 2 Then gLaserStatus.ModulatorMeanPowerTrip(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.ModulatorMeanPowerTrip(byRxData(3)).varValue = OnOffStates.False_Off
                                gLaserStatus.ModulatorMeanPowerTrip(byRxData(3)).datTimeStamp = Now

                                Idx = RxOrInter And 4
                                If Idx = 4 Then gLaserStatus.ModulatorEarthTrip(byRxData(3)).varValue = OnOffStates.True_On Else gLaserStatus.ModulatorEarthTrip(byRxData(3)).varValue = OnOffStates.False_Off
                                gLaserStatus.ModulatorEarthTrip(byRxData(3)).datTimeStamp = Now

                                Idx = RxOrInter And 8
                                If Idx = 8 Then gLaserStatus.ModulatorOverTemperature(byRxData(3)).varValue = OnOffStates.False_Off Else gLaserStatus.ModulatorOverTemperature(byRxData(3)).varValue = OnOffStates.True_On
                                gLaserStatus.ModulatorOverTemperature(byRxData(3)).datTimeStamp = Now

                                gLaserStatus.ModulatorAddress(byRxData(3)).varValue = 0
                                Idx = RxOrInter And 32
                                If Idx = 32 Then gLaserStatus.ModulatorAddress(byRxData(3)).varValue += &H1
                                Idx = RxOrInter And 64
                                If Idx = 64 Then gLaserStatus.ModulatorAddress(byRxData(3)).varValue += &H2
                                Idx = RxOrInter And 128
                                If Idx = 128 Then gLaserStatus.ModulatorAddress(byRxData(3)).varValue += &H4
                                gLaserStatus.ModulatorAddress(byRxData(3)).datTimeStamp = Now
                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 105
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    ' Cleared as "ReadZoneStatusEx" plus the zone type, which is a different key
                    ' from the one the 0x50 reply removes.
                    modMessageStack.RemoveMessageFromStack("ReadZoneStatusEx," & Format(byRxData(2), "")) '3/28/151.0.57
                Case &H6A
                    ' Status is byte 4 and the type is byte 2. Type 1 gives system and laser on
                    ' times as four-byte values at 5-8 and 9-12, then the segment resolution and
                    ' segment count as two-byte values at 13-14 and 15-16.
                    If byRxData(4) = 0 Then
                        Select Case byRxData(2)
                            Case 1
                                gLaserStatus.SystemOnTime.varValue = FourBytesToDouble(byRxData(5), byRxData(6), byRxData(7), byRxData(8))
                                gLaserStatus.SystemOnTime.datTimeStamp = Now ' B* N* N* N* N*
                                gLaserStatus.LaserOnTime.varValue = FourBytesToDouble(byRxData(9), byRxData(10), byRxData(11), byRxData(12))
                                gLaserStatus.LaserOnTime.datTimeStamp = Now ' B* N* N* N* N*

                                gLaserStatus.DiodeOnTimeSegmentResolution.varValue = TwoBytesToDouble(byRxData(13), byRxData(14))
                                gLaserStatus.DiodeOnTimeSegmentResolution.datTimeStamp = Now ' B* CC
                                gLaserStatus.DiodeOnTimeSegmentCount.varValue = TwoBytesToDouble(byRxData(15), byRxData(16))
                                gLaserStatus.DiodeOnTimeSegmentCount.datTimeStamp = Now ' B* CC

                                ' The segment count just stored drives the loop: segment n is the
                                ' four bytes starting at (n - 1) * 4 + 17, so segment 1 is 17-20
                                ' and segment 2 is 21-24. The packet must be at least 17 + 4 *
                                ' count bytes long, or the read fails into the Catch.
                                Dim iNumTimeSegs As Short = gLaserStatus.DiodeOnTimeSegmentCount.varValue
                                For iIdx = 1 To iNumTimeSegs
                                    gLaserStatus.DiodeOnTimes(iIdx).varValue = FourBytesToDouble(byRxData((iIdx - 1) * 4 + 17), byRxData((iIdx - 1) * 4 + 18), byRxData((iIdx - 1) * 4 + 19), byRxData((iIdx - 1) * 4 + 20))
                                    gLaserStatus.DiodeOnTimes(iIdx).datTimeStamp = Now
                                Next
                            ' Type 8 takes values only from a packet of exactly 13 bytes: on time
                            ' at 5-8 and emit time at 9-12, both for the unit in byte 3.
                            Case 8
                                'm,0,0,8,0,2,TT,TT,B,B,00,00,00,00
                                'm,0,0,8,0,1,B,B,00000
                                If byRxData.Length = 13 Then
                                    gLaserStatus.RedPower_OnTime(byRxData(3)).varValue = FourBytesToDouble(byRxData(5), byRxData(6), byRxData(7), byRxData(8))
                                    gLaserStatus.RedPower_EmitTime(byRxData(3)).varValue = FourBytesToDouble(byRxData(9), byRxData(10), byRxData(11), byRxData(12))
                                End If
                                gLaserStatus.RedPower_OnTime(byRxData(3)).datTimeStamp = Now
                                gLaserStatus.RedPower_EmitTime(byRxData(3)).datTimeStamp = Now

                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 106
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadTimers," & Format(byRxData(2), "")) '3/28/151.0.57

                Case &H6B 'Read Shutter diagnostics command
                    If byRxData(3) = 0 Then
                        ' SmartCardParameters refers to the same array object as byRxData, not a
                        ' copy, so it holds the whole raw packet, header included, and shows any
                        ' later change the caller makes to that array.
                        gLaserStatus.SmartCardParameters = byRxData
                        gLaserStatus.ShutterDiagNumber.datTimeStamp = Now
                        gLaserStatus.ShutterDiagNumber.varValue = byRxData(5)
                        gLaserStatus.ShutterDiagOperationsCount.varValue = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9)) '4 bytes, most significant first
                        gLaserStatus.ShutterDiagFaultCode.varValue = byRxData(10)
                        gLaserStatus.ShutterDiagAddressSwitchVal.varValue = byRxData(11)
                        gLaserStatus.ShutterDiagControlStat.varValue = byRxData(12)
                        gLaserStatus.ShutterDiagPicWarn.varValue = byRxData(13)
                        gLaserStatus.ShutterDiagSensInput.varValue = byRxData(14)
                        gLaserStatus.ShutterDiagCPLDAlarms.varValue = byRxData(15)
                        gLaserStatus.ShutterDiagCPLDWarnings.varValue = byRxData(16)
                        gLaserStatus.ShutterDiagInHouseDiagnostics1.varValue = byRxData(17)
                        gLaserStatus.ShutterDiagInHouseDiagnostics2.varValue = byRxData(18)
                    Else
                        ' On a reported error every shutter diagnostic field is reset to 0, unlike
                        ' most branches, which leave old values in place; as on the success path,
                        ' only ShutterDiagNumber gets a timestamp.
                        gLaserStatus.ShutterDiagNumber.datTimeStamp = Now
                        gLaserStatus.ShutterDiagNumber.varValue = 0
                        gLaserStatus.ShutterDiagOperationsCount.varValue = 0
                        gLaserStatus.ShutterDiagFaultCode.varValue = 0
                        gLaserStatus.ShutterDiagAddressSwitchVal.varValue = 0
                        gLaserStatus.ShutterDiagControlStat.varValue = 0
                        gLaserStatus.ShutterDiagPicWarn.varValue = 0
                        gLaserStatus.ShutterDiagSensInput.varValue = 0
                        gLaserStatus.ShutterDiagCPLDAlarms.varValue = 0
                        gLaserStatus.ShutterDiagCPLDWarnings.varValue = 0
                        gLaserStatus.ShutterDiagInHouseDiagnostics1.varValue = 0
                        gLaserStatus.ShutterDiagInHouseDiagnostics2.varValue = 0
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 107
                        byDataFromLaser(2) = byRxData(3)
                    End If

                    ' The key suffix is byte 2 of the reply.
                    modMessageStack.RemoveMessageFromStack("ReadShutterDiagnostics," & Format(byRxData(2), "")) '3/28/151.0.57

                Case &H6C 'Read module status command
                    ' Status is byte 3 and the module number in byte 5 indexes every module array
                    ' below. Bit 6 (0x40) of alarm byte 38 chooses the layout of bytes 11 to 35,
                    ' and it is tested before the alarm bytes themselves are stored, so the packet
                    ' must reach index 40 in either layout.
                    If byRxData(3) = 0 Then
                        ' The run time is the four-byte field 6-9 and the fault code is byte 10 in
                        ' both layouts; none of these module values gets a timestamp.
                        gLaserStatus.ModulatorDiodeRunTime(byRxData(5)).varValue = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))
                        gLaserStatus.ModulatorFaultCode(byRxData(5)).varValue = byRxData(10)
                        ' With bit 6 set, the power monitors are three two-byte values and bytes
                        ' 19 and 20 are single-byte temperature and humidity. Byte 35 splits into
                        ' a low-nibble address switch and a high-nibble link count, so 0x37 gives
                        ' switch 7 and links 3.
                        If (byRxData(38) And &H40) <> 0 Then
                            gLaserStatus.ModulatorPowerMonitorA(byRxData(5)).varValue = TwoBytesToDouble(byRxData(11), byRxData(12))
                            gLaserStatus.ModulatorPowerMonitorB(byRxData(5)).varValue = TwoBytesToDouble(byRxData(13), byRxData(14))
                            gLaserStatus.ModulatorPowerMonitorC(byRxData(5)).varValue = TwoBytesToDouble(byRxData(15), byRxData(16))
                            gLaserStatus.ModulatorCombinedCurrent(byRxData(5)).varValue = TwoBytesToDouble(byRxData(17), byRxData(18))
                            gLaserStatus.ModulatorMPCTemperature(byRxData(5)).varValue = byRxData(19)
                            gLaserStatus.ModulatorHumidity(byRxData(5)).varValue = byRxData(20)
                            gLaserStatus.ModulatorLaserTrayTemperature(byRxData(5)).varValue = TwoBytesToDouble(byRxData(21), byRxData(22))
                            gLaserStatus.ModulatorCMSTemperature(byRxData(5)).varValue = TwoBytesToDouble(byRxData(23), byRxData(24))
                            gLaserStatus.ModulatorSpareTemperature(byRxData(5)).varValue = TwoBytesToDouble(byRxData(25), byRxData(26))

                            gLaserStatus.ModulatorCurrentDemand(byRxData(5)).varValue = TwoBytesToDouble(byRxData(27), byRxData(28))
                            gLaserStatus.ModulatorSupplyMonitor1(byRxData(5)).varValue = TwoBytesToDouble(byRxData(29), byRxData(30))
                            gLaserStatus.ModulatorSupplyMonitor2(byRxData(5)).varValue = TwoBytesToDouble(byRxData(31), byRxData(32))
                            gLaserStatus.ModulatorMPCRefVoltage(byRxData(5)).varValue = TwoBytesToDouble(byRxData(33), byRxData(34))
                            gLaserStatus.ModulatorAddressSwitch(byRxData(5)).varValue = byRxData(35) And &HF
                            gLaserStatus.ModulatorMPCLinks(byRxData(5)).varValue = byRxData(35) \ &H10
                            ' take response size 43 or 40
                            If UBound(byRxData) > 40 Then
                                ' The dew point in bytes 41-42 exists only in the longer reply.
                                ' With UBound 40 it is set to 0 rather than keeping an old value.
                                gLaserStatus.ModulatorDewPoint(byRxData(5)).varValue = TwoBytesToDouble(byRxData(41), byRxData(42))
                            Else
                                gLaserStatus.ModulatorDewPoint(byRxData(5)).varValue = 0
                            End If
                        Else
                            ' Without bit 6, the power monitors are two four-byte values at 11-18.
                            ' A diode tray temperature takes the place of the temperature and
                            ' humidity bytes, bytes 33-34 are the FCMS voltage, and byte 35 is the
                            ' whole address switch.
                            gLaserStatus.ModulatorPowerMonitorA(byRxData(5)).varValue = FourBytesToDouble(byRxData(11), byRxData(12), byRxData(13), byRxData(14))
                            gLaserStatus.ModulatorPowerMonitorB(byRxData(5)).varValue = FourBytesToDouble(byRxData(15), byRxData(16), byRxData(17), byRxData(18))
                            gLaserStatus.ModulatorDiodeTrayTemperature(byRxData(5)).varValue = TwoBytesToDouble(byRxData(19), byRxData(20))
                            gLaserStatus.ModulatorLaserTrayTemperature(byRxData(5)).varValue = TwoBytesToDouble(byRxData(21), byRxData(22))
                            gLaserStatus.ModulatorCMSTemperature(byRxData(5)).varValue = TwoBytesToDouble(byRxData(23), byRxData(24))
                            gLaserStatus.ModulatorSpareTemperature(byRxData(5)).varValue = TwoBytesToDouble(byRxData(25), byRxData(26))

                            gLaserStatus.ModulatorCurrentDemand(byRxData(5)).varValue = TwoBytesToDouble(byRxData(27), byRxData(28))
                            gLaserStatus.ModulatorSupplyMonitor1(byRxData(5)).varValue = TwoBytesToDouble(byRxData(29), byRxData(30))
                            gLaserStatus.ModulatorSupplyMonitor2(byRxData(5)).varValue = TwoBytesToDouble(byRxData(31), byRxData(32))
                            gLaserStatus.ModulatorFCMSVoltage(byRxData(5)).varValue = TwoBytesToDouble(byRxData(33), byRxData(34))
                            gLaserStatus.ModulatorAddressSwitch(byRxData(5)).varValue = byRxData(35)
                        End If
                        ' Alarm bytes 36 to 38 and warning bytes 39 and 40 are stored raw in both
                        ' layouts.
                        gLaserStatus.ModulatorAlarms1(byRxData(5)).varValue = byRxData(36)
                        gLaserStatus.ModulatorAlarms2(byRxData(5)).varValue = byRxData(37)
                        gLaserStatus.ModulatorAlarms3(byRxData(5)).varValue = byRxData(38)
                        gLaserStatus.ModulatorWarnings1(byRxData(5)).varValue = byRxData(39)
                        gLaserStatus.ModulatorWarnings2(byRxData(5)).varValue = byRxData(40)
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 108
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadHPFLModulatorStatus") '3/28/151.0.57
                Case &H6D 'Read temperature on optics and pumps and ambient and fan speed
                    ' Status is byte 4, and only sub-type 0 in byte 2 is decoded. Optics 1 and 2,
                    ' pumps and ambient temperatures and the fan RPM are two-byte values from 6 to
                    ' 15.
                    If byRxData(4) = 0 Then
                        If byRxData(2) = 0 Then
                            gLaserStatus.Optics1Temp.varValue = TwoBytesToDouble(byRxData(6), byRxData(7))
                            gLaserStatus.Optics1Temp.datTimeStamp = Now

                            gLaserStatus.Optics2Temp.varValue = TwoBytesToDouble(byRxData(8), byRxData(9))
                            gLaserStatus.Optics2Temp.datTimeStamp = Now

                            gLaserStatus.PumpsTemp.varValue = TwoBytesToDouble(byRxData(10), byRxData(11))
                            gLaserStatus.PumpsTemp.datTimeStamp = Now

                            gLaserStatus.AmbientTemp.varValue = TwoBytesToDouble(byRxData(12), byRxData(13))
                            gLaserStatus.AmbientTemp.datTimeStamp = Now

                            gLaserStatus.FanSpeedRPM.varValue = TwoBytesToDouble(byRxData(14), byRxData(15))
                            gLaserStatus.FanSpeedRPM.datTimeStamp = Now

                            ' The fan percentage in byte 16 is stored only when it is 100 or less,
                            ' matching the same check in the 0x69 reply.
                            If byRxData(16) <= 100 Then
                                gLaserStatus.FanSpeedActual.varValue = byRxData(16)
                                gLaserStatus.FanSpeedActual.datTimeStamp = Now
                            End If

                            'at present here for trackbar code
                            Try
                                ' HighestTemp in bytes 17-18 is optional. The length test skips it
                                ' for a 17-byte packet. The inner Try catches an 18-byte packet,
                                ' where index 18 is missing, so it does not reach the outer Catch
                                ' and the stack entry is still removed.
                                If byRxData.Length > 17 Then
                                    gLaserStatus.HighestTemp = TwoBytesToDouble(byRxData(17), byRxData(18))
                                End If
                            Catch ex As Exception
                            End Try

                        End If
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 109
                        byDataFromLaser(2) = byRxData(4)
                    End If

                    ' This key, "ReadLaserTemp", differs from the "ReadLaserTempConfig" key
                    ' cleared by the 0x2B limits reply.
                    modMessageStack.RemoveMessageFromStack("ReadLaserTemp")

                Case &H71 'Read Zone Digital IO Block
                    ' Status is byte 5. Only zone type 5 with parameter 1 is decoded, giving the
                    ' machine interface inputs in byte 6 and outputs in byte 7 as raw bit masks.
                    If byRxData(5) = 0 Then
                        Select Case byRxData(2)
                            Case 5
                                Select Case byRxData(4)
                                    Case 1
                                        gLaserStatus.MachineInterfaceInputs.varValue = byRxData(6)
                                        gLaserStatus.MachineInterfaceInputs.datTimeStamp = Now

                                        gLaserStatus.MachineInterfaceOutputs.varValue = byRxData(7)
                                        gLaserStatus.MachineInterfaceOutputs.datTimeStamp = Now
                                End Select
                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 113
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadZoneDigitalIOBlock," & Format(byRxData(2), "")) '3/28/151.0.57
                Case &H74
                    ' Interlock status in this layout has its status in byte 2 and flag bytes 3 to
                    ' 7, decoded bit by bit into the PLD1 records. Byte 3 bits 0-4 are contact
                    ' faults and alarms, byte 4 bits 0-3 warnings, byte 5 bits 0-3 modulator
                    ' faults and over-temperatures, byte 6 bits 0-3 fibre, key switch and cooler,
                    ' and byte 7 only bit 2, the emergency stop state.
                    If byRxData(2) = 0 Then
                        RxOrInter = byRxData(3)
                        Idx = RxOrInter And 1
                        ' Each flag masks one bit and compares it with that bit's value, so a byte
                        ' 3 of 0x09 sets the emergency stop contact fault and the emergency stop
                        ' alarm and clears the other three.
                        If Idx = 1 Then gLaserStatus.PLD1_EmergencyStopContactFault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_EmergencyStopContactFault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_EmergencyStopContactFault.datTimeStamp = Now
                        Idx = RxOrInter And 2
                        If Idx = 2 Then gLaserStatus.PLD1_ExternalInterlockContactFault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_ExternalInterlockContactFault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_ExternalInterlockContactFault.datTimeStamp = Now
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_WorkchamberDoorsContactFault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_WorkchamberDoorsContactFault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_WorkchamberDoorsContactFault.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.PLD1_EmergencyStopAlarm.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_EmergencyStopAlarm.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_EmergencyStopAlarm.datTimeStamp = Now
                        Idx = RxOrInter And 16
                        If Idx = 16 Then gLaserStatus.PLD1_ExternalInterlockAlarm.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_ExternalInterlockAlarm.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_ExternalInterlockAlarm.datTimeStamp = Now
                        RxOrInter = byRxData(4)
                        Idx = RxOrInter And 1
                        If Idx = 1 Then gLaserStatus.PLD1_EmergencyStopContactWarning.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_EmergencyStopContactWarning.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_EmergencyStopContactWarning.datTimeStamp = Now
                        Idx = RxOrInter And 2
                        If Idx = 2 Then gLaserStatus.PLD1_ExternalInterlockContactWarning.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_ExternalInterlockContactWarning.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_ExternalInterlockContactWarning.datTimeStamp = Now
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_WorkchamberDoorsContactWarning.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_WorkchamberDoorsContactWarning.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_WorkchamberDoorsContactWarning.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.PLD1_WorkChamberDoorsWarning.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_WorkChamberDoorsWarning.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_WorkChamberDoorsWarning.datTimeStamp = Now
                        RxOrInter = byRxData(5)
                        Idx = RxOrInter And 1
                        If Idx = 1 Then gLaserStatus.PLD1_Modulator1Fault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_Modulator1Fault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_Modulator1Fault.datTimeStamp = Now
                        Idx = RxOrInter And 2
                        If Idx = 2 Then gLaserStatus.PLD1_Modulator2Fault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_Modulator2Fault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_Modulator2Fault.datTimeStamp = Now
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_Modulator1OverTemperature.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_Modulator1OverTemperature.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_Modulator1OverTemperature.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.PLD1_Modulator2OverTemperature.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_Modulator2OverTemperature.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_Modulator2OverTemperature.datTimeStamp = Now
                        RxOrInter = byRxData(6)
                        Idx = RxOrInter And 1
                        If Idx = 1 Then gLaserStatus.PLD1_FiberContinuity.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_FiberContinuity.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_FiberContinuity.datTimeStamp = Now
                        Idx = RxOrInter And 2
                        If Idx = 2 Then gLaserStatus.PLD1_FiberOverTemperature.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_FiberOverTemperature.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_FiberOverTemperature.datTimeStamp = Now
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_KeySwitch.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_KeySwitch.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_KeySwitch.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        ' Cooler interlock is read the other way round: bit 3 set stores
                        ' False_Off.
                        If Idx = 8 Then gLaserStatus.PLD1_CoolerInterlockState.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_CoolerInterlockState.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_CoolerInterlockState.datTimeStamp = Now
                        RxOrInter = byRxData(7)
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_EmergencyStopState.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_EmergencyStopState.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_EmergencyStopState.datTimeStamp = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 116
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadLaserInterlockStatus")
                Case &H75 'Read L4 laser interlock data
                    ' Status is byte 2. Byte 3 holds eight channel bits, bit 0 to bit 7, and byte
                    ' 4 the modulator, relay and reset states. Bits 4, 6 and 7 of byte 4 and the
                    ' optional byte 5 mean different things depending on LaserStyle and the
                    ' configuration stored earlier by the 0x21 identity block.
                    If byRxData(2) = 0 Then
                        RxOrInter = byRxData(3)
                        Idx = RxOrInter And 1
                        If Idx = 1 Then gLaserStatus.EstopChannel1.varValue = OnOffStates.True_On Else gLaserStatus.EstopChannel1.varValue = OnOffStates.False_Off
                        gLaserStatus.EstopChannel1.datTimeStamp = Now
                        Idx = RxOrInter And 2
                        If Idx = 2 Then gLaserStatus.EstopChannel2.varValue = OnOffStates.True_On Else gLaserStatus.EstopChannel2.varValue = OnOffStates.False_Off
                        gLaserStatus.EstopChannel2.datTimeStamp = Now
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.ExternalInterlockChannel1.varValue = OnOffStates.True_On Else gLaserStatus.ExternalInterlockChannel1.varValue = OnOffStates.False_Off
                        gLaserStatus.ExternalInterlockChannel1.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.ExternalInterlockChannel2.varValue = OnOffStates.True_On Else gLaserStatus.ExternalInterlockChannel2.varValue = OnOffStates.False_Off
                        gLaserStatus.ExternalInterlockChannel2.datTimeStamp = Now
                        Idx = RxOrInter And 16
                        If Idx = 16 Then gLaserStatus.BDIInterlockChannel1.varValue = OnOffStates.True_On Else gLaserStatus.BDIInterlockChannel1.varValue = OnOffStates.False_Off
                        gLaserStatus.BDIInterlockChannel1.datTimeStamp = Now
                        Idx = RxOrInter And 32
                        If Idx = 32 Then gLaserStatus.BDIInterlockChannel2.varValue = OnOffStates.True_On Else gLaserStatus.BDIInterlockChannel2.varValue = OnOffStates.False_Off
                        gLaserStatus.BDIInterlockChannel2.datTimeStamp = Now
                        Idx = RxOrInter And 64
                        If Idx = 64 Then gLaserStatus.Keyswitch.varValue = OnOffStates.True_On Else gLaserStatus.Keyswitch.varValue = OnOffStates.False_Off
                        gLaserStatus.Keyswitch.datTimeStamp = Now
                        Idx = RxOrInter And 128
                        If Idx = 128 Then gLaserStatus.CoolerInterlock.varValue = OnOffStates.True_On Else gLaserStatus.CoolerInterlock.varValue = OnOffStates.False_Off
                        gLaserStatus.CoolerInterlock.datTimeStamp = Now
                        'char2
                        RxOrInter = byRxData(4)
                        ' Byte 4 bits 0 to 3 have the same meaning for every laser style.
                        Idx = RxOrInter And 1
                        If Idx = 1 Then gLaserStatus.ModulatorState.varValue = OnOffStates.True_On Else gLaserStatus.ModulatorState.varValue = OnOffStates.False_Off
                        gLaserStatus.ModulatorState.datTimeStamp = Now
                        Idx = RxOrInter And 2
                        If Idx = 2 Then gLaserStatus.PiltzState.varValue = OnOffStates.True_On Else gLaserStatus.PiltzState.varValue = OnOffStates.False_Off
                        gLaserStatus.PiltzState.datTimeStamp = Now
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PiltzError.varValue = OnOffStates.True_On Else gLaserStatus.PiltzError.varValue = OnOffStates.False_Off
                        gLaserStatus.PiltzError.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.FCMSState.varValue = OnOffStates.True_On Else gLaserStatus.FCMSState.varValue = OnOffStates.False_Off
                        gLaserStatus.FCMSState.datTimeStamp = Now
                        ' For style 0x81 with build configuration 1 and VhpConfiguration 1, bit 4
                        ' is the FFSInt flag; on every other laser the same bit is fibre
                        ' over-temperature.
                        If gLaserStatus.LaserStyle.varValue = &H81 And gLaserStatus.BuildConfiguration.varValue = 1 And gLaserStatus.VhpConfiguration.varValue = 1 Then
                            Idx = RxOrInter And 16 'High Power Ferrule Force State
                            If Idx = 16 Then gLaserStatus.FFSInt.varValue = OnOffStates.True_On Else gLaserStatus.FFSInt.varValue = OnOffStates.False_Off
                            gLaserStatus.FFSInt.datTimeStamp = Now
                        Else
                            Idx = RxOrInter And 16
                            If Idx = 16 Then gLaserStatus.FiberOverTemp.varValue = OnOffStates.True_On Else gLaserStatus.FiberOverTemp.varValue = OnOffStates.False_Off
                            gLaserStatus.FiberOverTemp.datTimeStamp = Now
                        End If

                        Idx = RxOrInter And 32
                        If Idx = 32 Then gLaserStatus.EstopResetState.varValue = OnOffStates.True_On Else gLaserStatus.EstopResetState.varValue = OnOffStates.False_Off
                        gLaserStatus.EstopResetState.datTimeStamp = Now

                        ' Only style 0x81 reads bits 6 and 7 as the neutral loss and aircon
                        ' interlocks, and reads an optional byte 5 whose bit 0 overwrites the
                        ' fibre over-temperature value set above.
                        If gLaserStatus.LaserStyle.varValue = &H81 Then
                            Idx = RxOrInter And 64
                            If Idx = 64 Then gLaserStatus.NeutralLossInterlockState.varValue = OnOffStates.True_On Else gLaserStatus.NeutralLossInterlockState.varValue = OnOffStates.False_Off
                            gLaserStatus.NeutralLossInterlockState.datTimeStamp = Now

                            Idx = RxOrInter And 128
                            If Idx = 128 Then gLaserStatus.AirconInterlockState.varValue = OnOffStates.True_On Else gLaserStatus.AirconInterlockState.varValue = OnOffStates.False_Off
                            gLaserStatus.AirconInterlockState.datTimeStamp = Now

                            ' Byte 5 is optional, and the length test keeps shorter packets from
                            ' failing into the Catch.
                            If byRxData.Length > 5 Then
                                RxOrInter = byRxData(5)
                                Idx = RxOrInter And 1
                                If Idx = 1 Then gLaserStatus.FiberOverTemp.varValue = OnOffStates.True_On Else gLaserStatus.FiberOverTemp.varValue = OnOffStates.False_Off
                                gLaserStatus.FiberOverTemp.datTimeStamp = Now

                                Idx = RxOrInter And 2
                                If Idx = 2 Then gLaserStatus.CabinetDoorsOpen.varValue = OnOffStates.True_On Else gLaserStatus.CabinetDoorsOpen.varValue = OnOffStates.False_Off
                                gLaserStatus.CabinetDoorsOpen.datTimeStamp = Now

                                Idx = RxOrInter And 4
                                If Idx = 4 Then gLaserStatus.PSUDischargedStatus.varValue = OnOffStates.True_On Else gLaserStatus.PSUDischargedStatus.varValue = OnOffStates.False_Off
                                gLaserStatus.PSUDischargedStatus.datTimeStamp = Now

                                Idx = RxOrInter And 8
                                If Idx = 8 Then gLaserStatus.PSUsReadyStatus.varValue = OnOffStates.True_On Else gLaserStatus.PSUsReadyStatus.varValue = OnOffStates.False_Off
                                gLaserStatus.PSUsReadyStatus.datTimeStamp = Now
                            End If
                        End If
                        ' Style 0x80 gives byte 5 a different layout: relay 2, aircon, two
                        ' work-chamber channels and fibre over-temperature in bit 7. A style that
                        ' is neither 0x80 nor 0x81 ignores byte 5 and bits 6-7 of byte 4.
                        If gLaserStatus.LaserStyle.varValue = &H80 Then
                            If byRxData.Length > 5 Then
                                RxOrInter = byRxData(5)
                                Idx = RxOrInter And 1
                                If Idx = 1 Then gLaserStatus.SafetyRelay2State.varValue = OnOffStates.True_On Else gLaserStatus.SafetyRelay2State.varValue = OnOffStates.False_Off
                                gLaserStatus.SafetyRelay2State.datTimeStamp = Now

                                Idx = RxOrInter And 2
                                If Idx = 2 Then gLaserStatus.AirconInterlockState.varValue = OnOffStates.True_On Else gLaserStatus.AirconInterlockState.varValue = OnOffStates.False_Off
                                gLaserStatus.AirconInterlockState.datTimeStamp = Now

                                Idx = RxOrInter And 4
                                If Idx = 4 Then gLaserStatus.WorkChamberIntChan1.varValue = OnOffStates.True_On Else gLaserStatus.WorkChamberIntChan1.varValue = OnOffStates.False_Off
                                gLaserStatus.WorkChamberIntChan1.datTimeStamp = Now

                                Idx = RxOrInter And 8
                                If Idx = 8 Then gLaserStatus.WorkChamberIntChan2.varValue = OnOffStates.True_On Else gLaserStatus.WorkChamberIntChan2.varValue = OnOffStates.False_Off
                                gLaserStatus.WorkChamberIntChan2.datTimeStamp = Now

                                Idx = RxOrInter And 128
                                If Idx = 128 Then gLaserStatus.FiberOverTemp.varValue = OnOffStates.True_On Else gLaserStatus.FiberOverTemp.varValue = OnOffStates.False_Off
                                gLaserStatus.FiberOverTemp.datTimeStamp = Now
                            End If
                        End If
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 117
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadLaserHPFLInterlockStatus")
                Case &H76     'Read L5 laser interlock data
                    ' This interlock layout has its status in byte 2, then flag bytes 3 to 10 and
                    ' finally byte 19, all decoded bit by bit into the PLD1 and PLD2 records, so
                    ' the packet must be at least 20 bytes long.
                    If byRxData(2) = 0 Then
                        RxOrInter = byRxData(3)
                        Idx = RxOrInter And 1
                        ' Byte 3 uses all eight bits, extending the 0x74 layout with work-chamber
                        ' doors, contactor fault and bulk PSU dump fault in bits 5 to 7.
                        If Idx = 1 Then gLaserStatus.PLD1_EmergencyStopContactFault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_EmergencyStopContactFault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_EmergencyStopContactFault.datTimeStamp = Now
                        Idx = RxOrInter And 2
                        If Idx = 2 Then gLaserStatus.PLD1_ExternalInterlockContactFault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_ExternalInterlockContactFault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_ExternalInterlockContactFault.datTimeStamp = Now
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_WorkchamberDoorsContactFault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_WorkchamberDoorsContactFault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_WorkchamberDoorsContactFault.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.PLD1_EmergencyStopAlarm.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_EmergencyStopAlarm.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_EmergencyStopAlarm.datTimeStamp = Now
                        Idx = RxOrInter And 16
                        If Idx = 16 Then gLaserStatus.PLD1_ExternalInterlockAlarm.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_ExternalInterlockAlarm.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_ExternalInterlockAlarm.datTimeStamp = Now
                        Idx = RxOrInter And 32
                        If Idx = 32 Then gLaserStatus.PLD1_WorkChamberDoorsOutAlarm.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_WorkChamberDoorsOutAlarm.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_WorkChamberDoorsOutAlarm.datTimeStamp = Now
                        Idx = RxOrInter And 64
                        If Idx = 64 Then gLaserStatus.PLD1_ContactorFault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_ContactorFault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_ContactorFault.datTimeStamp = Now
                        Idx = RxOrInter And 128
                        If Idx = 128 Then gLaserStatus.PLD1_BulkPSUDumpFault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_BulkPSUDumpFault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_BulkPSUDumpFault.datTimeStamp = Now
                        'char2
                        RxOrInter = byRxData(4)
                        Idx = RxOrInter And 1
                        If Idx = 1 Then gLaserStatus.PLD1_EmergencyStopContactWarning.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_EmergencyStopContactWarning.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_EmergencyStopContactWarning.datTimeStamp = Now
                        Idx = RxOrInter And 2
                        If Idx = 2 Then gLaserStatus.PLD1_ExternalInterlockContactWarning.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_ExternalInterlockContactWarning.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_ExternalInterlockContactWarning.datTimeStamp = Now
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_WorkchamberDoorsContactWarning.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_WorkchamberDoorsContactWarning.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_WorkchamberDoorsContactWarning.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.PLD1_WorkChamberDoorsWarning.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_WorkChamberDoorsWarning.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_WorkChamberDoorsWarning.datTimeStamp = Now
                        RxOrInter = byRxData(5)
                        ' Several bits in this layout are read the other way round, storing
                        ' False_Off when set. Here these are PSU disable, discharged and all-on in
                        ' byte 5; later come cooler, dump over-temperature, E-stop reset,
                        ' contactor and PLD2 bits.
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.PLD1_ExternalPSUDisable.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_ExternalPSUDisable.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_ExternalPSUDisable.datTimeStamp = Now
                        Idx = RxOrInter And 16
                        If Idx = 16 Then gLaserStatus.PLD1_BulkPSUDischarged.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_BulkPSUDischarged.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_BulkPSUDischarged.datTimeStamp = Now
                        Idx = RxOrInter And 32
                        If Idx = 32 Then gLaserStatus.PLD1_BulkPSUsAllOn.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_BulkPSUsAllOn.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_BulkPSUsAllOn.datTimeStamp = Now
                        'char 3
                        RxOrInter = byRxData(6)
                        ' Byte 6 bits 0 to 3 match the 0x74 layout, and bits 4 to 7 add bulk PSU
                        ' charge, modulator hardware, dump over-temperature and FCMS alarm flags.
                        Idx = RxOrInter And 1
                        If Idx = 1 Then gLaserStatus.PLD1_FiberContinuity.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_FiberContinuity.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_FiberContinuity.datTimeStamp = Now
                        Idx = RxOrInter And 2
                        If Idx = 2 Then gLaserStatus.PLD1_FiberOverTemperature.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_FiberOverTemperature.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_FiberOverTemperature.datTimeStamp = Now
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_KeySwitch.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_KeySwitch.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_KeySwitch.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.PLD1_CoolerInterlockState.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_CoolerInterlockState.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_CoolerInterlockState.datTimeStamp = Now
                        Idx = RxOrInter And 16
                        If Idx = 16 Then gLaserStatus.PLD1_BulkPSUChargeFault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_BulkPSUChargeFault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_BulkPSUChargeFault.datTimeStamp = Now
                        Idx = RxOrInter And 32
                        If Idx = 32 Then gLaserStatus.PLD1_ModulatorHardwareFault.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_ModulatorHardwareFault.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_ModulatorHardwareFault.datTimeStamp = Now
                        Idx = RxOrInter And 64
                        If Idx = 64 Then gLaserStatus.PLD1_BulkPSUDumpOverTemperature.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_BulkPSUDumpOverTemperature.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_BulkPSUDumpOverTemperature.datTimeStamp = Now
                        Idx = RxOrInter And 128
                        If Idx = 128 Then gLaserStatus.PLD1_FCMSAlarm.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_FCMSAlarm.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_FCMSAlarm.datTimeStamp = Now
                        'char4
                        RxOrInter = byRxData(7)
                        ' Byte 7 uses bit 2 for the emergency stop state, plus bits 3 and 4 for
                        ' reset state and status, both reversed.
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_EmergencyStopState.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_EmergencyStopState.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_EmergencyStopState.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.PLD1_EstopResetState.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_EstopResetState.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_EstopResetState.datTimeStamp = Now
                        Idx = RxOrInter And 16
                        If Idx = 16 Then gLaserStatus.PLD1_EstopResetStatus.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_EstopResetStatus.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_EstopResetStatus.datTimeStamp = Now
                        'char5
                        RxOrInter = byRxData(8)
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_ExternalInterlockState.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_ExternalInterlockState.varValue = OnOffStates.False_Off
                        gLaserStatus.PLD1_ExternalInterlockState.datTimeStamp = Now
                        'char6
                        RxOrInter = byRxData(9)
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_WorkChamberDoorsState.varValue = OnOffStates.True_On Else gLaserStatus.PLD1_WorkChamberDoorsState.varValue = OnOffStates.False_Off

                        gLaserStatus.PLD1_WorkChamberDoorsState.datTimeStamp = Now
                        'char7
                        RxOrInter = byRxData(10)
                        ' Byte 10 reads bit 0 for contactor drive 1 and bits 2 and 3 for the two
                        ' contact monitors, all reversed.
                        Idx = RxOrInter And 1
                        If Idx = 1 Then gLaserStatus.PLD1_ContactorDrive1.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_ContactorDrive1.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_ContactorDrive1.datTimeStamp = Now
                        Idx = RxOrInter And 4
                        If Idx = 4 Then gLaserStatus.PLD1_ContactMonitor1.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_ContactMonitor1.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_ContactMonitor1.datTimeStamp = Now
                        Idx = RxOrInter And 8
                        If Idx = 8 Then gLaserStatus.PLD1_ContactMonitor2.varValue = OnOffStates.False_Off Else gLaserStatus.PLD1_ContactMonitor2.varValue = OnOffStates.True_On
                        gLaserStatus.PLD1_ContactMonitor2.datTimeStamp = Now
                        ' Byte 19 supplies two PLD2 outputs, both reversed: bit 0 bulk PSU enable
                        ' and bit 1 contactor drive 2.
                        RxOrInter = byRxData(19)
                        Idx = RxOrInter And 1
                        If Idx = 1 Then gLaserStatus.PLD2_BulkPSUEnable.varValue = OnOffStates.False_Off Else gLaserStatus.PLD2_BulkPSUEnable.varValue = OnOffStates.True_On
                        gLaserStatus.PLD2_BulkPSUEnable.datTimeStamp = Now
                        Idx = RxOrInter And 2
                        If Idx = 2 Then gLaserStatus.PLD2_ContactorDrive2.varValue = OnOffStates.False_Off Else gLaserStatus.PLD2_ContactorDrive2.varValue = OnOffStates.True_On
                        gLaserStatus.PLD2_ContactorDrive2.datTimeStamp = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 118
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadLaserStyle4InterlockStatus")
                Case &H77 'read interlock status byte
                    ' Status is byte 3 and byte 4 is the zone address. Only zone status 0 in byte
                    ' 2 is decoded: byte 5 bits 0-5 and byte 6 bits 0-2 each set one interlock
                    ' record.
                    If byRxData(3) = 0 Then
                        Dim ZoneAddress As Integer = byRxData(4)
                        If (byRxData(2) = 0) Then ' Zone Status 0, Zone Address 1
                            ' Each flag is a single If expression: any non-zero masked value gives
                            ' True_On, so the test does not depend on comparing with the exact bit
                            ' value.
                            gLaserStatus.ExternalInterlockChannel1.varValue = If((byRxData(5) And &H1) <> 0, OnOffStates.True_On, OnOffStates.False_Off)
                            gLaserStatus.ExternalInterlockChannel1.datTimeStamp = Now

                            gLaserStatus.ExternalInterlockChannel2.varValue = If((byRxData(5) And &H2) <> 0, OnOffStates.True_On, OnOffStates.False_Off)
                            gLaserStatus.ExternalInterlockChannel2.datTimeStamp = Now

                            gLaserStatus.CoolerInterlock.varValue = If((byRxData(5) And &H4) <> 0, OnOffStates.True_On, OnOffStates.False_Off)
                            gLaserStatus.CoolerInterlock.datTimeStamp = Now

                            gLaserStatus.FiberOverTemp.varValue = If((byRxData(5) And &H8) <> 0, OnOffStates.True_On, OnOffStates.False_Off)
                            gLaserStatus.FiberOverTemp.datTimeStamp = Now

                            gLaserStatus.FCMSInterlock.varValue = If((byRxData(5) And &H10) <> 0, OnOffStates.True_On, OnOffStates.False_Off)
                            gLaserStatus.FCMSInterlock.datTimeStamp = Now

                            gLaserStatus.SafetyRelayError.varValue = If((byRxData(5) And &H20) <> 0, OnOffStates.True_On, OnOffStates.False_Off)
                            gLaserStatus.SafetyRelayError.datTimeStamp = Now

                            gLaserStatus.SafetyRelayState.varValue = If((byRxData(6) And &H1) <> 0, OnOffStates.True_On, OnOffStates.False_Off)
                            gLaserStatus.SafetyRelayState.datTimeStamp = Now

                            gLaserStatus.PowerRelayState.varValue = If((byRxData(6) And &H2) <> 0, OnOffStates.True_On, OnOffStates.False_Off)
                            gLaserStatus.PowerRelayState.datTimeStamp = Now

                            gLaserStatus.ExternalInterlockResetState.varValue = If((byRxData(6) And &H4) <> 0, OnOffStates.True_On, OnOffStates.False_Off)
                            gLaserStatus.ExternalInterlockResetState.datTimeStamp = Now
                        End If
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 119
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadInterlockStatus")
                Case &H80
                    If byRxData(5) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 128
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    modMessageStack.RemoveMessageFromStack("ProgramControl") '3/28/151.0.57
                Case &H81 'Read memory device manufacturers code
                    ' Status is byte 5; byte 2 is the group, byte 3 the unit and byte 4 the item,
                    ' as in the 0x23 version reply. The manufacturer code and device id are
                    ' two-byte values at 6-7 and 8-9, stored into the same per-unit records that
                    ' hold the version text.
                    If byRxData(5) = 0 Then
                        Select Case byRxData(2)
                            Case 2
                                Select Case byRxData(4)

                                    Case 2
                                        ' Group 2 covers items 2 to 7, with item 7 being flash
                                        ' memory, which has no version counterpart in 0x23. Group
                                        ' 3 covers only item 2.
                                        gLaserStatus.FLCC_DSP_Software(byRxData(3)).MemoryDeviceManufacturersCode.varValue =
                                            TwoBytesToDouble(byRxData(6), byRxData(7))
                                        gLaserStatus.FLCC_DSP_Software(byRxData(3)).MemoryDeviceManufacturersCode.datTimeStamp = Now
                                        gLaserStatus.FLCC_DSP_Software(byRxData(3)).MemoryDeviceID.varValue =
                                            TwoBytesToDouble(byRxData(8), byRxData(9))
                                        gLaserStatus.FLCC_DSP_Software(byRxData(3)).MemoryDeviceID.datTimeStamp = Now
                                    Case 3
                                        gLaserStatus.FLCC_FPGA_Software(byRxData(3)).MemoryDeviceManufacturersCode.varValue =
                                            TwoBytesToDouble(byRxData(6), byRxData(7))
                                        gLaserStatus.FLCC_FPGA_Software(byRxData(3)).MemoryDeviceManufacturersCode.datTimeStamp = Now
                                        gLaserStatus.FLCC_FPGA_Software(byRxData(3)).MemoryDeviceID.varValue =
                                            TwoBytesToDouble(byRxData(8), byRxData(9))
                                        gLaserStatus.FLCC_FPGA_Software(byRxData(3)).MemoryDeviceID.datTimeStamp = Now
                                    Case 4
                                        gLaserStatus.FLCC_InterlockPLD1_Software(byRxData(3)).MemoryDeviceManufacturersCode.varValue =
                                            TwoBytesToDouble(byRxData(6), byRxData(7))
                                        gLaserStatus.FLCC_InterlockPLD1_Software(byRxData(3)).MemoryDeviceManufacturersCode.datTimeStamp = Now
                                        gLaserStatus.FLCC_InterlockPLD1_Software(byRxData(3)).MemoryDeviceID.varValue =
                                            TwoBytesToDouble(byRxData(8), byRxData(9))
                                        gLaserStatus.FLCC_InterlockPLD1_Software(byRxData(3)).MemoryDeviceID.datTimeStamp = Now
                                    Case 5
                                        gLaserStatus.FLCC_InterlockPLD2_Software(byRxData(3)).MemoryDeviceManufacturersCode.varValue =
                                            TwoBytesToDouble(byRxData(6), byRxData(7))
                                        gLaserStatus.FLCC_InterlockPLD2_Software(byRxData(3)).MemoryDeviceManufacturersCode.datTimeStamp = Now
                                        gLaserStatus.FLCC_InterlockPLD2_Software(byRxData(3)).MemoryDeviceID.varValue =
                                            TwoBytesToDouble(byRxData(8), byRxData(9))
                                        gLaserStatus.FLCC_InterlockPLD2_Software(byRxData(3)).MemoryDeviceID.datTimeStamp = Now
                                    Case 6
                                        gLaserStatus.FLCC_DecodePLD_Software(byRxData(3)).MemoryDeviceManufacturersCode.varValue =
                                            TwoBytesToDouble(byRxData(6), byRxData(7))
                                        gLaserStatus.FLCC_DecodePLD_Software(byRxData(3)).MemoryDeviceManufacturersCode.datTimeStamp = Now
                                        gLaserStatus.FLCC_DecodePLD_Software(byRxData(3)).MemoryDeviceID.varValue = TwoBytesToDouble(byRxData(8), byRxData(9))
                                        gLaserStatus.FLCC_DecodePLD_Software(byRxData(3)).MemoryDeviceID.datTimeStamp = Now
                                    Case 7
                                        gLaserStatus.FLCC_FlashMemory(byRxData(3)).MemoryDeviceManufacturersCode.varValue =
                                            TwoBytesToDouble(byRxData(6), byRxData(7))
                                        gLaserStatus.FLCC_FlashMemory(byRxData(3)).MemoryDeviceManufacturersCode.datTimeStamp = Now
                                        gLaserStatus.FLCC_FlashMemory(byRxData(3)).MemoryDeviceID.varValue = TwoBytesToDouble(byRxData(8), byRxData(9))
                                        gLaserStatus.FLCC_FlashMemory(byRxData(3)).MemoryDeviceID.datTimeStamp = Now
                                End Select
                            Case 3
                                Select Case byRxData(4)
                                    Case 2
                                        gLaserStatus.FLCM_PIC_Software(byRxData(3)).MemoryDeviceManufacturersCode.varValue =
                                            TwoBytesToDouble(byRxData(6), byRxData(7))
                                        gLaserStatus.FLCM_PIC_Software(byRxData(3)).MemoryDeviceManufacturersCode.datTimeStamp = Now
                                        gLaserStatus.FLCM_PIC_Software(byRxData(3)).MemoryDeviceID.varValue =
                                            TwoBytesToDouble(byRxData(8), byRxData(9))
                                        gLaserStatus.FLCM_PIC_Software(byRxData(3)).MemoryDeviceID.datTimeStamp = Now
                                End Select

                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 129
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    ' One fixed key is cleared for every group and item.
                    modMessageStack.RemoveMessageFromStack("ReadMemoryDeviceManufacturersCode")
                Case &H82 'Memory Write
                    If byRxData(5) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 130
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    modMessageStack.RemoveMessageFromStack("MemoryWrite")
                Case &H83 'reads memory
                    'data packet:  83char N char1 char2 0=no error
                    If byRxData(9) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 131
                        byDataFromLaser(2) = byRxData(9)
                    Else
                        ' On success the payload starts at byte 10 and is UBound - 9 bytes long.
                        ' Bytes 7-8 give the block address that selects where the payload goes
                        ' below.
                        Dim blockaddress As Integer = TwoBytesToDouble(byRxData(7), byRxData(8))
                        ' While a download is active, every payload is appended to the shared
                        ' StatusRecords.MemoryContents list. The list is emptied only when the
                        ' four-byte address in bytes 5-8 is 0x30000 or 0x200000, so a download has
                        ' to start its reads at one of those addresses or older bytes stay at the
                        ' front.
                        If DownloadFunctionActiveState Then 'Has to be used when a download is active into a file 1.0.46
                            Dim MemLoc As Integer = FourBytesToDouble(byRxData(5), byRxData(6), byRxData(7), byRxData(8))
                            If MemLoc = &H30000 Or MemLoc = &H200000 Then
                                StatusRecords.MemoryContents.Clear()
                            End If
                            ' Appending in arrival order means the list follows the order of the
                            ' replies, not the memory addresses.
                            For RxIdx = 10 To UBound(byRxData)
                                StatusRecords.MemoryContents.Add(byRxData(RxIdx))
                            Next
                        Else 'Has to be used if not actually downloading in a track bar session 1.0.45
                            ' A four-byte payload from block 220, i.e. a 14-byte packet, goes to
                            ' MemorySpareBlock. Any other payload size from block 220 takes the P4
                            ' branch below.
                            If UBound(byRxData) - 9 = 4 And blockaddress = 220 Then  'This is from a page 4 read so just extract the length byte
                                For RxIdx = 10 To UBound(byRxData)
                                    gLaserStatus.MemorySpareBlock(RxIdx - 10).varValue = byRxData(RxIdx)
                                    gLaserStatus.MemorySpareBlock(RxIdx - 10).datTimeStamp = Now
                                Next
                            ElseIf blockaddress = 124 Then
                                ' Paged blocks 124, 178, 182, 220 and 222 each resize their P1 to
                                ' P5 store to the payload length before copying, so each store
                                ' holds exactly the last payload read for that page.
                                gLaserStatus.ResizeMemP1(UBound(byRxData) - 9)
                                For RxIdx = 10 To UBound(byRxData)
                                    gLaserStatus.MemoryBlockP1(RxIdx - 10).varValue = byRxData(RxIdx)
                                    gLaserStatus.MemoryBlockP1(RxIdx - 10).datTimeStamp = Now
                                Next
                            ElseIf blockaddress = 178 Then
                                gLaserStatus.ResizeMemP2(UBound(byRxData) - 9)
                                For RxIdx = 10 To UBound(byRxData)
                                    gLaserStatus.MemoryBlockP2(RxIdx - 10).varValue = byRxData(RxIdx)
                                    gLaserStatus.MemoryBlockP2(RxIdx - 10).datTimeStamp = Now
                                Next
                            ElseIf blockaddress = 182 Then
                                gLaserStatus.ResizeMemP3(UBound(byRxData) - 9)
                                For RxIdx = 10 To UBound(byRxData)
                                    gLaserStatus.MemoryBlockP3(RxIdx - 10).varValue = byRxData(RxIdx)
                                    gLaserStatus.MemoryBlockP3(RxIdx - 10).datTimeStamp = Now
                                Next
                            ElseIf blockaddress = 220 Then
                                gLaserStatus.ResizeMemP4(UBound(byRxData) - 9)
                                For RxIdx = 10 To UBound(byRxData)
                                    gLaserStatus.MemoryBlockP4(RxIdx - 10).varValue = byRxData(RxIdx)
                                    gLaserStatus.MemoryBlockP4(RxIdx - 10).datTimeStamp = Now
                                Next
                            ElseIf blockaddress = 222 Then
                                gLaserStatus.ResizeMemP5(UBound(byRxData) - 9)
                                For RxIdx = 10 To UBound(byRxData)
                                    gLaserStatus.MemoryBlockP5(RxIdx - 10).varValue = byRxData(RxIdx)
                                    gLaserStatus.MemoryBlockP5(RxIdx - 10).datTimeStamp = Now
                                Next
                            ElseIf blockaddress = 162 Then
                                ' Blocks 162 and 168 share MemoryReadBlock: block 162 fills it
                                ' from index 0 and block 168 from index 6, so reading 162 and then
                                ' 168 lays 168's payload over entries 6 onward.
                                For RxIdx = 10 To UBound(byRxData)
                                    gLaserStatus.MemoryReadBlock(RxIdx - 10).varValue = byRxData(RxIdx)
                                    gLaserStatus.MemoryReadBlock(RxIdx - 10).datTimeStamp = Now
                                Next
                            ElseIf blockaddress = 168 Then
                                For RxIdx = 10 To UBound(byRxData)
                                    gLaserStatus.MemoryReadBlock(RxIdx - 10 + 6).varValue = byRxData(RxIdx)
                                    gLaserStatus.MemoryReadBlock(RxIdx - 10 + 6).datTimeStamp = Now
                                Next
                            ElseIf blockaddress = 70 Then 'simmer data value
                                ' The simmer level comes from bytes 24-25 on a 0-4095 scale. The
                                ' raw value is scaled to thousandths of 4095, 0.5 is added, the
                                ' result is divided by ten, and only the first three characters of
                                ' its text are kept. A raw 4095 gives (1000 + 0.5) / 10 = 100.05
                                ' and is stored as "100".
                                Dim simmerLevel As Double = byRxData(24)
                                simmerLevel = simmerLevel * 256 + byRxData(25)
                                simmerLevel = ((simmerLevel * 1000) / 4095 + 0.5) / 10
                                gLaserStatus.SimmerLevelMem.varValue = simmerLevel.ToString.Substring(0, 3)
                                gLaserStatus.SimmerLevelMem.datTimeStamp = Now
                            End If
                        End If
                        ' The length is recorded on both paths, so during a download it describes
                        ' the chunk just appended.
                        gLaserStatus.MemoryReadBlockLength.varValue = UBound(byRxData) - 9
                        gLaserStatus.MemoryReadBlockLength.datTimeStamp = Now
                        If blockaddress = 168 Then gLaserStatus.MemoryReadBlockLength.varValue = 26
                    End If
                    ' Every memory read clears the same key whatever the block address, so pending
                    ' reads are not told apart by address here.
                    modMessageStack.RemoveMessageFromStack("MemoryRead")
                Case &H86 'erase memory
                    'data packet: blank reply from laser
                    If byRxData(5) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 134
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    modMessageStack.RemoveMessageFromStack("MemoryErase")
                Case &H92 'set interface configuration 0x92:char:char: adds nulls
                    'data packet: blank reply from laser
                    If byRxData(4) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 146
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetInterfaceConfiguration")
                Case &H93 'read interface configuration 0x93:char:char1:char2: no nulls
                    ' Status is byte 4 and byte 2 picks the interface: 1 for serial, 3 for TCP/IP.
                    If byRxData(4) = 0 Then
                        Select Case byRxData(2)
                            Case 1
                                ' Only a byte 5 of exactly 1 counts as enabled; any other value
                                ' stores False_Off. Byte 6 is the watchdog timeout, stored raw.
                                If byRxData(5) = &H1 Then
                                    gLaserStatus.SerialWatchdogEnabledState.varValue = FeatureStatus.True_On
                                Else
                                    gLaserStatus.SerialWatchdogEnabledState.varValue = FeatureStatus.False_Off
                                End If
                                gLaserStatus.SerialWatchdogEnabledState.datTimeStamp = Now
                                gLaserStatus.SerialWatchdogTimeoutPeriod.varValue = byRxData(6)
                                gLaserStatus.SerialWatchdogTimeoutPeriod.datTimeStamp = Now
                            Case 3
                                If byRxData(5) = &H1 Then
                                    gLaserStatus.TCPIPWatchdogEnabledState.varValue = FeatureStatus.True_On
                                Else
                                    gLaserStatus.TCPIPWatchdogEnabledState.varValue = FeatureStatus.False_Off
                                End If
                                gLaserStatus.TCPIPWatchdogEnabledState.datTimeStamp = Now
                                gLaserStatus.TCPIPWatchdogTimeoutPeriod.varValue = byRxData(6)
                                gLaserStatus.TCPIPWatchdogTimeoutPeriod.datTimeStamp = Now
                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 147
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadInterfaceConfiguration")
                Case &H94 'set ethernet configuration
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 148
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetEthernetConfiguration")
                Case &H95 'read ethernet configuration
                    ' Status is byte 2, and bit 0 of byte 4 gives the address mode.
                    If byRxData(2) = 0 Then
                        RxOrInter = byRxData(4)
                        Idx = RxOrInter And 1
                        If Idx = 1 Then gLaserStatus.TCPIPAddressMode.varValue = FeatureStatus.True_On Else gLaserStatus.TCPIPAddressMode.varValue = FeatureStatus.False_Off
                        gLaserStatus.TCPIPAddressMode.datTimeStamp = Now
                        s = ""
                        ' The fixed address (17-20), subnet mask (25-28) and gateway (41-44) are
                        ' each four bytes written in decimal and joined with dots, so bytes a, b,
                        ' c, d become "a.b.c.d" once TrimEnd removes the final dot.
                        For Index As UInt16 = 17 To 20
                            s &= byRxData(Index) & "."
                        Next
                        s = s.TrimEnd("."c)
                        gLaserStatus.TCPIPFixedModeAddress.varValue = s
                        gLaserStatus.TCPIPFixedModeAddress.datTimeStamp = Now

                        s = ""
                        For Index As UInt16 = 25 To 28
                            s &= byRxData(Index) & "."
                        Next
                        s = s.TrimEnd("."c)
                        gLaserStatus.TCPIPSubnetMask.varValue = s
                        gLaserStatus.TCPIPSubnetMask.datTimeStamp = Now

                        s = ""
                        For Index As UInt16 = 41 To 44
                            s &= byRxData(Index) & "."
                        Next
                        s = s.TrimEnd("."c)
                        gLaserStatus.TCPIPDefaultGateway.varValue = s
                        gLaserStatus.TCPIPDefaultGateway.datTimeStamp = Now

                        ' The host port is the two-byte value at 45-46, so the packet needs at
                        ' least 47 bytes.
                        gLaserStatus.TCPIPHostPortAddress1.varValue = TwoBytesToDouble(byRxData(45), byRxData(46))
                        gLaserStatus.TCPIPHostPortAddress1.datTimeStamp = Now
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 149
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadEthernetConfiguration")
                Case &HA4 'reads alarm value
                    If byRxData(2) = 0 Then
                        ' The format of the alarm number depends on packet length. Exactly 5 bytes
                        ' is the two-byte number at 3-4. A longer packet carries a four-byte code
                        ' turned into text by ConvertBytesToAlarmWarnCode. A 3- or 4-byte packet
                        ' stores "0".
                        If byRxData.Length = 5 Then 'keeps compatibility with older versions of laser
                            gLaserStatus.AlarmNumber.varValue = TwoBytesToDouble(byRxData(3), byRxData(4)).ToString
                            gLaserStatus.AlarmNumber.datTimeStamp = Now
                        ElseIf byRxData.Length > 5 Then
                            gLaserStatus.AlarmNumber.varValue = ConvertBytesToAlarmWarnCode(byRxData(3), byRxData(4), byRxData(5), byRxData(6))
                            gLaserStatus.AlarmNumber.datTimeStamp = Now
                        Else
                            gLaserStatus.AlarmNumber.varValue = "0"
                        End If

                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 164
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadAlarmValue") '3/28/151.0.57

                Case &HA5 'reads warning values M,0,0,Read Warning Values,NNNN,NNNN,NNNN OR M,0,0,Read Warning Values,NNNNNNNN,NNNNNNNN,NNNNNNNN
                    ' The warning count in bytes 3-4 is stored as text, and the list is rebuilt
                    ' from empty on each reply, with single spaces between entries.
                    If byRxData(2) = 0 Then
                        gLaserStatus.NumberOfWarnings.varValue = TwoBytesToDouble(byRxData(3), byRxData(4)).ToString
                        gLaserStatus.NumberOfWarnings.datTimeStamp = Now
                        gLaserStatus.WarningNumbers.varValue = ""
                        ' Both this comparison and the loop bounds rely on Visual Basic converting
                        ' the stored count text back to a number.
                        If gLaserStatus.NumberOfWarnings.varValue > 0 Then
                            Dim length As Integer = byRxData.Length - 5
                            ' Bytes per warning is (Length - 5) / count. Three warnings in an
                            ' 11-byte packet give 6 / 3 = 2, the older format; in a 17-byte packet
                            ' they give 12 / 3 = 4, the code format.
                            Dim bytes As Integer = length / gLaserStatus.NumberOfWarnings.varValue
                            If bytes = 2 Then 'keeps compatibility with older laser versions
                                For i As Short = 1 To CShort(gLaserStatus.NumberOfWarnings.varValue)
                                    If i > 1 Then
                                        gLaserStatus.WarningNumbers.varValue &= " "
                                    End If
                                    ' Old format: warning i is the two bytes at 3 + 2i and 4 + 2i,
                                    ' so the first warning is bytes 5-6 and the second 7-8.
                                    gLaserStatus.WarningNumbers.varValue &= Format(TwoBytesToDouble(byRxData(3 + i * 2), byRxData(4 + i * 2)), "")
                                    gLaserStatus.WarningNumbers.datTimeStamp = Now
                                Next
                            Else
                                ' Code format: each warning is four bytes, starting at byte 5 and
                                ' stepping by four, converted by ConvertBytesToAlarmWarnCode.
                                Dim count As Integer = 5
                                For i As Short = 1 To CShort(gLaserStatus.NumberOfWarnings.varValue)
                                    If i > 1 Then
                                        gLaserStatus.WarningNumbers.varValue &= " "
                                    End If
                                    gLaserStatus.WarningNumbers.varValue &= ConvertBytesToAlarmWarnCode(byRxData(count), byRxData(count + 1), byRxData(count + 2), byRxData(count + 3))
                                    gLaserStatus.WarningNumbers.datTimeStamp = Now
                                    count += 4
                                Next
                            End If
                        Else
                            ' A count of zero leaves the list as "0" rather than empty.
                            gLaserStatus.WarningNumbers.varValue = "0"
                        End If
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 165
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadWarningValues") '3/28/151.0.57
                Case &HA6 'reads event logs
                    ' Status is byte 2. Byte 4 is the entry number and byte 3 the log pointer, and
                    ' each is accepted only in 1 to 60. The inner Try swallows any exception while
                    ' the entry is built, so a bad entry is dropped without changing the result
                    ' code or skipping the stack removal.
                    If byRxData(2) = 0 Then
                        Try
                            Dim sTemp As New List(Of String)
                            ' The entry becomes a list of five strings: entry number, time,
                            ' two-byte value from 10-11, byte 12, and two-byte value from 13-14.
                            If byRxData(4) >= 1 And byRxData(4) <= 60 Then
                                sTemp.Add(byRxData(4).ToString)
                            Else
                                ' An out-of-range entry number is recorded as 255, and the range
                                ' test before storing then rejects it, so such entries are not
                                ' saved.
                                sTemp.Add(&HFF)
                            End If
                            ' When the pointer byte is outside 1 to 60, no time or values are
                            ' built and nothing is stored in EventLogs.
                            If byRxData(3) >= 1 And byRxData(3) <= 60 Then
                                gLaserStatus.EventLogPointer.varValue = byRxData(3)
                                gLaserStatus.EventLogPointer.datTimeStamp = (Now.ToString)
                                Try
                                    ' The time bytes run minute 5, hour 6, day 7, month 8 and
                                    ' two-digit year 9. A year byte outside 1-99 falls back to
                                    ' 2000, a month outside 1-12 to January, hours over 23 and
                                    ' minutes over 59 to 1.
                                    Dim year As Integer = If(byRxData(9) >= 1 And byRxData(9) <= 99, 2000 + byRxData(9), 2000)
                                    Dim month As Integer = If(byRxData(8) >= 1 And byRxData(8) <= 12, byRxData(8), 1)
                                    Dim days As Integer
                                    Select Case month
                                        Case 9, 4, 6
                                            days = 30
                                        Case 1, 3, 5, 7, 8, 10, 11, 12
                                            days = 31
                                        Case Else
                                            'Leap year check
                                            days = If(DateTime.IsLeapYear(year), 29, 28)
                                    End Select
                                    ' The day is checked against the length of the month,
                                    ' including leap years via DateTime.IsLeapYear, so day 30 in
                                    ' month 2 falls back to day 1 instead of making the DateTime
                                    ' constructor throw.
                                    Dim day = If(byRxData(7) >= 1 And byRxData(7) <= days, byRxData(7), 1)
                                    Dim hours = If(byRxData(6) <= 23, byRxData(6), 1)
                                    Dim minutes = If(byRxData(5) <= 59, byRxData(5), 1)
                                    Dim td = New DateTime(year, month, day, hours, minutes, 0)
                                    sTemp.Add(td.ToString)
                                Catch
                                    ' If building the time still fails, the text of a default
                                    ' DateTime is stored, so the list keeps its five positions.
                                    sTemp.Add(CStr(New DateTime))
                                End Try
                                ' The remaining three fields need bytes up to 14; a shorter packet
                                ' throws here and the inner Catch drops the entry.
                                sTemp.Add((TwoBytesToDouble(byRxData(10), byRxData(11)).ToString))
                                sTemp.Add(byRxData(12).ToString)
                                sTemp.Add(TwoBytesToDouble(byRxData(13), byRxData(14)).ToString)
                                ' The entry is stored at index number - 1, so entry 1 fills
                                ' EventLogs(0) and entry 60 fills EventLogs(59).
                                If CDbl(sTemp(0)) >= 1 And CDbl(sTemp(0)) <= 60 Then
                                    gLaserStatus.EventLogs(CDbl(sTemp(0)) - 1) = sTemp
                                End If
                            End If
                        Catch

                        End Try
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 166
                        byDataFromLaser(2) = byRxData(2)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadEventLogs")
                Case &HF4 'm,0,0,8,CC,8,RRSSSSEEEEAAAABBBBTT,L,nnnn
                    ' Status is byte 3 and the sub-type is byte 2. Types 1 and 52 set the
                    ' burn-back flag from bit 0 of byte 4, and type 1 adds the sample and delay
                    ' times, threshold, failure count and safe-mode pulse count.
                    If (byRxData(3) = 0) Then
                        Select Case byRxData(2)
                            Case 1
                                RxOrInter = byRxData(4)
                                Idx = RxOrInter And 1
                                If Idx = 1 Then gLaserStatus.BurnBackProtectionEnabled.varValue = OnOffStates.True_On Else gLaserStatus.BurnBackProtectionEnabled.varValue = OnOffStates.False_Off
                                gLaserStatus.BurnBackProtectionEnabled.datTimeStamp = Now

                                gLaserStatus.BurnBackProtectionSampleTime.varValue = TwoBytesToDouble(byRxData(5), byRxData(6))
                                gLaserStatus.BurnBackProtectionSampleTime.datTimeStamp = Now

                                gLaserStatus.BurnBackProtectionPhaseDelayTime.varValue = TwoBytesToDouble(byRxData(7), byRxData(8))
                                gLaserStatus.BurnBackProtectionPhaseDelayTime.datTimeStamp = Now

                                gLaserStatus.BurnBackProtectionThreshold.varValue = byRxData(9)
                                gLaserStatus.BurnBackProtectionThreshold.datTimeStamp = Now

                                gLaserStatus.BurnBackProtectionFailureCount.varValue = byRxData(10)
                                gLaserStatus.BurnBackProtectionFailureCount.datTimeStamp = Now

                                gLaserStatus.SafeModeRecoveryPulseCount.varValue = byRxData(11)
                                gLaserStatus.SafeModeRecoveryPulseCount.datTimeStamp = Now
                            Case 2
                                RxOrInter = byRxData(4)
                                Idx = RxOrInter And 1
                                If Idx = 1 Then gLaserStatus.CoreBackReflectionProtectionEnabled.varValue = OnOffStates.True_On Else gLaserStatus.CoreBackReflectionProtectionEnabled.varValue = OnOffStates.False_Off
                                gLaserStatus.CoreBackReflectionProtectionEnabled.datTimeStamp = Now

                                ' Type 2 sets the core back-reflection flag and adds ten limits
                                ' and times from byte 5 to 22, two of them single bytes at 15 and
                                ' 18.
                                gLaserStatus.BackReflectionProtectionAbsTempAlarm.varValue = TwoBytesToDouble(byRxData(5), byRxData(6))
                                gLaserStatus.BackReflectionProtectionAbsTempAlarm.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionAbsTempWarning.varValue = TwoBytesToDouble(byRxData(7), byRxData(8))
                                gLaserStatus.BackReflectionProtectionAbsTempWarning.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionDiffTempAlarm.varValue = TwoBytesToDouble(byRxData(9), byRxData(10))
                                gLaserStatus.BackReflectionProtectionDiffTempAlarm.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionDiffTempWarning.varValue = TwoBytesToDouble(byRxData(11), byRxData(12))
                                gLaserStatus.BackReflectionProtectionDiffTempWarning.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionWarningLevel.varValue = TwoBytesToDouble(byRxData(13), byRxData(14))
                                gLaserStatus.BackReflectionProtectionWarningLevel.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionWarningTime.varValue = byRxData(15)
                                gLaserStatus.BackReflectionProtectionWarningTime.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionAlarmLevel.varValue = TwoBytesToDouble(byRxData(16), byRxData(17))
                                gLaserStatus.BackReflectionProtectionAlarmLevel.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionAlarmTime.varValue = byRxData(18)
                                gLaserStatus.BackReflectionProtectionAlarmTime.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionBackstopAlarmLevel.varValue = TwoBytesToDouble(byRxData(19), byRxData(20))
                                gLaserStatus.BackReflectionProtectionBackstopAlarmLevel.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionBackstopAlarmTime.varValue = TwoBytesToDouble(byRxData(21), byRxData(22))
                                gLaserStatus.BackReflectionProtectionBackstopAlarmTime.datTimeStamp = Now
                            Case 50
                                RxOrInter = byRxData(4)
                                Idx = RxOrInter And 1
                                If Idx = 1 Then gLaserStatus.CoreBackReflectionProtectionEnabled.varValue = OnOffStates.True_On Else gLaserStatus.CoreBackReflectionProtectionEnabled.varValue = OnOffStates.False_Off
                                gLaserStatus.CoreBackReflectionProtectionEnabled.datTimeStamp = Now
                            ' Type 50 sets only the core back-reflection flag. Type 51 sets the
                            ' CMS flag and the two absolute temperature limits, sharing those
                            ' records with type 2.
                            Case 51
                                RxOrInter = byRxData(4)
                                Idx = RxOrInter And 1
                                If Idx = 1 Then gLaserStatus.CmsBackReflectionProtectionEnabled.varValue = OnOffStates.True_On Else gLaserStatus.CmsBackReflectionProtectionEnabled.varValue = OnOffStates.False_Off
                                gLaserStatus.CmsBackReflectionProtectionEnabled.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionAbsTempAlarm.varValue = TwoBytesToDouble(byRxData(5), byRxData(6))
                                gLaserStatus.BackReflectionProtectionAbsTempAlarm.datTimeStamp = Now
                                gLaserStatus.BackReflectionProtectionAbsTempWarning.varValue = TwoBytesToDouble(byRxData(7), byRxData(8))
                                gLaserStatus.BackReflectionProtectionAbsTempWarning.datTimeStamp = Now

                            Case 52
                                RxOrInter = byRxData(4)
                                Idx = RxOrInter And 1
                                If Idx = 1 Then gLaserStatus.BurnBackProtectionEnabled.varValue = OnOffStates.True_On Else gLaserStatus.BurnBackProtectionEnabled.varValue = OnOffStates.False_Off
                                gLaserStatus.BurnBackProtectionEnabled.datTimeStamp = Now
                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 244
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadProtectionModeConfiguration")
                Case &HF7 'sets protected variable zone parameter
                    If byRxData(5) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 247
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetProtectedVariableZoneParameter," & Format(byRxData(4), ""))
                Case &HF8 'reads protected variable zone parameter
                    ' Status is byte 5 and the parameter is byte 4. Parameters 5 and 6 store the
                    ' four-byte calibration factor and offset as plain numbers, not
                    ' value-and-timestamp records.
                    If byRxData(5) = 0 Then
                        Dim ZoneAddress As Integer = byRxData(2)
                        Dim Data As Integer = byRxData(3)
                        Select Case byRxData(4)
                            Case 5
                                gLaserStatus.PowerCalibrationFactor = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))

                            Case 6
                                gLaserStatus.PowerCalibrationOffset = FourBytesToDouble(byRxData(6), byRxData(7), byRxData(8), byRxData(9))

                            Case 13
                                ' Parameter 13 keeps bytes 6 to 9 as a fresh four-byte array,
                                ' replacing the previous array rather than copying into it.
                                gLaserStatus.TemperatureCompensationFourTemps = {byRxData(6), byRxData(7), byRxData(8), byRxData(9)}
                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 248
                        byDataFromLaser(2) = byRxData(5)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadProtectedVariableZoneParameter," & Format(byRxData(4), ""))
                Case &HFC 'read cooling config
                    ' Status is byte 4. Type 1 gives the max and min fan speed temperatures and
                    ' the fan run-on time as two-byte values at 5-6, 7-8 and 9-10.
                    If byRxData(4) = 0 Then
                        Select Case byRxData(2)
                            Case 1
                                gLaserStatus.MaxFanSpeedTemperature.varValue = TwoBytesToDouble(byRxData(5), byRxData(6))
                                gLaserStatus.MaxFanSpeedTemperature.datTimeStamp = Now
                                gLaserStatus.MinFanSpeedTemperature.varValue = TwoBytesToDouble(byRxData(7), byRxData(8))
                                gLaserStatus.MinFanSpeedTemperature.datTimeStamp = Now
                                gLaserStatus.FanRunOnTime.varValue = TwoBytesToDouble(byRxData(9), byRxData(10))
                                gLaserStatus.FanRunOnTime.datTimeStamp = Now
                        End Select
                    Else
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 252
                        byDataFromLaser(2) = byRxData(4)
                    End If
                    modMessageStack.RemoveMessageFromStack("ReadCoolingConfiguration")

                Case &HFD 'm,0,0,Set Laser Modules Configured,L,
                    If byRxData(2) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 253
                    End If
                    modMessageStack.RemoveMessageFromStack("SetLaserModulesConfigured")
                Case &HFE
                    ' The general purpose set reply keeps its status in byte 3.
                    If byRxData(3) <> 0 Then
                        byDataFromLaser(0) = 13
                        byDataFromLaser(1) = 254
                        byDataFromLaser(2) = byRxData(3)
                    End If
                    modMessageStack.RemoveMessageFromStack("SetGeneralPurpose")
            End Select
            If byDataFromLaser(0) = 13 Then byDataFromLaser(0) = 13
            ' Reached for every packet that decoded without an exception, whether or not the laser
            ' reported an error; the caller tells 0 from 13 by byte 0 of the result.
            Return byDataFromLaser

        Catch ex As Exception
            ' Any exception during decoding, such as reading past the end of a short packet,
            ' returns 13 with the command code and 0xFE, so 0xFE in result byte 2 marks a decode
            ' failure rather than a status from the laser. Records written before the exception
            ' keep their new values, and the stack entry for the command is not removed.
            byDataFromLaser(0) = 13
            byDataFromLaser(1) = byRxData(1)
            byDataFromLaser(2) = &HFE
            Return byDataFromLaser
        End Try


    End Function

End Module
