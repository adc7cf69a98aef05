Imports Platinum
Imports System.IO

Namespace Global.A
Partial Module c1a5f6184e573d28d1024ab8c9e47e98c

    ''' <summary>
    ''' The database routines below all use this one shared connection, gConnection; each opens it
    ''' only when it is closed and closes it after its statement runs, so a caller that had it open
    ''' finds it closed afterwards.
    ''' </summary>
    Public ReadOnly Property sESCon As SqlClient.SqlConnection
        Get
            Return gConnection
        End Get
    End Property
    ''' <summary>
    ''' The licence mode: aOk places it in a statement, and aCheckLicense compares it with a
    ''' numbered string to choose between checking this machine's name and sending the value itself
    ''' as the host name.
    ''' </summary>
    Public sLicMod As String
    ''' <summary>
    ''' The user limit that aCheckExistingUserLicense and aCheckNewUserLicense compare their totals
    ''' against; a total above it refuses the login.
    ''' </summary>
    Public giMaxUsers As Integer
    ''' <summary>
    ''' The key handed to clsSecurity both when the licence date is stored and when it is read back.
    ''' </summary>
    Public gstrEncryptionKey As String

#Region "License User Router"

    'method that writes the current license mode into the database
    Public Sub aOk()
        ' Places sLicMod between two numbered strings and runs the result as one statement; any
        ' failure closes the connection and is mailed through CreateErrorEMailMessage, so the
        ' caller gets no sign of it.
        Try
            'SQL Query string
            Dim strSQL As String = StringTable.GetString(297663) & sLicMod & StringTable.GetString(68543)

            Dim mySQLcmd As New SqlClient.SqlCommand(strSQL, sESCon)

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                mySQLcmd.Connection.Open()
            End If

            'insert the record
            mySQLcmd.ExecuteNonQuery()

            'close the Connection
            sESCon.Close()

        Catch ex As Exception
            'close the Connection
            sESCon.Close()
            CreateErrorEMailMessage(StringTable.GetString(297754), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    'method that checks in the current user into the users list
    Public Sub aCheckInUser()
        Try
            'SQL Query string to insert a user
            Dim strSQL As String = "INSERT INTO tblLicense (HostName)" & _
            " VALUES ('" & System.Environment.MachineName() & StringTable.GetString(68543)

            ' The host name is the name of the machine running the program, written into the
            ' statement text and followed by numbered string 68543, as in aOk.
            Dim mySQLcmd As New SqlClient.SqlCommand(strSQL, sESCon)

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                mySQLcmd.Connection.Open()
            End If

            'insert the record
            Dim rowCount As Integer
            ' A failed insert goes to the Catch and is mailed; nothing is returned to the caller.
            rowCount = mySQLcmd.ExecuteNonQuery()

            'close the Connection
            sESCon.Close()
        Catch ex As Exception
            'close the Connection
            sESCon.Close()
            CreateErrorEMailMessage(StringTable.GetString(297888), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    'method that ends the program when there is no license available
    Public Sub aCheckOutUser()

        Dim strError As String = StringTable.GetString(297931)

        'if no license the display error message
        'and exit. 
        If Not aCheckLicense() Then
            ' When aCheckLicense fails, the box is shown and End then stops the whole program at
            ' once, so no further code of the caller runs; when the check passes, nothing happens.
            MsgBox(strError, MsgBoxStyle.Critical, StringTable.GetString(42636))
            End
        End If

    End Sub

    ''' <summary>
    ''' When sLicMod equals numbered string 112051, this machine's name is checked with aNetLic;
    ''' otherwise sLicMod itself is sent as the host name to aClientServerLic. Either way, True
    ''' means the stored procedure counted at least one row.
    ''' </summary>
    Public Function aCheckLicense() As Boolean

        Dim strHostName As String = ""
        If sLicMod = StringTable.GetString(112051) Then
            strHostName = System.Environment.MachineName()
            Return aNetLic(strHostName)
        Else
            strHostName = sLicMod
            Return aClientServerLic(strHostName)
        End If

    End Function

    'method that checks if there is an available license to use the software
    Public Function aClientServerLic(ByVal strHostName As String) As Boolean
        ' Runs stored procedure 298149 with the host name as its one parameter and treats its
        ' scalar as a count: above 0 gives True, and 0 or below gives False.
        Dim strSQL As String = StringTable.GetString(298149)
        Dim iRowCount As Integer = 0
        Try

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                sESCon.Open()
            End If

            Dim mySQLcmd As New SqlClient.SqlCommand(strSQL, sESCon)
            mySQLcmd.CommandType = CommandType.StoredProcedure

            'pass in parameters
            mySQLcmd.Parameters.AddWithValue(StringTable.GetString(298186), strHostName)

            ' ExecuteScalar returns Nothing when the procedure yields no rows, which converts to 0
            ' and so gives False; a database null cannot convert and lands in the Catch, which
            ' also returns False.
            iRowCount = mySQLcmd.ExecuteScalar

            mySQLcmd = Nothing
            sESCon.Close()

            If iRowCount > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            'close the Connection
            aClientServerLic = False
            ' The error path sets the function's result to False before closing the connection and
            ' mailing the error.
            sESCon.Close()
            CreateErrorEMailMessage(StringTable.GetString(298205), ex.StackTrace, ex.Message, True, "")
        End Try

    End Function

    ''' <summary>
    ''' Works the same way as aClientServerLic, with its own procedure and parameter names;
    ''' aCheckLicense sends it the machine name.
    ''' </summary>
    Public Function aNetLic(ByVal strHostName As String) As Boolean

        Dim strSQL As String = StringTable.GetString(298260)
        Dim iRowCount As Integer = 0
        Try

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                sESCon.Open()
            End If

            Dim mySQLcmd As New SqlClient.SqlCommand(strSQL, sESCon)
            mySQLcmd.CommandType = CommandType.StoredProcedure

            'pass in parameters
            Dim sParam As SqlClient.SqlParameter
            sParam = mySQLcmd.Parameters.AddWithValue(StringTable.GetString(298293), strHostName)

            iRowCount = mySQLcmd.ExecuteScalar

            mySQLcmd = Nothing
            sESCon.Close()

            ' For example, a count of 1 or 3 allows use and 0 refuses it.
            If iRowCount > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            'close the Connection
            aNetLic = False
            sESCon.Close()
            CreateErrorEMailMessage(StringTable.GetString(298308), ex.StackTrace, ex.Message, True, "")
        End Try

    End Function

    'method that checks the number of logged in users against the licenses
    Public Function aCheckUserLicense() As Boolean
        ' The login form chooses among three cases. A user name equal to numbered string 60093
        ' goes to the new-user check. Any other name with chkCheckLicense cleared is accepted
        ' without a query, and any other name with it checked goes to the existing-user check. The
        ' cases cover every combination, so blnResult is always set.
        Dim blnResult As Boolean

        If My.Forms.frmLogin.cboUserName.Text = StringTable.GetString(60093) Then
            blnResult = aCheckNewUserLicense()
        ElseIf Not (My.Forms.frmLogin.cboUserName.Text = StringTable.GetString(60093)) And Not My.Forms.frmLogin.chkCheckLicense.Checked Then
            blnResult = True
        ElseIf Not (My.Forms.frmLogin.cboUserName.Text = StringTable.GetString(60093)) And My.Forms.frmLogin.chkCheckLicense.Checked Then
            blnResult = aCheckExistingUserLicense()
        End If

        Return blnResult
    End Function

    'method that checks the licenses for a user that may already be logged in
    Public Function aCheckExistingUserLicense() As Boolean
        ' Reads the user count with query 295870, adds one unless aIsUserLoggedIn finds this user
        ' already in, and refuses when the total exceeds giMaxUsers.
        Dim blnResult As Boolean
        Dim iUsers, iTotal As Integer
        Dim strSQL As String = StringTable.GetString(295870)
        Dim mySQLcmd As SqlClient.SqlCommand
        Dim strMessage As String
        Try

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                sESCon.Open()
            End If

            mySQLcmd = New SqlClient.SqlCommand(strSQL, sESCon)
            mySQLcmd.CommandType = CommandType.Text

            iUsers = mySQLcmd.ExecuteScalar()

            mySQLcmd = Nothing
            sESCon.Close()

            'a user that is already logged in does not take another license
            If aIsUserLoggedIn() Then
                iTotal = iUsers
            Else
                iTotal = iUsers + 1
            End If

            ' With giMaxUsers 5 and 5 users counted, a user already logged in gives a total of 5
            ' and is let in, while a user not yet in gives 6 and is refused.
            If iTotal > giMaxUsers Then
                blnResult = False
                ' The message puts the limit between numbered strings 295997 and 296102; the
                ' new-user check uses 298640 for the closing part instead.
                strMessage = StringTable.GetString(295997) & giMaxUsers & StringTable.GetString(296102)
                MsgBox(strMessage, MsgBoxStyle.Information, StringTable.GetString(296270))
            Else
                blnResult = True
            End If

        Catch ex As Exception
            'close the Connection
            blnResult = True
            ' An error here sets the result True before the connection is closed and the error is
            ' mailed, so the login goes ahead.
            sESCon.Close()
            CreateErrorEMailMessage(StringTable.GetString(298355), ex.StackTrace, ex.Message, True, "")
        End Try

        Return blnResult
    End Function

    'method that checks if the selected user is already logged in
    Public Function aIsUserLoggedIn() As Boolean
        Dim iRowCount As Integer
        Dim blnResult As Boolean
        ' The user ID comes from the Combo_Item selected in frmLogin's user list; this line is
        ' outside the Try, so with no selected item its exception reaches the caller.
        Dim lngUserID As Long = CLng(CType(My.Forms.frmLogin.cboUserName.SelectedItem, Combo_Item).Item_Value)
        Dim strSQL As String = StringTable.GetString(298416) & lngUserID & StringTable.GetString(298550)
        Dim mySQLcmd As SqlClient.SqlCommand
        Try

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then sESCon.Open()

            mySQLcmd = New SqlClient.SqlCommand(strSQL, sESCon)
            mySQLcmd.CommandType = CommandType.Text

            iRowCount = mySQLcmd.ExecuteScalar()

            mySQLcmd = Nothing
            sESCon.Close()

            ' Only a count of exactly 1 means logged in; 0, or 2 and more, give False.
            If iRowCount = 1 Then
                blnResult = True
            Else
                blnResult = False
            End If

        Catch ex As Exception
            'close the Connection
            blnResult = False
            sESCon.Close()
            CreateErrorEMailMessage(StringTable.GetString(298581), ex.StackTrace, ex.Message, True, "")
        End Try

        Return blnResult
    End Function

    'method that checks the licenses for a new user
    Public Function aCheckNewUserLicense() As Boolean
        ' Like aCheckExistingUserLicense, but it always counts one more user: with giMaxUsers 5
        ' and 5 counted, the total of 6 is refused; with 4 counted, the total of 5 is allowed.
        Dim blnResult As Boolean
        Dim iUsers, iTotal As Integer
        Dim strSQL As String = StringTable.GetString(295870)
        Dim mySQLcmd As SqlClient.SqlCommand
        Dim strMessage As String
        Try

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                sESCon.Open()
            End If

            mySQLcmd = New SqlClient.SqlCommand(strSQL, sESCon)
            mySQLcmd.CommandType = CommandType.Text

            iUsers = mySQLcmd.ExecuteScalar()

            mySQLcmd = Nothing
            sESCon.Close()

            iTotal = iUsers + 1

            If iTotal > giMaxUsers Then
                blnResult = False
                strMessage = StringTable.GetString(295997) & giMaxUsers & StringTable.GetString(298640)
                MsgBox(strMessage, MsgBoxStyle.Information, StringTable.GetString(296270))
            Else
                blnResult = True
            End If

        Catch ex As Exception
            'close the Connection
            blnResult = True
            ' An error leaves the result True here too, so it does not block the login.
            sESCon.Close()
            CreateErrorEMailMessage(StringTable.GetString(298808), ex.StackTrace, ex.Message, True, "")
        End Try

        Return blnResult
    End Function

