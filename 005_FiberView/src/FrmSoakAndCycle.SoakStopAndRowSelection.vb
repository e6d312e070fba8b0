' Holds the soak controls for stopping a run, choosing its stop condition and enabling grid rows.
' Stopping marks the soak stopped, greys the play and pause buttons, sets event number 405 before
' calling TrapEvents, and then triggers the cycle Stop button. Two stop-condition checkboxes clear
' each other, and the masked box parses the sample-count target. Column 1 of soakDataGrid holds
' each row's enabled flag, which the select-all checkbox sets and UpdateRowsSelectedList copies
' into soakItemsToSave.
Partial Public Class FrmSoakAndCycle
    Inherits System.Windows.Forms.Form

    Private Sub soakStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles soakStop.Click
        ' Once stopped, further clicks do nothing, so TrapEvents and the cycle stop run once per
        ' stop.
        If soakStatus <> SoakState.StopSoak Then
            soakStatus = SoakState.StopSoak
            soakPlay.BackColor = SystemColors.InactiveCaption
            soakPause.BackColor = SystemColors.InactiveCaption
            shoEventNum = 405

            TrapEvents()
            cycleStop.PerformClick()
        End If

    End Sub
    Private Sub soakStpAfterLocDateTimeChkbx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles soakStpAfterLocDateTimeChkbx.Click
        ' Setting Checked in code doesn't raise Click, so clearing the other box can't bounce
        ' back; unchecking leaves the other box unchanged.
        If soakStpAfterLocDateTimeChkbx.Checked Then
            soakStopAfterSamplesChBx.Checked = False
        End If
    End Sub

    Private Sub soakStopAfterSamplesChBx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles soakStopAfterSamplesChBx.Click
        If soakStopAfterSamplesChBx.Checked Then
            soakStpAfterLocDateTimeChkbx.Checked = False
        End If
    End Sub

    Private Sub soakStopAfterSamplesMaskBx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles soakStopAfterSamplesMaskBx.TextChanged
        ' An empty box keeps the previous demand. Convert.ToInt64 throws on text that isn't a
        ' whole number or overflows Long.
        ' Mono's Text still holds the prompt characters while TextChanged runs, so they are trimmed.
        If soakStopAfterSamplesMaskBx.Text.TrimEnd(soakStopAfterSamplesMaskBx.PromptChar) = "" Then Exit Sub
        soakSampleCountDemand = Convert.ToInt64(soakStopAfterSamplesMaskBx.Text.TrimEnd(soakStopAfterSamplesMaskBx.PromptChar))
    End Sub

    Private Sub UpdateRowsSelectedList()
        ' Clearing first makes each added row's index match its grid row's index; three grid rows
        ' give save rows 0 to 2.
        soakItemsToSave.Rows.Clear()                  'Clear the rows to save list
        For Each row As DataGridViewRow In soakDataGrid.Rows
            soakItemsToSave.Rows.Add()
            soakItemsToSave.Rows(row.Index).Cells(1).Value = row.Cells(1).Value
        Next
    End Sub
    Private Sub soakEnabledAllChkBx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles soakEnabledAllChkBx.CheckedChanged
        For Each row As DataGridViewRow In soakDataGrid.Rows
            ' CheckedChanged fires when the box is set in code too, overwriting every row's flag.
            If soakEnabledAllChkBx.Checked Then
                row.Cells(1).Value = True
            Else
                row.Cells(1).Value = False
            End If
        Next
    End Sub

End Class
