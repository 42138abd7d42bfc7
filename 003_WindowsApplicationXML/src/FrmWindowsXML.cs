/*
 * An empty form whose constructor sets both its name and caption.
 */
namespace WindowsApplicationXML {
    public class FrmWindowsXML : global::System.Windows.Forms.Form {
        public FrmWindowsXML() {
            this.Name = "FrmWindowsXML";
            this.Text = "FrmWindowsXML";
        }
    }
}
