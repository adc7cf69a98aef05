' Declares one part of the main window's control fields: DevExpress bar buttons and submenus,
' WinForms menu items, a text box, a label, check boxes, tab pages, buttons, and a DevExpress grid
' with two grid views and two columns. Every field is Friend WithEvents, so any code in the same
' assembly can reach these controls. Any method in the class that names one of these fields in a
' Handles clause is attached to whatever object the field currently holds. It is detached and
' attached again whenever the field is reassigned. Nothing here creates the controls, so each
' field stays Nothing until something assigns it.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A BarButtonItem raises ItemClick when it is chosen. A BarSubItem opens a dropdown of further
    ''' bar links.
    ''' </summary>
    Friend WithEvents c825b27377adb138fcfa4cf6de9df49dc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c5689a87d7053ca280962c9a3f7ad603f As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c0cc89e32d1cbde573d58e903270804bd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cdb1a06512cbe6aa96ede9de7760dd36b As System.Windows.Forms.TextBox
    Friend WithEvents c1df0e51730bb226736d393888b3142fe As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolStripMenuItem raises Click and appears only after it is added to a menu's Items
    ''' collection.
    ''' </summary>
    Friend WithEvents c5954a1d7086dc3780c434e9cfa67856f As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents c70d5a8599b4f196440e85a22dccf5046 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents caa0a61911013dbae3899b825cab814cf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents c04da4f7941ade2986cb8ea6cdfcd483d As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c4f4eb185b6e3b63503a43c242fc1d5b6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents c699449331396d9fc325a48eab4a3dd13 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c6988f3d9cc228b7ef2b8e46cf2c8567c As DevExpress.XtraBars.BarSubItem
    Friend WithEvents c9a6aef50c73d5720ad2d6b5be12e1f6f As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c45d0fd5d268b4215ec5e316ae2d31285 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c4e712c26557fe68879699bec21a89db4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cc3ab1ebbe132644904caae96e6ae2ce4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents c20788bd662f0201094113631d8b7207b As DevExpress.XtraBars.BarSubItem
    Friend WithEvents cf30b35830e4496f05d5b636c2515268a As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cf84736c5a63296123d07ebf50f95327d As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ca40355afd525a5cec2740851974af1fa As DevExpress.XtraBars.BarSubItem
    Friend WithEvents c0444ff3bb6382191515007ca9cbd2506 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c38bd95e03a0bdedf7f4ba4d37ccaeefd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c75d196d71892094c0eb0a2695de8fd90 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ce73cf3c7945ed1eba8bf9dc6ad1a477f As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' CheckedChanged fires whether Checked is changed by the user or by code.
    ''' </summary>
    Friend WithEvents cabc6123c1507affaee8540966d0eb90b As System.Windows.Forms.CheckBox
    Friend WithEvents c63cee2dbac36590209cf8cc9ccb3f813 As System.Windows.Forms.CheckBox
    Friend WithEvents c79979eea0309596b3702f75249e0e864 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A TabPage's contents appear only while the page belongs to a TabControl's TabPages.
    ''' </summary>
    Friend WithEvents c61a92b965cd995c470ac1c6cd17d6170 As System.Windows.Forms.TabPage
    Friend WithEvents c45815107f9a03a6d5f5530aaf894bb72 As System.Windows.Forms.TabPage
    Friend WithEvents cb0270e811a6026d1cb274a63874b3821 As System.Windows.Forms.Button
    Friend WithEvents ccad22e7e74186f1cf1dc9040161153e6 As System.Windows.Forms.Button
    Friend WithEvents c3e2d9d97f9088151e98ab2615349b506 As System.Windows.Forms.Button
    Friend WithEvents cb28f8a8293c283fff7c46cc298ed9ad4 As System.Windows.Forms.Button
    Friend WithEvents cc53b5f30f128f2ac9550a6e67f80829e As DevExpress.XtraEditors.LabelControl
    Friend WithEvents c29f7644e3744c3ee343930b0ad6eb174 As System.Windows.Forms.Button

    ''' <summary>
    ''' A GridControl shows data through its MainView. A second GridView can act as a detail level,
    ''' but only one view is the main view at a time.
    ''' </summary>
    Friend WithEvents cfd2c5d604e97b10be89ccd25d892600f As DevExpress.XtraGrid.GridControl
    Friend WithEvents c01d27f90b534e0985bce52b09d0cccd7 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cb464f95abd9ec1f07c2cc73cf011c9c2 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A GridColumn belongs to a single view. It shows values only after it is added to that view's
    ''' Columns and its FieldName matches a field of the data source.
    ''' </summary>
    Friend WithEvents c9f1ab70ed99c2be989843c05a729923e As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents c00b53086426ce0513e9314ba722641f2 As DevExpress.XtraGrid.Columns.GridColumn

End Class
