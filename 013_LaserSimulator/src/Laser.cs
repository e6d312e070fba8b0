/*
 * Holds the complete simulated state of one laser in memory: identity strings, fitted hardware
 * flags, firmware versions, counters, laser-module limits and readings, run modes, and
 * per-parameter-set pulse settings. Almost every field is private and reached through a get/set
 * property that stores and returns the value as given, with no range checks, events or links
 * between fields. The constructor fills all 51 parameter-set slots, so every index from 0 to 50 is
 * non-null from construction onward. Shape and process-cycle data each exist both as a single
 * 36-byte buffer and as an int-keyed dictionary, and no code here copies between the two. Related
 * values, such as a count and the string it describes, are kept consistent only if callers set
 * both.
 */
using System.Collections.Generic;


namespace LaserSimulator
{
    public class Laser  
    {

        /// <summary>
        /// logId starts at 0x01 and is read and written only through EventLogId; nothing in this
        /// class advances it, so any stepping from one log entry to the next must be done by the
        /// caller.
        /// </summary>
        byte logId = 0x01;
    
        /// <summary>
        /// logPointer also starts at 0x01 and is changed only through LogPointer; it has no link to
        /// logId, so moving one does not move the other.
        /// </summary>
        byte logPointer = 0x01;

        byte laserStyle;
        /// <summary>
        /// ConfSaved starts false and changes only through ConfigSaved; changing other settings
        /// does not clear it, so a caller that edits configuration must reset it if it is to
        /// reflect unsaved changes.
        /// </summary>
        bool ConfSaved = false;
        byte buildConfig;
        byte vhpConfig;
        /// <summary>
        /// String fields without an initializer, such as this one and serialNumber, are null until
        /// set, so readers of LaserType, SerialNumber, MACAddress and the version properties must
        /// handle null on a fresh instance.
        /// </summary>
        string lasType;
        string serialNumber;
        string macAddress;
        int maxOutputPower;
        int outputThreshold;
        int outputPowerHeadroom;
        string laserModsFitted;
        /// <summary>
        /// laserModsCount is stored apart from laserModsFitted; setting the string does not recount
        /// modules, so the two agree only if the caller sets both.
        /// </summary>
        int laserModsCount;
        byte waterCooled;
        byte fanFitted;
        byte fbPierceFitted;
        string dspVersion;
        string fpgaVersion;
        string cntrlCardVersion;
        string intPLD1Version;
        string intPLD2Version;
        string decPLDVersion;
        byte fbrPierceEnabled;
        int fbrPierceScaleFactor;
        byte ptDiodeFitted;
        byte shFitted;
        byte scFitted;
        byte shCount;
        byte shRemoteState;
        byte shOpenState;
        byte solFitted;
        byte solState;
        byte solSelected;
        /// <summary>
        /// solSetPoint starts at 200, the only solenoid field with a non-default initial value; the
        /// other solenoid bytes start at 0.
        /// </summary>
        int solSetPoint = 200;
        int maxDiodeCurr;
        int absMaxDiodeCurr;
        int initMaxDiodeCurr;
        int MaxModulatorCurr;
        int diodeCalGraphGradient;
        int diodeCalGraphYAxisIntercept;
        int numOfModulators;
        byte extModulatorFitted;
        int numOfExtModulators;
        /// <summary>
        /// sysOnTime and sysStartTime start with the same value; SystemOnTime exposes only
        /// sysOnTime, while sysStartTime is a public field with no property, and nothing here keeps
        /// the pair in step once either changes.
        /// </summary>
        int sysOnTime = 67217;
        public int sysStartTime = 67217;
        /// <summary>
        /// lasOnTime and lasStartTime follow the same pattern as the system pair: equal at
        /// construction, then independent, with LaserOnTime bound only to lasOnTime.
        /// </summary>
        int lasOnTime = 356;
        public int lasStartTime = 356;
        /// <summary>
        /// dioOnTime and dioStartTime likewise start equal; DiodeOnTime reads and writes dioOnTime
        /// only, and dioStartTime is reached directly as a public field.
        /// </summary>
        int dioOnTime = 50;
        public int dioStartTime = 50;
        byte ralState;
        byte ralBrightness;
        byte ralBrightnessTimeoutDisable;

        //laser module status fields


