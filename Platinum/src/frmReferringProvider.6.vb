' Handles three events for this form: one button click opens the import dialog, and text changes
' in two boxes go to handlers that do nothing.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SqlClient

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Partial Public Class frmReferringProvider
	Inherits System.Windows.Forms.Form

	Private Sub cmdImportReferee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImportReferee.Click
		' The dialog is opened modally through its My.Forms default instance, so this form waits
		' until the import dialog closes.
		Dim result As DialogResult = My.Forms.frmImport.ShowDialog()
	End Sub

	''' <summary>
	''' This handler is wired to txtAddress.TextChanged, not to a referral group control.
	''' </summary>
	Private Sub txtReferralGroup_Spread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress.TextChanged

	End Sub

	Private Sub BusinessCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBusinessCode.TextChanged

	End Sub
End Class
