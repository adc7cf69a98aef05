' Sends appointment reminder emails for the day or days set in the email options, one message per
' row of a grid, then closes itself. On load it decrypts the stored credentials, reads the message
' options and fills the grid through spSelEmailAppts. Each tick of Timer1 runs SendEmails until
' every row is processed, then the next tick closes the form. The SMTP session reports failures
' through ErrorSMTP, which sets lastemailsuccessful and Lasterror, and the send loop reads them.
' Every database helper opens the shared gConnection when it is closed and closes it again
' afterwards.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports OSSMTP_Plus

Public Class frmEmail
    ''' <summary>
    ''' Server, Port, Username and Password come from the decrypted credentials string in Load and
    ''' are applied to the session for every message.
    ''' </summary>
    Dim Server As String, Port As String, Username As String, Password As String, fullcreds As String
    Dim Emailreplyto As String, Emailsubject As String, Emailbody As String, Emailsignature As String, Emaildisclaimer As String
    Dim allowreply As Boolean, includeresource As Boolean
    Dim dt1 As New DataTable
    Dim ds As New DataSet
    Dim adp As New SqlDataAdapter
    ''' <summary>
    ''' Set True before each send and cleared by the ErrorSMTP handler, so after SendEmail it tells
    ''' whether that message raised an error.
    ''' </summary>
    Dim lastemailsuccessful As Boolean
    ''' <summary>
    ''' Cleared only once, at the start of SendEmails, and overwritten by each ErrorSMTP event.
    ''' </summary>
    Dim Lasterror As String
    Dim BodyText As String
    ''' <summary>
    ''' Chooses what a Timer1 tick does: send while False, close the form once True.
    ''' </summary>
    Dim IsAllEmailed As Boolean
    ''' <summary>
    ''' Shared, so other code can see whether an instance is open; Load sets it and FormClosed
    ''' clears it.
    ''' </summary>
    Public Shared isShown As Boolean
    Private WithEvents oSMTP As SMTPSession

    ''' <summary>
    ''' SendEmails reads lastemailsuccessful after SendEmail returns, so a failure only counts if
    ''' this event was raised by then.
    ''' </summary>
    Private Sub oSMTP_ErrorSMTP(ErrorCode As Integer, ErrorMessage As String) Handles oSMTP.ErrorSMTP
        lastemailsuccessful = False
        Lasterror = ErrorMessage
    End Sub

    Private Sub frmEmail_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        isShown = False
    End Sub

    Private Sub frmEmail_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        oSMTP = Nothing
        Me.Dispose()
    End Sub

    Private Sub frmEmail_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        isShown = True
        IsAllEmailed = False
        oSMTP = New SMTPSession
        Dim EmailInfo As String()
        Dim options As New clsEmailOptions
        options.GetEmailOptions()
        ' The credentials are expected as "Server|Port|Username|Password"; the leading "" turns
        ' Nothing into an empty string so Split does not fail.
        FullCreds = "" & clsSecurity.DecryptString(options.EmailLicense, gEncryptionKey)

        EmailInfo = FullCreds.Split("|"c)
        ' With fewer than four parts the index error is swallowed, so "host|25" sets Server and
        ' Port and leaves Username and Password Nothing.
        Try
            Server = EmailInfo(0)
            Port = EmailInfo(1)
            Username = EmailInfo(2)
            Password = EmailInfo(3)
        Catch
        End Try

        Emailreplyto = "" & options.ReplyAddress
        Emailsubject = "" & options.Subject
        Emailbody = "" & options.Message
        Emailsignature = "" & options.Signature
        Emaildisclaimer = "" & options.Disclaimer
        allowreply = options.AllowReply
        includeresource = options.IncludeResource

        'fill the gridcontrol here
        FillGrid()

        ' Added after the fill to hold "Yes" or "No" per row; PopulateColumns then rebuilds the
        ' grid columns from the table, including this one.
        Dim col6 As New DataColumn("E-Mail", System.Type.GetType("System.String"))
        ds.Tables("email1").Columns.Add(col6)
        gwEmail.PopulateColumns()

        ' These column indexes assume the column order returned by spSelEmailAppts.
        gwEmail.Columns(3).Visible = False
        gwEmail.Columns(4).Visible = False
        gwEmail.Columns(5).Visible = False
        gwEmail.Columns(6).Visible = False
        gwEmail.Columns(7).Visible = False

        gwEmail.Columns(0).Width = 55
        gwEmail.Columns(1).Width = 40

        gwEmail.Columns(3).Width = 40
        gwEmail.Columns(8).Width = 40

        gcEmail.Refresh()
    End Sub

    Private Sub SendEmails()
        Dim drw As DataRow
        Dim PatientAppt As DateTime
        Dim PAppt As String
        Dim email As String = ""
        Dim PName As String = ""
        ' Starts True so the first row sends at once; it is set False after every row, so each
        ' later row waits 5 seconds on the UI thread, e.g. 10 rows add 45 seconds.
        Dim successful As Boolean = True
        Dim PatientID As Integer, PAId As Integer, Loc As Integer
        Dim strMyDate As String = "dd/MM/yyyy"
        Dim Location As String = ""
        Dim SendToEmail As String = ""
        Dim CC As String = ""
        Dim LocationEmail As String = ""

        lastemailsuccessful = False
        Lasterror = ""

        ' dt1 is the same table as ds.Tables("email1") after FillGrid, so both name the same rows.
        For Rowcount As Integer = 0 To dt1.Rows.Count - 1

            lastemailsuccessful = True

            If Not successful Then System.Threading.Thread.Sleep(5000)

            drw = ds.Tables("email1").Rows(Rowcount)

            email = drw.Item("email1").ToString
            PName = drw.Item("Patient_name").ToString
            PatientAppt = drw.Item("date").ToString
            ' Formats the appointment as day/month/year with two-digit day and month.
            PAppt = PatientAppt.ToString(strMyDate)
            Location = drw.Item("location").ToString
            ' Strings go to Integer by implicit conversion, so an empty or non-numeric value
            ' throws and stops the loop.
            PAId = drw.Item("PracticeActivityID").ToString
            PatientID = drw.Item("pid").ToString
            Loc = drw.Item("ResourceID").ToString
            CC = drw.Item("CC").ToString

            ' Four body layouts: a match in CheckExemptions adds the location's own email address,
            ' and includeresource adds the location name after the date.
            If CheckExemptions(PAId) Then
                LocationEmail = GetLocationEmail(Loc)
                If includeresource Then
                    BodyText = "Dear " & PName & "," & vbCrLf & Emailbody & vbCrLf & vbCrLf & PAppt & "  " & Location & vbCrLf & vbCrLf & "Next Day Session as per your appointment with us . " & LocationEmail & "  " & Emailsignature & vbCrLf & vbCrLf & Emaildisclaimer
                Else
                    BodyText = "Dear " & PName & "," & vbCrLf & Emailbody & vbCrLf & vbCrLf & PAppt & vbCrLf & vbCrLf & "Next Day Session as per your appointment with us . " & LocationEmail & "  " & Emailsignature & vbCrLf & vbCrLf & Emaildisclaimer
                End If

            Else

                If includeresource Then
                    BodyText = "Dear " & PName & "," & vbCrLf & Emailbody & vbCrLf & vbCrLf & PAppt & "  " & Location & "  " & Emailsignature & vbCrLf & vbCrLf & Emaildisclaimer
                Else
                    BodyText = "Dear " & PName & "," & vbCrLf & Emailbody & vbCrLf & vbCrLf & PAppt & "  " & Emailsignature & vbCrLf & vbCrLf & Emaildisclaimer
                End If

            End If

            With oSMTP
                .Server = Server
                .MailFrom = Emailreplyto
                .SendTo = email

                If Not Trim(CC) = "" Then
                    .CC = CC
                End If

                ' CInt throws when the port part of the credentials was missing or not numeric.
                .Port = CInt(Port)

                ' Without replies allowed, a fixed no-reply address replaces the configured reply
                ' address.
                If Not allowreply Then
                    .ReplyTo = "noreplies@mailer.example"
                Else
                    .ReplyTo = Emailreplyto
                End If

                .MessageSubject = "" & Emailsubject
                .MessageText = "" & BodyText
                .AuthenticationType = SMTPSession.authentication_type.AuthLogin
                .Username = "" & Username
                .Password = Password

                .SendEmail()
            End With

            ' The result is shown in the row's E-Mail column and passed to the log together with
            ' Lasterror.
            If lastemailsuccessful Then
                SendToEmail = "Yes"
            Else
                SendToEmail = "No"
            End If

            drw.Item("E-Mail") = SendToEmail

            ' Both calls catch their own errors and report them, so a failed log or update does
            ' not stop the remaining rows.
            InsertEmailLog(PAId, Loc, PatientID, SendToEmail, Lasterror, email)
            UpdateSamedaycheck(PAId)
            gcEmail.Refresh()
            successful = False

            Me.Refresh()

        Next

        ' Re-arms the timer for 50,000 ms (50 seconds); the next tick sees IsAllEmailed and closes
        ' the form.
        IsAllEmailed = True
        LabelControl1.Text = "Close"
        Me.Refresh()
        Timer1.Interval = 50000
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns True when at least one row of Email_exclusions has this id; an id of 0 returns False
    ''' without a query, and a database error also returns the default False.
    ''' </summary>
    Private Function CheckExemptions(ByVal id As Integer) As Boolean
        'checks for patients on the email exemption list

        If id = 0 Then Return False

        Dim ans As Integer
        Dim qu As String = ""
        ' The integer is concatenated into the SQL text inside quotes.
        qu = "SELECT count(*) FROM Email_exclusions WHERE [id] = '" & id & "'"
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim cm As New SqlClient.SqlCommand(qu, gConnection)
            ans = cm.ExecuteScalar
            If ans = 0 Then
                CheckExemptions = False
            Else
                CheckExemptions = True
            End If
            cm = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage("CheckExemptions", ex.StackTrace, ex.Message, True, "")
        End Try

    End Function

    ''' <summary>
    ''' Loads the appointments to email into ds as table "email1" and binds it to the grid; Load
    ''' depends on that table existing.
    ''' </summary>
    Private Sub FillGrid()
        Dim ApptDateTime As DateTime
        Dim options As New clsEmailOptions
        options.GetEmailOptions()

        ' DaysFirst counts days from today, e.g. 1 gives tomorrow at midnight; appending "
        ' 00:00:00" converts through a string back to a DateTime.
        ApptDateTime = DateAdd(DateInterval.Day, options.DaysFirst, Today())
        ApptDateTime = ApptDateTime & " 00:00:00"

        ds.Clear()
        ds.Dispose()

        ' AddWithKey also loads primary key information into the filled table.
        adp.MissingSchemaAction = MissingSchemaAction.AddWithKey
        adp.SelectCommand = New SqlClient.SqlCommand("spSelEmailAppts", gConnection)

        Try
            If Not gConnection.State = ConnectionState.Open Then
                gConnection.Open()
            End If

            adp.SelectCommand.CommandType = CommandType.StoredProcedure
            Dim prm1 As SqlParameter = adp.SelectCommand.Parameters.AddWithValue("@FirstDate", ApptDateTime)

            ' 999 means only the first day is queried; otherwise the second day is passed twice,
            ' e.g. DaysSecond 3 gives @ThirdDate today+3 at 00:00 and @SecondDate today+3 at
            ' 23:59.
            If options.DaysSecond <> 999 Then
                'deals with option of only one day of email queries
                Dim SecondDateTime As DateTime
                Dim ThirdDateTime As DateTime
                SecondDateTime = DateAdd(DateInterval.Day, options.DaysSecond, Today())
                ThirdDateTime = SecondDateTime & " 00:00:00"
                SecondDateTime = SecondDateTime & " 23:59:00"

                Dim prm2 As SqlParameter = adp.SelectCommand.Parameters.AddWithValue("@SecondDate", SecondDateTime)
                adp.SelectCommand.Parameters.AddWithValue("@ThirdDate", ThirdDateTime)
            End If

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            ' Leaves before Fill, so no "email1" table is created.
            Exit Sub
        End Try

        adp.Fill(ds, "email1")
        dt1 = ds.Tables("email1")
        gcEmail.DataSource = dt1
        gcEmail.Refresh()
        adp.Dispose()
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Records one send attempt through spInsEmailLog with parameters.
    ''' </summary>
    Private Sub InsertEmailLog(ByVal practiceactivityid As Integer, ByVal resourceid As Integer,
                                   ByVal patientid As Integer, ByVal emailsent As String, ByVal emailerror As String,
                                   ByVal EmailAdd As String)
        Dim cm As SqlCommand
        Dim qu As String

        qu = "spInsEmailLog"

        Try
            cm = New SqlCommand(qu, gConnection)
            cm.CommandType = CommandType.StoredProcedure
            Dim prmaid As SqlParameter = cm.Parameters.AddWithValue("@practiceactivityid", practiceactivityid)
            Dim prmresid As SqlParameter = cm.Parameters.AddWithValue("@resourceid", resourceid)
            Dim prmpid As SqlParameter = cm.Parameters.AddWithValue("@patientid", patientid)
            Dim prmsend As SqlParameter = cm.Parameters.AddWithValue("@emailsent", emailsent)
            Dim prmerr As SqlParameter = cm.Parameters.AddWithValue("@emailerror", emailerror)
            Dim prmEmail As SqlParameter = cm.Parameters.AddWithValue("@EmailAdd", EmailAdd)

            If gConnection.State = ConnectionState.Closed Then cm.Connection.Open()

            Dim ra As Integer = cm.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Private Sub UpdateSamedaycheck(ByVal practiceactivityid As Integer)
        Dim cm As SqlCommand
        Dim qu As String

        ' The command text is the procedure name followed by the id, run as a text batch.
        qu = "spUpdateSamedaycheck_Email " & practiceactivityid

        Try
            cm = New SqlCommand(qu, gConnection)

            If gConnection.State = ConnectionState.Closed Then cm.Connection.Open()

            Dim ra As Integer = cm.ExecuteNonQuery()
            cm.Dispose()

            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Disables the timer before sending, so a tick cannot start a second pass; SendEmails
    ''' re-enables it when done.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not IsAllEmailed Then
            Timer1.Enabled = False
            LabelControl1.Text = "Emailing..."
            SendEmails()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A second handler for the same event, so each SMTP error also shows a modal message box that
    ''' halts the loop until dismissed.
    ''' </summary>
    Private Sub oSMTP_ErrorSMTP1(ErrorCode As Integer, ErrorMessage As String) Handles oSMTP.ErrorSMTP
        MsgBox(ErrorMessage)
    End Sub

    Private Function GetLocationEmail(ByVal locationID As Integer) As String

        Dim ReturnValue As String = ""
        Dim SQL As String = ""

        SQL = "select [email1] from [Resource_details] where [ResourceID] = " & locationID

        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()

            Dim cm As New SqlClient.SqlCommand(SQL, gConnection)
            ' Returns the email1 column of the first matching row; no match gives Nothing, which
            ' the leading "" turns into an empty string, as does any error.
            ReturnValue = "" & cm.ExecuteScalar

            cm = Nothing

            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage("GetLocationEmail", ex.StackTrace, ex.Message, True, "")
        End Try

        Return ReturnValue

    End Function

End Class