        byte lmBiasSetting;
        /// <summary>
        /// Thermistor alarm and warning limits are kept as strings, not numbers; nothing here
        /// parses or compares them, so their format is whatever the caller stores, and each starts
        /// null.
        /// </summary>
        string lmTherm1AlrLim;
        string lmTherm1WarLim;
        string lmTherm2AlrLim;
        string lmTherm2WarLim;
        string lmTherm3AlrLim;
        string lmTherm3WarLim;
        string lmTherm4AlrLim;
        string lmTherm4WarLim;
        string lmTherm5AlrLim;
        string lmTherm5WarLim;
        /// <summary>
        /// Thermistors 5 and 6 also carry low alarm and low warning limits, giving them four limit
        /// strings each where thermistors 1 to 4 have two.
        /// </summary>
        string lmTherm5LowAlrLim;
        string lmTherm5LowWarLim;
        string lmTherm6AlrLim;
        string lmTherm6WarLim;
        string lmTherm6LowAlrLim;
        string lmTherm6LowWarLim;
        string lmDewPointAlrLim;
        string lmDewPointWarLim;
        byte lmDewPointEnableStatus;
        /// <summary>
        /// LaserModuleStatus0 is a public string field with no property, unlike LaserModuleStatus1,
        /// which is a byte behind a property, so the two status values differ in both type and
        /// access.
        /// </summary>
        public string LaserModuleStatus0;
        byte lmStatus1;
        byte lmDigital0;
        byte lmDigital1;
        byte lmDigital2;
        byte lmDigital3;
        byte lmDigital4;
        byte lmBDOVoltage;
        byte lmExtSetpoint;
        byte lmPdof1;
        byte lmPdof2;
        byte lmHumidity;
        byte lmDewPoint;
        byte lmFanSpeed;
        byte lmFanPWM;
        byte lmTherm1;
        byte lmTherm2;
        byte lmTherm3;
        byte lmTherm4;
        byte lmTherm5;
        byte lmTherm6;
        byte lmEnabled;
        byte lmodulatorEnabled;


        /// <summary>
        /// From here the fields hold live run state; the int fields lasPower, lasEnergy1 and
        /// lasEnergy2 start at 0 and change only through their properties.
        /// </summary>
        byte lasState;
        int lasPower;
        int lasEnergy1;
        int lasEnergy2;
        byte cntProcessCycle;
        /// <summary>
        /// aProcessCycle starts at 0x01 while cntProcessCycle starts at 0, so on a fresh instance
        /// ActiveProcessCycle reads 1 and ControlProcessCycle reads 0.
        /// </summary>
        byte aProcessCycle = 0x01;
        byte pCycleActiveState;
        byte pCycleWaitState;
        byte pCycleStepNum;
        byte sfModeState;
        byte fSpeed;
        byte maxFSpeed;
        byte minFSpeed;
        /// <summary>
        /// activePset starts at 0x01 and activePsetChanged at 0x00; the two are separate fields, so
        /// the changed flag stays as it is unless the caller sets it too.
        /// </summary>
        byte activePset = 0x01;
        byte activePsetChanged = 0x00;
        byte bMode;
        /// <summary>
        /// Burst shot count and duration are stored as text holding four comma-separated hex byte
        /// literals; the class never splits or parses them, so any change must keep that layout for
        /// code that does.
        /// </summary>
        string bModeShots = "0x00,0x00,0x00,0x01";
        string bModeDuration = "0x00,0x00,0x00,0x01";
        byte cMode;
        byte pMode;
        byte cChannelStatus;
        byte primStatus;
        byte lckStatus;
        byte psuEnState;
        
        /// <summary>
        /// Groups one parameter set as fixed-size byte arrays: 16 bytes for the name, 2 bytes for
        /// most targets and demands, and 4 bytes for width, frequency, ramps and the change ramp
        /// time. Each getter returns the live array, so writing into it changes the stored set in
        /// place. Each setter replaces the reference without checking length, so after a set an
        /// array can have any length or be null.
        /// </summary>
        public class parameterSet
        {


