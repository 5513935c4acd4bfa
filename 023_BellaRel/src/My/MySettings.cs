/*
 * Holds the generated application settings class and gives code one shared instance of it through
 * Default.
 */
namespace BellaRel.My
{
    /// <summary>   
    /// Class MySettings
    /// </summary>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.9.0.0")]
    [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    internal sealed class MySettings : global::System.Configuration.ApplicationSettingsBase {
        /// <summary>
        /// Created once when the type initializes; Synchronized wraps it so that calls from several
        /// threads are serialized.
        /// </summary>
        private static MySettings defaultInstance = ((MySettings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new MySettings())));
        public static MySettings Default {get{ return defaultInstance;}}
    }
}
