/*
 * Shows a Laser's properties in an editable grid and either fills them with simulation defaults
 * for one model or stores them as JSON in the application settings. The constructor takes the
 * model string and the Laser. When the laser has no saved configuration it runs intialiseDefaults,
 * which applies shared values, then family values (FL or Valdano), then a per-model switch. Either
 * way the family prefix is removed from laserConfigType. That stripped name is the key
 * SaveLaserConfig uses to choose a settings entry. The menu handlers reapply defaults, save or
 * redraw, all working on the same laser field.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using Newtonsoft.Json;

namespace LaserSimulator
{    
    public partial class SimLaserConfig : Form
    {
        #region Private Variables
        /// <summary>
        /// Links the laser to the grid. Binding a single object gives one row, with a column for
        /// each bindable property.
        /// </summary>
        private BindingSource bindSource = new BindingSource();
        /// <summary>
        /// The configuration being edited. Defaults, grid edits and saving all read and write this
        /// one instance.
        /// </summary>
        Laser laser;
        /// <summary>
        /// Holds the full model string at first, and the bare model name once the prefix is
        /// stripped. For example, "ValdanoRack" becomes "Rack". SaveLaserConfig matches only the
        /// stripped form.
        /// </summary>
        string laserConfigType = "";
        #endregion
        #region Main

        /// <summary>
        /// The DataError handler is attached before the grid is bound, so conversion errors during
        /// the first display are already handled. Either branch leaves laserConfigType without its
        /// prefix: here for a saved laser, or inside intialiseDefaults otherwise.
        /// </summary>
        public SimLaserConfig(string laserConfig, Laser laserState)
        {
            InitializeComponent();
            laser = laserState;
            laserConfigType = laserConfig;
            dgSimData.DataError += dgSimData_DataError;
            this.Visible = false;
            //Check if simulation is to be initialised with default parameters or saved parameters
            if (!laser.ConfigSaved)
            {
                //Initialise with defaults
                intialiseDefaults();
            }
            else
            {
                //Saved parameters: remove the family prefix so the settings key can be matched
                if (laserConfigType.Contains("Valdano"))
                    laserConfigType = laserConfigType.Remove(0, 7);
                else if (laserConfigType.Contains("JK"))
                    laserConfigType = laserConfigType.Remove(0, 2);
            }
            // The grid is bound last, so it shows the laser with either the defaults or the saved
            // values already in place.
            bindSource.DataSource = laser;
            dgSimData.DataSource = bindSource;    
        }
        #endregion
        #region Simulation configuration
        /// <summary>
        /// Assignments run in layers, and a later layer overwrites an earlier one. Common values
        /// come first, then the family block, then the model case. For example, the Valdano block
        /// sets OutputPowerHeadroom to 2, and the "200WAC" case replaces it with 0. Properties that
        /// no layer sets keep whatever value the laser already had.
        /// </summary>
        private void intialiseDefaults() 
        {
            laser.LaserType = laserConfigType;
            laser.SerialNumber = "6570052";
            // Formatted below into the MACAddress text rather than stored as bytes.
            byte[] macAddress = new byte[] { 0x09, 0x00, 0x0F, 0x0A, 0x06, 0x00, 0x00, 0x00, 0x04, 0x02, 0x0B, 0x05 };
            string result = "";
            // Each byte becomes "0x" plus two uppercase hex digits and a comma, so a byte of 0x0A
            // adds "0x0A,". The twelve entries give twelve items.
            foreach (byte b in macAddress)
            {
                result += String.Format("0x{0:X2},", b);                
            }
            // Drops the final comma so the list has separators only between items.
            result = result.Remove(result.Length - 1);
            laser.MACAddress = result;
            laser.ControlCardVersion = "E";
            laser.AlignmentLaserState = 0;
            laser.ActiveParamSet = 1;
            laser.McifInputs = 0;
            laser.McifOutputs = 0;
            laser.LaserModulesFitted = "0x00,0x00";
            laser.PrimaryCommsChannelStatus = 2;
            laser.ControlMode = 0;
            // The family check runs on the full model string, before the prefix is stripped below.
            // A string without "FL" always takes the Valdano branch, including its module
            // defaults.
            if (laserConfigType.Contains("FL"))
            {
                //We are on an FL laser
                FLCommonConfig(laser);
            }
            else
            {
                //We are on a Valdano style laser 
                ValdanoCommonConfig(laser);
                ValdanoModuleConfig(laser);
            }
            //Configure laser settings specific to each unit 
            if(laserConfigType.Contains("Valdano"))
            {
                //Remove "Valdano" from the string
                laserConfigType = laserConfigType.Remove(0, 7);
            }
            else if (laserConfigType.Contains("JK"))
            {
                //Remove JK from the string
                laserConfigType = laserConfigType.Remove(0, 2);
            }

            // Matching is exact and case-sensitive on the stripped name. A name with no matching
            // case keeps only the common and family values. For example, "200WAC" has no "FL", so
            // it receives the Valdano block and module values before its case overrides the
            // versions, power and temperatures.
            switch (laserConfigType)
            {
                case "Rack":
                    laser.LaserStyle = 0x81;
                    laser.BuildConfiguration = 0;
                    laser.MaxOutputPower = 2000;
                    laser.SafetyCardsFitted = 0; 
                    laser.LaserModulesFitted = "0x00,0x06";
                    laser.LaserModulesCount = 2;
                    // This must follow LaserModulesCount, because the status string is built from
                    // that count. Here the count of 2 gives "0x7F,0x7F,".
                    LaserModuleStatusConfiguration(laser);
                    break;
                case "Cabinet":
                    laser.LaserStyle = 0x81;
                    laser.BuildConfiguration = 1;
                    laser.MaxOutputPower = 4000;
                    laser.SafetyCardsFitted = 14;
                    laser.LaserModulesFitted = "0x00,0x06";
                    laser.LaserModulesCount = 2;
                    LaserModuleStatusConfiguration(laser);
                    break;
                case "QUBE2":
                    laser.LaserStyle = 0x81;
                    laser.BuildConfiguration = 1;
                    laser.MaxOutputPower = 8000;
                    laser.SafetyCardsFitted = 0;
                    laser.LaserModulesFitted = "0x00,0x1E";
                    laser.LaserModulesCount = 4;
                    LaserModuleStatusConfiguration(laser);
                    break;
                case "VHP QUBE2":
                    laser.LaserStyle = 0x81;
                    laser.BuildConfiguration = 1;
                    laser.MaxOutputPower = 20000;
                    laser.SafetyCardsFitted = 1;
                    laser.LaserModulesFitted = "0x00,0x07,0xff,0xfe";
                    laser.LaserModulesCount = 18;
                    LaserModuleStatusConfiguration(laser);
                    // This overrides the VhpConfiguration of 0 that ValdanoCommonConfig set
                    // earlier.
                    laser.VhpConfiguration = 2;
                    break;
                case "Cased":
                    laser.LaserStyle = 0x81;
                    // Replaces the model string that was written to LaserType at the start of the
                    // method.
                    laser.LaserType = "TC_Cased";
                    laser.BuildConfiguration = 2;
                    laser.MaxOutputPower = 500;
                    laser.SafetyCardsFitted = 1;
                    laser.WaterCooled = 1;
                    laser.LaserModulesCount = 1;
                    laser.LaserModulesFitted = "0x00,0x02";
                    LaserModuleStatusConfiguration(laser);
                    break;
                // This case sets no module count and does not build LaserModuleStatus0, so both
                // keep their earlier values.
                case "200WAC":
                    laser.DspVersion = "HDSP 9A4";
                    laser.FpgaVersion = "HFPGA9A6";
                    laser.InterlockPLD1Version = "I1PLD9A1";
                    laser.InterlockPLD2Version = "I2PLD9A1";
                    laser.DecodePLDVersion = "DPLD9A1";
                    laser.LaserStyle = 0x82;
                    laser.BuildConfiguration = 2;
                    laser.MaxOutputPower = 200;
                    laser.OutputPowerHeadroom = 0;
                    laser.OutputThreshold = 3;
                    laser.absMaxDiodeCurrent = 15;
                    laser.FanFitted = 1;
                    laser.WaterCooled = 0;
                    laser.SolenoidFitted = 1;
                    laser.Optics1Temp = 0xE6;
                    laser.Optics2Temp = 0xFF;
                    laser.PumpsTemp = 0xEF;
                    laser.AmbientTemp = 0xD7;
                    laser.FanRpmSpeed = 0x17;
                    laser.HighestTempScaling = 0xEF;
                    laser.MaxFanSpeed = 0xFF;
                    laser.MinFanSpeed = 0xE1;
                    laser.FanSpeed = 0x00;
                    break;                
                // The FL cases get only version strings from FLCommonConfig, so every hardware
                // value they need is set here. LaserModulesFitted stays at the common "0x00,0x00"
                // in every FL case except "1000FL".
                case "50FL":
                    laser.LaserStyle = 0x00;
                    laser.MaxOutputPower = 50;
                    laser.OutputPowerHeadroom = 10;
                    laser.OutputThreshold = 0;
                    laser.maxDiodeCurrent = 950;
                    laser.absMaxDiodeCurrent = 9;
                    laser.PointingDiodeFitted = 1;
                    laser.WaterCooled = 0;
                    laser.SolenoidFitted = 0;
                    laser.ShuttersFitted = 0;
                    laser.FanFitted = 1;
                    laser.NumberOfModulators = 1;
                    laser.ExternalModulatorFitted = 0;
                    laser.NumberOfExtModulators = 0;
                    laser.FibrePierceEnabled = 1;
                    laser.FibrePierceScaleFactor = 2;
                    laser.InititialMaxDiodeCurrent = 6;
                    laser.MaxModulatorCurrent = 1000;
                    laser.DiodeCalibrationGraphGradient = 200;
                    laser.DiodeCalibrationGraphYAxisIntercept = -1;
                    break;
                case "100FL":
                    laser.LaserStyle = 0x00;
                    laser.MaxOutputPower = 100;
                    laser.OutputPowerHeadroom = 10;
                    laser.OutputThreshold = 0;
                    laser.absMaxDiodeCurrent = 9;
                    laser.maxDiodeCurrent = 950;
                    laser.PointingDiodeFitted = 0;
                    laser.WaterCooled = 0;
                    laser.SolenoidFitted = 0;
                    laser.ShuttersFitted = 0;
                    laser.FanFitted = 1;
                    laser.NumberOfModulators = 0;
                    laser.ExternalModulatorFitted = 0;
                    laser.NumberOfExtModulators = 0;
                    laser.FibrePierceEnabled = 1;
                    laser.FibrePierceScaleFactor = 2;
                    laser.InititialMaxDiodeCurrent = 6;
                    laser.MaxModulatorCurrent = 1000;
                    laser.DiodeCalibrationGraphGradient = 200;
                    laser.DiodeCalibrationGraphYAxisIntercept = -1;
                    break;
                case "200FL":
                    laser.LaserStyle = 0x00;
                    laser.MaxOutputPower = 200;
                    laser.OutputPowerHeadroom = 10;
                    laser.OutputThreshold = 0;
                    laser.maxDiodeCurrent = 950;                    
                    laser.absMaxDiodeCurrent = 9;
                    laser.PointingDiodeFitted = 1;
                    laser.WaterCooled = 0;
                    laser.SolenoidFitted = 0;
                    laser.ShuttersFitted = 0;
                    laser.FanFitted = 1;
                    laser.NumberOfModulators = 1;
                    laser.ExternalModulatorFitted = 0;
                    laser.NumberOfExtModulators = 0;
                    laser.FibrePierceEnabled = 1;
                    laser.FibrePierceScaleFactor = 2;
                    laser.InititialMaxDiodeCurrent = 6;
                    laser.MaxModulatorCurrent = 1000;
                    laser.DiodeCalibrationGraphGradient = 200;
                    laser.DiodeCalibrationGraphYAxisIntercept = -1;
                    break;
                case "400FL":
                    laser.LaserStyle = 0x00;
                    laser.MaxOutputPower = 400;
                    laser.OutputPowerHeadroom = 10;
                    laser.OutputThreshold = 100;
                    laser.maxDiodeCurrent = 950;
                    laser.absMaxDiodeCurrent = 900;
                    laser.PointingDiodeFitted = 0;
                    laser.WaterCooled = 1;
                    laser.SolenoidFitted = 0;
                    laser.ShuttersFitted = 0;
                    laser.FanFitted = 1;
                    laser.NumberOfModulators = 2;
                    laser.ExternalModulatorFitted = 0;
                    laser.NumberOfExtModulators = 0;
                    laser.FibrePierceEnabled = 1;
                    laser.FibrePierceScaleFactor = 2;
                    laser.InititialMaxDiodeCurrent = 60;
                    laser.MaxModulatorCurrent = 1000;
                    laser.DiodeCalibrationGraphGradient = 200;
                    laser.DiodeCalibrationGraphYAxisIntercept = -1;
                    break;
                case "1000FL":
                    laser.LaserStyle = 0x01;
                    laser.MaxOutputPower = 1000;
                    laser.OutputPowerHeadroom = 2;
                    laser.OutputThreshold = 100;
                    laser.absMaxDiodeCurrent = 1100;
                    laser.PointingDiodeFitted = 1;
                    laser.WaterCooled = 1;
                    laser.SolenoidFitted = 1;
                    laser.ShuttersFitted = 1;
                    laser.FanFitted = 0;
                    laser.NumberOfModulators = 0;				// PMD576 has no internal modulator
                    laser.ExternalModulatorFitted = 1;
                    laser.LaserModulesFitted = "0x00,0x02";		// PMD576 has one module
                    laser.NumberOfExtModulators = 6;
                    laser.FibrePierceEnabled = 0;
                    laser.FibrePierceScaleFactor = 2;
                    laser.maxDiodeCurrent = 1150;
                    laser.InititialMaxDiodeCurrent = 900;
                    laser.MaxModulatorCurrent = 2000;
                    laser.DiodeCalibrationGraphGradient = 8500;
                    laser.DiodeCalibrationGraphYAxisIntercept = -1500;
                    laser.SafetyCardsFitted = 30; // Added to show an error for safety cards
                    break;
            }
            // Assigning the data source again makes the grid show the newly written values, both
            // at start-up and after "Set Defaults".
            bindSource.DataSource = laser;
            dgSimData.DataSource = bindSource;
        }

        /// <summary>
        /// Serializes the whole laser to the one settings entry chosen by the stripped model name,
        /// then writes the settings to disk. Any exception is shown in a message box rather than
        /// passed to the caller.
        /// </summary>
        private void SaveLaserConfig()
        {
            try
            {
                // Set before serializing, so the stored JSON records the configuration as saved.
                laser.ConfigSaved = true;
                switch (laserConfigType)
                {
                    case "Rack":
                        Properties.Settings.Default.savedSimRackLaser = JsonConvert.SerializeObject(laser);
                        break;
                    case "Cabinet":
                        Properties.Settings.Default.savedSimCabinetLaser = JsonConvert.SerializeObject(laser);
                        break;
                    case "QUBE2":
                        Properties.Settings.Default.savedSimQube2Laser = JsonConvert.SerializeObject(laser);
                        break;
                    case "VHP QUBE2":
                        Properties.Settings.Default.savedSimVhpLaser = JsonConvert.SerializeObject(laser);
                        break;
                    case "Cased":
                        Properties.Settings.Default.savedSimCasedLaser = JsonConvert.SerializeObject(laser);
                        break;
                    case "200WAC":
                        Properties.Settings.Default.savedSimLpLaser = JsonConvert.SerializeObject(laser);
                        break;
                    // Names without a settings entry, including every FL model, store nothing and
                    // are marked as not saved again. The settings are still written after this.
                    default: laser.ConfigSaved = false;
                        break;
                }
                Properties.Settings.Default.Save();
            }
            catch (Exception ex)
            {
                MessageBox.Show("Something went wrong with the save config! " + ex);
            }
        }

        /// <summary>
        /// Shared values for every model without "FL" in its name. The model case that follows may
        /// replace several of them, such as VhpConfiguration for "VHP QUBE2".
        /// </summary>
        private void ValdanoCommonConfig(Laser laser)
        {
            laser.DspVersion = "HDSP 8B7";
            laser.FpgaVersion = "HFPGA8A7";
            laser.InterlockPLD1Version = "I1PLD8A3";
            laser.InterlockPLD2Version = "I2PLD8A3";
            laser.DecodePLDVersion = "DPLD4A1";
            laser.OutputPowerHeadroom = 2;
            laser.OutputThreshold = 100;
            laser.FanFitted = 0;
            laser.WaterCooled = 1;
            laser.VhpConfiguration = 0;
            laser.maxDiodeCurrent = 150;
            laser.absMaxDiodeCurrent = 25;
            laser.PointingDiodeFitted = 1;
            laser.SolenoidFitted = 1;
            laser.ShuttersFitted = 0;
            laser.SafetyCardsFitted = 1;
            laser.ShutterCount = 0;
            laser.NumberOfModulators = 0;
            laser.ExternalModulatorFitted = 1;
            laser.NumberOfExtModulators = 0;
            laser.FibrePierceEnabled = 0;
            laser.FibrePierceScaleFactor = 2;
            laser.InititialMaxDiodeCurrent = 6;
            laser.MaxModulatorCurrent = 1500;
            laser.DiodeCalibrationGraphGradient = 2;
            laser.DiodeCalibrationGraphYAxisIntercept = -1;
        }

        /// <summary>
        /// Module limits and readings for the Valdano family, written as fixed values. Each limit
        /// is a comma-separated pair of hex bytes in the same text form as the other byte lists.
        /// </summary>
        private void ValdanoModuleConfig(Laser laser)
        {
            laser.LaserModuleBiasSetting = 50;
            laser.LaserModuleTherm1AlrLim = "0x01,0xC2";
            laser.LaserModuleTherm1WarLim = "0x01,0x90";
            laser.LaserModuleTherm2AlrLim = "0x01,0xF4";
            laser.LaserModuleTherm2WarLim = "0x01,0xC2";
            laser.LaserModuleTherm3AlrLim = "0x3E,0x08";
            laser.LaserModuleTherm3WarLim = "0x01,0xC2";
            laser.LaserModuleTherm4AlrLim = "0x01,0xF4";
            laser.LaserModuleTherm4WarLim = "0x01,0xC2";
            laser.LaserModuleTherm5AlrLim = "0x01,0x90";
            laser.LaserModuleTherm5WarLim = "0x01,0x5E";
            laser.LaserModuleTherm5LowAlrLim = "0x00,0x64";
            laser.LaserModuleTherm5LowWarLim = "0x00,0x96";
            laser.LaserModuleTherm6AlrLim = "0x02,0x8A";
            laser.LaserModuleTherm6WarLim = "0x02,0x58";
            laser.LaserModuleTherm6LowAlrLim = "0x00,0x0A";
            laser.LaserModuleTherm6LowWarLim = "0x00,0x32";
            laser.LaserModuleDewPointAlrLim = "0x00,0x01";
            laser.LaserModuleDewPointWarLim = "0x00,0x14";
            laser.LaserModuleDewPointEnableStatus = 1;
            laser.LaserModuleStatus1 = 63;
            laser.LaserModuleDigital0 = 35;
            laser.LaserModuleDigital1 = 70;
            laser.LaserModuleDigital2 = 18;
            laser.LaserModuleDigital3 = 52;
            laser.LaserModuleDigital4 = 7;
            laser.LaserModuleBDOVoltage = 255;
            laser.LaserModuleExtSetpoint = 85;
            laser.LaserModulePdof1 = 71;
            laser.LaserModulePdof2 = 35;
            laser.LaserModuleHumidity = 28;
            laser.LaserModuleDewPoint = 35;
            laser.LaserModuleFanSpeed = 199;
            laser.LaserModuleFanPWM = 32;
            laser.LaserModuleTherm1 = 199;
            laser.LaserModuleTherm2 = 198;
            laser.LaserModuleTherm3 = 0;
            laser.LaserModuleTherm4 = 196;
            laser.LaserModuleTherm5 = 197;
            laser.LaserModuleTherm6 = 235;
            laser.LaserModuleEnabled = 255;
        }

        /// <summary>
        /// Sets the laser to idle.
        /// </summary>
        private void LaserStatus(Laser laser)
        {
            //Laser status idle
            laser.LaserState = 0;
        }

        /// <summary>
        /// Only the firmware version strings are shared across FL models. Every other FL value
        /// comes from the model case.
        /// </summary>
        private void FLCommonConfig(Laser laser)
        {
            laser.DspVersion = "HDSP 4A5";
            laser.FpgaVersion = "HFPGA4A4";
            laser.InterlockPLD1Version = "I1PLD4A3";
            laser.InterlockPLD2Version = "I2PLD4A3";
            laser.DecodePLDVersion = "DPLD4A1";
        }

        /// <summary>
        /// Builds one "0x7F," entry per module, with a trailing comma. For example, a count of 4
        /// gives four entries. A count of zero or less leaves the string empty.
        /// </summary>
        private void LaserModuleStatusConfiguration(Laser laser)
        {
            laser.LaserModuleStatus0 = "";
            // The loop runs from 1 up to and including the count, so it adds exactly
            // LaserModulesCount entries.
            for (int i = 1; i <= laser.LaserModulesCount; i++)
            {
                 laser.LaserModuleStatus0 += "0x7F,";
            }

        }

        /// <summary>
        /// Handling this event replaces the grid's default error dialog. Setting Cancel rejects a
        /// cell value that cannot be converted to its property type, and the property keeps its
        /// previous value.
        /// </summary>
        private void dgSimData_DataError(object sender, DataGridViewDataErrorEventArgs e)
        {
            e.Cancel = true;
        }

        /// <summary>
        /// Writes each byte as two lowercase hex digits with no separators, so {0x0A, 0xFF} gives
        /// "0aff" and an empty array gives "". The builder is sized to exactly two characters per
        /// byte.
        /// </summary>
        public static string ByteArrayToString(byte[] ba)
        {
            StringBuilder hex = new StringBuilder(ba.Length * 2);
            foreach (byte b in ba)
                hex.AppendFormat("{0:x2}", b);
            return hex.ToString();
        }
        #endregion
        #region Menu Events
        /// <summary>
        /// SaveLaserConfig catches its own exceptions, so the catch here only sees failures from
        /// the second settings save or from showing the message.
        /// </summary>
        private void tsSaveConfig_Click(object sender, EventArgs e)
        {
            try
            {
                SaveLaserConfig();
                Properties.Settings.Default.Save();
                MessageBox.Show("The configuration in the datagrid has been saved and will be retrieved at the next startup of the simulation");
            }
            catch (Exception ex)
            {
                MessageBox.Show("Something went wrong while saving the configuration! " + ex);
            }
        }

        /// <summary>
        /// Overwrites the values currently in the grid in the same laser instance. Nothing is
        /// stored until "Save Configuration" is used.
        /// </summary>
        private void tsSetDefaults_Click(object sender, EventArgs e)
        {
            try
            {
                // Runs the whole default sequence again against the current laserConfigType,
                // including the family check and the prefix stripping.
                intialiseDefaults();
                dgSimData.Refresh();
                MessageBox.Show("The configuration in the datagrid has been set to default but has not yet been saved! ");
            }
            catch (Exception ex)
            {
                MessageBox.Show("Something went wrong while initialising the default configuration! " + ex);
            }
        }

        /// <summary>
        /// Only redraws the grid from the bound laser. It reloads nothing from the settings.
        /// </summary>
        private void tsRefresh_Click(object sender, EventArgs e)
        {
            dgSimData.Refresh();
        }

        #endregion
    }
}