            /// <summary>
            /// paramSetStr is allocated at 16 bytes, all zero, so ParamSetNameStr returns a 16-byte
            /// buffer on a fresh set rather than null.
            /// </summary>
            byte[] paramSetStr = new byte[16];
            byte[] shapeNum = new byte[2];
            byte[] meanPowTarget = new byte[2];
            byte[] peakPowTarget = new byte[2];
            byte[] enTarget = new byte[2];
            byte[] meanCurrDemand = new byte[2];
            byte[] peakCurrDemand = new byte[2];
            /// <summary>
            /// wid, fre, rUp and rDown are 4 bytes each, twice the width of the 2-byte target and
            /// demand arrays above.
            /// </summary>
            byte[] wid = new byte[4];
            byte[] fre = new byte[4];
            byte[] rUp = new byte[4];
            byte[] rDown = new byte[4];
            byte[] meanDevGain = new byte[2];
            byte[] hPowerTrip = new byte[2];
            byte[] lPowerTrip = new byte[2];
            /// <summary>
            /// The two miscellaneous values are single bytes, not arrays, so they are copied by
            /// value through their properties rather than shared.
            /// </summary>
            byte miscByt0;
            byte miscByt1;
            byte[] parChangRampTime = new byte[4];

            /// <summary>
            /// Returns the same array instance stored in the set, not a copy.
            /// </summary>
            public byte[] ParamSetNameStr
            {
                get { return paramSetStr; }
                set { paramSetStr = value; }
            }
            public byte[] ShapeNumber
            {
                get { return shapeNum; }
                set { shapeNum = value; }
            }
            public byte[] MeanPowerTarget
            {
                get { return meanPowTarget; }
                set { meanPowTarget = value; }
            }
            public byte[] PeakPowerTarget
            {
                get { return peakPowTarget; }
                set { peakPowTarget = value; }
            }
            public byte[] EnergyTarget
            {
                get { return enTarget; }
                set { enTarget = value; }
            }
            public byte[] MeanCurrentDemand
            {
                get { return meanCurrDemand; }
                set { meanCurrDemand = value; }
            }
            public byte[] PeakCurrentDemand
            {
                get { return peakCurrDemand; }
                set { peakCurrDemand = value; }
            }
            public byte[] Width
            {
                get { return wid; }
                set { wid = value; }
            }
            public byte[] Frequency
            {
                get { return fre; }
                set { fre = value; }
            }
            public byte[] RampUp
            {
                get { return rUp; }
                set { rUp = value; }
            }
            public byte[] RampDown
            {
                get { return rDown; }
                set { rDown = value; }
            }
            public byte[] MeanDerivativeGain
            {
                get { return meanDevGain; }
                set { meanDevGain = value; }
            }
            public byte[] HighPowerTrip
            {
                get { return hPowerTrip; }
                set { hPowerTrip = value; }
            }
            public byte[] LowPowerTrip
            {
                get { return lPowerTrip; }
                set { lPowerTrip = value; }
            }
            /// <summary>
            /// Value-type byte property: reading it gives a copy, so changing the returned value
            /// does not alter the set.
            /// </summary>
            public byte MiscellaneousByte0
            {
                get { return miscByt0; }
                set { miscByt0 = value; }
            }
            public byte MiscellaneousByte1
            {
                get { return miscByt1; }
                set { miscByt1 = value; }
            }
            /// <summary>
            /// parChangRampTime is a 4-byte array like the other time fields and follows the same
            /// replace-by-reference rule.
            /// </summary>
            public byte[] ParamSetChangeRampTime
            {
                get { return parChangRampTime; }
                set { parChangRampTime = value; }
            }
        }

        /// <summary>
        /// Holds 51 parameter sets at indices 0 to 50; the constructor fills every slot, and
        /// reading index 51 or higher throws IndexOutOfRangeException.
        /// </summary>
        public parameterSet[] ParameterSets = new parameterSet[51];
        
        /// <summary>
        /// shpData is a single 36-byte buffer, while ShpDataDict holds byte arrays by int key; they
        /// are separate stores and nothing here copies data between them.
        /// </summary>
        byte[] shpData = new byte[36];
        /// <summary>
        /// The dictionary starts empty; reading a key that was never added with the indexer throws
        /// KeyNotFoundException, so callers should use TryGetValue or ContainsKey first.
        /// </summary>
        public Dictionary<int, byte[]> ShpDataDict = new Dictionary<int, byte[]>();
        /// <summary>
        /// pCycleData and ProcessCycleDataDict mirror the shape-data pair: a 36-byte buffer beside
        /// an int-keyed dictionary that starts empty, with no syncing between them.
        /// </summary>
        byte[] pCycleData = new byte[36];
        public Dictionary<int, byte[]> ProcessCycleDataDict = new Dictionary<int, byte[]>();
        byte mcifIn;
        byte mcifOut;

