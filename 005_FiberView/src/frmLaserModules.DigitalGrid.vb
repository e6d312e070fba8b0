' Shows one module's digital I/O state in a column of the dgDigital grid, using five status bytes
' read from data for rtModId. UpdateDgDigital decodes each byte bit by bit and fills consecutive
' rows in fixed blocks: 8 input rows, 5 output rows, 7 external input rows, 7 output configuration
' rows and 3 LED rows, which is 30 rows in total. Most cells are cyan when their bit is set and
' light gray when it is clear, and they hold a matching resource text. Two cells hold a number
' made from several bits. The LED rows get only a color. The running offset Idx ties each block to
' its rows, so the grid's row layout must follow this exact order.
#Region "Imports"

Option Strict Off
Option Explicit On

Imports PRIRIVIK
Imports Microsoft.Win32
Imports System.Management
Imports FiberView.Laser.Modules

#End Region ' Imports

Partial Public Class frmLaserModules
    Inherits System.Windows.Forms.Form

#Region "Data Retrieval Functions"
    ' data holding object

    ' root module id

    Private Sub UpdateDgDigital()
        ' The module id as text must equal a column name in dgDetails. The position found there is
        ' then used as the column in dgDigital, so both grids must list modules in the same column
        ' order.
        Dim m As String = rtModId.ToString
        Dim Col As Integer = dgDetails.Columns(m).Index
        ' Each byte holds one eight-bit register. Entries of lookup are single-bit masks for bits
        ' 0 to 7.
        Dim inp, out, ext, outconf, StopGreen As Byte
        Dim Idx As Integer
        ' lookup table to change digital inputs from bianary to value							
        Dim lookup() As Int16 = {1, 2, 4, 8, 16, 32, 64, 128}

        ' All five registers are read once into locals, so every row below is painted from the
        ' same set of values.
        inp = data.RedPower_DigitalIo0(rtModId)
        out = data.RedPower_DigitalIo1(rtModId)
        ext = data.RedPower_DigitalIo2(rtModId)
        outconf = data.RedPower_DigitalIo3(rtModId)
        StopGreen = data.RedPower_DigitalIo4(rtModId)

        ' Idx is the first row of the current block. Adding 8, 5, 7 and 7 after the blocks puts
        ' outputs at row 8, external inputs at 13, output configuration at 20 and LEDs at 27.
        Idx = 0

        'input
        dgDigital(Col, Idx + 0).Style.BackColor = IIf((inp And lookup(0)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        ' Row n of this block shows input bit n. For example, inp = 5 sets bits 0 and 2, so rows 0
        ' and 2 turn cyan with the High text and the other rows stay gray.
        dgDigital(Col, Idx + 0).Value = IIf((inp And lookup(0)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 1).Style.BackColor = IIf((inp And lookup(1)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        ' Bits 1 and 5 show Enable or Disable instead of High or Low. The color rule is the same
        ' as for the other bits.
        dgDigital(Col, Idx + 1).Value = IIf((inp And lookup(1)) <> 0, My.Resources.FiberViewResource.rs_Enable, My.Resources.FiberViewResource.rs_Disable)
        dgDigital(Col, Idx + 2).Style.BackColor = IIf((inp And lookup(2)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 2).Value = IIf((inp And lookup(2)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 3).Style.BackColor = IIf((inp And lookup(3)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 3).Value = IIf((inp And lookup(3)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 4).Style.BackColor = IIf((inp And lookup(4)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 4).Value = IIf((inp And lookup(4)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 5).Style.BackColor = IIf((inp And lookup(5)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 5).Value = IIf((inp And lookup(5)) <> 0, My.Resources.FiberViewResource.rs_Enable, My.Resources.FiberViewResource.rs_Disable)
        dgDigital(Col, Idx + 6).Style.BackColor = IIf((inp And lookup(6)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 6).Value = IIf((inp And lookup(6)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 7).Style.BackColor = IIf((inp And lookup(7)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 7).Value = IIf((inp And lookup(7)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        Idx = Idx + 8

        'output
        dgDigital(Col, Idx + 0).Style.BackColor = IIf((out And lookup(0)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 0).Value = IIf((out And lookup(0)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 1).Style.BackColor = IIf((out And lookup(1)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 1).Value = IIf((out And lookup(1)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 2).Style.BackColor = IIf((out And lookup(2)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 2).Value = IIf((out And lookup(2)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        ' Mask 120 keeps bits 3 to 6. Dividing by 8 shifts them down into a value from 0 to 15,
        ' and the division is always exact, so CInt never rounds. For example, out = 88 gives 88
        ' And 120 = 88, and 88 / 8 = 11. This row gets no color, so its background stays as it
        ' was.
        dgDigital(Col, Idx + 3).Value = Format(CInt((out And 120) / 8), "")
        ' Row 4 of this block reads bit 7, because bits 3 to 6 were used for the number above. The
        ' text is inverted here: a set bit shows Disable while the cell is still painted cyan.
        dgDigital(Col, Idx + 4).Style.BackColor = IIf((out And lookup(7)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 4).Value = IIf((out And lookup(7)) <> 0, My.Resources.FiberViewResource.rs_Disable, My.Resources.FiberViewResource.rs_Enable)
        ' Only five rows are used for the output block, so the external inputs start at row 13.
        Idx = Idx + 5

        'external digital inputs
        dgDigital(Col, Idx + 0).Style.BackColor = IIf((ext And lookup(0)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 0).Value = IIf((ext And lookup(0)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 1).Style.BackColor = IIf((ext And lookup(1)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 1).Value = IIf((ext And lookup(1)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 2).Style.BackColor = IIf((ext And lookup(2)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 2).Value = IIf((ext And lookup(2)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        ' Row 16 equals Idx + 3 at this point, since Idx is 13. Mask 24 keeps bits 3 and 4, which
        ' gives a value from 0 to 3. For example, ext = 24 gives 3.
        dgDigital(Col, 16).Value = Format(CInt((ext And 24) / 8), "")
        ' Bits 3 and 4 are combined into the single number row above. Because of that, rows 4 to 6
        ' of this block show bits 5 to 7, and each row reads the bit one higher than its position.
        dgDigital(Col, Idx + 4).Style.BackColor = IIf((ext And lookup(5)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 4).Value = IIf((ext And lookup(5)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 5).Style.BackColor = IIf((ext And lookup(6)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 5).Value = IIf((ext And lookup(6)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 6).Style.BackColor = IIf((ext And lookup(7)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 6).Value = IIf((ext And lookup(7)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        Idx = Idx + 7

        'output config
        dgDigital(Col, Idx + 0).Style.BackColor = IIf((outconf And lookup(0)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 0).Value = IIf((outconf And lookup(0)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 1).Style.BackColor = IIf((outconf And lookup(1)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 1).Value = IIf((outconf And lookup(1)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 2).Style.BackColor = IIf((outconf And lookup(2)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 2).Value = IIf((outconf And lookup(2)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 3).Style.BackColor = IIf((outconf And lookup(3)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 3).Value = IIf((outconf And lookup(3)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 4).Style.BackColor = IIf((outconf And lookup(4)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        ' Bit 4 of the output configuration chooses between the external and internal texts rather
        ' than High or Low.
        dgDigital(Col, Idx + 4).Value = IIf((outconf And lookup(4)) <> 0, My.Resources.FiberViewResource.rs_external, My.Resources.FiberViewResource.rs_internal)
        dgDigital(Col, Idx + 5).Style.BackColor = IIf((outconf And lookup(5)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 5).Value = IIf((outconf And lookup(5)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        dgDigital(Col, Idx + 6).Style.BackColor = IIf((outconf And lookup(6)) <> 0, System.Drawing.Color.Cyan, System.Drawing.Color.LightGray)
        dgDigital(Col, Idx + 6).Value = IIf((outconf And lookup(6)) <> 0, My.Resources.FiberViewResource.rs_High, My.Resources.FiberViewResource.rs_Low)
        ' The LED block begins at row 27. Its rows get a color but no text, so their cell values
        ' are never written here.
        Idx = Idx + 7

        'stop and green led
        dgDigital(Col, Idx + 0).Style.BackColor = If((StopGreen And lookup(0)) = 0, System.Drawing.Color.LightGray, System.Drawing.Color.Green)
        ' Each LED row has its own lit color: bit 0 is green, bit 1 is light salmon and bit 2 is
        ' orange. A clear bit gives light gray in all three rows.
        dgDigital(Col, Idx + 1).Style.BackColor = If((StopGreen And lookup(1)) = 0, System.Drawing.Color.LightGray, System.Drawing.Color.LightSalmon)
        dgDigital(Col, Idx + 2).Style.BackColor = If((StopGreen And lookup(2)) = 0, System.Drawing.Color.LightGray, System.Drawing.Color.Orange)

    End Sub
#End Region ' Data Retrieval Functions


End Class
