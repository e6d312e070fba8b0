namespace LaserControlInterface.Properties
{
    /// <summary>
    /// User settings of the download control: the folder the last firmware file was chosen from.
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
        public string LastFilePath
        {
            get { return ((string)(this["LastFilePath"])); }
            set { this["LastFilePath"] = value; }
        }
    }
}
