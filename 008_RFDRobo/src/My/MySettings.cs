namespace RFDRobo.My
{
    // The settings of RFDRobo.exe that its code reads (My.MySettings.Default.X, as a VB project names
    // them): the address of the user recovery web service (RFDSetUserRecuperar), which RFDRobo.exe.config
    // may replace under applicationSettings.
    internal sealed class MySettings : System.Configuration.ApplicationSettingsBase
    {
        private static readonly MySettings defaultInstance = (MySettings)System.Configuration.ApplicationSettingsBase.Synchronized(new MySettings());

        public static MySettings Default
        {
            get { return defaultInstance; }
        }

        [System.Configuration.ApplicationScopedSetting]
        [System.Configuration.SpecialSetting(System.Configuration.SpecialSetting.WebServiceUrl)]
        [System.Configuration.DefaultSettingValue("http://www.service.example/RFDSetUserRecuperar.asmx")]
        public string RFDRobo_RFDSetUserRecuperar_RFDSetUserRecuperar
        {
            get { return (string)this["RFDRobo_RFDSetUserRecuperar_RFDSetUserRecuperar"]; }
        }
    }
}
