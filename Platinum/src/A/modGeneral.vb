' Holds program-wide state as public module fields, plus the helpers built on it. The helpers
' number new patients from the highest stored patient number and a configured style, read the
' current maximum patient, treatment and ortho numbers, build SQL Server connection strings from
' the encrypted values in server.xml, and write errors to tblError64. The database helpers all
' share gConnection: they open it only when it is closed and close it afterwards, so a caller that
' had it open finds it closed on return. The numbering and connection-string helpers catch their
' exceptions and pass them to CreateErrorEMailMessage, which also uses gConnection.
Imports Platinum
Imports System
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms.DialogResult
Imports System.Xml
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Namespace Global.A
Partial Module modGeneral

    ''' <summary>
    ''' Shared connection used by every query and error insert in this module; none of them disposes
    ''' it, they only open and close it.
    ''' </summary>
    Public gConnection As SqlConnection
    ''' <summary>
    ''' Written into the ErrorUser column of each logged error.
    ''' </summary>
    Public gUserName As String
    Public gPatientID As Long
    Public gConnectionString As String
    Public gDBName As String
    Public gComputer As String
    Public SQLChanged As Boolean
    Public gRetrieveAppAddNew As Boolean
    Public gPermission As Boolean
    Public gShowTab As Short
    Public gSearch As Boolean
    Public gGroupID As Integer
    Public gDrillDown As Boolean
    Public gVersion As String
    Public gGuarantorSearch As Boolean
    Public gAutoSearch As Boolean
    Public gLoginID As Integer
    Public gProviderID As Integer
    Public gAppntDate As Date
    Public gRetrieveDate As Date
    Public gAutoSearchFinished As Boolean
    Public gTreatmentID As Integer
    Public gGuarantorID As Integer
    Public gAppntNumber As Integer
    Public gAppntDoctorNumber As Integer
    Public gItemId As Integer
    Public gRetrieveReasVisitAppNo As Integer
    Public gRetrieveApptNumber As Integer
    Public gTimeId As Integer
    Public gFound As Boolean
    Public gAddDelete As Boolean
    Public gAppointmentResened As Boolean
    Public gLocal As String
    Public gRecall As Boolean
    Public gRetrieveDate2 As Date
    Public gStartDate As DateTime
    Public gReportSelect As Boolean
    Public gReschedule As Boolean
    Public QUERY As String
    Public gDatabase As String
    Public gEndDate As DateTime
    Public gRetrieveAppDate As DateTime
    Public gRecallTreatNo As String
    Public gRetrieveDoctor As String
    Public gVerified As Boolean
    '---------------------------------------------------------------------------------------------
    Public gCenterName As String = ""
    ''' <summary>
    ''' Key passed to clsSecurity.DecryptString for the Host, Database and UserName values read from
    ''' server.xml.
    ''' </summary>
    Public gEncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"
    Public gICD9 As Boolean = False
    Public gICD10 As Boolean = False
    Public gPriorAuth As Boolean = False
    Public gNPI As Boolean = False
    Public gProviderSpec As Boolean = False
    Public gMol As Boolean = False
    Public gCOB As Boolean = False
    Public gTaxId As Integer = 0
    Public gModifier As Boolean = False
    Public gInsuranceType As Integer = 0
    Public gPrimCare As Boolean = False
    Public gClaimType As Boolean = False
    Public gUserSpec As String = ""
    Public gDentist As Boolean = False
    ''' <summary>
    ''' Set as a side effect of GetConnectionString and GetMasterConnectionString to the decrypted
    ''' Host value.
    ''' </summary>
    Public gSQLServer As String = ""

    ''' <summary>
    ''' Builds a dash-separated patient number from the year, the value returned by
    ''' GetLastPatientNumber and an optional prefix. With LastNumber 157 and TempNumber "smithx",
    ''' style 3 gives "SMIT-YY-157", where YY is the year's last two digits.
    ''' </summary>
    Public Function GetNewPatientNumber(Optional ByVal TempNumber As String = "") As String
        '----------------------------------------------------------------------------------------------------------------
        'VB PROCESSING FOR PATIENT
        '----------------------------------------------------------------------------------------------------------------
        Dim Ret As String = ""
        Dim LastNumber As Integer, po As clsProgramOptions
        Dim CurrYear As String
        Try
            ' Used as returned, so it is the current maximum in tblPatients, or 0 if that lookup
            ' failed.
            LastNumber = GetLastPatientNumber()
            ' Year returns an Integer, converted implicitly to its four-digit string so Substring
            ' can take the last two digits below.
            CurrYear = Year(Today())
            Ret = ""
            ' Only the first four characters of the prefix are kept; shorter prefixes pass through
            ' whole, and an empty prefix leaves case 3 starting with a dash.
            If Len(TempNumber) > 4 Then
                TempNumber = TempNumber.Substring(0, 4)
            End If
            TempNumber = UCase(TempNumber)

            po = New clsProgramOptions
            ' Loads the options before PatientNumberStyle is read; any style other than 1, 2 or 3
            ' matches no case and the result stays "".
            po.GetProgramOptions()
            Select Case po.PatientNumberStyle
                Case 1
                    'yynnnn
                    CurrYear = CurrYear.Substring(2, 2)
                    ' Two-digit year first, e.g. "YY-157".
                    Ret = CurrYear & "-" & LastNumber
                Case 2
                    'nnnnyy
                    Ret = CurrYear & "-" & LastNumber
                Case 3
                    'PPyynnnn
                    CurrYear = CurrYear.Substring(2, 2)
                    Ret = TempNumber & "-" & CurrYear & "-" & LastNumber
            End Select

        Catch ex As Exception
            'Log exception. 
            CreateErrorEMailMessage("GetNewPatientNumber", ex.StackTrace, ex.Message, True, "")
        End Try
        ' Ret is only assigned at the end of a case, so after any exception the caller gets "".
        Return Ret
    End Function

    ''' <summary>
    ''' Returns the highest PatientNumber. ExecuteScalar's Object is converted implicitly to
    ''' Integer, so an empty table's DBNull fails that conversion and lands in the catch, returning
    ''' 0.
    ''' </summary>
    Public Function GetLastPatientNumber() As Integer
        Dim Ret As Integer, SQLStr As String = "SELECT Max(PatientNumber) FROM tblPatients"
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim DBCommand As New SqlCommand(SQLStr, gConnection)
            Ret = DBCommand.ExecuteScalar
            DBCommand = Nothing
            ' Closed unconditionally, even if the caller had the connection open before the call.
            gConnection.Close()

        Catch ex As Exception
            ' Closed before logging; CreateErrorEMailMessage reopens the connection itself when it
            ' finds it closed.
            gConnection.Close()
            CreateErrorEMailMessage("GetLastPatientNumber", ex.StackTrace, ex.Message, True, "")
        End Try
        Return Ret

    End Function

    ''' <summary>
    ''' Same pattern as GetLastPatientNumber, applied to tblTreatment; returns 0 after a logged
    ''' failure.
    ''' </summary>
    Public Function GetLastTreatmentNumber() As Integer
        Dim rtnval As Integer, SQLStr As String = "Select Max(TreatmentNumber) From tblTreatment"
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim DBCommand As New SqlCommand(SQLStr, gConnection)
            rtnval = DBCommand.ExecuteScalar
            DBCommand = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage("GetLastTreatmentNumber", ex.StackTrace, ex.Message, True, "")
        End Try
        Return rtnval

    End Function

    ''' <summary>
    ''' Same pattern applied to tblOrtho; returns 0 after a logged failure.
    ''' </summary>
    Public Function GetLastOrthoNumber() As Integer
        Dim Ret As Integer, SQLStr As String = "SELECT Max(OrthoNumber) FROM tblOrtho"
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim DBCommand As New SqlCommand(SQLStr, gConnection)
            Ret = DBCommand.ExecuteScalar
            DBCommand = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage("GetLastOrthoNumber", ex.StackTrace, ex.Message, True, "")
        End Try
        Return Ret

    End Function

    ''' <summary>
    ''' Reads server.xml from the process's current directory and builds a SQL login connection
    ''' string. Returns "" if the file, an element or the decryption fails.
    ''' </summary>
    Public Function GetConnectionString() As String
        Dim xmlstr As String = ""
        Dim fs As FileStream ' this class provides a Stream for a File
        ' Never assigned, so it stays 0 and each lookup reads the first matching element.
        Dim i As Integer
        Try
            ' Create an instance of security class
            Dim os As New clsSecurity
            ' Create an instance to XmlDataDocument
            Dim xmldoc As New XmlDataDocument
            Dim UserName As String, DBName As String
            Dim Host As String
            Dim xmlnode As XmlNodeList
            Dim strFileName As String
            DBName = ""
            UserName = ""
            Host = ""
            strFileName = "server.xml"
            ' Create a FileStream object for the server settings file
            fs = New FileStream(strFileName, FileMode.Open, FileAccess.Read)
            'Load the XmlDocument with the contents of server.xml
            xmldoc.Load(fs)
            xmlnode = xmldoc.GetElementsByTagName("Host")
            ' Takes the trimmed text of the element's first child node; a missing element or child
            ' throws and ends in the catch.
            Host = clsSecurity.DecryptString(xmlnode(i).ChildNodes.Item(0).InnerText.Trim, gEncryptionKey)
            gSQLServer = Host
            xmlnode = xmldoc.GetElementsByTagName("Database")
            DBName = clsSecurity.DecryptString(xmlnode(i).ChildNodes.Item(0).InnerText.Trim, gEncryptionKey)
            xmlnode = xmldoc.GetElementsByTagName("UserName")
            UserName = clsSecurity.DecryptString(xmlnode(i).ChildNodes.Item(0).InnerText.Trim, gEncryptionKey)
            fs.Close()

            ' Only the decrypted Host, Database and UserName values go into this string.
            xmlstr = "Persist Security Info=False;Integrated Security=false;Data Source=" & Host & ";Initial Catalog=" & DBName & ";user ID=" & UserName

        Catch exp As Exception
            ' fs is still Nothing when opening the file itself failed, hence the check before
            ' closing.
            If fs IsNot Nothing Then fs.Close()
            CreateErrorEMailMessage("GetConnectionString", exp.StackTrace, exp.Message, True, "")
        End Try
        Return xmlstr

    End Function

    ''' <summary>
    ''' Reads server.xml exactly as GetConnectionString does, including setting gSQLServer. The
    ''' string it builds uses only the Host value, targets the master catalog and carries fixed
    ''' login values.
    ''' </summary>
    Public Function GetMasterConnectionString() As String
        Dim xmlstr As String = ""
        Dim fs As FileStream ' this class provides a Stream for a File
        Dim i As Integer
        Try
            ' Create an instance of security class
            Dim os As New clsSecurity
            Dim UserName As String, DBName As String
            Dim Host As String
            ' Create an instance to XmlDataDocument
            Dim xmldoc As New XmlDataDocument
            Dim strFileName As String
            DBName = ""
            UserName = ""
            Host = ""
            strFileName = "server.xml"
            ' Create a FileStream object for the server settings file
            fs = New FileStream(strFileName, FileMode.Open, FileAccess.Read)
            'Load the XmlDocument with the contents of server.xml
            xmldoc.Load(fs)
            Dim xmlnode As XmlNodeList = xmldoc.GetElementsByTagName("Host")
            Host = clsSecurity.DecryptString(xmlnode(i).ChildNodes.Item(0).InnerText.Trim, gEncryptionKey)
            gSQLServer = Host
            xmlnode = xmldoc.GetElementsByTagName("Database")
            DBName = clsSecurity.DecryptString(xmlnode(i).ChildNodes.Item(0).InnerText.Trim, gEncryptionKey)
            xmlnode = xmldoc.GetElementsByTagName("UserName")
            UserName = clsSecurity.DecryptString(xmlnode(i).ChildNodes.Item(0).InnerText.Trim, gEncryptionKey)
            fs.Close()

            xmlstr = "Persist Security Info=False;Integrated Security=false;Data Source=" & Host & ";Initial Catalog=master;User ID=DB_USER_PLACEHOLDER;Password=DB_PASSWORD_PLACEHOLDER"

        Catch exp As Exception
            If fs IsNot Nothing Then fs.Close()
            CreateErrorEMailMessage("GetMasterConnectionString", exp.StackTrace, exp.Message, True, "")
        End Try
        Return xmlstr

    End Function

    ''' <summary>
    ''' Overload taking a form: the ErrorMethod column receives the form's field dump from
    ''' GetFormFieldValues instead of a method name. On Error Resume Next skips any failing
    ''' statement, so neither the insert nor the message ever raises to the caller.
    ''' </summary>
    Public Sub CreateErrorEMailMessage(ByRef frm As Form, ByVal ErrorStackTrace As String, ByVal ErrorMessage As String, ByVal boolDefaultMessage As Boolean, ByVal sMessage As String)
        On Error Resume Next
        Dim cmd As SqlCommand
        Dim MyComputer As String, FormValues As String, InsertSQL As String, ProductVersion As String
        Dim UserName As String = gUserName
        MyComputer = Environment.MachineName()
        ProductVersion = Application.ProductVersion
        ' Passing frm.Name makes GetFormFieldValues read the default frmMain instance when this is
        ' the main form.
        FormValues = GetFormFieldValues(frm, frm.Name, "")
        ' Parameterised insert, so message and stack-trace text containing quotes is stored
        ' unchanged.
        InsertSQL = "INSERT INTO tblError64 (ErrorMessage, ErrorStackTrace, ErrorMethod, ErrorUser, ErrorComputer, VersionNumber) VALUES(@ErrorMessage, @ErrorStackTrace, @ErrorMethod, @ErrorUser, @ErrorComputer, @VersionNumber)"
        cmd = New SqlCommand(InsertSQL, gConnection)
        cmd.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
        cmd.Parameters.AddWithValue("@ErrorStackTrace", ErrorStackTrace)
        cmd.Parameters.AddWithValue("@ErrorMethod", FormValues)
        cmd.Parameters.AddWithValue("@ErrorUser", UserName)
        cmd.Parameters.AddWithValue("@ErrorComputer", MyComputer)
        cmd.Parameters.AddWithValue("@VersionNumber", ProductVersion)

        If gConnection.State = ConnectionState.Closed Then
            ' Opens through cmd.Connection, which is gConnection itself.
            cmd.Connection.Open()
        End If
        cmd.ExecuteNonQuery()
        gConnection.Close()

        ' True shows a standard text embedding ErrorMessage; False shows sMessage as given.
        If boolDefaultMessage Then
            CF.MailExceptionMesssage("The following error occurred: " & ErrorMessage & vbNewLine & vbNewLine & "The details have been logged to the error table.", "Platinum Error")
        Else
            CF.MailExceptionMesssage(sMessage, "Platinum Error")
        End If
    End Sub

    ''' <summary>
    ''' Overload taking a method name, which goes into the ErrorMethod column; otherwise it logs and
    ''' reports the error exactly as the form overload does.
    ''' </summary>
    Public Sub CreateErrorEMailMessage(ByVal MethodName As String, ByVal ErrorStackTrace As String, ByVal ErrorMessage As String, ByVal boolDefaultMessage As Boolean, ByVal sMessage As String)
        On Error Resume Next
        Dim cmd As SqlCommand
        Dim MyComputer As String, ErrorMethod As String, InsertSQL As String, ProductVersion As String
        Dim UserName As String = gUserName
        MyComputer = Environment.MachineName()
        ProductVersion = Application.ProductVersion
        ErrorMethod = MethodName
        InsertSQL = "INSERT INTO tblError64 (ErrorMessage, ErrorStackTrace, ErrorMethod, ErrorUser, ErrorComputer, VersionNumber) VALUES(@ErrorMessage, @ErrorStackTrace, @ErrorMethod, @ErrorUser, @ErrorComputer, @VersionNumber)"
        cmd = New SqlCommand(InsertSQL, gConnection)
        cmd.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
        cmd.Parameters.AddWithValue("@ErrorStackTrace", ErrorStackTrace)
        cmd.Parameters.AddWithValue("@ErrorMethod", ErrorMethod)
        cmd.Parameters.AddWithValue("@ErrorUser", UserName)
        cmd.Parameters.AddWithValue("@ErrorComputer", MyComputer)
        cmd.Parameters.AddWithValue("@VersionNumber", ProductVersion)

        If gConnection.State = ConnectionState.Closed Then
            cmd.Connection.Open()
        End If
        cmd.ExecuteNonQuery()
        gConnection.Close()

        If boolDefaultMessage Then
            CF.MailExceptionMesssage("The following error occurred: " & ErrorMessage & vbNewLine & vbNewLine & "The details have been logged to the error table.", "Platinum Error")
        Else
            CF.MailExceptionMesssage(sMessage, "Platinum Error")
        End If
    End Sub

    ''' <summary>
    ''' Records the error the same way as the form overload of CreateErrorEMailMessage but shows
    ''' nothing; boolDefaultMessage and sMessage are accepted and not read.
    ''' </summary>
    Public Sub LogFormError(ByRef frm As Form, ByVal ErrorStackTrace As String, ByVal ErrorMessage As String, ByVal boolDefaultMessage As Boolean, ByVal sMessage As String)
        On Error Resume Next
        Dim cmd As SqlCommand
        Dim MyComputer As String, FormValues As String, InsertSQL As String, ProductVersion As String
        Dim UserName As String = gUserName
        MyComputer = Environment.MachineName()
        ProductVersion = Application.ProductVersion
        FormValues = GetFormFieldValues(frm, frm.Name, "")
        InsertSQL = "INSERT INTO tblError64 (ErrorMessage, ErrorStackTrace, ErrorMethod, ErrorUser, ErrorComputer, VersionNumber) VALUES(@ErrorMessage, @ErrorStackTrace, @ErrorMethod, @ErrorUser, @ErrorComputer, @VersionNumber)"
        cmd = New SqlCommand(InsertSQL, gConnection)
        cmd.Parameters.AddWithValue("@ErrorMessage", ErrorMessage)
        cmd.Parameters.AddWithValue("@ErrorStackTrace", ErrorStackTrace)
        cmd.Parameters.AddWithValue("@ErrorMethod", FormValues)
        cmd.Parameters.AddWithValue("@ErrorUser", UserName)
        cmd.Parameters.AddWithValue("@ErrorComputer", MyComputer)
        cmd.Parameters.AddWithValue("@VersionNumber", ProductVersion)

        If gConnection.State = ConnectionState.Closed Then
            cmd.Connection.Open()
        End If
        cmd.ExecuteNonQuery()
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Appends one "Name: Text" line per matching control to FieldValues. Only the form's top-level
    ''' Controls collection is walked, so controls inside panels or group boxes are not listed.
    ''' </summary>
    Public Function GetFormFieldValues(ByRef frm As Form, ByVal FormName As String, ByVal FieldValues As String) As String
        On Error GoTo ErrorHandler
        Dim ctl As Control
        ' For "frmMain" the default My.Forms instance is read instead of frm, and only TextBox and
        ' ComboBox controls are included there.
        If FormName = "frmMain" Then
            For Each ctl In My.Forms.frmMain.Controls
                If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                    FieldValues = FieldValues & ctl.Name & ": " & ctl.Text & vbNewLine
                End If
            Next
        Else
            For Each ctl In frm.Controls
                If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                    FieldValues = FieldValues & ctl.Name & ": " & ctl.Text & vbNewLine
                ElseIf TypeOf ctl Is MaskedTextBox Then
                    FieldValues = FieldValues & ctl.Name & ": " & ctl.Text & vbNewLine
                End If
            Next
        End If
        ' Returns before the handler label, so a successful run never reaches the fallback text.
        Return FieldValues
ErrorHandler:
        ' Any error while reading controls replaces the whole result, including the text passed
        ' in.
        Return "Unable to read the form's field values"
    End Function

    ''' <summary>
    ''' Text typed by the user for a caption: control characters and single quotes are dropped and
    ''' the rest is trimmed, so "  Next 'Visit'" + vbTab becomes "Next Visit".
    ''' </summary>
    Public Function CleanInput(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder
        ' Concatenating with "" turns Nothing into an empty string, so Nothing yields "".
        For Each c As Char In "" & value
            If Not Char.IsControl(c) AndAlso c <> "'"c Then sb.Append(c)
        Next
        ' Trim strips only spaces, which is why tabs and other control characters are dropped in
        ' the loop first.
        Return Trim(sb.ToString())
    End Function

End Module
End Namespace
