<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotesBasic
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RichEditControl1 = New DevExpress.XtraRichEdit.RichEditControl() With {.Name = "RichEditControl1"}
        Me.ReportDesigner = New DevExpress.XtraReports.UserDesigner.XRDesignBarManager(Me.components)
        Me.designBar1 = New DevExpress.XtraReports.UserDesigner.DesignBar() With {.BarName = "designBar1", .Text = "design Bar"}
        Me.RichEditFileSubItem = New DevExpress.XtraBars.BarSubItem() With {.Name = "RichEditFileSubItem", .Caption = "File"}
        Me.NewReportItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "NewReportItem1", .Caption = "New Report"}
        Me.EditSubItem = New DevExpress.XtraBars.BarSubItem() With {.Name = "EditSubItem", .Caption = "Edit"}
        Me.CutItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "CutItem1", .Caption = "Cut"}
        Me.CopyItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "CopyItem1", .Caption = "Copy"}
        Me.PasteItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "PasteItem1", .Caption = "Paste"}
        Me.BindReportItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "BindReportItem1", .Caption = "Bind Report"}
        Me.UndoItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "UndoItem1", .Caption = "Undo"}
        Me.RedoItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "RedoItem1", .Caption = "Redo"}
        Me.DeleteItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "DeleteItem1", .Caption = "Delete"}
        Me.ToolbarsSubItem = New DevExpress.XtraReports.UserDesigner.BarReportTabButtonsListItem() With {.Name = "ToolbarsSubItem", .Caption = "Toolbars"}
        Me.RichEditViewSubItem = New DevExpress.XtraBars.BarSubItem() With {.Name = "RichEditViewSubItem", .Caption = "View"}
        Me.barPagesViewItem = New DevExpress.XtraReports.UserDesigner.XRBarToolbarsListItem() With {.Name = "barPagesViewItem", .Caption = "Pages View"}
        Me.ddBarPanels = New DevExpress.XtraBars.BarSubItem() With {.Name = "ddBarPanels", .Caption = "Bar Panels"}
        Me.barPanelsItem = New DevExpress.XtraReports.UserDesigner.BarDockPanelsListItem() With {.Name = "barPanelsItem", .Caption = "Panels"}
        Me.RichEditInsertSubItem = New DevExpress.XtraBars.BarSubItem() With {.Name = "RichEditInsertSubItem", .Caption = "Insert"}
        Me.barAlignLeftItem = New DevExpress.XtraReports.UserDesigner.CommandColorBarItem() With {.Name = "barAlignLeftItem", .Caption = "Align Left"}
        Me.barAlignCenterItem = New DevExpress.XtraReports.UserDesigner.CommandColorBarItem() With {.Name = "barAlignCenterItem", .Caption = "Align Center"}
        Me.ddBarItem2 = New DevExpress.XtraBars.BarSubItem() With {.Name = "ddBarItem2", .Caption = "Menu 2"}
        Me.barCommandBarItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem1", .Caption = "Command 1"}
        Me.barCommandBarItem2 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem2", .Caption = "Command 2"}
        Me.barCommandBarItem3 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem3", .Caption = "Command 3"}
        Me.ddBarItem3 = New DevExpress.XtraBars.BarSubItem() With {.Name = "ddBarItem3", .Caption = "Menu 3"}
        Me.barCommandBarItem4 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem4", .Caption = "Command 4"}
        Me.barCommandBarItem5 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem5", .Caption = "Command 5"}
        Me.barCommandBarItem6 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem6", .Caption = "Command 6"}
        Me.barCommandBarItem7 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem7", .Caption = "Command 7"}
        Me.ddBarItem4 = New DevExpress.XtraBars.BarSubItem() With {.Name = "ddBarItem4", .Caption = "Menu 4"}
        Me.barCommandBarItem8 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem8", .Caption = "Command 8"}
        Me.barCommandBarItem9 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem9", .Caption = "Command 9"}
        Me.barCommandBarItem10 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem10", .Caption = "Command 10"}
        Me.barCommandBarItem11 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem11", .Caption = "Command 11"}
        Me.barCommandBarItem12 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem12", .Caption = "Command 12"}
        Me.barCommandBarItem13 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem13", .Caption = "Command 13"}
        Me.barCommandBarItem14 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem14", .Caption = "Command 14"}
        Me.ddBarItem5 = New DevExpress.XtraBars.BarSubItem() With {.Name = "ddBarItem5", .Caption = "Menu 5"}
        Me.BarCommandBarItem15 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "BarCommandBarItem15", .Caption = "Command 15"}
        Me.BarCommandBarItem16 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "BarCommandBarItem16", .Caption = "Command 16"}
        Me.BarCommandBarItem17 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "BarCommandBarItem17", .Caption = "Command 17"}
        Me.BarCommandBarItem18 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "BarCommandBarItem18", .Caption = "Command 18"}
        Me.ddBarItem6 = New DevExpress.XtraBars.BarSubItem() With {.Name = "ddBarItem6", .Caption = "Menu 6"}
        Me.barCommandBarItem19 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem19", .Caption = "Command 19"}
        Me.barCommandBarItem20 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem20", .Caption = "Command 20"}
        Me.barCommandBarItem21 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem21", .Caption = "Command 21"}
        Me.BarCommandBarItem22 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "BarCommandBarItem22", .Caption = "Command 22"}
        Me.ddBarItem7 = New DevExpress.XtraBars.BarSubItem() With {.Name = "ddBarItem7", .Caption = "Menu 7"}
        Me.barCommandBarItem23 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem23", .Caption = "Command 23"}
        Me.barCommandBarItem24 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem24", .Caption = "Command 24"}
        Me.BarCommandBarItem25 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "BarCommandBarItem25", .Caption = "Command 25"}
        Me.barCommandBarItem26 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem26", .Caption = "Command 26"}
        Me.ddBarItem8 = New DevExpress.XtraBars.BarSubItem() With {.Name = "ddBarItem8", .Caption = "Menu 8"}
        Me.barCommandBarItem27 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barCommandBarItem27", .Caption = "Command 27"}
        Me.BarCommandBarItem28 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "BarCommandBarItem28", .Caption = "Command 28"}
        Me.ddBarItem9 = New DevExpress.XtraBars.BarSubItem() With {.Name = "ddBarItem9", .Caption = "Menu 9"}
        Me.BarCommandBarItem29 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "BarCommandBarItem29", .Caption = "Command 29"}
        Me.BarCommandBarItem30 = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "BarCommandBarItem30", .Caption = "Command 30"}
        Me.ddBarItem10 = New DevExpress.XtraBars.BarSubItem() With {.Name = "ddBarItem10", .Caption = "Menu 10"}
        Me.XrCheckEditZoom = New DevExpress.XtraReports.UserDesigner.CommandBarCheckItem() With {.Name = "XrCheckEditZoom", .Caption = "Check Edit Zoom"}
        Me.XrBarEditItemPrintPreviewZoom = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "XrBarEditItemPrintPreviewZoom", .Caption = "Bar Edit Item Print Preview Zoom"}
        Me.mbiZoomIn = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "mbiZoomIn", .Caption = "Zoom In"}
        Me.mbiZoomOut = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "mbiZoomOut", .Caption = "Zoom Out"}
        Me.BarMdiChildrenListItem1 = New DevExpress.XtraBars.BarMdiChildrenListItem() With {.Name = "BarMdiChildrenListItem1", .Caption = "Mdi Children List"}
        Me.beiPrintPreviewZoom = New DevExpress.XtraBars.BarEditItem() With {.Name = "beiPrintPreviewZoom", .Caption = "Print Preview Zoom"}
        Me.cbiRecentlyUsedFonts = New DevExpress.XtraReports.UserDesigner.RecentlyUsedItemsComboBox()
        Me.beiSize = New DevExpress.XtraBars.BarEditItem() With {.Name = "beiSize", .Caption = "Size"}
        Me.cbePageSize = New DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox()
        Me.barNewTools = New DevExpress.XtraReports.UserDesigner.DesignBar() With {.BarName = "barNewTools", .Text = "New Tools"}
        Me.llPreviewPageCountLabel = New DevExpress.XtraBars.BarStaticItem() With {.Name = "llPreviewPageCountLabel", .Caption = "Preview Page Count Label"}
        Me.cmbLabelSize = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "cmbLabelSize", .Caption = "Label Size"}
        Me.xrZoom = New DevExpress.XtraReports.UserDesigner.XRZoomBarEditItem() With {.Name = "xrZoom", .Caption = "Zoom"}
        Me.caePaperKind = New DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox()
        Me.barBtnGoToPrinterSettings = New DevExpress.XtraReports.UserDesigner.CommandBarItem() With {.Name = "barBtnGoToPrinterSettings", .Caption = "Go To Printer Settings"}
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl() With {.Name = "BarDockControl1"}
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl() With {.Name = "BarDockControl2"}
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl() With {.Name = "BarDockControl3"}
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl() With {.Name = "BarDockControl4"}
        Me.XrDesignMdiController1 = New DevExpress.XtraReports.UserDesigner.XRDesignMdiController(Me.components)
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager()
        Me.CommonBarEditing1 = New DevExpress.XtraRichEdit.UI.CommonBar() With {.BarName = "CommonBarEditing1", .Text = "Common Bar Editing"}
        Me.edtNew = New DevExpress.XtraRichEdit.UI.FileNewItem() With {.Name = "edtNew", .Caption = "New"}
        Me.edtOpen = New DevExpress.XtraRichEdit.UI.FileOpenItem() With {.Name = "edtOpen", .Caption = "Open"}
        Me.edtSave = New DevExpress.XtraRichEdit.UI.FileSaveItem() With {.Name = "edtSave", .Caption = "Save"}
        Me.edtSaveAs = New DevExpress.XtraRichEdit.UI.FileSaveAsItem() With {.Name = "edtSaveAs", .Caption = "Save As"}
        Me.edtQuickPrint = New DevExpress.XtraRichEdit.UI.QuickPrintItem() With {.Name = "edtQuickPrint", .Caption = "Quick Print"}
        Me.edtPrint = New DevExpress.XtraRichEdit.UI.PrintItem() With {.Name = "edtPrint", .Caption = "Print"}
        Me.edtPrintPreview = New DevExpress.XtraRichEdit.UI.PrintPreviewItem() With {.Name = "edtPrintPreview", .Caption = "Print Preview"}
        Me.edtUndo = New DevExpress.XtraRichEdit.UI.UndoItem() With {.Name = "edtUndo", .Caption = "Undo"}
        Me.edtRedo = New DevExpress.XtraRichEdit.UI.RedoItem() With {.Name = "edtRedo", .Caption = "Redo"}
        Me.edtCut = New DevExpress.XtraRichEdit.UI.CutItem() With {.Name = "edtCut", .Caption = "Cut"}
        Me.edtCopy = New DevExpress.XtraRichEdit.UI.CopyItem() With {.Name = "edtCopy", .Caption = "Copy"}
        Me.edtPaste = New DevExpress.XtraRichEdit.UI.PasteItem() With {.Name = "edtPaste", .Caption = "Paste"}
        Me.edtFontName = New DevExpress.XtraRichEdit.UI.ChangeFontNameItem() With {.Name = "edtFontName", .Caption = "Font Name"}
        Me.rFontNameComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        Me.edtFontSize = New DevExpress.XtraRichEdit.UI.ChangeFontSizeItem() With {.Name = "edtFontSize", .Caption = "Font Size"}
        Me.rFontSizeAndSpacingComboBox2 = New DevExpress.XtraRichEdit.Design.RepositoryItemRichEditFontSizeEdit()
        Me.btnFontColor = New DevExpress.XtraRichEdit.UI.ChangeFontColorItem() With {.Name = "btnFontColor", .Caption = "Font Color"}
        Me.edtFontBackColor = New DevExpress.XtraRichEdit.UI.ChangeFontBackColorItem() With {.Name = "edtFontBackColor", .Caption = "Font Back Color"}
        Me.btnBold = New DevExpress.XtraRichEdit.UI.ToggleFontBoldItem() With {.Name = "btnBold", .Caption = "Bold"}
        Me.btnItalic = New DevExpress.XtraRichEdit.UI.ToggleFontItalicItem() With {.Name = "btnItalic", .Caption = "Italic"}
        Me.btnUnderline = New DevExpress.XtraRichEdit.UI.ToggleFontUnderlineItem() With {.Name = "btnUnderline", .Caption = "Underline"}
        Me.btnDoubleUnderline = New DevExpress.XtraRichEdit.UI.ToggleFontDoubleUnderlineItem() With {.Name = "btnDoubleUnderline", .Caption = "Double Underline"}
        Me.btnStrikeout = New DevExpress.XtraRichEdit.UI.ToggleFontStrikeoutItem() With {.Name = "btnStrikeout", .Caption = "Strikeout"}
        Me.btnSuperscript = New DevExpress.XtraRichEdit.UI.ToggleFontSuperscriptItem() With {.Name = "btnSuperscript", .Caption = "Superscript"}
        Me.btnSubscript = New DevExpress.XtraRichEdit.UI.ToggleFontSubscriptItem() With {.Name = "btnSubscript", .Caption = "Subscript"}
        Me.btnChangeCase = New DevExpress.XtraRichEdit.UI.ChangeTextCaseItem() With {.Name = "btnChangeCase", .Caption = "Change Case"}
        Me.btnMakeTextUpperCase = New DevExpress.XtraRichEdit.UI.MakeTextUpperCaseItem() With {.Name = "btnMakeTextUpperCase", .Caption = "Make Text Upper Case"}
        Me.btnMakeTextLowerCase = New DevExpress.XtraRichEdit.UI.MakeTextLowerCaseItem() With {.Name = "btnMakeTextLowerCase", .Caption = "Make Text Lower Case"}
        Me.btnToggleTextCase = New DevExpress.XtraRichEdit.UI.ToggleTextCaseItem() With {.Name = "btnToggleTextCase", .Caption = "Toggle Text Case"}
        Me.btnIncreaseFontSize = New DevExpress.XtraRichEdit.UI.FontSizeIncreaseItem() With {.Name = "btnIncreaseFontSize", .Caption = "Increase Font Size"}
        Me.btnDecreaseFontSize = New DevExpress.XtraRichEdit.UI.FontSizeDecreaseItem() With {.Name = "btnDecreaseFontSize", .Caption = "Decrease Font Size"}
        Me.btnClearFormatting = New DevExpress.XtraRichEdit.UI.ClearFormattingItem() With {.Name = "btnClearFormatting", .Caption = "Clear Formatting"}
        Me.btnShowFontForm = New DevExpress.XtraRichEdit.UI.ShowFontFormItem() With {.Name = "btnShowFontForm", .Caption = "Show Font Form"}
        Me.FormattingBar = New DevExpress.XtraRichEdit.UI.ParagraphBar() With {.BarName = "FormattingBar", .Text = "Formatting Bar"}
        Me.btnParagraphAlignmentLeft = New DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentLeftItem() With {.Name = "btnParagraphAlignmentLeft", .Caption = "Paragraph Alignment Left"}
        Me.btnParagraphAlignmentCenter = New DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentCenterItem() With {.Name = "btnParagraphAlignmentCenter", .Caption = "Paragraph Alignment Center"}
        Me.btnParagraphAlignmentRight = New DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentRightItem() With {.Name = "btnParagraphAlignmentRight", .Caption = "Paragraph Alignment Right"}
        Me.btnParagraphJustify = New DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentJustifyItem() With {.Name = "btnParagraphJustify", .Caption = "Paragraph Justify"}
        Me.SpellChecker1 = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.lstNotes = New System.Windows.Forms.ListBox() With {.Name = "lstNotes"}
        Me.cboPatients = New System.Windows.Forms.ComboBox() With {.Name = "cboPatients"}
        Me.cboOrders = New System.Windows.Forms.ComboBox() With {.Name = "cboOrders"}
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem() With {.Name = "btnSave", .Caption = "Save"}
        Me.btnSpellCheck = New DevExpress.XtraBars.BarButtonItem() With {.Name = "btnSpellCheck", .Caption = "Spell Check"}
        CType(Me.ReportDesigner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReportDesigner: its bars hold the menus and the rich edit commands, each acting on RichEditControl1
        '
        Me.ReportDesigner.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.designBar1, Me.barNewTools, Me.CommonBarEditing1, Me.FormattingBar})
        Me.ReportDesigner.DockControls.AddRange(New DevExpress.XtraBars.BarDockControl() {Me.BarDockControl1, Me.BarDockControl2, Me.BarDockControl3, Me.BarDockControl4})
        Me.ReportDesigner.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RichEditFileSubItem, Me.NewReportItem1, Me.EditSubItem, Me.CutItem1, Me.CopyItem1, Me.PasteItem1, Me.BindReportItem1, Me.UndoItem1, Me.RedoItem1, Me.DeleteItem1, Me.ToolbarsSubItem, Me.RichEditViewSubItem, Me.barPagesViewItem, Me.ddBarPanels, Me.barPanelsItem, Me.RichEditInsertSubItem, Me.barAlignLeftItem, Me.barAlignCenterItem, Me.ddBarItem2, Me.barCommandBarItem1, Me.barCommandBarItem2, Me.barCommandBarItem3, Me.ddBarItem3, Me.barCommandBarItem4, Me.barCommandBarItem5, Me.barCommandBarItem6, Me.barCommandBarItem7, Me.ddBarItem4, Me.barCommandBarItem8, Me.barCommandBarItem9, Me.barCommandBarItem10, Me.barCommandBarItem11, Me.barCommandBarItem12, Me.barCommandBarItem13, Me.barCommandBarItem14, Me.ddBarItem5, Me.BarCommandBarItem15, Me.BarCommandBarItem16, Me.BarCommandBarItem17, Me.BarCommandBarItem18, Me.ddBarItem6, Me.barCommandBarItem19, Me.barCommandBarItem20, Me.barCommandBarItem21, Me.BarCommandBarItem22, Me.ddBarItem7, Me.barCommandBarItem23, Me.barCommandBarItem24, Me.BarCommandBarItem25, Me.barCommandBarItem26, Me.ddBarItem8, Me.barCommandBarItem27, Me.BarCommandBarItem28, Me.ddBarItem9, Me.BarCommandBarItem29, Me.BarCommandBarItem30, Me.ddBarItem10, Me.XrCheckEditZoom, Me.XrBarEditItemPrintPreviewZoom, Me.mbiZoomIn, Me.mbiZoomOut, Me.BarMdiChildrenListItem1, Me.beiPrintPreviewZoom, Me.beiSize, Me.llPreviewPageCountLabel, Me.cmbLabelSize, Me.xrZoom, Me.barBtnGoToPrinterSettings, Me.edtNew, Me.edtOpen, Me.edtSave, Me.edtSaveAs, Me.edtQuickPrint, Me.edtPrint, Me.edtPrintPreview, Me.edtUndo, Me.edtRedo, Me.edtCut, Me.edtCopy, Me.edtPaste, Me.edtFontName, Me.edtFontSize, Me.btnFontColor, Me.edtFontBackColor, Me.btnBold, Me.btnItalic, Me.btnUnderline, Me.btnDoubleUnderline, Me.btnStrikeout, Me.btnSuperscript, Me.btnSubscript, Me.btnChangeCase, Me.btnMakeTextUpperCase, Me.btnMakeTextLowerCase, Me.btnToggleTextCase, Me.btnIncreaseFontSize, Me.btnDecreaseFontSize, Me.btnClearFormatting, Me.btnShowFontForm, Me.btnParagraphAlignmentLeft, Me.btnParagraphAlignmentCenter, Me.btnParagraphAlignmentRight, Me.btnParagraphJustify, Me.btnSave, Me.btnSpellCheck})
        Me.ReportDesigner.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.cbiRecentlyUsedFonts, Me.cbePageSize, Me.caePaperKind, Me.rFontNameComboBox1, Me.rFontSizeAndSpacingComboBox2})
        Me.ReportDesigner.MainMenu = Me.designBar1
        Me.ReportDesigner.Form = Me
        Me.RichEditFileSubItem.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.NewReportItem1)})
        Me.EditSubItem.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.CutItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.CopyItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PasteItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BindReportItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.UndoItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.RedoItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteItem1)})
        Me.ddBarPanels.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barPanelsItem)})
        Me.RichEditInsertSubItem.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barAlignLeftItem), New DevExpress.XtraBars.LinkPersistInfo(Me.barAlignCenterItem)})
        Me.ddBarItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem3)})
        Me.ddBarItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem7)})
        Me.ddBarItem4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem13), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem14)})
        Me.ddBarItem5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarCommandBarItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCommandBarItem16), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCommandBarItem17), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCommandBarItem18)})
        Me.ddBarItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem19), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem20), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem21), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCommandBarItem22)})
        Me.ddBarItem7.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem23), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem24), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCommandBarItem25), New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem26)})
        Me.ddBarItem8.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barCommandBarItem27), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCommandBarItem28)})
        Me.ddBarItem9.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarCommandBarItem29), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCommandBarItem30)})
        Me.designBar1.DockRow = 0
        Me.designBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.RichEditFileSubItem), New DevExpress.XtraBars.LinkPersistInfo(Me.EditSubItem), New DevExpress.XtraBars.LinkPersistInfo(Me.ToolbarsSubItem), New DevExpress.XtraBars.LinkPersistInfo(Me.RichEditViewSubItem), New DevExpress.XtraBars.LinkPersistInfo(Me.barPagesViewItem), New DevExpress.XtraBars.LinkPersistInfo(Me.ddBarPanels), New DevExpress.XtraBars.LinkPersistInfo(Me.RichEditInsertSubItem), New DevExpress.XtraBars.LinkPersistInfo(Me.ddBarItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.ddBarItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.ddBarItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.ddBarItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.ddBarItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.ddBarItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.ddBarItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.ddBarItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.ddBarItem10)})
        Me.barNewTools.DockRow = 1
        Me.barNewTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.XrCheckEditZoom), New DevExpress.XtraBars.LinkPersistInfo(Me.XrBarEditItemPrintPreviewZoom), New DevExpress.XtraBars.LinkPersistInfo(Me.mbiZoomIn), New DevExpress.XtraBars.LinkPersistInfo(Me.mbiZoomOut), New DevExpress.XtraBars.LinkPersistInfo(Me.BarMdiChildrenListItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.beiPrintPreviewZoom), New DevExpress.XtraBars.LinkPersistInfo(Me.beiSize), New DevExpress.XtraBars.LinkPersistInfo(Me.llPreviewPageCountLabel), New DevExpress.XtraBars.LinkPersistInfo(Me.cmbLabelSize), New DevExpress.XtraBars.LinkPersistInfo(Me.xrZoom), New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnGoToPrinterSettings)})
        Me.CommonBarEditing1.DockRow = 2
        Me.CommonBarEditing1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSpellCheck), New DevExpress.XtraBars.LinkPersistInfo(Me.edtNew), New DevExpress.XtraBars.LinkPersistInfo(Me.edtOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.edtSave), New DevExpress.XtraBars.LinkPersistInfo(Me.edtSaveAs), New DevExpress.XtraBars.LinkPersistInfo(Me.edtQuickPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.edtPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.edtPrintPreview), New DevExpress.XtraBars.LinkPersistInfo(Me.edtUndo), New DevExpress.XtraBars.LinkPersistInfo(Me.edtRedo), New DevExpress.XtraBars.LinkPersistInfo(Me.edtCut), New DevExpress.XtraBars.LinkPersistInfo(Me.edtCopy), New DevExpress.XtraBars.LinkPersistInfo(Me.edtPaste), New DevExpress.XtraBars.LinkPersistInfo(Me.edtFontName), New DevExpress.XtraBars.LinkPersistInfo(Me.edtFontSize), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFontColor), New DevExpress.XtraBars.LinkPersistInfo(Me.edtFontBackColor), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBold), New DevExpress.XtraBars.LinkPersistInfo(Me.btnItalic), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUnderline), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDoubleUnderline), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStrikeout), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSuperscript), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSubscript), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChangeCase), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMakeTextUpperCase), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMakeTextLowerCase), New DevExpress.XtraBars.LinkPersistInfo(Me.btnToggleTextCase), New DevExpress.XtraBars.LinkPersistInfo(Me.btnIncreaseFontSize), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDecreaseFontSize), New DevExpress.XtraBars.LinkPersistInfo(Me.btnClearFormatting), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowFontForm)})
        Me.FormattingBar.DockRow = 2
        Me.FormattingBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnParagraphAlignmentLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.btnParagraphAlignmentCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnParagraphAlignmentRight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnParagraphJustify)})
        Me.FormattingBar.DockCol = 1
        Me.edtFontName.Edit = Me.rFontNameComboBox1
        Me.edtFontSize.Edit = Me.rFontSizeAndSpacingComboBox2
        Me.beiPrintPreviewZoom.Edit = Me.cbiRecentlyUsedFonts
        Me.beiSize.Edit = Me.cbePageSize
        Me.xrZoom.Edit = Me.caePaperKind
        Me.rFontSizeAndSpacingComboBox2.Control = Me.RichEditControl1
        Me.edtNew.RichEditControl = Me.RichEditControl1
        Me.edtOpen.RichEditControl = Me.RichEditControl1
        Me.edtSave.RichEditControl = Me.RichEditControl1
        Me.edtSaveAs.RichEditControl = Me.RichEditControl1
        Me.edtQuickPrint.RichEditControl = Me.RichEditControl1
        Me.edtPrint.RichEditControl = Me.RichEditControl1
        Me.edtPrintPreview.RichEditControl = Me.RichEditControl1
        Me.edtUndo.RichEditControl = Me.RichEditControl1
        Me.edtRedo.RichEditControl = Me.RichEditControl1
        Me.edtCut.RichEditControl = Me.RichEditControl1
        Me.edtCopy.RichEditControl = Me.RichEditControl1
        Me.edtPaste.RichEditControl = Me.RichEditControl1
        Me.edtFontName.RichEditControl = Me.RichEditControl1
        Me.edtFontSize.RichEditControl = Me.RichEditControl1
        Me.btnFontColor.RichEditControl = Me.RichEditControl1
        Me.edtFontBackColor.RichEditControl = Me.RichEditControl1
        Me.btnBold.RichEditControl = Me.RichEditControl1
        Me.btnItalic.RichEditControl = Me.RichEditControl1
        Me.btnUnderline.RichEditControl = Me.RichEditControl1
        Me.btnDoubleUnderline.RichEditControl = Me.RichEditControl1
        Me.btnStrikeout.RichEditControl = Me.RichEditControl1
        Me.btnSuperscript.RichEditControl = Me.RichEditControl1
        Me.btnSubscript.RichEditControl = Me.RichEditControl1
        Me.btnChangeCase.RichEditControl = Me.RichEditControl1
        Me.btnMakeTextUpperCase.RichEditControl = Me.RichEditControl1
        Me.btnMakeTextLowerCase.RichEditControl = Me.RichEditControl1
        Me.btnToggleTextCase.RichEditControl = Me.RichEditControl1
        Me.btnIncreaseFontSize.RichEditControl = Me.RichEditControl1
        Me.btnDecreaseFontSize.RichEditControl = Me.RichEditControl1
        Me.btnClearFormatting.RichEditControl = Me.RichEditControl1
        Me.btnShowFontForm.RichEditControl = Me.RichEditControl1
        Me.btnParagraphAlignmentLeft.RichEditControl = Me.RichEditControl1
        Me.btnParagraphAlignmentCenter.RichEditControl = Me.RichEditControl1
        Me.btnParagraphAlignmentRight.RichEditControl = Me.RichEditControl1
        Me.btnParagraphJustify.RichEditControl = Me.RichEditControl1
        Me.XrDesignMdiController1.ContainerControl = Me
        Me.ReportDesigner.XRDesignPanel = Me.XrDesignMdiController1
        Me.SpellChecker1.Dictionaries.Add(Me.customDictionary)
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        '
        'Patient list and notes list beside the note
        '
        Me.cboPatients.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboPatients.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrders.Visible = False
        Me.lstNotes.Dock = System.Windows.Forms.DockStyle.Left
        Me.lstNotes.Width = 180
        Me.RichEditControl1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'frmNotesBasic
        '
        Me.ClientSize = New System.Drawing.Size(900, 620)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.RichEditControl1, Me.lstNotes, Me.cboPatients, Me.cboOrders, Me.BarDockControl3, Me.BarDockControl4, Me.BarDockControl2, Me.BarDockControl1})
        Me.Name = "frmNotesBasic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Notes"
        CType(Me.ReportDesigner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RichEditControl1 As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents ReportDesigner As DevExpress.XtraReports.UserDesigner.XRDesignBarManager
    Friend WithEvents designBar1 As DevExpress.XtraReports.UserDesigner.DesignBar
    Friend WithEvents RichEditFileSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents NewReportItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents EditSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CutItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CopyItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents PasteItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BindReportItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents UndoItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents RedoItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents DeleteItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents ToolbarsSubItem As DevExpress.XtraReports.UserDesigner.BarReportTabButtonsListItem
    Friend WithEvents RichEditViewSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barPagesViewItem As DevExpress.XtraReports.UserDesigner.XRBarToolbarsListItem
    Friend WithEvents ddBarPanels As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barPanelsItem As DevExpress.XtraReports.UserDesigner.BarDockPanelsListItem
    Friend WithEvents RichEditInsertSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barAlignLeftItem As DevExpress.XtraReports.UserDesigner.CommandColorBarItem
    Friend WithEvents barAlignCenterItem As DevExpress.XtraReports.UserDesigner.CommandColorBarItem
    Friend WithEvents ddBarItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barCommandBarItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem2 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem3 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents ddBarItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barCommandBarItem4 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem5 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem6 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem7 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents ddBarItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barCommandBarItem8 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem9 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem10 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem11 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem12 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem13 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem14 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents ddBarItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarCommandBarItem15 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarCommandBarItem16 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarCommandBarItem17 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarCommandBarItem18 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents ddBarItem6 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barCommandBarItem19 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem20 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem21 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarCommandBarItem22 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents ddBarItem7 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barCommandBarItem23 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem24 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarCommandBarItem25 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents barCommandBarItem26 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents ddBarItem8 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barCommandBarItem27 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarCommandBarItem28 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents ddBarItem9 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarCommandBarItem29 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarCommandBarItem30 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents ddBarItem10 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSpellCheck As DevExpress.XtraBars.BarButtonItem
End Class
