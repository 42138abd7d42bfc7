/*
 * Runs the Windows Forms application. The constructor registers the instance in __ENCList through
 * a weak reference and sets the startup options. Main then calls Run, which goes on to
 * OnCreateMainForm to choose the main form.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.ComponentModel;
using System.Diagnostics;

namespace WindowsApplicationXML.My {
    
    
    [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
    internal partial class MyApplication : global::Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase {
        [global::System.Diagnostics.DebuggerStepThroughAttribute()]
        public MyApplication() : 
                base(global::Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows) {
            // A weak reference lets a dead instance be collected; __ENCIterate removes such
            // entries.
            __ENCList.Add(new global::System.WeakReference(this));
            // With false, each launch starts its own separate instance.
            this.IsSingleInstance = false;
            this.EnableVisualStyles = true;
            // The application exits when the main form closes, even if other forms are still open.
            this.ShutdownStyle = global::Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses;
        }
        
        [global::System.Diagnostics.DebuggerStepThroughAttribute()]
        protected override void OnCreateMainForm() {
            this.MainForm = global::WindowsApplicationXML.My.MyProject.Forms.FrmWindowsXML;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        [global::System.Diagnostics.DebuggerHiddenAttribute()]
        [global::System.STAThreadAttribute()]
        internal static void Main(string[] Args) {
            // Run drives the startup sequence, including the OnCreateMainForm override.
            global::WindowsApplicationXML.My.MyProject.Application.Run(Args);
        }
    }
}
