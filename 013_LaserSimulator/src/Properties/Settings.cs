/*
 * Keeps the simulator's saved laser configurations as user settings, read and written through a
 * custom provider backed by one XML file in the common application data folder. Each read loads
 * the file again and gives an absent setting its declared default. Each save reloads the file,
 * overwrites only the changed settings and writes it back, so values that another process saved in
 * the meantime survive.
 */
using System;
using System.Collections.Specialized;
using System.Configuration;
using System.IO;
using System.Xml.Linq;

namespace LaserSimulator.Properties
{
    /// <summary>
    /// User-scoped settings of the simulator: the JSON of each saved model configuration
    /// (written by SimLaserConfig.SaveLaserConfig, read by SimLaser). They are kept in one store
    /// that LaserSimulator, FiberView's simulation and the Ethernet stand-in all read.
    /// </summary>
    [SettingsProvider(typeof(SimulationDataSettingsProvider))]
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase
    {
        /// <summary>
        /// Synchronized wraps the single instance so that its use from several threads is
        /// serialized.
        /// </summary>
        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));

        public static Settings Default
        {
            get { return defaultInstance; }
        }

        /// <summary>
        /// Each property maps to the XML element of the same name; the empty default is what a read
        /// gives when the file has no such element.
        /// </summary>
        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        public string savedSimRackLaser
        {
            get { return ((string)(this["savedSimRackLaser"])); }
            set { this["savedSimRackLaser"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        public string savedSimCabinetLaser
        {
            get { return ((string)(this["savedSimCabinetLaser"])); }
            set { this["savedSimCabinetLaser"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        public string savedSimQube2Laser
        {
            get { return ((string)(this["savedSimQube2Laser"])); }
            set { this["savedSimQube2Laser"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        public string savedSimVhpLaser
        {
            get { return ((string)(this["savedSimVhpLaser"])); }
            set { this["savedSimVhpLaser"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        public string savedSimCasedLaser
        {
            get { return ((string)(this["savedSimCasedLaser"])); }
            set { this["savedSimCasedLaser"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        public string savedSimLpLaser
        {
            get { return ((string)(this["savedSimLpLaser"])); }
            set { this["savedSimLpLaser"] = value; }
        }
    }

    /// <summary>
    /// Keeps the settings in SimulationData\LaserSimulator.xml under FiberView's data folder (the
    /// common application data folder, FiberViewGroup\FiberView), one element per setting; a save
    /// writes only the settings changed, so each program keeps the others' saves.
    /// </summary>
    internal sealed class SimulationDataSettingsProvider : SettingsProvider
    {
        /// <summary>
        /// Computed once per process; the folder is shared by every user of the machine rather than
        /// kept per user.
        /// </summary>
        static readonly string StoreFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "FiberViewGroup", "FiberView", "SimulationData", "LaserSimulator.xml");

        /// <summary>
        /// The setter ignores its value, so the name stays fixed.
        /// </summary>
        public override string ApplicationName { get { return "LaserSimulator"; } set { } }

        public override void Initialize(string name, NameValueCollection config)
        {
            // The name passed in is replaced by the fixed application name.
            base.Initialize(ApplicationName, config);
        }

        static XElement Load()
        {
            // A missing file reads as an empty root element, so every setting takes its default
            // until the first save creates the file.
            return File.Exists(StoreFile) ? XElement.Load(StoreFile) : new XElement("settings");
        }

        public override SettingsPropertyValueCollection GetPropertyValues(SettingsContext context, SettingsPropertyCollection properties)
        {
            XElement store = Load();
            SettingsPropertyValueCollection values = new SettingsPropertyValueCollection();
            // Casting a missing element to string gives null, so the property's default is used;
            // an absent savedSimCabinetLaser reads as "".
            foreach (SettingsProperty property in properties)
                values.Add(new SettingsPropertyValue(property) { SerializedValue = (string)store.Element(property.Name) ?? property.DefaultValue });
            return values;
        }

        public override void SetPropertyValues(SettingsContext context, SettingsPropertyValueCollection values)
        {
            // Loading again right before writing keeps elements saved by other programs since this
            // one last read, and settings not marked dirty keep the file's value.
            XElement store = Load();
            foreach (SettingsPropertyValue value in values)
                if (value.IsDirty)
                    store.SetElementValue(value.Name, value.SerializedValue);
            // Creates the folder chain on the first save; it does nothing when the folder already
            // exists.
            Directory.CreateDirectory(Path.GetDirectoryName(StoreFile));
            // Rewrites the whole file from the merged element.
            store.Save(StoreFile);
        }
    }
}
