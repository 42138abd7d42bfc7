namespace WindowsApplicationXML.My {
    
    
    internal partial class MyApplication {
        private static global::System.Collections.ArrayList __ENCList = new global::System.Collections.ArrayList();
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __ENCHiddenRefresh() {
        }
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private static void __ENCIterate() {
            int index = 0;
            while ((index < __ENCList.Count)) {
                global::System.WeakReference current = (global::System.WeakReference)__ENCList[index];
                if (current.IsAlive) {
                    ((global::WindowsApplicationXML.My.MyApplication)current.Target).__ENCUpdateHandlers();
                    index = checked(index + 1);
                }
                else {
                    __ENCList.RemoveAt(index);
                }
            }
        }
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __ENCUpdateHandlers() {
        }
    }
}
