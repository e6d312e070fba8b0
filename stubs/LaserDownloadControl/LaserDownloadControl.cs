// Stands in for LaserControlInterface.LaserDownloadControl, the WPF firmware-download control
// of 011 that frmStart hosts, as a WinForms control with the members frmStart uses: tab
// "Search" and tab "Download Embedded Catalogues", where the user picks the DSP (.ldr) and FPGA
// (.rbf) files, may force the bootloader on a COM port and baud rate, and starts a download, a
// verification or a read of the firmware versions; the host does the work on the events
// downloadEmbSoftware, verifyEmbSoftware and readEmbSoftware and reports back through
// UpdateDownLoadtext, UpdateDownloadProgressList, DisplaySoftwareVersion and DownloadComplete.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.IO.Ports;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Forms;
using Res = My.Resources.FiberViewResource;

namespace LaserControlInterface
{
    public delegate void StartActionSelected(object selectedAction);

    public class LaserDownloadControl : UserControl
    {
        public enum DownLoadText
        {
            PreparingScheduler = 1,
            ReadingDeviceCode = 2,
            CalculateMemoryBlocksToErase = 3,
            ClearingMemoryBlocks = 4,
            OpeningBinaryFile = 5,
            WritingBlock = 6,
            ReadingBlock = 7,
            RestartingFirmware = 8
        }

        public enum HardwareType
        {
            DSP = 1,
            FPGA = 2,
            FLASH = 3
        }

        // The English text of each DownLoadText step (index = value) and the steps of each job.
        private static readonly string[] StepText = { "", "Preparing scheduler", "Reading Device Code",
            "Calculate Memory Blocks To Erase", "Clearing Memory Blocks", "Opening Binary File", "Writing Block",
            "Reading Block", "Restarting Firmware" };
        private static readonly int[] DownloadSteps = { 1, 2, 3, 4, 5, 6 };
        private static readonly int[] VerifySteps = { 1, 2, 5, 7 };

        private const int DSP_Index = 0;
        private const int FPGA_Index = 1;
        private const string Pending = "      ", Done = "[x]  ", Current = " >   ";

        private class SoftwareInformation
        {
            public bool Update;
            public string Device, SoftwareVersion, FileName, FilePath;
        }

        private readonly List<SoftwareInformation> listOfSoftwareVersions = new List<SoftwareInformation>();
        private readonly TabControl mainTabControl = new TabControl();
        private readonly TabItem startTab = new TabItem { Name = "startTab", Header = "Search" };
        private readonly TabItem downloadTab = new TabItem { Name = "downloadTab", Header = "Download Embedded Catalogues" };
        private readonly Label lblFvName1 = new Label(), lblConfSw1 = new Label(), lblSearchConn1 = new Label();
        private readonly DataGridView softwareDownloadGrid = new DataGridView();
        private readonly Label downloadUpdateLbl = new Label();
        private readonly ListView listViewDownLoadEvents = new ListView();
        private readonly ProgressBar downloadProgressBr = new ProgressBar();
        private readonly CheckBox chBxForceBootloader = new CheckBox();
        private readonly Label lblCOMPort = new Label(), lblBaudRate = new Label();
        private readonly ComboBox cbCOMPort = new ComboBox(), cbBaudRate = new ComboBox();
        private readonly Button btnSelectFiles = new Button(), downloadToLaserBtn = new Button(), verifySwBtn = new Button();
        private readonly OpenFileDialog dlg = new OpenFileDialog();
        private string lastFilePath = Environment.GetFolderPath(Environment.SpecialFolder.Personal);
        private bool verify;
        private string downloadStr = "";

        public event StartActionSelected startSelectionChanged;
        public event RoutedEventHandler downloadEmbSoftware;
        public event RoutedEventHandler verifyEmbSoftware;
        public event RoutedEventHandler readEmbSoftware;

        public LaserDownloadControl()
        {
            BuildLayout();
            InitialiseSoftwareList();
            GetCOMPorts();
            cbBaudRate.Items.AddRange(new object[] { "9600", "57600" });
            cbBaudRate.SelectedIndex = 0;
        }

