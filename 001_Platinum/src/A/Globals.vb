Imports Platinum
Imports System.Data.SqlClient

Namespace Global.A
''' <summary>
''' Globals and shared routines the modules and classes use but no file held, written from their
''' callers. Everything else that had several names points at modGeneral (gConnection, gLoginID,
''' gUserName, CreateErrorEMailMessage).
''' </summary>
Module modGlobals

    ' Title of the licence messages of Gen.
    Public applicationName As String = "Platinum"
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
''' Tells the user of an error that CreateErrorEMailMessage has logged.
''' </summary>
Public NotInheritable Class CF
    Public Shared Sub MailExceptionMesssage(ByVal message As String, ByVal caption As String)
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
''' Numbers of the stored procedures and parameters clsPatient calls; their names come from the
''' program's numbered string table, which is not in the source.
''' </summary>
Public Enum aTPS
    Proc_clsPatient_GetPatientInformation
    Proc_clsPatient_GetPatientInformation_p1
End Enum

Public NotInheritable Class clsConstants
    Public Shared Function GetStoredProcedureName(ByVal procedure As aTPS) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(procedure)
    End Function
    Public Shared Function GetParameterName(ByVal parameter As aTPS) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(parameter)
    End Function
End Class

Public NotInheritable Class clsGeneral
    ''' <summary>
    ''' Field captions of the master records, from the numbered string table.
    ''' </summary>
    Public Shared Function DisplayFieldNameOfMaster(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class
End Namespace
