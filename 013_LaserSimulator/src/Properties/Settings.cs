namespace LaserSimulator.Properties
{
    /// <summary>
    /// User-scoped settings of the simulator: the JSON of each saved model configuration
    /// (written by SimLaserConfig.SaveLaserConfig, read by SimLaser).
    /// </summary>
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase
    {
        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));

        public static Settings Default
        {
            get { return defaultInstance; }
        }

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
}
