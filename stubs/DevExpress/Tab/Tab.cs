// Stand-in for DevExpress.XtraTab and DevExpress.XtraTabbedMdi: tab control and pages built on the
// WinForms TabControl, and a tabbed-MDI manager component.
using System.ComponentModel;
using System.Windows.Forms;

namespace DevExpress.XtraTab
{
    public class XtraTabControl : TabControl { }
    public class XtraTabPage : TabPage { }
}

namespace DevExpress.XtraTabbedMdi
{
    public class XtraTabbedMdiManager : Component
    {
    }
}
