Imports PRIRIVIK
Imports Xunit
Imports Res = My.Resources.FiberViewResource

''' <summary>
''' The process-cycle creation wizard of the Process Cycle Editor, saving a one-step cycle to a slot
''' of the simulated laser.
''' </summary>
Public Class ProcessCycleWizardTests

    ''' <summary>
    ''' Drives the wizard through queued handlers while the editor's wizard button is clicked. It
    ''' then reads laser slot 7 back to check the saved name, step count, parameter set and shot
    ''' count.
    ''' </summary>
    <Fact>
    Public Sub WizardSavesTheCycleToTheLaserAndLeavesTheEditorUsable()
        Dim main As FiberView.frmMain = MainOn("Cased")
        ' Reading Handle creates the form's native window, which is never shown here.
        Assert.NotEqual(IntPtr.Zero, main.Handle)
        Dim desktop As Form = VisibleWindow()
        ' Connect, called through MainOn, stored this server in frmStart.LaserServerConnection.
        Dim server As LaserServer = FiberView.frmStart.LaserServerConnection
        Dim editor As New FiberView.frmProcessCycleEditor
        ' Name, then step 1: set 3, 25 shots, auto-step; no other step; save to laser slot 7.
        Dim seen As List(Of String) = Answer(
            Act(Of FiberView.frmProcessCycleWizard)(Sub(w)
                                                        Member(w, "txtProductName").Text = "CycleW"
                                                        Click(w, "btnNext")
                                                        ' This parameter set reappears as ParameterSetNumber
                                                        ' of step 1 in the read-back below.
                                                        Member(w, "nudParameterSetNumber").Value = 3
                                                        Click(w, "btnNext")
                                                        Member(w, "cboOutputMode").SelectedIndex = 1
                                                        Click(w, "btnNext")
                                                        ' This value is the 25 expected as OutputData of
                                                        ' step 1.
                                                        Member(w, "nudOutputModeData").Value = 25
                                                        Click(w, "btnNext")
                                                        Member(w, "cboAutoStep").SelectedIndex = 0
                                                        Click(w, "btnNext")
                                                        Member(w, "cboAnotherStep").SelectedIndex = 0
                                                        Click(w, "btnNext")
                                                        Member(w, "chkSaveToLaser").Checked = True
                                                        ' The slot is set in the control a click on the slot box reaches (a caption over the box takes the click).
                                                        Dim slot As Control = Member(w, "nudLaserStorageLocation")
                                                        ' Integer division finds the box's centre; for
                                                        ' example, Left 10 and Width 60 give x = 40.
                                                        DirectCast(slot.Parent.GetChildAtPoint(New Point(slot.Left + slot.Width \ 2, slot.Top + slot.Height \ 2)), NumericUpDown).Value = 7
                                                        ' This seventh Next leaves the save page and saves
                                                        ' the cycle.
                                                        Click(w, "btnNext")
                                                    End Sub),
            Act(Of FiberView.frmProcessCycleWizard)(Sub(w) Click(w, "btnExit"), Function(w) Member(w, "eCurrentWizardState").ToString() = "SaveComplete" AndAlso Member(w, "btnExit").Enabled))
        ' The wizard opens modally, so this call returns only once the queued handlers have run
        ' and Exit has closed it.
        Click(editor, "tslbtnProcessCycleCreationWizard")
        ' Every message box shown would be recorded in seen, so an empty list means the save
        ' raised none.
        Assert.Empty(seen)
        ' The desktop window must be enabled again once the modal wizard is gone.
        Assert.True(desktop.Enabled)
        Dim cycle As Object = server.SerialConnection.GetCommsController.LaserStatus.ProcessCycle(7)
        ' Blanking the cached name first makes the wait below pass only on a fresh read of slot 7,
        ' not on an older value.
        cycle.CycleName.varValue = ""
        server.SerialConnection.ExecuteSingleCommunicationsTask("ReadProcessCycle,7")
        ' The name comes back padded, so trailing spaces and nulls are trimmed before comparing.
        Assert.True(WaitFor(Function() CStr(cycle.CycleName.varValue).TrimEnd(" "c, ChrW(0)) = "CycleW", 5000))
        Assert.Equal({1, 3, 25}, {CInt(cycle.NumberOfSteps.varValue), CInt(cycle.ProcessCycleStep(1).ParameterSetNumber.varValue), CInt(cycle.ProcessCycleStep(1).OutputData.varValue)})
        editor.Dispose()
        main.Dispose()
        desktop.Dispose()
    End Sub

    ''' <summary>
    ''' Six Next clicks reach the save page, as in the test above, and six Previous clicks return to
    ''' the name page. Exit must then warn that edits are unsaved, and the test answers Yes.
    ''' </summary>
    <Fact>
    Public Sub ExitFromTheNamePageAfterAFinishedStepAsksBeforeLosingIt()
        Dim main As FiberView.frmMain = MainOn("Cased")
        Assert.NotEqual(IntPtr.Zero, main.Handle)
        Dim desktop As Form = VisibleWindow()
        Dim editor As New FiberView.frmProcessCycleEditor
        ' Name, step 1 on the offered values, No to another step; back with Previous to the name page, then Exit.
        Dim seen As List(Of String) = Answer(
            Act(Of FiberView.frmProcessCycleWizard)(Sub(w)
                                                        Member(w, "txtProductName").Text = "CycleX"
                                                        For page As Integer = 1 To 6
                                                            Click(w, "btnNext")
                                                        Next
                                                        For page As Integer = 1 To 6
                                                            Click(w, "btnPrevious")
                                                        Next
                                                    End Sub),
            Act(Of FiberView.frmProcessCycleWizard)(Sub(w) Click(w, "btnExit"), Function(w) Member(w, "panSelectProductName").Visible),
            Press(Res.rs_frmProcessCycleWizard_Edits_Not_Saved, "Yes"))
        ' The Act waits until the name panel is visible before clicking Exit.
        Click(editor, "tslbtnProcessCycleCreationWizard")
        ' Each message box is recorded as its caption, ": ", then its text, which joins two
        ' resource strings with a newline.
        Assert.Equal({Res.rs_frmProcessCycleWizard_Edits_Not_Saved & ": " & Res.rs_frmProcessCycleWizard_Edits_have_not_been_saved_ & Environment.NewLine & Res.rs_frmProcessCycleWizard_Do_you_want_to_continue_without_saving_}, seen)
        ' After Yes closes the wizard, the desktop window is usable again.
        Assert.True(desktop.Enabled)
        editor.Dispose()
        main.Dispose()
        desktop.Dispose()
    End Sub

End Class