        byte opt1Temp;
        byte opt2Temp;
        byte pumTemp;
        byte ambTemp;

        byte rpmSpeed;
        byte tmpScaling;
        /// <summary>
        /// tempComp is a 4-byte array exposed through TemperaureCompensation.
        /// </summary>
        byte[] tempComp = new byte[4];

        byte simLevel;
        byte tempCompEnabled;

        /// <summary>
        /// calFactor and calOffset are 4-byte arrays set by field initializers, so each Laser
        /// instance gets its own pair rather than sharing one.
        /// </summary>
        byte[] calFactor = new byte[] { 0x00, 0x00, 0x02, 0xEE };
        byte[] calOffset = new byte[] { 0x00, 0x00, 0x00, 0x37 }; 

        /// <summary>
        /// assemblies starts as an empty string rather than null, unlike the other string fields.
        /// </summary>
        string assemblies = "";

        /// <summary>
        /// Runs after the field initializers, so ParameterSets already holds 51 null slots when the
        /// loop begins.
        /// </summary>
        public Laser()
        {
            // The inclusive bound i <= 50 covers indices 0 through 50, which is 51 entries and
            // exactly the array length; without this loop each slot would stay null, and any
            // ParameterSets[i].Property access would throw NullReferenceException.
            for (int i = 0; i <= 50; i++)
            {
                ParameterSets[i] = new parameterSet();
            }
        }
        /// <summary>
        /// The properties from here on are plain pass-throughs: each getter returns its field and
        /// each setter stores the value as given, with no clamping or side effects.
        /// </summary>
        public byte LaserStyle
        {
            get { return (laserStyle); }
            set { laserStyle = value; }
        }
        public byte BuildConfiguration
        {
            get { return (buildConfig); }
            set { buildConfig = value; }
        }
        public byte VhpConfiguration
        {
            get { return (vhpConfig); }
            set { vhpConfig = value; }
        }
        /// <summary>
        /// EventLogId is the property for logId; the property name and field name differ.
        /// </summary>
        public byte EventLogId
        {
            get { return (logId); }
            set { logId = value; }
        }
        public byte LogPointer
        {
            get { return (logPointer); }
            set { logPointer = value; }
        }
        public string LaserType
        {
            get { return (lasType); }
            set { lasType = value; }
        }
        public string SerialNumber
        {
            get { return (serialNumber); }
            set { serialNumber = value; }
        }
        public string MACAddress
        {
            get { return (macAddress); }
            set { macAddress = value; }
        }
        public int MaxOutputPower
        {
            get { return (maxOutputPower); }
            set { maxOutputPower = value; }
        }
        public int OutputThreshold
        {
            get { return (outputThreshold); }
            set { outputThreshold = value; }
        }
        public int OutputPowerHeadroom
        {
            get { return (outputPowerHeadroom); }
            set { outputPowerHeadroom = value; }
        }
        public string LaserModulesFitted
        {
            get { return (laserModsFitted); }
            set { laserModsFitted = value; }
        }
        public int LaserModulesCount
        {
            get { return (laserModsCount); }
            set { laserModsCount = value; }
        }
        public byte WaterCooled
        {
            get { return (waterCooled); }
            set { waterCooled = value; }
        }
        public byte FanFitted
        {
            get { return (fanFitted); }
            set { fanFitted = value; }
        }
        public byte FibrePierceFitted
        {
            get { return (fbPierceFitted); }
            set { fbPierceFitted = value; }
        }
        public string DspVersion
        {
            get { return (dspVersion); }
            set { dspVersion = value; }
        }
        public string FpgaVersion
        {
            get { return (fpgaVersion); }
            set { fpgaVersion = value; }
        }
        public string ControlCardVersion
        {
            get { return (cntrlCardVersion); }
            set { cntrlCardVersion = value; }
        }
        public string InterlockPLD1Version
        {
            get { return (intPLD1Version); }
            set { intPLD1Version = value; }
        }
        public string InterlockPLD2Version
        {
            get { return (intPLD2Version); }
            set { intPLD2Version = value; }
        }
        public string DecodePLDVersion
        {
            get { return (decPLDVersion); }
            set { decPLDVersion = value; }
        }
        public byte FibrePierceEnabled
        {
            get { return (fbrPierceEnabled); }
            set { fbrPierceEnabled = value; }
        }
        public int FibrePierceScaleFactor
        {
            get { return (fbrPierceScaleFactor); }
            set { fbrPierceScaleFactor = value; }
        }
        public byte PointingDiodeFitted
        {
            get { return (ptDiodeFitted); }
            set { ptDiodeFitted = value; }
        }
        /// <summary>
        /// ShuttersFitted and ShutterCount are separate bytes; setting one does not update the
        /// other.
        /// </summary>
        public byte ShuttersFitted
        {
            get { return (shFitted); }
            set { shFitted = value; }
        }
        public byte SafetyCardsFitted
        {
            get { return (scFitted); }
            set { scFitted = value; }
        }
        public byte ShutterCount
        {
            get { return (shCount); }
            set { shCount = value; }
        }
        public byte ShutterRemoteState
        {
            get { return (shRemoteState); }
            set { shRemoteState = value; }
        }
        public byte ShutterOpenState
        {
            get { return (shOpenState); }
            set { shOpenState = value; }
        }
        public byte SolenoidFitted
        {
            get { return (solFitted); }
            set { solFitted = value; }
        }
        public byte SolenoidState
        {
            get { return (solState); }
            set { solState = value; }
        }
        public byte SolenoidSelected
        {
            get { return (solSelected); }
            set { solSelected = value; }
        }
        public int SolenoidSetPoint
        {
            get { return (solSetPoint); }
            set { solSetPoint = value; }
        }
        /// <summary>
        /// maxDiodeCurrent and absMaxDiodeCurrent begin with a lower-case letter, unlike the other
        /// properties; the class does not check maxDiodeCurr against absMaxDiodeCurr.
        /// </summary>
        public int maxDiodeCurrent
        {
            get { return (maxDiodeCurr); }
            set { maxDiodeCurr = value; }
        }
        public int absMaxDiodeCurrent
        {
            get { return (absMaxDiodeCurr); }
            set { absMaxDiodeCurr = value; }
        }
        /// <summary>
        /// Wraps initMaxDiodeCurr; the property name keeps its spelling as written, and renaming it
        /// would break callers that use it.
        /// </summary>
        public int InititialMaxDiodeCurrent
        {
            get { return (initMaxDiodeCurr); }
            set { initMaxDiodeCurr = value; }
        }
        /// <summary>
        /// The property name matches the field MaxModulatorCurr except for the suffix, and both
        /// start with a capital letter.
        /// </summary>
        public int MaxModulatorCurrent
        {
            get { return (MaxModulatorCurr); }
            set { MaxModulatorCurr = value; }
        }
        public int DiodeCalibrationGraphGradient
        {
            get { return (diodeCalGraphGradient); }
            set { diodeCalGraphGradient = value; }
        }
        public int DiodeCalibrationGraphYAxisIntercept
        {
            get { return (diodeCalGraphYAxisIntercept); }
            set { diodeCalGraphYAxisIntercept = value; }
        }
        public int NumberOfModulators
        {
            get { return (numOfModulators); }
            set { numOfModulators = value; }
        }
        public byte ExternalModulatorFitted
        {
            get { return (extModulatorFitted); }
            set { extModulatorFitted = value; }
        }
        public int NumberOfExtModulators
        {
            get { return (numOfExtModulators); }
            set { numOfExtModulators = value; }
        }
        /// <summary>
        /// Reads and writes sysOnTime only; sysStartTime is not touched here.
        /// </summary>
        public int SystemOnTime
        {
            get { return (sysOnTime); }
            set { sysOnTime = value; }
        }
        public int LaserOnTime
        {
            get { return (lasOnTime); }
            set { lasOnTime = value; }
        }
        public int DiodeOnTime
        {
            get { return (dioOnTime); }
            set { dioOnTime = value; }
        }
        public byte AlignmentLaserState
        {
            get { return (ralState); }
            set { ralState = value; }
        }
        public byte AlignmentBrightness
        {
            get { return (ralBrightness); }
            set { ralBrightness = value; }
        }
        public byte AlignmentBrightnessTimeoutDisable
        {
            get { return (ralBrightnessTimeoutDisable); }
            set { ralBrightnessTimeoutDisable = value; }
        }
        //laser module parameters
        public byte LaserModuleBiasSetting
        {
            get { return(lmBiasSetting); }
            set { lmBiasSetting = value; }
        }
        /// <summary>
        /// Each thermistor limit property returns the stored string unchanged, which is null until
        /// first set.
        /// </summary>
        public string LaserModuleTherm1AlrLim
        {
            get { return (lmTherm1AlrLim); }
            set { lmTherm1AlrLim = value; }
        }
        public string LaserModuleTherm1WarLim
        {
            get { return (lmTherm1WarLim); }
            set { lmTherm1WarLim = value; }
        }
        public string LaserModuleTherm2AlrLim
        {
            get { return (lmTherm2AlrLim); }
            set { lmTherm2AlrLim = value; }
        }
        public string LaserModuleTherm2WarLim
        {
            get { return (lmTherm2WarLim); }
            set { lmTherm2WarLim = value; }
        }
        public string LaserModuleTherm3AlrLim
        {
            get { return (lmTherm3AlrLim); }
            set { lmTherm3AlrLim = value; }
        }
        public string LaserModuleTherm3WarLim
        {
            get { return (lmTherm3WarLim); }
            set { lmTherm3WarLim = value; }
        }
        public string LaserModuleTherm4AlrLim
        {
            get { return (lmTherm4AlrLim); }
            set { lmTherm4AlrLim = value; }
        }
        public string LaserModuleTherm4WarLim
        {
            get { return (lmTherm4WarLim); }
            set { lmTherm4WarLim = value; }
        }
        public string LaserModuleTherm5AlrLim
        {
            get { return (lmTherm5AlrLim); }
            set { lmTherm5AlrLim = value; }
        }
        public string LaserModuleTherm5WarLim
        {
            get { return (lmTherm5WarLim); }
            set { lmTherm5WarLim = value; }
        }
        public string LaserModuleTherm5LowAlrLim
        {
            get { return (lmTherm5LowAlrLim); }
            set { lmTherm5LowAlrLim = value; }
        }
        public string LaserModuleTherm5LowWarLim
        {
            get { return (lmTherm5LowWarLim); }
            set { lmTherm5LowWarLim = value; }
        }
        public string LaserModuleTherm6AlrLim
        {
            get { return (lmTherm6AlrLim); }
            set { lmTherm6AlrLim = value; }
        }
        public string LaserModuleTherm6WarLim
        {
            get { return (lmTherm6WarLim); }
            set { lmTherm6WarLim = value; }
        }
        public string LaserModuleTherm6LowAlrLim
        {
            get { return (lmTherm6LowAlrLim); }
            set { lmTherm6LowAlrLim = value; }
        }
        public string LaserModuleTherm6LowWarLim
        {
            get { return (lmTherm6LowWarLim); }
            set { lmTherm6LowWarLim = value; }
        }
        public string LaserModuleDewPointAlrLim
        {
            get { return (lmDewPointAlrLim); }
            set { lmDewPointAlrLim = value; }
        }
        public string LaserModuleDewPointWarLim
        {
            get { return (lmDewPointWarLim); }
            set { lmDewPointWarLim = value; }
        }
        /// <summary>
        /// The dew-point enable status is a byte apart from the two dew-point limit strings;
        /// nothing here stops limits being set while it is 0.
        /// </summary>
        public byte LaserModuleDewPointEnableStatus
        {
            get { return (lmDewPointEnableStatus); }
            set { lmDewPointEnableStatus = value; }
        }

