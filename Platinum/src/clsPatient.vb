' Loads one patient's full name, mailing address and second email into properties by calling a
' stored procedure whose name and parameter name are looked up through clsConstants. It uses the
' shared gConnection, opens it only when closed, and closes it on both the success and error
' paths. Failures are reported through CreateErrorEMailMessage and not rethrown.
Imports System.Data.SqlClient
Imports A

Public Class clsPatient
    Private strFullName As String
    Private strMailingAddress1 As String
    Private strMailingAddress2 As String
    Private strMailingCity As String
    Private strMailingState As String
    Private strMailingZip As String
    Private strEmail2 As String

    Public Sub GetPatientInformation(intPatientId As Integer)
        Dim objPatientCmd As SqlCommand
        Dim objPatientReader As SqlDataReader

        'Get all the patient information (without PatId, already have it on the patient page)
        Dim strSQL As String = clsConstants.GetStoredProcedureName(aTPS.Proc_clsPatient_GetPatientInformation)
        objPatientCmd = New SqlCommand(strSQL, gConnection)
        objPatientCmd.CommandType = CommandType.StoredProcedure
        objPatientCmd.Parameters.AddWithValue(clsConstants.GetParameterName(aTPS.Proc_clsPatient_GetPatientInformation_p1), intPatientId)
        Try
            ' Any state other than Closed is used as is.
            If gConnection.State = ConnectionState.Closed Then objPatientCmd.Connection.Open()
            objPatientReader = objPatientCmd.ExecuteReader
            ' Only the first returned row is read.
            If objPatientReader.Read Then
                ' A null full name in column 0 leaves every property unchanged, even if the
                ' address columns hold values.
                If Not objPatientReader.IsDBNull(0) Then

                    If Not objPatientReader.IsDBNull(0) Then FullName = objPatientReader.GetString(0)
                    ' Columns are read by ordinal, 18 to 23, with 1 to 17 skipped, so the
                    ' procedure's column order must stay fixed. A non-string value makes GetString
                    ' throw into the Catch, leaving the earlier properties already set.
                    If Not objPatientReader.IsDBNull(18) Then MailingAddress1 = "" & objPatientReader.GetString(18)
                    If Not objPatientReader.IsDBNull(19) Then MailingAddress2 = "" & objPatientReader.GetString(19)
                    If Not objPatientReader.IsDBNull(20) Then MailingCity = "" & objPatientReader.GetString(20)
                    If Not objPatientReader.IsDBNull(21) Then MailingState = "" & objPatientReader.GetString(21)
                    If Not objPatientReader.IsDBNull(22) Then MailingZip = "" & objPatientReader.GetString(22)

                    If Not objPatientReader.IsDBNull(23) Then Email2 = "" & objPatientReader.GetString(23)

                End If
            End If
            objPatientReader.Close()
            objPatientCmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            objPatientCmd = Nothing
            gConnection.Close()
            ' The sub then returns normally, and the caller sees old or partly filled values.
            CreateErrorEMailMessage("Class clsPatient method GetPatientInformation ", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Each property is set only when its column is non-null, so a reused instance keeps an earlier
    ''' call's value for a null column.
    ''' </summary>
    Public Property FullName() As String
        Get
            Return strFullName
        End Get
        Set(ByVal value As String)
            strFullName = value
        End Set
    End Property

    Public Property MailingAddress1() As String
        Get
            Return strMailingAddress1
        End Get
        Set(ByVal value As String)
            strMailingAddress1 = value
        End Set
    End Property

    Public Property MailingAddress2() As String
        Get
            Return strMailingAddress2
        End Get
        Set(ByVal value As String)
            strMailingAddress2 = value
        End Set
    End Property

    Public Property MailingCity() As String
        Get
            Return strMailingCity
        End Get
        Set(ByVal value As String)
            strMailingCity = value
        End Set
    End Property

    Public Property MailingState() As String
        Get
            Return strMailingState
        End Get
        Set(ByVal value As String)
            strMailingState = value
        End Set
    End Property

    Public Property MailingZip() As String
        Get
            Return strMailingZip
        End Get
        Set(ByVal value As String)
            strMailingZip = value
        End Set
    End Property

    Public Property Email2() As String
        Get
            Return strEmail2
        End Get
        Set(ByVal value As String)
            strEmail2 = value
        End Set
    End Property

End Class
