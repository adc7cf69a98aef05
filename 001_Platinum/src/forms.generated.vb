Partial Class frmFormLetters
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a new instance to one
    ''' moves its handlers to that instance. Renaming a field or changing it to a type without the
    ''' handled event breaks those Handles clauses at compile time.
    ''' </summary>
    Friend WithEvents designerCommandItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents designerSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents designerCommandItem2 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents designerCommandItem3 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents designerSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents designerCommandItem4 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents designerCommandItem5 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents designerSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents designerCheckItem1 As DevExpress.XtraReports.UserDesigner.CommandBarCheckItem
    Friend WithEvents designerCommandItem6 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents designerCommandItem7 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents designerCommandItem8 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' This item lists the form's open MDI child windows, so it only has entries while child
    ''' windows are open.
    ''' </summary>
    Friend WithEvents designerMdiChildrenListItem As DevExpress.XtraBars.BarMdiChildrenListItem
    ''' <summary>
    ''' A BarEditItem shows and edits its value through a repository item, so each edit item needs
    ''' one of the repository fields below assigned to it.
    ''' </summary>
    Friend WithEvents designerEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents designerRecentlyUsedItemsComboBox As DevExpress.XtraReports.UserDesigner.RecentlyUsedItemsComboBox
    Friend WithEvents designerEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents designerRepositoryComboBox1 As DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox
    Friend WithEvents designerBar As DevExpress.XtraReports.UserDesigner.DesignBar
    Friend WithEvents designerStaticItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents designerCommandItem9 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents designerZoomBarEditItem As DevExpress.XtraReports.UserDesigner.XRZoomBarEditItem
    Friend WithEvents designerRepositoryComboBox2 As DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox
    Friend WithEvents designerCommandItem10 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' XtraBars docks bars along the four form edges through four BarDockControl instances, so all
    ''' four are kept even when an edge holds no bar.
    ''' </summary>
    Friend WithEvents designerDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents designerDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents designerDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents designerDockControl4 As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' The design MDI controller opens reports in child design windows, which the tabbed MDI
    ''' manager below then shows as tabs.
    ''' </summary>
    Friend WithEvents xrDesignMdiController As DevExpress.XtraReports.UserDesigner.XRDesignMdiController
    Friend WithEvents xtraTabbedMdiManager As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents richEditCommonBar As DevExpress.XtraRichEdit.UI.CommonBar
    Friend WithEvents richEditFileNewItem As DevExpress.XtraRichEdit.UI.FileNewItem
    Friend WithEvents richEditFileOpenItem As DevExpress.XtraRichEdit.UI.FileOpenItem
    Friend WithEvents richEditFileSaveItem As DevExpress.XtraRichEdit.UI.FileSaveItem
    Friend WithEvents richEditFileSaveAsItem As DevExpress.XtraRichEdit.UI.FileSaveAsItem
    Friend WithEvents richEditQuickPrintItem As DevExpress.XtraRichEdit.UI.QuickPrintItem
    Friend WithEvents richEditPrintItem As DevExpress.XtraRichEdit.UI.PrintItem
    Friend WithEvents richEditPrintPreviewItem As DevExpress.XtraRichEdit.UI.PrintPreviewItem
    Friend WithEvents richEditUndoItem As DevExpress.XtraRichEdit.UI.UndoItem
    Friend WithEvents richEditRedoItem As DevExpress.XtraRichEdit.UI.RedoItem
    Friend WithEvents richEditClipboardBar As DevExpress.XtraRichEdit.UI.ClipboardBar
    Friend WithEvents richEditCutItem As DevExpress.XtraRichEdit.UI.CutItem
    Friend WithEvents richEditCopyItem As DevExpress.XtraRichEdit.UI.CopyItem
    Friend WithEvents richEditPasteItem As DevExpress.XtraRichEdit.UI.PasteItem
    Friend WithEvents richEditFontBar As DevExpress.XtraRichEdit.UI.FontBar
    Friend WithEvents richEditChangeFontNameItem As DevExpress.XtraRichEdit.UI.ChangeFontNameItem
    ''' <summary>
    ''' These repository items are editor settings, not visible controls, and only take effect once
    ''' a bar edit item uses them.
    ''' </summary>
    Friend WithEvents richEditRepositoryFontEdit As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents richEditChangeFontSizeItem As DevExpress.XtraRichEdit.UI.ChangeFontSizeItem
    Friend WithEvents richEditRepositoryFontSizeEdit As DevExpress.XtraRichEdit.Design.RepositoryItemRichEditFontSizeEdit
    Friend WithEvents richEditChangeFontColorItem As DevExpress.XtraRichEdit.UI.ChangeFontColorItem
    Friend WithEvents richEditChangeFontBackColorItem As DevExpress.XtraRichEdit.UI.ChangeFontBackColorItem
    Friend WithEvents richEditToggleFontBoldItem As DevExpress.XtraRichEdit.UI.ToggleFontBoldItem
    Friend WithEvents richEditToggleFontItalicItem As DevExpress.XtraRichEdit.UI.ToggleFontItalicItem
    Friend WithEvents richEditToggleFontUnderlineItem As DevExpress.XtraRichEdit.UI.ToggleFontUnderlineItem
    Friend WithEvents richEditToggleFontDoubleUnderlineItem As DevExpress.XtraRichEdit.UI.ToggleFontDoubleUnderlineItem
    Friend WithEvents richEditToggleFontStrikeoutItem As DevExpress.XtraRichEdit.UI.ToggleFontStrikeoutItem
    Friend WithEvents richEditToggleFontDoubleStrikeoutItem As DevExpress.XtraRichEdit.UI.ToggleFontDoubleStrikeoutItem
    Friend WithEvents richEditToggleFontSuperscriptItem As DevExpress.XtraRichEdit.UI.ToggleFontSuperscriptItem
    Friend WithEvents richEditToggleFontSubscriptItem As DevExpress.XtraRichEdit.UI.ToggleFontSubscriptItem
    Friend WithEvents richEditChangeTextCaseItem As DevExpress.XtraRichEdit.UI.ChangeTextCaseItem
    Friend WithEvents richEditMakeTextUpperCaseItem As DevExpress.XtraRichEdit.UI.MakeTextUpperCaseItem
End Class
