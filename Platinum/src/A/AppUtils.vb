' Runs single database operations on the one shared connection from MainConnection, with the SQL
' text for each taken from TextStore.GetText. Each method opens the connection only if it is
' closed, runs its command, and closes the connection both after success and in its Catch block.
' Most failures are reported through CreateErrorEMailMessage, and the method then returns its
' default or fallback value. TestDateFrom and TestDateTo are shared state: ReadTestDataById fills
' them and UpdateTestDates writes them back, so the read has to come first. CheckBackupDate relies
' on UpdateBackupDate to refresh the stored date, and ValidateEmailList passes each address to
' IsValidEmail.
Imports Platinum
Namespace Global.A
Partial Module AppUtils

    ''' <summary>
    ''' Every method below uses this one connection object and closes it when done, so a caller that
    ''' opened it beforehand will find it closed afterwards.
    ''' </summary>
    Public ReadOnly Property MainConnection As System.Data.SqlClient.SqlConnection
        Get
            Return gConnection
        End Get
    End Property
    ''' <summary>
    ''' Holds the first column read by ReadTestDataById as text. UpdateTestDates puts it into its
    ''' SQL unchanged, and it keeps its last value until the next read or direct assignment.
    ''' </summary>
    Public TestDateFrom As String
    Public TestDateTo As String

    ''' <summary>
    ''' The result is a stored prefix followed by the query's scalar value. GetBaseVersion and
    ''' GetExtVersion2 follow the same steps with their own query and prefix, and all three share
    ''' one fallback text.
    ''' </summary>
    Public Function GetExtVersion() As String
        Dim LVResult As String = ""
        Dim LVSQL As String = TextStore.GetText(299727)

        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim dCmd As New SqlClient.SqlCommand(LVSQL, MainConnection)
            ' If the query returns no row, ExecuteScalar gives Nothing, which concatenates as
            ' empty text, so the result is the prefix alone.
            LVResult = TextStore.GetText(299800) & dCmd.ExecuteScalar()
            dCmd = Nothing
            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            ' Any failure, including a failure to open the connection, returns the fallback text
            ' and sends no error e-mail.
            LVResult = TextStore.GetText(76042)
        End Try

        Return LVResult

    End Function

    Public Function GetBaseVersion() As String
        Dim LVResult As String = ""
        Dim LVSQL As String = TextStore.GetText(299823)

        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim dCmd As New SqlClient.SqlCommand(LVSQL, MainConnection)
            LVResult = TextStore.GetText(299908) & dCmd.ExecuteScalar()
            dCmd = Nothing
            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            LVResult = TextStore.GetText(76042)
        End Try

        Return LVResult
    End Function

    Public Function GetExtVersion2() As String
        Dim LVResult As String = ""
        Dim LVSQL As String = TextStore.GetText(299937)

        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim dCmd As New SqlClient.SqlCommand(LVSQL, MainConnection)
            LVResult = TextStore.GetText(300022) & dCmd.ExecuteScalar()
            dCmd = Nothing
            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            LVResult = TextStore.GetText(76042)
        End Try

        Return LVResult
    End Function

    ''' <summary>
    ''' Returns True only when a stored date exists, can be read by CDate, and is at least seven
    ''' days old. In that case, and also when the value is empty or unreadable, the stored date is
    ''' reset to today.
    ''' </summary>
    Public Function CheckBackupDate() As Boolean
        Dim LVResult As Boolean = False
        Dim LVSQL As String = TextStore.GetText(300051)

        Dim LVResults As String = ""
        Dim dCmd As SqlClient.SqlCommand

        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            dCmd = New SqlClient.SqlCommand(LVSQL, MainConnection)
            ' Prefixing "" turns a Nothing result (no row) into empty text.
            LVResults = "" & dCmd.ExecuteScalar()
            dCmd = Nothing

            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(300102), ex.StackTrace, ex.Message, True, "")
        End Try

        ' LVResults also stays empty if the query above failed, so a failure, a missing row or an
        ' empty value all lead to writing today's date and returning False.
        If LVResults = "" Then
            UpdateBackupDate()
        Else
            ' A stored value that CDate cannot read is logged and today's date is written over it.
            ' False is returned.
            Try
                Dim LVCheckDate As Date = CDate(LVResults)
                ' Example: a stored date of 1 March plus 7 days gives 8 March. On 8 March or later
                ' the check is True and the date is rewritten. On 7 March it is False and nothing
                ' is written.
                Dim LVBackupDate As Date = DateAdd(DateInterval.Day, 7, LVCheckDate)
                If LVBackupDate <= Today Then
                    UpdateBackupDate()
                    LVResult = True
                End If
            Catch ex As Exception
                CreateErrorEMailMessage(TextStore.GetText(300102), ex.StackTrace, ex.Message, True, "")
                UpdateBackupDate()
            End Try
        End If
        Return LVResult
    End Function

    Public Sub UpdateBackupDate()
        ' Today is placed between two stored fragments through VB's Date-to-String conversion, so
        ' the text follows the current culture's date format.
        Dim LVSQL As String = TextStore.GetText(300155) & Today & TextStore.GetText(68543)

        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim LVCommand As New SqlClient.SqlCommand(LVSQL, MainConnection)
            Dim LVResult As Object = LVCommand.ExecuteScalar()
            LVCommand = Nothing

            MainConnection.Close()

        Catch ex As Exception
            ' Unlike most methods here, a failure in this method is not reported by e-mail.
            MainConnection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only for a non-empty scalar that differs from the stored text 46975. No row, an
    ''' empty value, or a failure before the comparison leaves the default False.
    ''' </summary>
    Public Function IsExtraCustomer() As Boolean
        Dim LVResult As Boolean
        Dim LVCustomerID As String = ""
        Dim LVSQL As String = TextStore.GetText(300212)

        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim dCmd As New SqlClient.SqlCommand(LVSQL, MainConnection)
            LVCustomerID = "" & dCmd.ExecuteScalar()

            If LVCustomerID = "" Or LVCustomerID = TextStore.GetText(46975) Then
                LVResult = False
            Else
                LVResult = True
            End If

            dCmd = Nothing
            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(300303), ex.StackTrace, ex.Message, True, "")
        End Try

        Return LVResult
    End Function

    ''' <summary>
    ''' The limit check is strict: a count of exactly 300000 gives False and 300001 gives True.
    ''' </summary>
    Public Function IsRecordLimitReached() As Boolean
        Dim LVResult As Boolean
        Dim LVResults As Integer
        Dim LVSQL As String = TextStore.GetText(300374)

        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim dCmd As New SqlClient.SqlCommand(LVSQL, MainConnection)
            ' CInt turns a Nothing result into 0, but a DBNull result throws. That exception is
            ' caught, reported, and gives False.
            LVResults = CInt(dCmd.ExecuteScalar())
            If LVResults > 300000 Then
                LVResult = True
            Else
                LVResult = False
            End If

            dCmd = Nothing
            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(300455), ex.StackTrace, ex.Message, True, "")
        End Try

        Return LVResult
    End Function

    ''' <summary>
    ''' Runs four stored statements in a fixed order on one open connection. If any of them throws,
    ''' the remaining ones are skipped, the connection is closed and the error is reported.
    ''' </summary>
    Public Sub LoadSetupValues()

        Dim LVSQL As String = TextStore.GetText(300528)
        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim dCmd As New SqlClient.SqlCommand(LVSQL, MainConnection)
            Dim LVResult As Object = dCmd.ExecuteScalar()
            dCmd = Nothing

            LVSQL = TextStore.GetText(300698)

            dCmd = New SqlClient.SqlCommand(LVSQL, MainConnection)
            dCmd.ExecuteScalar()
            dCmd = Nothing

            LVSQL = TextStore.GetText(301076)

            dCmd = New SqlClient.SqlCommand(LVSQL, MainConnection)
            Dim LVResult_PP As Object = dCmd.ExecuteScalar()
            dCmd = Nothing

            LVSQL = TextStore.GetText(301226)
            dCmd = New SqlClient.SqlCommand(LVSQL, MainConnection)
            Dim LVResult_site As Object = dCmd.ExecuteScalar()
            dCmd = Nothing

            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(300455), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Public Sub ClearLinkedValue(ByVal recordType As String, ByVal recordId As Integer)
        Dim LVSQL As String = ""

        ' recordType chooses one of four statements, and recordId is appended to it. If recordType
        ' matches none of them, LVSQL stays empty, so the command throws when executed and the
        ' error is reported.
        Select Case recordType
            Case TextStore.GetText(8648)
                LVSQL = TextStore.GetText(301540) & recordId
            Case TextStore.GetText(107232)
                LVSQL = TextStore.GetText(301665) & recordId
            Case TextStore.GetText(107241)
                LVSQL = TextStore.GetText(301823) & recordId
            Case TextStore.GetText(211069)
                LVSQL = TextStore.GetText(301989) & recordId
        End Select

        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim dCmd As New SqlClient.SqlCommand(LVSQL, MainConnection)
            dCmd.CommandType = CommandType.Text
            ' The statement receives a single parameter whose value is always DBNull.Value.
            Dim LVParameterCustomerCode As SqlClient.SqlParameter = dCmd.Parameters.AddWithValue(TextStore.GetText(224640), DBNull.Value)
            Dim LVRes As Object = dCmd.ExecuteScalar()

            dCmd = Nothing
            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(302151), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' A missing row gives 0 through CInt(Nothing), and a reported failure also returns 0.
    ''' </summary>
    Public Function GetRaeNewId() As Integer
        Dim LVResult As Integer
        Dim LVSQL As String = TextStore.GetText(302214)

        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim LVCommand As New SqlClient.SqlCommand(LVSQL, MainConnection)
            LVResult = CInt(LVCommand.ExecuteScalar())
            LVCommand = Nothing

            MainConnection.Close()
        Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(302400), ex.StackTrace, ex.Message, True, "")
        End Try
        Return LVResult
    End Function

	''' <summary>
	''' codeMrn is passed as a parameter rather than concatenated. A count above zero gives True,
	''' and a reported failure gives False.
	''' </summary>
	Public Function PatientExistsByMrn(ByVal codeMrn As String) As Boolean
		Try
            Dim dSql As String = TextStore.GetText(302469)
			Dim lvRes As Integer = 0
			Dim sCmd As New SqlClient.SqlCommand(dSql, MainConnection)
			sCmd.CommandType = CommandType.Text
            sCmd.Parameters.AddWithValue(TextStore.GetText(223188), codeMrn)
            If MainConnection.State = ConnectionState.Closed Then
                ' sCmd.Connection is the same object as MainConnection, so this opens the shared
                ' connection.
                sCmd.Connection.Open()
            End If
            lvRes = CInt(sCmd.ExecuteScalar())
            sCmd = Nothing
            MainConnection.Close()

            If lvRes > 0 Then
                Return True
            Else
                Return False
            End If

		Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(302655), ex.StackTrace, ex.Message, True, "")
        End Try

        Return False
	End Function

    ''' <summary>
    ''' Reads only the first row, taking column 0 as the from-date and column 1 as the to-date. If
    ''' there is no row, both fields are cleared. If column 0 is null, both are left unchanged.
    ''' </summary>
    Public Sub ReadTestDataById(ByVal recordId As Integer)
        Dim LVSQL As String = TextStore.GetText(302716) & recordId
        Dim dCmd As SqlClient.SqlCommand

        Try
            dCmd = New SqlClient.SqlCommand(LVSQL, MainConnection)
            dCmd.CommandType = CommandType.Text

            If MainConnection.State = ConnectionState.Closed Then
                dCmd.Connection.Open()
            End If

            Dim ldataReader As SqlClient.SqlDataReader = dCmd.ExecuteReader

            If ldataReader.Read Then
                If Not ldataReader.IsDBNull(0) Then
                    ' Column 0 goes into a local first, so a DBNull in column 1 throws before
                    ' either field is assigned, and both keep their earlier values.
                    Dim LVDateFrom As String = CStr(ldataReader.GetValue(0))
                    TestDateTo = CStr(ldataReader.GetValue(1))
                    TestDateFrom = LVDateFrom
                End If
            Else
                TestDateFrom = ""
                TestDateTo = ""
            End If
            ldataReader.Close()

            dCmd = Nothing
            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(302866), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' recordId is appended to the stored statement, and the result of ExecuteScalar is discarded.
    ''' A failure is reported, and no value tells the caller about it.
    ''' </summary>
    Public Sub DeletePathologyDataById(ByVal recordId As Integer)
        Dim LVSQL As String = ""
        LVSQL = TextStore.GetText(302943) & recordId
        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim dCmd As New SqlClient.SqlCommand(LVSQL, MainConnection)
            dCmd.ExecuteScalar()
            dCmd = Nothing
            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(303054), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Public Sub UpdateTestDates(ByVal recordId As Integer)

        Dim LVSQL As String = ""

        ' Concatenates recordId and the two shared text fields between four stored fragments.
        ' Whatever the last read or assignment left in them, including empty strings, is written
        ' as it is.
        LVSQL = TextStore.GetText(303127) & recordId & TextStore.GetText(102556) & TestDateFrom & TextStore.GetText(303271) & TestDateTo & TextStore.GetText(2807)

        Try
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
            End If

            Dim dCmd As New SqlClient.SqlCommand(LVSQL, MainConnection)
            dCmd.ExecuteScalar()
            dCmd = Nothing

            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(303280), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

	Public Sub UpdateTestDatesWithRange(ByVal recordId As Integer, ByVal dateFrom As Date, ByVal dateTo As Date)
		Dim LVSQL As String = ""

		' Uses the same fragments as UpdateTestDates but takes the dates as parameters. The Date
		' values become text through VB's culture-dependent conversion, unlike the stored text
		' that UpdateTestDates uses.
		LVSQL = TextStore.GetText(303127) & recordId & TextStore.GetText(102556) & dateFrom & TextStore.GetText(303271) & dateTo & TextStore.GetText(2807)

		Try
			If MainConnection.State = ConnectionState.Closed Then
				MainConnection.Open()
			End If


            Dim dCmd As New SqlClient.SqlCommand(LVSQL, MainConnection)
            Dim LVResult As Object = dCmd.ExecuteScalar()
            dCmd = Nothing

            MainConnection.Close()

        Catch ex As Exception
            MainConnection.Close()

            CreateErrorEMailMessage(TextStore.GetText(303280), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Public Function ValidateEmailList(ByVal emailList As String) As Boolean
        Dim LVResult As Boolean = True
        Dim LVEmailCount As Integer = emailList.Split(";"c).Length - 1

        If LVEmailCount = 0 Then
            ' A single address is checked without trimming, while addresses in a list are trimmed
            ' first.
            If Not IsValidEmail(emailList) Then
                LVResult = False
            Else

            End If
        Else
            Dim LVEmails() As String = emailList.Split(";"c)

            ' Checking stops at the first invalid entry. A trailing semicolon produces an empty
            ' last entry, which is also checked.
            For I As Integer = 0 To LVEmails.Length - 1
                Dim od As String = Trim(LVEmails(I).ToString)
                If Not IsValidEmail(od) Then
                    LVResult = False
                    Exit For
                Else

                End If
            Next
        End If
        Return LVResult
    End Function

    Public Function IsValidEmail(ByVal email As String) As Boolean
        Dim LVResult As Boolean = False
        Dim LVPattern As String = TextStore.GetText(303347)
        ' The pattern is matched case-insensitively, and IsMatch accepts a match anywhere in the
        ' text unless the pattern itself is anchored.
        Dim LVRegex As New System.Text.RegularExpressions.Regex(LVPattern, System.Text.RegularExpressions.RegexOptions.IgnoreCase)

        Return LVRegex.IsMatch(email)
    End Function
End Module
End Namespace
