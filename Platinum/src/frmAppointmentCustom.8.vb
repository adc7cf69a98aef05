' Keeps appointment alert records in step with the edit form and sets its dates when OK is
' clicked. Each database helper appends an appointment id or alert number to a command-text
' constant and opens the shared gConnection only if it is closed. It then runs the text with
' ExecuteScalar and closes the connection again, so none of them leaves it open.
' CheckIfAlertsExist relies on FindMaxAlert, and the OK handler fills the shared update strings
' from the editors.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmAppointmentCustom
    Inherits System.Windows.Forms.Form

    Friend WithEvents dateStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents timeStartTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeEndTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents dateEndDate As DevExpress.XtraEditors.DateEdit

#Region "Variables"
    ''' <summary>
    ''' True appends the id to cDelAppointmentAlerts and False appends it to cUpdateAlerts. The
    ''' scalar result is discarded. A failure closes the connection and is reported through
    ''' CreateErrorEMailMessage instead of being thrown.
    ''' </summary>
    Private Sub ShowAlerts(ByVal VerifyChanges As Boolean, ByVal AppointmentId As Integer)
        Dim sSQL As String = ""

        If VerifyChanges = True Then
            sSQL = cDelAppointmentAlerts & AppointmentId
        Else
            sSQL = cUpdateAlerts & AppointmentId
        End If

        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If

            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, gConnection)
            Dim sResult As Object = command.ExecuteScalar()
            command = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' If no row comes back, the result converts to 0. Any failure, including a result that cannot
    ''' convert to Integer, is swallowed and also returns 0 without a report.
    ''' </summary>
    Private Function FindMaxAlert() As Integer
        Dim sSQL As String = ""
        sSQL = cSELECTCountAlertId

        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, gConnection)
            FindMaxAlert = command.ExecuteScalar()
            command = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            FindMaxAlert = 0
        End Try

    End Function

    ''' <summary>
    ''' A zero from FindMaxAlert returns False with no second query. Otherwise the number is
    ''' appended to cSelectAppointmentAlertId, for example 5, and a nonzero result such as 3 gives
    ''' True. After an exception is reported, the default False is returned.
    ''' </summary>
    Private Function CheckIfAlertsExist() As Boolean
        Dim iMaxAlert As Integer = FindMaxAlert()
        Dim iAlerts As Integer
        If iMaxAlert = 0 Then
            CheckIfAlertsExist = False
            Exit Function
        End If

        Dim sSQL As String = ""
        sSQL = cSelectAppointmentAlertId & iMaxAlert
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, gConnection)
            iAlerts = command.ExecuteScalar()

            If iAlerts = 0 Then
                CheckIfAlertsExist = False
            Else
                CheckIfAlertsExist = True
            End If

            command = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Function

#End Region

#Region "Buttons"


    ''' <summary>
    ''' Without recurrence text, the editors keep their values and the dates lose only their time of
    ''' day. Otherwise both dates and times come from cRecurrenceStartDate and cRecurrenceEndDate.
    ''' </summary>
    Private Sub SaveSupervisor(sender As Object, e As EventArgs) Handles btnOK1.Click
        If cRecurrenceStartDate = "" Then
            Me.dateStartDate.DateTime = dateStartDate.DateTime.Date
            Me.dateEndDate.DateTime = dateEndDate.DateTime.Date
            Me.timeStartTime.Time = timeStartTime.Time
            Me.timeEndTime.Time = timeEndTime.Time
        Else
            Me.dateStartDate.DateTime = dateStartDate.DateTime.Date
            Me.dateEndDate.DateTime = dateEndDate.DateTime.Date
            Dim dTempStart As Date = cRecurrenceStartDate
            Dim dTempEnd As Date = cRecurrenceEndDate
            Me.dateStartDate.DateTime = dTempStart.Date
            Me.dateEndDate.DateTime = dTempEnd.Date
            ' Hour 14 and minute 30 become the text "14:30", which is converted back into the
            ' editor's Time value.
            Me.timeStartTime.Time = dTempStart.Hour & ":" & dTempStart.Minute
            Me.timeEndTime.Time = dTempEnd.Hour & ":" & dTempEnd.Minute
        End If
        ' The date part and the time editor value are each converted to text by VB's default
        ' conversion and joined by one space.
        cUpdateStartDate = dateStartDate.DateTime.Date & " " & timeStartTime.Time
        cUpdateEndDate = dateEndDate.DateTime.Date & " " & timeEndTime.Time

        ' This is modal and returns only after the dialog closes; a form already shown stays as it is.
        If Not Me.Visible Then Me.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' Uses the same open-run-close pattern with cClearAlerts plus the id. Errors are reported, not
    ''' thrown.
    ''' </summary>
    Private Sub ClearAlerts(ByVal AppointmentId As Integer)
        Dim sSQL As String = cClearAlerts & AppointmentId

        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If

            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, gConnection)
            Dim sResult As Object = command.ExecuteScalar()
            command = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub
End Class
