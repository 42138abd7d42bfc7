/*
 * Keeps one MyApplication instance, created with the class, and in Forms one lazily made
 * FrmWindowsXML held in a static field, so every caller of the property shares the same live form.
 */
namespace WindowsApplicationXML.My {
    internal static class MyProject {
        private static readonly global::WindowsApplicationXML.My.MyApplication m_Application = new global::WindowsApplicationXML.My.MyApplication();

        internal static global::WindowsApplicationXML.My.MyApplication Application {
            get {
                return m_Application;
            }
        }

        internal static class Forms {
            private static global::WindowsApplicationXML.FrmWindowsXML m_FrmWindowsXML;

            // The default instance: made on first use, and made anew once closed.
            internal static global::WindowsApplicationXML.FrmWindowsXML FrmWindowsXML {
                get {
                    // A form closed after Show is disposed and can't be shown again, so a new one
                    // takes its place.
                    if (m_FrmWindowsXML == null || m_FrmWindowsXML.IsDisposed) {
                        m_FrmWindowsXML = new global::WindowsApplicationXML.FrmWindowsXML();
                    }
                    return m_FrmWindowsXML;
                }
            }
        }
    }
}