#End Region

#Region "Date Routines"

    'method that checks if a license date is stored in the database
    Public Function aHasLicenseDate() As Boolean
        ' True when query 298875 returns a value that is not empty; aGetLicenseDate reads the same
        ' query.
        Dim blnResult As Boolean
        Dim strSQL As String
        Dim strValue As String = ""
        strSQL = StringTable.GetString(298875)
        Dim mySQLcmd As SqlClient.SqlCommand
        Try

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                sESCon.Open()
            End If

            mySQLcmd = New SqlClient.SqlCommand(strSQL, sESCon)
            mySQLcmd.CommandType = CommandType.Text

            ' Prefixing "" turns Nothing or a database null into an empty string, so no row and a
            ' null value both count as no date.
            strValue = "" & mySQLcmd.ExecuteScalar()

            mySQLcmd = Nothing
            sESCon.Close()

            If strValue = "" Then
                blnResult = False
            Else
                blnResult = True
            End If

        Catch ex As Exception
            'close the Connection
            sESCon.Close()
            ' On error, blnResult keeps its default of False, so a failed read reports that no
            ' date is stored.
            CreateErrorEMailMessage(StringTable.GetString(298990), ex.StackTrace, ex.Message, True, "")
        End Try

        Return blnResult
    End Function

    'method that saves today's date encrypted in the database
    Public Sub aSaveLicenseDate()
        Try
            Dim mySQLcmd As SqlClient.SqlCommand
            Dim strSQL As String
            ' CStr turns today's date into text in the current culture before it is encrypted with
            ' gstrEncryptionKey; CDate in aGetLicenseDateWarning later parses that text in the
            ' same culture.
            Dim strDate As String = Platinum.clsSecurity.EncryptString(CStr(Today), gstrEncryptionKey)
            strSQL = StringTable.GetString(299053)
            mySQLcmd = New SqlClient.SqlCommand(strSQL, sESCon)

            'pass in parameters
            Dim sParam As SqlClient.SqlParameter
            ' The encrypted text goes in as a parameter named by numbered string 299185 of
            ' statement 299053.
            sParam = mySQLcmd.Parameters.AddWithValue(StringTable.GetString(299185), strDate)

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then mySQLcmd.Connection.Open()

            Dim rowCount As Integer
            rowCount = mySQLcmd.ExecuteNonQuery()

            'close the Connection
            sESCon.Close()

        Catch ex As Exception
            ' Errors here are shown in a box rather than mailed.
            MsgBox(ex.Message)
        End Try
    End Sub

    'method that reads and decrypts the license date from the database
    Public Function aGetLicenseDate() As String
        Dim strReturn As String = ""
        Dim strEncrypted As String
        Dim strDecrypted As String = ""
        strEncrypted = ""
        Dim mySQLcmd As SqlClient.SqlCommand
        Dim strSQL As String
        Try
            strSQL = StringTable.GetString(298875)
            mySQLcmd = New SqlClient.SqlCommand(strSQL, sESCon)

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                mySQLcmd.Connection.Open()
            End If

            strEncrypted = "" & mySQLcmd.ExecuteScalar()

            'close the Connection
            sESCon.Close()

            ' If decryption throws, strReturn keeps its empty starting value and the Catch only
            ' shows the message.
            strDecrypted = Platinum.clsSecurity.DecryptString(strEncrypted, gstrEncryptionKey)
            strReturn = "" & strDecrypted

            'no date stored yet, so store today's date
            If strDecrypted = "" Then
                ' With nothing stored, today's date is written and returned, so a first run starts
                ' the licence period today.
                aInsertLicenseDate()
                strReturn = CStr(Today)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return strReturn
    End Function

    'method that inserts today's date encrypted into the database
    Public Sub aInsertLicenseDate()
        ' The encryption runs before the Try, so a failure there goes to the caller instead of to
        ' the message box.
        Dim strDate As String = Platinum.clsSecurity.EncryptString(CStr(Today), gstrEncryptionKey)
        Try
            Dim mySQLcmd As SqlClient.SqlCommand
            ' The encrypted date is written into the statement text between numbered strings
            ' 299224 and 68543.
            Dim strSQL As String = StringTable.GetString(299224) & strDate & StringTable.GetString(68543)
            mySQLcmd = New SqlClient.SqlCommand(strSQL, sESCon)
            mySQLcmd.CommandType = CommandType.Text

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then mySQLcmd.Connection.Open()

            mySQLcmd.ExecuteScalar()

            'close the Connection
            sESCon.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    'method that returns a warning when the license date is getting old
    Public Function aGetLicenseDateWarning() As String
        Dim dtMinDate, dtWarnDate, dtLicenseDate As Date
        Dim strMessage As String = ""

        ' Dates older than 90 days give message 309, dates older than 60 days give 175636, and
        ' newer ones give an empty string; a date 75 days back, for example, gets 175636, and one
        ' 95 days back gets 309.
        dtLicenseDate = CDate(aGetLicenseDate())
        dtMinDate = DateAdd(DateInterval.Day, -90, Today)
        dtWarnDate = DateAdd(DateInterval.Day, -60, Today)

        ' Both tests are strict: a date exactly 90 days back is not before dtMinDate and gets the
        ' 60-day message, and one exactly 60 days back gets none.
        If dtLicenseDate < dtMinDate Then
            strMessage = StringTable.GetString(309)
        ElseIf dtLicenseDate < dtWarnDate Then
            strMessage = StringTable.GetString(175636)
        End If

        Return strMessage
    End Function

