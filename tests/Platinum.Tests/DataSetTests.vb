Imports System.Data.SqlClient

' Each typed dataset's table adapter fills its table from the views and procedures of the schema (db/*.sql).
Public Class DataSetTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Connection string of the fixture's database; every adapter below gets its own new connection
    ''' built from it.
    ''' </summary>
    Private ReadOnly mCs As String

    Public Sub New(fixture As SqlServerFixture)
        mCs = fixture.ConnectionString
    End Sub

    Private Function Insert(sql As String, ParamArray values() As Object) As Integer
        Using cn As New SqlConnection(mCs)
            cn.Open()
            Dim cmd As New SqlCommand(sql & "; SELECT SCOPE_IDENTITY()", cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return CInt(cmd.ExecuteScalar())
        End Using
    End Function

    Private Function Patient(lastName As String) As Integer
        ' The birth date is forty years back plus one day, so the fortieth birthday falls tomorrow
        ' and the age read back is 39.
        Return Insert("INSERT INTO Patient (FirstName, LastName, Address1, City, State, ZipCode, DateOfBirth) VALUES ('Ann', @p0, '1 Main St', 'Town', 'TX', '75001', @p1)", lastName, Today.AddYears(-40).AddDays(1))
    End Function

    Private Function Appointment(patientId As Integer, start As Date, subject As String, Optional status As Integer = 0, Optional flags As Integer = 1) As Integer
        ' status is bound once and fills Status, Label and ResourceID alike; flags goes to
        ' Transportation, and its default of 1 makes every appointment a ride unless 0 is passed.
        Return Insert("INSERT INTO Appointments (Type, StartDate, EndDate, Subject, Location, Status, Label, ResourceID, PatientId, Transportation, TransportationAddress) VALUES (0, @p0, @p1, @p2, 'Room 1', @p3, @p3, @p3, @p4, @p5, '2 Side St')", start, start.AddHours(1), subject, status, patientId, flags)
    End Function

    Private Function Cn() As SqlConnection
        Return New SqlConnection(mCs)
    End Function

    <Fact>
    Public Sub SchedulerFetchTakesTheVisibleRangeAndTheUsersProviders()
        ' One appointment falls inside the fetched range of 3/9 to 3/11 and the other a month
        ' outside it, so only the first may come back.
        Dim inside = Appointment(Patient("Fetch"), #3/10/2020 9:00 AM#, "inside")
        Appointment(Patient("Fetch"), #4/10/2020 9:00 AM#, "outside")
        ' Both providers belong to user 3 but with schedules 7 and 8, so filling for user 3 and
        ' schedule 7 must keep provider 31 alone.
        Insert("INSERT INTO tblProvidersTemp (ProviderId, Provider, UserID, ScheduleID) VALUES (31, 'Dr Fetch', 3, 7), (32, 'Dr Other', 3, 8)")
        Dim ds As New PlatinumDataSet
        Call (New PlatinumDataSetTableAdapters.AppointmentsTableAdapter With {.Connection = Cn()}).FillByFetch(ds.Appointments, #3/9/2020#, #3/11/2020#)
        Call (New PlatinumDataSetTableAdapters.tblProvidersTempTableAdapter With {.Connection = Cn()}).FillByUserId(ds.tblProvidersTemp, 3, 7)
        ' Assert.Single fails unless exactly one row was fetched, then hands that row on for the
        ' id check.
        Assert.Equal(inside, Assert.Single(ds.Appointments).UniqueID)
        Assert.Equal(31L, Assert.Single(ds.tblProvidersTemp).ProviderId)
    End Sub

    <Fact>
    Public Sub PatientActivityListsTheChosenKindOfThePatient()
        Dim p = Patient("Activity")
        Dim rx = Insert("INSERT INTO Prescriptions (PatientID, Prescription, PrescriptionDate) VALUES (@p0, 'Amoxicillin', '2020-01-02')", p)
        ' Decoys for the same query: a procedure of this patient and a prescription under another
        ' patient id. Fetching kind 2 for this patient must return the first prescription alone.
        Insert("INSERT INTO Procedures (PatientID, ProcedureName, ProcedureDate) VALUES (@p0, 'X-ray', '2020-01-03'); INSERT INTO Prescriptions (PatientID, Prescription, PrescriptionDate) VALUES (@p1, 'Other', '2020-01-02')", p, p + 1000)
        Dim ds As New dsActivity
        Call (New dsActivityTableAdapters.usp_GetPatientActivityTableAdapter With {.Connection = Cn()}).Fill(ds.usp_GetPatientActivity, p, 2)
        Dim row = Assert.Single(ds.usp_GetPatientActivity)
        ' TransId carries the prescription's identity, and the date is compared as text to skip
        ' any time part.
        Assert.Equal({rx.ToString(), "Amoxicillin", "2020-01-02"}, {row.TransId.ToString(), row.Description, row._Date.ToString("yyyy-MM-dd")})
    End Sub

    <Fact>
    Public Sub NextAppointmentIsTheNearestComingOne()
        Dim p = Patient("History")
        ' Past, in nine days and in three days; the nearest coming one is inserted last, so
        ' insertion order cannot be what picks it.
        Appointment(p, Now.AddDays(-2), "past")
        Appointment(p, Now.AddDays(9), "later")
        Dim nextOne = Now.AddDays(3)
        Appointment(p, nextOne, "next")
        Dim ds As New dsAppointmentHistory
        Call (New dsAppointmentHistoryTableAdapters.vAppointmentHistoryReportTableAdapter With {.Connection = Cn()}).FillByNextAppointment(ds.vAppointmentHistoryReport, p)
        Dim row = Assert.Single(ds.vAppointmentHistoryReport)
        ' The "g" format has no seconds, so the stored start time and the local one compare equal
        ' to the minute.
        Assert.Equal({"Ann History", "Town, TX 75001", nextOne.ToString("g")}, {row.FullName, row.CityStateZip, row.StartDate.ToString("g")})
    End Sub

    <Fact>
    Public Sub EncounterHeaderGivesThePatientsAge()
        Dim p = Patient("Header")
        Dim ds As New dsEncounterHeader
        Call (New dsEncounterHeaderTableAdapters.vPatientEncounterHeaderReportTableAdapter With {.Connection = Cn()}).FillByPatientId(ds.vPatientEncounterHeaderReport, p)
        Dim row = Assert.Single(ds.vPatientEncounterHeaderReport)
        Assert.Equal({"Ann Header", "39"}, {row.FullName, row.age.ToString()})
    End Sub

    <Fact>
    Public Sub PatientAlertsAreTheActiveOnes()
        Dim p = Patient("Alerts")
        ' Type 2 active, type 2 inactive and type 3 active; the view is expected to keep only the
        ' first.
        Insert("INSERT INTO tblAlerts (intAlertType, intPatientID, strRemarks, bitActive) VALUES (2, @p0, 'alert on', 1), (2, @p0, 'alert off', 0), (3, @p0, 'appointment', 1)", p)
        Dim ds As New dsPatientAlertsActive
        Call (New dsPatientAlertsActiveTableAdapters.vPatientAlertsTableAdapter With {.Connection = Cn()}).Fill(ds.vPatientAlerts)
        ' The view lists every patient's alerts, so rows are narrowed to this test's patient by
        ' name.
        Dim mine = ds.vPatientAlerts.Where(Function(r) r.PatientName = "Ann Alerts").Select(Function(r) r.PatientAlert)
        Assert.Equal({"alert on"}, mine)
    End Sub

    <Fact>
    Public Sub PreviousAppointmentsArePastOnes()
        Dim p = Patient("Previous")
        ' Status 41 also goes into Label and ResourceID through the shared parameter, and the view
        ' turns it into the status name.
        Insert("INSERT INTO AppointmentStatuses (StatusID, StatusName) VALUES (41, 'Attended')")
        Appointment(p, Now.AddDays(-5), "past", 41)
        Appointment(p, Now.AddDays(5), "coming", 41)
        Dim ds As New dsPreviousAppt
        Call (New dsPreviousApptTableAdapters.vAppointmentHistoryReportPrevApptTableAdapter With {.Connection = Cn()}).Fill(ds.vAppointmentHistoryReportPrevAppt, p)
        Assert.Equal("Attended", Assert.Single(ds.vAppointmentHistoryReportPrevAppt).Status)
    End Sub

    <Fact>
    Public Sub TodaysAppointmentsAreTodays()
        Dim p = Patient("Today")
        ' The batch ends in SELECT COUNT(*) - 1, so Insert returns that count and not the
        ' identity: with three categories already stored the new one's position, and the label
        ' used, is 3.
        Dim label = Insert("INSERT INTO AppointmentCategories (Category) VALUES ('Follow-up'); SELECT COUNT(*) - 1 FROM AppointmentCategories") ' a visit's Label is its category's position
        ' The provider id equals the label, and Appointment puts the same value in ResourceID, so
        ' the report can name this provider for the visit.
        Insert("INSERT INTO tblProvidersTemp (ProviderId, Provider, UserID, ScheduleID) VALUES (@p0, 'Dr Today', 0, 0)", label)
        Appointment(p, Today.AddHours(10), "today visit", label)
        Appointment(p, Today.AddDays(-1).AddHours(10), "yesterday visit", label)
        Dim ds As New dsTodaysApptAllResources
        Call (New dsTodaysApptAllResourcesTableAdapters.vTodaysApptsAllResourcesReportTableAdapter With {.Connection = Cn()}).Fill(ds.vTodaysApptsAllResourcesReport)
        ' Only rows carrying this test's label are read, and of today's and yesterday's visits
        ' only today's may appear.
        Dim mine = ds.vTodaysApptsAllResourcesReport.Where(Function(r) r.Label = label).Select(Function(r) r.Subject & "/" & r.Category & "/" & r.Provider)
        Assert.Equal({"today visit/Follow-up/Dr Today"}, mine)
    End Sub

    <Fact>
    Public Sub TransportationIsTheRidesInTheDates()
        Dim p = Patient("Rides")
        Appointment(p, #5/5/2021 9:00 AM#, "ride")
        ' flags 0 marks this one as no ride, so it falls out though its date is inside the range.
        Appointment(p, #5/5/2021 11:00 AM#, "no ride", flags:=0)
        Appointment(p, #6/5/2021 9:00 AM#, "later ride")
        Dim ds As New dsTransportationRpt
        ' The range is May only, so the June ride falls out as well.
        Call (New dsTransportationRptTableAdapters.vTransportationReportTableAdapter With {.Connection = Cn()}).FillByDate(ds.vTransportationReport, #5/1/2021#, #5/31/2021#)
        Dim row = Assert.Single(ds.vTransportationReport)
        Assert.Equal({"Ann Rides", "2 Side St", "05/05/2021 09:00"}, {row.FullName, row.TransportationAddress, row.StartDate.ToString("MM/dd/yyyy HH:mm")})
    End Sub
End Class
