' Writes one module's analogue readings into a column of dgAnalogue, taking each value from the
' RedPower arrays in data at index rtModId. Rows are filled in a fixed order by stepping rowIndex,
' so the grid must already hold at least 13 rows in that order. The water-cooled flag in
' clsLaserSpec decides whether the thermistor 5 and dew point rows are shown or the last two fan
' rows are.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Design
Imports System.Runtime.Remoting
Imports LaserData
Imports FiberView.My.Resources


Partial Public Class frmLaserModules
    Inherits System.Windows.Forms.Form

    Private Sub UpdateDgAnalogue()

        ' The column index is looked up by module id in dgDetails but used in dgAnalogue, so both
        ' grids must keep their module columns in the same order.
        Dim intColIndex As Integer = dgDetails.Columns(rtModId.ToString).Index
        Dim rowIndex As Integer = 0

        Dim currentCell As DataGridViewCell
        Dim analogLevel As Double
        Dim intDecimal As Integer

        'BDO Voltage
        currentCell = dgAnalogue.Item(intColIndex, rowIndex)
        ' The raw count is scaled against 4095; for example, 2048 gives 2048/4095*100 ≈ 50.01
        ' before it is formatted to zero decimal places.
        analogLevel = (data.RedPower_BDOVoltage(rtModId) / 4095) * 100
        intDecimal = 0
        ' A raw value of zero or below shows the literal "0%" instead of a computed figure.
        currentCell.Value = IIf(data.RedPower_BDOVoltage(rtModId) > 0, ConvertValueToStringDecimalPlace(analogLevel, intDecimal) & "%", "0%")
        rowIndex += 1

        'External Set point control
        currentCell = dgAnalogue.Item(intColIndex, rowIndex)
        ' The set point is stored in tenths, so a raw 455 shows as 45.5%.
        currentCell.Value = IIf(data.RedPower_ExtSetpoint(rtModId) > 0, Format(data.RedPower_ExtSetpoint(rtModId) / 10, "") & "%", "0%")
        rowIndex += 1

        'Power Diode Out F1
        currentCell = dgAnalogue.Item(intColIndex, rowIndex)
        intDecimal = 0
        ' The diode outputs scale to 150 rather than 100, so a full-scale raw 4095 shows as 150%
        ' and about 2730 shows as 100%.
        analogLevel = (data.RedPower_PDOF1(rtModId) / 4095) * 150
        currentCell.Value = IIf(data.RedPower_PDOF1(rtModId) > 0, ConvertValueToStringDecimalPlace(analogLevel, intDecimal) & "%", "0%")
        rowIndex += 1

        'PDOF 2
        currentCell = dgAnalogue.Item(intColIndex, rowIndex)
        ' PDOF2 is shown with one decimal place, while PDOF1 is shown with none.
        intDecimal = 1
        analogLevel = (data.RedPower_PDOF2(rtModId) / 4095) * 150
        currentCell.Value = IIf(data.RedPower_PDOF2(rtModId) > 0, ConvertValueToStringDecimalPlace(analogLevel, intDecimal) & "%", "0%")
        rowIndex += 1

        'Thermistor 1
        currentCell = dgAnalogue.Item(intColIndex, rowIndex)
        ' Temperatures are shown unscaled, and any reading of zero or below displays as 0.0
        ' degrees.
        currentCell.Value = IIf(data.RedPower_Therm1(rtModId) > 0, Format(data.RedPower_Therm1(rtModId), "") & FiberViewResource.rs_DegreesCSymbol, "0.0" & FiberViewResource.rs_DegreesCSymbol)
        rowIndex += 1

        'Thermistor 2
        currentCell = dgAnalogue.Item(intColIndex, rowIndex)
        currentCell.Value = IIf(data.RedPower_Therm2(rtModId) > 0, Format(data.RedPower_Therm2(rtModId), "") & FiberViewResource.rs_DegreesCSymbol, "0.0" & FiberViewResource.rs_DegreesCSymbol)
        rowIndex += 1

        'Thermistor 4
        currentCell = dgAnalogue.Item(intColIndex, rowIndex)
        currentCell.Value = IIf(data.RedPower_Therm4(rtModId) > 0, Format(data.RedPower_Therm4(rtModId), "") & FiberViewResource.rs_DegreesCSymbol, "0.0" & FiberViewResource.rs_DegreesCSymbol)
        rowIndex += 1

        'Thermistor 5 - Water Cooled
        If clsLaserSpec.booWaterCooled Then
            ' Visibility is set on every call so that a change in the cooling setting takes effect
            ' on the next refresh.
            dgAnalogue.Rows.Item(rowIndex).Visible = True
            currentCell = dgAnalogue.Item(intColIndex, rowIndex)
            currentCell.Value = IIf(data.RedPower_Therm5(rtModId) > 0, Format(data.RedPower_Therm5(rtModId), "") & FiberViewResource.rs_DegreesCSymbol, "0.0" & FiberViewResource.rs_DegreesCSymbol)
        Else
            dgAnalogue.Rows.Item(rowIndex).Visible = False
        End If
        ' rowIndex advances even when the row is hidden, so later rows keep their fixed positions.
        rowIndex += 1

        'Thermistor 6
        currentCell = dgAnalogue.Item(intColIndex, rowIndex)
        currentCell.Value = IIf(data.RedPower_Therm6(rtModId) > 0, Format(data.RedPower_Therm6(rtModId), "") & FiberViewResource.rs_DegreesCSymbol, "0.0" & FiberViewResource.rs_DegreesCSymbol)
        rowIndex += 1

        'Humidity
        currentCell = dgAnalogue.Item(intColIndex, rowIndex)
        ' Unlike the rows above, humidity has no zero check and shows its raw value.
        currentCell.Value = Format(data.RedPower_Humidity(rtModId), "") & "%"
        rowIndex += 1

        If clsLaserSpec.booWaterCooled Then
            dgAnalogue.Rows.Item(rowIndex).Visible = True
            'Dew Point
            currentCell = dgAnalogue.Item(intColIndex, rowIndex)
            currentCell.Value = Format(data.RedPower_DewPoint(rtModId), "") & FiberViewResource.rs_DegreesCSymbol
        Else
            dgAnalogue.Rows.Item(rowIndex).Visible = False
        End If
        rowIndex += 1

        ' The last two rows hold fan speed and PWM duty: they are hidden for water-cooled lasers
        ' and filled only when the laser is not water-cooled.
        If clsLaserSpec.booWaterCooled Then
            dgAnalogue.Rows.Item(rowIndex).Visible = False
            rowIndex += 1
            dgAnalogue.Rows.Item(rowIndex).Visible = False
        Else
            dgAnalogue.Rows.Item(rowIndex).Visible = True
            'Fan speed
            currentCell = dgAnalogue.Item(intColIndex, rowIndex)
            currentCell.Value = Format(data.RedPower_FanSpeed(rtModId), "") & " rpm"
            rowIndex += 1
            dgAnalogue.Rows.Item(rowIndex).Visible = True
            currentCell = dgAnalogue.Item(intColIndex, rowIndex)
            'PWM duty value
            currentCell.Value = Format(data.RedPower_FanPWM(rtModId), "") & "%"
        End If


    End Sub

End Class
