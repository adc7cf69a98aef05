' Loads the program-wide settings from a single database row and holds them for the rest of the
' program: schedule grid and working hours, login and password rules, patient numbering, sixteen
' custom colours, appointment display, alerts, storage paths, scanner defaults and backup
' settings. GetProgramOptions runs the stored procedure usp_CheckProgramOptions on the shared
' connection gConnection. It reads the first row by column ordinal and passes each value through
' the matching property setter into a private field. Some values also go straight into globals
' (friendly name, interface-only flag, lunch times, recode warnings), so other code can see them
' without this object. GetProgramOptions must run before the properties are read; until then every
' field holds its type's default.
Imports System.Data.SqlClient

''' <summary>
''' Setters store whatever they are given without checks, so no property enforces a rule such as
''' GridStartTime being earlier than GridEndTime.
''' </summary>
Public Class clsProgramOptions
    Private mStartTime As DateTime
    Private mEndTime As DateTime
    Private mWorkStartTime As DateTime
    Private mWorkEndTime As DateTime
    Private mBusinessType As String
    Private mAutoLogOutUsers As Boolean
    ''' <summary>
    ''' Short holds at most 32767; the loader converts with CShort, so a larger stored value throws
    ''' OverflowException inside GetProgramOptions instead of wrapping.
    ''' </summary>
    Private mLogOutMinutes As Short
    Private mWeekdays As String
    Private mUsersMustLogin As Boolean
    Private mPasswordExpires As Boolean
    Private mPasswordExpireDays As Short
    Private mAutoGenerateNumbers As Boolean
    Private mNumberStyle As Short
    Private mEnableUserDefinedFields As Boolean
    Private mGridInterval As Short
    Private mEnforcePatientTypeDurations As Boolean
    Private mApptRestriction As Short
    Private mAllowDragging As Boolean
    Private mAllowDraggingResources As Boolean
    Private mAllowResizing As Boolean
    ''' <summary>
    ''' Declaring the upper bound as 15 gives sixteen slots, indices 0 to 15, and each slot has its
    ''' own property from CustomColor0 to CustomColor15.
    ''' </summary>
    Private mCustomColor(15) As Integer

    Private mSpellCheckerMode As Boolean
    Private mNotesPath As String
    Private mDisplayAddrOnAppt As Boolean
    Private mDisplayPhOnAppt As Boolean
    Private mDisplayApptTypeOnAppt As Boolean

    ''' <summary>
    ''' Kept as Integer while the public property is Short; the getter narrows with CShort, which
    ''' cannot overflow because the setter only accepts Short values.
    ''' </summary>
    Private mAlertCancelledNum As Integer
    Private mAlertsNoShow As Boolean
    Private mAlertsNoShowNum As Integer
    Private mImagesPath As String
    Private mScannerDefault As String
    Private mScannerShowTwain As Boolean
    Private mScannerClearImageBuffer As Boolean
    Private mScannerEnableFeeder As Boolean
    Private mScannerEnableDuplex As Boolean
    Private mScannerDPI As String
    Private mScannerPixelType As String
    Private mScannerOutputType As String
    Private mScannerTIFCompression As String
    Private mScannerAnnotation As String
    Private mScannerAnnotationAlign As Integer
    Private mScannerAnnotationAdd As Boolean

    ''' <summary>
    ''' GetProgramOptions never assigns this auto-property, so it stays False unless other code sets
    ''' it.
    ''' </summary>
    Public Property TravelAppointments() As Boolean
    ''' <summary>The folder the database backups go to (Options, Files tab).</summary>
    Public Property BackupFolder() As String = ""
    ''' <summary>The computer on which Options has the automatic backup ticked: the one whose timer backs the database up.</summary>
    Public Property BackupComputer() As String = ""
    Public Property GridStartTime() As DateTime
        Get
            Return mStartTime
        End Get
        Set(ByVal value As DateTime)
            mStartTime = value
        End Set
    End Property
    Public Property GridEndTime() As DateTime
        Get
            Return mEndTime
        End Get
        Set(ByVal value As DateTime)
            mEndTime = value
        End Set
    End Property
    Public Property WorkStartTime() As DateTime
        Get
            Return mWorkStartTime
        End Get
        Set(ByVal value As DateTime)
            mWorkStartTime = value
        End Set
    End Property
    Public Property WorkEndTime() As DateTime
        Get
            Return mWorkEndTime
        End Get
        Set(ByVal value As DateTime)
            mWorkEndTime = value
        End Set
    End Property
    Public Property BusinessType() As String
        Get
            Return mBusinessType
        End Get
        Set(ByVal value As String)
            mBusinessType = value
        End Set
    End Property
	
	''' <summary>
	''' Filled by GetProgramOptions from columns 70 to 72, or from the noon fallback when reading
	''' them fails.
	''' </summary>
	Public Property LunchStartTime() As System.DateTime
	
	Public Property LunchEndTime() As System.DateTime
	
	Public Property LunchSchedule() As Boolean

    ''' <summary>
    ''' Set from column 68 together with the global gDatabaseInterfaceOnly. DatabaseWorkStation on
    ''' the next line is not assigned by GetProgramOptions.
    ''' </summary>
    Public Property DatabaseInterfaceOnly() As Boolean
    Public Property DatabaseWorkStation() As String
	Public Property ScannerAnnotationAdd() As Boolean
		Get
			Return mScannerAnnotationAdd
		End Get
		Set(ByVal Value As Boolean)
			mScannerAnnotationAdd = Value
		End Set
	End Property
    ''' <summary>
    ''' Loaded through CInt of the column's string form. A stored 2 becomes "2" and then 2, while a
    ''' NULL becomes "" and makes CInt throw.
    ''' </summary>
    Public Property ScannerAnnotationAlign() As Integer
        Get
            Return mScannerAnnotationAlign
        End Get
        Set(ByVal Value As Integer)
            mScannerAnnotationAlign = Value
        End Set
    End Property
	Public Property ScannerAnnotation() As String
		Get
			Return mScannerAnnotation
		End Get
		Set(ByVal Value As String)
			mScannerAnnotation = Value
		End Set
	End Property
	
	Public Property ScannerTIFCompression() As String
		Get
			Return mScannerTIFCompression
		End Get
		Set(ByVal Value As String)
			mScannerTIFCompression = Value
		End Set
	End Property
	
	Public Property ScannerOutputType() As String
		Get
			Return mScannerOutputType
		End Get
		Set(ByVal Value As String)
			mScannerOutputType = Value
		End Set
	End Property
	
	Public Property ScannerPixelType() As String
		Get
			Return mScannerPixelType
		End Get
		Set(ByVal Value As String)
			mScannerPixelType = Value
		End Set
	End Property
	
	Public Property ScannerDPI() As String
		Get
			Return mScannerDPI
		End Get
		Set(ByVal Value As String)
			mScannerDPI = Value
		End Set
	End Property
	
	Public Property ScannerEnableDuplex() As Boolean
		Get
			Return mScannerEnableDuplex
		End Get
		Set(ByVal Value As Boolean)
			mScannerEnableDuplex = Value
		End Set
	End Property
	
	Public Property ScannerEnableFeeder() As Boolean
		Get
			Return mScannerEnableFeeder
		End Get
		Set(ByVal Value As Boolean)
			mScannerEnableFeeder = Value
		End Set
	End Property
	
	Public Property ScannerClearImageBuffer() As Boolean
		Get
			Return mScannerClearImageBuffer
		End Get
		Set(ByVal Value As Boolean)
			mScannerClearImageBuffer = Value
		End Set
	End Property
	
	Public Property ScannerShowTwain() As Boolean
		Get
			Return mScannerShowTwain
		End Get
		Set(ByVal Value As Boolean)
			mScannerShowTwain = Value
		End Set
	End Property
	
	Public Property ScannerDefault() As String
		Get
			Return mScannerDefault
		End Get
		Set(ByVal Value As String)
			mScannerDefault = Value
		End Set
	End Property
	
	Public Property  ImagesPath() As String
		Get
			Return mImagesPath
		End Get
		Set(ByVal Value As String)
			mImagesPath = Value
		End Set
	End Property
	
	''' <summary>
	''' Stored widened to Integer and narrowed back here; because the setter takes a Short, the
	''' round trip returns the same value.
	''' </summary>
	Public Property AlertsNoShowNum() As Short
		Get
			Return CShort(mAlertsNoShowNum)
		End Get
		Set(ByVal Value As Short)
			mAlertsNoShowNum = Value
		End Set
	End Property	
	
	Public Property AlertCancelledNum() As Short
		Get
			Return CShort(mAlertCancelledNum)
		End Get
		Set(ByVal Value As Short)
			mAlertCancelledNum = Value
		End Set
	End Property
	
	
	Public Property AlertsNoShow() As Boolean
		Get
			Return mAlertsNoShow
		End Get
		Set(ByVal Value As Boolean)
			mAlertsNoShow = Value
		End Set
	End Property

    ''' <summary>
    ''' Auto-property filled from column 45; unlike AlertsNoShow it has no explicit backing field.
    ''' </summary>
    Public Property AlertsCancelled() As Boolean

    Public Property AutoLogOutUsers() As Boolean
        Get
            Return mAutoLogOutUsers
        End Get
        Set(ByVal value As Boolean)
            mAutoLogOutUsers = value
        End Set
    End Property
    Public Property LogOutMinutes() As Short
        Get
            Return mLogOutMinutes
        End Get
        Set(ByVal value As Short)
            mLogOutMinutes = value
        End Set
    End Property
    ''' <summary>
    ''' Taken as-is from column 9 with GetString; a NULL there throws and stops the rest of the
    ''' load.
    ''' </summary>
    Public Property Weekdays() As String
        Get
            Return mWeekdays
        End Get
        Set(ByVal value As String)
            mWeekdays = value
        End Set
    End Property
    Public Property UsersMustLogin() As Boolean
        Get
            Return mUsersMustLogin
        End Get
        Set(ByVal value As Boolean)
            mUsersMustLogin = value
        End Set
    End Property
    Public Property PasswordExpireDays() As Short
        Get
            Return mPasswordExpireDays
        End Get
        Set(ByVal value As Short)
            mPasswordExpireDays = value
        End Set
    End Property
    Public Property PasswordExpires() As Boolean
        Get
            Return mPasswordExpires
        End Get
        Set(ByVal value As Boolean)
            mPasswordExpires = value
        End Set
    End Property
    Public Property AutoGeneratePatientNumbers() As Boolean
        Get
            Return mAutoGenerateNumbers
        End Get
        Set(ByVal value As Boolean)
            mAutoGenerateNumbers = value
        End Set
    End Property
    Public Property PatientNumberStyle() As Short
        Get
            Return mNumberStyle
        End Get
        Set(ByVal value As Short)
            mNumberStyle = value
        End Set
    End Property
    Public Property EnableUserDefinedFields() As Boolean
        Get
            Return mEnableUserDefinedFields
        End Get
        Set(ByVal value As Boolean)
            mEnableUserDefinedFields = value
        End Set
    End Property
    ''' <summary>
    ''' Read from column 8 with CShort, so a numeric column such as 15 arrives as the Short 15, and
    ''' a NULL throws InvalidCastException.
    ''' </summary>
    Public Property AppointmentGridInterval() As Short
        Get
            Return mGridInterval
        End Get
        Set(ByVal value As Short)
            mGridInterval = value
        End Set
    End Property
    Public Property EnforcePatientTypeDurations() As Boolean
        Get
            Return mEnforcePatientTypeDurations
        End Get
        Set(ByVal value As Boolean)
            mEnforcePatientTypeDurations = value
        End Set
    End Property
    Public Property AppointmentRestriction() As Short
        Get
            Return mApptRestriction
        End Get
        Set(ByVal value As Short)
            mApptRestriction = value
        End Set
    End Property
    Public Property AllowDragging() As Boolean
        Get
            Return mAllowDragging
        End Get
        Set(ByVal value As Boolean)
            mAllowDragging = value
        End Set
    End Property
    Public Property AllowDraggingResources() As Boolean
        Get
            Return mAllowDraggingResources
        End Get
        Set(ByVal value As Boolean)
            mAllowDraggingResources = value
        End Set
    End Property
    Public Property AllowResizing() As Boolean
        Get
            Return mAllowResizing
        End Get
        Set(ByVal value As Boolean)
            mAllowResizing = value
        End Set
    End Property
    ''' <summary>
    ''' Each CustomColorN property reads and writes slot N of mCustomColor. The loader fills slot N
    ''' from column 18 + N, so CustomColor5 comes from column 23.
    ''' </summary>
    Public Property CustomColor0() As Integer
        Get
            Return mCustomColor(0)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(0) = value
        End Set
    End Property
    Public Property CustomColor1() As Integer
        Get
            Return mCustomColor(1)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(1) = value
        End Set
    End Property
    Public Property CustomColor2() As Integer
        Get
            Return mCustomColor(2)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(2) = value
        End Set
    End Property
    Public Property CustomColor3() As Integer
        Get
            Return mCustomColor(3)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(3) = value
        End Set
    End Property
    Public Property CustomColor4() As Integer
        Get
            Return mCustomColor(4)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(4) = value
        End Set
    End Property
    Public Property CustomColor5() As Integer
        Get
            Return mCustomColor(5)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(5) = value
        End Set
    End Property
    Public Property CustomColor6() As Integer
        Get
            Return mCustomColor(6)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(6) = value
        End Set
    End Property
    Public Property CustomColor7() As Integer
        Get
            Return mCustomColor(7)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(7) = value
        End Set
    End Property
    Public Property CustomColor8() As Integer
        Get
            Return mCustomColor(8)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(8) = value
        End Set
    End Property
    Public Property CustomColor9() As Integer
        Get
            Return mCustomColor(9)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(9) = value
        End Set
    End Property
    Public Property CustomColor10() As Integer
        Get
            Return mCustomColor(10)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(10) = value
        End Set
    End Property
    Public Property CustomColor11() As Integer
        Get
            Return mCustomColor(11)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(11) = value
        End Set
    End Property
    Public Property CustomColor12() As Integer
        Get
            Return mCustomColor(12)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(12) = value
        End Set
    End Property
    Public Property CustomColor13() As Integer
        Get
            Return mCustomColor(13)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(13) = value
        End Set
    End Property
    Public Property CustomColor14() As Integer
        Get
            Return mCustomColor(14)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(14) = value
        End Set
    End Property
    Public Property CustomColor15() As Integer
        Get
            Return mCustomColor(15)
        End Get
        Set(ByVal value As Integer)
            mCustomColor(15) = value
        End Set
    End Property
    Public Property SpellCheckerMode() As Boolean
        Get
            Return mSpellCheckerMode
        End Get
        Set(ByVal value As Boolean)
            mSpellCheckerMode = value
        End Set
    End Property
    Public Property NotesPath() As String
        Get
            Return mNotesPath
        End Get
        Set(ByVal value As String)
            mNotesPath = value
        End Set
    End Property
    Public Property DisplayAddrOnAppt() As Boolean
        Get
            Return mDisplayAddrOnAppt
        End Get
        Set(ByVal value As Boolean)
            mDisplayAddrOnAppt = value
        End Set
    End Property
    Public Property DisplayPhOnAppt() As Boolean
        Get
            Return mDisplayPhOnAppt
        End Get
        Set(ByVal value As Boolean)
            mDisplayPhOnAppt = value
        End Set
    End Property
    Public Property DisplayApptTypeOnAppt() As Boolean
        Get
            Return mDisplayApptTypeOnAppt
        End Get
        Set(ByVal value As Boolean)
            mDisplayApptTypeOnAppt = value
        End Set
    End Property
    ''' <summary>
    ''' Runs the options procedure and copies the first returned row into the properties and several
    ''' globals. Any exception is caught and reported, not rethrown. Properties assigned before the
    ''' failing column keep their new values, and later ones keep what they held before the call.
    ''' </summary>
    Public Sub GetProgramOptions()
        Dim sSQL As String
        Dim cmdProgramOptions As SqlCommand
        Dim dtrProgramOptions As SqlDataReader


        sSQL = "usp_CheckProgramOptions"
        cmdProgramOptions = New SqlCommand(sSQL, gConnection)
        ' StoredProcedure makes SqlClient treat sSQL as the name of a procedure rather than as SQL
        ' text.
        cmdProgramOptions.CommandType = CommandType.StoredProcedure

        Try

            ' The command's Connection is gConnection itself, so this opens the shared connection,
            ' and only when it is Closed. Calling Open on an already open connection would throw.
            If gConnection.State = ConnectionState.Closed Then
                cmdProgramOptions.Connection.Open()
            End If
            ' The reader keeps the connection busy until it is closed, so no other command can use
            ' gConnection while this method is reading.
            dtrProgramOptions = cmdProgramOptions.ExecuteReader

            ' Only one row is consumed. If the procedure returns no rows, nothing is assigned and
            ' every property keeps its previous value.
            If dtrProgramOptions.Read Then
				
				' The row is applied only when its first column is not NULL; otherwise all
				' properties stay as they were.
				If Not dtrProgramOptions.IsDBNull(0) Then
					If Not dtrProgramOptions.IsDBNull(0) Then
						BusinessType = dtrProgramOptions.GetString(1)
						' CBool and CShort on a DBNull value throw InvalidCastException, which
						' jumps to the outer Catch and leaves every later property unassigned.
						PasswordExpires = CBool(dtrProgramOptions.GetValue(2))
						PasswordExpireDays = CShort(dtrProgramOptions.GetValue(3))
						
						' GetDateTime needs a datetime column, and a NULL throws, so the grid and
						' work hours must always be stored.
						GridStartTime = dtrProgramOptions.GetDateTime(4)
						GridEndTime = dtrProgramOptions.GetDateTime(5)
						WorkStartTime = dtrProgramOptions.GetDateTime(6)
						WorkEndTime = dtrProgramOptions.GetDateTime(7)
					
						AppointmentGridInterval = CShort(dtrProgramOptions.GetValue(8))
					

						Weekdays = dtrProgramOptions.GetString(9)
						UsersMustLogin = CBool(dtrProgramOptions.GetValue(10))
						AutoGeneratePatientNumbers = CBool(dtrProgramOptions.GetValue(11))
						' Every read is by ordinal, so the procedure's column order is a fixed
						' contract: inserting a column before any used one shifts each later read
						' onto the wrong value.
						PatientNumberStyle = CShort(dtrProgramOptions.GetValue(13))
						AutoLogOutUsers = CBool(dtrProgramOptions.GetValue(14))
						LogOutMinutes = CShort(dtrProgramOptions.GetValue(15))
						EnableUserDefinedFields = CBool(dtrProgramOptions.GetValue(16))
						EnforcePatientTypeDurations = CBool(dtrProgramOptions.GetValue(17))

						' Columns 18 to 33 map in order onto CustomColor0 to CustomColor15; for
						' example, column 25 feeds CustomColor7.
						CustomColor0 = CInt(dtrProgramOptions.GetValue(18))
						CustomColor1 = CInt(dtrProgramOptions.GetValue(19))
						CustomColor2 = CInt(dtrProgramOptions.GetValue(20))
						CustomColor3 = CInt(dtrProgramOptions.GetValue(21))
						CustomColor4 = CInt(dtrProgramOptions.GetValue(22))
						CustomColor5 = CInt(dtrProgramOptions.GetValue(23))
						CustomColor6 = CInt(dtrProgramOptions.GetValue(24))
						CustomColor7 = CInt(dtrProgramOptions.GetValue(25))
						CustomColor8 = CInt(dtrProgramOptions.GetValue(26))
						CustomColor9 = CInt(dtrProgramOptions.GetValue(27))
						CustomColor10 = CInt(dtrProgramOptions.GetValue(28))
						CustomColor11 = CInt(dtrProgramOptions.GetValue(29))
						CustomColor12 = CInt(dtrProgramOptions.GetValue(30))
						CustomColor13 = CInt(dtrProgramOptions.GetValue(31))
						CustomColor14 = CInt(dtrProgramOptions.GetValue(32))
						CustomColor15 = CInt(dtrProgramOptions.GetValue(33))

                        ' Stored as a Short code; this class only holds it, and the meaning of
                        ' each value lies with the code that reads AppointmentRestriction.
                        AppointmentRestriction = CShort(dtrProgramOptions.GetValue(34))
						AllowDragging = CBool(dtrProgramOptions.GetValue(35))
						AllowDraggingResources = CBool(dtrProgramOptions.GetValue(36))
						AllowResizing = CBool(dtrProgramOptions.GetValue(37))
                       
                        SpellCheckerMode = CBool(dtrProgramOptions.GetValue(39))

                        ' Concatenating with "" turns a DBNull into an empty string, so a NULL
                        ' path gives "" instead of an exception; the same idiom is used for the
                        ' other text columns below.
                        NotesPath = "" & dtrProgramOptions.GetValue(40)

                        DisplayAddrOnAppt = CBool(dtrProgramOptions.GetValue(42))
                        DisplayPhOnAppt = CBool(dtrProgramOptions.GetValue(43))
                        DisplayApptTypeOnAppt = CBool(dtrProgramOptions.GetValue(44))

                        AlertsCancelled = CBool(dtrProgramOptions.GetValue(45))
                        AlertCancelledNum = CShort(dtrProgramOptions.GetValue(46))
						
                        AlertsNoShow = CBool(dtrProgramOptions.GetValue(47))
                        AlertsNoShowNum = CShort(dtrProgramOptions.GetValue(48))

                        ImagesPath = "" & dtrProgramOptions.GetValue(50)
																								
                        ' The scanner defaults are held as text. DPI, pixel type, output type and
                        ' compression keep the column's string form rather than being parsed, and
                        ' a NULL gives "".
                        ScannerDefault = "" & dtrProgramOptions.GetValue(52)
                        ScannerShowTwain = CBool(dtrProgramOptions.GetValue(53))
                        ScannerClearImageBuffer = CBool(dtrProgramOptions.GetValue(54))
                        ScannerEnableFeeder = CBool(dtrProgramOptions.GetValue(55))
                        ScannerEnableDuplex = CBool(dtrProgramOptions.GetValue(56))
                        ScannerDPI = "" & dtrProgramOptions.GetValue(57)
                        ScannerPixelType = "" & dtrProgramOptions.GetValue(58)
                        ScannerOutputType = "" & dtrProgramOptions.GetValue(59)
                        ScannerTIFCompression = "" & dtrProgramOptions.GetValue(60)
                        ScannerAnnotation = "" & dtrProgramOptions.GetValue(61)
                        ScannerAnnotationAdd = CBool(dtrProgramOptions.GetValue(62))
						' Unlike the text columns, the string form is converted again, so the "" &
						' idiom does not protect this value from NULL.
						ScannerAnnotationAlign = CInt("" & dtrProgramOptions.GetValue(63))

                        ' The friendly name goes straight into a global and is upper-cased, so
                        ' "clinic" becomes "CLINIC"; an empty value stays empty.
                        gUserFriendlyName = "" & dtrProgramOptions.GetValue(67)
                        If gUserFriendlyName <> "" Then
                            gUserFriendlyName = UCase(gUserFriendlyName)
                        End If

                        'Set up gDatabaseInterfaceOnly
                        DatabaseInterfaceOnly = CBool("" & dtrProgramOptions.GetValue(68))
                        ' Both read column 68. The property converts through the value's string
                        ' form ("True" or "False" for a bit column), and the global converts the
                        ' raw value, so for a bit column both end up equal.
                        gDatabaseInterfaceOnly = CBool(dtrProgramOptions.GetValue(68))


                        ' The inner Try lets missing or NULL lunch columns fall back to defaults
                        ' without aborting the rest of the load. Both branches copy the properties
                        ' into the gLunch globals, so after this block the globals match the
                        ' properties.
                        Try
                            LunchSchedule = CBool(dtrProgramOptions.GetValue(70))
                            LunchStartTime = dtrProgramOptions.GetDateTime(71)
                            LunchEndTime = dtrProgramOptions.GetDateTime(72)

                            gLunchSchedule = LunchSchedule
                            gLunchStartTime = LunchStartTime
                            gLunchEndTime = LunchEndTime
                        Catch
                            LunchSchedule = False
                            ' A time-only string gives a date on the first day of year 1 at noon.
                            ' Equal start and end times describe a zero-length lunch, which
                            ' together with LunchSchedule = False turns the break off.
                            LunchStartTime = CDate("12:00:00 PM")
                            LunchEndTime = CDate("12:00:00 PM")
                            gLunchSchedule = LunchSchedule
                            gLunchStartTime = LunchStartTime
                            gLunchEndTime = LunchEndTime
                        End Try
                        

                        ' These reads sit outside any inner Try, so a missing column here throws
                        ' to the outer Catch, while a NULL becomes "" through the concatenation.
                        BackupFolder = "" & dtrProgramOptions.GetValue(73)
                        BackupComputer = "" & dtrProgramOptions.GetValue(76)

                        ' If column 75 is missing, NULL or not convertible, the warnings are
                        ' switched off instead of failing the load.
                        Try
                            gEnableLocalRecodeWarnings = CBool(dtrProgramOptions.GetValue(75))
                        Catch
                            gEnableLocalRecodeWarnings = False
                        End Try

                    End If
				End If
					
				
            End If
            ' On success the reader is closed first, which frees gConnection, and then the
            ' connection is closed.
            dtrProgramOptions.Close()
            cmdProgramOptions = Nothing
            gConnection.Close()


        Catch exError As Exception
            ' The error path closes the shared connection and reports the exception's stack trace
            ' and message through CreateErrorEMailMessage; the caller gets no exception and cannot
            ' tell that the load stopped part way.
            cmdProgramOptions = Nothing
            gConnection.Close()
			
            CreateErrorEMailMessage("clsProgramOptions", exError.StackTrace, exError.Message, True, "")
        End Try

        ' Runs after both the success and error paths. SqlConnection.Close on an already closed
        ' connection does nothing, so gConnection ends closed either way.
        cmdProgramOptions = Nothing
        gConnection.Close()

    End Sub

End Class
