Imports Platinum
Imports System.Data.SqlClient

Namespace Global.A
''' <summary>
''' Globals and shared routines the modules and classes use but no file held, written from their
''' callers. Everything else that had several names points at modGeneral (gConnection, gLoginID,
''' gUserName, CreateErrorEMailMessage).
''' </summary>
Module modGlobal

    ' Title of the licence messages of Gen.
    Public applicationName As String = "Platinum"

    ' The program options as frmMain last loaded them (clsProgramOptions): how appointments may be
    ' dragged and resized, what they show and when alerts are raised.
    Public blnCustomRestriction As Boolean
    Public blnAllowDragging As Boolean
    Public blnAllowDraggingResources As Boolean
    Public blnAllowResizing As Boolean
    Public blnEnforcePatientTypeDurations As Boolean
    Public blnDisplayAddrOnAppt As Boolean
    Public blnDisplayPhOnAppt As Boolean
    Public blnDisplayApptTypeOnAppt As Boolean
    Public blnAlertsCancelled As Boolean
    Public blnAlertsNoShow As Boolean
    Public intAlertCancelledNum As Short
    Public intAlertsNoShowNum As Short
    Public intBusinessType As String = ""
    Public blnIsFormatInternational As Boolean
    ' No user record or option holds these rights, so every user has them.
    Public intPatientAccess As Integer = 1
    Public intScheduleAccess As Integer = 1
    Public intUseClinicalNotes As Integer = 1
    ' Folder Delete_Temp_Files makes sure exists.
    Public Temporary_Files As String = IO.Path.Combine(IO.Path.GetTempPath(), "Platinum")
    ' Group name of the signed-in user; "Diagnostics" changes Module1's outpatient colour.
    Public globalUsergroup As String = ""

    ''' <summary>
    ''' The program's licence files, by number: "1" the exported licence rows (lisencedone), "6"
    ''' the file whose creation time gives the device ID (GenerateDeviceID). They lie beside the
    ''' program.
    ''' </summary>
    Public Function FilePath(ByVal fileNumber As String) As String
        Return IO.Path.Combine(Application.StartupPath, "Platinum" & fileNumber & ".lic")
    End Function

    ''' <summary>
    ''' Counts one more record against the licence's file limit (Gen.GetFileCount counts File_tbl).
    ''' </summary>
    Public Sub UpdateFileCount()
        InsertFileRow("File")
    End Sub

    ''' <summary>
    ''' The months added so far under the licence: File_tbl rows named "AddMonth".
    ''' </summary>
    Public Function GetAddMonthCount() As Integer
        Dim intCount As Integer
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim sqlCmd As New SqlCommand("SELECT COUNT(*) FROM File_tbl WHERE File_Name = @File_Name", gConnection)
            sqlCmd.Parameters.AddWithValue("@File_Name", "AddMonth")
            intCount = sqlCmd.ExecuteScalar()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage("GetAddMonthCount", ex.StackTrace, ex.Message, True, "")
        End Try
        Return intCount
    End Function

    Public Sub UpdateAddMonthCount()
        InsertFileRow("AddMonth")
    End Sub

    ''' <summary>
    ''' The billing (account) rows of the patient's appointments.
    ''' </summary>
    Public Function GetPatientAccountCount(ByVal patientId As Integer) As Integer
        Dim intCount As Integer
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim sqlCmd As New SqlCommand("SELECT COUNT(*) FROM billingDate b JOIN Appointments a ON b.fldScheduleId = a.UniqueID WHERE a.PatientId = @PatientId", gConnection)
            sqlCmd.Parameters.AddWithValue("@PatientId", patientId)
            intCount = sqlCmd.ExecuteScalar()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage("GetPatientAccountCount", ex.StackTrace, ex.Message, True, "")
        End Try
        Return intCount
    End Function

    Private Sub InsertFileRow(ByVal fileName As String)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim sqlCmd As New SqlCommand("INSERT INTO File_tbl (File_Name) VALUES (@File_Name)", gConnection)
            sqlCmd.Parameters.AddWithValue("@File_Name", fileName)
            sqlCmd.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage("InsertFileRow", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' The two-argument message of the edit forms (a duplicate name and the like).
    ''' </summary>
    Public Sub ShowErrorMessage(ByVal text As String, ByVal caption As String)
        MessageBox.Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

End Module

