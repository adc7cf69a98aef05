' Declares part of the main form's controls as Friend WithEvents fields: a check box, four labels
' interleaved with four masked text boxes, two tool strip menu items with a separator, DevExpress
' bar sub-menus and button items, a Windows Forms timer and a button. Because each field is
' WithEvents, any handler in the class with a Handles clause on it is attached or detached
' whenever the field is reassigned.
Imports System.Net.Mail
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraScheduler.Drawing
Imports Microsoft.Win32


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents c025923a2475a61129acc2dc7c3bec986 As System.Windows.Forms.CheckBox
    Friend WithEvents c1e53f10d54e3f074133a3507e5a56a7b As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox's Text may include or omit mask literals and prompt characters depending on
    ''' its TextMaskFormat, so code reading these values must match that setting.
    ''' </summary>
    Friend WithEvents c29aea637187cf9c7ada714f97cb395d8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c4bc38bd9ee342c28f587b53b941327ac As System.Windows.Forms.Label
    Friend WithEvents c33348d5776c694000eaf1027e7bdf961 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c5f2990184593cbb22eb495bbbcb0e6ed As System.Windows.Forms.Label
    Friend WithEvents c3a0574cba669a998a856c7b3fe76f833 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c1df5301a51967b50d32c63a1b3c3da6c As System.Windows.Forms.Label
    Friend WithEvents c509bc69ffe4396359569030421dccd61 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cce31c6c0a2f555b358424aa17fb554d3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents c81e8c12612bdbb441b590961fcf58474 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ca4973b03297a043032fa9691a58c0fa6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A BarSubItem shows a drop-down of linked bar items; declaration order here does not set
    ''' which buttons appear in it or in what order.
    ''' </summary>
    Friend WithEvents ce06876fb0acfd2de1de17331a5fc1d10 As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' BarButtonItem actions arrive through ItemClick rather than Click, so handlers must name that
    ''' event.
    ''' </summary>
    Friend WithEvents c00996938185a6a5c427bf6ece355b52c As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c6fad98c1bba42a3ffc37c2da085d429f As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ce4b92d4477c7f615da40cfa8d8d5cc3d As DevExpress.XtraBars.BarSubItem
    Friend WithEvents c7d339c5812ad4bc3b4bd22befb826ffe As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ce609ecf80a0c02092e3c4f635a208b73 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c2508f54d25eb0d0a5e0b360122cca17f As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cc2473ec40b72a7fc6f07901438ba2289 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c85a63a30fd9ee9f7171db2401d3d930a As DevExpress.XtraBars.BarSubItem
    Friend WithEvents cc028e81ede5df2801baeaee6d8476b50 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c7d8cce9ddba81ff088c90a635fa4f585 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c7db713fc33898d96e0d4f5127d564b5e As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so handlers can touch these controls
    ''' directly; it fires only while Enabled is True, every Interval milliseconds.
    ''' </summary>
    Friend WithEvents c85d50da39d4032e1164733fe38f93f03 As System.Windows.Forms.Timer
    Friend WithEvents cca0338a97a4992060b2175eec92e7dfd As System.Windows.Forms.Button
    Friend WithEvents cc32420916b6334f77e53076011ce3e2f As DevExpress.XtraBars.BarSubItem
    Friend WithEvents c29ccb0637a4c6a0065b900007c15fb1c As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents c4fb7f50e8c30d8cae36296745a07daa2 As DevExpress.XtraBars.BarButtonItem

End Class
