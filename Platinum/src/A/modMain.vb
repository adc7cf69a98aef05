' Runs SQL text and stored procedures, each looked up through Getsetting by number, over the one
' connection that cnNew returns, and hands back a single value or fills a combo box. Each database
' method opens that connection if it is closed, runs one command, and closes the connection again
' on both success and failure. A caller that needs the connection open afterwards must open it
' again. Failures are reported through CreateErrorEMailMessage with the stack trace and message.
' ServerNameGet is the exception: it reports nothing and returns an empty string.
Imports Platinum
Imports System.Data.SqlClient

Namespace Global.A
Partial Module modMain
    ''' <summary>
    ''' Returns the connection held in gConnection, so every method here opens and closes that same
    ''' object.
    ''' </summary>
    Public ReadOnly Property cnNew As SqlConnection
        Get
            Return gConnection
        End Get
    End Property

#Region "Database Calls"


    ''' <summary>
    ''' Refills the combo from a stored procedure. Each row becomes a Combo_Item holding the column
    ''' 0 ID and a display text built from column 1 and, when it is long enough, column 2. The list
    ''' is cleared before the query runs, so a failure leaves it empty or holding only the rows read
    ''' so far.
    ''' </summary>
    Public Sub FillEmployeeComboWithOrder(ByRef ctlcmb As System.Windows.Forms.ComboBox)
        Try
            Dim qDimbex As String
            Dim ctlstr As String
            Dim tID As Long
            Dim SqlCmd As SqlCommand
            Dim dr As SqlDataReader
            Dim strTempName As String

            qDimbex = Getsetting(141501)
            ctlstr = ""
            SqlCmd = New SqlCommand(qDimbex, cnNew)

            ctlcmb.Items.Clear()
            SqlCmd.CommandType = System.Data.CommandType.StoredProcedure
            ' The connection is opened only from the Closed state, because the reader needs it
            ' open. The close after the loop shuts it again.
            If cnNew.State = ConnectionState.Closed Then SqlCmd.Connection.Open()
            dr = SqlCmd.ExecuteReader()
            ' Temp name
            While dr.Read()
                ' A row whose name column is null still gets an empty display text here.
                strTempName = ""
                If dr.IsDBNull(1) = False Then
                    strTempName = "" & dr.GetString(1)
                    ' Padding the name to 25 characters lines up the column 2 text behind any name
                    ' of up to 25 characters. Longer names are not cut, so their column 2 text
                    ' shifts right.
                    strTempName = strTempName.PadRight(25)
                    If (dr.IsDBNull(2) = False) AndAlso dr.GetString(2).Length >= 10 Then
                        ' Column 2 is shown only when it holds at least 10 characters. For example,
                        ' ten digits come out as 3, 3 and 4 digits with Getsetting(857) between
                        ' each group.
                        strTempName = strTempName & " " & dr.GetString(2).Substring(0, 3) & Getsetting(857) & dr.GetString(2).Substring(3, 3) & Getsetting(857) & dr.GetString(2).Substring(6, 4)

                    End If
                End If
                ' end temp name

                tID = dr.GetValue(0)
                ' tID is column 0 converted to Long. A null there cannot convert, so the fill
                ' stops in the Catch with only the rows added so far.
                ctlcmb.Items.Add(New Combo_Item(tID, strTempName))
            End While
            dr.Close()
            SqlCmd = Nothing
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(290835), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub


    ''' <summary>
    ''' Returns True only when the single value from the query is above 1: a value of 2 gives True,
    ''' while 1 or 0 gives False. No row converts to 0, and any failure leaves rtn at its default
    ''' False, so both cases read as False.
    ''' </summary>
    Public Function MultipleOfficeDoctors() As Boolean
        Dim rtn As Boolean
        Dim valtoreturn As Integer
        Dim selSTR As String
        selSTR = ""
        Dim cmd As New SqlClient.SqlCommand
        Try
            selSTR = Getsetting(80160)
            If cnNew.State <> ConnectionState.Open Then cnNew.Open()
            cmd.Connection = cnNew
            cmd.CommandText = selSTR
            valtoreturn = cmd.ExecuteScalar()
            If valtoreturn > 1 Then
                rtn = True
            Else
                rtn = False
            End If
            cmd.Dispose()
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(290884), ex.StackTrace, ex.Message, True, "")
        End Try
        Return rtn

    End Function

    ''' <summary>
    ''' Follows the same steps as MultipleOfficeDoctors with its own query. It returns True only for
    ''' a value above 1, and False for 1, for no row or for any failure.
    ''' </summary>
    Public Function Checkfordoubleoffice() As Boolean
        Dim rtn As Boolean
        Dim valtoreturn As Integer
        Dim selSTR As String
        selSTR = ""
        Dim cmd As New SqlClient.SqlCommand
        Try
            selSTR = Getsetting(290941)
            If cnNew.State <> ConnectionState.Open Then cnNew.Open()
            cmd.Connection = cnNew
            cmd.CommandText = selSTR
            valtoreturn = cmd.ExecuteScalar()
            If valtoreturn > 1 Then
                rtn = True
            Else
                rtn = False
            End If
            cmd.Dispose()
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(291052), ex.StackTrace, ex.Message, True, "")
        End Try
        Return rtn
    End Function


    ''' <summary>
    ''' Passes userId as the one procedure parameter, named by Getsetting(823), and returns the
    ''' result converted to Integer. The result is set to 0 first, so no row or a failure returns 0.
    ''' </summary>
    Public Function UserFilterSearch(ByVal userId As Integer) As Integer

        Dim selStr As String = Getsetting(291109)
        UserFilterSearch = 0

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()
            Dim cmd As New SqlClient.SqlCommand(selStr, cnNew)
            cmd.CommandType = CommandType.StoredProcedure
            Dim userParam = cmd.Parameters.AddWithValue(Getsetting(823), userId)
            UserFilterSearch = cmd.ExecuteScalar()
            cmd = Nothing
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(291166), ex.StackTrace, ex.Message, True, "")
        End Try
    End Function


    ''' <summary>
    ''' Uses the same parameter name and steps as UserFilterSearch with a different procedure. It
    ''' returns 0 when there is no row or the call fails.
    ''' </summary>
    Public Function NewBalance(ByVal userId As Integer) As Integer

        Dim selStr As String = Getsetting(291241)
        NewBalance = 0

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()
            Dim cmd As New SqlClient.SqlCommand(selStr, cnNew)
            cmd.CommandType = CommandType.StoredProcedure
            Dim userParam = cmd.Parameters.AddWithValue(Getsetting(823), userId)
            NewBalance = cmd.ExecuteScalar()
            cmd = Nothing
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(291292), ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    'Financial Balance

    Public Function FinancialBalance() As Integer

        ' No CommandType is set, so the looked-up text runs as plain SQL rather than as a
        ' procedure name. The return value is never assigned on failure, so it comes back as 0,
        ' the Integer default.
        Dim selStr As String = Getsetting(291361)

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()
            Dim cmd As New SqlClient.SqlCommand(selStr, cnNew)
            FinancialBalance = cmd.ExecuteScalar()
            cmd = Nothing
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(291408), ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    'end financial Balance

    Public Function EmailFilterSearch() As Integer

        Dim oEmailSetup As New Platinum.clsEmailOptions
        oEmailSetup.GetEmailOptions()

        Dim sDate As Date = DateAdd(DateInterval.Day, oEmailSetup.DaysFirst, Today)
        ' sDate is first the date DaysFirst days from today. Appending Getsetting(58492) turns it
        ' into text, which is then converted back to Date, so the combined text must still parse
        ' as a date. This runs before the Try, so a parse failure reaches the caller instead of
        ' the error e-mail.
        sDate = sDate & Getsetting(58492)

        EmailFilterSearch = 0
        Dim cmd As New SqlClient.SqlCommand(Getsetting(291473), cnNew)

        Try
            If cnNew.State <> ConnectionState.Open Then cnNew.Open()

            cmd.CommandType = CommandType.StoredProcedure

            cmd.Parameters.AddWithValue(Getsetting(76447), sDate)

            ' A DaysSecond of 999 skips the second window, and the procedure then gets only the
            ' first date parameter. Any other value, for example 7, adds a start and an end date,
            ' both on the seventh day from today, each with its own appended text.
            If oEmailSetup.DaysSecond <> 999 Then
                Dim secDate As Date = DateAdd(DateInterval.Day, oEmailSetup.DaysSecond, Today)

                ' endDate must be built before secDate is overwritten, since both start from the
                ' same plain date. endDate takes the same appended text as sDate, while secDate
                ' takes Getsetting(58473).
                Dim endDate As Date = secDate & Getsetting(58492)
                secDate = secDate & Getsetting(58473)

                Dim secondParam = cmd.Parameters.AddWithValue(Getsetting(76468), secDate)
                Dim endParam = cmd.Parameters.AddWithValue(Getsetting(76491), endDate)
            End If

            EmailFilterSearch = cmd.ExecuteScalar()
            cmd = Nothing
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(291526), ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    ''' <summary>
    ''' Uses the same single parameter, Getsetting(823), as UserFilterSearch. Both no row and a
    ''' failure return the 0 set beforehand.
    ''' </summary>
    Public Function GetResourceID(ByVal userId As Integer) As Integer

        Dim selStr As String = Getsetting(291589)
        GetResourceID = 0

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()

            Dim cmd As New SqlClient.SqlCommand(selStr, cnNew)
            cmd.CommandType = CommandType.StoredProcedure
            Dim userParam = cmd.Parameters.AddWithValue(Getsetting(823), userId)
            GetResourceID = cmd.ExecuteScalar()

            cmd = Nothing
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(291648), ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    ''' <summary>
    ''' Converts the procedure's single value to DateTime. On failure the function value is never
    ''' assigned, so it returns DateTime.MinValue, the default.
    ''' </summary>
    Public Function CheckForLastUpdate() As DateTime

        Dim selStr As String = Getsetting(291731)

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()

            Dim cmd As New SqlClient.SqlCommand(selStr, cnNew)
            cmd.CommandType = CommandType.StoredProcedure
            CheckForLastUpdate = cmd.ExecuteScalar()

            cmd = Nothing
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(291788), ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    ''' <summary>
    ''' Prefixing "" turns a missing result into an empty string rather than Nothing. Any failure
    ''' also returns "", and no error message is sent.
    ''' </summary>
    Public Function ServerNameGet() As String
        Dim selStr As String = Getsetting(291865)
        ServerNameGet = ""

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()

            Dim cmd As New SqlClient.SqlCommand(selStr, cnNew)
            cmd.CommandType = CommandType.StoredProcedure
            ServerNameGet = "" & cmd.ExecuteScalar()

            cmd = Nothing
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            ServerNameGet = ""
        End Try
    End Function

    ''' <summary>
    ''' Converts the result to DateTime. A failure returns DateTime.MinValue.
    ''' </summary>
    Public Function LastScheduledCheck() As DateTime

        Dim selStr As String = Getsetting(291926)

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()

            Dim cmd As New SqlClient.SqlCommand(selStr, cnNew)
            cmd.CommandType = CommandType.StoredProcedure
            LastScheduledCheck = cmd.ExecuteScalar()

            cmd = Nothing
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(291965), ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    ''' <summary>
    ''' Works like LastScheduledCheck with a different procedure, so a failure also returns
    ''' DateTime.MinValue.
    ''' </summary>
    Public Function ScheduledCheck() As DateTime

        Dim selStr As String = Getsetting(292022)

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()

            Dim cmd As New SqlClient.SqlCommand(selStr, cnNew)
            cmd.CommandType = CommandType.StoredProcedure
            ScheduledCheck = cmd.ExecuteScalar()

            cmd = Nothing
            cnNew.Close()

        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(292071), ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    ''' <summary>
    ''' Runs its procedure only for its effect. The scalar result is discarded.
    ''' </summary>
    Public Sub UpdateLastCheck()
        Dim selStr As String = Getsetting(292140)

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()

            Dim cmd As New SqlClient.SqlCommand(selStr, cnNew)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.ExecuteScalar()

            cmd = Nothing
            cnNew.Close()

        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(292071), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' The value is set to "" first, so a failure returns "". When the procedure returns no row,
    ''' the value becomes Nothing instead.
    ''' </summary>
    Public Function vidyoFunctionality() As String

        Dim selStr As String = Getsetting(292185)
        vidyoFunctionality = ""

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()

            Dim cmd As New SqlClient.SqlCommand(selStr, cnNew)
            cmd.CommandType = CommandType.StoredProcedure
            vidyoFunctionality = cmd.ExecuteScalar()

            cmd = Nothing
            cnNew.Close()
        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(292238), ex.StackTrace, ex.Message, True, "")
        End Try
    End Function


    ''' <summary>
    ''' Builds the command text from two looked-up pieces, with the system ID and room ID joined in
    ''' as numbers, and runs it as plain SQL.
    ''' </summary>
    Public Sub InsertVidyoRoom(ByVal vidyoRoomID As Integer, ByVal vidyoSystemID As Integer)

        Dim insertStr As String = Getsetting(292311) & vidyoSystemID & Getsetting(292378) & vidyoRoomID

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()

            Dim cmd As New SqlClient.SqlCommand(insertStr, cnNew)
            cmd.CommandType = CommandType.Text
            Dim tstRes As Object = cmd.ExecuteScalar()
            cmd = Nothing
            cnNew.Close()

        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(292415), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Public Sub UpdateVidyoRoom(ByVal vidyoRoomID As Integer, ByVal vidyoSystemID As Integer)

        ' Uses the same layout as InsertVidyoRoom, including the shared middle piece
        ' Getsetting(292378), but with a different leading piece.
        Dim upStr As String = Getsetting(292488) & vidyoSystemID & Getsetting(292378) & vidyoRoomID

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()

            Dim cmd As New SqlClient.SqlCommand(upStr, cnNew)
            cmd.CommandType = CommandType.Text
            Dim tstRes As Object = cmd.ExecuteScalar()
            cmd = Nothing
            cnNew.Close()

        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(292553), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Public Sub DeleteVidyoRoom(ByVal vidyoRoomID As Integer)

        ' Appends the room ID to the end of the looked-up text. The result runs as plain SQL.
        Dim delStr As String = Getsetting(292622) & vidyoRoomID

        Try
            If cnNew.State = ConnectionState.Closed Then cnNew.Open()

            Dim cmd As New SqlClient.SqlCommand(delStr, cnNew)
            cmd.CommandType = CommandType.Text
            cmd.ExecuteScalar()
            cmd = Nothing
            cnNew.Close()

        Catch ex As Exception
            cnNew.Close()
            CreateErrorEMailMessage(Getsetting(292553), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' The numbered look-up this module reads its SQL and texts through; the table is not in the
    ''' source, so it returns "" (see NumberedStrings).
    ''' </summary>
    Private Function Getsetting(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Module
End Namespace
