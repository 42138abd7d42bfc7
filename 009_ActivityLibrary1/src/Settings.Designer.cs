namespace ActivityLibrary1 {
    /// <summary>
    /// This class allows handling specific application and user settings.
    /// </summary>
    public class Settings : System.Configuration.ApplicationSettingsBase
    {
        private static Settings m_DefaultInstance;
        
        /// <summary>
        /// Gives access to the singleton instance of Settings.
        /// </summary>
        public static Settings DefaultInstance {
            get {
                if (m_DefaultInstance == null) {
                    global::System.Threading.Monitor.Enter(m_SyncObject);
                    try {
                        if (m_DefaultInstance == null) {
                            m_DefaultInstance = new Settings();
                        }
                    } finally {
                        global::System.Threading.Monitor.Exit(m_SyncObject);
                    }
                }
                return m_DefaultInstance;
            }
        }
        private static object m_SyncObject = new object();
    }
}
