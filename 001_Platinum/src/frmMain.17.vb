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

    Friend WithEvents c867c3009586439e3b1033766cd9179b9 As System.Windows.Forms.ComboBox
    Friend WithEvents c9ff7c6afe38fbbb0e384d941bfc88ff5 As System.Windows.Forms.ComboBox
    Friend WithEvents c0d3a88826dbcf5bcf47779b9899e407a As System.Windows.Forms.ContextMenuStrip

    Private Sub ComboMenuOpening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles c0d3a88826dbcf5bcf47779b9899e407a.Opening
        If c867c3009586439e3b1033766cd9179b9.Visible = False And c9ff7c6afe38fbbb0e384d941bfc88ff5.Visible = False Then
            ' Cancelling the Opening event keeps the shortcut menu closed. It only happens when
            ' both combo boxes are hidden, so one visible list is enough to show the menu.
            e.Cancel = True
        End If
    End Sub

End Class
