using System.Windows.Forms;

namespace TorroLix {
    // a drive's preferences panel, shown empty in a tab page
    public class DrivePreferences : UserControl {
    }
}
