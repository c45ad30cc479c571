using System.Windows.Forms;

namespace TorroLix {
    // a drive's cache preferences (the wce, rcd and pm flags of deviceStruct), shown in a tab page
    public class DrivePreferences : UserControl {
        public CheckBox wce = new CheckBox();
        public CheckBox rcd = new CheckBox();
        public CheckBox pm = new CheckBox();

        public DrivePreferences() {
            wce.Text = "Write cache enabled (WCE)";
            rcd.Text = "Read cache disabled (RCD)";
            pm.Text = "Power management (PM)";
            FlowLayoutPanel panel = new FlowLayoutPanel();
            panel.Dock = DockStyle.Fill;
            panel.FlowDirection = FlowDirection.TopDown;
            foreach (CheckBox box in new CheckBox[] { wce, rcd, pm }) {
                box.AutoSize = true;
                panel.Controls.Add(box);
            }
            Controls.Add(panel);
            Dock = DockStyle.Fill;
        }
    }
}
