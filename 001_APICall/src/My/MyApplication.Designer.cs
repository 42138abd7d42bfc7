namespace APICall.My {
    using Microsoft.VisualBasic;
    using System;
    
    
    [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
    
    internal class MyApplication : global::Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase
    {
        private static global::System.Collections.ArrayList __ENCList = new global::System.Collections.ArrayList();

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __ENCHiddenRefresh()
        {
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private static void __ENCIterate()
        {
            int i = 0;
            while ((i < __ENCList.Count))
            {
                global::System.WeakReference _weakRef = ((global::System.WeakReference)(__ENCList[i]));
                if (_weakRef.IsAlive)
                {
                    ((global::APICall.My.MyApplication)(_weakRef.Target)).__ENCUpdateHandlers();
                    i = (i + 1);
                }
                else
                {
                    __ENCList.RemoveAt(i);
                }
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __ENCUpdateHandlers()
        {
        }
        
        [global::System.Diagnostics.DebuggerHiddenAttribute()]
        [global::System.STAThreadAttribute()]
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static void Main(string[] Args)
        {
            global::APICall.My.MyProject.Application.Run(Args);
        }
        
        [global::System.Diagnostics.DebuggerStepThroughAttribute()]
        public MyApplication() : 
                base(global::Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        {
            __ENCList.Add(new global::System.WeakReference(this));
            this.IsSingleInstance = false;
            this.EnableVisualStyles = true;
            this.ShutdownStyle = global::Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses;
        }

        [global::System.Diagnostics.DebuggerStepThroughAttribute()]
        protected override void OnCreateMainForm()
        {
            this.MainForm = new global::System.Windows.Forms.Form();
        }
    }
}
