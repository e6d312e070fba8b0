/*
 * Lets the user choose firmware files for laser hardware devices, confirm them, and then raise
 * bubbling routed events so that a host element carries out a download, a verification or a read
 * of firmware versions. By default there are two devices, DSP and FPGA; initialiseForLaserModule
 * switches the control to a single flash device. A shared list of SoftwareInformation rows backs
 * the software grid. File dialogs fill each row's FileName and FilePath, and DownloadToEmbedded
 * and FileNameAndPath read back the rows whose Update flag is set. During a run the host ticks off
 * steps with UpdateDownloadProgressList in a progress list built beforehand from GetDeviceStrings
 * × GetProgressList. DisplaySoftwareVersion or DownloadComplete then brings back the normal
 * controls.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.IO.Ports;   
using System.Reflection;
using System.Resources;
using System.IO;
using System.Runtime.InteropServices;
using System.Windows.Interop;
using System.Windows.Media.Imaging;

namespace LaserControlInterface
{
    /// <summary>
    /// Signature of startSelectionChanged; OnstartSelectionChanged calls it with the tab control's
    /// currently selected TabItem.
    /// </summary>
    public delegate void StartActionSelected(object selectedAction);

    /// <summary>
    /// Interaction logic for LaserDownloadCtrl.xaml
    /// </summary>
    public partial class LaserDownloadControl : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// GDI DeleteObject, which ToImageSource uses to free the HBITMAP that Bitmap.GetHbitmap
        /// creates once WPF has built a BitmapSource from it; without this call each conversion
        /// leaves a GDI handle behind.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("gdi32")]
        public static extern int DeleteObject(System.IntPtr hObject);

        /// <summary>
        /// One row of the software grid per device. An empty FilePath means no file has been
        /// chosen, and only rows with Update set and a non-empty FilePath take part in a download
        /// or verification.
        /// </summary>
        public class SoftwareInformation
        {
            /// <summary>
            /// Read by FileNameAndPath, DownloadToEmbedded and GetDeviceStrings; rows start with
            /// false in InitialiseSoftwareList.
            /// </summary>
            public bool Update {get; set;} //Get or Set Property
            public string Device { get; set; } //Get or Set Property
            public string SoftwareVersion { get; set; } //Get or Set Property
            public string FileName { get; set; } //Get or Set Property
            /// <summary>
            /// Starts as "" and is compared with string.Empty to decide whether a file has been
            /// chosen for the row.
            /// </summary>
            public string FilePath { get; set; } //Get or Set Property 
        }

        /// <summary>
        /// Attribute that attaches display text to enum members; UpdateDownloadProgressList reads
        /// it by reflection to find the text of a step or device.
        /// </summary>
        public class StringValue : System.Attribute
        {
            private string _value;

            public StringValue(string value)
            {
                _value = value;
            }

            public string Value
            {
                get { return _value; }
            }
        }
        
        /// <summary>
        /// Steps of a run. Each StringValue text is identical to a string in GetProgressList and to
        /// a case in GetLanguageString, so a step reported through UpdateDownloadProgressList can
        /// find the progress row built from the same text; changing one of the three means changing
        /// all of them.
        /// </summary>
        public enum DownLoadText: int
        {
            [StringValue("Preparing scheduler")]
            PreparingScheduler = 1,
            [StringValue("Reading Device Code")]
            ReadingDeviceCode = 2,
            [StringValue("Calculate Memory Blocks To Erase")]
            CalculateMemoryBlocksToErase=3,
            [StringValue("Clearing Memory Blocks")]
            ClearingMemoryBlocks=4,
            [StringValue("Opening Binary File")]
            OpeningBinaryFile=5,
            [StringValue("Writing Block")]
            WritingBlock=6,
            [StringValue("Reading Block")]
            ReadingBlock=7,
            [StringValue("Restarting Firmware")]
            RestartingFirmware=8
        }

        /// <summary>
        /// Devices reported with a progress step; the texts "DSP" and "FPGA" are the same prefixes
        /// GetDeviceStrings writes in front of each progress row, which is how rows are matched.
        /// </summary>
        public enum HardwareType: int
        {
            [StringValue("DSP")]
            DSP = 1, 
            [StringValue("FPGA")]
            FPGA = 2,
            [StringValue("FLASH")]
            FLASH = 3
        }

        /// <summary>
        /// Lets UpdateDownLoadtext send itself to the UI thread through Dispatcher.Invoke.
        /// </summary>
        private delegate void UpdateDownLoadtextDelegate(string text);

        /// <summary>
        /// Backing list for the software grid: index DSP_Index (0) is DSP and FPGA_Index (1) is
        /// FPGA in the default mode, and the single entry is the flash device in laser-module mode;
        /// InitialiseSoftwareList rebuilds it with DevicesCount entries.
        /// </summary>
        private List<SoftwareInformation> listOfSoftwareVersions = new List<SoftwareInformation>();
        /// <summary>
        /// Caption of the confirmation box in DownloadToEmbedded; set by the Download or Verify
        /// click handler just before that call.
        /// </summary>
        private string downloadStr = "";

        /// <summary>
        /// Row count for laser-module mode (one flash device); L_Devices is the count for the
        /// default DSP plus FPGA mode.
        /// </summary>
        private const int LM_Devices = 1;
        private const int L_Devices = 2;

        /// <summary>
        /// Set by the host; DownloadToEmbedded and GetFwVersions refuse to start unless this is
        /// non-empty or BootLoaderSet is true, and the text is shown in the confirmation message.
        /// </summary>
        public string LaserSelected {get; set;} = string.Empty;
        /// <summary>
        /// Switches the device list, progress steps and version parsing to the single flash device;
        /// only initialiseForLaserModule sets it.
        /// </summary>
        private bool laserModuleConnected = false;
        /// <summary>
        /// True after Verify, false after Download; chooses the shorter progress list and the
        /// no-files message for verification.
        /// </summary>
        private bool verify = false;
        /// <summary>
        /// Built by the click handler and raised later in DownloadToEmbedded, so the event that
        /// goes out is the one the last handler stored.
        /// </summary>
        private RoutedEventArgs newEventArgs;

        /// <summary>
        /// One dialog shared by multi-file and single-file selection; each use first re-initialises
        /// it, because the two ways set different Multiselect and Filter values.
        /// </summary>
        private System.Windows.Forms.OpenFileDialog dlg = new System.Windows.Forms.OpenFileDialog();
        private const int DSP_Index = 0;
        private const int FPGA_Index = 1;
        /// <summary>
        /// Number of rows the loops over listOfSoftwareVersions visit; they index the list
        /// directly, so it must not exceed the list's length. Defaults to two devices.
        /// </summary>
        public int DevicesCount {get; set;} = L_Devices;


        /// <summary>
        /// CLR event wrapper that lets code attach handlers to the routed patchSoftwareEvent; the
        /// wrappers below follow the same pattern for the other routed events.
        /// </summary>
        public event RoutedEventHandler patchLaserSoftware
        {
            add
            {
                AddHandler(patchSoftwareEvent, value);
            }
            remove
            {
                RemoveHandler(patchSoftwareEvent, value);
            }
        }

        /// <summary>
        /// Raised by unlockLaserBtn_Click after its file dialog closes.
        /// </summary>
        public event RoutedEventHandler updateLaserTrialPeriod
        {
            add
            {
                AddHandler(updateTrailPeriodEvent, value);
            }
            remove
            {
                RemoveHandler(updateTrailPeriodEvent, value);
            }
        }

        public event RoutedEventHandler readLaserSoftwareSettings
        {
            add
            {
                AddHandler(readLaserSettingsEvent, value);
            }
            remove
            {
                RemoveHandler(readLaserSettingsEvent, value);
            }
        }

        public event RoutedEventHandler closeConnectionHandle
        {
            add
            {
                AddHandler(closeConnectionEvent, value);
            }
            remove
            {
                RemoveHandler(closeConnectionEvent, value);
            }
        }

       
        /// <summary>
        /// Raised by DownloadToEmbedded after the user confirms a download.
        /// </summary>
        public event RoutedEventHandler downloadEmbSoftware
        {
            add
            {
                AddHandler(downloadEmbEvent, value);
            }
            remove
            {
                RemoveHandler(downloadEmbEvent, value);
            }
        }

        /// <summary>
        /// Raised by DownloadToEmbedded after the user confirms a verification.
        /// </summary>
        public event RoutedEventHandler verifyEmbSoftware
        {
            add
            {
                AddHandler(verifyEmbEvent, value);
            }
            remove
            {
                RemoveHandler(verifyEmbEvent, value);
            }
        }

        /// <summary>
        /// Raised by GetFwVersions when the user clicks a cell in the version column.
        /// </summary>
        public event RoutedEventHandler readEmbSoftware
        {
            add
            {
                AddHandler(readEmbSoftwareEvent, value);
            }
            remove
            {
                RemoveHandler(readEmbSoftwareEvent, value);
            }
        }

        /// <summary>
        /// All seven events bubble, so a handler on this control or any ancestor in the element
        /// tree receives them; the registered names given as strings differ from the field names.
        /// </summary>
        public static readonly RoutedEvent downloadEmbEvent = EventManager.RegisterRoutedEvent("downloadEmb", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(LaserDownloadControl));
        public static readonly RoutedEvent verifyEmbEvent = EventManager.RegisterRoutedEvent("verifyEmb", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(LaserDownloadControl));
        public static readonly RoutedEvent readEmbSoftwareEvent = EventManager.RegisterRoutedEvent("readEmbSoftware", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(LaserDownloadControl)); 
        public static readonly RoutedEvent closeConnectionEvent = EventManager.RegisterRoutedEvent("closeConnection", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(LaserDownloadControl));
        public static readonly RoutedEvent readLaserSettingsEvent = EventManager.RegisterRoutedEvent("readSoftwareSettings", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(LaserDownloadControl));
        public static readonly RoutedEvent updateTrailPeriodEvent = EventManager.RegisterRoutedEvent("updateTrialPeriod", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(LaserDownloadControl));
        public static readonly RoutedEvent patchSoftwareEvent = EventManager.RegisterRoutedEvent("patchSoftware", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(LaserDownloadControl));
        /// <summary>
        /// Raised on every tab change of mainTabControl through mainTabControl_SelectionChanged.
        /// </summary>
        public event StartActionSelected startSelectionChanged;

        /// <summary>
        /// Passes mainTabControl.SelectedItem rather than its argument; its one caller passes that
        /// same value. The null check skips the call when nothing is subscribed.
        /// </summary>
        protected virtual void OnstartSelectionChanged(object selectedAction)
        {
            if (this.startSelectionChanged != null)
            {
                this.startSelectionChanged(this.mainTabControl.SelectedItem);
            }
        }

        /// <summary>
        /// Read from the force-bootloader checkbox on each Download click and cleared by
        /// DownloadComplete; while true, a run or version read may start without a selected laser.
        /// </summary>
        public bool BootLoaderSet { get; private set; }
        /// <summary>
        /// Port number taken from the combo text with "COM" removed, e.g. "COM3" gives 3; updated
        /// only on a Download click with the bootloader forced.
        /// </summary>
        public byte BootLoaderCOMPortSetting { get; private set; }
        /// <summary>
        /// Parses the baud combo text and falls back to 9600 when it is not an integer, e.g.
        /// "57600" gives 57600 and empty text gives 9600.
        /// </summary>
        public int BootLoaderBaudSetting
        {

            get
            {
                int rtn=0;
                return int.TryParse(cbBaudRate.Text,out rtn) ? rtn : 9600;
            }

        }
        /// <summary>
        /// Maps the path of each row that has Update set and a chosen file to true, e.g. DSP
        /// checked with a file and FPGA unchecked gives one entry. Dictionary.Add throws
        /// ArgumentException if two rows carry the same path.
        /// </summary>
        public Dictionary<string, bool> FileNameAndPath
        {

            get
            {
                Dictionary<string, bool> Rtn = new Dictionary<string, bool>();

                for (byte i = 0; i < DevicesCount; i++)
                {
                    if (!(listOfSoftwareVersions[i].FilePath == string.Empty))
                    {
                        if (listOfSoftwareVersions[i].Update)
                        {
                            Rtn.Add(listOfSoftwareVersions[i].FilePath, true);
                        }
                    }
                }
                return (Rtn);
            }
        }
        
        /// <summary>
        /// Can be called from any thread: off the UI thread it re-invokes itself synchronously
        /// through the Dispatcher and returns, and the second call, now on the UI thread, sets the
        /// label.
        /// </summary>
        public void UpdateDownLoadtext(string text)
        {
            if (!this.Dispatcher.CheckAccess())
            {
                UpdateDownLoadtextDelegate newDelegate = new UpdateDownLoadtextDelegate(UpdateDownLoadtext);
                this.Dispatcher.Invoke(newDelegate, new Object[] { text });
                return;
            }
            this.downloadUpdateLbl.Content = text;
        }

        public string DownLoadLblText
        {
            get
            {
                // Throws NullReferenceException while the label's Content is null.
                return this.downloadUpdateLbl.Content.ToString();
            }
            set
            {
                this.downloadUpdateLbl.Content = value;
            }
        }
       
        /// <summary>
        /// Brings back the buttons and grid, hides the progress bar, status label and progress
        /// list, and enables every tab. Clearing BootLoaderSet means the next version read needs a
        /// selected laser unless Download is clicked again with the checkbox set.
        /// </summary>
        public void DownloadComplete()
        {
            HideDownLoadComponents(Visibility.Visible);
            softwareDownloadGrid.Focus();
            EnableTabsControl(true, string.Empty, true);
            listViewDownLoadEvents.Visibility = Visibility.Hidden;
            this.BootLoaderSet = false;
        }
        
        /// <summary>
        /// In laser-module mode the first value is the flash version. Otherwise each non-empty
        /// "DEVICE:version" entry updates its row, e.g. "DSP:1.2" sets the DSP row to "1.2";
        /// Split(':')[1] keeps only the text between the first and second colon, and entries with
        /// any other prefix are skipped.
        /// </summary>
        public void DisplaySoftwareVersion(string[] softwareValues)
        {
            if (laserModuleConnected)
            {
                listOfSoftwareVersions[0].SoftwareVersion = softwareValues[0];
            }
            else
            {
                foreach (var str in softwareValues)
                {
                    if (!string.IsNullOrEmpty(str))
                    {
                        if (str.Split(':')[0] == "DSP")
                        {
                            listOfSoftwareVersions[DSP_Index].SoftwareVersion = str.Split(':')[1];
                        }
                        if (str.Split(':')[0] == "FPGA")
                        {
                            listOfSoftwareVersions[FPGA_Index].SoftwareVersion = str.Split(':')[1];
                        }
                    }
                }
            }
            // Setting ItemsSource to the same list and refreshing makes the grid show the new
            // values, since SoftwareInformation raises no change notifications; Refresh throws
            // InvalidOperationException during an edit, and any exception here is swallowed.
            try
            {
                softwareDownloadGrid.ItemsSource = listOfSoftwareVersions;
                softwareDownloadGrid.Items.Refresh();
            }
            catch
            {
            }

            // Ends the version read or run by restoring the controls.
            this.DownloadComplete();
        }

        
        /// <summary>
        /// Sets every tab to enableTabs, then gives the tab whose Name equals activeTab
        /// activeTabEnable instead, e.g. (false, downloadTab.Name, true) locks every tab but the
        /// download tab.
        /// </summary>
        public void EnableTabsControl(bool enableTabs, string activeTab, bool activeTabEnable)
        {
            foreach (TabItem tab in mainTabControl.Items)
            {
                tab.IsEnabled = enableTabs;
                if (activeTab== tab.Name)
                {
                    tab.IsEnabled = activeTabEnable;
                }
            }
        }

        /// <summary>
        /// Maps an English step text to its localized resource string and returns any other text
        /// unchanged. It is used both when progress rows are built and when they are matched, so
        /// the two always agree.
        /// </summary>
        private string GetLanguageString(string findString)
        {
            string returnStr = findString;

            switch (findString)
            {
                case "Preparing scheduler": returnStr = Languages.My.Resources.FiberViewResource.rs_PreparingScheduler; break;
                case "Reading Device Code": returnStr = Languages.My.Resources.FiberViewResource.rs_ReadingDeviceCode; break;
                case "Calculate Memory Blocks To Erase": returnStr = Languages.My.Resources.FiberViewResource.rs_CalculateMemoryBlocksToErase; break;
                case "Clearing Memory Blocks": returnStr = Languages.My.Resources.FiberViewResource.rs_ClearingMemoryBlocks; break;
                case "Opening Binary File": returnStr = Languages.My.Resources.FiberViewResource.rs_OpeningBinaryFile; break;
                case "Writing Block": returnStr = Languages.My.Resources.FiberViewResource.rs_WritingBlock; break;
                case "Reading Block": returnStr = Languages.My.Resources.FiberViewResource.rs_ReadingBlock; break;
                case "Restarting Firmware": returnStr = Languages.My.Resources.FiberViewResource.rs_RestartingFirmware; break;
            }
            return (returnStr);
        }

        /// <summary>
        /// Showing clears the rows of any earlier run first; with the scroll bar hidden,
        /// ScrollIntoView in UpdateDownloadProgressList still moves the list.
        /// </summary>
        private void ShowHideDownloadProgessList(bool show)
        {
            if (show)
            {
                listViewDownLoadEvents.Items.Clear();
                listViewDownLoadEvents.Visibility = Visibility.Visible;
                ScrollViewer.SetVerticalScrollBarVisibility(listViewDownLoadEvents, ScrollBarVisibility.Hidden);
            }
            else
            {
                listViewDownLoadEvents.Visibility = Visibility.Hidden;
            }
        }

        /// <summary>
        /// Each row is a horizontal StackPanel with the image at child 0 and the text at child 1;
        /// UpdateDownloadProgressList casts the children by that order. If the "empty" resource is
        /// missing, the image stays without a source.
        /// </summary>
        private void SetUpDownloadList(TextBlock downloadItem)
        {
            Image pictureArrow = new Image();
            System.Drawing.Bitmap imageName = GetImageByName("empty");
            if (imageName != null)
            {
                pictureArrow.Source = ToImageSource(imageName);
            }
            
            StackPanel panel = new StackPanel();
            panel.Orientation = Orientation.Horizontal;
            panel.Height = 20;
            panel.Width = 300;
            panel.Children.Add(pictureArrow);
            panel.Children.Add(downloadItem);
            listViewDownLoadEvents.Items.Add(panel);
        }

        /// <summary>
        /// Ticks every row whose text holds both the step and the device, selects and scrolls to
        /// the row after it, and in the same pass gives that next row an arrow. Example: for rows
        /// DSP:Preparing scheduler (0) and DSP:Reading Device Code (1), the call
        /// (PreparingScheduler, DSP) ticks row 0, sets selectItem to 1, and at row 1 sets the arrow
        /// and clears the selection. A match on the last row gets no arrow.
        /// </summary>
        public void UpdateDownloadProgressList(DownLoadText downloadText, HardwareType hardwareType)
        {
            byte count = 0;
            int selectItem = -1;

            // find download string
            Type type = downloadText.GetType();
            String name;
            string text;
            name = downloadText.ToString();
            // GetField finds the enum member by name and [0] takes its single StringValue; the
            // argument must be a defined member, because an undefined value makes GetField return
            // null.
            text = (type.GetField(name).GetCustomAttributes(typeof(StringValue), false) as StringValue[])[0].Value;

            // find device string
            Type hardwareEnumType = hardwareType.GetType();
            String hardwareName;
            string deviceText;
            hardwareName = hardwareType.ToString();
            deviceText = (hardwareEnumType.GetField(hardwareName).GetCustomAttributes(typeof(StringValue), false) as StringValue[])[0].Value;

            foreach (StackPanel items in listViewDownLoadEvents.Items)
            {
                // Errors in one row are swallowed; count still increases afterwards, so it stays
                // equal to the row index.
                try
                {
                    Image image = (Image) items.Children[0];
                    TextBlock textblock = (TextBlock) items.Children[1];
                    // A row matches when its text contains both the step text and the device name,
                    // for example "DSP:Writing Block" for WritingBlock and DSP. The step text is
                    // translated with GetLanguageString, in the same way as the row text.
                    if ((textblock.Text.Contains(GetLanguageString(text)))&&(textblock.Text.Contains(deviceText)))
                    {
                            System.Drawing.Bitmap imageName = GetImageByName("bullet_tick");
                            System.Drawing.Bitmap selecitonArrow = GetImageByName("Actions_arrow_right_icon");
                            if (imageName != null)
                            {
                                image.Source = this.ToImageSource(imageName);
                            }

                            // Moves on only when a next row exists, i.e. count + 1 is at most the
                            // last index.
                            if ((count + 1) <= (listViewDownLoadEvents.Items.Count - 1))
                            {
                                selectItem = count + 1;
                                listViewDownLoadEvents.SelectedItem = listViewDownLoadEvents.Items.GetItemAt(count + 1);
                                listViewDownLoadEvents.ScrollIntoView(listViewDownLoadEvents.SelectedItem);
                            }
                    }
                    // selectItem is set while row count is handled, so this branch runs when the
                    // loop reaches row count + 1; SelectedIndex -1 removes the highlight after
                    // ScrollIntoView has already scrolled to the row.
                    if (selectItem == count)
                    {
                        System.Drawing.Bitmap selecitonArrow = GetImageByName("Actions_arrow_right_icon");
                        image.Source = ToImageSource(selecitonArrow);
                        listViewDownLoadEvents.SelectedIndex = -1;
                        listViewDownLoadEvents.UpdateLayout();
                    }
                }
                catch (Exception)
                {
                }
                count++;
            }
        }

        /// <summary>
        /// Creates a ResourceManager over "&lt;assembly name&gt;.Properties.Resources" on each
        /// call; GetObject returns null for an unknown name, and the cast throws
        /// InvalidCastException if the resource is not a Bitmap.
        /// </summary>
        public System.Drawing.Bitmap GetImageByName(string imageName)
        {
            System.Reflection.Assembly myAssembly = Assembly.GetExecutingAssembly();
            ResourceManager rm = new ResourceManager(myAssembly.GetName().Name + ".Properties.Resources", myAssembly);
            return ((System.Drawing.Bitmap)rm.GetObject(imageName));
        }

        /// <summary>
        /// The GDI handle is freed in finally, so it is released even when creating the
        /// BitmapSource throws; the size options keep the bitmap's pixel size.
        /// </summary>
        public ImageSource ToImageSource(System.Drawing.Bitmap bitmap)
        {
            IntPtr handle = bitmap.GetHbitmap();
            try
            {
                return Imaging.CreateBitmapSourceFromHBitmap(handle, IntPtr.Zero, Int32Rect.Empty, BitmapSizeOptions.FromWidthAndHeight(bitmap.Width, bitmap.Height));
            }
            finally
            {
                DeleteObject(handle);
            }
        }

        /// <summary>
        /// InitializeComponent must run first because the steps after it use named elements such as
        /// the grid and the combos; the list is built with the default DevicesCount of two.
        /// </summary>
        public LaserDownloadControl()
        {
            this.InitializeComponent();
            InitialiseDialog();
            InitialiseSoftwareDataGrid();
            GetCOMPorts();
            GetBaudRates();
        }

        /// <summary>
        /// Sets up the shared dialog for choosing several files: it opens in the last folder stored
        /// in settings if that still exists, otherwise in the user's Documents folder.
        /// </summary>
        private void InitialiseDialog()
        {
            dlg.Multiselect = true;
            dlg.Title = Languages.My.Resources.FiberViewResource.rs_FileSelection; 
            if (Directory.Exists(Properties.Settings.Default.LastFilePath))
            {
                dlg.InitialDirectory = Properties.Settings.Default.LastFilePath; 
            }
            else
            {
                dlg.InitialDirectory = Environment.GetFolderPath(System.Environment.SpecialFolder.Personal);
            }
            // Filter entries are description|pattern pairs joined by '|', giving one entry for
            // .ldr and .rbf files and one for all files.
            dlg.Filter = "Files(*.ldr; *.rbf;)| *.ldr; *.rbf; | " + "All files(*.*) | *.*";
            dlg.RestoreDirectory = false;
        }

        private void InitialiseSoftwareDataGrid()
        {
            InitialiseSoftwareList();
            CreateGridColumns();
        }

        string[] softwareList;
        /// <summary>
        /// Builds DevicesCount rows from the device names, so DevicesCount must not exceed
        /// softwareList.Length; module mode has one name and one device. Each row starts unchecked
        /// with an empty path and localized placeholders for the version and file name.
        /// </summary>
        private void InitialiseSoftwareList()
        {
            if (laserModuleConnected)
            {
                softwareList = new string[]
                    { Languages.My.Resources.FiberViewResource.rs_Flash 
                    };
            }
            else
            {

                softwareList = new string[]
                    { "DSP", "FPGA"
                    };
            }
            // Cleared first so that calling it again, as initialiseForLaserModule does, replaces
            // rows instead of adding to them.
            listOfSoftwareVersions.Clear();

            for (int i = 0; i < DevicesCount; i++)
            {
                listOfSoftwareVersions.Add(new SoftwareInformation()
                {
                    Update = false,
                    Device = softwareList[i],
                    SoftwareVersion = Languages.My.Resources.FiberViewResource.rs_Read,
                    FileName = Languages.My.Resources.FiberViewResource.rs_FileSelection,
                    FilePath = ""
                });

            }

        }

        private void CreateGridColumns()
        {
            Style PopBoxStyle = new Style();

            Setter setter = new Setter();
            setter.Property = Control.ForegroundProperty;

            setter.Value = Foreground;
            // Sets this control's own Foreground to SteelBlue, which child elements inherit unless
            // they set their own.
            Foreground = Brushes.SteelBlue;
            setter.Value = Foreground;

            Setter setter3 = new Setter();
            setter3.Property = HorizontalAlignmentProperty;
            setter3.Value = HorizontalAlignment.Center;

            Setter setter5 = new Setter();
            setter5.Property = Control.BorderBrushProperty;
            setter5.Value = Brushes.Red;

            PopBoxStyle.Setters.Add(setter);
            PopBoxStyle.Setters.Add(setter3);
            PopBoxStyle.Setters.Add(setter5);

            Setter setter4 = new Setter();
            setter4.Property = Control.IsEnabledProperty;
            setter4.Value = true;

            softwareDownloadGrid.ItemsSource = listOfSoftwareVersions;
        }
               


        /// <summary>
        /// Localizes labels, tab headers and the four grid column headers, so the grid must have at
        /// least four columns; SoftwareDownloadGrid_SelectedCellsChanged treats display columns 2
        /// and 3 as the file and version columns. File names and versions go back to placeholders,
        /// while FilePath and Update are left as they are.
        /// </summary>
        public void InitialiseDownLoadControlStrings()
        {
            lblConfSw1.Content = Languages.My.Resources.FiberViewResource.rs_LaserConfigurationSoftware;
            lblSearchConn1.Content = Languages.My.Resources.FiberViewResource.rs_SearchConnectToLaser;
            startTab.Header = Languages.My.Resources.FiberViewResource.rs_frmSearch_frmSearch_T;
            downloadTab.Header = Languages.My.Resources.FiberViewResource.rs_DownloadEmbeddedCatalogues;
            downloadToLaserBtn.Content = Languages.My.Resources.FiberViewResource.rs_Download;
            verifySwBtn.Content = Languages.My.Resources.FiberViewResource.rs_VerifyDownload;
            btnSelectFiles.Content = Languages.My.Resources.FiberViewResource.rs_FileSelection;
            
            softwareDownloadGrid.Columns[0].Header = Languages.My.Resources.FiberViewResource.rs_Download;
            softwareDownloadGrid.Columns[1].Header = Languages.My.Resources.FiberViewResource.rs_Device;
            softwareDownloadGrid.Columns[2].Header = Languages.My.Resources.FiberViewResource.rs_Filename;
            softwareDownloadGrid.Columns[3].Header = Languages.My.Resources.FiberViewResource.rs_CurrentFW;

            for (int i = 0; i < this.DevicesCount; i++)
            {
                listOfSoftwareVersions[i].FileName = Languages.My.Resources.FiberViewResource.rs_FileSelection;
                listOfSoftwareVersions[i].SoftwareVersion = Languages.My.Resources.FiberViewResource.rs_Read;
            }
            try
            {
                softwareDownloadGrid.ItemsSource = listOfSoftwareVersions;
                softwareDownloadGrid.Items.Refresh();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Forwards every tab change to startSelectionChanged subscribers.
        /// </summary>
        private void mainTabControl_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            this.OnstartSelectionChanged(this.mainTabControl.SelectedItem);
        }

        /// <summary>
        /// The flag and DevicesCount must be set before InitialiseSoftwareDataGrid, which reads
        /// both to build the single flash row. Only the tab whose header still holds the English
        /// text "Download Embedded Catalogues" is kept; all others are removed.
        /// </summary>
        public void initialiseForLaserModule()
        {
            this.laserModuleConnected = true;
              this.DevicesCount = LM_Devices;
              InitialiseSoftwareDataGrid();

              // Tabs are collected first and removed afterwards, because removing items while
              // enumerating mainTabControl.Items throws InvalidOperationException.
              List<TabItem> tabsToRemove = new List<TabItem>();
              foreach (TabItem tab in mainTabControl.Items)
              { 
                    if (tab.Header.ToString() == "Download Embedded Catalogues")
                    {
                        tab.IsEnabled = true;
                        tab.Header = Languages.My.Resources.FiberViewResource.rs_DownloadSoftware;
                        downloadToLaserBtn.Content = Languages.My.Resources.FiberViewResource.rs_Download;
                        verifySwBtn.Content = Languages.My.Resources.FiberViewResource.rs_VerifyDownload;
                        btnSelectFiles.Content = Languages.My.Resources.FiberViewResource.rs_FileSelection;
                    }
                    else
                    {
                        tabsToRemove.Add(tab);
                    }
              }

              foreach (TabItem tab in tabsToRemove)
              {
                  mainTabControl.Items.Remove(tab);
              }
              verifySwBtn.Visibility = Visibility.Visible;
        }
      

        /// <summary>
        /// BootLoaderSet is refreshed from the checkbox, and the port number is parsed only when it
        /// is set, e.g. "COM4" gives 4; Convert.ToByte throws FormatException when the text has no
        /// number left.
        /// </summary>
        private void downloadToLaserBtn_Click(object sender, RoutedEventArgs e)
        {
            verify = false;
            this.BootLoaderSet = (bool)chBxForceBootloader.IsChecked;
            if(this.BootLoaderSet)
            {
                this.BootLoaderCOMPortSetting = Convert.ToByte(cbCOMPort.Text.Replace("COM",""));
            }
            downloadStr = Languages.My.Resources.FiberViewResource.rs_DownloadSoftware;
            newEventArgs = new RoutedEventArgs(downloadEmbEvent);
            DownloadToEmbedded();
        }

        /// <summary>
        /// Does not read the checkbox, so BootLoaderSet keeps the value from the last Download
        /// click until DownloadComplete clears it.
        /// </summary>
        private void verifySwBtn_Click(object sender, RoutedEventArgs e)
        {
            verify = true;
            downloadStr = Languages.My.Resources.FiberViewResource.rs_VerifySoftware;
            newEventArgs = new RoutedEventArgs(verifyEmbEvent);
            DownloadToEmbedded();
        }

        /// <summary>
        /// Needs a selected laser or a forced bootloader, at least one row with Update set and a
        /// file, and a Yes in the confirmation box before it builds the progress list, locks the
        /// tabs and raises the stored event.
        /// </summary>
        private void DownloadToEmbedded()
        {
            DownLoadLblText = string.Empty;

            if (!string.IsNullOrEmpty(this.LaserSelected) || this.BootLoaderSet)
            {
                string filenamesSelected = string.Empty;
                // Each chosen file is indented by four spaces and followed by a blank line in the
                // confirmation text.
                for (byte i = 0; i < DevicesCount; i++)
                {
                    if ((listOfSoftwareVersions[i].Update) && (listOfSoftwareVersions[i].FilePath != string.Empty))
                    {
                        filenamesSelected += "    " + listOfSoftwareVersions[i].FilePath + Environment.NewLine + Environment.NewLine;
                    }
                }
                if (filenamesSelected != string.Empty)
                {
                    if (MessageBox.Show(GetContinueDownloadString(filenamesSelected),
                                        downloadStr, MessageBoxButton.YesNo) == MessageBoxResult.Yes)
                    {
                        ShowHideDownloadProgessList(true);
                        string[] progreesList = GetProgressList();                       
                        
                        // One row per device and step, e.g. a DSP and FPGA download gives 2 × 6 =
                        // 12 rows, "DSP:Preparing scheduler" through "FPGA:Writing Block" in
                        // localized form.
                        foreach(string devices in GetDeviceStrings())
                        {
                            foreach (string downloadStep in progreesList)
                            {
                                TextBlock deviceText = new TextBlock();
                                deviceText.Text = devices + ":" + GetLanguageString(downloadStep);
                                SetUpDownloadList(deviceText);
                            }
                        }
                        EnableTabsControl(false, downloadTab.Name, true);
                        // Handlers run synchronously inside RaiseEvent, before the download
                        // controls are hidden on the next line.
                        this.RaiseEvent(newEventArgs);
                        HideDownLoadComponents(Visibility.Hidden);

                    }
                    else
                    {
                        // A No answer only hides the progress list; nothing is raised.
                        ShowHideDownloadProgessList(false);
                    }

                }
                else
                {
                    string noFilesMessage = Languages.My.Resources.FiberViewResource.rs_NoFilesHaveBeenSelectedForDownload;
                    if (verify)
                    {
                        noFilesMessage = Languages.My.Resources.FiberViewResource.rs_NoFilesHaveBeenSelectedForVerification;
                    }
                    MessageBox.Show(noFilesMessage, Languages.My.Resources.FiberViewResource.rs_FileSelection, MessageBoxButton.OK);
                    ShowHideDownloadProgessList(false);
                }
            }
            else
            {
                MessageBox.Show(Languages.My.Resources.FiberViewResource.rs_No_Laser_Selected, Languages.My.Resources.FiberViewResource.rs_DownloadError, MessageBoxButton.OK);
            }
        }

        /// <summary>
        /// Lays out the confirmation text: the laser under its heading, the file list, then the
        /// prompt to click Yes.
        /// </summary>
        private string GetContinueDownloadString(string filenamesSelected)
        {
            return (Languages.My.Resources.FiberViewResource.rs_LaserSelected + Environment.NewLine +
                    "    " + this.LaserSelected + Environment.NewLine + Environment.NewLine +
                    Languages.My.Resources.FiberViewResource.rs_FilesSelected + Environment.NewLine + filenamesSelected + Environment.NewLine +
                    Languages.My.Resources.FiberViewResource.rs_ClickYESToContinue);
        }

        /// <summary>
        /// Laser-module mode always gets all eight steps, even for a verification; otherwise
        /// verification has four steps and download six. The texts must match the DownLoadText
        /// attributes and the GetLanguageString cases.
        /// </summary>
        private string[] GetProgressList()
        {
            string[] progressListString;
            if (this.laserModuleConnected)
            {
                progressListString = new string[]
                {
                    "Preparing scheduler",
                    "Reading Device Code",
                    "Calculate Memory Blocks To Erase",
                    "Clearing Memory Blocks",
                    "Opening Binary File",
                    "Writing Block",
                    "Reading Block",
                    "Restarting Firmware"
                };

            }
            else if (verify)
            {
                progressListString = new string[]
                {
                    "Preparing scheduler",
                    "Reading Device Code",
                    "Opening Binary File",
                    "Reading Block"
                };
            }
            else
            {
                progressListString = new string[]
                {
                    "Preparing scheduler",
                    "Reading Device Code",
                    "Calculate Memory Blocks To Erase",
                    "Clearing Memory Blocks",
                    "Opening Binary File",
                    "Writing Block"
                };
            }
            return progressListString;
        }

        /// <summary>
        /// Returns the names of the rows with Update set, DSP before FPGA, without looking at
        /// FilePath. The single empty string for no rows is never reached from DownloadToEmbedded,
        /// because that method needs at least one row with Update set before it gets here.
        /// </summary>
        private string[] GetDeviceStrings()
        {
            if (this.laserModuleConnected)
            {
                return new string[]{Languages.My.Resources.FiberViewResource.rs_Flash};
            }
            else
            {
                if ((listOfSoftwareVersions[DSP_Index].Update) && (listOfSoftwareVersions[FPGA_Index].Update))
                {
                    return new string[] { "DSP", "FPGA" };
                }
                else if ((listOfSoftwareVersions[DSP_Index].Update))
                {
                    return new string[] { "DSP" };
                }
                else if ((listOfSoftwareVersions[FPGA_Index].Update))
                {
                    return new string[] { "FPGA" };
                }
                else
                {
                    return new string[] {""};
                }  
            }            
        }

        /// <summary>
        /// The status applies to the buttons and grid, while the progress bar and status label get
        /// the opposite, so Hidden shows the progress display; the bar is always made
        /// indeterminate.
        /// </summary>
        private void HideDownLoadComponents(Visibility status)
        {
            verifySwBtn.Visibility = status;
            downloadToLaserBtn.Visibility = status;
            btnSelectFiles.Visibility = status;
            softwareDownloadGrid.Visibility = status;
            downloadProgressBr.IsIndeterminate = true;
            downloadProgressBr.Visibility = status == Visibility.Hidden ? Visibility.Visible : Visibility.Hidden;
            downloadUpdateLbl.Visibility = status == Visibility.Hidden ? Visibility.Visible : Visibility.Hidden;
        }

        /// <summary>
        /// Shows or hides the COM port and baud rate combos and their labels used for a forced
        /// bootloader.
        /// </summary>
        private void HideBootLoaderComponents(Visibility status)
        {
            cbCOMPort.Visibility = status;
            lblCOMPort.Visibility = status;
            cbBaudRate.Visibility = status;
            lblBaudRate.Visibility = status;
        }
        
        
        /// <summary>
        /// Raises readEmbSoftwareEvent and then locks the tabs and shows the reading message;
        /// DisplaySoftwareVersion ends with DownloadComplete, which brings these controls back.
        /// </summary>
        private void GetFwVersions()
        {
            if (!string.IsNullOrEmpty(this.LaserSelected) || this.BootLoaderSet)
            {
                newEventArgs = new RoutedEventArgs(readEmbSoftwareEvent);
                this.RaiseEvent(newEventArgs);
                EnableTabsControl(false, downloadTab.Name, true);
                HideDownLoadComponents(Visibility.Hidden);
                downloadUpdateLbl.Content = Languages.My.Resources.FiberViewResource.rs_ReadSoftwareVersions;
                downloadProgressBr.IsIndeterminate = true;
            }
            else
            {
                MessageBox.Show(Languages.My.Resources.FiberViewResource.rs_No_Laser_Selected, Languages.My.Resources.FiberViewResource.rs_Error, MessageBoxButton.OK);
            }
        }

        /// <summary>
        /// Re-initialises the dialog because single-file selection may have changed Multiselect and
        /// Filter. It rejects more files than DevicesCount, then assigns each file by a
        /// case-sensitive name test: "DSP" goes to row 0, e.g. "main_DSP.ldr", else "FPGA" goes to
        /// row 1 if that row exists. In module mode row 0 is the flash row.
        /// </summary>
        private void btnSelectFiles_Click(object sender, RoutedEventArgs e)
        {
            InitialiseDialog();
            System.Windows.Forms.DialogResult result = dlg.ShowDialog();
            if (result == System.Windows.Forms.DialogResult.OK)
            {
                if (dlg.FileNames.Length > DevicesCount)
                {
                    // The message combines the error text and the file count, with '(' and '.'
                    // replaced by spaces.
                    MessageBox.Show((Languages.My.Resources.FiberViewResource.rs_Error + Environment.NewLine + Environment.NewLine + Languages.My.Resources.FiberViewResource.rs_FilesSelected + " = " + dlg.FileNames.Length).Replace('(', ' ').Replace('.', ' '));
                    return;
                }
                foreach (string filePathAndName in dlg.FileNames)
                {
                    string fileName = Path.GetFileName(filePathAndName);
                    // Extension and device tests use Contains on the file name, so a name holding
                    // ".ldr" anywhere passes; a valid file with neither device name is not
                    // assigned, but its folder is still stored.
                    if (fileName.Contains(".ldr") || fileName.Contains(".rbf"))
                    {
                        if (fileName.Contains("DSP"))
                        {
                            listOfSoftwareVersions[DSP_Index].FileName = fileName;
                            listOfSoftwareVersions[DSP_Index].FilePath = filePathAndName;
                        }
                        else if (fileName.Contains("FPGA") && (listOfSoftwareVersions.Count > FPGA_Index))
                        {
                            listOfSoftwareVersions[FPGA_Index].FileName = fileName;
                            listOfSoftwareVersions[FPGA_Index].FilePath = filePathAndName;
                        }
                        Properties.Settings.Default.LastFilePath = Path.GetDirectoryName(filePathAndName);

                    }
                    else
                    {
                        MessageBox.Show(Languages.My.Resources.FiberViewResource.rs_frmCycleTest_Wrong_File_Type);
                    }
                }
                softwareDownloadGrid.ItemsSource = listOfSoftwareVersions;
                // The first CommitEdit commits any pending cell edit and the second the row edit,
                // so Refresh is not called while an edit is open.
                softwareDownloadGrid.CommitEdit();
                softwareDownloadGrid.CommitEdit();
                try
                {
                    softwareDownloadGrid.Items.Refresh();
                }
                catch
                {
                }

                // Persists LastFilePath so the next dialog opens in that folder.
                Properties.Settings.Default.Save();
            }
        }

        /// <summary>
        /// With a selected laser, moves the user to the patch tab, shows a plain open-file dialog,
        /// and raises updateTrailPeriodEvent whatever the dialog returned.
        /// </summary>
        private void unlockLaserBtn_Click(object sender, RoutedEventArgs e)
        {
            if (!string.IsNullOrEmpty(this.LaserSelected))
            {
                startTab.IsEnabled = false;
                patchTab.IsEnabled = true;
                downloadTab.IsEnabled = false;
                System.Windows.Forms.OpenFileDialog otherDlg = new System.Windows.Forms.OpenFileDialog();
                otherDlg.ShowDialog();
                newEventArgs = new RoutedEventArgs(updateTrailPeriodEvent);
                this.RaiseEvent(newEventArgs);
            }
        }

        /// <summary>
        /// Only switches to the patch tab when a laser is selected; no event is raised.
        /// </summary>
        private void readLaserSettings_Click(object sender, RoutedEventArgs e)
        {
            if (!string.IsNullOrEmpty(this.LaserSelected))
            {
                startTab.IsEnabled = false;
                patchTab.IsEnabled = true;
                downloadTab.IsEnabled = false;
            }

        }

        /// <summary>
        /// Same tab switch as readLaserSettings_Click, also without raising an event.
        /// </summary>
        private void laserPatchBtn_Click(object sender, RoutedEventArgs e)
        {
            if (!string.IsNullOrEmpty(this.LaserSelected))
            {
                startTab.IsEnabled = false;
                patchTab.IsEnabled = true;
                downloadTab.IsEnabled = false;
            }
        }
        
        
        /// <summary>
        /// Unchecks the CheckBox in column 0 of each row found through GridEnumeration; rows with
        /// no cell are skipped, and any exception, such as a cell whose content is not a CheckBox,
        /// is swallowed.
        /// </summary>
        private void clearCheckBoxes(DataGrid dg)
        {
            try
            {
                for (byte i = 0; i < DevicesCount; i++)
                {
                    if (dg != null)
                    {
                        DataGridCell cell = GridEnumeration.GetCell(dg, GridEnumeration.GetRow(dg, i), 0);
                        if (cell != null)
                        {
                            ((CheckBox)cell.Content).IsChecked = false;
                        }
                    }
                }
            }
            catch
            {
            }
        }

        /// <summary>
        /// Shows the brand image and localizes the labels; tab headers are matched by their English
        /// text, so once they are replaced a later call finds them only if the localized text is
        /// the same.
        /// </summary>
        private void searchImage_Loaded(object sender, RoutedEventArgs e)
        {
            this.brandImage.Visibility = System.Windows.Visibility.Visible;
            this.noBrandImage.Visibility = System.Windows.Visibility.Hidden;
            lblConfSw1.Content = Languages.My.Resources.FiberViewResource.rs_LaserConfigurationSoftware;
            lblSearchConn1.Content = Languages.My.Resources.FiberViewResource.rs_SearchConnectToLaser;
            foreach (TabItem tab in mainTabControl.Items)
            {
                if (tab.Header.ToString() == "Download Embedded Catalogues")
                {
                    tab.Header = Languages.My.Resources.FiberViewResource.rs_DownloadEmbeddedCatalogues;
                }
                else if (tab.Header.ToString() == "Search")
                {
                    tab.Header = Languages.My.Resources.FiberViewResource.rs_frmSearch_frmSearch_T;
                }

            }
        }

        /// <summary>
        /// Rebuilds the port list from SerialPort.GetPortNames, skipping empty names. At
        /// construction the combo is empty, so selectedCOM stays empty, no port matches, and the
        /// first port is selected.
        /// </summary>
        private void GetCOMPorts()
        {
            String selectedCOM = String.Empty;
            try
            {
                if ((cbCOMPort.Items.Count > 0) && (cbCOMPort.SelectedIndex > -1))
                {
                    selectedCOM = Convert.ToString(cbCOMPort.SelectedItem);
                }
            } catch (Exception)
            {
            }
            cbCOMPort.Items.Clear();
            foreach (string s in SerialPort.GetPortNames())
            {
                if (s != string.Empty) cbCOMPort.Items.Add(s);
            }
            if (cbCOMPort.Items.Count>0)
            {
                foreach(string comPort in cbCOMPort.Items)
                {
                    if (comPort == selectedCOM)
                    { 
                        cbCOMPort.SelectedItem = comPort;
                    }
                    else
                    {
                        cbCOMPort.SelectedIndex = 0;
                    }
                }
            }
        }

        /// <summary>
        /// Two fixed rates; index 0 makes 9600 the default, the same value BootLoaderBaudSetting
        /// falls back to.
        /// </summary>
        private void GetBaudRates()
        {
            cbBaudRate.Items.Clear();
            cbBaudRate.Items.Add("9600");
            cbBaudRate.Items.Add("57600");
            cbBaudRate.SelectedIndex = 0;
        }

        /// <summary>
        /// Uses the first selected cell: display column 2 opens a single-file dialog for row 0 or
        /// 1, and column 3 starts a version read. It goes by DisplayIndex, so reordering columns
        /// changes which column does what; in module mode the single row is index 0 and opens the
        /// .ldr dialog.
        /// </summary>
        private void SoftwareDownloadGrid_SelectedCellsChanged(object sender, SelectedCellsChangedEventArgs e)
        {
            
            if (softwareDownloadGrid.SelectedCells.Count >0)
            {
                int columns = softwareDownloadGrid.SelectedCells[0].Column.DisplayIndex;
                int row = softwareDownloadGrid.Items.IndexOf(softwareDownloadGrid.SelectedCells[0].Item);
                if (columns == 2)
                {
                    if (row == DSP_Index)
                    {
                        OpenSingleFileDialog(DSP_Index);
                    }
                    if (row == FPGA_Index)
                    {
                        OpenSingleFileDialog(FPGA_Index);
                    }
                }
                else if (columns == 3)
                {
                    if ((row == DSP_Index) || (row == FPGA_Index))
                    {
                        GetFwVersions();
                    }
                }
            }
        }

        /// <summary>
        /// Single selection, same starting folder rule as InitialiseDialog, and a filter limited to
        /// .ldr for row 0 or .rbf for row 1; any other index keeps the previous filter.
        /// </summary>
        private void InitialiseSingleFileDialog(int deviceIndex)
        {
            dlg.Multiselect = false;
            dlg.Title = Languages.My.Resources.FiberViewResource.rs_FileSelection;
            if (Directory.Exists(Properties.Settings.Default.LastFilePath))
            {
                dlg.InitialDirectory = Properties.Settings.Default.LastFilePath;
            }
            else
            {
                dlg.InitialDirectory = Environment.GetFolderPath(System.Environment.SpecialFolder.Personal);
            }
            if (deviceIndex == DSP_Index)
            {
                dlg.Filter = "Files(*.ldr;)| *.ldr; | " + "All files(*.*) | *.*";
            }
            else if (deviceIndex == FPGA_Index)
            {
                dlg.Filter = "Files(*.rbf;)| *.rbf; | " + "All files(*.*) | *.*";
            }
            dlg.RestoreDirectory = false;
        }

        /// <summary>
        /// Accepts the file only when its name holds the row's device name and extension, e.g.
        /// "x_FPGA.rbf" for row 1; otherwise it shows the wrong-type message. The folder is stored
        /// and saved in both cases.
        /// </summary>
        private void OpenSingleFileDialog(int deviceIndex)
        {
            InitialiseSingleFileDialog(deviceIndex);
            System.Windows.Forms.DialogResult result = dlg.ShowDialog();
            if (result == System.Windows.Forms.DialogResult.OK)
            {
                string filePathAndName = dlg.FileName;
                string fileName = Path.GetFileName(filePathAndName);
                if (fileName.Contains("DSP") && fileName.Contains(".ldr") && (deviceIndex == DSP_Index))
                {
                    listOfSoftwareVersions[DSP_Index].FileName = fileName;
                    listOfSoftwareVersions[DSP_Index].FilePath = filePathAndName;
                }
                else if (fileName.Contains("FPGA") && fileName.Contains(".rbf") && (deviceIndex == FPGA_Index))
                {
                    listOfSoftwareVersions[FPGA_Index].FileName = fileName;
                    listOfSoftwareVersions[FPGA_Index].FilePath = filePathAndName;
                }
                else
                {
                    MessageBox.Show(Languages.My.Resources.FiberViewResource.rs_frmCycleTest_Wrong_File_Type);
                }

                Properties.Settings.Default.LastFilePath = Path.GetDirectoryName(filePathAndName);
                
                Properties.Settings.Default.Save();
                softwareDownloadGrid.ItemsSource = listOfSoftwareVersions;
                softwareDownloadGrid.CommitEdit();
                softwareDownloadGrid.CommitEdit();
                try
                {
                    softwareDownloadGrid.Items.Refresh();
                }
                catch
                {
                }
            }
        }

       

        /// <summary>
        /// Shows the COM port and baud rate selection while the bootloader checkbox is checked.
        /// </summary>
        private void ChBxForceBootloader_Checked(object sender, RoutedEventArgs e)
        {
            this.HideBootLoaderComponents(Visibility.Visible);
        }

        /// <summary>
        /// Hides the bootloader port and baud selection again when the checkbox is cleared.
        /// </summary>
        private void ChBxForceBootloader_Unchecked(object sender, RoutedEventArgs e)
        {
            this.HideBootLoaderComponents(Visibility.Hidden);
        }
    }
}
