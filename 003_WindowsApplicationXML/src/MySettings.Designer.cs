namespace WindowsApplicationXML {
    
    
    internal sealed class MySettings : global::System.Configuration.ApplicationSettingsBase {
        private static MySettings m_Value = null;
        private static object m_SyncObject = new object();
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public MySettings() {
        }
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __ENCHiddenRefresh() {
        }
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public static MySettings Value {
            get {
                if ((MySettings.m_Value == null)) {
                    System.Threading.Monitor.Enter(MySettings.m_SyncObject);
                    if ((MySettings.m_Value == null)) {
                        try {
                            MySettings.m_Value = new MySettings();
                        }
                        finally {
                            System.Threading.Monitor.Exit(MySettings.m_SyncObject);
                        }
                    }
                }
                return MySettings.m_Value;
            }
        }
    }
}