        //laser module status
        public byte LaserModuleStatus1
        {
            // Exposes lmStatus1 as a byte, which differs from the public string field
            // LaserModuleStatus0.
            get { return(lmStatus1); }
            set { lmStatus1 = value; }
        }
        public byte LaserModuleDigital0
        {
            get { return (lmDigital0); }
            set { lmDigital0 = value; }
        }
        public byte LaserModuleDigital1
        {
            get { return (lmDigital1); }
            set { lmDigital1 = value; }
        }
        public byte LaserModuleDigital2
        {
            get { return (lmDigital2); }
            set { lmDigital2 = value; }
        }
        public byte LaserModuleDigital3
        {
            get { return (lmDigital3); }
            set { lmDigital3 = value; }
        }
        public byte LaserModuleDigital4
        {
            get { return (lmDigital4); }
            set { lmDigital4 = value; }
        }
        public byte LaserModuleBDOVoltage
        {
            get { return (lmBDOVoltage); }
            set { lmBDOVoltage = value; }
        }
        public byte LaserModuleExtSetpoint
        {
            get { return (lmExtSetpoint); }
            set { lmExtSetpoint = value; }
        }
        public byte LaserModulePdof1
        {
            get { return (lmPdof1); }
            set { lmPdof1 = value; }
        }
        public byte LaserModulePdof2
        {
            get { return (lmPdof2); }
            set { lmPdof2 = value; }
        }
        public byte LaserModuleHumidity
        {
            get { return (lmHumidity); }
            set { lmHumidity = value; }
        }
        public byte LaserModuleDewPoint
        {
            get { return (lmDewPoint); }
            set { lmDewPoint = value; }
        }
        public byte LaserModuleFanSpeed
        {
            get { return (lmFanSpeed); }
            set { lmFanSpeed = value; }
        }
        public byte LaserModuleFanPWM
        {
            get { return (lmFanPWM); }
            set { lmFanPWM = value; }
        }
        public byte LaserModuleTherm1
        {
            get { return (lmTherm1); }
            set { lmTherm1 = value; }
        }
        public byte LaserModuleTherm2
        {
            get { return (lmTherm2); }
            set { lmTherm2 = value; }
        }
        public byte LaserModuleTherm3
        {
            get { return (lmTherm3); }
            set { lmTherm3 = value; }
        }
        public byte LaserModuleTherm4
        {
            get { return (lmTherm4); }
            set { lmTherm4 = value; }
        }
        public byte LaserModuleTherm5
        {
            get { return (lmTherm5); }
            set { lmTherm5 = value; }
        }
        public byte LaserModuleTherm6
        {
            get { return (lmTherm6); }
            set { lmTherm6 = value; }
        }
        public byte LaserModuleEnabled
        {
            get { return (lmEnabled); }
            set { lmEnabled = value; }
        }
        public byte LaserModulatorEnabled
        {
            get { return (lmodulatorEnabled); }
            set { lmodulatorEnabled = value; }
        }
        /// <summary>
        /// LaserState is a single byte stored as given; the class has no list of valid states and
        /// makes no transitions by itself.
        /// </summary>
        public byte LaserState
        {
            get { return (lasState); }
            set { lasState = value; }
        }
        public int LaserPower
        {
            get { return (lasPower); }
            set { lasPower = value; }
        }
        public int LaserEnergy1
        {
            get { return (lasEnergy1); }
            set { lasEnergy1 = value; }
        }
        public int LaserEnergy2
        {
            get { return (lasEnergy2); }
            set { lasEnergy2 = value; }
        }
        public byte ControlProcessCycle
        {
            get { return (cntProcessCycle); }
            set { cntProcessCycle = value; }
        }
        /// <summary>
        /// Returns aProcessCycle, which is 1 on a fresh instance, not 0.
        /// </summary>
        public byte ActiveProcessCycle
        {
            get { return (aProcessCycle); }
            set { aProcessCycle = value; }
        }
        public byte ProcessCycleActiveState
        {
            get { return (pCycleActiveState); }
            set { pCycleActiveState = value; }
        }
        public byte ProcessCycleWaitState
        {
            get { return (pCycleWaitState); }
            set { pCycleWaitState = value; }
        }
        public byte ProcessCycleStepNum
        {
            get { return (pCycleStepNum); }
            set { pCycleStepNum = value; }
        }
        public byte SafeModeState
        {
            get { return (sfModeState); }
            set { sfModeState = value; }
        }
        public byte FanSpeed
        {
            get { return (fSpeed); }
            set { fSpeed = value; }
        }
        public byte MaxFanSpeed
        {
            get { return (maxFSpeed); }
            set { maxFSpeed = value; }
        }
        public byte MinFanSpeed
        {
            get { return (minFSpeed); }
            set { minFSpeed = value; }
        }
        /// <summary>
        /// Setting ActiveParamSet does not set ActiveParamSetChanged and does not check the value
        /// against the 51 ParameterSets slots.
        /// </summary>
        public byte ActiveParamSet
        {
            get { return (activePset); }
            set { activePset = value; }
        }
        public byte ActiveParamSetChanged
        {
            get { return (activePsetChanged); }
            set { activePsetChanged = value; }
        }
        public byte BurstMode
        {
            get { return (bMode); }
            set { bMode = value; }
        }
        /// <summary>
        /// Assigning a string that does not follow the four-hex-byte layout is accepted, since the
        /// setter stores any string, including null.
        /// </summary>
        public string BurstModeShots
        {
            get { return (bModeShots); }
            set { bModeShots = value; }
        }
        public string BurstModeDuration
        {
            get { return (bModeDuration); }
            set { bModeDuration = value; }
        }
        public byte ControlMode
        {
            get { return (cMode); }
            set { cMode = value; }
        }
        public byte ProcessingMode
        {
            get { return (pMode); }
            set { pMode = value; }
        }
        public byte PrimaryCommsChannelStatus
        {
            get { return (cChannelStatus); }
            set { cChannelStatus = value; }
        }
        public byte PrimaryStatus
        {
            get { return (primStatus); }
            set { primStatus = value; }
        }
        public byte LockStatus
        {
            get { return (lckStatus); }
            set { lckStatus = value; }
        }
        public byte PsuEnableState
        {
            get { return (psuEnState); }
            set { psuEnState = value; }
        }
        /// <summary>
        /// Returns the live 36-byte shpData buffer; the setter accepts an array of any length, so
        /// later readers cannot assume 36 bytes once it has been replaced.
        /// </summary>
        public byte[] ShapeData
        {
            get { return(shpData); }
            set { shpData = value; }
        }
        /// <summary>
        /// Same behaviour as ShapeData, but for pCycleData; it does not read or write
        /// ProcessCycleDataDict.
        /// </summary>
        public byte[] ProcessCycleData
        {
            get { return(pCycleData); }
            set { pCycleData = value; }
        }
        /// <summary>
        /// Reads and writes ConfSaved, which starts false.
        /// </summary>
        public bool ConfigSaved
        {
            get { return (ConfSaved); }
            set { ConfSaved = value; }
        }
        public byte McifInputs
        {
            get { return (mcifIn); }
            set { mcifIn = value; }
        }
        public byte McifOutputs
        {
            get { return (mcifOut); }
            set { mcifOut = value; }
        }
        public byte Optics1Temp
        {
            get { return (opt1Temp); }
            set { opt1Temp = value; }
        }
        /// <summary>
        /// Same pass-through as Optics1Temp, with the opening brace on the declaration line.
        /// </summary>
        public byte Optics2Temp {
            get { return (opt2Temp); }
            set { opt2Temp = value; }
        }

