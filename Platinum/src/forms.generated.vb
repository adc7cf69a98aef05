Partial Class frmFormLetters
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.designerCommandItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "designerCommandItem1", .Caption = "Command 1"}
        Me.designerSubItem1 = New DevExpress.XtraBars.BarSubItem() With {.Name = "designerSubItem1", .Caption = "1"}
        Me.designerCommandItem2 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "designerCommandItem2", .Caption = "Command 2"}
        Me.designerCommandItem3 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "designerCommandItem3", .Caption = "Command 3"}
        Me.designerSubItem2 = New DevExpress.XtraBars.BarSubItem() With {.Name = "designerSubItem2", .Caption = "2"}
        Me.designerCommandItem4 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "designerCommandItem4", .Caption = "Command 4"}
        Me.designerCommandItem5 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "designerCommandItem5", .Caption = "Command 5"}
        Me.designerSubItem3 = New DevExpress.XtraBars.BarSubItem() With {.Name = "designerSubItem3", .Caption = "3"}
        Me.designerCheckItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarCheckItem() With {.Name = "designerCheckItem1", .Caption = "Check 1"}
        Me.designerCommandItem6 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "designerCommandItem6", .Caption = "Command 6"}
        Me.designerCommandItem7 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "designerCommandItem7", .Caption = "Command 7"}
        Me.designerCommandItem8 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "designerCommandItem8", .Caption = "Command 8"}
        Me.designerMdiChildrenListItem = New DevExpress.XtraBars.BarMdiChildrenListItem() With {.Name = "designerMdiChildrenListItem", .Caption = "Mdi Children List"}
        Me.designerEditItem1 = New DevExpress.XtraBars.BarEditItem() With {.Name = "designerEditItem1", .Caption = "Edit 1"}
        Me.designerRecentlyUsedItemsComboBox = New DevExpress.XtraReports.UserDesigner.RecentlyUsedItemsComboBox()
        Me.designerEditItem2 = New DevExpress.XtraBars.BarEditItem() With {.Name = "designerEditItem2", .Caption = "Edit 2"}
        Me.designerRepositoryComboBox1 = New DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox()
        Me.designerBar = New DevExpress.XtraReports.UserDesigner.DesignBar() With {.BarName = "designerBar", .Text = "Bar"}
        Me.designerStaticItem = New DevExpress.XtraBars.BarStaticItem() With {.Name = "designerStaticItem", .Caption = "Static"}
        Me.designerCommandItem9 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "designerCommandItem9", .Caption = "Command 9"}
        Me.designerZoomBarEditItem = New DevExpress.XtraReports.UserDesigner.XRZoomBarEditItem() With {.Name = "designerZoomBarEditItem", .Caption = "Zoom Bar Edit"}
        Me.designerRepositoryComboBox2 = New DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox()
        Me.designerCommandItem10 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "designerCommandItem10", .Caption = "Command 10"}
        Me.designerDockControl1 = New DevExpress.XtraBars.BarDockControl() With {.Name = "designerDockControl1"}
        Me.designerDockControl2 = New DevExpress.XtraBars.BarDockControl() With {.Name = "designerDockControl2"}
        Me.designerDockControl3 = New DevExpress.XtraBars.BarDockControl() With {.Name = "designerDockControl3"}
        Me.designerDockControl4 = New DevExpress.XtraBars.BarDockControl() With {.Name = "designerDockControl4"}
        Me.xrDesignMdiController = New DevExpress.XtraReports.UserDesigner.XRDesignMdiController(Me.components)
        Me.xtraTabbedMdiManager = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager()
        Me.richEditCommonBar = New DevExpress.XtraRichEdit.UI.CommonBar() With {.BarName = "richEditCommonBar", .Text = "Common Bar"}
        Me.richEditFileNewItem = New DevExpress.XtraRichEdit.UI.FileNewItem() With {.Name = "richEditFileNewItem", .Caption = "File New"}
        Me.richEditFileOpenItem = New DevExpress.XtraRichEdit.UI.FileOpenItem() With {.Name = "richEditFileOpenItem", .Caption = "File Open"}
        Me.richEditFileSaveItem = New DevExpress.XtraRichEdit.UI.FileSaveItem() With {.Name = "richEditFileSaveItem", .Caption = "File Save"}
        Me.richEditFileSaveAsItem = New DevExpress.XtraRichEdit.UI.FileSaveAsItem() With {.Name = "richEditFileSaveAsItem", .Caption = "File Save As"}
        Me.richEditQuickPrintItem = New DevExpress.XtraRichEdit.UI.QuickPrintItem() With {.Name = "richEditQuickPrintItem", .Caption = "Quick Print"}
        Me.richEditPrintItem = New DevExpress.XtraRichEdit.UI.PrintItem() With {.Name = "richEditPrintItem", .Caption = "Print"}
        Me.richEditPrintPreviewItem = New DevExpress.XtraRichEdit.UI.PrintPreviewItem() With {.Name = "richEditPrintPreviewItem", .Caption = "Print Preview"}
        Me.richEditUndoItem = New DevExpress.XtraRichEdit.UI.UndoItem() With {.Name = "richEditUndoItem", .Caption = "Undo"}
        Me.richEditRedoItem = New DevExpress.XtraRichEdit.UI.RedoItem() With {.Name = "richEditRedoItem", .Caption = "Redo"}
        Me.richEditClipboardBar = New DevExpress.XtraRichEdit.UI.ClipboardBar() With {.BarName = "richEditClipboardBar", .Text = "Clipboard Bar"}
        Me.richEditCutItem = New DevExpress.XtraRichEdit.UI.CutItem() With {.Name = "richEditCutItem", .Caption = "Cut"}
        Me.richEditCopyItem = New DevExpress.XtraRichEdit.UI.CopyItem() With {.Name = "richEditCopyItem", .Caption = "Copy"}
        Me.richEditPasteItem = New DevExpress.XtraRichEdit.UI.PasteItem() With {.Name = "richEditPasteItem", .Caption = "Paste"}
        Me.richEditFontBar = New DevExpress.XtraRichEdit.UI.FontBar() With {.BarName = "richEditFontBar", .Text = "Font Bar"}
        Me.richEditChangeFontNameItem = New DevExpress.XtraRichEdit.UI.ChangeFontNameItem() With {.Name = "richEditChangeFontNameItem", .Caption = "Change Font Name"}
        Me.richEditRepositoryFontEdit = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        Me.richEditChangeFontSizeItem = New DevExpress.XtraRichEdit.UI.ChangeFontSizeItem() With {.Name = "richEditChangeFontSizeItem", .Caption = "Change Font Size"}
        Me.richEditRepositoryFontSizeEdit = New DevExpress.XtraRichEdit.Design.RepositoryItemRichEditFontSizeEdit()
        Me.richEditChangeFontColorItem = New DevExpress.XtraRichEdit.UI.ChangeFontColorItem() With {.Name = "richEditChangeFontColorItem", .Caption = "Change Font Color"}
        Me.richEditChangeFontBackColorItem = New DevExpress.XtraRichEdit.UI.ChangeFontBackColorItem() With {.Name = "richEditChangeFontBackColorItem", .Caption = "Change Font Back Color"}
        Me.richEditToggleFontBoldItem = New DevExpress.XtraRichEdit.UI.ToggleFontBoldItem() With {.Name = "richEditToggleFontBoldItem", .Caption = "Toggle Font Bold"}
        Me.richEditToggleFontItalicItem = New DevExpress.XtraRichEdit.UI.ToggleFontItalicItem() With {.Name = "richEditToggleFontItalicItem", .Caption = "Toggle Font Italic"}
        Me.richEditToggleFontUnderlineItem = New DevExpress.XtraRichEdit.UI.ToggleFontUnderlineItem() With {.Name = "richEditToggleFontUnderlineItem", .Caption = "Toggle Font Underline"}
        Me.richEditToggleFontDoubleUnderlineItem = New DevExpress.XtraRichEdit.UI.ToggleFontDoubleUnderlineItem() With {.Name = "richEditToggleFontDoubleUnderlineItem", .Caption = "Toggle Font Double Underline"}
        Me.richEditToggleFontStrikeoutItem = New DevExpress.XtraRichEdit.UI.ToggleFontStrikeoutItem() With {.Name = "richEditToggleFontStrikeoutItem", .Caption = "Toggle Font Strikeout"}
        Me.richEditToggleFontDoubleStrikeoutItem = New DevExpress.XtraRichEdit.UI.ToggleFontDoubleStrikeoutItem() With {.Name = "richEditToggleFontDoubleStrikeoutItem", .Caption = "Toggle Font Double Strikeout"}
        Me.richEditToggleFontSuperscriptItem = New DevExpress.XtraRichEdit.UI.ToggleFontSuperscriptItem() With {.Name = "richEditToggleFontSuperscriptItem", .Caption = "Toggle Font Superscript"}
        Me.richEditToggleFontSubscriptItem = New DevExpress.XtraRichEdit.UI.ToggleFontSubscriptItem() With {.Name = "richEditToggleFontSubscriptItem", .Caption = "Toggle Font Subscript"}
        Me.richEditChangeTextCaseItem = New DevExpress.XtraRichEdit.UI.ChangeTextCaseItem() With {.Name = "richEditChangeTextCaseItem", .Caption = "Change Text Case"}
        Me.richEditMakeTextUpperCaseItem = New DevExpress.XtraRichEdit.UI.MakeTextUpperCaseItem() With {.Name = "richEditMakeTextUpperCaseItem", .Caption = "Make Text Upper Case"}
        Me.richEditControl = New DevExpress.XtraRichEdit.RichEditControl() With {.Name = "richEditControl", .Dock = System.Windows.Forms.DockStyle.Fill}
        Me.designerBarManager = New DevExpress.XtraReports.UserDesigner.XRDesignBarManager(Me.components)
        CType(Me.designerBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'designerBarManager
        '
        Me.designerBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.designerBar, Me.richEditCommonBar, Me.richEditClipboardBar, Me.richEditFontBar})
        Me.designerBarManager.DockControls.AddRange(New DevExpress.XtraBars.BarDockControl() {Me.designerDockControl1, Me.designerDockControl2, Me.designerDockControl3, Me.designerDockControl4})
        Me.designerBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.designerCommandItem1, Me.designerSubItem1, Me.designerCommandItem2, Me.designerCommandItem3, Me.designerSubItem2, Me.designerCommandItem4, Me.designerCommandItem5, Me.designerSubItem3, Me.designerCheckItem1, Me.designerCommandItem6, Me.designerCommandItem7, Me.designerCommandItem8, Me.designerMdiChildrenListItem, Me.designerEditItem1, Me.designerEditItem2, Me.designerStaticItem, Me.designerCommandItem9, Me.designerZoomBarEditItem, Me.designerCommandItem10, Me.richEditFileNewItem, Me.richEditFileOpenItem, Me.richEditFileSaveItem, Me.richEditFileSaveAsItem, Me.richEditQuickPrintItem, Me.richEditPrintItem, Me.richEditPrintPreviewItem, Me.richEditUndoItem, Me.richEditRedoItem, Me.richEditCutItem, Me.richEditCopyItem, Me.richEditPasteItem, Me.richEditChangeFontNameItem, Me.richEditChangeFontSizeItem, Me.richEditChangeFontColorItem, Me.richEditChangeFontBackColorItem, Me.richEditToggleFontBoldItem, Me.richEditToggleFontItalicItem, Me.richEditToggleFontUnderlineItem, Me.richEditToggleFontDoubleUnderlineItem, Me.richEditToggleFontStrikeoutItem, Me.richEditToggleFontDoubleStrikeoutItem, Me.richEditToggleFontSuperscriptItem, Me.richEditToggleFontSubscriptItem, Me.richEditChangeTextCaseItem, Me.richEditMakeTextUpperCaseItem})
        Me.designerBarManager.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.designerRecentlyUsedItemsComboBox, Me.designerRepositoryComboBox1, Me.designerRepositoryComboBox2, Me.richEditRepositoryFontEdit, Me.richEditRepositoryFontSizeEdit})
        Me.designerBarManager.MainMenu = Me.designerBar
        Me.designerBarManager.XRDesignPanel = Me.xrDesignMdiController
        Me.designerBarManager.Form = Me
        Me.designerSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.designerCommandItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.designerCommandItem3)})
        Me.designerSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.designerCommandItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.designerCommandItem5)})
        Me.designerSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.designerCheckItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.designerCommandItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.designerCommandItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.designerCommandItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.designerMdiChildrenListItem)})
        Me.designerBar.DockRow = 0
        Me.designerBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.designerCommandItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.designerSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.designerSubItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.designerSubItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.designerEditItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.designerEditItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.designerStaticItem), New DevExpress.XtraBars.LinkPersistInfo(Me.designerCommandItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.designerZoomBarEditItem), New DevExpress.XtraBars.LinkPersistInfo(Me.designerCommandItem10)})
        Me.richEditCommonBar.DockRow = 1
        Me.richEditCommonBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.richEditFileNewItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditFileOpenItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditFileSaveItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditFileSaveAsItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditQuickPrintItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditPrintItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditPrintPreviewItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditUndoItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditRedoItem)})
        Me.richEditClipboardBar.DockRow = 1
        Me.richEditClipboardBar.DockCol = 1
        Me.richEditClipboardBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.richEditCutItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditCopyItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditPasteItem)})
        Me.richEditFontBar.DockRow = 1
        Me.richEditFontBar.DockCol = 2
        Me.richEditFontBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.richEditChangeFontNameItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditChangeFontSizeItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditChangeFontColorItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditChangeFontBackColorItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditToggleFontBoldItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditToggleFontItalicItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditToggleFontUnderlineItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditToggleFontDoubleUnderlineItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditToggleFontStrikeoutItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditToggleFontDoubleStrikeoutItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditToggleFontSuperscriptItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditToggleFontSubscriptItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditChangeTextCaseItem), New DevExpress.XtraBars.LinkPersistInfo(Me.richEditMakeTextUpperCaseItem)})
        Me.designerEditItem1.Edit = Me.designerRecentlyUsedItemsComboBox
        Me.designerEditItem2.Edit = Me.designerRepositoryComboBox1
        Me.designerZoomBarEditItem.Edit = Me.designerRepositoryComboBox2
        Me.richEditChangeFontNameItem.Edit = Me.richEditRepositoryFontEdit
        Me.richEditChangeFontSizeItem.Edit = Me.richEditRepositoryFontSizeEdit
        Me.richEditFileNewItem.RichEditControl = Me.richEditControl
        Me.richEditFileOpenItem.RichEditControl = Me.richEditControl
        Me.richEditFileSaveItem.RichEditControl = Me.richEditControl
        Me.richEditFileSaveAsItem.RichEditControl = Me.richEditControl
        Me.richEditQuickPrintItem.RichEditControl = Me.richEditControl
        Me.richEditPrintItem.RichEditControl = Me.richEditControl
        Me.richEditPrintPreviewItem.RichEditControl = Me.richEditControl
        Me.richEditUndoItem.RichEditControl = Me.richEditControl
        Me.richEditRedoItem.RichEditControl = Me.richEditControl
        Me.richEditCutItem.RichEditControl = Me.richEditControl
        Me.richEditCopyItem.RichEditControl = Me.richEditControl
        Me.richEditPasteItem.RichEditControl = Me.richEditControl
        Me.richEditChangeFontNameItem.RichEditControl = Me.richEditControl
        Me.richEditChangeFontSizeItem.RichEditControl = Me.richEditControl
        Me.richEditChangeFontColorItem.RichEditControl = Me.richEditControl
        Me.richEditChangeFontBackColorItem.RichEditControl = Me.richEditControl
        Me.richEditToggleFontBoldItem.RichEditControl = Me.richEditControl
        Me.richEditToggleFontItalicItem.RichEditControl = Me.richEditControl
        Me.richEditToggleFontUnderlineItem.RichEditControl = Me.richEditControl
        Me.richEditToggleFontDoubleUnderlineItem.RichEditControl = Me.richEditControl
        Me.richEditToggleFontStrikeoutItem.RichEditControl = Me.richEditControl
        Me.richEditToggleFontDoubleStrikeoutItem.RichEditControl = Me.richEditControl
        Me.richEditToggleFontSuperscriptItem.RichEditControl = Me.richEditControl
        Me.richEditToggleFontSubscriptItem.RichEditControl = Me.richEditControl
        Me.richEditChangeTextCaseItem.RichEditControl = Me.richEditControl
        Me.richEditMakeTextUpperCaseItem.RichEditControl = Me.richEditControl
        Me.designerDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.designerDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.designerDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.designerDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        '
        'frmFormLetters
        '
        Me.ClientSize = New System.Drawing.Size(900, 620)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.richEditControl, Me.designerDockControl4, Me.designerDockControl3, Me.designerDockControl2, Me.designerDockControl1})
        Me.IsMdiContainer = True
        Me.Name = "frmFormLetters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form Letters"
        CType(Me.designerBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a new instance to one
    ''' moves its handlers to that instance. Renaming a field or changing it to a type without the
    ''' handled event breaks those Handles clauses at compile time.
    ''' </summary>
    Friend WithEvents designerCommandItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' designerSubItem1 is a submenu on designerBar whose LinksPersistInfo holds
    ''' designerCommandItem2 and designerCommandItem3, so a new entry under it needs a link here as
    ''' well as a place in designerBarManager.Items.
    ''' </summary>
    Friend WithEvents designerSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents designerCommandItem2 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents designerCommandItem3 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' designerSubItem2 links designerCommandItem4 and designerCommandItem5 in that order, and link
    ''' order sets the order the entries are shown in.
    ''' </summary>
    Friend WithEvents designerSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents designerCommandItem4 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents designerCommandItem5 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' designerSubItem3 links the check item, commands 6 to 8 and then the MDI children list, so
    ''' the window list is its last entry.
    ''' </summary>
    Friend WithEvents designerSubItem3 As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' Unlike the plain command items around it, this item carries a checked state.
    ''' </summary>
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
    ''' <summary>
    ''' This combo box is listed in designerBarManager.RepositoryItems and assigned as
    ''' designerEditItem1.Edit, so it has to stay in both places for that edit item to show an
    ''' editor.
    ''' </summary>
    Friend WithEvents designerRecentlyUsedItemsComboBox As DevExpress.XtraReports.UserDesigner.RecentlyUsedItemsComboBox
    Friend WithEvents designerEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents designerRepositoryComboBox1 As DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox
    ''' <summary>
    ''' designerBar is the bar manager's MainMenu and sits at DockRow 0, above the three rich-edit
    ''' bars, which share DockRow 1 at columns 0, 1 and 2.
    ''' </summary>
    Friend WithEvents designerBar As DevExpress.XtraReports.UserDesigner.DesignBar
    Friend WithEvents designerStaticItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents designerCommandItem9 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' The zoom item edits its value through designerRepositoryComboBox2.
    ''' </summary>
    Friend WithEvents designerZoomBarEditItem As DevExpress.XtraReports.UserDesigner.XRZoomBarEditItem
    Friend WithEvents designerRepositoryComboBox2 As DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox
    Friend WithEvents designerCommandItem10 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' XtraBars docks bars along the four form edges through four BarDockControl instances, so all
    ''' four are kept even when an edge holds no bar.
    ''' </summary>
    Friend WithEvents designerDockControl1 As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' InitializeComponent docks control 1 at Top, 2 at Bottom, 3 at Left and 4 at Right.
    ''' </summary>
    Friend WithEvents designerDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents designerDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents designerDockControl4 As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' The design MDI controller opens reports in child design windows, which the tabbed MDI
    ''' manager below then shows as tabs.
    ''' </summary>
    Friend WithEvents xrDesignMdiController As DevExpress.XtraReports.UserDesigner.XRDesignMdiController
    ''' <summary>
    ''' The form sets IsMdiContainer to True, which child windows need before they can open inside
    ''' it.
    ''' </summary>
    Friend WithEvents xtraTabbedMdiManager As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    ''' <summary>
    ''' The bar manager holds every bar, item, repository item and dock control on the form. Its
    ''' setup runs between BeginInit and EndInit so the settings are applied together, and it links
    ''' the design panel to the MDI controller and its Form to this form.
    ''' </summary>
    Friend WithEvents designerBarManager As DevExpress.XtraReports.UserDesigner.XRDesignBarManager
    ''' <summary>
    ''' The editor docks Fill and is added first to Controls. WinForms docks controls from the end
    ''' of that collection, so the four edge dock controls claim their edges first and the editor
    ''' fills whatever space is left.
    ''' </summary>
    Friend WithEvents richEditControl As DevExpress.XtraRichEdit.RichEditControl
    ''' <summary>
    ''' The common bar has no DockCol set, so it takes column 0 of row 1. Each of its nine items
    ''' gets RichEditControl set to richEditControl, which is the control its command acts on.
    ''' </summary>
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
    ''' <summary>
    ''' The clipboard bar sits at row 1, column 1, between the common bar and the font bar, and
    ''' holds cut, copy and paste.
    ''' </summary>
    Friend WithEvents richEditClipboardBar As DevExpress.XtraRichEdit.UI.ClipboardBar
    Friend WithEvents richEditCutItem As DevExpress.XtraRichEdit.UI.CutItem
    Friend WithEvents richEditCopyItem As DevExpress.XtraRichEdit.UI.CopyItem
    Friend WithEvents richEditPasteItem As DevExpress.XtraRichEdit.UI.PasteItem
    ''' <summary>
    ''' The font bar sits at row 1, column 2 and links fourteen items, from font name through
    ''' make-upper-case.
    ''' </summary>
    Friend WithEvents richEditFontBar As DevExpress.XtraRichEdit.UI.FontBar
    Friend WithEvents richEditChangeFontNameItem As DevExpress.XtraRichEdit.UI.ChangeFontNameItem
    ''' <summary>
    ''' These repository items are editor settings, not visible controls, and only take effect once
    ''' a bar edit item uses them.
    ''' </summary>
    Friend WithEvents richEditRepositoryFontEdit As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    ''' <summary>
    ''' The size item edits through richEditRepositoryFontSizeEdit, just as the font-name item edits
    ''' through richEditRepositoryFontEdit.
    ''' </summary>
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
    ''' <summary>
    ''' Both case items are linked side by side on the font bar, and neither is nested under the
    ''' other.
    ''' </summary>
    Friend WithEvents richEditChangeTextCaseItem As DevExpress.XtraRichEdit.UI.ChangeTextCaseItem
    Friend WithEvents richEditMakeTextUpperCaseItem As DevExpress.XtraRichEdit.UI.MakeTextUpperCaseItem
End Class
