Option Strict Off
Option Explicit On

Imports FiberView.clsLaserAppState
Imports FiberView.modLaserDefs
Imports LaserRemoting.MLaserRemoting
Public Class frmLogs
    Inherits System.Windows.Forms.Form

#Region "Constants"

    ''' <summary>
    ''' The first member is 0, so eDisplayedLog starts as cAlarm before any log has loaded. The
    ''' order must match that default.
    ''' </summary>
    Private Enum eLogType
        cAlarm
        cEvent
        cWarning
        cSoak
        cAlarmData
        cMaint
    End Enum

#End Region

    ''' <summary>
    ''' Flips each time a sort button is clicked. The display routines read it to choose between a
    ''' date sort and a code sort.
    ''' </summary>
    Dim bSortByDate As Boolean
    ''' <summary>
    ''' True shows only today's entries. It is read by every display routine and by the expand and
    ''' contract button states.
    ''' </summary>
    Dim bShowTodayOnly As Boolean

    ''' <summary>
    ''' The position recorded at load in advanced mode. frmLogs_Move snaps the form back to it.
    ''' </summary>
    Dim intLockedLeftPosition As Integer
    Dim intLockedTopPosition As Integer

    ''' <summary>
    ''' Chooses which log the save, print, delete, sort, search and expand actions work on.
    ''' </summary>
    Dim eDisplayedLog As eLogType

    ''' <summary>
    ''' Runs before the display-mode setup in Load, which sets Me.Text again for each mode. Swapping
    ''' the order would leave the resource title in place.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        Me.Text = My.Resources.FiberViewResource.rs_frmLogs_frmLogs_T
        tsLocalToolStrip.Text = My.Resources.FiberViewResource.rs_frmLogs_tsLocalToolStrip_T
        tslbtnSave.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnSave_TTT
        tslbtnPrint.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnPrint_TTT
        tslbtnDelete.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnDelete_TTT
        tslbtnAlarm.Text = My.Resources.FiberViewResource.rs_frmLogs_tslbtnAlarm_T
        tslbtnAlarm.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnAlarm_TTT
        tslbtnEvent.Text = My.Resources.FiberViewResource.rs_frmLogs_tslbtnEvent_T
        tslbtnEvent.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnEvent_TTT
        tslbtnWarning.Text = My.Resources.FiberViewResource.rs_frmLogs_tslbtnWarning_T
        tslbtnWarning.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnWarning_TTT
        tslbtnMaint.Text = My.Resources.FiberViewResource.rs_frmLogs_tslbtnMaint_T
        tslbtnMaint.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnMaint_TTT
        tslbtnAlarmData.Text = My.Resources.FiberViewResource.rs_frmLogs_tslbtnAlarmData_T
        tslbtnAlarmData.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnAlarmData_TTT
        tslbtnExpandLog.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnExpandLog_TTT
        tslbtnContractLog.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnContractLog_TTT
        tslbtnSortByNumber.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnSortByNumber_TTT
        tslbtnSortByDate.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnSortByDate_TTT
        tslbtnSearch.ToolTipText = My.Resources.FiberViewResource.rs_frmLogs_tslbtnSearch_TTT
        labLogTitle.Text = My.Resources.FiberViewResource.rs_frmLogs_labLogTitle_T
        pbLoad.Text = My.Resources.FiberViewResource.rs_frmLogs_pbLoad_T
    End Sub

    '******************************************************************************
    ' Sub Name:     frmLogs_Load                
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    Automatically when form loaded                                           
    ' Side Effects: None                                                                  
    ' Purpose:      initialisation writes language strings dynamically adapts display to
    '               fill screen and sets up search string textbox.
    ' Created:      ??
    '******************************************************************************
    Private Sub frmLogs_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Call the routine that makes all the necessary preferences record calls to the language DLL
        WriteLanguageStringsAuto()

        ' Make appearance dependant upon whether in basic or advanced mode
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                Me.ShowInTaskbar = False
                Me.ShowIcon = True
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.MaximizeBox = False
                Me.MinimizeBox = False
                Me.StartPosition = FormStartPosition.CenterScreen
                ' In advanced mode the form is centred with no border or control box, and its
                ' position is locked by frmLogs_Move.
                Me.Text = My.Resources.FiberViewResource.rs_frmLogs_frmLogs_T_Logs

                ' Stop the form being moved
                intLockedTopPosition = Me.Top
                ' These values are read before the form is shown. frmLogs_Move returns the form to
                ' them on every move.
                intLockedLeftPosition = Me.Left

            Case eProgramDisplayModes.Basic
                ' Show normal system menu - same as standard windows form
                Me.ShowInTaskbar = True
                Me.ShowIcon = True
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MaximizeBox = False
                Me.MinimizeBox = True
                Me.StartPosition = FormStartPosition.Manual
                ' In basic mode the title carries the laser serial number, so copies of the window
                ' from different lasers can be told apart.
                Me.Text = My.Resources.FiberViewResource.rs_frmLogs_frmLogs_T_FiberView___Logs & " - " & _
                      My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & " " & _
                      clsLaserSpec.strSerialNumber
        End Select

        pbLoad.BringToFront()
        pbLoad.Visible = False
        flxLogDisplay.Visible = False
        labLogTitle.Visible = False
        ' Every load starts showing today's entries sorted by date, whatever was chosen the last
        ' time the form was open.
        bShowTodayOnly = True
        bSortByDate = True
        'enable timer to display log after form shown
        tmrLoadLogAfterFormDisplays.Enabled = True
    End Sub

#Region "Form Movement Control"

    '******************************************************************************
    ' Sub Name:     frmLogs_Move                 
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    Automatically when form is moved                                           
    ' Side Effects: None                                                                  
    ' Purpose:      On move, prevents the move from occurring if in advanced display mode
    ' Created:      07/08/2003
    '******************************************************************************
    Private Sub frmLogs_Move(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Move
        ' Don't let the user move if in advanced display mode
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            ' Setting Left and Top raises Move again. The second pass finds the position unchanged
            ' and goes no further.
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If
    End Sub

#End Region

#Region "Form Display Timer"
    Private Sub tmrLoadLogAfterFormDisplays_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrLoadLogAfterFormDisplays.Tick
        ' The timer is switched off first, so the log loads only once per form open.
        tmrLoadLogAfterFormDisplays.Enabled = False

        ' Display an alarm log
        Try
            DisplayErrorGrid()
            ' DisplayErrorGrid sets this itself on success. It is set again here so a load that
            ' resumes past an error still leaves the alarm log selected.
            eDisplayedLog = eLogType.cAlarm
        Catch ex As Exception
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Unable_to_display_error_log, My.Resources.FiberViewResource.rs_frmLogs_Log_Fault, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

#Region "Menu Events"

    '******************************************************************************
    ' Sub Name:     Menu_Events                 
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    Automatically when menu item clicked                                           
    ' Side Effects: None                                                                  
    ' Purpose:      These routines service the log displays. Depending on menu activated 
    '               the text list holds an error log or a saved set of source code lines.
    '               This can be printed using the "Print Log" option or deleted with "Delete Log"
    ' Created:      10/9/2000
    '******************************************************************************
    ' Save me.2.1
    Private Sub mslFile_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        SaveALog()
    End Sub

    ' Print me.2.2
    Private Sub mslFile_Print_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        PrintLogWithDialogue()
    End Sub

    ' PrintPreview me.2.3
    Private Sub mslFile_Print_Preview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Try
            PrintPreviewDialog1.Document = PreparePrintDocument()
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' Delete me.2.5
    Private Sub mslFile_Delete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DeletALog()
    End Sub

    ' AlarmLog me.3.1
    Private Sub mslView_AlarmLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DisplayErrorGrid()
    End Sub

    ' EventLog me.3.2
    Private Sub mslView_EventLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DisplayEventGrid()
    End Sub

    ' WarningLog me.3.3
    Private Sub mslView_WarningLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DisplayWarningGrid()
    End Sub

    ' SoakLog me.3.4
    Private Sub mslView_SoakLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    ' MaintLog me.3.5
    Private Sub mslView_MaintLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DisplayMaintGrid()
    End Sub

    ' ErrorDataLog me.3.6
    Private Sub mslView_AlarmDataLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DisplayErrorDataGrid()
    End Sub

    ' ExpandLog me.4.1
    Private Sub mslAction_ExpandLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        bShowTodayOnly = False
        ExpandAndContractLogs()
    End Sub

    ' ContractLog me.4.2
    Private Sub mslAction_ContractLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        bShowTodayOnly = True
        ExpandAndContractLogs()
    End Sub

    ' SortByNumber me.4.3
    Private Sub mslAction_SortByNumber_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        SortALog()
    End Sub

    ' SortByDate me.4.4
    Private Sub mslAction_SortByDate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        SortALog()
    End Sub

    ' SearchLog me.4.5
    Private Sub mslAction_Search_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        SearchALog()
    End Sub

#End Region

#Region "Toolstrip Events"

    ' Save tl.2
    Private Sub tslbtnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnSave.Click
        SaveALog()
    End Sub

    ' Print tl.3
    Private Sub tslbtnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnPrint.Click
        PrintLogWithDialogue()
    End Sub

    ' Delete tl.4
    Private Sub tslbtnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnDelete.Click
        DeletALog()
    End Sub

#Region "Display Required Log"
    ' AlarmLog tl.5.1
    Private Sub tslbtnAlarm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnAlarm.Click
        DisplayErrorGrid()
    End Sub

    ' EventLog tl.5.2
    Private Sub tslbtnEvent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnEvent.Click
        DisplayEventGrid()
    End Sub

    ' WarningLog tl.5.3
    Private Sub tslbtnWarning_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnWarning.Click
        DisplayWarningGrid()
    End Sub

    ' SoakLog tl.5.4
    Private Sub tslbtnSoak_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    ' MaintLog tl.5.5
    Private Sub tslbtnMaint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnMaint.Click
        DisplayMaintGrid()
    End Sub

    ' AlarmDataLog tl.5.6
    Private Sub tslbtnAlarmData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnAlarmData.Click
        DisplayErrorDataGrid()
    End Sub

#End Region

#Region "Logs Display"
    ' ExpandLog tl.6.1
    Private Sub tslbtnExpandLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnExpandLog.Click
        bShowTodayOnly = False
        ExpandAndContractLogs()
    End Sub

    ' ContractLog tl.6.2
    Private Sub tslbtnContractLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnContractLog.Click
        bShowTodayOnly = True
        ExpandAndContractLogs()
    End Sub

#End Region

#Region "Sort Logs"
    ' SortByNumber tl.7
    Private Sub tslbtnSortByNumber_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnSortByNumber.Click
        SortALog()
    End Sub

    ' SortByDate tl.8
    Private Sub tslbtnSortByDate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnSortByDate.Click
        SortALog()
    End Sub

    Private Sub tslbtnSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tslbtnSearch.Click
        SearchALog()
    End Sub
#End Region

#End Region

#Region "Log Display Subs"

    '******************************************************************************
    ' Sub Name:     DisplayErrorGrid
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    mnuErrorLog_Click    
    '               mnuFile_Log_Deleted
    '               mnuSort_Date_Click
    '               mnuSort_Number_Click
    '               tmrLoadLogAfterFormDisplays_Tick
    '               tslbtnAlarm_Click
    '               toolBar_Clicked
    '               frmLogs_Resize      
    ' Side Effects: Move to AppFileFolder
    ' Purpose:      copies alarm log to temp file, opens at temp file at flex grid,
    '               all entries read into flex grid max date for current month 
    '               displayed first. All flex grid data applicatiuon specific converted
    '               to a more readable format. Displayed entries further limited to only
    '               those that occur toay if bShowTodayOnly true, that is: called from toolbar
    '               (contract log) selected.
    ' Note          Read DAO.Recordset.DAO btree sort information.
    ' Created:      ??
    '******************************************************************************
    Private Sub DisplayErrorGrid()
        Dim lLoop1 As Integer
        Dim lLoop2 As Integer
        Dim lFileSize As Integer
        Dim iFileSize As Short
        Dim vFileDate As Object
        Dim objRst As DAO.Recordset
        Dim iFieldOffset As Double

        'work out log file size add todays date and put message at bottom of logs
        ' Alarm log gets big after a long time. Give user heads up before loading
        On Error GoTo pErrorHandler
        lFileSize = FileLen(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_ALARM_LOG_FILE_NAME)
        ' Integer division by "/" gives a Double that is rounded into the Short. For example,
        ' 50,600 bytes becomes 51 and shows the progress bar, while 50,400 bytes becomes 50 and
        ' does not. A Short holds up to 32767, which limits this to files below about 32.77 MB.
        iFileSize = lFileSize / 1000
        vFileDate = FileDateTime(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_ALARM_LOG_FILE_NAME)
        ' A Date compared with Nothing matches its default value. When that happens, today's date
        ' is shown in the title instead.
        If vFileDate = Nothing Then
            vFileDate = Date.Today
        End If
        labLogTitle.Text = My.Resources.FiberViewResource.rs_frmLogs_Alarm_Log__ & iFileSize.ToString & "kB, " & vFileDate.ToString & ")"
        ' Above 50 kB the grid is hidden and every button is disabled, because DoEvents in the
        ' read loop would otherwise let clicks start another load against the same temp file.
        If iFileSize > 50 Then
            flxLogDisplay.Visible = False
            labLogTitle.Visible = False
            pbLoad.Visible = True
            DisableAllMenuAndToolstripItems()
        End If

        ' Copy the digital alarm log to make a temporary database to pick data from
        ' ... get around access violation problem ...
        ' Check to see if db has already been created and kill it
        Kill(strApplicationFileFolder & "\TempDatabase.mdb")
        ' FileCopy raises an error on a file that is open, so the program's own handle to the live
        ' log is closed first. It is reopened right after the copy, so the rest of the program
        ' keeps a handle.
        AlarmLog.Close()
        FileCopy(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_ALARM_LOG_FILE_NAME, strApplicationFileFolder & "\TempDatabase.mdb")
        ' Open temp db and replace database name "ErrorLog" with temp database name
        DisplayLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & "\TempDatabase.mdb")
        AlarmLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_ALARM_LOG_FILE_NAME)
        ' Set rst (recordset variable) to the displaylog database
        flxLogDisplay.Clear()
        flxLogDisplay.Rows = 1
        RequiredTable = DisplayLog.TableDefs("Alarms")
        ' Copy entries to rst, can't sort at this point because log size limit
        ' may only be part-read, so sort coded into display routine
        objRst = DisplayLog.OpenRecordset("Alarms")
        ' The extra column past the table's fields holds the hidden date-time sort key. Its width
        ' is 0, so it can be sorted on but is never seen.
        flxLogDisplay.Cols = objRst.Fields.Count + 1
        flxLogDisplay.ColWidth(flxLogDisplay.Cols - 1) = 0
        lLoop2 = 1
        If Not objRst.EOF Then
            ' Set-up flex grid
            Do While Not objRst.EOF()

                ' Read the recordset
                ' Don't display the whole log straight away
                ' ... make the first display of a month only (default setting)
                ' re-display if expanded or contracted button clicked
                If (bShowTodayOnly And objRst.Fields(0).Value = Today) Or Not bShowTodayOnly Then
                    flxLogDisplay.Rows = flxLogDisplay.Rows + 1
                    ' Get all the fields of the latest entry
                    For lLoop1 = 0 To objRst.Fields.Count - 1
                        ' Make sure the fields in the database table are all filled
                        ' if an entries rejected because of coding error null fields
                        ' should not corrupt the entire log
                        If Not IsDBNull(objRst.Fields(lLoop1).Value) Then
                            If lLoop1 = 0 Then
                                flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Convert.ToDateTime(objRst.Fields(lLoop1).Value).ToString("dd/MM/yyyy")
                            Else
                                If lLoop1 = 1 Then
                                    'Fix date to 00:00:00 format
                                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Format(objRst.Fields(lLoop1).Value, "HH:mm:ss")
                                Else
                                    'First, create a string for the whole field
                                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = objRst.Fields(lLoop1).Value
                                End If
                            End If
                        End If
                    Next    'Want to sort by date hidden string!
                    ' lLoop1 has run one past the last field here, so it equals Fields.Count,
                    ' which is the hidden last column. The key is joined from pieces of the date
                    ' text (characters 7-10, then 4-5, then 1-2) and of the time text (characters
                    ' 1-2, 4-5, 7-8). The sort on this column follows that order.
                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Mid(flxLogDisplay.TextMatrix(lLoop2, 0), 7, 4) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 0), 4, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 0), 1, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 1), 1, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 1), 4, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 1), 7, 2)
                    lLoop2 = lLoop2 + 1
                End If
                If bShowTodayOnly And objRst.Fields(0).Value <> Today Then
                    ' Records that are skipped are counted too. Shown rows plus skipped rows then
                    ' advance the progress bar toward RecordCount.
                    iFieldOffset = iFieldOffset + 1
                End If
                objRst.MoveNext()
                pbLoad.PositionMax = objRst.RecordCount
                pbLoad.Position = lLoop2 + iFieldOffset
                ' DoEvents lets the progress bar repaint during a long read. It also lets queued
                ' clicks run in the middle of the load.
                Application.DoEvents()
            Loop
        End If
        pbLoad.PositionMax = objRst.RecordCount
        pbLoad.Position = objRst.RecordCount

        ' Extract the source data
        flxLogDisplay.TextMatrix(0, 0) = My.Resources.FiberViewResource.rs_frmLogs_Date
        flxLogDisplay.TextMatrix(0, 1) = My.Resources.FiberViewResource.rs_frmLogs_Time
        flxLogDisplay.TextMatrix(0, 2) = My.Resources.FiberViewResource.rs_frmLogs_Alarm
        flxLogDisplay.TextMatrix(0, 3) = My.Resources.FiberViewResource.rs_frmLogs_Meaning
        'Read code from log file ... for display convert to text
        For lLoop2 = 1 To flxLogDisplay.Rows - 1
            ' Column 3 is filled during the load from the table's fourth field and is then
            ' overwritten here with the text for each code. Row 0 is left out, so the header set
            ' just above stays.
            flxLogDisplay.TextMatrix(lLoop2, 3) = GetAlarmTextFromCode(flxLogDisplay.TextMatrix(lLoop2, 2))
        Next
        'Don't wanna see the ugly hidden order field ...
        flxLogDisplay.FixedCols = 0
        ' The grid needs a non-fixed row below any fixed row. So when only the header row is left,
        ' it is not made fixed.
        If flxLogDisplay.Rows = 1 Then
            flxLogDisplay.FixedRows = 0
        Else
            flxLogDisplay.FixedRows = 1
        End If

        ' format current log
        labLogTitle.Left = flxLogDisplay.Left
        labLogTitle.Width = flxLogDisplay.Width
        flxLogDisplay.Row = 0
        flxLogDisplay.ColAlignment(0) = 1

        'Use fixed rows and columns as headers
        For lLoop2 = 0 To 2
            flxLogDisplay.Col = lLoop2
            ' Row is 0 at this point, so alignment 4 centres only the header cell of each column.
            ' ColAlignment(0) = 1 left-aligns the date data below it.
            flxLogDisplay.CellAlignment = 4
            flxLogDisplay.MergeCol(lLoop2) = True
            flxLogDisplay.ColWidth(lLoop2) = 1200
        Next
        flxLogDisplay.Col = 3
        flxLogDisplay.CellAlignment = 4
        ' After the For loop ends, lLoop2 is 3, so these lines act on the Meaning column. If the
        ' loop bounds change, this index changes too.
        flxLogDisplay.MergeCol(lLoop2) = True
        ' ColWidth is in twips. Three columns at 1200 plus this one at 6630 make 10230 twips
        ' across the visible part of the grid.
        flxLogDisplay.ColWidth(lLoop2) = 6630
        flxLogDisplay.WordWrap = True

        'set sort order ...    
        If flxLogDisplay.Rows > 2 Then
            If bSortByDate Then
                flxLogDisplay.Row = 1
                flxLogDisplay.RowSel = flxLogDisplay.Rows - 1
                ' The hidden key sits in column Fields.Count, so column 4 holds it only when the
                ' Alarms table has four fields. If the field count changes, this column number
                ' must change with it.
                flxLogDisplay.Col = 4
                ' Sort value 6 sorts the selected rows as case-insensitive strings in descending
                ' order, keyed on the current column. Row and RowSel span rows 1 to the last row,
                ' so the header row stays in place.
                flxLogDisplay.Sort = 6 'actually 4 but default
            Else
                flxLogDisplay.Row = 1
                flxLogDisplay.RowSel = flxLogDisplay.Rows - 1
                flxLogDisplay.Col = 2
                ' Sort value 3 is a numeric ascending sort on the code column. Codes are therefore
                ' ordered as numbers rather than as text.
                flxLogDisplay.Sort = 3
            End If
        End If

        'make visible and load menu icons
        pbLoad.Visible = False
        flxLogDisplay.Visible = True
        labLogTitle.Visible = True
        eDisplayedLog = eLogType.cAlarm
        EnableMenuAndToolstripItems()

        objRst.Close()
        DisplayLog.Close()
        Exit Sub

pErrorHandler:
        ' 3343 is Jet's "unrecognized database format" error. It is raised when the copied log
        ' cannot be opened as a database.
        If Err.Number = 3343 Then   'Occurs when log damaged by bug
            pbLoad.Visible = False
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Unable_to_display_corrupted_alarm_log_, My.Resources.FiberViewResource.rs_frmLogs_Corrupted_Database, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            flxLogDisplay.Visible = True
            labLogTitle.Visible = True
            ' eDisplayedLog has not been updated on this path, so the buttons are enabled as if
            ' the previously shown log were still loaded. Only the grid and title are hidden
            ' afterwards.
            EnableMenuAndToolstripItems()
            flxLogDisplay.Visible = False
            labLogTitle.Visible = False
        Else
            Application.DoEvents()
            ' Any error other than 3343 resumes at the next statement. For example, Kill on a temp
            ' file that is not there yet is passed over, and the load goes on with whatever steps
            ' still succeed.
            Resume Next
        End If
    End Sub

    '******************************************************************************
    ' Sub Name:     DisplayEventGrid
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    mnuEventLog_Click    
    '               mnuFile_Log_Deleted
    '               mnuSort_Date_Click
    '               mnuSort_Number_Click
    '               tslbtnEvent_Click
    '               toolBar_Clicked
    '               frmLogs_Resize      
    ' Side Effects: Event log moved to AppFileFolder\Logs
    ' Purpose:      copies event log to temp file, opens temp file at flex grid,
    '               all entries read into flex grid, max date for current month 
    '               displayed first. All flexgrid data application specific converted
    '               to a more readable format. Displayed entries further limited to only
    '               those that occur today if bShowTodayOnly true, that is: called from toolbar
    '               (contract log) selected.
    ' Note          Read DAO.Recordset.DAO btree sort information.
    ' Created:      ???
    '******************************************************************************
    Private Sub DisplayEventGrid()
        Dim lLoop1 As Integer
        Dim lLoop2 As Integer
        Dim lFileSize As Integer
        Dim iFileSize As Short
        Dim vFileDate As Object

        Dim objRst As DAO.Recordset
        Dim iFieldOffset As Double

        'work out log file size add todays date and put message at bottom of logs
        ' Event log gets big after a long time. Give user heads up before loading
        lFileSize = FileLen(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME)
        iFileSize = lFileSize / 1000
        vFileDate = FileDateTime(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME)
        labLogTitle.Text = My.Resources.FiberViewResource.rs_frmLogs_Event_Log__ & iFileSize.ToString & "kB, " & vFileDate.ToString & ")"
        If iFileSize > 50 Then
            flxLogDisplay.Visible = False
            labLogTitle.Visible = False
            ' Same large-log guard as the alarm display. On Error is only set a few lines further
            ' down in this routine, so a failure before it is raised to the caller.
            pbLoad.Visible = True
            DisableAllMenuAndToolstripItems()
        End If

        ' Copy the digital event log to make a temporary database to pick data from
        ' ... get around access violation problem ...
        ' Check to see if db has already been created and kill it
        On Error GoTo pErrorHandler
        ' A missing temp file raises an error that the handler resumes past, as in
        ' DisplayErrorGrid.
        Kill(strApplicationFileFolder & "\TempDatabase.mdb")
        ' The live event log handle is closed so FileCopy can read the file, then reopened right
        ' after the copy.
        EventLog.Close()
        FileCopy(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME, strApplicationFileFolder & "\TempDatabase.mdb")
        ' Open temp db and replace database name "ErrorLog" with temp database name
        DisplayLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & "\TempDatabase.mdb")
        EventLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME)
        ' Set rst (recordset variable) to the displaylog database
        flxLogDisplay.Clear()
        flxLogDisplay.Rows = 1
        RequiredTable = DisplayLog.TableDefs("Events")

        objRst = DisplayLog.OpenRecordset("Events")
        flxLogDisplay.Cols = objRst.Fields.Count + 1
        flxLogDisplay.ColWidth(flxLogDisplay.Cols - 1) = 0
        lLoop2 = 1
        If Not objRst.EOF Then
            Do While Not objRst.EOF()
                If (bShowTodayOnly And objRst.Fields(0).Value = Today) Or Not bShowTodayOnly Then
                    flxLogDisplay.Rows = flxLogDisplay.Rows + 1
                    For lLoop1 = 0 To objRst.Fields.Count - 1
                        If Not IsDBNull(objRst.Fields(lLoop1).Value) Then
                            If lLoop1 = 0 Then
                                flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Convert.ToDateTime(objRst.Fields(lLoop1).Value).ToString("dd/MM/yyyy")
                            Else
                                If lLoop1 = 1 Then
                                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Format(objRst.Fields(lLoop1).Value, "HH:mm:ss")
                                Else
                                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = objRst.Fields(lLoop1).Value
                                End If
                            End If
                        End If
                    Next    'Want to sort by date hidden string!
                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Mid(flxLogDisplay.TextMatrix(lLoop2, 0), 7, 4) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 0), 4, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 0), 1, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 1), 1, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 1), 4, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 1), 7, 2)
                    lLoop2 = lLoop2 + 1
                End If
                If bShowTodayOnly And objRst.Fields(0).Value <> Today Then
                    iFieldOffset = iFieldOffset + 1
                End If
                objRst.MoveNext()
                pbLoad.PositionMax = objRst.RecordCount
                pbLoad.Position = lLoop2 + iFieldOffset
                Application.DoEvents()
            Loop
        End If

        ' Extract the source data
        pbLoad.PositionMax = objRst.RecordCount
        pbLoad.Position = objRst.RecordCount
        flxLogDisplay.TextMatrix(0, 0) = My.Resources.FiberViewResource.rs_frmLogs_Date
        flxLogDisplay.TextMatrix(0, 1) = My.Resources.FiberViewResource.rs_frmLogs_Time
        flxLogDisplay.TextMatrix(0, 2) = My.Resources.FiberViewResource.rs_frmLogs_Event
        flxLogDisplay.TextMatrix(0, 3) = My.Resources.FiberViewResource.rs_frmLogs_Meaning

        'write language tabled log strings to flexgrid
        For lLoop2 = 1 To flxLogDisplay.Rows - 1
            ' Val turns an empty or non-numeric code cell into 0 before the lookup. The alarm and
            ' warning displays pass the code text as it is instead.
            flxLogDisplay.TextMatrix(lLoop2, 3) = GetEventText(Val(flxLogDisplay.TextMatrix(lLoop2, 2)))
        Next
        flxLogDisplay.FixedCols = 0

        ' Make sure that the headers are not confused with data when less than 2 rows displayed
        If flxLogDisplay.Rows = 1 Then
            flxLogDisplay.FixedRows = 0
        Else
            flxLogDisplay.FixedRows = 1
        End If

        ' format current log
        labLogTitle.Left = flxLogDisplay.Left
        labLogTitle.Width = flxLogDisplay.Width
        flxLogDisplay.Row = 0
        flxLogDisplay.ColAlignment(0) = 1
        For lLoop2 = 0 To 2
            flxLogDisplay.Col = lLoop2
            flxLogDisplay.CellAlignment = 4
            flxLogDisplay.MergeCol(lLoop2) = True
            flxLogDisplay.ColWidth(lLoop2) = 1200
        Next
        flxLogDisplay.Col = 3
        flxLogDisplay.CellAlignment = 4
        flxLogDisplay.MergeCol(lLoop2) = True
        flxLogDisplay.ColWidth(lLoop2) = 6630
        flxLogDisplay.WordWrap = True

        'set sort order ...    
        If flxLogDisplay.Rows > 2 Then
            If bSortByDate Then
                flxLogDisplay.Row = 1
                flxLogDisplay.RowSel = flxLogDisplay.Rows - 1
                ' Column 4 is the hidden key only when the Events table has four fields, as in the
                ' alarm display.
                flxLogDisplay.Col = 4
                flxLogDisplay.Sort = 6 'actually 4 but default
            Else
                flxLogDisplay.Row = 1
                flxLogDisplay.RowSel = flxLogDisplay.Rows - 1
                flxLogDisplay.Col = 2
                flxLogDisplay.Sort = 3
            End If
        End If

        'make visible and load menu icons
        pbLoad.Visible = False
        flxLogDisplay.Visible = True
        labLogTitle.Visible = True
        eDisplayedLog = eLogType.cEvent
        EnableMenuAndToolstripItems()

        objRst.Close()
        DisplayLog.Close()
        Exit Sub

pErrorHandler:
        If Err.Number = 3343 Then   'Occurs when log damaged
            pbLoad.Visible = False
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Unable_to_display_corrupted_event_log_, My.Resources.FiberViewResource.rs_frmLogs_Corrupted_Database, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            flxLogDisplay.Visible = True
            labLogTitle.Visible = True
            EnableMenuAndToolstripItems()
            flxLogDisplay.Visible = False
            labLogTitle.Visible = False
        Else
            Application.DoEvents()
            Resume Next
        End If
    End Sub

    '******************************************************************************
    ' Sub Name:     DisplayWarningGrid
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    mnuStartMaint_Click    
    '               mnuWarningLog_Click 
    '               mnuFile_Log_Deleted
    '               mnuSort_Date_Click
    '               mnuSort_Number_Click
    '               tslbtnWarning_Click
    '               toolBar_Clicked
    '               frmLogs_Resize      
    ' Side Effects: Alarm log moved to AppFileFolder\Logs
    ' Purpose:      copies warning log to temp file, opens at temp file at flex grid,
    '               all entries read into flex grid, max date for current month 
    '               displayed first. All flexgrid data application specific converted
    '               to a more readable format. Displayed entries further limited to only
    '               those that occur today. If bShowTodayOnly true, that is: called from toolbar
    '               (contract log) selected.
    ' Created:      ???
    '******************************************************************************
    Private Sub DisplayWarningGrid()
        Dim lLoop1 As Integer
        Dim lLoop2 As Integer
        Dim lFileSize As Integer
        Dim iFileSize As Short
        Dim vFileDate As Object

        Dim objRst As DAO.Recordset
        Dim iFieldOffset As Double

        'work out log file size add todays date and put message at bottom of logs
        ' Warning log gets big after a long time. Give user heads up before loading
        On Error GoTo pErrorHandler
        lFileSize = FileLen(strApplicationFileFolder & STR_LOGS_PATH & STR_WARNING_LOG_FILE_NAME)
        iFileSize = lFileSize / 1000
        vFileDate = FileDateTime(strApplicationFileFolder & STR_LOGS_PATH & STR_WARNING_LOG_FILE_NAME)
        labLogTitle.Text = My.Resources.FiberViewResource.rs_frmLogs_Warning_Log__ & iFileSize.ToString & "kB, " & vFileDate.ToString & ")"
        If iFileSize > 50 Then
            flxLogDisplay.Visible = False
            labLogTitle.Visible = False
            pbLoad.Visible = True
            DisableAllMenuAndToolstripItems()
        End If

        ' Copy the digital event log to make a temporary database to pick data from
        ' ... get around access violation problem ...
        Kill(strApplicationFileFolder & "\TempDatabase.mdb")
        ' The live warning log handle is closed so FileCopy can read the file, then reopened right
        ' after the copy.
        WarningLog.Close()
        FileCopy(strApplicationFileFolder & STR_LOGS_PATH & STR_WARNING_LOG_FILE_NAME, strApplicationFileFolder & "\TempDatabase.mdb")

        ' Open temp db and replace database name "ErrorLog" with temp database name
        DisplayLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & "\TempDatabase.mdb")
        WarningLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_WARNING_LOG_FILE_NAME)
        ' Set rst (recordset variable) to the displaylog database
        flxLogDisplay.Clear()
        flxLogDisplay.Rows = 1
        RequiredTable = DisplayLog.TableDefs("Warnings")
        objRst = DisplayLog.OpenRecordset("Warnings")
        flxLogDisplay.Cols = objRst.Fields.Count + 1
        flxLogDisplay.ColWidth(flxLogDisplay.Cols - 1) = 0
        ' the order these records are entered (lLoop2) leaves lLoop1 the
        ' column count free to use
        lLoop2 = 1
        If Not objRst.EOF Then
            Do While Not objRst.EOF()
                If (bShowTodayOnly And objRst.Fields(0).Value = Today) Or Not bShowTodayOnly Then
                    flxLogDisplay.Rows = flxLogDisplay.Rows + 1
                    ' Get all the fields of the latest entry
                    For lLoop1 = 0 To objRst.Fields.Count - 1
                        ' Make sure the fields in the database table are all filled
                        If Not IsDBNull(objRst.Fields(lLoop1).Value) Then
                            If lLoop1 = 0 Then
                                flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Convert.ToDateTime(objRst.Fields(lLoop1).Value).ToString("dd/MM/yyyy")
                            Else
                                ' Fix date to 00:00:00 format
                                If lLoop1 = 1 Then
                                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Format(objRst.Fields(lLoop1).Value, "HH:mm:ss")
                                Else
                                    'First, create a string for the whole field .. (on one line listing.. .later parsed to fields)
                                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = objRst.Fields(lLoop1).Value
                                End If
                            End If
                        End If
                    Next    'Want to sort by date hidden string!
                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Mid(flxLogDisplay.TextMatrix(lLoop2, 0), 7, 4) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 0), 4, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 0), 1, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 1), 1, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 1), 4, 2) & _
                                                           Mid(flxLogDisplay.TextMatrix(lLoop2, 1), 7, 2)
                    lLoop2 = lLoop2 + 1
                End If
                If bShowTodayOnly And objRst.Fields(0).Value <> Today Then
                    iFieldOffset = iFieldOffset + 1
                End If
                objRst.MoveNext()
                pbLoad.PositionMax = objRst.RecordCount
                pbLoad.Position = lLoop2 + iFieldOffset
                Application.DoEvents()
            Loop
        End If

        ' Extract the source data
        pbLoad.PositionMax = objRst.RecordCount
        pbLoad.Position = objRst.RecordCount
        flxLogDisplay.TextMatrix(0, 0) = My.Resources.FiberViewResource.rs_frmLogs_Date
        flxLogDisplay.TextMatrix(0, 1) = My.Resources.FiberViewResource.rs_frmLogs_Time
        flxLogDisplay.TextMatrix(0, 2) = My.Resources.FiberViewResource.rs_frmLogs_Warning
        flxLogDisplay.TextMatrix(0, 3) = My.Resources.FiberViewResource.rs_frmLogs_Meaning

        'write language tables strings to flexgrid
        For lLoop2 = 1 To flxLogDisplay.Rows - 1
            ' Column 3 is overwritten with the warning text for the code in column 2, as in the
            ' alarm display.
            flxLogDisplay.TextMatrix(lLoop2, 3) = GetWarningTextFromCode(flxLogDisplay.TextMatrix(lLoop2, 2))
        Next
        flxLogDisplay.FixedCols = 0

        ' Make sure that the headers are not confused with data when less than 2 rows displayed
        If flxLogDisplay.Rows = 1 Then
            flxLogDisplay.FixedRows = 0
        Else
            flxLogDisplay.FixedRows = 1
        End If

        labLogTitle.Left = flxLogDisplay.Left
        labLogTitle.Width = flxLogDisplay.Width

        ' format current log
        flxLogDisplay.Row = 0
        flxLogDisplay.ColAlignment(0) = 1

        'Use fixed rows and columns as headers
        For lLoop2 = 0 To 2
            flxLogDisplay.Col = lLoop2
            flxLogDisplay.CellAlignment = 4
            flxLogDisplay.MergeCol(lLoop2) = True
            flxLogDisplay.ColWidth(lLoop2) = 1200
        Next
        flxLogDisplay.Col = 3
        flxLogDisplay.CellAlignment = 4
        ' After the loop, lLoop2 is 3. This column is 6550 twips wide here, against 6630 in the
        ' alarm and event displays.
        flxLogDisplay.MergeCol(lLoop2) = True
        flxLogDisplay.ColWidth(lLoop2) = 6550
        flxLogDisplay.WordWrap = True

        ' sort ...    
        If flxLogDisplay.Rows > 2 Then
            If bSortByDate Then
                flxLogDisplay.Row = 1
                flxLogDisplay.RowSel = flxLogDisplay.Rows - 1
                flxLogDisplay.Col = 4
                flxLogDisplay.Sort = 6 'actually 4 but default
            Else
                flxLogDisplay.Row = 1
                flxLogDisplay.RowSel = flxLogDisplay.Rows - 1
                flxLogDisplay.Col = 2
                flxLogDisplay.Sort = 3
            End If
        End If

        'make visible and load menu icons
        pbLoad.Visible = False
        flxLogDisplay.Visible = True
        labLogTitle.Visible = True
        eDisplayedLog = eLogType.cWarning
        EnableMenuAndToolstripItems()

        objRst.Close()
        DisplayLog.Close()
        Exit Sub

pErrorHandler:
        If Err.Number = 3343 Then   'Occurs when log damaged
            pbLoad.Visible = False
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Unable_to_display_corrupted_warning_log_, My.Resources.FiberViewResource.rs_frmLogs_Corrupted_Database, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            flxLogDisplay.Visible = True
            labLogTitle.Visible = True
            EnableMenuAndToolstripItems()
            flxLogDisplay.Visible = False
            labLogTitle.Visible = False
        Else
            Application.DoEvents()
            Resume Next
        End If
    End Sub

    '******************************************************************************
    ' Sub Name:     DisplayMaintGrid
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    mnuAlarmLog_Click   
    '               mnuFile_Log_Deleted
    '               mnuSort_Date_Click
    '               mnuSort_Number_Click
    '               tslbtnError_Click
    '               toolBar_Clicked
    ' Side Effects: Alarm log file DB moved to AppFileFolder\Logs
    ' Purpose:      copies error log to temp file, opens at temp file at flex grid,
    '               all entries read into flex grid, max date for current month 
    '               displayed first. All flexgrid data application specific converted
    '               to a more readable format. Displayed entries further limited to only
    '               those that occur today. If bShowTodayOnly true, that is: called from toolbar
    '               (contract log) selected.
    ' Created:      ???
    '******************************************************************************
    Private Sub DisplayMaintGrid()
        Dim lLoop1 As Integer
        Dim lLoop2 As Integer
        Dim lFileSize As Integer
        Dim iFileSize As Short
        Dim vFileDate As Object

        Dim objRst As DAO.Recordset
        Dim iFieldOffset As Double

        'work out log file size add todays date and put message at bottom of logs
        ' Maint log gets big after a long time. Give user heads up before loading
        On Error GoTo pErrorHandler
        lFileSize = FileLen(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME)
        iFileSize = lFileSize / 1000
        vFileDate = FileDateTime(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME)
        labLogTitle.Text = My.Resources.FiberViewResource.rs_frmLogs_Maintenance_Log__ & iFileSize.ToString & My.Resources.FiberViewResource.rs_frmLogs_kB__ & vFileDate.ToString & ")"
        If iFileSize > 50 Then
            flxLogDisplay.Visible = False
            labLogTitle.Visible = False
            pbLoad.Visible = True
            DisableAllMenuAndToolstripItems()
        End If

        ' Copy the digital alarm log to make a temporary database to pick data from
        ' ... get around access violation problem ...
        ' Check to see if db has already been created and kill it
        On Error GoTo pErrorHandler
        Kill(strApplicationFileFolder & "\TempDatabase.mdb")
        ' Copy the database
        MaintLog.Close()
        FileCopy(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME, strApplicationFileFolder & "\TempDatabase.mdb")
        ' Open temp db and replace database name "ErrorLog" with temp database name
        DisplayLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & "\TempDatabase.mdb")
        MaintLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME)
        ' Set rst (recordset variable) to the displaylog database
        flxLogDisplay.Clear()
        flxLogDisplay.Rows = 1
        RequiredTable = DisplayLog.TableDefs("Maint")
        objRst = DisplayLog.OpenRecordset("Maint")
        ' The Maint grid has no sort key and no sort step. Here bSortByDate only changes which
        ' sort button is enabled.
        flxLogDisplay.Cols = objRst.Fields.Count + 1
        ' the order these records are entered (lLoop2) leaves lLoop1 the
        ' column count free to use
        lLoop2 = 1
        If Not objRst.EOF Then
            Do While Not objRst.EOF()
                If (bShowTodayOnly And objRst.Fields(0).Value = Today) Or Not bShowTodayOnly Then
                    flxLogDisplay.Rows = flxLogDisplay.Rows + 1
                    ' Get all the fields of the latest entry
                    For lLoop1 = 0 To objRst.Fields.Count - 1
                        ' Make sure the fields in the database table are all filled in if an entry failed then nulls could corrupt the log
                        If Not IsDBNull(objRst.Fields(lLoop1).Value) Then
                            If lLoop1 = 0 Then
                                flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Convert.ToDateTime(objRst.Fields(lLoop1).Value).ToString("dd/MM/yyyy")
                            Else
                                ' Fix date to 00:00:00 format
                                If lLoop1 = 1 Then
                                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Format(objRst.Fields(lLoop1).Value, "HH:mm:ss")
                                Else
                                    'First, create a string for the whole field .. (on one line listing.. .later parsed to fields)
                                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = objRst.Fields(lLoop1).Value
                                End If
                            End If
                        End If
                    Next
                    lLoop2 = lLoop2 + 1
                End If
                If bShowTodayOnly And objRst.Fields(0).Value <> Today Then
                    iFieldOffset = iFieldOffset + 1
                End If
                objRst.MoveNext()
                pbLoad.PositionMax = objRst.RecordCount
                pbLoad.Position = lLoop2 + iFieldOffset
                Application.DoEvents()
            Loop
        End If
        pbLoad.PositionMax = objRst.RecordCount
        pbLoad.Position = objRst.RecordCount

        ' Extract the source data
        flxLogDisplay.TextMatrix(0, 0) = My.Resources.FiberViewResource.rs_frmLogs_Date
        flxLogDisplay.TextMatrix(0, 1) = My.Resources.FiberViewResource.rs_frmLogs_Time
        flxLogDisplay.TextMatrix(0, 2) = My.Resources.FiberViewResource.rs_frmLogs_Action

        'Don't wanna see the ugly hidden order field ...
        flxLogDisplay.FixedCols = 0
        If flxLogDisplay.Rows = 1 Then
            flxLogDisplay.FixedRows = 0
        Else
            flxLogDisplay.FixedRows = 1
        End If

        ' format current log
        labLogTitle.Left = flxLogDisplay.Left
        labLogTitle.Width = flxLogDisplay.Width
        flxLogDisplay.Row = 0
        flxLogDisplay.ColAlignment(0) = 1

        'Use fixed rows and columns as headers
        For lLoop2 = 0 To 1
            flxLogDisplay.Col = lLoop2
            flxLogDisplay.CellAlignment = 4
            flxLogDisplay.MergeCol(lLoop2) = True
            flxLogDisplay.ColWidth(lLoop2) = 1200
        Next
        flxLogDisplay.Col = 2
        flxLogDisplay.CellAlignment = 4
        flxLogDisplay.MergeCol(lLoop2) = True
        flxLogDisplay.ColWidth(lLoop2) = 7830
        flxLogDisplay.WordWrap = True

        'make visible and load menu icons
        pbLoad.Visible = False
        flxLogDisplay.Visible = True
        labLogTitle.Visible = True
        eDisplayedLog = eLogType.cMaint
        EnableMenuAndToolstripItems()

        objRst.Close()
        DisplayLog.Close()
        Exit Sub

pErrorHandler:
        If Err.Number = 3343 Then   'Occurs when log damaged
            pbLoad.Visible = False
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Unable_to_display_corrupted_maintenance_log_, My.Resources.FiberViewResource.rs_frmLogs_Corrupted_Database, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            flxLogDisplay.Visible = True
            labLogTitle.Visible = True
            EnableMenuAndToolstripItems()
            flxLogDisplay.Visible = False
            labLogTitle.Visible = False
        Else
            Application.DoEvents()
            Resume Next
        End If
    End Sub

    '******************************************************************************
    ' Sub Name:     DisplayErrorDataGrid
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    mnuAlarmDataLog_Click   
    '               mnuFile_Log_Deleted
    '               mnuSort_Date_Click
    '               mnuSort_Number_Click
    '               tslbtnError_Click
    '               toolBar_Clicked
    ' Side Effects: Alarm log file DB moved to AppFileFolder\Logs
    ' Purpose:      copies error log to temp file, opens at temp file at flex grid,
    '               all entries read into flex grid, max date for current month 
    '               displayed first. All flexgrid data application specific converted
    '               to a more readable format. Displayed entries further limited to only
    '               those that occur today. If bShowTodayOnly true, that is: called from toolbar
    '               (contract log) selected.
    ' Created:      ???
    '******************************************************************************
    Private Sub DisplayErrorDataGrid()
        Dim lLoop1 As Integer
        Dim lLoop2 As Integer
        Dim lFileSize As Integer
        Dim iFileSize As Short
        Dim vFileDate As Object

        Dim objRst As DAO.Recordset
        Dim iFieldOffset As Double

        'work out log file size add todays date and put message at bottom of logs
        ' Error log gets big after a long time. Give user heads up before loading
        On Error GoTo pErrorHandler
        lFileSize = FileLen(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_DATA_LOG_FILE_NAME)
        iFileSize = lFileSize / 1000
        vFileDate = FileDateTime(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_DATA_LOG_FILE_NAME)
        labLogTitle.Text = My.Resources.FiberViewResource.rs_frmLogs_Alarm_Data_Log__ & iFileSize.ToString & My.Resources.FiberViewResource.rs_frmLogs_kB__ & vFileDate.ToString & ")"
        If iFileSize > 50 Then
            flxLogDisplay.Visible = False
            labLogTitle.Visible = False
            pbLoad.Visible = True
            DisableAllMenuAndToolstripItems()
        End If

        ' Copy the digital event log to make a temporary database to pick data from
        ' ... get around access violation problem ...
        ' Check to see if db has already been created and kill it
        On Error GoTo pErrorHandler
        Kill(strApplicationFileFolder & "\TempDatabase.mdb")
        AlarmDataLog.Close()
        FileCopy(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_DATA_LOG_FILE_NAME, strApplicationFileFolder & "\TempDatabase.mdb")
        ' Open temp db and replace database name "ErrorLog" with temp database name
        DisplayLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & "\TempDatabase.mdb")
        AlarmDataLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_DATA_LOG_FILE_NAME)
        ' Set rst (recordset variable) to the displaylog database
        flxLogDisplay.Clear()
        flxLogDisplay.Rows = 1
        RequiredTable = DisplayLog.TableDefs("AlarmData")
        objRst = DisplayLog.OpenRecordset("AlarmData")
        ' The AlarmData grid has one column per field and no hidden key, so it is shown in table
        ' order with no sort applied.
        flxLogDisplay.Cols = objRst.Fields.Count
        ' the order these records are entered (lLoop2) leaves lLoop1 the
        ' column count free to use
        lLoop2 = 1
        If Not objRst.EOF Then
            Do While Not objRst.EOF()
                ' In this table the date is field 1 and the time is field 2, with the alarm code
                ' in field 0. The today-only filter therefore tests field 1.
                If (bShowTodayOnly And objRst.Fields(1).Value = Today) Or Not bShowTodayOnly Then
                    flxLogDisplay.Rows = flxLogDisplay.Rows + 1
                    ' Get all the fields of the latest entry
                    For lLoop1 = 0 To objRst.Fields.Count - 1
                        ' Make sure the fields in the database table are all filled in if an entry failed then nulls could corrupt the log
                        If Not IsDBNull(objRst.Fields(lLoop1).Value) Then
                            If lLoop1 = 1 Then
                                flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Convert.ToDateTime(objRst.Fields(lLoop1).Value).ToString("dd/MM/yyyy")
                            Else
                                ' Fix date to 00:00:00 format
                                If lLoop1 = 2 Then
                                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = Format(objRst.Fields(lLoop1).Value, "HH:mm:ss")
                                Else
                                    'First, create a string for the whole field .. (on one line listing.. .later parsed to fields)
                                    flxLogDisplay.TextMatrix(lLoop2, lLoop1) = objRst.Fields(lLoop1).Value
                                End If
                            End If
                        End If
                    Next
                    lLoop2 = lLoop2 + 1
                End If
                If bShowTodayOnly And objRst.Fields(1).Value <> Today Then
                    iFieldOffset = iFieldOffset + 1
                End If
                objRst.MoveNext()
                pbLoad.PositionMax = objRst.RecordCount
                pbLoad.Position = lLoop2 + iFieldOffset
                Application.DoEvents()
            Loop
        End If
        pbLoad.PositionMax = objRst.RecordCount
        pbLoad.Position = objRst.RecordCount

        ' Extract the source data
        flxLogDisplay.TextMatrix(0, 0) = My.Resources.FiberViewResource.rs_frmLogs_Alarm
        flxLogDisplay.TextMatrix(0, 1) = My.Resources.FiberViewResource.rs_frmLogs_Date
        flxLogDisplay.TextMatrix(0, 2) = My.Resources.FiberViewResource.rs_frmLogs_Time
        flxLogDisplay.TextMatrix(0, 3) = My.Resources.FiberViewResource.rs_frmLogs_Power
        flxLogDisplay.TextMatrix(0, 4) = My.Resources.FiberViewResource.rs_frmLogs_Energy
        flxLogDisplay.TextMatrix(0, 5) = My.Resources.FiberViewResource.rs_frmLogs_Laser_State
        flxLogDisplay.TextMatrix(0, 6) = My.Resources.FiberViewResource.rs_frmLogs_Param_Set
        flxLogDisplay.TextMatrix(0, 7) = My.Resources.FiberViewResource.rs_frmLogs_Diode1_A
        flxLogDisplay.TextMatrix(0, 8) = My.Resources.FiberViewResource.rs_frmLogs_Diode2_A
        flxLogDisplay.TextMatrix(0, 9) = My.Resources.FiberViewResource.rs_frmLogs_Case_Temp
        flxLogDisplay.TextMatrix(0, 10) = My.Resources.FiberViewResource.rs_frmLogs_Diode1_T
        flxLogDisplay.TextMatrix(0, 11) = My.Resources.FiberViewResource.rs_frmLogs_Diode2_T
        flxLogDisplay.TextMatrix(0, 12) = My.Resources.FiberViewResource.rs_frmLogs_Tray_Temp
        flxLogDisplay.TextMatrix(0, 13) = My.Resources.FiberViewResource.rs_frmLogs_CMS_Temp

        'Don't wanna see the ugly hidden order field ...
        flxLogDisplay.FixedCols = 0
        If flxLogDisplay.Rows = 1 Then
            flxLogDisplay.FixedRows = 0
        Else
            flxLogDisplay.FixedRows = 1
        End If

        ' format current log
        labLogTitle.Left = flxLogDisplay.Left
        labLogTitle.Width = flxLogDisplay.Width
        flxLogDisplay.Row = 0
        flxLogDisplay.ColAlignment(0) = 1
        'Use fixed rows and columns as headers

        For lLoop2 = 1 To flxLogDisplay.Cols - 1
            flxLogDisplay.ColAlignment(lLoop2) = 1
            flxLogDisplay.MergeCol(lLoop2) = True
            flxLogDisplay.ColWidth(lLoop2) = 1000
        Next

        'make visible and load menu icons
        pbLoad.Visible = False
        flxLogDisplay.Visible = True
        labLogTitle.Visible = True
        eDisplayedLog = eLogType.cAlarmData
        EnableMenuAndToolstripItems()

        objRst.Close()
        DisplayLog.Close()
        Exit Sub

pErrorHandler:
        If Err.Number = 3343 Then   'Occurs when log damaged
            pbLoad.Visible = False
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Unable_to_display_corrupted_alarm_data_log_, My.Resources.FiberViewResource.rs_frmLogs_Corrupted_Database, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            flxLogDisplay.Visible = True
            labLogTitle.Visible = True
            EnableMenuAndToolstripItems()
            flxLogDisplay.Visible = False
            labLogTitle.Visible = False
        Else
            Application.DoEvents()
            Resume Next
        End If
    End Sub

    Private Sub DisableAllMenuAndToolstripItems()
        ' Disable any menu items and toolbar buttons relevant to the log while it is large 
        ' and takes a long time to load (over 50kB)
        tslbtnSave.Enabled = False
        tslbtnDelete.Enabled = False
        tslbtnPrint.Enabled = False
        tslbtnAlarm.Enabled = False
        tslbtnEvent.Enabled = False
        tslbtnWarning.Enabled = False
        tslbtnMaint.Enabled = False
        tslbtnAlarmData.Enabled = False
        tslbtnExpandLog.Enabled = False
        tslbtnContractLog.Enabled = False
        tslbtnSortByNumber.Enabled = False
        tslbtnSortByDate.Enabled = False
        tslbtnSearch.Enabled = False
    End Sub

    Private Sub EnableMenuAndToolstripItems()
        Dim bLoadedLogIsAlarm As Boolean
        Dim bLoadedLogIsEvent As Boolean
        Dim bLoadedLogIsWarning As Boolean
        Dim bLoadedLogIsAlarmData As Boolean
        Dim bLoadedLogIsMaint As Boolean

        tslbtnSave.Enabled = True

        ' Delete is enabled only at access level 3. Every other level sees it greyed out.
        If shoCurrentAccessLevel = 3 Then
            tslbtnDelete.Enabled = True
        Else
            tslbtnDelete.Enabled = False
        End If

        tslbtnPrint.Enabled = True

        ' Set boolean flags
        bLoadedLogIsAlarm = eDisplayedLog = eLogType.cAlarm
        bLoadedLogIsEvent = eDisplayedLog = eLogType.cEvent
        bLoadedLogIsWarning = eDisplayedLog = eLogType.cWarning
        bLoadedLogIsAlarmData = eDisplayedLog = eLogType.cAlarmData
        bLoadedLogIsMaint = eDisplayedLog = eLogType.cMaint

        ' The button for the log already on screen is disabled, so it cannot reload the same log.
        If bLoadedLogIsAlarm Then
            tslbtnAlarm.Enabled = False
        Else
            tslbtnAlarm.Enabled = True
        End If

        If bLoadedLogIsEvent Then
            tslbtnEvent.Enabled = False
        Else
            tslbtnEvent.Enabled = True
        End If

        If bLoadedLogIsWarning Then
            tslbtnWarning.Enabled = False
        Else
            tslbtnWarning.Enabled = True
        End If

        If bLoadedLogIsAlarmData Then
            tslbtnAlarmData.Enabled = False
        Else
            tslbtnAlarmData.Enabled = True
        End If

        If bLoadedLogIsMaint Then
            tslbtnMaint.Enabled = False
        Else
            tslbtnMaint.Enabled = True
        End If

        ' Only the action that changes the current view is enabled. This keeps the flag and the
        ' button in step.
        If bShowTodayOnly = True Then
            tslbtnExpandLog.Enabled = True
            tslbtnContractLog.Enabled = False
        Else
            tslbtnExpandLog.Enabled = False
            tslbtnContractLog.Enabled = True
        End If

        ' Both sort buttons call SortALog, which flips bSortByDate. Because only one of them is
        ' ever enabled, each flip matches the button pressed.
        If bSortByDate = True Then
            tslbtnSortByNumber.Enabled = True
            tslbtnSortByDate.Enabled = False
        Else
            tslbtnSortByNumber.Enabled = False
            tslbtnSortByDate.Enabled = True
        End If

        tslbtnSearch.Enabled = True

    End Sub

#End Region

    ''' <summary>
    ''' This is a case-sensitive search that starts at the row after the one at the top of the view,
    ''' so repeated searches move forward through the log. Column 0, the date, is not searched.
    ''' </summary>
    Private Sub FindStringInLogDisplay(ByRef sSearchString As String)
        Dim iRows As Short
        Dim iCols As Short

        Dim flx As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid = flxLogDisplay

        ' Every case selects the same grid, so the search behaves the same whichever log is shown.
        Select Case eDisplayedLog
            Case eLogType.cAlarm
                flx = flxLogDisplay
            Case eLogType.cEvent
                flx = flxLogDisplay
            Case eLogType.cWarning
                flx = flxLogDisplay
        End Select

        'Loop through the rows and cols to find a match
        For iRows = flx.TopRow + 1 To flx.Rows - 1
            For iCols = 1 To flx.Cols - 1
                If InStr(1, flx.TextMatrix(iRows, iCols), sSearchString, CompareMethod.Binary) Then
                    'note that the "index relative top row"
                    'makes this a "selected view"
                    'ie first line selected is ALSO first of view
                    flx.TopRow = iRows
                    Exit Sub
                End If
            Next
        Next

        ' When the search already started from the top, there is nothing to wrap to, so only a
        ' not-found message is shown.
        If flx.TopRow = 1 Then
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Search_string_was_not_found_, My.Resources.FiberViewResource.rs_frmLogs_Not_Found, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Search_string_was_not_found_ & Environment.NewLine & _
                               My.Resources.FiberViewResource.rs_frmLogs_Do_you_want_to_search_from_the_start_of_the_log_, _
                               My.Resources.FiberViewResource.rs_frmLogs_Not_Found, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' After wrapping, TopRow is 1, so a second miss takes the plain not-found path and
                ' the recursion goes no deeper.
                flx.TopRow = 1
                FindStringInLogDisplay(sSearchString)
            End If
        End If
    End Sub

    Private Sub ExpandAndContractLogs()
        Select Case eDisplayedLog
            Case eLogType.cAlarm
                DisplayErrorGrid()
            Case eLogType.cEvent
                DisplayEventGrid()
            Case eLogType.cWarning
                DisplayWarningGrid()
            Case eLogType.cMaint
                DisplayMaintGrid()
            Case eLogType.cAlarmData
                DisplayErrorDataGrid()
        End Select
    End Sub

    '******************************************************************************
    ' Sub Name:     DeletALog
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        DisplayErrorGrid
    '               DisplayEventGrid
    '               DisplayWarningGrid
    '               DisplayMaintGrid
    '               DisplayErrorDataGrid    
    ' Called By:    mnuFile_Delete_Click  
    '               tslbtnDelete_Click
    ' Side Effects: Alarm log file DB deleted
    ' Purpose:      deltes log file outright, recreates log db file and updates
    '               flexgrid display.
    ' Created:      ???
    '******************************************************************************
    Private Sub DeletALog()
        ' Nothing is deleted unless the user answers Yes.
        If MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Do_you_want_to_permanently_delete_the_displayed_log_, My.Resources.FiberViewResource.rs_frmLogs_Confirm_Delete, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Select Case eDisplayedLog
            ' ... recreate database then reload display grid
            ' this call checks the log size unnessasarily ... to avoid rewrite however
            Case eLogType.cAlarm
                'Causes DatabaseLockedException if DisplayLog is not closed
                AlarmLog.Close()
                ' The program's handle is closed just above so Kill can remove the file.
                ' OpenAlarmLog then runs before the display routine, which copies the file from
                ' the log path.
                Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_LOG_FILE_NAME)
                OpenAlarmLog(strLaserName)
                DisplayErrorGrid()
            Case eLogType.cEvent
                'Causes DatabaseLockedException if DisplayLog is not closed
                EventLog.Close()
                ' As for the alarm log, the handle is closed before Kill and the log is reopened
                ' before it is redisplayed.
                Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME)
                OpenEventLog(strLaserName)
                DisplayEventGrid()
            Case eLogType.cWarning
                'Causes DatabaseLockedException if DisplayLog is not closed
                WarningLog.Close()
                ' As for the alarm log, the handle is closed before Kill and the log is reopened
                ' before it is redisplayed.
                Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_WARNING_LOG_FILE_NAME)
                OpenWarningLog(strLaserName)
                DisplayWarningGrid()
            Case eLogType.cSoak
                Try
                Catch ex As Exception
                End Try
            Case eLogType.cMaint
                MaintLog.Close()
                ' As for the alarm log, the handle is closed before Kill and the log is reopened
                ' before it is redisplayed.
                Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME)
                OpenMaintLog(strLaserName)
                DisplayMaintGrid()
            Case eLogType.cAlarmData
                'Causes DatabaseLockedException if DisplayLog is not closed
                AlarmDataLog.Close()
                ' As for the alarm log, the handle is closed before Kill and the log is reopened
                ' before it is redisplayed.
                Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_DATA_LOG_FILE_NAME)
                OpenAlarmDataLog(strLaserName)
                DisplayErrorDataGrid()
        End Select
    End Sub

    '******************************************************************************
    ' Sub Name:     PrintLogWithDialogue
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        
    ' Called By:    mnuFile_Print_Click  
    '               tslbtnPrint_Click
    ' Side Effects: prints the displayed log
    ' Purpose:      
    ' Created:      ???
    '******************************************************************************
    Private Sub PrintLogWithDialogue()
        Dim docPrintLog As System.Drawing.Printing.PrintDocument

        PrintDialog1.ShowHelp = True
        ' The page range option is turned off, so a print always runs from the first page. The
        ' page counters below assume this.
        PrintDialog1.AllowSomePages = False
        docPrintLog = PreparePrintDocument()
        PrintDialog1.Document = docPrintLog

        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Print the document the dialog was set up with, so the chosen printer is used
            Try
                docPrintLog.Print()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Function PreparePrintDocument() As System.Drawing.Printing.PrintDocument
        Dim docPrintLog As System.Drawing.Printing.PrintDocument

        ' A new document is built on each call, so PrintPage handlers never build up on one
        ' object.
        docPrintLog = New System.Drawing.Printing.PrintDocument()
        clsPrintController.UseFor(docPrintLog)

        Select Case eDisplayedLog
            ' Only cSoak prints landscape through PrintALandscapeLog. Every other log prints
            ' portrait.
            Case eLogType.cSoak
                AddHandler docPrintLog.PrintPage, AddressOf PrintALandscapeLog
                docPrintLog.DefaultPageSettings.Landscape = True
            Case Else
                AddHandler docPrintLog.PrintPage, AddressOf PrintAPortraitLog
                docPrintLog.DefaultPageSettings.Landscape = False
        End Select

        Return docPrintLog
    End Function

    '******************************************************************************
    ' Sub Name:     PrintAPortraitLog 
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    Called repeatedly until whole log printed                                             
    ' Side Effects: Print system    
    ' Passed:       sender
    '               e as the PrintPageEventArgs with e.PageBounds a rectangle containing
    '               the printable area
    ' Purpose:      Sets each log type to be printed as a Portrait document. 
    '               Stores which page and line have been printed so that each line
    '               is printed only once.
    ' Created:      ???
    '******************************************************************************
    Private Sub PrintAPortraitLog(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim linesPerPage As Single   ' This holds the maximum number of lines on a page
        Dim lineCount As Integer     ' This holds the number of lines printed
        Dim printFont As New Font("Verdana", 12)
        Dim yPosFloat As Single

        Dim yPos As Single = ev.MarginBounds.Top
        Dim leftMargin As Single = ev.MarginBounds.Left

        ' Define LineText here because it better defines the length of the line
        ' than just playing with font size which on screen and printer may vary
        Dim LineText As String = Nothing
        Dim intColData As Integer
        Dim intLinePosition As Integer = 100

        ' Page and row reached, kept between the pages of one print job
        Static intLastPrinted As Integer
        ' Static values keep the page and the next grid row between PrintPage calls of one job.
        ' They return to 0 only after the last page has printed.
        Static intLastPrintingFlexGridInstance As Integer

        ' Calculate the maximum number of lines on each page.
        linesPerPage = ev.MarginBounds.Height / _
            printFont.GetHeight(ev.Graphics)

        ' Print header only if first page of document for this log.
        If intLastPrinted = 0 Then


            ' Print the whole document out (as a log is a report, ie no pictures)
            ' starting a new page by exiting the loop before end of document is
            ' reached (when has more pages flag true)

            LineText = My.Resources.FiberViewResource.rs_frmLogs_MELRADEX_Fiber_Laser_Data_Logs
            yPosFloat = yPos
            ev.Graphics.DrawString(LineText, printFont,
                                   System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                   New StringFormat)
            lineCount = lineCount + 1

            LineText = ""
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(LineText, printFont,
                                   System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                   New StringFormat)
            lineCount = lineCount + 1

            LineText = My.Resources.FiberViewResource.rs_frmLogs_Date___ & System.DateTime.Now.ToString("D")
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(LineText, printFont,
                                   System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                   New StringFormat)
            lineCount = lineCount + 1

            LineText = My.Resources.FiberViewResource.rs_frmLogs_Time___ & System.DateTime.Now.ToString("T")
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(LineText, printFont,
                                   System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                   New StringFormat)
            lineCount = lineCount + 1

            Select Case eDisplayedLog
                Case eLogType.cAlarm
                    LineText = My.Resources.FiberViewResource.rs_frmLogs_Log_Type___Alarms
                    yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(LineText, printFont,
                                           System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                           New StringFormat)
                    lineCount = lineCount + 1

                Case eLogType.cEvent
                    LineText = My.Resources.FiberViewResource.rs_frmLogs_Log_Type___Events
                    yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(LineText, printFont,
                                           System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                           New StringFormat)
                    lineCount = lineCount + 1

                Case eLogType.cWarning
                    LineText = My.Resources.FiberViewResource.rs_frmLogs_Log_Type___Warnings
                    yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(LineText, printFont,
                                           System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                           New StringFormat)
                    lineCount = lineCount + 1
                Case eLogType.cMaint
                    LineText = My.Resources.FiberViewResource.rs_frmLogs_Log_Type___Maintenance
                    yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(LineText, printFont,
                                           System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                           New StringFormat)
                    lineCount = lineCount + 1
                Case eLogType.cAlarmData
                    LineText = My.Resources.FiberViewResource.rs_frmLogs_Log_Type___Alarm_Data
                    yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(LineText, printFont,
                                           System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                           New StringFormat)
                    lineCount = lineCount + 1
            End Select
            LineText = ""
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(LineText, printFont,
                                   System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                   New StringFormat)
            lineCount = lineCount + 1

            ' Grid row 0 is the column header, so printing of data starts at row 1.
            intLastPrintingFlexGridInstance = 1
        Else
            ' Later pages start at the top margin. The loop moves down one line before drawing, so
            ' the first row lands one line below it.
            yPosFloat = yPos
        End If

        ' Loop over each line in the log, until printing LineText reaches maximum number
        ' of lines that can be printed on a piece of paper or the bottom of the log
        Do While lineCount < linesPerPage And Not intLastPrintingFlexGridInstance >= CInt(flxLogDisplay.Rows)

            LineText = ""
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            ' Cols - 2 leaves out the last grid column, which holds the hidden sort key in the
            ' alarm, event and warning grids. Columns are placed 100 units apart.
            For intColData = 0 To flxLogDisplay.Cols - 2
                LineText = flxLogDisplay.TextMatrix(intLastPrintingFlexGridInstance, intColData)
                ev.Graphics.DrawString(LineText, printFont,
                                       System.Drawing.Brushes.Black, leftMargin + intLinePosition * intColData, yPosFloat, _
                                       New StringFormat)
            Next intColData
            intLastPrintingFlexGridInstance = intLastPrintingFlexGridInstance + 1

            lineCount = lineCount + 1
        Loop

        ' If more lines exist, print another page.
        If intLastPrintingFlexGridInstance < CInt(flxLogDisplay.Rows) Then
            ev.HasMorePages = True
            intLastPrinted = intLastPrinted + 1
        Else
            ev.HasMorePages = False
            intLastPrintingFlexGridInstance = 0
            intLastPrinted = 0
        End If

        printFont.Dispose()

    End Sub

    '******************************************************************************
    ' Sub Name:     PrintALandscapeLog
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    Called repeatedly until whole log printed                                             
    ' Side Effects: Print system    
    ' Passed:       sender
    '               e as the PrintPageEventArgs with e.PageBounds becoming a rectangle 
    '               containing the printable area
    ' Purpose:      prints the log with a block of columns side by side on each page.
    '               Stores which page and column have been printed so that each column
    '               is printed only once.
    ' Created:      ???
    '******************************************************************************
    Private Sub PrintALandscapeLog(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' Print the whole document out (as a log is a report, ie no pictures)
        ' starting a new page by exiting the loop before end of document is
        ' reached (when has more pages flag true)

        Dim printFont As New Font("Verdana", 10)

        Dim yPosFloat As Single  ' This holds the actual y position of the print line
        Dim yPos As Single = ev.MarginBounds.Top
        Dim leftMargin As Single = ev.MarginBounds.Left
        ' This contains the LineText
        Dim LineText As String = Nothing
        Dim intRow As Integer
        Dim intCol As Integer

        Dim intLinePosition As Integer = 130
        ' Each page prints every row of a block of columns, running from the first column through
        ' seven more, and places them 130 units apart.
        Dim intnoHorizCols As Integer = 7

        ' Page and column reached, kept between the pages of one print job
        Static intLastPrinted2 As Integer
        Static intLastPrintingFlexGridInstance2 As Integer

        ' Print header only if first page of document for this log.
        If intLastPrinted2 = 0 Then

            LineText = My.Resources.FiberViewResource.rs_frmLogs_MELRADEX_Fiber_Laser_Data_Logs
            yPosFloat = yPos
            ev.Graphics.DrawString(LineText, printFont,
                                   System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                   New StringFormat)

            LineText = ""
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(LineText, printFont,
                                   System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                   New StringFormat)

            LineText = My.Resources.FiberViewResource.rs_frmLogs_Date___ & System.DateTime.Now.ToString("D")
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(LineText, printFont,
                                   System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                   New StringFormat)

            LineText = My.Resources.FiberViewResource.rs_frmLogs_Time___ & System.DateTime.Now.ToString("T")
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(LineText, printFont,
                                   System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                   New StringFormat)

            LineText = My.Resources.FiberViewResource.rs_frmLogs_Log_Type___Soak
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(LineText, printFont,
                               System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                               New StringFormat)

            LineText = ""
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(LineText, printFont,
                                   System.Drawing.Brushes.Black, leftMargin, yPosFloat, _
                                   New StringFormat)

        Else
            yPosFloat = yPos
        End If

        ' print horizontal log
        Dim intFirstCol As Integer = intLastPrintingFlexGridInstance2
        Dim intLastCol As Integer
        ' With 14 columns, the first page prints columns 0 to 7. The second starts at 8, where 8 +
        ' 7 goes past 13, so it prints 8 to 13, and the job ends.
        If intFirstCol + intnoHorizCols > flxLogDisplay.Cols - 1 Then
            intLastCol = flxLogDisplay.Cols - 1
        Else
            intLastCol = intFirstCol + intnoHorizCols
        End If
        ' The last column printed is stored, and the increment below makes the next page start one
        ' column after it.
        intLastPrintingFlexGridInstance2 = intLastCol
        For intRow = 0 To flxLogDisplay.Rows - 1
            LineText = ""
            yPosFloat = yPosFloat + printFont.GetHeight(ev.Graphics)
            For intCol = intFirstCol To intLastCol
                LineText = flxLogDisplay.TextMatrix(intRow, intCol)
                ev.Graphics.DrawString(LineText, printFont,
                                       System.Drawing.Brushes.Black, leftMargin + intLinePosition * (intCol - intFirstCol), yPosFloat, _
                                       New StringFormat)
            Next intCol
        Next intRow
        intLastPrintingFlexGridInstance2 = intLastPrintingFlexGridInstance2 + 1

        ' If more columns exist, print another page.
        If intLastPrintingFlexGridInstance2 < flxLogDisplay.Cols - 1 Then
            ev.HasMorePages = True
            intLastPrinted2 = intLastPrinted2 + 1
        Else
            ev.HasMorePages = False
            intLastPrintingFlexGridInstance2 = 0
            intLastPrinted2 = 0
        End If

        printFont.Dispose()

    End Sub

    '******************************************************************************
    ' Sub Name:     SaveALog                 
    ' Inputs:       None                                                                  
    ' Output:       None                                                                  
    ' Calls:        none                                                              
    ' Called By:    ml.2.5.1 mnuFile_Save_Click() or tl.2 tslbtnSave_Click()                                                
    ' Side Effects: Event, Warning Maint, Alarm or Error and Data error logs will be copied
    '               to the folder specified (unless user clicked 'Cancel' button)
    ' Purpose:      Gives the user a log to save the log file to. The log is then copied
    '               from the Logs folder in the app folder to an alternate file set. 
    '               Refuses to overwrite a file of the same name that already exists
    '               in the folder chosen.
    ' Created:      ???
    '******************************************************************************
    Private Sub SaveALog()
        ' Bring up the save dialogue box to prompt user as to where to save
        ' the log and what file name to use.
        Dim FileSO As Scripting.FileSystemObject
        Dim dlgResult As System.Windows.Forms.DialogResult
        FileSO = New Scripting.FileSystemObjectClass()

        SaveFileDialog1.Title = My.Resources.FiberViewResource.rs_frmLogs_Save_Log_File_As
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.InitialDirectory = strApplicationFileFolder & "\Logs"
        SaveFileDialog1.Filter = "Laser Logs (*.mdb)|*.mdb"
        ' The dialog's own overwrite prompt is off because the check below refuses any existing
        ' file outright.
        SaveFileDialog1.OverwritePrompt = False

        dlgResult = SaveFileDialog1.ShowDialog
        ' Any result other than Cancel is taken as a chosen file name.
        If dlgResult = Windows.Forms.DialogResult.Cancel Then Exit Sub

        FileSO = CreateObject("Scripting.FileSystemObject")

        ' If file already exists refuse to overwrite it
        If FileSO.FileExists(SaveFileDialog1.FileName) Then
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Laser_log_file_ & SaveFileDialog1.FileName & My.Resources.FiberViewResource.rs_frmLogs__already_exists__Overwrite_not_permitted_, My.Resources.FiberViewResource.rs_frmLogs_Log_File_Exists, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            FileSO = Nothing
            Exit Sub
        End If

        ' OK if get here Save file dialogue OK button clicked
        ' Copy log from appdata folder to new specified folder
        Select Case eDisplayedLog
            Case eLogType.cAlarm
                FileSO.CopyFile(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_LOG_FILE_NAME, SaveFileDialog1.FileName, True)
            Case eLogType.cEvent
                FileSO.CopyFile(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME, SaveFileDialog1.FileName, True)
            Case eLogType.cWarning
                FileSO.CopyFile(strApplicationFileFolder & STR_LOGS_PATH & STR_WARNING_LOG_FILE_NAME, SaveFileDialog1.FileName, True)
            Case eLogType.cSoak
                FileSO.CopyFile(strApplicationFileFolder & STR_LOGS_PATH & STR_SOAK_LOG_FILE_NAME, SaveFileDialog1.FileName, True)
            Case eLogType.cMaint
                FileSO.CopyFile(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME, SaveFileDialog1.FileName, True)
            Case eLogType.cAlarmData
                FileSO.CopyFile(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_DATA_LOG_FILE_NAME, SaveFileDialog1.FileName, True)
        End Select

        ' Free up memory
        FileSO = Nothing

    End Sub

    Private Sub SearchALog()
        Dim sSearchString As String
        Dim frmSearchDialogue As New FiberView.frmSearch
        frmSearchDialogue.ShowDialog(Me)
        If frmSearchDialogue.DialogResult = System.Windows.Forms.DialogResult.OK Then
            sSearchString = frmSearchDialogue.txtSearchString.Text
            ' At least three characters are required before a search runs.
            If Len(sSearchString) > 2 Then
                FindStringInLogDisplay(sSearchString)
            Else
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmLogs_Search_string_must_be_longer_than_2_characters_, My.Resources.FiberViewResource.rs_frmLogs_Search, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub SortALog()
        ' Flipping the flag and redrawing the current log is how both sort buttons work. For Maint
        ' and AlarmData only the button states change.
        If bSortByDate = True Then
            bSortByDate = False
        Else
            bSortByDate = True
        End If
        Select Case eDisplayedLog
            Case eLogType.cAlarm
                DisplayErrorGrid()
            Case eLogType.cEvent
                DisplayEventGrid()
            Case eLogType.cWarning
                DisplayWarningGrid()
            Case eLogType.cSoak
            Case eLogType.cMaint
                DisplayMaintGrid()
            Case eLogType.cAlarmData
                DisplayErrorDataGrid()
        End Select
    End Sub
    
    Private Sub frmLogs_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Prevent any spurious attempt from reloading the log after closing
        tmrLoadLogAfterFormDisplays.Enabled = False
    End Sub

End Class