        private void BuildLayout()
        {
            foreach (Label label in new[] { lblFvName1, lblConfSw1, lblSearchConn1 })
            {
                label.Dock = DockStyle.Top;
                label.TextAlign = ContentAlignment.MiddleCenter;
                label.Height = 28;
            }
            lblConfSw1.Text = "Laser Configuration Software";
            lblSearchConn1.Text = "Search and connect to a laser";
            startTab.Controls.AddRange(new Control[] { lblSearchConn1, lblConfSw1, lblFvName1 });

            softwareDownloadGrid.AllowUserToAddRows = false;
            softwareDownloadGrid.AllowUserToDeleteRows = false;
            softwareDownloadGrid.RowHeadersVisible = false;
            softwareDownloadGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            softwareDownloadGrid.Columns.Add(new DataGridViewCheckBoxColumn { HeaderText = "Download" });
            softwareDownloadGrid.Columns.Add(new DataGridViewTextBoxColumn { HeaderText = "Device", ReadOnly = true });
            softwareDownloadGrid.Columns.Add(new DataGridViewTextBoxColumn { HeaderText = "Filename", ReadOnly = true });
            softwareDownloadGrid.Columns.Add(new DataGridViewTextBoxColumn { HeaderText = "Current FW", ReadOnly = true });
            softwareDownloadGrid.CellClick += SoftwareDownloadGrid_CellClick;
            softwareDownloadGrid.CellValueChanged += (s, e) =>
            {
                if (e.RowIndex >= 0 && e.ColumnIndex == 0 && e.RowIndex < listOfSoftwareVersions.Count)
                    listOfSoftwareVersions[e.RowIndex].Update = Convert.ToBoolean(softwareDownloadGrid.Rows[e.RowIndex].Cells[0].Value);
            };
            softwareDownloadGrid.CurrentCellDirtyStateChanged += (s, e) =>
            {
                if (softwareDownloadGrid.IsCurrentCellDirty) softwareDownloadGrid.CommitEdit(DataGridViewDataErrorContexts.Commit);
            };

            downloadUpdateLbl.Dock = DockStyle.Top;
            downloadUpdateLbl.Visible = false;
            listViewDownLoadEvents.View = View.List;
            listViewDownLoadEvents.Visible = false;
            downloadProgressBr.Dock = DockStyle.Bottom;
            downloadProgressBr.Style = ProgressBarStyle.Marquee;
            downloadProgressBr.Visible = false;
            Panel work = new Panel { Dock = DockStyle.Fill };
            softwareDownloadGrid.Dock = DockStyle.Fill;
            listViewDownLoadEvents.Dock = DockStyle.Fill;
            work.Controls.AddRange(new Control[] { softwareDownloadGrid, listViewDownLoadEvents, downloadProgressBr, downloadUpdateLbl });

            chBxForceBootloader.Text = "Force Bootloader";
            chBxForceBootloader.AutoSize = true;
            chBxForceBootloader.CheckedChanged += (s, e) => HideBootLoaderComponents(chBxForceBootloader.Checked);
            lblCOMPort.Text = "COM Port";
            lblBaudRate.Text = "Baud Rate";
            foreach (Label label in new[] { lblCOMPort, lblBaudRate }) label.AutoSize = true;
            foreach (ComboBox box in new[] { cbCOMPort, cbBaudRate }) { box.Width = 90; box.DropDownStyle = ComboBoxStyle.DropDownList; }
            FlowLayoutPanel bootloader = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 30 };
            bootloader.Controls.AddRange(new Control[] { chBxForceBootloader, lblCOMPort, cbCOMPort, lblBaudRate, cbBaudRate });
            HideBootLoaderComponents(false);