#End Region

    'method that deletes files older than ten days
    Public Sub aDeleteOldFiles()
        Dim strFound As String
        Dim dtLimit, dtWrite As Date
        Dim strFiles() As String
        Dim strFile As String
        ' Any error outside the per-file Try ends the routine without a message.
        Try
            ' Nothing is done unless Dir finds a normal file for pattern 299319; the folder listed
            ' next is named by a different numbered string, 237052.
            strFound = Dir(StringTable.GetString(299319), FileAttribute.Normal)
            If strFound = "" Then
                Exit Sub
            End If

            ' The limit is midnight ten days before today: with today the 20th, a file last
            ' written on the 9th is deleted and one written on the 10th at 08:00 is kept.
            dtLimit = DateAdd(DateInterval.Day, -10, Today)
            strFiles = Directory.GetFiles(StringTable.GetString(237052))

            For Each strFile In strFiles
                dtWrite = File.GetLastWriteTime(strFile)
                If dtWrite < dtLimit Then
                    Try
                        ' A file that cannot be deleted is written to the debug output, and the
                        ' loop goes on to the next one.
                        Kill(strFile)
                    Catch exFile As Exception
                        Diagnostics.Debug.WriteLine(strFile & ": " & exFile.Message)
                    End Try
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub

#Region "Database Information"

    ''' <summary>
    ''' Runs query 299348 and returns its scalar after numbered string 299480; any failure returns
    ''' numbered string 76042 instead, and no error is mailed.
    ''' </summary>
    Public Function aGetServerVersion() As String
        Dim strResult As String = ""
        Dim strSQL As String = StringTable.GetString(299348)
        Try

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                sESCon.Open()
            End If

            Dim mySQLcmd As New SqlClient.SqlCommand(strSQL, sESCon)
            strResult = StringTable.GetString(299480) & mySQLcmd.ExecuteScalar()

            mySQLcmd = Nothing
            sESCon.Close()

        Catch ex As Exception
            'close the Connection
            sESCon.Close()
            strResult = StringTable.GetString(76042)
        End Try

        Return strResult
    End Function

    ''' <summary>
    ''' Works the same way as aGetServerVersion, with query 299521 and prefix 299602; all three
    ''' routines share the failure text 76042.
    ''' </summary>
    Public Function aGetDatabaseName() As String
        Dim strResult As String = ""
        Dim strSQL As String = StringTable.GetString(299521)
        Try

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                sESCon.Open()
            End If

            Dim mySQLcmd As New SqlClient.SqlCommand(strSQL, sESCon)
            strResult = StringTable.GetString(299602) & mySQLcmd.ExecuteScalar()

            mySQLcmd = Nothing
            sESCon.Close()

        Catch ex As Exception
            'close the Connection
            sESCon.Close()
            strResult = StringTable.GetString(76042)
        End Try

        Return strResult
    End Function

    ''' <summary>
    ''' Works the same way again, with query 299637 and prefix 299706.
    ''' </summary>
    Public Function aGetServerName() As String
        Dim strResult As String = ""
        Dim strSQL As String = StringTable.GetString(299637)
        Try

            'Open connection with the database
            If sESCon.State = ConnectionState.Closed Then
                sESCon.Open()
            End If

            Dim mySQLcmd As New SqlClient.SqlCommand(strSQL, sESCon)
            strResult = StringTable.GetString(299706) & mySQLcmd.ExecuteScalar()

            mySQLcmd = Nothing
            sESCon.Close()

        Catch ex As Exception
            'close the Connection
            sESCon.Close()
            strResult = StringTable.GetString(76042)
        End Try

        Return strResult
    End Function

#End Region

End Module
End Namespace
