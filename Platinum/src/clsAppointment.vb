' Holds the details of one scheduler appointment and its patient, and fills them from two places:
' the DevExpress scheduler on frmMain, by hit-testing a mouse point or taking the first selected
' appointment, and SQL Server stored procedures run over the shared gConnection.
' GetAppointmentInformation reads the appointment's backing DataRowView. It then calls GetCategory
' for the type name and GetAppointmentByID for the patient fields, and finally looks up the
' entering user through clsUser. Each database method opens gConnection only if it is closed and
' closes it when done, even if it was open on entry. Failures are passed to
' CreateErrorEMailMessage and not rethrown, so callers get partly filled fields or default return
' values.
Imports Microsoft.Office.Interop
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.Storage


Public Class clsAppointment
    Private AlertId As Integer
    Private _ResourceId As Integer
    Private _PatientName As String
    Private _LastNameFirst As String
    Private _Address As String
    Private _City As String
    Private _State As String
    Private _Zip As String
    ''' <summary>
    ''' Built in GetAppointmentByID as "City, State Zip" from three separate columns, not read as
    ''' one value.
    ''' </summary>
    Private _CityStateZip As String
    Private _HomePhone As String
    Private _CellPhone As String
    Private _WorkPhone As String
    Private _OtherPhone As String
    Private _Email As String
    Private _InsuranceName As String
    Private _InsuranceGroup As String
    Private _InsurancePolicy As String
    Private _CoPay As String
    Private _Deduct As String
    Private _ApptCreatedDate As String
    ''' <summary>
    ''' Backing field shared by both the ApptTransportation and Transportation properties, so
    ''' setting either one changes the other.
    ''' </summary>
    Private _ApptTransportation As String
    Private _TransportationAddress As String
    Private _ApptRemarks As String
    Private _DateEntered As String
    Private _EnteredBy As String
    Private _AppointmentStatus As String
    Private _ApptType As String
    Private _PatientRemarks As String
    Private _Status As Integer
    Private _Label As Integer
    Private _PatientId As Integer
    Private _EnteredByUserId As Integer
    ''' <summary>
    ''' Kept as text; GetAppointmentByUniqueID assigns database values here through Visual Basic's
    ''' implicit conversion to String, so date arithmetic needs the text parsed back.
    ''' </summary>
    Private _AppointmentStartDate, _AppointmentEndDate As String
    Private _AllDay As Boolean
    Private _Description As String
    ''' <summary>
    ''' Backing field read and written by the ResourceId property.
    ''' </summary>
    Private _ResourceIds As Integer
    Private _TransportationNeeded As Boolean
    Private _RecurrenceId As Integer
    Private _LocationId As Integer

    Public Property RecurrenceId() As Integer
        Get
            Return _RecurrenceId
        End Get
        Set(ByVal value As Integer)
            _RecurrenceId = value
        End Set
    End Property

    Public Property LocationId() As Integer
        Get
            Return _LocationId
        End Get
        Set(ByVal value As Integer)
            _LocationId = value
        End Set
    End Property

    Public Property TransportationNeeded() As Boolean
        Get
            Return _TransportationNeeded
        End Get
        Set(ByVal value As Boolean)
            _TransportationNeeded = value
        End Set
    End Property
    ''' <summary>
    ''' GetAppointmentByUniqueID fills this from column 10 of its result row.
    ''' </summary>
    Public Property ResourceId() As Integer
        Get
            Return _ResourceIds
        End Get
        Set(ByVal value As Integer)
            _ResourceIds = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Public Property AllDay() As Boolean
        Get
            Return _AllDay
        End Get
        Set(ByVal value As Boolean)
            _AllDay = value
        End Set
    End Property
    Public Property AppointmentEndDate() As String
        Get
            Return _AppointmentEndDate
        End Get
        Set(ByVal value As String)
            _AppointmentEndDate = value
        End Set
    End Property
    Public Property AppointmentStartDate() As String
        Get
            Return _AppointmentStartDate
        End Get
        Set(ByVal value As String)
            _AppointmentStartDate = value
        End Set
    End Property
    Public Property EnteredByUserId() As Integer
        Get
            Return _EnteredByUserId
        End Get
        Set(ByVal value As Integer)
            _EnteredByUserId = value
        End Set
    End Property
    Public Property PatientId() As Integer
        Get
            Return _PatientId
        End Get
        Set(ByVal value As Integer)
            _PatientId = value
        End Set
    End Property

    ''' <summary>
    ''' GetAppointmentInformation maps the label column to a name through
    ''' SchedulingHelpers.AppointmentStatus and stores that name in AppointmentStatus.
    ''' </summary>
    Public Property Label() As Integer
        Get
            Return _Label
        End Get
        Set(ByVal value As Integer)
            _Label = value
        End Set
    End Property
    ''' <summary>
    ''' In GetAppointmentInformation the status column value picks a row position in GetCategory,
    ''' and the result is stored in ApptType.
    ''' </summary>
    Public Property Status() As Integer
        Get
            Return _Status
        End Get
        Set(ByVal value As Integer)
            _Status = value
        End Set
    End Property
    Public Property PatientName() As String
        Get
            Return _PatientName
        End Get
        Set(ByVal value As String)
            _PatientName = value
        End Set
    End Property
    Public Property LastNameFirst() As String
        Get
            Return _LastNameFirst
        End Get
        Set(ByVal value As String)
            _LastNameFirst = value
        End Set
    End Property
    Public Property Address() As String
        Get
            Return _Address
        End Get
        Set(ByVal value As String)
            _Address = value
        End Set
    End Property
    Public Property CityStateZip() As String
        Get
            Return _CityStateZip
        End Get
        Set(ByVal value As String)
            _CityStateZip = value
        End Set
    End Property
    ''' <summary>
    ''' The phone properties hold text formatted as three, three and four digits joined by dashes,
    ''' or an empty string when formatting failed.
    ''' </summary>
    Public Property HomePhone() As String
        Get
            Return _HomePhone
        End Get
        Set(ByVal value As String)
            _HomePhone = value
        End Set
    End Property
    Public Property CellPhone() As String
        Get
            Return _CellPhone
        End Get
        Set(ByVal value As String)
            _CellPhone = value
        End Set
    End Property
    Public Property WorkPhone() As String
        Get
            Return _WorkPhone
        End Get
        Set(ByVal value As String)
            _WorkPhone = value
        End Set
    End Property
    Public Property OtherPhone() As String
        Get
            Return _OtherPhone
        End Get
        Set(ByVal value As String)
            _OtherPhone = value
        End Set
    End Property
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property
    Public Property InsuranceName() As String
        Get
            Return _InsuranceName
        End Get
        Set(ByVal value As String)
            _InsuranceName = value
        End Set
    End Property
    Public Property InsuranceGroup() As String
        Get
            Return _InsuranceGroup
        End Get
        Set(ByVal value As String)
            _InsuranceGroup = value
        End Set
    End Property
    Public Property InsurancePolicy() As String
        Get
            Return _InsurancePolicy
        End Get
        Set(ByVal value As String)
            _InsurancePolicy = value
        End Set
    End Property
    ''' <summary>
    ''' CoPay and Deduct are read with GetValue, so a numeric database column arrives here as its
    ''' text form.
    ''' </summary>
    Public Property CoPay() As String
        Get
            Return _CoPay
        End Get
        Set(ByVal value As String)
            _CoPay = value
        End Set
    End Property
    Public Property Deduct() As String
        Get
            Return _Deduct
        End Get
        Set(ByVal value As String)
            _Deduct = value
        End Set
    End Property
    Public Property ApptCreatedDate() As String
        Get
            Return _ApptCreatedDate
        End Get
        Set(ByVal value As String)
            _ApptCreatedDate = value
        End Set
    End Property

    Public Property ApptTransportation() As String
        Get
            Return _ApptTransportation
        End Get
        Set(ByVal value As String)
            _ApptTransportation = value
        End Set
    End Property
    Public Property ApptRemarks() As String
        Get
            Return _ApptRemarks
        End Get
        Set(ByVal value As String)
            _ApptRemarks = value
        End Set
    End Property
    Public Property DateEntered() As String
        Get
            Return _DateEntered
        End Get
        Set(ByVal value As String)
            _DateEntered = value
        End Set
    End Property
    Public Property EnteredBy() As String
        Get
            Return _EnteredBy
        End Get
        Set(ByVal value As String)
            _EnteredBy = value
        End Set
    End Property
    ''' <summary>
    ''' Same storage as ApptTransportation; GetAppointmentInformation stores "Yes" or "No" here,
    ''' while GetAppointmentByUniqueID stores the raw column value.
    ''' </summary>
    Public Property Transportation() As String
        Get
            Return _ApptTransportation
        End Get
        Set(ByVal value As String)
            _ApptTransportation = value
        End Set
    End Property
    Public Property TransportationAddress() As String
        Get
            Return _TransportationAddress
        End Get
        Set(ByVal value As String)
            _TransportationAddress = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the enum member name for the label value, or the number as digits when the enum has no
    ''' member for it.
    ''' </summary>
    Public Property AppointmentStatus() As String
        Get
            Return _AppointmentStatus
        End Get
        Set(ByVal value As String)
            _AppointmentStatus = value
        End Set
    End Property
    Public Property ApptType() As String
        Get
            Return _ApptType
        End Get
        Set(ByVal value As String)
            _ApptType = value
        End Set
    End Property
    Public Property PatientRemarks() As String
        Get
            Return _PatientRemarks
        End Get
        Set(ByVal value As String)
            _PatientRemarks = value
        End Set
    End Property
    ''' <summary>
    ''' Hit-tests e.Location in the active view of frmMain's scheduler and acts only when the point
    ''' is on appointment content. For a normal appointment it copies fields from the appointment's
    ''' own data row and then loads patient and user details. For any other appointment type it only
    ''' reads the UniqueID from the recurrence pattern's row and loads patient details, leaving the
    ''' appointment-level fields as they were.
    ''' </summary>
    Public Sub GetAppointmentInformation(ByVal e As System.Object)
        ' This Sub is for getting the information of the appointment.
        ' Timeline is Left to Right
        ' Medium, Monthly, More is Top to Bottom

        Dim vi As SchedulerViewInfoBase = frmMain.SchedulerControl1.ActiveView.ViewInfo
        Dim hi As SchedulerHitInfo = vi.CalcHitInfo(e.Location, False)
        Dim ApptId As Integer
        Dim uid As Integer
        Dim citem As String
        Dim utype As Long
        Dim intLabel As Integer

        Try
            ' Clicks on empty cells, headers or other areas leave every field unchanged.
            If (hi.HitTest = SchedulerHitTest.AppointmentContent) Then
                ' Only Normal appointments have their own data row read here; occurrences of a
                ' series take their row from RecurrencePattern in the Else branch.
                Dim apptKind As AppointmentType = (CType(hi.ViewInfo, AppointmentViewInfo).Appointment.Type)
                If (apptKind = AppointmentType.Normal) Then

                    ' Each read fetches the source object again and casts it to DataRowView. A
                    ' non-numeric UniqueID, or a source that is not a DataRowView, throws and ends
                    ' up in the Catch below.
                    utype = CType(CType(hi.ViewInfo, AppointmentViewInfo).Appointment.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), System.Data.DataRowView)(frmMain.AppointmentColumns.UniqueID).ToString()
                    uid = CType(CType(hi.ViewInfo, AppointmentViewInfo).Appointment.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), System.Data.DataRowView)(frmMain.AppointmentColumns.UserId).ToString
                    ApptId = CType(CType(hi.ViewInfo, AppointmentViewInfo).Appointment.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), System.Data.DataRowView)(frmMain.AppointmentColumns.ResourceId).ToString
                    ' Concatenating with "" guarantees a String result.
                    DateEntered = "" & CType(CType(hi.ViewInfo, AppointmentViewInfo).Appointment.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), System.Data.DataRowView)(frmMain.AppointmentColumns.DateEntered).ToString
                    Transportation = "" & CType(CType(hi.ViewInfo, AppointmentViewInfo).Appointment.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), System.Data.DataRowView)(frmMain.AppointmentColumns.Transportation).ToString

                    ' Only the exact text "on" becomes "Yes"; an empty value or any other text
                    ' becomes "No".
                    If Transportation = "on" Then
                        Transportation = "Yes"
                    Else
                        Transportation = "No"
                    End If

                    ' Keeps at most 25 characters, so a 30-character address is cut to its first
                    ' 25.
                    TransportationAddress = Left("" & CType(CType(hi.ViewInfo, AppointmentViewInfo).Appointment.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), System.Data.DataRowView)(frmMain.AppointmentColumns.TransportationAddress).ToString, 25)
                    ' The label text is cut to 25 characters and then converted to Integer, so
                    ' label text "3" gives 3 and non-numeric text throws.
                    intLabel = Left("" & CType(CType(hi.ViewInfo, AppointmentViewInfo).Appointment.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), System.Data.DataRowView)(frmMain.AppointmentColumns.Label).ToString(), 25)
                    ' The status is converted to Integer and held as text in citem, then converted
                    ' back to Integer when passed to GetCategory.
                    citem = CInt(CType(CType(hi.ViewInfo, AppointmentViewInfo).Appointment.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), System.Data.DataRowView)(frmMain.AppointmentColumns.Status).ToString())
                    ' The description is prefixed with a line break, so it begins on its own line
                    ' when appended after other text.
                    ApptRemarks = vbCrLf & CType(CType(hi.ViewInfo, AppointmentViewInfo).Appointment.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), System.Data.DataRowView)(frmMain.AppointmentColumns.Description).ToString()

                    ' GetCategory opens and closes gConnection before GetAppointmentByID reopens
                    ' it below.
                    ApptType = GetCategory(citem)

                    ' Label is status ((Status2 = (Pending, Confirmed, Waiting to Pay, Doctor Hold, Specialist Hold, Cancelled, Done))
                    AppointmentStatus = CType(intLabel, SchedulingHelpers.AppointmentStatus).ToString

                    ' Passes the row's UniqueID as @id1 to fill the patient and insurance fields.
                    GetAppointmentByID(utype)

                    'EnteredBy
                    Dim objconsuluser As New clsUser
                    objconsuluser.GetUserInfoByUserId(uid)
                    EnteredBy = "" & objconsuluser.FirstName
                    ' The middle initial is added only when present, giving "First M Last" or
                    ' "First Last" without a double space.
                    If Not objconsuluser.MiddleInitial = "" Then EnteredBy &= " " & objconsuluser.MiddleInitial
                    EnteredBy &= " " & objconsuluser.LastName
                Else
                    ' Recurring appointments share one pattern row, so the UniqueID of the pattern
                    ' is used for the patient lookup.
                    utype = CType(CType(hi.ViewInfo, AppointmentViewInfo).Appointment.RecurrencePattern.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), System.Data.DataRowView)(frmMain.AppointmentColumns.UniqueID).ToString()
                    GetAppointmentByID(utype)
                End If
            End If

        Catch ex As Exception
            ' Any exception is reported and swallowed; fields assigned before the failure keep
            ' their new values.
            CreateErrorEMailMessage("Information", ex.StackTrace, ex.Message, True, "")

        End Try

    End Sub

    ''' <summary>
    ''' Runs qsp_d_GetAppointmentCategory without parameters and returns column 1 of the row at
    ''' zero-based position intLabel, cut to 20 characters. For example, intLabel 2 stops on the
    ''' third row. If there are fewer rows, or intLabel is negative, the loop runs to the end and
    ''' the last row's name is returned. No rows, or an early failure, gives "".
    ''' </summary>
    Public Function GetCategory(ByVal intLabel As Integer) As String

        'Get labels easthetic name
        Dim sqlString As String = "qsp_d_GetAppointmentCategory"

        Dim cmd As New SqlClient.SqlCommand(sqlString, gConnection)
        Dim dt As SqlClient.SqlDataReader
        Dim objectname As String = ""
        Dim count As Integer = 0
        Dim category As String = ""
        cmd.CommandType = CommandType.StoredProcedure

        Try
            ' Opens only a Closed connection; a connection in any other state is used as it is.
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If

            dt = cmd.ExecuteReader()
            ' Each row overwrites objectname before the position test, so on exit it holds the
            ' name of the matching row or of the last row read.
            While dt.Read()
                objectname = dt.GetString(1)
                If count = intLabel Then
                    Exit While
                End If
                count = count + 1
            End While
            ' Left caps the name at 20 characters and returns shorter names whole.
            category = Left(objectname, 20)

            dt.Close()

            cmd = Nothing
            ' Closes the shared connection even when it was already open on entry, so code that
            ' needs gConnection open afterwards must reopen it.
            gConnection.Close()
        Catch ex As Exception
            cmd = Nothing
            gConnection.Close()
            CreateErrorEMailMessage("GetCategory", ex.StackTrace, ex.Message, True, "")
        End Try
        ' Runs after both the normal and the error path; closing an already closed SqlConnection
        ' has no effect.
        cmd = Nothing
        gConnection.Close()
        Return category
    End Function

    ''' <summary>
    ''' Hit-tests e.Location with True as the second argument and returns the start of the interval
    ''' of the view element under the point, such as a time cell. If the lookup throws, the error is
    ''' reported and DateTime's default value is returned.
    ''' </summary>
    Public Function GetAppointmentStartTime(ByVal e As System.Object) As DateTime

        Dim vi As SchedulerViewInfoBase = frmMain.SchedulerControl1.ActiveView.ViewInfo
        Dim hi As SchedulerHitInfo = vi.CalcHitInfo(e.Location, False)
        Dim startTime As DateTime

        Try
            Dim viStart As SchedulerViewInfoBase = frmMain.SchedulerControl1.ActiveView.ViewInfo
            Dim hiStart As SchedulerHitInfo = viStart.CalcHitInfo(e.Location, True)
            startTime = hiStart.ViewInfo.Interval.Start
        Catch ex As Exception
            CreateErrorEMailMessage("Information", ex.StackTrace, ex.Message, True, "")
        End Try

        Return startTime
    End Function

    ''' <summary>
    ''' Uses the same hit test as GetAppointmentStartTime but returns the Resource of the element
    ''' under the point, or Nothing if the lookup throws.
    ''' </summary>
    Public Function GetAppointmentResource(ByVal e As System.Object) As Resource

        Dim aResource As Resource
        Dim vi As SchedulerViewInfoBase = frmMain.SchedulerControl1.ActiveView.ViewInfo
        Dim hi As SchedulerHitInfo = vi.CalcHitInfo(e.Location, False)
        aResource = Nothing
        Try
            Dim viStart As SchedulerViewInfoBase = frmMain.SchedulerControl1.ActiveView.ViewInfo
            Dim hiStart As SchedulerHitInfo = viStart.CalcHitInfo(e.Location, True)


            aResource = hiStart.ViewInfo.Resource

        Catch ex As Exception
            CreateErrorEMailMessage("Information", ex.StackTrace, ex.Message, True, "")
        End Try

        Return aResource
    End Function

    Public Sub GetAppointmentByID(ByVal PId As Long)
        Dim sqlString As String = "qsp_s_GetAppointmentByRecurrencePatternId"
        Dim dt As SqlClient.SqlDataReader
        Dim cmd As New SqlClient.SqlCommand(sqlString, gConnection)
        Dim phonenos As String
        phonenos = ""
        ' Reset here because the address line is built by appending; without the reset, repeated
        ' calls would start from old text.
        CityStateZip = ""

        cmd.CommandType = CommandType.StoredProcedure
        Dim PId1 As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@id1", PId)

        Try
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If

            dt = cmd.ExecuteReader()

            If dt.Read Then
                If Not dt.IsDBNull(0) Then
                    PatientName = "" & dt.GetString(0)    'PatientName

                    If Not dt.IsDBNull(1) Then Address = "" & Trim(dt.GetString(1))    'Address
                    ' Example: "Springfield", "IL", "62701" give "Springfield, IL 62701". If state
                    ' and zip are null, the text "Springfield, " is trimmed to "Springfield,".
                    If Not dt.IsDBNull(2) Then CityStateZip = "" & dt.GetString(2) & ", " 'CityStateZip
                    If Not dt.IsDBNull(3) Then CityStateZip &= "" & dt.GetString(3) & " "
                    If Not dt.IsDBNull(4) Then CityStateZip &= "" & dt.GetString(4)
                    CityStateZip = "" & Trim(CityStateZip)
                    Try
                        ' A ten-digit string "5551234567" becomes "555-123-4567", and characters
                        ' past the tenth are dropped. A shorter string throws in Substring, and
                        ' the Catch sets the phone to "".
                        If Not dt.IsDBNull(5) Then HomePhone = "" & dt.GetString(5).Substring(0, 3) & "-" & dt.GetString(5).Substring(3, 3) & "-" & dt.GetString(5).Substring(6, 4)
                    Catch
                        HomePhone = ""
                    End Try
                    Try
                        If Not dt.IsDBNull(6) Then CellPhone = "" & dt.GetString(6).Substring(0, 3) & "-" & dt.GetString(6).Substring(3, 3) & "-" & dt.GetString(6).Substring(6, 4)
                    Catch
                        CellPhone = ""
                    End Try
                    Try
                        If Not dt.IsDBNull(7) Then WorkPhone = "" & dt.GetString(7).Substring(0, 3) & "-" & dt.GetString(7).Substring(3, 3) & "-" & dt.GetString(7).Substring(6, 4)
                    Catch
                        WorkPhone = ""
                    End Try
                    Try
                        ' Column 8 is appended after a space to the formatted work phone; if
                        ' reading it fails, the whole WorkPhone is cleared.
                        If Not dt.IsDBNull(8) Then WorkPhone &= " " & dt.GetString(8)
                    Catch
                        WorkPhone = ""
                    End Try

                    If Not dt.IsDBNull(9) Then Email = "" & dt.GetString(9)
                    If Not dt.IsDBNull(10) Then LastNameFirst = "" & dt.GetString(10)
                    Try
                        If Not dt.IsDBNull(11) Then OtherPhone = "" & dt.GetString(11).Substring(0, 3) & "-" & dt.GetString(11).Substring(3, 3) & "-" & dt.GetString(11).Substring(6, 4)
                    Catch
                        OtherPhone = ""
                    End Try

                    If Not dt.IsDBNull(12) Then InsuranceName = "" & dt.GetString(12)
                    If Not dt.IsDBNull(13) Then InsuranceGroup = "" & dt.GetString(13)
                    If Not dt.IsDBNull(14) Then InsurancePolicy = "" & dt.GetString(14)
                    ' GetValue accepts any column type, and the concatenation renders it as text.
                    If Not dt.IsDBNull(15) Then CoPay = "" & dt.GetValue(15)
                    If Not dt.IsDBNull(16) Then Deduct = "" & dt.GetValue(16)
                    If Not dt.IsDBNull(17) Then PatientRemarks = "" & dt.GetString(17)

                End If
            End If

            dt.Close()

            ' Both the success path and the Catch close gConnection, and it is closed again after
            ' the Try block.
            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            cmd = Nothing
            gConnection.Close()
            CreateErrorEMailMessage("Information", ex.StackTrace, ex.Message, True, "")
        End Try
        cmd = Nothing
        gConnection.Close()

    End Sub

    ''' <summary>
    ''' Takes the first selected appointment in frmMain's scheduler and reads its UniqueID, user id
    ''' and entry date, from its own row or from its recurrence pattern's row. It then shows
    ''' frmQVPopUp modally with the user's name and the entry date. With no selection,
    ''' SelectedAppointments(0) throws and the error is reported instead.
    ''' </summary>
    Public Sub GetAppointmentInformationQV()

        Dim mdate As DateTime
        Dim objconsuluser As clsUser
        Dim UniqueId As Long
        ' This local has the same name as the EnteredByUserId property, so assignments below go to
        ' the local and leave the property unchanged.
        Dim EnteredByUserId As Integer
        Dim tmpAppointment As New clsAppointment
        objconsuluser = New clsUser

        Dim DisplayString As String
        Try
            Dim citem As Appointment = frmMain.SchedulerControl1.SelectedAppointments(0)

            Dim apptKind As AppointmentType = citem.Type
            If (apptKind = AppointmentType.Normal) Then

                UniqueId = CType(citem.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), DataRowView)(frmMain.AppointmentColumns.UniqueID).ToString()
                EnteredByUserId = CType(citem.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), DataRowView)(frmMain.AppointmentColumns.UserId).ToString()
                ' The entry date column is converted to DateTime; a DBNull value throws and ends
                ' up in the Catch.
                mdate = CType(citem.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), DataRowView)(frmMain.AppointmentColumns.DateEntered)
            Else
                UniqueId = CType(citem.RecurrencePattern.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), DataRowView)(frmMain.AppointmentColumns.UniqueID).ToString()
                EnteredByUserId = CType(citem.RecurrencePattern.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), DataRowView)(frmMain.AppointmentColumns.UserId).ToString()
                mdate = CType(citem.RecurrencePattern.GetSourceObject(frmMain.SchedulerControl1.ActiveView.Storage), DataRowView)(frmMain.AppointmentColumns.DateEntered)
            End If
            'EnteredBy
            objconsuluser.GetUserInfoByUserId(EnteredByUserId)
            DisplayString = "" & objconsuluser.FirstName
            If Not objconsuluser.MiddleInitial = "" Then DisplayString &= " " & objconsuluser.MiddleInitial
            DisplayString &= " " & objconsuluser.LastName

            ' The format gives the weekday name, the month name, the day without a leading zero
            ' and a four-digit year.
            frmQVPopUp.statusDateEntered.Caption = "" & Format(mdate, "dddd, MMMM d, yyyy")

            frmQVPopUp.statusUserName.Caption = DisplayString
            ' ShowDialog blocks here until the popup closes.
            frmQVPopUp.ShowDialog()

        Catch ex As Exception
            CreateErrorEMailMessage("Information", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when e.Location falls on appointment content in the active view; any other
    ''' hit area, or an exception, returns False.
    ''' </summary>
    Public Function IsAppointment(ByVal e As System.Object) As Boolean

        Dim vi As SchedulerViewInfoBase = frmMain.SchedulerControl1.ActiveView.ViewInfo
        Dim hi As SchedulerHitInfo = vi.CalcHitInfo(e.Location, False)
        Dim retb As Boolean
        Try
            If (hi.HitTest = SchedulerHitTest.AppointmentContent) Then
                retb = True
            Else
                retb = False
            End If

        Catch ex As Exception
            CreateErrorEMailMessage("Information", ex.StackTrace, ex.Message, True, "")

        End Try
        Return retb

    End Function

    Public Sub GetAppointmentByUniqueID(ByVal intApptId As Long)
        Dim sqlString As String = "qsp_s_GetAppointmentByUniqueID"
        Dim dt As SqlClient.SqlDataReader
        Dim cmd As New SqlClient.SqlCommand(sqlString, gConnection)

        cmd.CommandType = CommandType.StoredProcedure
        Dim UniqueId As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@UniqueId", intApptId)


        Try
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If

            dt = cmd.ExecuteReader()

            If dt.Read Then
                If Not dt.IsDBNull(0) Then

                    If Not dt.IsDBNull(2) Then AppointmentStartDate = dt.GetValue(2)
                    If Not dt.IsDBNull(3) Then AppointmentEndDate = dt.GetValue(3)
                    ' AllDay takes the column value converted to Boolean, so a bit column maps
                    ' directly.
                    If Not dt.IsDBNull(4) Then AllDay = dt.GetValue(4)
                    If Not dt.IsDBNull(5) Then PatientName = dt.GetString(5)
                    If Not dt.IsDBNull(7) Then Description = dt.GetString(7)
                    If Not dt.IsDBNull(8) Then Status = dt.GetValue(8)
                    If Not dt.IsDBNull(9) Then Label = dt.GetValue(9)

                    If Not dt.IsDBNull(10) Then ResourceId = dt.GetValue(10)

                    If Not dt.IsDBNull(13) Then PatientId = dt.GetValue(13)
                    If Not dt.IsDBNull(14) Then EnteredByUserId = dt.GetValue(14)
                    If Not dt.IsDBNull(15) Then DateEntered = dt.GetValue(15)
                    ' Stores the raw column value; the "on" to "Yes"/"No" mapping happens only in
                    ' GetAppointmentInformation.
                    If Not dt.IsDBNull(16) Then Transportation = dt.GetValue(16)
                    If Not dt.IsDBNull(17) Then RecurrenceId = dt.GetValue(17)
                    If Not dt.IsDBNull(18) Then LocationId = dt.GetValue(18)

                End If
            End If

            dt.Close()

            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            ' Unlike the other database methods, this Catch does not close gConnection itself; the
            ' Close after the Try block does.
            CreateErrorEMailMessage("Information", ex.StackTrace, ex.Message, True, "")
        End Try
        cmd = Nothing
        gConnection.Close()

    End Sub

End Class
