namespace UpdateDBTP.Properties
{


    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0")]
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase
    {
        private static Settings defaultInstance;

        public static Settings Default
        {
            get
            {
                {
                    bfzadbbw.pmuvqymh();
                    return defaultInstance;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        [global::System.Configuration.UserScopedSettingAttribute()]
        public string VersionTTEK
        {
            get
            {
                {
                    jouhnlmx.hgnwnwbc();
                    return ((string)(this["VersionTTEK"]));
                }
            }
            set
            {
                {
                    asenlwkn.xjymlyup();
                    this["VersionTTEK"] = value;
                }
            }
        }

        public Settings()
        {
            {
                oducoadc.vcphatcy();
            }
        }

        static Settings()
        {
            {
                bzwfvvas.gxeppdbh();
                defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));
            }
        }
    }
}
