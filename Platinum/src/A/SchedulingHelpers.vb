Imports Platinum
Imports System.Data.SqlClient

Imports DevExpress.XtraScheduler

Namespace Global.A
Partial Module SchedulingHelpers

    ''' <summary>
    ''' Referral, DirectMail and Radio are fixed at 1 to 3, so no member has the value 0 that an
    ''' unset LeadSources variable holds.
    ''' </summary>
    Public Enum LeadSources
        Referral = 1
        DirectMail = 2
        Radio = 3
    End Enum
    ''' <summary>
    ''' Values run from 1 to 7, then jump to 9 and 10; no member has 0 or 8.
    ''' </summary>
    Public Enum Levels
        C = 1
        B = 2
        A = 3
        Com = 4
        Exec = 5
        Super = 6
        Maste = 7
        Special = 9
        SPC = 10
    End Enum
    ''' <summary>
    ''' No values are given, so the members take 0 to 4 in the order written and None is the
    ''' default; adding a member in the middle shifts the numbers of the later ones.
    ''' </summary>
    Public Enum AppointmentStatus
        None
        Cancelled
        Confirmed
        Kept
        NoShow
    End Enum
    Public Enum monthNumber
        None = 0
        Jan = 1
        Feb = 2
        Mar = 3
    End Enum

    ''' <summary>
    ''' True only when client_dtl holds a row with this client's instance id and status 1; a failed
    ''' query leaves isValid False and sends the error on with Sync_Error as its source.
    ''' </summary>
    Public Function validateClientID() As Boolean
        Dim clientID As Integer = getClientID()
        ' Zero means no client could be read from the selection, so no query is run.
        If clientID = 0 Then
            Return False
        End If
        Dim isValid As Boolean
        Dim strSQL As String = ""

        strSQL = "select count(1) from client_dtl where clientinstanceid = " & CStr(clientID) & " and status = 1"

        Dim result As Integer

        Try

            ' The shared connection is closed again on both paths.
            If SqlConn.State = ConnectionState.Closed Then
                SqlConn.Open()
            End If
            Dim cmd As New SqlCommand(strSQL, SqlConn)
            result = CInt(cmd.ExecuteScalar())
            ' COUNT always gives one row holding 0 or more, so two matching rows still count as
            ' valid.
            If result = 0 Then
                isValid = False
            Else
                isValid = True
            End If
            cmd = Nothing
            SqlConn.Close()
        Catch ex As Exception
            SqlConn.Close()
            CreateErrorEMailMessage(My.Resources.Sync_Error, ex.StackTrace, ex.Message, True, "")
        End Try
        Return isValid
    End Function

    Private Function getClientID() As Integer
        ' Any error here is skipped, so with no selected appointment or no readable client_dtl_id
        ' the function returns 0.
        On Error Resume Next
        ' Only the first selected appointment is read; any others in the selection are ignored.
        Dim apt As DevExpress.XtraScheduler.Appointment = Scheduling.Scheduler.SelectedAppointments.Item(0)
        Dim rowView As DataRowView = DirectCast(apt.GetSourceObject(Scheduling.Scheduler.Storage), DataRowView)
        Return rowView.Item("client_dtl_id")
    End Function
End Module
End Namespace
