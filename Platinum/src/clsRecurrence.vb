''' <summary>
''' Handles one appointment's recurrence settings: it holds them in plain properties, reads a single
''' stored value for a recurrence id, and saves a string built from the appointment form.
''' SaveRecurrenceInfo reads the controls of the frmAppointment default instance directly rather
''' than these properties. It joins the values into one text, each value followed by the piece from
''' cCommonDesc.Words(2580), and writes that text with one SQL statement. Both database methods use
''' the shared gConnection. They open it only when it is closed and always close it before
''' returning, so callers cannot count on it staying open.
''' </summary>
Public Class clsRecurrence

#Region "DataMember"

    ''' <summary>
    ''' Backing fields for the pass-through properties below; integers start at zero until a caller
    ''' assigns them.
    ''' </summary>
    Private mintTransId As Integer
    Private mintRecurrenceId As Integer
    Private mstrRecurrencePattern As String
    Private mintDailyOption As Integer
    Private mintDailyDays As Integer
    Private mintWeeklyWeeks As Integer
    Private mintWeeklyDays As Integer
    Private mintMonthlyOption As Integer
    Private mintMonthlyDayDay As Integer
    Private mintMonthlyMonths As Integer
    Private mintMonthlyOption3 As Integer
    Private mintYearlyOption As Integer
    Private mintYearlyDays As Integer
    Private mintEndOption As Integer
    Private mintEndOccurrences As Integer
    ''' <summary>
    ''' String options start as Nothing, not an empty string, so readers must handle Nothing before
    ''' calling string methods on them.
    ''' </summary>
    Private mstrMonthlyOption1 As String
    Private mstrMonthlyOption2 As String
    Private mstrYearlyMonth As String
    Private mstrYearlyOption1 As String
    Private mstrYearlyOption2 As String
    Private mstrYearlyOption3 As String
    ''' <summary>
    ''' Date fields start at Date.MinValue (1 January 0001) until StartDate or EndDate is assigned.
    ''' </summary>
    Private mdtStartDate As Date
    Private mdtEndDate As Date

#End Region

#Region "Property"
    ''' <summary>
    ''' Every property below stores and returns its value unchanged, with no range or null checks,
    ''' so zero, negative or Nothing values pass straight through.
    ''' </summary>
    Public Property TransId() As Integer
        Set(ByVal value As Integer)
            mintTransId = value
        End Set
        Get
            Return mintTransId
        End Get
    End Property

    Public Property RecurrenceId() As Integer
        Set(ByVal value As Integer)
            mintRecurrenceId = value
        End Set
        Get
            Return mintRecurrenceId
        End Get
    End Property

    Public Property DailyOption() As Integer
        Set(ByVal value As Integer)
            mintDailyOption = value
        End Set
        Get
            Return mintDailyOption
        End Get
    End Property

    Public Property DailyDays() As Integer
        Set(ByVal value As Integer)
            mintDailyDays = value
        End Set
        Get
            Return mintDailyDays
        End Get
    End Property

    Public Property WeeklyWeeks() As Integer
        Set(ByVal value As Integer)
            mintWeeklyWeeks = value
        End Set
        Get
            Return mintWeeklyWeeks
        End Get
    End Property

    Public Property WeeklyDays() As Integer
        Set(ByVal value As Integer)
            mintWeeklyDays = value
        End Set
        Get
            Return mintWeeklyDays
        End Get
    End Property

    Public Property MonthlyOption() As Integer
        Set(ByVal value As Integer)
            mintMonthlyOption = value
        End Set
        Get
            Return mintMonthlyOption
        End Get
    End Property

    Public Property MonthlyDayDay() As Integer
        Set(ByVal value As Integer)
            mintMonthlyDayDay = value
        End Set
        Get
            Return mintMonthlyDayDay
        End Get
    End Property

    Public Property MonthlyMonths() As Integer
        Set(ByVal value As Integer)
            mintMonthlyMonths = value
        End Set
        Get
            Return mintMonthlyMonths
        End Get
    End Property

    Public Property MonthlyOption3() As Integer
        Set(ByVal value As Integer)
            mintMonthlyOption3 = value
        End Set
        Get
            Return mintMonthlyOption3
        End Get
    End Property

    Public Property YearlyOption() As Integer
        Set(ByVal value As Integer)
            mintYearlyOption = value
        End Set
        Get
            Return mintYearlyOption
        End Get
    End Property

    Public Property YearlyDays() As Integer
        Set(ByVal value As Integer)
            mintYearlyDays = value
        End Set
        Get
            Return mintYearlyDays
        End Get
    End Property

    Public Property EndOption() As Integer
        Set(ByVal value As Integer)
            mintEndOption = value
        End Set
        Get
            Return mintEndOption
        End Get
    End Property

    Public Property EndOccurrences() As Integer
        Set(ByVal value As Integer)
            mintEndOccurrences = value
        End Set
        Get
            Return mintEndOccurrences
        End Get
    End Property

    Public Property RecurrencePattern() As String
        Set(ByVal value As String)
            mstrRecurrencePattern = value
        End Set
        Get
            Return mstrRecurrencePattern
        End Get
    End Property

    Public Property MonthlyOption1() As String
        Set(ByVal value As String)
            mstrMonthlyOption1 = value
        End Set
        Get
            Return mstrMonthlyOption1
        End Get
    End Property

    Public Property MonthlyOption2() As String
        Set(ByVal value As String)
            mstrMonthlyOption2 = value
        End Set
        Get
            Return mstrMonthlyOption2
        End Get
    End Property

    Public Property YearlyMonth() As String
        Set(ByVal value As String)
            mstrYearlyMonth = value
        End Set
        Get
            Return mstrYearlyMonth
        End Get
    End Property

    Public Property YearlyOption1() As String
        Set(ByVal value As String)
            mstrYearlyOption1 = value
        End Set
        Get
            Return mstrYearlyOption1
        End Get
    End Property

    Public Property YearlyOption2() As String
        Set(ByVal value As String)
            mstrYearlyOption2 = value
        End Set
        Get
            Return mstrYearlyOption2
        End Get
    End Property

    Public Property YearlyOption3() As String
        Set(ByVal value As String)
            mstrYearlyOption3 = value
        End Set
        Get
            Return mstrYearlyOption3
        End Get
    End Property

    Public Property StartDate() As Date
        Set(ByVal value As Date)
            mdtStartDate = value
        End Set
        Get
            Return mdtStartDate
        End Get
    End Property

    Public Property EndDate() As Date
        Set(ByVal value As Date)
            mdtEndDate = value
        End Set
        Get
            Return mdtEndDate
        End Get
    End Property

