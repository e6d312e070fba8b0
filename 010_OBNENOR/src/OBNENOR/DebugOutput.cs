/*
 * Shows a filtered, hex-formatted log of the packets that a MINETRO port reports through its
 * PrintDebugOutString event. Each packet's third byte is looked up against a filter built from the
 * list box, whose entries each begin with a four-character hex ID. A packet that passes goes to
 * whichever of two background workers is idle; the worker formats the bytes, and its completion
 * handler appends the line to the text box. Pause and Run flip a static flag that gates all
 * output, and every filter change pauses output while it rewrites the filter. A close is deferred
 * while a worker is busy, and a user close only hides the form.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;



namespace OBNENOR
{
    public partial class DebugOutput : Form
    {
        /// <summary>
        /// SaveToFile uses this to write the saved log text to the chosen file.
        /// </summary>
        LaserData.LogController laserDataWriter = new LaserData.LogController();
        /// <summary>
        /// Carries the pieces of one debug line to a background worker as its argument: the text
        /// before the packet, the raw packet bytes and the text after it.
        /// </summary>
        private struct OutputStringStr
        {
            public string startStr;
            public byte[] data;
            public string endStr;
        }

        public delegate void DebugLineHandler(string startString, byte[] data, string endString);

        /// <summary>
        /// Static, so it is shared by every DebugOutput instance. It is set only at the end of the
        /// constructor, so the selection-change events raised while the constructor selects all
        /// entries leave the filter alone.
        /// </summary>
        private static Boolean frmInitialised = false;
        /// <summary>
        /// Static output gate, set by Pause and cleared by Run. While it is set, reported packets
        /// are dropped, not queued.
        /// </summary>
        private static Boolean pause = false;
        /// <summary>
        /// There is one entry per list box item, at the same index, so list indices can be used
        /// directly on CommandStrArr.
        /// </summary>
        private struct CommandStr
        {
            public string cmdID;
            public string cmdName;
            public bool chked;
        }
        /// <summary>
        /// Null until the constructor runs SetUpCommandIDArray. CheckCmdFilters and the filter
        /// handlers all index into it.
        /// </summary>
        private CommandStr[] CommandStrArr = null;

        /// <summary>
        /// True while a close is waiting on a busy worker.
        /// </summary>
        private Boolean closePending = false;

        /// <summary>
        /// The order of these steps matters. The filter array must exist before the Select All
        /// click fills it. Until frmInitialised is set at the end, Flsport_PrintDebugOutString
        /// drops every packet.
        /// </summary>
        public DebugOutput(MINETRO.MINETRO flsport)
            : base()
        {            
            InitializeComponent();

            SetUpCommandIDArray();

            flsport.PrintDebugOutString += new MINETRO.MINETRO.DebugOutString(Flsport_PrintDebugOutString);

            // This marks every entry checked, so all commands are shown by default. Its
            // pause-then-run also clears any pause left in the static flag by an earlier instance.
            tsSelectAllFilters.PerformClick();
            frmInitialised = true;
        }

        private CommandStr[] SetUpCommandIDArray()
        {
            CommandStrArr = new CommandStr[lbxCommands.Items.Count];

            // For "0x0A Set system control", cmdID becomes "0x0A" and cmdName becomes "Set system
            // control", skipping the space at index 4. Every item must therefore start with
            // exactly four ID characters and a space.
            for (int x = 0; x < lbxCommands.Items.Count; x++)
            {
                CommandStrArr[x].cmdID = lbxCommands.Items[x].ToString().Substring(0, 4); //up to the seperating ' char -> "0x01"
                CommandStrArr[x].cmdName = lbxCommands.Items[x].ToString().Substring(5, lbxCommands.Items[x].ToString().Length - 5); //from '00 Turn the laser on ' -> 'Turn the laser on'
                CommandStrArr[x].chked = false;
            }

            return CommandStrArr;
        }
        

        private bool CheckCmdFilters(byte[] debugString)
        {
            // Uppercase hex matches the list IDs, so a command byte of 0x5a becomes "0x5A". A
            // packet shorter than three bytes throws here, and the caller's catch drops it.
            string key_command = String.Format("0x{0:X2}", debugString[2]);

            // This is a linear scan. An ID that is not in the list, or whose entry is unchecked,
            // gives false and the packet is not shown.
            for (int x = 0; x < CommandStrArr.Length; x++)
            {
                if (CommandStrArr[x].cmdID == key_command)
                {
                    if (CommandStrArr[x].chked)
                    {
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Runs on whatever thread raises the port's event. Packets are dropped while paused,
        /// before the window handle exists, or when they are filtered out. If both workers are
        /// busy, a notice line is appended in place of the packet.
        /// </summary>
        private void Flsport_PrintDebugOutString(string startString, byte[] data, string endString)
        {
            try
            {
                if (!pause)
                {                    
                    // The non-short-circuit & also reads Visible when frmInitialised is false.
                    // Visible is already true while Show is still making the window: until its handle
                    // exists, InvokeRequired is false and a line would be appended from this thread
                    // while the window thread lays the text box out.
                    if (frmInitialised == true & this.Visible == true & this.IsHandleCreated)
                    {
                        OutputStringStr dbgString;
                        dbgString.startStr = startString;
                        dbgString.data = data;
                        dbgString.endStr = endString;

                        if (CheckCmdFilters(dbgString.data))
                        {
                            if (!bgworker.IsBusy)
                            {
                                bgworker.RunWorkerAsync(dbgString);
                            }
                            else if (!bgworker2.IsBusy)
                            {
                                bgworker2.RunWorkerAsync(dbgString);
                            }
                            else
                            {
                                if (this.InvokeRequired == true)
                                {
                                    txtOutput.Invoke(new Action(delegate() { txtOutput.AppendText(System.Environment.NewLine + "bgWorkers are busy line 189 in DebugOutput"); }));
                                }
                                else
                                {
                                    txtOutput.AppendText(System.Environment.NewLine + "bgWorkers are busy line 189 in DebugOutput");
                                } 
                            }
                        }
                    }
                }
            }
            catch
            {
                // Any exception in filtering or dispatch ends here, and the packet is dropped.
                bgworker.CancelAsync();
            }
        }

        /// <summary>
        /// Builds comma-separated hex: {0x7E, 0x01} becomes "0x7E,0x01" once the trailing comma is
        /// removed. An empty array makes Remove(-1) throw, which the calling DoWork catches.
        /// </summary>
        private string PrepareDataForDebug(byte[] dataArray)
        {
            string outputData = "";
            
            for (int x = 0; x < dataArray.Length; x++)
            {
                outputData += (String.Format("0x{0:X2},", dataArray[x]));
            }

            outputData = outputData.Remove(outputData.Length - 1);

            return outputData;
        }

        /// <summary>
        /// Runs on a thread-pool thread and only builds the text; the text box is touched only in
        /// the completion handler. For example, start "A ", data {0x01} and end " B" give a new
        /// line reading "A 0x01 B".
        /// </summary>
        private void bgworker_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                OutputStringStr dbg;
                dbg = (OutputStringStr)e.Argument;

                string outputData = PrepareDataForDebug(dbg.data);

                e.Result = System.Environment.NewLine + dbg.startStr + outputData + dbg.endStr;
            }

            catch
            {
                bgworker.CancelAsync();
            }
        }

        /// <summary>
        /// Does the same work as bgworker_DoWork, for the second worker.
        /// </summary>
        private void bgWorker2_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                OutputStringStr dbg;
                dbg = (OutputStringStr)e.Argument;

                string outputData = PrepareDataForDebug(dbg.data);

                e.Result = System.Environment.NewLine + dbg.startStr + outputData + dbg.endStr;
            }

            catch
            {
                bgworker2.CancelAsync();
            }
        }

        /// <summary>
        /// When a close was deferred in OnFormClosing, the first worker to finish closes the form
        /// instead of appending its result. The flag is cleared first, so if the other worker is
        /// still busy, that close is deferred again and its completion closes the form.
        /// </summary>
        private void bgworker_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (closePending)
            {
                closePending = false;
                Close();
                return;
            }
            // If DoWork failed and left Result null, ToString throws and the empty catch drops the
            // line.
            try
            {
                // The completion handler runs on the thread whose synchronization context was
                // current at RunWorkerAsync. Workers started from the port's thread may therefore
                // complete off the UI thread, which is why this Invoke path exists.
                if (this.InvokeRequired == true)
                {
                    txtOutput.Invoke(new Action(delegate() { txtOutput.AppendText(e.Result.ToString()); }));
                }
                else
                {
                    txtOutput.AppendText(e.Result.ToString());
                }
            }
            catch { }
        }

        /// <summary>
        /// Mirrors bgworker_RunWorkerCompleted for the second worker, including the deferred close.
        /// </summary>
        private void bgWorker2_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (closePending)
            {
                closePending = false;
                Close();
                return;
            }
            try
            {
                if (this.InvokeRequired == true)
                {
                    txtOutput.Invoke(new Action(delegate() { txtOutput.AppendText(e.Result.ToString()); }));
                }
                else
                {
                    txtOutput.AppendText(e.Result.ToString());
                }
            }
            catch { }
        }

        /// <summary>
        /// CancelAsync only sets a request that the DoWork handlers never check. A busy worker
        /// therefore still defers this close through OnFormClosing.
        /// </summary>
        public void ClosingFrm() 
        {
            bgworker.CancelAsync();
            bgworker2.CancelAsync();
            Close();
        }

        /// <summary>
        /// Raised from base.OnFormClosing, so it runs only once no worker is busy. A user close
        /// becomes Hide, which keeps the form and its event subscription alive so the form can be
        /// shown again; other close reasons go ahead.
        /// </summary>
        private void DebugOutput_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (e.CloseReason == CloseReason.UserClosing)
            {
                this.Hide();
                e.Cancel = true;
            }
        }

        /// <summary>
        /// This runs before the FormClosing handler. Both workers are checked, not else-if, so each
        /// busy one gets a cancel request. The close is cancelled and retried from a completion
        /// handler.
        /// </summary>
        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            if (bgworker.IsBusy) 
            {
                closePending = true;
                bgworker.CancelAsync();
            }
            
            if (bgworker2.IsBusy) 
            {
                closePending = true;
                bgworker2.CancelAsync();
            }

            if (closePending)
            {
                e.Cancel = true;
                return;
            }

            base.OnFormClosing(e); 
        }

        private void TsPause_Click(object sender, EventArgs e)
        {
            // The flag is static, so pausing affects every instance.
            pause = true;
        }

        private void TsRun_Click(object sender, EventArgs e)
        {
            pause = false;
        }

        /// <summary>
        /// Pauses output, and it stays paused until Run is clicked. It then adds CSV separators to
        /// the text box lines before saving.
        /// </summary>
        private void TsSaveAs_Click(object sender, EventArgs e)
        {
            if (this.InvokeRequired == true)
            {
                // Re-raises the click on the UI thread and returns, so the rest of the handler
                // runs only there.
                this.Invoke(new Action(delegate() { TsSaveAs.PerformClick(); }));
                return;
            }
            else { tsPause.PerformClick();}

            string[] lines = txtOutput.Lines;

            //insert csv seperators
            for (int x = 1; x < lines.GetUpperBound(0); x++)
            {
                // Lines that start with 'T' get a comma at index 24. GetUpperBound gives the last
                // index, so the loop skips the last line, and starting at 1 skips the first line.
                // For three lines, only index 1 is changed.
                if (lines[x][0] == 'T') {lines[x] =  lines[x].Insert(24, ",");}
            }

            string txtToSave = String.Join(Environment.NewLine, lines);

            SaveToFile(txtToSave);
        }

        private void SaveToFile(string txtToSave)
        {            
            SaveFileDialog dlgSave = new SaveFileDialog();
            dlgSave.Filter = "Comma separated file (.csv) | *.csv";
            dlgSave.DefaultExt = "csv";
            dlgSave.FilterIndex = 1;
            // The default name ends with the current time and date in HHmmssddMMyy order.
            // Cancelling the dialog writes nothing.
            dlgSave.FileName = "LaserCommandLogs_" + DateTime.Now.ToString("HHmmssddMMyy");
            dlgSave.RestoreDirectory = true;

            if (dlgSave.ShowDialog() == DialogResult.OK)
            {
                laserDataWriter.WriteTextToFile(dlgSave.FileName, txtToSave, false);
            }
        }

        /// <summary>
        /// Clearing every entry makes all packets be dropped until some are selected again.
        /// ClearSelected also raises SelectedIndexChanged, which pauses and resumes output on its
        /// own.
        /// </summary>
        private void tsClearAllFilters_Click(object sender, EventArgs e)
        {
            tsPause.PerformClick();

            lbxCommands.ClearSelected();
            for (int x = 0; x < lbxCommands.Items.Count; x++)
            {
                CommandStrArr[x].chked = false;
            }
            tsRun.PerformClick();
        }

        /// <summary>
        /// After construction, each SetSelected raises SelectedIndexChanged, which rebuilds the
        /// whole filter. The direct chked assignment covers the constructor's call, where that
        /// handler does nothing.
        /// </summary>
        private void tsSelectAllFilters_Click(object sender, EventArgs e)
        {
            tsPause.PerformClick();
            for (int x = 0; x < lbxCommands.Items.Count; x++)
            {
                lbxCommands.SetSelected(x, true);
                CommandStrArr[x].chked = true;
            }
            tsRun.PerformClick();
        }

        private void tsClearDebug_Click(object sender, EventArgs e)
        {
            txtOutput.Text = "";
        }

        private void lbxCommands_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Output is paused while the filter settings are rebuilt
            // from the current list selection.
            if (frmInitialised == true)
            {
                tsPause.PerformClick();

                // The event does not say which item changed. So every entry is cleared first, and
                // then only the indices selected now are set.
                for (int x = 0; x < CommandStrArr.Length; x++)
                {
                    CommandStrArr[x].chked = false;
                }

                foreach (int x in lbxCommands.SelectedIndices)
                {
                    CommandStrArr[x].chked = true;
                }

                // Resuming here also ends any pause the user set with the Pause item.
                tsRun.PerformClick();
            }
        }
    }
}
