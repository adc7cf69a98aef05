' Keeps the context menu from opening unless at least one of the two combo boxes is visible.
Imports DevExpress.XtraScheduler.Reporting
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.Utils
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraEditors.Drawing

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboComboMenu1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboComboMenu2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmsComboMenu As System.Windows.Forms.ContextMenuStrip

    Private Sub ComboMenuOpening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsComboMenu.Opening
        ' Both boxes must be hidden to block the menu; if either one is visible, the menu opens as
        ' usual.
        If cboComboMenu1.Visible = False And cboComboMenu2.Visible = False Then
            ' Setting Cancel in the Opening event stops the menu from being shown for this attempt
            ' only.
            e.Cancel = True
        End If
    End Sub

End Class
