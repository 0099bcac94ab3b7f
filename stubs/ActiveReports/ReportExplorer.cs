// Stand-in for the ActiveReports Report Explorer: a tree of the shown report's sections and controls.
using System.ComponentModel;
using System.Windows.Forms;

namespace DataDynamics.ActiveReports.Design
{
    public class ReportExplorer : UserControl
    {
        readonly TreeView tree = new TreeView();
        ActiveReport report;

        public ReportExplorer()
        {
            tree.Dock = DockStyle.Fill;
            Controls.Add(tree);
        }

        public Designer ReportDesigner { get; set; }

        public ActiveReport Report
        {
            get { return report; }
            set
            {
                report = value;
                tree.Nodes.Clear();
                if (report == null || report.Site == null) return;
                TreeNode root = tree.Nodes.Add(report.Site.Name);
                // Every component hangs directly under the root here; ActiveReports nests controls
                // under their sections.
                foreach (IComponent c in report.Site.Container.Components)
                    if (c != report && c.Site != null) root.Nodes.Add(c.Site.Name);
            }
        }

    }
}