            btnSelectFiles.Text = "File Selection";
            downloadToLaserBtn.Text = "Download";
            verifySwBtn.Text = "Verify Download";
            FlowLayoutPanel buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 34, FlowDirection = FlowDirection.RightToLeft };
            foreach (Button button in new[] { verifySwBtn, downloadToLaserBtn, btnSelectFiles })
            {
                button.AutoSize = true;
                button.MinimumSize = new Size(100, 0);
                buttons.Controls.Add(button);
            }
            btnSelectFiles.Click += btnSelectFiles_Click;
            downloadToLaserBtn.Click += downloadToLaserBtn_Click;
            verifySwBtn.Click += verifySwBtn_Click;
            downloadTab.Controls.AddRange(new Control[] { work, bootloader, buttons });

            mainTabControl.Dock = DockStyle.Fill;
            mainTabControl.TabPages.Add(startTab);
            mainTabControl.TabPages.Add(downloadTab);
            mainTabControl.SelectedIndexChanged += (s, e) =>
            {
                if (startSelectionChanged != null) startSelectionChanged(mainTabControl.SelectedTab);
            };
            Controls.Add(mainTabControl);
        }

        /// <summary>Once shown, the texts and tab captions are those of the chosen language.</summary>
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            lblConfSw1.Text = Res.rs_LaserConfigurationSoftware;
            lblSearchConn1.Text = Res.rs_SearchConnectToLaser;
            startTab.Header = Res.rs_frmSearch_frmSearch_T;
            downloadTab.Header = Res.rs_DownloadEmbeddedCatalogues;
        }

        private void InitialiseSoftwareList()
        {
            listOfSoftwareVersions.Clear();
            foreach (string device in new[] { "DSP", "FPGA" })
                listOfSoftwareVersions.Add(new SoftwareInformation { Update = false, Device = device, SoftwareVersion = Res.rs_Read, FileName = Res.rs_FileSelection, FilePath = "" });
            RefreshGrid();
        }

        private void RefreshGrid()
        {
            softwareDownloadGrid.Rows.Clear();
            foreach (SoftwareInformation info in listOfSoftwareVersions)
                softwareDownloadGrid.Rows.Add(info.Update, info.Device, info.FileName, info.SoftwareVersion);
        }

        public string LaserSelected { get; set; } = string.Empty;

        public bool BootLoaderSet { get; private set; }

        public byte BootLoaderCOMPortSetting { get; private set; }

        /// <summary>A baud text that is not a number falls back to 9600.</summary>
        public int BootLoaderBaudSetting
        {
            get
            {
                int rtn;
                return int.TryParse(cbBaudRate.Text, out rtn) ? rtn : 9600;
            }
        }

        /// <summary>The files of the ticked rows that have one, each mapped to true.</summary>
        public Dictionary<string, bool> FileNameAndPath
        {
            get
            {
                Dictionary<string, bool> rtn = new Dictionary<string, bool>();
                foreach (SoftwareInformation info in listOfSoftwareVersions)
                    if (info.FilePath != string.Empty && info.Update) rtn.Add(info.FilePath, true);
                return rtn;
            }
        }

        /// <summary>Callable from any thread: calls from another thread wait on the UI thread.</summary>
        public void UpdateDownLoadtext(string text)
        {
            if (InvokeRequired)
            {
                Invoke(new Action<string>(UpdateDownLoadtext), text);
                return;
            }
            downloadUpdateLbl.Text = text;
        }

        public string DownLoadLblText
        {
            get { return downloadUpdateLbl.Text; }
            set { downloadUpdateLbl.Text = value; }
        }

        /// <summary>Shows the download controls again, enables every tab and clears the bootloader flag.</summary>
        public void DownloadComplete()
        {
            HideDownLoadComponents(true);
            EnableTabsControl(true, string.Empty, true);
            listViewDownLoadEvents.Visible = false;
            BootLoaderSet = false;
        }

        /// <summary>Each entry reads "DEVICE:version"; DSP and FPGA fill the Current FW column.</summary>
        public void DisplaySoftwareVersion(string[] softwareValues)
        {
            foreach (string str in softwareValues)
            {
                if (string.IsNullOrEmpty(str)) continue;
                string[] parts = str.Split(':');
                if (parts[0] == "DSP") listOfSoftwareVersions[DSP_Index].SoftwareVersion = parts[1];
                if (parts[0] == "FPGA") listOfSoftwareVersions[FPGA_Index].SoftwareVersion = parts[1];
            }
            RefreshGrid();
            DownloadComplete();
        }

        public void InitialiseDownLoadControlStrings()
        {
            lblConfSw1.Text = Res.rs_LaserConfigurationSoftware;
            lblSearchConn1.Text = Res.rs_SearchConnectToLaser;
            startTab.Header = Res.rs_frmSearch_frmSearch_T;
            downloadTab.Header = Res.rs_DownloadEmbeddedCatalogues;
            downloadToLaserBtn.Text = Res.rs_Download;
            verifySwBtn.Text = Res.rs_VerifyDownload;
            btnSelectFiles.Text = Res.rs_FileSelection;
            softwareDownloadGrid.Columns[0].HeaderText = Res.rs_Download;
            softwareDownloadGrid.Columns[1].HeaderText = Res.rs_Device;
            softwareDownloadGrid.Columns[2].HeaderText = Res.rs_Filename;
            softwareDownloadGrid.Columns[3].HeaderText = Res.rs_CurrentFW;
            foreach (SoftwareInformation info in listOfSoftwareVersions)
            {
                info.FileName = Res.rs_FileSelection;
                info.SoftwareVersion = Res.rs_Read;
            }
            RefreshGrid();
        }

        /// <summary>
        /// Ticks the progress row of this step and device (its text holds both, e.g.
        /// "DSP:Writing Block") and marks the row after it as the current one.
        /// </summary>
        public void UpdateDownloadProgressList(DownLoadText downloadText, HardwareType hardwareType)
        {
            if (InvokeRequired)
            {
                Invoke(new Action<DownLoadText, HardwareType>(UpdateDownloadProgressList), downloadText, hardwareType);
                return;
            }
            string text = GetLanguageString(StepText[(int)downloadText]);
            string device = hardwareType.ToString();
            ListView.ListViewItemCollection items = listViewDownLoadEvents.Items;
            for (int i = 0; i < items.Count; i++)
            {
                string row = (string)items[i].Tag;
                if (row.Contains(text) && row.Contains(device))
                {
                    items[i].Text = Done + row;
                    if (i + 1 < items.Count)
                    {
                        items[i + 1].Text = Current + (string)items[i + 1].Tag;
                        items[i + 1].EnsureVisible();
                    }
                }
            }
        }

        private void EnableTabsControl(bool enableTabs, string activeTab, bool activeTabEnable)
        {
            foreach (TabItem tab in mainTabControl.TabPages)
                tab.Enabled = activeTab == tab.Name ? activeTabEnable : enableTabs;
        }

        private static string GetLanguageString(string step)
        {
            switch (step)
            {
                case "Preparing scheduler": return Res.rs_PreparingScheduler;
                case "Reading Device Code": return Res.rs_ReadingDeviceCode;
                case "Calculate Memory Blocks To Erase": return Res.rs_CalculateMemoryBlocksToErase;
                case "Clearing Memory Blocks": return Res.rs_ClearingMemoryBlocks;
                case "Opening Binary File": return Res.rs_OpeningBinaryFile;
                case "Writing Block": return Res.rs_WritingBlock;
                case "Reading Block": return Res.rs_ReadingBlock;
                case "Restarting Firmware": return Res.rs_RestartingFirmware;
            }
            return step;
        }

        private void downloadToLaserBtn_Click(object sender, EventArgs e)
        {
            verify = false;
            BootLoaderSet = chBxForceBootloader.Checked;
            if (BootLoaderSet)
            {
                // "COM3" becomes 3.
                BootLoaderCOMPortSetting = Convert.ToByte(cbCOMPort.Text.Replace("COM", ""));
            }
            downloadStr = Res.rs_DownloadSoftware;
            DownloadToEmbedded(downloadEmbSoftware);
        }

        private void verifySwBtn_Click(object sender, EventArgs e)
        {
            verify = true;
            downloadStr = Res.rs_VerifySoftware;
            DownloadToEmbedded(verifyEmbSoftware);
        }

        /// <summary>
        /// Needs a selected laser or a forced bootloader, a ticked row with a file and a Yes. It
        /// lists a progress row per device and step, then raises the event to the host.
        /// </summary>
        private void DownloadToEmbedded(RoutedEventHandler handler)
        {
            DownLoadLblText = string.Empty;
            if (string.IsNullOrEmpty(LaserSelected) && !BootLoaderSet)
            {
                MessageBox.Show(Res.rs_No_Laser_Selected, Res.rs_DownloadError, MessageBoxButtons.OK);
                return;
            }
            string filenamesSelected = string.Empty;
            foreach (SoftwareInformation info in listOfSoftwareVersions)
                if (info.Update && info.FilePath != string.Empty)
                    filenamesSelected += "    " + info.FilePath + Environment.NewLine + Environment.NewLine;
            if (filenamesSelected == string.Empty)
            {
                MessageBox.Show(verify ? Res.rs_NoFilesHaveBeenSelectedForVerification : Res.rs_NoFilesHaveBeenSelectedForDownload, Res.rs_FileSelection, MessageBoxButtons.OK);
                listViewDownLoadEvents.Visible = false;
                return;
            }
            string question = Res.rs_LaserSelected + Environment.NewLine + "    " + LaserSelected + Environment.NewLine + Environment.NewLine +
                              Res.rs_FilesSelected + Environment.NewLine + filenamesSelected + Environment.NewLine + Res.rs_ClickYESToContinue;
            if (MessageBox.Show(question, downloadStr, MessageBoxButtons.YesNo) != DialogResult.Yes)
            {
                listViewDownLoadEvents.Visible = false;
                return;
            }
            listViewDownLoadEvents.Items.Clear();
            listViewDownLoadEvents.Visible = true;
            foreach (string device in GetDeviceStrings())
            {
                foreach (int step in verify ? VerifySteps : DownloadSteps)
                {
                    string row = device + ":" + GetLanguageString(StepText[step]);
                    listViewDownLoadEvents.Items.Add(new ListViewItem(Pending + row) { Tag = row });
                }
            }
            EnableTabsControl(false, downloadTab.Name, true);
            if (handler != null) handler(this, new RoutedEventArgs());
            HideDownLoadComponents(false);
        }

        private string[] GetDeviceStrings()
        {
            bool dsp = listOfSoftwareVersions[DSP_Index].Update, fpga = listOfSoftwareVersions[FPGA_Index].Update;
            if (dsp && fpga) return new[] { "DSP", "FPGA" };
            if (dsp) return new[] { "DSP" };
            if (fpga) return new[] { "FPGA" };
            return new[] { "" };
        }

        private void HideDownLoadComponents(bool show)
        {
            verifySwBtn.Visible = show;
            downloadToLaserBtn.Visible = show;
            btnSelectFiles.Visible = show;
            softwareDownloadGrid.Visible = show;
            downloadProgressBr.Visible = !show;
            downloadUpdateLbl.Visible = !show;
        }

        private void HideBootLoaderComponents(bool show)
        {
            cbCOMPort.Visible = show;
            lblCOMPort.Visible = show;
            cbBaudRate.Visible = show;
            lblBaudRate.Visible = show;
        }

        /// <summary>Asks the host for the firmware versions; it answers through DisplaySoftwareVersion.</summary>
        private void GetFwVersions()
        {
            if (string.IsNullOrEmpty(LaserSelected) && !BootLoaderSet)
            {
                MessageBox.Show(Res.rs_No_Laser_Selected, Res.rs_Error, MessageBoxButtons.OK);
                return;
            }
            if (readEmbSoftware != null) readEmbSoftware(this, new RoutedEventArgs());
            EnableTabsControl(false, downloadTab.Name, true);
            HideDownLoadComponents(false);
            downloadUpdateLbl.Text = Res.rs_ReadSoftwareVersions;
        }

        /// <summary>Several files at once: a name with DSP goes to row 0, one with FPGA to row 1.</summary>
        private void btnSelectFiles_Click(object sender, EventArgs e)
        {
            dlg.Multiselect = true;
            dlg.Title = Res.rs_FileSelection;
            dlg.InitialDirectory = Directory.Exists(lastFilePath) ? lastFilePath : Environment.GetFolderPath(Environment.SpecialFolder.Personal);
            dlg.Filter = "Files(*.ldr; *.rbf;)|*.ldr;*.rbf|All files(*.*)|*.*";
            if (dlg.ShowDialog() != DialogResult.OK) return;
            if (dlg.FileNames.Length > listOfSoftwareVersions.Count)
            {
                MessageBox.Show((Res.rs_Error + Environment.NewLine + Environment.NewLine + Res.rs_FilesSelected + " = " + dlg.FileNames.Length).Replace('(', ' ').Replace('.', ' '));
                return;
            }
            foreach (string filePathAndName in dlg.FileNames)
            {
                string fileName = Path.GetFileName(filePathAndName);
                if (fileName.Contains(".ldr") || fileName.Contains(".rbf"))
                {
                    if (fileName.Contains("DSP")) SetFile(DSP_Index, filePathAndName);
                    else if (fileName.Contains("FPGA")) SetFile(FPGA_Index, filePathAndName);
                    lastFilePath = Path.GetDirectoryName(filePathAndName);
                }
                else
                {
                    MessageBox.Show(Res.rs_frmCycleTest_Wrong_File_Type);
                }
            }
            RefreshGrid();
        }

        private void SetFile(int row, string filePathAndName)
        {
            listOfSoftwareVersions[row].FileName = Path.GetFileName(filePathAndName);
            listOfSoftwareVersions[row].FilePath = filePathAndName;
        }

        /// <summary>A click on a row's Filename picks its file; on Current FW it reads the versions.</summary>
        private void SoftwareDownloadGrid_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex > FPGA_Index) return;
            if (e.ColumnIndex == 2) OpenSingleFileDialog(e.RowIndex);
            else if (e.ColumnIndex == 3) GetFwVersions();
        }

        /// <summary>The file must carry the row's device tag and extension (DSP .ldr, FPGA .rbf).</summary>
        private void OpenSingleFileDialog(int deviceIndex)
        {
            dlg.Multiselect = false;
            dlg.Title = Res.rs_FileSelection;
            dlg.InitialDirectory = Directory.Exists(lastFilePath) ? lastFilePath : Environment.GetFolderPath(Environment.SpecialFolder.Personal);
            dlg.Filter = deviceIndex == DSP_Index ? "Files(*.ldr;)|*.ldr|All files(*.*)|*.*" : "Files(*.rbf;)|*.rbf|All files(*.*)|*.*";
            if (dlg.ShowDialog() != DialogResult.OK) return;
            string fileName = Path.GetFileName(dlg.FileName);
            if (fileName.Contains("DSP") && fileName.Contains(".ldr") && deviceIndex == DSP_Index) SetFile(DSP_Index, dlg.FileName);
            else if (fileName.Contains("FPGA") && fileName.Contains(".rbf") && deviceIndex == FPGA_Index) SetFile(FPGA_Index, dlg.FileName);
            else MessageBox.Show(Res.rs_frmCycleTest_Wrong_File_Type);
            lastFilePath = Path.GetDirectoryName(dlg.FileName);
            RefreshGrid();
        }

        /// <summary>Keeps the COM port chosen before if it is still there, else takes the first.</summary>
        private void GetCOMPorts()
        {
            string selectedCOM = cbCOMPort.SelectedIndex > -1 ? Convert.ToString(cbCOMPort.SelectedItem) : string.Empty;
            cbCOMPort.Items.Clear();
            foreach (string s in SerialPort.GetPortNames())
                if (s != string.Empty) cbCOMPort.Items.Add(s);
            if (cbCOMPort.Items.Count > 0)
            {
                int index = cbCOMPort.Items.IndexOf(selectedCOM);
                cbCOMPort.SelectedIndex = index < 0 ? 0 : index;
            }
        }
    }
}
