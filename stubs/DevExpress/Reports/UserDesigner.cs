// Stand-in for DevExpress XtraReports.UserDesigner: the report designer's bar manager, bars and command items, declared by
// the forms; plain bar items of the bar stand-in.
using System.ComponentModel;
using DevExpress.XtraBars;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraReports.UserDesigner
{
    public class XRDesignBarManager : BarManager
    {
        public XRDesignBarManager() { }
        public XRDesignBarManager(IContainer container) : base(container) { }
        public XRDesignMdiController XRDesignPanel { get; set; }
    }
    public class DesignBar : Bar { }
    /// <summary>
    /// Command is a plain object here that nothing reads, whereas in DevExpress it names the report
    /// command run when the item is clicked.
    /// </summary>
    public class CommandBarItem : BarButtonItem { public object Command { get; set; } }
    public class CommandColorBarItem : CommandBarItem { }
    public class CommandBarCheckItem : BarCheckItem { public object Command { get; set; } }
    public class BarReportTabButtonsListItem : BarSubItem { }
    public class XRBarToolbarsListItem : BarSubItem { }
    public class BarDockPanelsListItem : BarSubItem { }
    public class XRZoomBarEditItem : BarEditItem { }
    public class RecentlyUsedItemsComboBox : RepositoryItemComboBox { }
    public class DesignRepositoryItemComboBox : RepositoryItemComboBox { }
    public class XRDesignMdiController : Component
    {
        public XRDesignMdiController() { }
        public XRDesignMdiController(IContainer container) { container?.Add(this); }
        public object ContainerControl { get; set; }
    }
}
