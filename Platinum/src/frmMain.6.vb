' Handles the main form's shutdown and fills the location combo box from the database. Closing
' asks for confirmation when the current patient has unsaved edits; otherwise it releases patient
' locks and shuts the shared gConnection. LoadLocations reads sp_GetCCLocations into ccLocation,
' and each change of selection reloads the scheduler data.
Imports SYNENOR.ECGDiagnostics
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraReports.UI
Imports Platinum.Objects
Imports Platinum.Objects.Imaging
Imports OSSMTP_Plus.SMTPSession
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraScheduler.Localization
Imports DevExpress.XtraScheduler.Drawing
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports DevExpress.XtraBars.Controls

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Name the exit prompt gives the program, and the clinic whose locations LoadLocations lists.
    Private gCOMPANYMANE As String = "Platinum"
    Private gCurClinicID As Integer

    Friend WithEvents ccLocation As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents oSMTP As OSSMTP_Plus.SMTPSession

    ''' <summary>
    ''' End stops the whole program at once after this form has closed, even if other forms are
    ''' still open.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' quick fix :)
        End
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If PatientDirty() Then
            If MsgBox("The current patient has unsaved edits which will be lost if you exit now. " & gCOMPANYMANE & " recommends you cancel the exit" _
                     & " and save the current patient's edits before exiting the application. Do you really want to exit?", MsgBoxStyle.YesNo, gCOMPANYMANE) = MsgBoxResult.No Then
                ' Answering No cancels the close. Answering Yes lets the form close without the
                ' lock and connection steps, because those run only when no edits are pending.
                e.Cancel = True
            End If
        Else
            PurgeStaleLocks()
            ReleaseAllPatientLocks()
            gConnection.Close()
            gConnection.Dispose()
        End If
    End Sub

    Public Sub LoadLocations(ByVal All As Boolean)
        Dim strSQL As String = "sp_GetCCLocations"
        Dim cmd As New System.Data.SqlClient.SqlCommand(strSQL, gConnection)
        ' When All is True, the procedure is called without a pClinicID parameter; otherwise the
        ' results are limited to the current clinic.
        If Not All Then
            cmd.Parameters.AddWithValue("pClinicID", gCurClinicID)
        End If

        Try
            Dim dr As SqlDataReader
            Dim sKey As String
            Dim lKey As Long
            cmd.CommandType = CommandType.StoredProcedure
            ' The connection is opened only if it is closed, because gConnection is shared.
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            dr = cmd.ExecuteReader
            With Me.ccLocation
                While dr.Read
                    ' Rows with a null id are skipped, and a null name becomes empty text. For
                    ' example, the row (7, NULL) adds an item with key 7 and no text. New items
                    ' are added after any already in the list.
                    If Not dr.IsDBNull(0) Then
                        sKey = If(dr.IsDBNull(1), "", dr.GetString(1))
                        lKey = CLng(dr.GetValue(0))
                        .Properties.Items.Add(New Combo_Item(lKey, sKey))
                    End If
                End While
            End With
            dr.Close()
        Catch exc As Exception
            ' The exception text is reported, and the method then goes on to its closing steps.
            CreateErrorEMailMessage(Me, "DB Access Error", exc.Message, True, "")
        End Try

        cmd = Nothing
        ' The shared connection is closed on every path, even if it was already open before this
        ' method ran.
        gConnection.Close()
    End Sub

    ' Picking another location shows the calendar of that location's providers.
    Private Sub ccLocation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ccLocation.SelectedIndexChanged
        RefreshSchedulerData()
    End Sub

End Class