''' <summary>
''' Tells the user of an error that CreateErrorEMailMessage has logged, and adds it to the error log
''' that the main window's start mails (SendErrorsToLANVILIN).
''' </summary>
Public NotInheritable Class CF
    Public Shared Sub MailExceptionMesssage(ByVal message As String, ByVal caption As String)
        Try
            IO.File.AppendAllText("PlatinumErrorLog.txt", message & vbCrLf)
        Catch ex As Exception
            ' A log that can't be written loses the log line, not the box.
        End Try
        MessageBox.Show(message, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
End Class

''' <summary>
''' The scheduler whose selected appointment SchedulingHelpers reads.
''' </summary>
Public NotInheritable Class Scheduling
    Public Shared Scheduler As DevExpress.XtraScheduler.SchedulerControl
End Class

''' <summary>
''' The stored procedures and parameters clsPatient calls, by name: each is the project's
''' resource of that name (A/Resources.resx).
''' </summary>
Public Enum aTPS
    Proc_clsPatient_GetPatientInformation
    Proc_clsPatient_GetPatientInformation_p1
End Enum

Public NotInheritable Class clsConstants
    Public Shared Function GetStoredProcedureName(ByVal procedure As aTPS) As String
        Return Global.A.Resources.ResourceManager.GetString(procedure.ToString())
    End Function
    Public Shared Function GetParameterName(ByVal parameter As aTPS) As String
        Return Global.A.Resources.ResourceManager.GetString(parameter.ToString())
    End Function
End Class

Public NotInheritable Class clsGeneral
    ''' <summary>
    ''' Field captions of the master records, from the numbered string table.
    ''' </summary>
    Public Shared Function DisplayFieldNameOfMaster(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function

    ' The text of the blank first item of frmMain's patient list, which stands for no patient.
    Public Const NO_PATIENT_SELECTED As String = "(Blank Row)"

    ''' <summary>
    ''' The heading a form shows (its title); a form clears the last one before setting its own.
    ''' </summary>
    Public Shared Heading As String = ""
    Public Shared Sub ResetColorThemingLabel()
        Heading = ""
    End Sub
    Public Shared Sub FormatControlsForColorThemingLabel(ByVal frm As Form, ByVal text As String)
        Heading = text
        frm.Text = text
    End Sub
End Class

''' <summary>
''' The start-up settings frmMain reads when it loads. Enterprise mail is a setting of the
''' program; no file or table holds the others, so they keep these values: no HICAPS, the plain
''' (not service delivery) wording, the least task-pane size, and no forced password prompt.
''' </summary>
Public NotInheritable Class Initialisation
    ' The task pane rows set for start-up; GetMaxRowsIntoTaskPaneOnStartup gives the least allowed.
    Public Shared MaxRowsIntoTaskPaneOnStartup As Integer = 50
    Public Shared AssignLetterToEditBookMarkels As Boolean
    Public Shared ServiceDelivery As String = ""
    Public Shared LocationParameter As String = ""
    Public Shared DateColumnName As String = ""
    Public Shared Function GetMaxRowsIntoTaskPaneOnStartup() As Integer
        Return 50
    End Function
    ' The heartbeat to the vendor goes out at start when the program's settings say so.
    Public Shared Function IsEnterpriseSendMail() As Boolean
        Return Global.Platinum.My.Settings.EnterpriseSendMail
    End Function
    Public Shared Function IsHICAPSOn() As Boolean
        Return False
    End Function
    Public Shared Function DoWeHaveToShowPassword() As Boolean
        Return False
    End Function
    Public Shared Function CheckIfUserTriesToAccessScreenWithoutAuthorisation() As Boolean
        Return False
    End Function
    ' Users are logged out after inactivity when the program options say so.
    Public Shared Function EnableAutoLogoutAfterAMinuteOfInactivity() As Boolean
        Dim options As New clsProgramOptions
        options.GetProgramOptions()
        Return options.AutoLogOutUsers
    End Function
    Public Shared Sub TerminateApplication()
        Application.Exit()
    End Sub
End Class

' Table names of frmMain's data sets.
Public NotInheritable Class TBL
    Public Const VA_DOCTORS As String = "VA_DOCTORS"
End Class

''' <summary>
''' The scheduler's appointment loading: bClosed stops further loads, bFullFetch forces the next
''' one to reload the visible range (set at start: the first load has no cached range to compare).
''' </summary>
Public NotInheritable Class conn
    Public Shared bClosed As Boolean
    Public Shared bFullFetch As Boolean = True
    Public Shared Sub ShowThatCalendar()
        FormAlreadyOpen(My.Forms.frmCalendar, False)
        My.Forms.frmCalendar.Show()
    End Sub
End Class
End Namespace
