 #pragma warning disable 1591

namespace APICall {
    
    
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
                if ((m_Value is null)) {
                    lock (m_SyncObject) {
                        if ((m_Value is null)) {
                            m_Value = new MySettings();
                        }
                    }
                }

                return m_Value;
            }
        }
    }
}

#pragma warning restore 1591
