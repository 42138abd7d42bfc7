namespace WorkflowLibrary1 {
    
    
    public sealed class Settings : global::System.Configuration.ApplicationSettingsBase {
        private static Settings m_DefaultInstance;
        
        public static Settings DefaultInstance {
            get {
                if ((m_DefaultInstance == null)) {
                    lock (m_SyncObject) {
                        if ((m_DefaultInstance == null)) {
                            m_DefaultInstance = new Settings();
                        }
                    }
                }
                return m_DefaultInstance;
            }
        }
        
        private static object m_SyncObject = new object();
    }
}