        public byte PumpsTemp
        {
            get { return (pumTemp); }
            set { pumTemp = value; }
        }
        public byte AmbientTemp
        {
            get { return (ambTemp); }
            set { ambTemp = value; }
        }        
        public byte FanRpmSpeed
        {
            get { return (rpmSpeed); }
            set { rpmSpeed = value; }
        }

        public byte HighestTempScaling
        {
            get { return (tmpScaling); }
            set { tmpScaling = value; }
        }
        /// <summary>
        /// The property name keeps its spelling as written; it returns the live 4-byte tempComp
        /// array, so writes through the returned array change the stored value.
        /// </summary>
        public byte[] TemperaureCompensation
        {
            get { return (tempComp); }
            set { tempComp = value; }
        }
        /// <summary>
        /// simmerLevel starts with a lower-case letter, like maxDiodeCurrent; it wraps the byte
        /// simLevel.
        /// </summary>
        public byte simmerLevel
        {
            get { return (simLevel); }
            set { simLevel = value; }
        }

        public byte TempCompEnabled
        {
            get { return (tempCompEnabled); }
            set { tempCompEnabled = value; }
        }
        /// <summary>
        /// Returns this instance's calFactor array; writing into it changes this laser's factor
        /// without affecting other instances.
        /// </summary>
        public byte[] CalibrationFactor
        {
            get { return (calFactor); }
            set { calFactor = value; }
        }
        /// <summary>
        /// Behaves like CalibrationFactor for calOffset: the live 4-byte array is returned, and a
        /// set replaces the reference.
        /// </summary>
        public byte[] CalibrationOffset
        {
            get { return (calOffset); }
            set { calOffset = value; }
        }
        /// <summary>
        /// InstalledAssemblies returns an empty string on a fresh instance and any string stored
        /// later, including null.
        /// </summary>
        public string InstalledAssemblies
        {
            get { return (assemblies); }
            set { assemblies = value; }
        }

    }

}
