' Double-clicking the users grid asks for confirmation, then sets the focused user's status to
' 'inact' in the usr table. After the update it writes an audit entry and calls GetLoggedInUsers
' to refresh the list.
Imports System.Drawing.Printing
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraRichEdit
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Partial Public Class frmUsers
Inherits System.Windows.Forms.Form


Private Sub GridView2_DoubleClick(sender As Object, e As EventArgs) Handles dgvUsers.DoubleClick
Dim username As String
Dim CurrentDatarow As DataRow
Try
' If no row is focused or the row cannot be read, the exception is caught and the handler exits
' without prompting.
CurrentDatarow = dgvwUsers.GetDataRow(dgvwUsers.FocusedRowHandle)
username = CurrentDatarow(1)
Catch
Exit Sub
End Try

Dim itemID As String = CurrentDatarow(0)
Dim Vdescript As String = CurrentDatarow(1)
If MsgBox("Are you sure to set" + ControlChars.NewLine + " User """ + itemID + """ - """ + Vdescript + """ to inactivate?", MsgBoxStyle.YesNo, "Client") = MsgBoxResult.No Then Exit Sub
Dim sqlcomm As SqlCommand
Dim sql As String
Dim action As Integer
Try
' The row is matched on both id and usrnam, so it updates nothing if the name has changed since
' the grid loaded.
sql = "UPDATE usr SET ustatus = 'inact' where id= @id and usrnam= @usrnam"
sqlcomm = New SqlCommand(sql, gConnection)
sqlcomm.Parameters.AddWithValue("@id", itemID)
sqlcomm.Parameters.AddWithValue("@usrnam", Vdescript)
' The shared connection is opened only when it is closed, and it is closed again after the update
' or on error.
If gConnection.State = ConnectionState.Closed Then
sqlcomm.Connection.Open()
End If
action = sqlcomm.ExecuteNonQuery
gConnection.Close()

Catch ex As Exception
gConnection.Close()
CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
End Try

Dim changes As String = "User - Active Client = " & itemID & ",User logged = " & gUserName

InsertAudit("Active User", changes, 0L)

GetLoggedInUsers()

End Sub


End Class