#End Region

#Region "Function"
    ''' <summary>
    ''' Returns the first column of the first row for the given recurrence id, or an empty string
    ''' when the query or conversion fails.
    ''' </summary>
    Public Function GetRecurrenceInformation(ByVal intRecurrenceId As Integer) As String
        ' The id is an Integer, so it is appended as plain digits (with a leading minus sign if
        ' negative) after the looked-up query text.
        Dim strQString As String = cCommonDesc.Words(2416) & intRecurrenceId
        Dim RecurrenceConstraint As String
        Try
            Dim cmdRecurrenceConstraint As New SqlClient.SqlCommand(strQString, gConnection)
            cmdRecurrenceConstraint.CommandType = CommandType.Text
            ' The command is bound to the shared connection, so opening through it opens
            ' gConnection itself; an already open connection is reused as is.
            If gConnection.State = ConnectionState.Closed Then
                cmdRecurrenceConstraint.Connection.Open()
            End If
            ' ExecuteScalar gives Nothing when no row matches, and that Nothing is returned as is.
            ' A DBNull column cannot be converted to String, so it lands in the Catch and becomes
            ' "".
            RecurrenceConstraint = cmdRecurrenceConstraint.ExecuteScalar
            cmdRecurrenceConstraint = Nothing
        Catch ex As Exception
            ' Every failure, including an unreachable database, collapses to "", so callers cannot
            ' tell a failure from an empty stored value.
            RecurrenceConstraint = ""
        End Try
        ' This runs on both paths and closes gConnection even if it was already open before the
        ' call.
        gConnection.Close()

        Return RecurrenceConstraint
    End Function

    ''' <summary>
    ''' Builds the constraint text from the current state of frmAppointment for the chosen pattern,
    ''' then writes it with intRecId in one statement. Errors are reported, not thrown.
    ''' </summary>
    Public Sub SaveRecurrenceInfo(ByVal intRecId As Integer, ByVal strRecurrenceOption As String)
        Dim strRecurrenceConstraint As String = ""
        Dim strDayType As String = ""
        Dim strQstring As String


        ' The option is compared against four looked-up texts. If none matches,
        ' strRecurrenceConstraint stays "" and that empty text is still saved.
        Select Case strRecurrenceOption
            Case cCommonDesc.Words(2548) 'Daily
                ' The first prefix requires the other two boxes unchecked. After that, cbWeekDays
                ' wins over cbWeekFinish, and with no box checked the text starts with no prefix.
                If frmAppointment.cbDaily.Checked = True And frmAppointment.cbWeekDays.Checked = False And frmAppointment.cbWeekFinish.Checked = False Then
                    strRecurrenceConstraint = cCommonDesc.Words(2559)
                ElseIf frmAppointment.cbWeekDays.Checked = True Then
                    strRecurrenceConstraint = cCommonDesc.Words(2566)
                ElseIf frmAppointment.cbWeekFinish.Checked = True Then
                    strRecurrenceConstraint = cCommonDesc.Words(2573)
                End If

                ' Each value is followed by the same Words(2580) piece, so later fields are found
                ' by their position. For example, txtEvery "2" becomes "2" plus that piece.
                strRecurrenceConstraint = strRecurrenceConstraint & frmAppointment.txtEvery.Text & cCommonDesc.Words(2580)
                ' End condition: RBmonths takes precedence over RBoccur, and with neither checked
                ' nothing is appended. This same block repeats in all four branches.
                If frmAppointment.RBmonths.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & cCommonDesc.Words(2583) & frmAppointment.cmbMonth.Text & cCommonDesc.Words(2580)

                ElseIf frmAppointment.RBoccur.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & cCommonDesc.Words(2590) & frmAppointment.txtOccur.Text & cCommonDesc.Words(2580)

                End If
                ' Only the daily branch appends dtpEnd, and only when cbWeekDays is checked, so
                ' daily texts have one more field in that case.
                If frmAppointment.cbWeekDays.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & frmAppointment.dtpEnd.Text & cCommonDesc.Words(2580)
                End If

            Case cCommonDesc.Words(2597) 'Weekly
                strRecurrenceConstraint = cCommonDesc.Words(2610)

                ' The seven checkboxes each add one of two pieces, in order cbWeek1 to cbWeek7.
                ' With only boxes 1 and 3 checked, the marker is Words(2617), Words(2620),
                ' Words(2617), then Words(2620) four times.
                If frmAppointment.cbWeek1.Checked = True Then
                    strDayType = cCommonDesc.Words(2617)
                Else
                    strDayType = cCommonDesc.Words(2620)
                End If

                If frmAppointment.cbWeek2.Checked = True Then
                    strDayType &= cCommonDesc.Words(2617)
                Else
                    strDayType &= cCommonDesc.Words(2620)
                End If

                If frmAppointment.cbWeek3.Checked = True Then
                    strDayType &= cCommonDesc.Words(2617)
                Else
                    strDayType &= cCommonDesc.Words(2620)
                End If

                If frmAppointment.cbWeek4.Checked = True Then
                    strDayType &= cCommonDesc.Words(2617)
                Else
                    strDayType &= cCommonDesc.Words(2620)
                End If

                If frmAppointment.cbWeek5.Checked = True Then
                    strDayType &= cCommonDesc.Words(2617)
                Else
                    strDayType &= cCommonDesc.Words(2620)
                End If

                If frmAppointment.cbWeek6.Checked = True Then
                    strDayType &= cCommonDesc.Words(2617)
                Else
                    strDayType &= cCommonDesc.Words(2620)
                End If

                If frmAppointment.cbWeek7.Checked = True Then
                    strDayType &= cCommonDesc.Words(2617)
                Else
                    strDayType &= cCommonDesc.Words(2620)
                End If


                strRecurrenceConstraint = strRecurrenceConstraint & frmAppointment.txtEvery.Text & cCommonDesc.Words(2580)
                If frmAppointment.RBmonths.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & cCommonDesc.Words(2583) & frmAppointment.cmbMonth.Text & cCommonDesc.Words(2580)

                ElseIf frmAppointment.RBoccur.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & cCommonDesc.Words(2590) & frmAppointment.txtOccur.Text & cCommonDesc.Words(2580)

                End If
                ' The weekly tail is lbl1 text, then the seven-position marker, each followed by
                ' the separator.
                strRecurrenceConstraint = strRecurrenceConstraint & frmAppointment.lbl1.Text & cCommonDesc.Words(2580) & strDayType & cCommonDesc.Words(2580)

            Case cCommonDesc.Words(2623) 'Monthly 
                ' The prefix depends on RBType1 or RBType2. If neither is checked, the text starts
                ' straight with txtEvery.
                If frmAppointment.RBType1.Checked = True Then
                    strRecurrenceConstraint = cCommonDesc.Words(2638)
                ElseIf frmAppointment.RBType2.Checked = True Then
                    strRecurrenceConstraint = cCommonDesc.Words(2645)
                End If


                strRecurrenceConstraint = strRecurrenceConstraint & frmAppointment.txtEvery.Text & cCommonDesc.Words(2580)
                If frmAppointment.RBmonths.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & cCommonDesc.Words(2583) & frmAppointment.cmbMonth.Text & cCommonDesc.Words(2580)

                ElseIf frmAppointment.RBoccur.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & cCommonDesc.Words(2590) & frmAppointment.txtOccur.Text & cCommonDesc.Words(2580)

                End If

                ' RBType1 adds two fields and RBType2 adds three. Because both checks run
                ' separately, the field count depends on which button is set.
                If frmAppointment.RBType1.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & frmAppointment.TextEdit1.Text & cCommonDesc.Words(2580) & frmAppointment.TextEdit2.Text & cCommonDesc.Words(2580)
                End If

                If frmAppointment.RBType2.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & frmAppointment.edWeek.Text & cCommonDesc.Words(2580) & frmAppointment.cmbDay.Text & cCommonDesc.Words(2580) & frmAppointment.TextEdit4.Text & cCommonDesc.Words(2580)
                End If

            Case cCommonDesc.Words(2652) 'Yearly 
                ' Yearly mirrors monthly: RBYear1 or RBYear2 picks the prefix, and with neither
                ' checked there is no prefix.
                If frmAppointment.RBYear1.Checked = True Then
                    strRecurrenceConstraint = cCommonDesc.Words(2665)
                ElseIf frmAppointment.RBYear2.Checked = True Then
                    strRecurrenceConstraint = cCommonDesc.Words(2672)
                End If


                strRecurrenceConstraint = strRecurrenceConstraint & frmAppointment.txtEvery.Text & cCommonDesc.Words(2580)
                If frmAppointment.RBmonths.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & cCommonDesc.Words(2583) & frmAppointment.cmbMonth.Text & cCommonDesc.Words(2580)

                ElseIf frmAppointment.RBoccur.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & cCommonDesc.Words(2590) & frmAppointment.txtOccur.Text & cCommonDesc.Words(2580)

                End If


                ' RBYear1 appends TextEdit8 then TextEdit3. RBYear2 appends TextEdit5, TextEdit6
                ' and TextEdit7, each followed by the separator.
                If frmAppointment.RBYear1.Checked = True Then

                    strRecurrenceConstraint = strRecurrenceConstraint & frmAppointment.TextEdit8.Text & cCommonDesc.Words(2580) & frmAppointment.TextEdit3.Text & cCommonDesc.Words(2580)
                End If

                If frmAppointment.RBYear2.Checked = True Then
                    strRecurrenceConstraint = strRecurrenceConstraint & frmAppointment.TextEdit5.Text & cCommonDesc.Words(2580) & frmAppointment.TextEdit6.Text & cCommonDesc.Words(2580) & frmAppointment.TextEdit7.Text & cCommonDesc.Words(2580)
                End If


        End Select

        strQstring = ""


        ' Each apostrophe in the built text is doubled, which SQL Server reads as one literal
        ' quote inside a quoted string. For example, O'Neil becomes O''Neil.
        strQstring = cCommonDesc.Words(2679) & intRecId & cCommonDesc.Words(2802) & strRecurrenceConstraint.Replace("'", "''") & cCommonDesc.Words(2807)

        Dim cmdExcecuteScalar As New SqlClient.SqlCommand()

        Try
            ' gConnection is opened only when it is closed. The command is bound to it afterwards,
            ' so it runs on the shared connection.
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            cmdExcecuteScalar.Connection = gConnection
            cmdExcecuteScalar.CommandText = strQstring
            Dim intNo As Integer
            intNo = cmdExcecuteScalar.ExecuteNonQuery
            ' The connection is closed and the command disposed on the success path here and again
            ' in the Catch, so both paths release them.
            gConnection.Close()
            cmdExcecuteScalar.Dispose()
        Catch ex As Exception
            gConnection.Close()
            cmdExcecuteScalar.Dispose()
            ' The failure is passed to CreateErrorEMailMessage with the stack trace and message
            ' and is not rethrown, so the caller gets no signal that the save failed.
            CreateErrorEMailMessage(cCommonDesc.Words(2812), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

#End Region

End Class
